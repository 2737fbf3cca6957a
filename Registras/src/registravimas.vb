' Records tools handed out to and returned by employees in the tu_registr table.
' darbuotojo_ivedimas resolves an employee code from TextBox1 into darid, the name label, the
' employee's open hand-outs and a characteristics grid. irankio_ivedimas resolves a tool code from
' TextBox2 into prid, statusas and daridkam, using the tool's newest tu_registr row, and falls
' back to irankio_pavadinimas for tools with no record. Button2 and Button3 first re-run both
' lookups, then insert a hand-out or return row depending on statusas, and ask Form1 to refresh.
' The two refresh buttons pull pending codes from tu_registr_reg; the employee one must come
' first, because the tool one deletes every row of that table.
Imports MySql.Data.MySqlClient
Public Class registravimas
    ''' <summary>
    ''' Scratch text for the query being built; every method overwrites it before use.
    ''' </summary>
    Dim sql As String
    ''' <summary>
    ''' darid is the employee found from TextBox1 and prid the tool found from TextBox2. daridkam is
    ''' the employee on the tool's newest record, and Button3 credits the return to that employee.
    ''' </summary>
    Dim darid, daridkam, prid As String
    ''' <summary>
    ''' Tool state taken from the newest record's add column. "0" allows a return, "1" or "3" allows
    ''' a hand-out, and "4" is set when no tool is found and blocks both buttons' writes.
    ''' </summary>
    Dim statusas As String = "4"

    ''' <summary>
    ''' Used after a successful write. The fields darid, prid, daridkam and statusas keep their
    ''' values, but both buttons re-run the lookups before using them.
    ''' </summary>
    Private Sub reset_form()
        TextBox1.Text = ""
        Label6.Text = "..."
        ToolsTakenGrid.Rows.Clear()
        CharacteristicsGrid.Rows.Clear()
        CharacteristicsGrid.Columns.Clear()
        TextBox2.Text = ""
        Label7.Text = "..."
        Label8.Text = "..."
        Label11.Text = "..."
        Label13.Text = "..."
        TextBox1.Focus()
    End Sub

    Private Sub registravimas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' Looks up the employee code among rows with no del_date, shows the name and lists open
    ''' hand-outs. It then rebuilds the characteristics grid with one column per 'd' characteristic
    ''' and a single row holding this employee's values.
    ''' </summary>
    Private Sub darbuotojo_ivedimas()
        sql = "SELECT darid, d_pav, d_var FROM dar WHERE dask=@dask and del_date is null"

        Using cn1 As New MySqlConnection(Form1._connectionString)
            Using cmd1 As New MySqlCommand(sql, cn1)
                cmd1.Parameters.AddWithValue("@dask", TextBox1.Text)
                cn1.Open()
                Using rd1 As MySqlDataReader = cmd1.ExecuteReader
                    ' If the code matches several rows, darid takes the last one read. On no
                    ' match, the employee is cleared and the sub exits before the
                    ' characteristics grid is rebuilt, so the previous grid stays.
                    If rd1.HasRows Then
                        While rd1.Read = True
                            ' The & "" suffix turns a DBNull column into an empty string, so charc
                            ' never receives Nothing; the same pattern recurs throughout.
                            Label6.Text = charc(rd1("d_pav") & "") & " " & charc(rd1("d_var") & "")
                            darid = rd1("darid")
                        End While
                        ' Runs only after darid is assigned, since the hand-out query filters on
                        ' it.
                        paimti_irankiai()
                        TextBox2.Focus()
                    Else
                        MessageBox.Show("Darbuotojas nerastas!")
                        Label6.Text = "..."
                        darid = Nothing
                        Exit Sub
                    End If
                End Using
            End Using
        End Using
        CharacteristicsGrid.Rows.Clear()
        CharacteristicsGrid.Columns.Clear()
        sql = "select cizid, pavad from charak_iv_zod where tipas = 'd'"
        Using cn As New MySqlConnection(Form1._connectionString)
            Using cmd As New MySqlCommand(sql, cn)
                cn.Open()
                Using rd As MySqlDataReader = cmd.ExecuteReader
                    If rd.HasRows Then
                        While rd.Read = True
                            Dim txt As New DataGridViewTextBoxColumn
                            txt.HeaderText = charc(rd("pavad") & "")
                            ' The column Name holds cizid so values from charak_iv_dat can be
                            ' matched to their column below.
                            txt.Name = rd("cizid")
                            CharacteristicsGrid.Columns.Add(txt)
                        End While
                    End If
                End Using
            End Using
        End Using
        If CharacteristicsGrid.Columns.Count > 0 Then
            ' Exactly one data row is added, and values are only filled when at least one column
            ' exists.
            CharacteristicsGrid.Rows.Add()
            sql = "select cizid, reiksme from charak_iv_dat where did = @did"
            Using cn As New MySqlConnection(Form1._connectionString)
                Using cmd As New MySqlCommand(sql, cn)
                    cmd.Parameters.AddWithValue("@did", darid)
                    cn.Open()
                    Using rd As MySqlDataReader = cmd.ExecuteReader
                        If rd.HasRows Then
                            While rd.Read = True
                                For Each col As DataGridViewColumn In CharacteristicsGrid.Columns
                                    If col.Name = rd("cizid") Then
                                        ' Count - 2 targets the row just added only while the grid
                                        ' keeps a trailing new-row. For example, with one added
                                        ' row plus that placeholder, Count is 2 and index 0 is
                                        ' written. A cizid with no matching column is skipped.
                                        CharacteristicsGrid.Rows(CharacteristicsGrid.Rows.Count - 2).Cells(col.Index).Value = rd("reiksme") & ""
                                        Exit For
                                    End If
                                Next
                            End While
                        End If
                    End Using
                End Using
            End Using
        End If
    End Sub


    ''' <summary>
    ''' Fills ToolsTakenGrid with every tu_registr row for darid whose paid is null or empty,
    ''' meaning hand-outs not yet closed by Button3's UPDATE. The second join on dar supplies the
    ''' name of the user who recorded each row.
    ''' </summary>
    Private Sub paimti_irankiai()
        ToolsTakenGrid.Rows.Clear()
        sql = "SELECT pr_pavad, dar.d_pav, dar.d_var, d.d_pav as pavard, d.d_var as vardas, tu_registr.date FROM tu_registr  LEFT JOIN goods_v ON goods_v.prid=tu_registr.prid LEFT JOIN pr_zodynas ON pr_zodynas.pr_id=goods_v.pr_id  LEFT JOIN dar ON dar.darid=tu_registr.darid LEFT JOIN dar d ON d.darid=tu_registr.user WHERE (tu_registr.paid is null or tu_registr.paid = '') and tu_registr.darid=@darid "
        Using cn As New MySqlConnection(Form1._connectionString)
            Using cmd As New MySqlCommand(sql, cn)
                cmd.Parameters.AddWithValue("@darid", darid)
                cn.Open()
                Using rd As MySqlDataReader = cmd.ExecuteReader
                    If rd.HasRows Then
                        While rd.Read = True
                            ToolsTakenGrid.Rows.Add()
                            ' Same Count - 2 indexing as the characteristics grid; one row is
                            ' appended per record read.
                            ToolsTakenGrid.Rows(ToolsTakenGrid.Rows.Count - 2).Cells("paimti").Value = charc(rd("pr_pavad") & "")
                            ToolsTakenGrid.Rows(ToolsTakenGrid.Rows.Count - 2).Cells("IssuedByColumn").Value = charc(rd("pavard") & "") & " " & charc(rd("vardas") & "")
                            ToolsTakenGrid.Rows(ToolsTakenGrid.Rows.Count - 2).Cells("TakenDateColumn").Value = rd("date") & ""
                        End While
                    End If
                End Using
            End Using
        End Using
    End Sub
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter (character 13) triggers the lookup; other keys are left to the text box.
        If e.KeyChar = ChrW(13) Then
            darbuotojo_ivedimas()
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
        ' After closing, Form1's Judėjimai is clicked, as after each recorded hand-out or return, so
        ' that its list shows the new movements. (Its hidden Button1 would ignore PerformClick.)
        Form1.tsbRefresh.PerformClick()
    End Sub
    ''' <summary>
    ''' Reads only the newest tu_registr row for the code in TextBox2 (tu_id descending, limit 1)
    ''' and sets prid, statusas and daridkam from it. Both buttons start disabled. Status "0"
    ''' enables only Button3, "1" and "3" enable only Button2, and any other value enables neither.
    ''' </summary>
    Private Sub irankio_ivedimas()
        Button2.Enabled = False
        Button3.Enabled = False
        Label7.Text = "..."
        Label8.Text = "..."
        Label11.Text = "..."
        Label13.Text = "..."
        sql = "SELECT `add` as statusas,tu_registr.darid, pr_pavad, d_pav, d_var, tu_registr.prid, sandeliai.pavad FROM tu_registr LEFT JOIN dar ON dar.darid=tu_registr.darid inner JOIN goods_v ON goods_v.prid=tu_registr.prid LEFT JOIN pr_zodynas ON pr_zodynas.pr_id=goods_v.pr_id LEFT JOIN sandeliai on sandeliai.paid=tu_registr.paid  WHERE prid_info = @prid_info and goods_v.del_date is null Order by tu_id desc limit 1"
        Using cn As New MySqlConnection(Form1._connectionString)
            Using cmd As New MySqlCommand(sql, cn)
                cmd.Parameters.AddWithValue("@prid_info", TextBox2.Text)
                cn.Open()
                Using rd As MySqlDataReader = cmd.ExecuteReader
                    If rd.HasRows Then
                        While rd.Read = True
                            Label7.Text = charc(rd("pr_pavad") & "")
                            Label11.Text = charc(rd("pavad") & "")
                            ' A status "3" row leaves Label8 at "...", since no branch writes it
                            ' for that value.
                            If rd("statusas") = "0" Then
                                Label8.Text = "Perduotas - " & charc(rd("d_pav") & "") & " " & charc(rd("d_var") & "")
                                Button2.Enabled = False
                                Button3.Enabled = True
                            End If
                            If rd("statusas") = "1" Then
                                Label8.Text = "Gražintas"
                                Button2.Enabled = True
                                Button3.Enabled = False
                            End If
                            If rd("statusas") = "3" Then
                                Button2.Enabled = True
                                Button3.Enabled = False
                            End If
                            prid = rd("prid")
                            statusas = rd("statusas")
                            daridkam = rd("darid")
                            ' vieta filters on prid, so it must run after prid is assigned.
                            vieta()
                        End While
                    Else
                        ' No record yet, so the code is tried as a barcode. That sets statusas to
                        ' "1" on success or "4" on failure, and Button2 is enabled either way;
                        ' Button2_Click then rejects the "4" case.
                        irankio_pavadinimas()
                        vieta()
                        Button2.Enabled = True
                    End If
                End Using
            End Using
        End Using
    End Sub

    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = ChrW(13) Then
            irankio_ivedimas()
        End If
    End Sub
    ''' <summary>
    ''' Resolves TextBox2 as a barcode in scd_lipd for goods with no del_date. A found tool is
    ''' treated as never handed out (statusas "1"); a missing one resets prid, statusas and the
    ''' labels. Both buttons are disabled at the end, leaving the caller to enable them.
    ''' </summary>
    Private Sub irankio_pavadinimas()
        sql = "SELECT scd_lipd.prid, pr_pavad FROM scd_lipd inner JOIN goods_v ON scd_lipd.prid=goods_v.prid LEFT JOIN pr_zodynas ON pr_zodynas.pr_id=goods_v.pr_id WHERE barkod=@barkod and goods_v.del_date is null"
        Using cn As New MySqlConnection(Form1._connectionString)
            Using cmd As New MySqlCommand(sql, cn)
                cmd.Parameters.AddWithValue("@barkod", TextBox2.Text)
                cn.Open()
                Using rd As MySqlDataReader = cmd.ExecuteReader
                    If rd.HasRows Then
                        While rd.Read = True
                            Label7.Text = charc(rd("pr_pavad") & "")
                            Label8.Text = "Neperduotas"
                            Label11.Text = "Nepriskirtas"
                            prid = rd("prid")
                            statusas = "1"
                        End While
                        TextBox2.Focus()
                    Else
                        MessageBox.Show("Įrankis su tokiu kodu nerastas!")
                        statusas = 4
                        prid = Nothing
                        Label7.Text = "..."
                        Label8.Text = "..."
                        Label11.Text = "..."
                        Label13.Text = "..."
                    End If
                End Using
            End Using
        End Using
        Button2.Enabled = False
        Button3.Enabled = False
    End Sub

    ''' <summary>
    ''' Records a hand-out of the scanned tool to the scanned employee.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim datex As New Date
        datex = Date.Today
        datex = (datex.ToString("yyyy-MM-dd"))
        Dim timex As New Date
        timex = Date.Now
        timex = (timex.ToString("HH:mm:ss"))
        ' Both lookups are re-run so the checks below use the current text boxes and database, not
        ' values from an earlier Enter. Each lookup may show its own not-found message first.
        darbuotojo_ivedimas()
        irankio_ivedimas()
        ' Label6 is "..." exactly when darbuotojo_ivedimas found no employee.
        If Label6.Text = "..." Then
            MessageBox.Show("Nepasirinktas darbuotojas!")
        ElseIf Label7.Text = "" Then
            MessageBox.Show("Nepasirinktas įrankis!")
        ElseIf statusas = "4" Then
            MessageBox.Show("Perdavimas neimanomas!")
        ElseIf statusas = "1" Or statusas = "3" Then
            ' The new row has add '0' and no paid. It therefore appears in paimti_irankiai's open
            ' list and becomes the tool's newest record, so the next irankio_ivedimas reads
            ' statusas "0".
            sql = "INSERT INTO tu_registr (prid, darid, `add`, date, time, prid_info, darb_info, user) VALUES(@prid, @darid, '0', @date, @time, @prid_info, @darb_info, @user)"
            Using cn As New MySqlConnection(Form1._connectionString)
                Using cmd As New MySqlCommand(sql, cn)
                    cmd.Parameters.AddWithValue("@prid", prid)
                    cmd.Parameters.AddWithValue("@darid", darid)
                    cmd.Parameters.AddWithValue("@date", CStr(datex))
                    cmd.Parameters.AddWithValue("@time", CStr(timex))
                    cmd.Parameters.AddWithValue("@prid_info", TextBox2.Text)
                    cmd.Parameters.AddWithValue("@darb_info", TextBox1.Text)
                    cmd.Parameters.AddWithValue("@user", CStr(Form1.user_darid))
                    cn.Open()
                    ' The reader is opened only to run the statement; nothing is read from it.
                    Using rd As MySqlDataReader = cmd.ExecuteReader
                    End Using
                End Using
            End Using
            MessageBox.Show("Įrankis perduotas!")
            reset_form()
        Else
            MessageBox.Show("Įrankis jau perduotas!")
            Exit Sub
        End If
        ' Reached after an insert and also after the first three messages; only the
        ' already-handed-out branch exits before it.
        Form1.tsbRefresh.PerformClick()
    End Sub

    ''' <summary>
    ''' Records the return of the scanned tool. It is credited to daridkam, the employee on the
    ''' tool's newest record, who is not necessarily the scanned employee.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim datex As New Date
        datex = Date.Today
        datex = (datex.ToString("yyyy-MM-dd"))
        Dim timex As New Date
        timex = Date.Now
        timex = (timex.ToString("HH:mm:ss"))
        Dim sandelio_id As String = "0"
        Dim tu_reg_id As String = "0"
        darbuotojo_ivedimas()
        irankio_ivedimas()
        If Label6.Text = "..." Then
            MessageBox.Show("Nepasirinktas darbuotojas!")
        ElseIf statusas = "4" Then
            MessageBox.Show("Gražinimas neimanomas!")
        Else
            ' Finds the tool's open hand-out row (add 0, no paid). With several matches, tu_reg_id
            ' keeps the last one read; with none, it stays "0".
            sql = "select tu_id from tu_registr where prid=@prid and tu_registr.`add`=0 and paid is null"
            Using cn As New MySqlConnection(Form1._connectionString)
                Using cmd As New MySqlCommand(sql, cn)
                    cmd.Parameters.AddWithValue("@prid", prid)
                    cn.Open()
                    Using rd As MySqlDataReader = cmd.ExecuteReader
                        If rd.HasRows Then
                            While rd.Read = True
                                tu_reg_id = rd("tu_id")
                            End While
                        End If
                    End Using
                End Using
            End Using
            ' sandelio_id keeps the paid of the last matching row read, and stays "0" if no row
            ' has one. The same value goes into the new return row and into the closed hand-out
            ' row.
            sql = "SELECT paid FROM tu_registr WHERE prid=@prid and paid is not null"
            Using cn As New MySqlConnection(Form1._connectionString)
                Using cmd As New MySqlCommand(sql, cn)
                    cmd.Parameters.AddWithValue("@prid", prid)
                    cn.Open()
                    Using rd As MySqlDataReader = cmd.ExecuteReader
                        If rd.HasRows Then
                            While rd.Read = True
                                sandelio_id = rd("paid")
                            End While
                        End If
                    End Using
                End Using
            End Using
            ' Only a tool whose newest record is a hand-out can be returned.
            If statusas = "0" Then

                ' Return row with add '1', the holder from daridkam, and the paid found above.
                sql = "INSERT INTO tu_registr (prid, darid, `add`, date, time, prid_info, darb_info,user, paid) VALUES(@prid, @darid, '1', @date, @time, @prid_info, @darb_info, @user, @paid)"
                Using cn As New MySqlConnection(Form1._connectionString)
                    Using cmd As New MySqlCommand(sql, cn)
                        cmd.Parameters.AddWithValue("@prid", prid)
                        cmd.Parameters.AddWithValue("@darid", daridkam)
                        cmd.Parameters.AddWithValue("@date", CStr(datex))
                        cmd.Parameters.AddWithValue("@time", CStr(timex))
                        cmd.Parameters.AddWithValue("@prid_info", TextBox2.Text)
                        cmd.Parameters.AddWithValue("@darb_info", TextBox1.Text)
                        cmd.Parameters.AddWithValue("@user", CStr(Form1.user_darid))
                        cmd.Parameters.AddWithValue("@paid", sandelio_id)
                        cn.Open()
                        ' As with the hand-out insert, the reader only runs the statement.
                        Using rd As MySqlDataReader = cmd.ExecuteReader
                        End Using
                    End Using
                End Using
                ' Setting paid on the hand-out row closes it, so paimti_irankiai stops listing it
                ' for that employee. This also holds when sandelio_id is "0", because the list
                ' keeps only null or empty paid.
                sql = "UPDATE tu_registr SET paid=@paid WHERE tu_id=@tu_id"
                Using cn As New MySqlConnection(Form1._connectionString)
                    Using cmd As New MySqlCommand(sql, cn)
                        cmd.Parameters.AddWithValue("@paid", sandelio_id)
                        cmd.Parameters.AddWithValue("@tu_id", tu_reg_id)
                        cn.Open()
                        Using rd As MySqlDataReader = cmd.ExecuteReader
                        End Using
                    End Using
                End Using
                MessageBox.Show("Grąžinimas atliktas!")
                reset_form()
            Else
                MessageBox.Show("Įrankio grąžinti negalima nes jis jau grąžintas!")
                Exit Sub
            End If
        End If
        Form1.tsbRefresh.PerformClick()
    End Sub


    ''' <summary>
    ''' Fills the two place labels for prid. Label11 takes the warehouse name from the last add '3'
    ''' row and keeps the caller's text when there is none. Label13 shows goods_v.prvieta, or
    ''' "Nenurodyta..." when the value is null or the goods row is missing.
    ''' </summary>
    Private Sub vieta()
        sql = "SELECT pavad FROM tu_registr left join sandeliai on sandeliai.paid=tu_registr.paid where prid=@prid and tu_registr.`add` = '3'"
        Using cn As New MySqlConnection(Form1._connectionString)
            Using cmd As New MySqlCommand(sql, cn)
                cmd.Parameters.AddWithValue("@prid", prid)
                cn.Open()
                Using rd As MySqlDataReader = cmd.ExecuteReader
                    While rd.Read = True
                        Label11.Text = charc(rd("pavad") & "")
                    End While
                End Using
            End Using
        End Using
        sql = "SELECT prvieta FROM goods_v WHERE prid=@prid"
        Using cn As New MySqlConnection(Form1._connectionString)
            Using cmd As New MySqlCommand(sql, cn)
                cmd.Parameters.AddWithValue("@prid", prid)
                cn.Open()
                Using rd1 As MySqlDataReader = cmd.ExecuteReader
                    If rd1.HasRows Then
                        While rd1.Read = True
                            If Not IsDBNull(rd1("prvieta")) Then
                                Label13.Text = charc(rd1("prvieta") & "")
                            Else
                                Label13.Text = "Nenurodyta..."
                            End If
                        End While
                    Else
                        Label13.Text = "Nenurodyta..."
                    End If
                End Using
            End Using
        End Using
    End Sub


    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
    End Sub

    ''' <summary>
    ''' Replaces 18 specific characters with Lithuanian letters, upper- and lower-case in pairs; for
    ''' example "ð" becomes "š" and "Þ" becomes "Ž". Each Replace scans the whole string, and all
    ''' other characters pass through unchanged.
    ''' </summary>
    Public Function charc(ByVal s As String) As String
        s = s.Replace("Ð", "Š")
        s = s.Replace("ð", "š")
        s = s.Replace("È", "Č")
        s = s.Replace("è", "č")
        s = s.Replace("Ë", "Ė")
        s = s.Replace("ë", "ė")
        s = s.Replace("Û", "Ū")
        s = s.Replace("û", "ū")
        s = s.Replace("Æ", "Ę")
        s = s.Replace("æ", "ę")
        s = s.Replace("Þ", "Ž")
        s = s.Replace("þ", "ž")
        s = s.Replace("Ø", "Ų")
        s = s.Replace("ø", "ų")
        s = s.Replace("Á", "Į")
        s = s.Replace("á", "į")
        s = s.Replace("À", "Ą")
        s = s.Replace("à", "ą")
        Return s
    End Function

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub

    ''' <summary>
    ''' Takes a pending employee code from tu_registr_reg rows with prefiksas '1', and the last row
    ''' read wins. With no rows, TextBox1 keeps its current text, which is still looked up if not
    ''' empty.
    ''' </summary>
    Private Sub btnAtnaujinti_Click(sender As Object, e As EventArgs) Handles btnAtnaujinti.Click
        sql = "SELECT kodas FROM tu_registr_reg WHERE prefiksas='1'"
        Using cn As New MySqlConnection(Form1._connectionString)
            Using cmd As New MySqlCommand(sql, cn)
                cn.Open()
                Using rd As MySqlDataReader = cmd.ExecuteReader
                    While rd.Read = True
                        TextBox1.Text = rd("kodas") & ""
                    End While
                End Using
            End Using
        End Using
        If TextBox1.Text <> "" Then
            darbuotojo_ivedimas()
        End If
    End Sub

    ''' <summary>
    ''' Does the same for tool codes with prefiksas '2'.
    ''' </summary>
    Private Sub btnAtnaujint_irank_Click(sender As Object, e As EventArgs) Handles btnAtnaujint_irank.Click
        sql = "SELECT kodas FROM tu_registr_reg WHERE prefiksas='2'"
        Using cn As New MySqlConnection(Form1._connectionString)
            Using cmd As New MySqlCommand(sql, cn)
                cn.Open()
                Using rd As MySqlDataReader = cmd.ExecuteReader
                    While rd.Read = True
                        TextBox2.Text = rd("kodas") & ""
                    End While
                End Using
            End Using
        End Using

        If TextBox2.Text <> "" Then
            irankio_ivedimas()
        End If
        ' Deletes every row of tu_registr_reg, prefix '1' rows included, so an employee code not
        ' yet fetched by btnAtnaujinti is lost.
        sql = "DELETE FROM tu_registr_reg"
        Using cn As New MySqlConnection(Form1._connectionString)
            Using cmd As New MySqlCommand(sql, cn)
                cn.Open()
                Using rd As MySqlDataReader = cmd.ExecuteReader
                End Using
            End Using
        End Using
    End Sub
End Class
