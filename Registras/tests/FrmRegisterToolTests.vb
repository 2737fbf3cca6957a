''' <summary>
''' Drives the frmRegisterTool dialog that the transfer button opens once a company is set. It
''' covers the worker and tool lists with their search boxes, the list of what the selected worker
''' last took, and the assign button. That button writes a hand-out for the chosen worker, tool and
''' warehouse.
''' </summary>
Public Class FrmRegisterToolTests
    Inherits FormTest

    Public Sub New()
        ' With this company value, the transfer button opens frmRegisterTool as a modal dialog.
        Execute("UPDATE catalogue_login SET company = 'AKTINIS'")
    End Sub

    <Fact>
    Public Sub ListsAndSearchBoxesTakeTheTextLiterally()
        ' A quote in the surname, plus brackets and a percent sign in the code, check that search
        ' text is matched as written.
        Execute("INSERT INTO dar (d_pav, d_var, dask) VALUES ('O''Neil', 'Tom', 'D[3]%')")
        WithDialog(Of frmRegisterTool)(Function(main) main.tsbTransfer,
            Sub(form)
                Assert.Equal({"Centrinis", "Vilnius"}, form.cmbWarehouse.Items.Cast(Of DataRowView).Select(Function(r) r("pavad")))
                Assert.Equal({"Kazlauskas Ona", "O'Neil Tom", "Petraitis Jonas"}, Values(form.dgvWorkers, "Worker"))
                Assert.Equal({"Grąžtas", "Kaltas", "Pjūklas"}, Values(form.dgvTools, "ToolName"))
                ' Search finds parts of a name in any letter case, and it finds worker codes too.
                For Each search In {"AZL", "D002"}
                    form.txtSearchWorker.Text = search
                    Assert.Equal({"Kazlauskas Ona"}, Values(form.dgvWorkers, "Worker"))
                Next
                For Each search In {"O'N", "[3]%"}
                    form.txtSearchWorker.Text = search
                    Assert.Equal({"O'Neil Tom"}, Values(form.dgvWorkers, "Worker"))
                Next
                form.txtSearchWorker.Text = "*"
                Assert.Empty(Values(form.dgvWorkers, "Worker"))
                form.txtSearchWorker.Text = " "
                Assert.Equal(3, form.dgvWorkers.Rows.Count)
                form.txtSearchTool.Text = "b45"
                Assert.Equal({"Pjūklas"}, Values(form.dgvTools, "ToolName"))
            End Sub)
    End Sub

    <Fact>
    Public Sub SelectingAWorkerListsTheLatestTakingOfEachTool()
        Execute("INSERT INTO tu_registr (prid, darid, `add`, date, time, prid_info, user) VALUES " &
                "(1, '2', 0, CURDATE() - INTERVAL 1 DAY, '08:00:00', 'B123', 1), (2, '1', 0, CURDATE() - INTERVAL 1 DAY, '12:00:00', 'B456', 2)")
        WithDialog(Of frmRegisterTool)(Function(main) main.tsbTransfer,
            Sub(form)
                ' Row 1 is worker 1 in the sorted list; its only taking is the saw yesterday at
                ' 12:00.
                form.dgvWorkers.CurrentCell = form.dgvWorkers.Rows(1).Cells(0)
                Assert.Equal({"Pjūklas|B456|" & Date.Today.AddDays(-1).AddHours(12).ToString()}, Picked(form))
                form.dgvWorkers.CurrentCell = form.dgvWorkers.Rows(0).Cells(0)
                ' Worker 2 took the drill yesterday at 08:00 and, in the fixture, today at 09:00;
                ' only the later taking is listed.
                Assert.Equal({"Grąžtas|B123|" & Date.Today.AddHours(9).ToString()}, Picked(form))
            End Sub)
    End Sub

    <Fact>
    Public Sub AssignWritesAHandOutToTheChosenWorkerAndWarehouse()
        WithDialog(Of frmRegisterTool)(Function(main) main.tsbTransfer,
            Sub(form)
                form.dgvTools.CurrentCell = form.dgvTools.Rows(2).Cells(0)
                form.cmbWarehouse.SelectedIndex = 1
                Assert.Equal({"Įrankis 'Pjūklas (B456)' priskirtas darbuotojui 'Kazlauskas Ona' ir sandėliui 'Vilnius'"}, Click(form.btnAssign))
            End Sub)
        ' The row holds tool 2, worker 2 (row 0 of the worker list), kind 0, both codes, user 1,
        ' warehouse 2 and today's date.
        Assert.Equal("2|2|0|B456|D002|1|2|1", LastMovement())
    End Sub

    Private Shared Function Picked(ByVal form As frmRegisterTool) As String()
        Return form.dgvPickedUpTools.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value))).ToArray()
    End Function
End Class
