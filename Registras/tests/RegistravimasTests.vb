''' <summary>
''' Exercises the registravimas window that transfer opens when no company is set. Scanning a worker
''' or tool code and pressing Enter fills labels, grids and button states. Button2 hands a tool out
''' and Button3 takes it back, each writing a tu_registr row, and the refresh buttons read codes
''' from tu_registr_reg. Each test opens the window in the constructor after the base class has
''' rebuilt the database.
''' </summary>
Public Class RegistravimasTests
    Inherits FormTest

    ''' <summary>
    ''' Field initializers run after the base constructor, so Form1 loads the freshly rebuilt
    ''' fixture.
    ''' </summary>
    Private ReadOnly main As Form1 = OpenForm1()
    Private ReadOnly form As registravimas

    Public Sub New()
        main.tsbTransfer.PerformClick()
        form = Application.OpenForms.OfType(Of registravimas).Single()
    End Sub

    Private Function Taken() As String()
        Return form.ToolsTakenGrid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).
            Select(Function(r) $"{r.Cells("paimti").Value}|{r.Cells("IssuedByColumn").Value}|{r.Cells("TakenDateColumn").Value}").ToArray()
    End Function

    <Fact>
    Public Sub EmployeeLookupShowsNameToolsAndCharacteristics()
        ' Only kind 'd' characteristics become columns, and the stored Û shows as Ū. D002 has a
        ' value for the first only, so the second cell stays Nothing.
        Execute("INSERT INTO charak_iv_zod VALUES (1, 'Ûgis', 'd'), (2, 'Dydis', 'd'), (3, 'Galia', 'x')")
        Execute("INSERT INTO charak_iv_dat VALUES (1, 2, '170'), (2, 1, 'XL')")
        Assert.Empty(Enter(form.TextBox1, "D002"))
        Assert.Equal("Kazlauskas Ona", form.Label6.Text)
        Assert.Equal({"Grąžtas|Petraitis Jonas|" & Date.Today.ToString("yyyy-MM-dd")}, Taken())
        Assert.Equal({"Ūgis", "Dydis"}, form.CharacteristicsGrid.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText))
        Assert.Equal("170", form.CharacteristicsGrid.Rows(0).Cells(0).Value)
        Assert.Null(form.CharacteristicsGrid.Rows(0).Cells(1).Value)
        Assert.Equal({"Darbuotojas nerastas!"}, Enter(form.TextBox1, "D404"))
    End Sub

    <Fact>
    Public Sub ToolLookupShowsNameStatusWarehouseAndPlace()
        Enter(form.TextBox2, "B123")
        Assert.Equal({"Grąžtas", "Perduotas - Kazlauskas Ona", "", "Lentyna 1"}, {form.Label7.Text, form.Label8.Text, form.Label11.Text, form.Label13.Text})
        Assert.Equal({False, True}, {form.Button2.Enabled, form.Button3.Enabled})
        Enter(form.TextBox2, "B456")
        ' The saw sits in warehouse 2 with no place set.
        Assert.Equal({"Pjūklas", "...", "Vilnius", "Nenurodyta..."}, {form.Label7.Text, form.Label8.Text, form.Label11.Text, form.Label13.Text})
        Assert.Equal({True, False}, {form.Button2.Enabled, form.Button3.Enabled})
        Enter(form.TextBox2, "B789")
        Assert.Equal({"Kaltas", "Neperduotas", "Nepriskirtas"}, {form.Label7.Text, form.Label8.Text, form.Label11.Text})
        Assert.Equal({True, False}, {form.Button2.Enabled, form.Button3.Enabled})
        Assert.Equal({"Įrankis su tokiu kodu nerastas!"}, Enter(form.TextBox2, "X404"))
        Execute("UPDATE dar SET d_var = NULL WHERE darid = 2")
        Enter(form.TextBox2, "B123")
        ' With the first name null, the status keeps the space after the surname.
        Assert.Equal("Perduotas - Kazlauskas ", form.Label8.Text)
    End Sub

    <Fact>
    Public Sub HandOutWritesAMovementAndRefreshesTheMainList()
        Enter(form.TextBox2, "B456")
        Assert.Equal({"Darbuotojas nerastas!", "Nepasirinktas darbuotojas!"}, Click(form.Button2))
        Enter(form.TextBox1, "D001")
        ' Changing the box without Enter makes the button reject the typed code, even though a
        ' valid worker was looked up.
        form.TextBox1.Text = "D404"
        Assert.Equal({"Darbuotojas nerastas!", "Nepasirinktas darbuotojas!"}, Click(form.Button2))
        Enter(form.TextBox1, "D001")
        Enter(form.TextBox2, "B789")
        Assert.Equal({"Įrankis perduotas!"}, Click(form.Button2))
        Assert.Equal({"3", "1", "0", "B789", "D001", "1", Date.Today.ToString("yyyy-MM-dd")},
                     Query("SELECT prid, darid, `add`, prid_info, darb_info, user, date FROM tu_registr WHERE tu_id = 3").Rows(0).ItemArray.Select(Function(v) If(TypeOf v Is Date, CDate(v).ToString("yyyy-MM-dd"), v.ToString())))
        ' The new movement is the newest, so it leads the refreshed main list.
        Assert.Equal("Kaltas", main.dgv.Rows(0).Cells("obj").Value)
        Enter(form.TextBox1, "D001")
        Enter(form.TextBox2, "B456")
        ' The check uses the typed code B123, which is out already, not the looked-up saw.
        form.TextBox2.Text = "B123"
        Assert.Equal({"Įrankis jau perduotas!"}, Click(form.Button2))
        Execute("INSERT INTO tu_registr (prid, darid, `add`, date, time) VALUES (2, '1', 0, CURDATE(), '11:00:00')")
        form.Button1.PerformClick()
        ' Button1 reloads the main list, now with the three earlier rows and the one inserted.
        Assert.Equal(4, main.dgv.Rows.Count)
    End Sub

    <Fact>
    Public Sub ReturnWritesAMovementAndClosesTheHandOut()
        Enter(form.TextBox1, "D002")
        Enter(form.TextBox2, "B123")
        form.TextBox2.Text = "B789"
        ' The chisel, typed without Enter, was never handed out, so it cannot be returned.
        Assert.Equal({"Įrankio grąžinti negalima nes jis jau grąžintas!"}, Click(form.Button3))
        Enter(form.TextBox2, "B123")
        Assert.Equal({"Grąžinimas atliktas!"}, Click(form.Button3))
        ' The return adds a kind-1 row, and the hand-out row's paid changes from null to 0.
        Assert.Equal({"1|2|1|0", "1|2|0|0"}, Query("SELECT prid, darid, `add`, paid FROM tu_registr WHERE prid = 1 ORDER BY tu_id DESC").Select().Select(Function(r) String.Join("|", r.ItemArray)))
        Enter(form.TextBox1, "D002")
        Assert.Empty(Taken())
    End Sub

    <Fact>
    Public Sub RefreshButtonsLookUpTheScannedCodes()
        Execute("INSERT INTO tu_registr_reg VALUES ('D002', '1'), ('B123', '2')")
        form.btnAtnaujinti.PerformClick()
        Assert.Equal({"D002", "Kazlauskas Ona"}, {form.TextBox1.Text, form.Label6.Text})
        form.btnAtnaujint_irank.PerformClick()
        Assert.Equal({"B123", "Perduotas - Kazlauskas Ona"}, {form.TextBox2.Text, form.Label8.Text})
        ' Both lookups take their codes from tu_registr_reg, which is empty afterwards.
        Assert.Empty(Query("SELECT * FROM tu_registr_reg").Rows)
    End Sub
End Class
