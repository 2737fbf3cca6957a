' Records that a tool is handed to a worker at a chosen warehouse. On load, DBStorage reads fill
' the warehouse combo and the worker and tool grids, each bound through its sorted DefaultView.
' Selecting a worker or tool row copies its id, code and name into the m_ fields and read-only
' text boxes, and a worker selection also reloads that worker's picked-up tools. The search boxes
' filter the bound views through FilterData as the user types. Assign inserts one tu_registr row
' from the last selection, so ids still read 0 if nothing was picked.
Imports DBStorage

Public Class frmRegisterTool

    ''' <summary>
    ''' Selection state, filled only by the SelectionChanged and SelectedIndexChanged handlers and
    ''' read by btnAssign_Click.
    ''' </summary>
    Private m_SelectedWorkerID As Integer = 0
    Private m_SelectedWorkerCode As String = ""
    Private m_SelectedWorkerName As String = ""
    Private m_SelectedToolID As Integer = 0
    Private m_SelectedToolCode As String = ""
    Private m_SelectedToolName As String = ""
    Private m_SelectedWHID As Integer = 0
    ''' <summary>
    ''' Id passed to the constructor, written into the tu_registr user column on each assignment.
    ''' </summary>
    Private m_WorkingUser As Integer = 0

    Public Sub New(ByVal CurrentWorker As Integer)
        MyBase.New()

        InitializeComponent()

        m_WorkingUser = CurrentWorker
    End Sub

    Private Sub frmRegisterTool_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' With auto-generation off, only the columns defined on each grid are shown, not every
        ' column the queries return.
        dgvWorkers.AutoGenerateColumns = False
        dgvTools.AutoGenerateColumns = False
        dgvPickedUpTools.AutoGenerateColumns = False

        Dim dt As DataTable

        dt = DBStorage.ReadData("SELECT paid, pavad FROM sandeliai where del_date is null", "Result")
        ' Sorting the DefaultView and binding that same view lets FilterData later set RowFilter
        ' on exactly what the grid displays.
        dt.DefaultView.Sort = "pavad"
        cmbWarehouse.DataSource = dt.DefaultView

        dt = DBStorage.ReadData("SELECT darid, CONCAT(d_pav,' ',d_var) AS darbuotojas,ifnull(dask,'') as dask FROM dar WHERE del_date IS null", "Result")
        DBStorage.CorrectData(dt, New List(Of String)({"darbuotojas"}), False, True)
        dt.DefaultView.Sort = "darbuotojas"
        dgvWorkers.DataSource = dt.DefaultView

        ' The LEFT JOIN keeps tools with no barcode, and IFNULL turns their kodas into '' so
        ' dgvTools_SelectionChanged can read it as a string.
        dt = DBStorage.ReadData("SELECT goods_v.prid, pr_pavad as irankis, IFNULL(barkod,'') AS kodas FROM goods_v
            INNER JOIN pr_zodynas ON pr_zodynas.pr_id = goods_v.pr_id
            LEFT JOIN scd_lipd ON scd_lipd.prid = goods_v.prid
            WHERE del_date IS null and pr_pavad <> ''", "Result")
        DBStorage.CorrectData(dt, New List(Of String)({"irankis"}), False, True)
        dt.DefaultView.Sort = "irankis"
        dgvTools.DataSource = dt.DefaultView


    End Sub

    Private Sub btnSearchWorker_Click(sender As Object, e As EventArgs) Handles btnSearchWorker.Click
        FilterData(dgvWorkers.DataSource, txtSearchWorker, "darbuotojas like '%{0}%' or dask like '%{0}%'")
    End Sub

    ''' <summary>
    ''' Escapes the search text for a DataView LIKE filter: quotes are doubled and [ ] * % are
    ''' bracketed so they match literally, e.g. a'b% becomes a''b[%], giving irankis like
    ''' '%a''b[%]%'. Blank or whitespace text clears the filter and shows all rows.
    ''' </summary>
    Private Sub FilterData(ByRef DataSource As Object, ByRef SourceTextBox As TextBox, ByVal SearchString As String)
        Dim dt As Data.DataView = DirectCast(DataSource, DataView)

        If String.IsNullOrWhiteSpace(SourceTextBox.Text) Then
            dt.RowFilter = ""
        Else
            Dim filterText As New System.Text.StringBuilder
            For Each ch As Char In SourceTextBox.Text
                Select Case ch
                    Case "'"c
                        filterText.Append("''")
                    Case "["c, "]"c, "*"c, "%"c
                        filterText.Append("[").Append(ch).Append("]")
                    Case Else
                        filterText.Append(ch)
                End Select
            Next
            ' Every {0} in SearchString receives the same escaped text, so both columns are
            ' matched.
            dt.RowFilter = String.Format(SearchString, filterText.ToString())
        End If

    End Sub

    Private Sub btnSearchTool_Click(sender As Object, e As EventArgs) Handles btnSearchTool.Click
        FilterData(dgvTools.DataSource, txtSearchTool, "irankis like '%{0}%' or kodas like '%{0}%'")
    End Sub

    Private Sub dgvWorkers_SelectionChanged(sender As Object, e As EventArgs) Handles dgvWorkers.SelectionChanged
        Dim selectedWorkerID As Integer = 0
        Dim dt As DataTable

        ' If several rows are selected, the last one processed decides the stored worker; rows
        ' with no matching view entry are skipped.
        For i As Integer = 0 To dgvWorkers.SelectedRows.Count - 1
            Dim rowIndex As Integer = dgvWorkers.SelectedRows(i).Index
            If DirectCast(dgvWorkers.DataSource, DataView).Count <= rowIndex Then Continue For
            Dim values As DataRow = DirectCast(dgvWorkers.DataSource, DataView).Item(rowIndex).Row
            selectedWorkerID = values.Item("darid")
            m_SelectedWorkerID = selectedWorkerID
            m_SelectedWorkerCode = values.Item("dask")
            m_SelectedWorkerName = values.Item("darbuotojas")
            txtWorker.Text = values.Item("darbuotojas")
        Next

        ' With no valid selection selectedWorkerID stays 0 and the query runs for darid '0'. Rows
        ' are grouped by tool, code and registering user, and paimtas is the latest date and time
        ' combined from the separate date and time columns.
        dt = DBStorage.ReadData(String.Format("SELECT pr_pavad as irankis, tu_registr.prid_info as kodas, IFNULL(CONCAT(d.d_pav,' ',d.d_var),'') AS registravo, 
                    max(cast(concat(tu_registr.date, ' ', time) as DATETIME))  as paimtas 
                    FROM tu_registr  
                    LEFT JOIN goods_v ON goods_v.prid=tu_registr.prid 
                    LEFT JOIN pr_zodynas ON pr_zodynas.pr_id=goods_v.pr_id  
                    LEFT JOIN dar ON dar.darid=tu_registr.darid 
                    LEFT JOIN dar d ON d.darid=tu_registr.user 
                    WHERE tu_registr.darid='{0}' 
                    GROUP BY pr_pavad,prid_info,CONCAT(d.d_pav,' ',d.d_var)", selectedWorkerID), "Result")
        DBStorage.CorrectData(dt, New List(Of String)({"irankis", "registravo"}), False, True)
        dgvPickedUpTools.DataSource = dt.DefaultView
    End Sub

    Private Sub dgvTools_SelectionChanged(sender As Object, e As EventArgs) Handles dgvTools.SelectionChanged
        For i As Integer = 0 To dgvTools.SelectedRows.Count - 1
            Dim rowIndex As Integer = dgvTools.SelectedRows(i).Index
            Dim DataSource As DataView = DirectCast(dgvTools.DataSource, DataView)
            If DataSource.Count > rowIndex Then
                Dim values As DataRow = DataSource.Item(rowIndex).Row
                m_SelectedToolID = values.Item("prid")
                m_SelectedToolCode = values.Item("kodas")
                ' The tool name field gets the combined "name (code)" text, not the bare name.
                txtTool.Text = values.Item("irankis") & " (" & values.Item("kodas") & ")"
                m_SelectedToolName = txtTool.Text
            End If
        Next
    End Sub

    Private Sub cmbWarehouse_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbWarehouse.SelectedIndexChanged
        ' The shown name is read from the pavad column of the view row at SelectedIndex, the same
        ' sorted order the combo displays.
        m_SelectedWHID = cmbWarehouse.SelectedValue
        txtWarehouse.Text = DirectCast(cmbWarehouse.DataSource, DataView).Item(cmbWarehouse.SelectedIndex).Row.Item("pavad")
    End Sub

    ''' <summary>
    ''' Typing reruns the search at once, so the button and the text box share one filtering path.
    ''' </summary>
    Private Sub txtSearchWorker_TextChanged(sender As Object, e As EventArgs) Handles txtSearchWorker.TextChanged
        btnSearchWorker_Click(btnSearchWorker, New EventArgs)
    End Sub

    Private Sub txtSearchTool_TextChanged(sender As Object, e As EventArgs) Handles txtSearchTool.TextChanged
        btnSearchTool_Click(btnSearchTool, New EventArgs)
    End Sub

    Private Sub btnAssign_Click(sender As Object, e As EventArgs) Handles btnAssign.Click
        Dim dateNow As DateTime = DateTime.Now
        ' Date and time go into separate columns as yyyy-MM-dd and HH:mm:ss, which the worker
        ' query joins back into a DATETIME. Codes pass through MySqlHelper.EscapeString, `add` is
        ' fixed to 0, and paid is read from the combo at click time.
        DBStorage.ExecuteAction(String.Format("INSERT INTO tu_registr (prid, darid, `add`, date, time, prid_info, darb_info, user,paid) VALUES('{0}','{1}','{2}','{3}','{4}','{5}','{6}','{7}','{8}')", m_SelectedToolID, m_SelectedWorkerID, "0", dateNow.ToString("yyyy-MM-dd"), dateNow.ToString("HH:mm:ss"), MySql.Data.MySqlClient.MySqlHelper.EscapeString(m_SelectedToolCode), MySql.Data.MySqlClient.MySqlHelper.EscapeString(m_SelectedWorkerCode), m_WorkingUser, cmbWarehouse.SelectedValue))
        ' The confirmation uses the text box contents, so it matches what the user saw.
        MessageBox.Show(String.Format("Įrankis '{0}' priskirtas darbuotojui '{1}' ir sandėliui '{2}'", txtTool.Text, txtWorker.Text, txtWarehouse.Text), ":)", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Handling DataError, even with an empty body, stops the grid from showing its default error
    ''' dialog; the same holds for the two handlers below.
    ''' </summary>
    Private Sub dgvWorkers_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgvWorkers.DataError

    End Sub

    Private Sub dgvTools_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgvTools.DataError

    End Sub

    Private Sub dgvPickedUpTools_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgvPickedUpTools.DataError

    End Sub

End Class
