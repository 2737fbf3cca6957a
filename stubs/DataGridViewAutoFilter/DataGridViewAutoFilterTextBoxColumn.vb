' Stand-in for the DataGridViewAutoFilter library, which no package registry here serves. It is
' written from Form1's calls alone: a text box column whose header menu (a right click on the
' header) lists the distinct values of the column in the bound data and filters the grid's
' BindingSource on one of them, and the shared RemoveFilter and GetFilterStatus.
Public Class DataGridViewAutoFilterTextBoxColumn
    Inherits DataGridViewTextBoxColumn

    ' The value this column filters on, and the BindingSource it was set on: a filter counts only
    ' while that BindingSource is still the grid's data source.
    Private m_FilterValue As String
    Private m_FilterSource As BindingSource

    Public Sub New()
        HeaderCell.ContextMenuStrip = New ContextMenuStrip()
        AddHandler HeaderCell.ContextMenuStrip.Opening, AddressOf FillMenu
    End Sub

    Protected Overrides Sub OnDataGridViewChanged()
        MyBase.OnDataGridViewChanged()
        If DataGridView IsNot Nothing Then AddHandler DataGridView.ColumnHeaderMouseClick, AddressOf HeaderClicked
    End Sub

    Private Sub HeaderClicked(sender As Object, e As DataGridViewCellMouseEventArgs)
        If e.ColumnIndex = Index AndAlso e.Button = MouseButtons.Right Then HeaderCell.ContextMenuStrip.Show(Cursor.Position)
    End Sub

    Private Function FilterValue() As String
        Return If(m_FilterSource IsNot Nothing AndAlso m_FilterSource Is DataGridView?.DataSource, m_FilterValue, Nothing)
    End Function

    ' Lists "(Visi)", which lifts this column's filter, and every distinct value of the column.
    Private Sub FillMenu(sender As Object, e As ComponentModel.CancelEventArgs)
        Dim menu = HeaderCell.ContextMenuStrip
        Dim view = TryCast(TryCast(DataGridView?.DataSource, BindingSource)?.List, DataView)
        menu.Items.Clear()
        If view Is Nothing OrElse Not view.Table.Columns.Contains(DataPropertyName) Then
            e.Cancel = True
            Return
        End If
        menu.Items.Add(New ToolStripMenuItem("(Visi)", Nothing, Sub() SetFilter(Nothing)) With {.Checked = FilterValue() Is Nothing})
        Dim values As New SortedSet(Of String)(StringComparer.CurrentCulture)
        For Each row As DataRow In view.Table.Rows
            If row.RowState <> DataRowState.Deleted Then values.Add(Convert.ToString(row(DataPropertyName), view.Table.Locale))
        Next
        For Each value In values
            menu.Items.Add(New ToolStripMenuItem(If(value = "", "(Tušti)", value), Nothing, Sub() SetFilter(value)) With {.Checked = value = FilterValue()})
        Next
    End Sub

    ' Sets this column's filter and filters the BindingSource on every filtered column of the grid.
    Private Sub SetFilter(value As String)
        Dim source = DirectCast(DataGridView.DataSource, BindingSource)
        m_FilterValue = value
        m_FilterSource = source
        Dim parts As New List(Of String)
        For Each column In DataGridView.Columns.OfType(Of DataGridViewAutoFilterTextBoxColumn)()
            If column.FilterValue() IsNot Nothing Then
                parts.Add(String.Format("IsNull(Convert([{0}], 'System.String'), '') = '{1}'", column.DataPropertyName.Replace("]", "\]"), column.FilterValue().Replace("'", "''")))
            End If
        Next
        source.Filter = String.Join(" AND ", parts)
        ' A .NET grid raises DataBindingComplete when its list is reset, and its owner shows the new
        ' count there; Mono's grid does not, so it is raised here.
        GetType(DataGridView).GetMethod("OnDataBindingComplete", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(DataGridView, {New DataGridViewBindingCompleteEventArgs(ComponentModel.ListChangedType.Reset)})
    End Sub

    ' Lifts every filter of the grid.
    Public Shared Sub RemoveFilter(dataGridView As DataGridView)
        For Each column In dataGridView.Columns.OfType(Of DataGridViewAutoFilterTextBoxColumn)()
            column.m_FilterSource = Nothing
        Next
        TryCast(dataGridView.DataSource, BindingSource)?.RemoveFilter()
    End Sub

    ' How many rows are shown of how many; empty when nothing is filtered.
    Public Shared Function GetFilterStatus(dataGridView As DataGridView) As String
        Dim source = TryCast(dataGridView.DataSource, BindingSource)
        If source Is Nothing OrElse String.IsNullOrEmpty(source.Filter) Then Return ""
        Dim view = TryCast(source.List, DataView)
        Return String.Format("Rodoma {0} iš {1}", source.Count, If(view Is Nothing, source.Count, view.Table.Rows.Count))
    End Function
End Class
