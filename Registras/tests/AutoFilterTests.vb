''' <summary>
''' Right-clicking a grid header opens that column's value menu; picking one value narrows the
''' fixture's two movements to one and fills the status label. Filters on further columns stack, and
''' the clear-all button lifts them all and empties the label.
''' </summary>
Public Class AutoFilterTests
    Inherits FormTest

    <Fact>
    Public Sub ColumnFilterCountsTheShownRowsAndTheLinkLiftsIt()
        Dim main = OpenForm1()
        Assert.Equal("", main.tslblFilterSTatus.Text)
        Dim menu = RightClick(main, main.veiksm)
        Assert.Equal({"(Visi)", "Perduota", "Perduota į sandėlį"}, menu.Items.Cast(Of ToolStripItem).Select(Function(item) item.Text))
        menu.Items(1).PerformClick()
        Assert.Equal("Grąžtas", main.dgv.Rows.Cast(Of DataGridViewRow).Single().Cells("obj").Value)
        Assert.Equal("Rodoma 1 iš 2", main.tslblFilterSTatus.Text)
        RightClick(main, main.data).Items(1).PerformClick()
        Assert.Equal(1, main.dgv.Rows.Count)
        main.tssClearAll.PerformClick()
        Assert.Equal(2, main.dgv.Rows.Count)
        Assert.Equal("", main.tslblFilterSTatus.Text)
    End Sub

    Private Shared Function RightClick(ByVal main As Form1, ByVal column As DataGridViewColumn) As ContextMenuStrip
        ' Row index -1 addresses the header, and the right button is what makes the column open
        ' its menu.
        Raise(main.dgv, "OnColumnHeaderMouseClick", New DataGridViewCellMouseEventArgs(column.Index, -1, 5, 5, New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0)))
        Return column.HeaderCell.ContextMenuStrip
    End Function
End Class
