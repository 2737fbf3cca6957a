' Lets a user move a scanned tool into a chosen storage location by writing a new registration
' row. A code arrives either typed into txtCode or taken from the pending-scan table by the
' refresh button. irankio_ivedimas reads the tool's newest registration and falls back to
' irankio_pavadinimas, a barcode lookup, when none exists. Both lookups fill the labels and the
' shared fields prid, darid and statusas. btnAssign_Click then uses those fields with the storage
' picked in cmbSand, which is filled when the form loads.
Imports MySql.Data.MySqlClient

Public Class sandeliai
    Dim sql As String
    ''' <summary>
    ''' Storage key taken from the combo on assignment.
    ''' </summary>
    Dim paid As String
    ''' <summary>
    ''' Product id of the last tool looked up; the insert reads it.
    ''' </summary>
    Dim prid As String
    Dim statusas As String = "3"
    ''' <summary>
    ''' Worker id from the newest registration, set only when that row shows the tool handed out.
    ''' </summary>
    Dim darid As String

    Private Sub txtCode_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCode.KeyPress
        ' Pressing Enter, as a scanner typically sends after a code, runs the lookup.
        If e.KeyChar = ChrW(Keys.Enter) Then
            irankio_ivedimas()
        End If
    End Sub

    ''' <summary>
    ''' Fallback lookup by sticker barcode for a tool with no registration history; if several rows
    ''' match, the last one read sets the labels and prid.
    ''' </summary>
    Private Sub irankio_pavadinimas()
        ' pavadinimo bei statuso išrašymas
        sql = "SELECT scd_lipd.prid, pr_pavad, pavad FROM scd_lipd " &
                " LEFT JOIN goods_v ON scd_lipd.prid=goods_v.prid" &
                " LEFT JOIN tu_registr ON tu_registr.prid=goods_v.prid" &
                " LEFT JOIN sandeliai ON tu_registr.paid=sandeliai.paid" &
                " LEFT JOIN pr_zodynas ON pr_zodynas.pr_id=goods_v.pr_id" &
                " WHERE barkod=@kodas"
        Using connection As New MySqlConnection(Form1._connectionString)
            Using command As New MySqlCommand(sql, connection)
                command.Parameters.AddWithValue("@kodas", txtCode.Text)
                connection.Open()
                Using reader As MySqlDataReader = command.ExecuteReader
                    If reader.HasRows Then
                        While reader.Read
                            lblToolName.Text = charc(reader("pr_pavad") & "")
                            lblStatus.Text = "Neperduotas"
                            lblStorage.Text = charc(reader("pavad") & "")
                            prid = reader("prid")
                            statusas = "1"
                        End While
                        ' Focus returns to the code box for the next scan; the Exit Sub still
                        ' disposes the reader, command and connection.
                        txtCode.Focus()
                        Exit Sub
                    Else
                        ' The labels keep the "..." set by irankio_ivedimas, so btnAssign_Click
                        ' refuses to assign.
                        MessageBox.Show("Įrankis su tokiu kodu nerastas!")
                        statusas = 3
                    End If
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Clears the labels and darid first so no value from an earlier tool survives, then reads only
    ''' the newest row for the code (tu_id desc limit 1).
    ''' </summary>
    Private Sub irankio_ivedimas()
        lblStorage.Text = "..."
        lblToolName.Text = "..."
        lblStatus.Text = "..."
        darid = Nothing

        ' ifnull keeps pr_pavad from being DBNull, because charc takes a String.
        sql = "SELECT `add` as statusas,tu_registr.darid, ifnull(pr_pavad,'') as pr_pavad, d_pav, d_var, tu_registr.prid, sandeliai.pavad, sandeliai.paid FROM tu_registr" &
            " LEFT JOIN dar ON dar.darid=tu_registr.darid" &
            " LEFT JOIN goods_v ON goods_v.prid=tu_registr.prid" &
            " LEFT JOIN pr_zodynas ON pr_zodynas.pr_id=goods_v.pr_id" &
            " LEFT JOIN sandeliai ON sandeliai.paid=tu_registr.paid" &
            " WHERE prid_info = @kodas Order by tu_id desc limit 1"
        Using connection As New MySqlConnection(Form1._connectionString)
            Using command As New MySqlCommand(sql, connection)
                command.Parameters.AddWithValue("@kodas", txtCode.Text)
                connection.Open()
                Using reader As MySqlDataReader = command.ExecuteReader
                    If reader.HasRows = True Then
                        While reader.Read
                            lblToolName.Text = charc(reader("pr_pavad")) & ""
                            ' The add column holds the movement type: "0" means handed to a
                            ' worker, "1" means returned. Any other value, such as the "3" written
                            ' by btnAssign_Click, leaves the status label at "...".
                            If reader("statusas") = "0" Then
                                lblStatus.Text = "Perduotas - " & charc(reader("d_pav") & "") & " " & charc(reader("d_var") & "")
                                ' darid is set only for a handed-out tool, otherwise it stays
                                ' empty.
                                darid = reader("darid")
                            End If
                            If reader("statusas") = "1" Then
                                lblStatus.Text = "Gražintas"
                            End If
                            ' A null paid means the row names no storage, so pavad would be empty
                            ' too.
                            If IsDBNull(reader.Item("paid")) = True Then
                                lblStorage.Text = "Sandėlys nepriskirtas"
                            Else
                                lblStorage.Text = charc(reader("pavad") & "")
                            End If
                            prid = reader("prid")
                            statusas = reader("statusas")
                        End While
                    Else
                        ' No registration row exists for this code, so the barcode table is tried
                        ' instead.
                        irankio_pavadinimas()
                    End If
                End Using
            End Using
        End Using

    End Sub

    Private Sub txtCode_TextChanged(sender As Object, e As EventArgs) Handles txtCode.TextChanged
        ' A changed code is not assigned until it is looked up: prid still belongs to the old one.
        lblToolName.Text = "..."
    End Sub

    Private Sub sandeliai_Load(sender As Object, e As EventArgs) Handles Me.Load
        Sandeliu_List()
    End Sub

    ''' <summary>
    ''' Loads only storages without a deletion date. Dictionary.Add throws if two rows share a paid.
    ''' </summary>
    Private Sub Sandeliu_List()
        Dim strs As New Dictionary(Of String, String)
        cmbSand.Items.Clear()
        sql = "SELECT paid, pavad FROM sandeliai where del_date is null"
        Using connection As New MySqlConnection(Form1._connectionString)
            Using command As New MySqlCommand(sql, connection)
                connection.Open()
                Using reader As MySqlDataReader = command.ExecuteReader
                    While reader.Read
                        strs.Add(reader.Item("paid"), charc(reader.Item("pavad") & ""))
                    End While
                End Using
            End Using
        End Using
        ' Binding the dictionary makes SelectedItem a KeyValuePair, which btnAssign_Click casts back
        ' to read the paid key.
        cmbSand.DataSource = New BindingSource(strs, Nothing)
        cmbSand.DisplayMember = "Value"
        cmbSand.ValueMember = "Key"
    End Sub

    Private Sub btnAssign_Click(sender As Object, e As EventArgs) Handles btnAssign.Click
        ' With an empty list SelectedItem is Nothing, so kvp gets its default value and paid ends
        ' up as an empty string.
        Dim kvp As KeyValuePair(Of String, String) = cmbSand.SelectedItem
        Dim day As DateTime = DateTime.Today
        ' Date and time are sent as separate parameters for the date and time columns.
        day = day.ToString("yyyy-MM-dd")
        Dim vl As DateTime = DateTime.Now
        vl = vl.ToString("HH:mm:ss")

        paid = kvp.Key
        ' Works only because each lookup and each change of the code first reset the name to "..."
        ' and a lookup leaves it unchanged when no tool is found.
        If lblToolName.Text = "..." Then
            MessageBox.Show("Nepasirinktas įrankis!")
            Exit Sub
        End If
        ' Writes a movement of type '3' (to storage). darid keeps the worker who last held the
        ' tool, or is empty, and user is the logged-in worker from Form1.
        sql = "INSERT INTO tu_registr (prid, darid, `add`, date, time, prid_info, darb_info, user, paid)" &
                                " VALUES(@prid, @darid, '3', @date, @time, @prid_info, '', @user, @paid)"
        Using connection As New MySqlConnection(Form1._connectionString)
            Using command As New MySqlCommand(sql, connection)
                command.Parameters.AddWithValue("@prid", prid & "")
                command.Parameters.AddWithValue("@darid", darid & "")
                command.Parameters.AddWithValue("@date", CStr(day))
                command.Parameters.AddWithValue("@time", CStr(vl))
                command.Parameters.AddWithValue("@prid_info", txtCode.Text)
                command.Parameters.AddWithValue("@user", Form1.user_darid & "")
                command.Parameters.AddWithValue("@paid", paid & "")
                connection.Open()
                ' ExecuteReader only runs the insert here; no rows come back.
                Using reader As MySqlDataReader = command.ExecuteReader
                End Using
            End Using
        End Using
        MessageBox.Show("Įrankis perduotas į sandėlį!")

    End Sub
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Replaces each of eighteen Western European accented letters with a Lithuanian letter, for
    ''' example Ð becomes Š and ø becomes ų. All other characters pass through unchanged.
    ''' </summary>
    Function charc(ByVal s As String) As String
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

    ''' <summary>
    ''' Takes the pending scan code, shows it, then empties the scan table so each scan is handled
    ''' once.
    ''' </summary>
    Private Sub btnAtnaujinti_sand_Click(sender As Object, e As EventArgs) Handles btnAtnaujinti_sand.Click
        'Paskutinės skenuotos prekės kodo nuskaitymas
        sql = "SELECT kodas FROM tu_registr_reg WHERE prefiksas='2'"
        Using connection As New MySqlConnection(Form1._connectionString)
            Using command As New MySqlCommand(sql, connection)
                connection.Open()
                Using reader As MySqlDataReader = command.ExecuteReader
                    ' With several prefix '2' rows, the last one read wins. With none, txtCode
                    ' keeps its previous text, and that code is looked up again if it is not
                    ' empty.
                    While reader.Read
                        txtCode.Text = reader("kodas") & ""
                    End While
                End Using
            End Using
        End Using
        If txtCode.Text <> "" Then
            'esanti informacija apie skenuotą prekė išrašoma į lenteles
            irankio_ivedimas()
        End If
        'nuskaitymo failas išvalomas
        sql = "DELETE FROM tu_registr_reg"
        Using connection As New MySqlConnection(Form1._connectionString)
            Using command As New MySqlCommand(sql, connection)
                connection.Open()
                Using reader As MySqlDataReader = command.ExecuteReader
                End Using
            End Using
        End Using

    End Sub
End Class
