Imports System.IO
Imports OfficeOpenXml

Public Class Form1Tests
    Inherits FormTest

    <Fact>
    Public Sub StartReadsConnectionUserAndCompanyFromTheCommandLine()
        Execute("DELETE FROM catalogue_login")
        ' With catalogue_login emptied, the company can come only from the third argument. The
        ' probe prints three lines: the status label (worker 2 of the fixture, as the second
        ' argument gives), whether plant-assign is available, and the row count.
        Assert.Equal({"Kazlauskas Ona", "False", "2"}, RunProgram("'" & ConnectionString & "'", "'2'", "'AKTINIS'"))
    End Sub

    <Fact>
    Public Sub StartTakesTheCompanyFromCatalogueLogin()
        Assert.True(OpenForm1().tsbPlantAssign.Available)
        ' Disposing the default instance makes the next access to My.Forms.Form1 create a new one,
        ' so OpenForm1 loads again and reads the changed company.
        Global.Registras.My.MyProject.Forms.Form1.Dispose()
        Execute("UPDATE catalogue_login SET company = 'BRISABEX'")
        Dim main = OpenForm1()
        Assert.False(main.tsbPlantAssign.Available)
        Assert.Equal("Petraitis Jonas", main.ToolStripStatusLabel2.Text)
    End Sub

    <Fact>
    Public Sub MovementsListTheDay()
        Dim main = OpenForm1()
        Execute("INSERT INTO tu_registr (prid, darid, `add`, date, time) VALUES (1, '1', 1, CURDATE() - INTERVAL 1 DAY, '08:00:00')")
        main.tsbRefresh.PerformClick()
        Assert.Equal(2, main.dgv.Rows.Count)
        ' The 10:00 warehouse movement comes before the 09:00 hand-out. It has no worker and shows
        ' its warehouse, while the hand-out has a worker and no warehouse.
        Assert.Equal({"00456", "Pjūklas", "Perduota į sandėlį", "", Date.Today.ToString(), "10:00:00", "Vilnius"}, Cells(main.dgv.Rows(0)))
        Assert.Equal({"00123", "Grąžtas", "Perduota", "Kazlauskas Ona", Date.Today.ToString(), "09:00:00", ""}, Cells(main.dgv.Rows(1)))
        main.dt1.Value = Date.Today.AddDays(-1)
        main.tsbRefresh.PerformClick()
        Assert.Equal("08:00:00", main.dgv.Rows.Cast(Of DataGridViewRow).Single().Cells("laikas").Value.ToString())
    End Sub

    <Fact>
    Public Sub PeriodListsFromDt1ToDt2()
        Execute("INSERT INTO tu_registr (prid, darid, `add`, date, time) VALUES (1, '1', 1, CURDATE() - INTERVAL 3 DAY, '08:00:00')")
        Dim main = OpenForm1()
        main.chkPeriod.Checked = True
        ' Ticking the period box empties the list until a refresh, and it enables dt2.
        Assert.Equal(0, main.dgv.Rows.Count)
        Assert.True(main.dt2.Enabled)
        main.dt1.Value = Date.Today.AddDays(-3)
        main.tsbRefresh.PerformClick()
        ' Three days back through today gives the inserted row plus the two fixture movements, so
        ' both ends of the range count.
        Assert.Equal(3, main.dgv.Rows.Count)
        main.chkPeriod.Checked = False
        Assert.Equal(Date.Today, main.dt1.Value.Date)
        Assert.Equal(main.dt1.Value, main.dt2.Value)
    End Sub

    <Fact>
    Public Sub DeletedToolsAreListedWithAnAsterisk()
        Execute("UPDATE goods_v SET del_date = '2026-01-01' WHERE prid = 2")
        Dim main = OpenForm1()
        ' The saw's only movement is hidden once its goods_v row has a del_date.
        Assert.Equal(1, main.dgv.Rows.Count)
        main.chkShowDeleted.Checked = True
        main.tsbRefresh.PerformClick()
        Assert.Equal("Pjūklas*", main.dgv.Rows(0).Cells("obj").Value)
    End Sub

    <Fact>
    Public Sub StockShowsTheLatestMovementOnOrBeforeDt1()
        Execute("INSERT INTO tu_registr (prid, darid, `add`, date, time) VALUES " &
                "(1, '2', 0, CURDATE() - INTERVAL 1 DAY, '07:00:00'), (1, '1', 0, CURDATE() - INTERVAL 1 DAY, '08:00:00')")
        Dim main = OpenForm1()
        main.dt1.Value = Date.Today.AddDays(-1)
        main.tsbStock.PerformClick()
        Assert.Equal(1, main.dgv.Rows.Count)
        ' Of the drill's movements on or before yesterday, the 08:00 hand-out to worker 1 is the
        ' latest, so it is the single row, with date and time joined in the taken column.
        Assert.Equal({"00123", "Grąžtas", "Petraitis Jonas", Date.Today.AddDays(-1).AddHours(8).ToString(), ""}, Cells(main.dgv.Rows(0)))
        Assert.Equal({"gkodas", "obj", "darb", "Paimtas", "sand"}, main.dgv.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).Select(Function(c) c.Name))
    End Sub

    <Fact>
    Public Sub ExportWritesTheShownRowsToExcel()
        ' A warehouse name made of digits is written to Excel as a number, 12.0.
        Execute("UPDATE sandeliai SET pavad = '12' WHERE paid = 2")
        Dim main = OpenForm1()
        Dim folder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "IrankiuRegistras")
        ' Answering No keeps the written file from being opened.
        Assert.Equal({"Eksportas sėkmingas. Atidaryti?"}, Answering(DialogResult.No, Sub() main.tsbToExcel.PerformClick()))
        ' Earlier runs may leave files in the folder, so the newest export is the one just
        ' written.
        Dim file = New DirectoryInfo(folder).GetFiles("export*.xlsx").OrderBy(Function(f) f.LastWriteTime).Last()
        Using package As New ExcelPackage(file)
            Dim sheet = package.Workbook.Worksheets("Export data")
            Assert.Equal({"Eilės. Nr.", "Įrankio kodas", "Įrankis", "Veiksmas", "Darbuotojas", "Data", "Laikas", "Sandėlis"},
                         Enumerable.Range(1, 8).Select(Function(c) sheet.Cells(1, c).Text))
            Assert.Equal(1.0, sheet.Cells(2, 1).Value)
            Assert.Equal("00456", sheet.Cells(2, 2).Value)
            Assert.Equal(Date.Today, Date.FromOADate(sheet.Cells(2, 6).Value))
            Assert.Equal("yyyy-MM-dd", sheet.Cells(2, 6).Style.Numberformat.Format)
            ' Times are stored as fractions of a day: 10:00 is 10/24 ≈ 0.416667, compared to six
            ' decimals.
            Assert.Equal(10 / 24, sheet.Cells(2, 7).Value, 6)
            Assert.Equal("HH:mm", sheet.Cells(2, 7).Style.Numberformat.Format)
            Assert.Equal(12.0, sheet.Cells(2, 8).Value)
            Assert.Equal(Style.ExcelBorderStyle.Thick, sheet.Cells(1, 8).Style.Border.Right.Style)
            Assert.Equal(Style.ExcelBorderStyle.Thin, sheet.Cells(3, 3).Style.Border.Top.Style)
            Assert.Matches("<pane [^>]*topLeftCell=""A2""[^>]*state=""frozen""", sheet.WorksheetXml.OuterXml)
        End Using
        Answering(DialogResult.No, Sub() Raise(main.btnToExcel, "OnClick", EventArgs.Empty))
        ' The other export writes tab-separated lines to exp.xls in the startup folder; its second
        ' line is the first data row, ending in time, warehouse and a trailing tab.
        Assert.EndsWith(vbTab & "10:00:00" & vbTab & "12" & vbTab, IO.File.ReadAllLines(Path.Combine(Application.StartupPath, "exp.xls"))(1))
    End Sub

    <Fact>
    Public Sub DoubleClickShowsTheToolsPictures()
        Dim main = OpenForm1()
        ' Row 0 is the saw; with no goods_details rows, the double-click only shows a message.
        Assert.Equal({"Paveikslėlių nėra"}, Answering(DialogResult.OK, Sub() Raise(main.dgv, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0))))
        Execute("INSERT INTO goods_details VALUES (2, 'a.jpg')")
        Raise(main.dgv, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0))
        ' The second double-click is raised outside Answering, so the viewer opens without
        ' blocking and is found among the open forms.
        Dim viewer = Application.OpenForms.OfType(Of ImageViewerForm).Single()
        Assert.Equal({"a.jpg"}, viewer.ListBox1.Items.Cast(Of Object))
        ' The viewer keeps the image address that the fixture stored in catalogue_login.
        Assert.Equal("http://127.0.0.1/img", GetType(ImageViewerForm).GetField("adresas", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(viewer))
    End Sub

    <Fact>
    Public Sub TransferOpensTheFormOfTheCompany()
        Dim main = OpenForm1()
        main.tsbTransfer.PerformClick()
        ' With the fixture's null company, transfer opens the registravimas window without
        ' blocking.
        Assert.Single(Application.OpenForms.OfType(Of registravimas))
        Dim opened As New List(Of String)
        ' The plant-assign dialog is modal; its name is recorded and it is closed.
        Answering(DialogResult.OK, Sub() main.tsbPlantAssign.PerformClick(), Sub(dialog) opened.Add(dialog.Name))
        Execute("UPDATE catalogue_login SET company = 'DEMOSTATYBA'")
        main.Dispose()
        main = OpenForm1()
        ' After the company value changes and the form reloads, transfer opens frmRegisterTool
        ' modally instead.
        Answering(DialogResult.OK, Sub() main.tsbTransfer.PerformClick(), Sub(dialog) opened.Add(dialog.Name))
        Assert.Equal({"sandeliai", "frmRegisterTool"}, opened)
    End Sub

    Private Shared Function Cells(ByVal row As DataGridViewRow) As String()
        Return row.Cells.Cast(Of DataGridViewCell).Where(Function(c) c.OwningColumn.Visible).Select(Function(c) c.Value.ToString()).ToArray()
    End Function
End Class
