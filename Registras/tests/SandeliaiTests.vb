''' <summary>
''' Tests the sandeliai dialog that plant-assign opens. Entering a tool code shows its name, status
''' and warehouse, and the assign button writes a warehouse movement only for a looked-up code. Its
''' refresh button takes the scanned tool code from tu_registr_reg.
''' </summary>
Public Class SandeliaiTests
    Inherits FormTest

    Private Shared Function Labels(ByVal form As sandeliai) As String()
        Return {form.lblToolName.Text, form.lblStatus.Text, form.lblStorage.Text}
    End Function

    <Fact>
    Public Sub ToolLookupShowsNameStatusAndWarehouse()
        WithDialog(Of sandeliai)(Function(main) main.tsbPlantAssign,
            Sub(form)
                Enter(form.txtCode, "B456")
                Assert.Equal({"Pjūklas", "...", "Vilnius"}, Labels(form))
                Enter(form.txtCode, "B123")
                ' A tool handed out with no warehouse gets a message in the warehouse label; a
                ' never-moved tool gets an empty one.
                Assert.Equal({"Grąžtas", "Perduotas - Kazlauskas Ona", "Sandėlys nepriskirtas"}, Labels(form))
                Enter(form.txtCode, "B789")
                Assert.Equal({"Kaltas", "Neperduotas", ""}, Labels(form))
                Assert.Equal({"Įrankis su tokiu kodu nerastas!"}, Enter(form.txtCode, "X404"))
            End Sub)
    End Sub

    <Fact>
    Public Sub AssignWritesAWarehouseMovement()
        WithDialog(Of sandeliai)(Function(main) main.tsbPlantAssign,
            Sub(form)
                Assert.Equal({"Nepasirinktas įrankis!"}, Click(form.btnAssign))
                Enter(form.txtCode, "B123")
                form.txtCode.Text = "B789"
                ' The typed code differs from the last looked-up one, so assign refuses.
                Assert.Equal({"Nepasirinktas įrankis!"}, Click(form.btnAssign))
                Enter(form.txtCode, "B789")
                form.cmbSand.SelectedIndex = 0
                Assert.Equal({"Įrankis perduotas į sandėlį!"}, Click(form.btnAssign))
            End Sub)
        ' Kind 3, no worker, warehouse 1 (index 0, Centrinis) and today's date.
        Assert.Equal("3||3|B789||1|1|1", LastMovement())
    End Sub

    <Fact>
    Public Sub RefreshLooksUpTheScannedToolCode()
        Execute("INSERT INTO tu_registr_reg VALUES ('D001', '1'), ('B456', '2')")
        WithDialog(Of sandeliai)(Function(main) main.tsbPlantAssign,
            Sub(form)
                form.btnAtnaujinti_sand.PerformClick()
                ' Of the scanned worker and tool codes, only the tool code is used.
                Assert.Equal({"B456", "Vilnius"}, {form.txtCode.Text, form.lblStorage.Text})
            End Sub)
        Assert.Empty(Query("SELECT * FROM tu_registr_reg").Rows)
    End Sub
End Class
