' Runs a tool register window that lists tool handovers from a MySQL database in a filterable grid
' and exports that grid to a file. On load, the connection string, company code and user id come
' from the command line when it has enough parts; the company code is then replaced from the
' database. load_info is the single path that rebuilds the grid. It builds either a date-range
' history query or a stock query, reads it through DBStorage, and binds it through a
' BindingSource. The export, image lookup and filter-status code all read the rows and columns
' currently bound to dgv. The form-level fields sql, ds and pav_check are written by one method
' and read by the next, so those calls must stay in their present order.
Imports System.Globalization
Imports MySql.Data.MySqlClient
Imports DataGridViewAutoFilter
Imports System.IO
Imports OfficeOpenXml

Public Class Form1
    ''' <summary>
    ''' Default connection string, used only until Form1_Load replaces it from the command line;
    ''' every query in the form reads this field.
    ''' </summary>
    Public _connectionString As String = "server=db.example;database=9001_statybudemo;uid=demo_user;Password=YOUR_PASSWORD;"

    Dim sql As String
    ''' <summary>
    ''' Export folder for ExportToExcel, built under the machine-wide application data folder; it is
    ''' created on demand when missing.
    ''' </summary>
    Private m_DataDir As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "IrankiuRegistras")

    ''' <summary>
    ''' Company code that decides which buttons show and which transfer form opens. The default is
    ''' overwritten by the command line and then by the catalogue_login table.
    ''' </summary>
    Private VELRORO_COMPANY As String = "VVARFF"
    ''' <summary>
    ''' Current user's darid, used in user() and passed to frmRegisterTool. It stays 1 unless the
    ''' command line supplies one.
    ''' </summary>
    Public user_darid As Integer = 1
    ''' <summary>
    ''' Filled by dgridViewTods and read straight after by btnToExcel_Click.
    ''' </summary>
    Private ds As New DataSet
    ''' <summary>
    ''' Result of check_image, read by dgv_CellDoubleClick right after the call.
    ''' </summary>
    Dim pav_check As Boolean = False

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The command line is split on apostrophes, so quoted parameters become alternate parts.
        ' For example, a line like x 'conn' 'a' '7' 'b' 'CODE' gives at least six parts: part 1 is
        ' the connection, part 3 the user id and part 5 the company.
        Dim arrCommandLineParameters = System.Environment.CommandLine.Split("'"c)

        Text = "Įrankių registras [" & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString & "]"

        If arrCommandLineParameters.Count > 5 Then
            ' Strips double quotes and the ODBC-only fragments so the remaining text can be used
            ' as a MySql.Data connection string.
            _connectionString = arrCommandLineParameters(1).Replace(Chr(34), "")
            _connectionString = _connectionString.Replace("Provider=MSDataShape.1;Extended Properties=DRIVER={MySQL ODBC 3.51 Driver};", "")
            _connectionString = _connectionString.Replace("OPTION=149515;Persist Security Info=True;", "")
            _connectionString = _connectionString.Replace("Data Provider=MSDASQL", "")

            VELRORO_COMPANY = arrCommandLineParameters(5)
            ' CInt throws if part 3 is not numeric, which aborts the rest of the load.
            user_darid = CInt(arrCommandLineParameters(3))
        End If

        '----------------------------------
        DBStorage.ConnectionString = _connectionString

        ' The first catalogue_login row overrides any company code from the command line; on an
        ' empty table the earlier value is kept.
        Dim tbl = DBStorage.ReadData("select ifnull(company,'') as company from catalogue_login", "Result")
        If tbl.Rows.Count > 0 Then
            VELRORO_COMPANY = tbl.Rows(0).Item("company").ToString
        End If

        ' The plant-assign button is hidden for the listed company codes and shown for every other
        ' code.
        tsbPlantAssign.Visible = (VELRORO_COMPANY <> "AKTINIS" And VELRORO_COMPANY <> "RESURSAS" And VELRORO_COMPANY <> "RESURSAS" And VELRORO_COMPANY <> "EVRELIO" And VELRORO_COMPANY <> "BRISABEX")

        ' user() must run after the connection string is final, because it opens its own
        ' connection from _connectionString.
        user()
        load_info()
    End Sub

    Private Sub user()
        ' If several rows come back, the loop below overwrites the label each time, so the last
        ' row's name is the one shown.
        sql = "SELECT d_pav, d_var FROM dar WHERE darid='" & user_darid & "'"
        Using cn As New MySqlConnection(_connectionString)
            Using cmd As New MySqlCommand(sql, cn)
                cn.Open()

                Using reader As MySqlDataReader = cmd.ExecuteReader
                    While reader.Read()
                        ' Appending "" turns a DBNull into an empty string before charc, which
                        ' would otherwise receive a non-string.
                        ToolStripStatusLabel2.Text = charc(reader("d_pav") & "") & " " & charc(reader("d_var") & "")
                    End While
                End Using
            End Using
        End Using

    End Sub

    'Informacija apie irankius
    Private Sub load_info(Optional ByVal ShowStock As Boolean = False)
        ' Builds and binds one of two queries. The default lists every handover dated from dt1 to
        ' dt2 inclusive, newest tu_id first. With ShowStock it lists, for each tool, its latest
        ' handover on or before dt1.
        Dim dt As DataTable 'Informacija apie irankius ir ju turejimą
        Dim headerColumn As List(Of String) = New List(Of String) 'Saraso baigtinė forma antraščių ištraukimui
        Dim bsDataSource As BindingSource = New BindingSource 'Paskutinis talpinimo etapas
        Dim joinType As String = "inner" 'Jungimo sąlyga
        ' With the default inner joins, tools that have a deletion date are left out entirely.
        Dim additionalCriteria As String = " and goods_v.del_date is null " 'Patikslinamas kriterijus: kai nerodomi pašalinti - tik tuos rodyti
        Dim SqlPavad As String = "pr_pavad"
        dgv.AutoGenerateColumns = False

        'Modifikacija jeigu rodomi pašalinti įrankiai
        If chkShowDeleted.Checked = True Then
            ' Showing deleted tools switches to left joins and drops the deletion filter. Deleted
            ' tools are marked by appending an asterisk to the name, e.g. Grąžtas becomes
            ' Grąžtas*.
            joinType = "left"
            additionalCriteria = ""
            SqlPavad = "case when goods_v.del_date is null then pr_pavad else concat(pr_pavad,'*') end as pr_pavad"
        End If

        ' The bukle column maps add 0 or 1 to Perduota and 3 to Perduota į sandėlį; any other add
        ' value gives NULL.
        sql = "SELECT g_kodas, " & SqlPavad & ",tu_registr.darid, dar.d_var, dar.d_pav, tu_registr.`add`, d.d_var as vard, d.d_pav as pavard, tu_registr.time as laikas, tu_registr.date as data, darb_info, prid_info, sandeliai.pavad as sandelis, tu_registr.prid, concat(dar.d_pav, ' ',dar.d_var) as vardas, " & _
            " case when tu_registr.add=1 or tu_registr.`add` = 0 then 'Perduota' else case when tu_registr.add = 3 then 'Perduota į sandėlį' end end as bukle FROM tu_registr " & joinType & " JOIN goods_v ON tu_registr.prid=goods_v.prid " & additionalCriteria &
            " " & joinType & " JOIN pr_zodynas ON pr_zodynas.pr_id=goods_v.pr_id LEFT JOIN dar ON dar.darid=tu_registr.darid " &
            " LEFT JOIN sandeliai ON sandeliai.paid=tu_registr.paid" &
            " LEFT JOIN dar as d on d.darid=tu_registr.user" &
            " where date BETWEEN '" + dt1.Value.ToString("yyyy-MM-dd") + "' and '" + dt2.Value.ToString("yyyy-MM-dd") + "' "

        sql += " order by tu_id desc"

        If ShowStock Then
            ' The stock query's outer select reads from the derived table data, which exposes the
            ' deletion date as tool_del_date rather than goods_v.del_date.
            SqlPavad = SqlPavad.Replace("goods_v.del_date", "tool_del_date")

            ' The inner select takes, per g_kodas and pr_pavad group, the greatest date plus time
            ' up to dt1. It is then joined back to tu_registr on prid and that exact timestamp to
            ' find the holder. Ties on the same second yield several rows.
            sql = "select g_kodas, " & SqlPavad & ", tu_registr.prid,case when ifnull(dar.d_pav,'') <> '' then fulldate else '' end as  fulldate, tu_id, case when `add` = 0 or `add` = 3 then concat(dar.d_pav,' ', dar.d_var) else '' end as vardas,ifnull(sandeliai.pavad,'') as sandelis, `add` from (select ifnull(g_kodas,'') as g_kodas," &
              "ifnull(pr_pavad,'') as pr_pavad, tu_registr.prid, max(cast(concat(date, ' ', time) as datetime)) as fulldate, goods_v.del_date as tool_del_date FROM tu_registr " & joinType & " JOIN goods_v ON tu_registr.prid=goods_v.prid " & additionalCriteria &
            " " & joinType & " JOIN pr_zodynas ON pr_zodynas.pr_id=goods_v.pr_id LEFT JOIN dar ON dar.darid=tu_registr.darid " &
            " LEFT JOIN sandeliai ON sandeliai.paid=tu_registr.paid" &
            " where date <= '" + dt1.Value.ToString("yyyy-MM-dd") +
            "' and (ifnull(g_kodas,'') <> '' or ifnull(pr_pavad,'') <> '' and (ifnull(dar.d_var,'') <> '' or ifnull(sandeliai.pavad,'') <> ''))" +
            " group by g_kodas, pr_pavad" +
            ") As data inner join tu_registr on tu_registr.prid = data.prid and cast(concat(tu_registr.date, ' ', tu_registr.time) as datetime) = data.fulldate LEFT JOIN dar ON dar.darid=tu_registr.darid  LEFT JOIN sandeliai ON sandeliai.paid=tu_registr.paid"    'Ieškoma likučių

        End If

        ' In stock mode the name and time columns are blanked unless the row has a worker name or
        ' the action is 0 or 3.
        dt = DBStorage.ReadData(sql, "Result")
        headerColumn.Add("g_kodas")
        headerColumn.Add("pr_pavad")

        ' Only the history query returns these four name columns, so the list handed to
        ' DBStorage.CorrectData must match the mode.
        If Not ShowStock Then
            headerColumn.Add("d_var")
            headerColumn.Add("d_pav")
            headerColumn.Add("vard")
            headerColumn.Add("pavard")
        End If

        headerColumn.Add("sandelis")
        headerColumn.Add("vardas")

        DBStorage.CorrectData(dt, headerColumn, False, True)

        bsDataSource.DataSource = dt.DefaultView

        dgv.DataSource = bsDataSource

        ' Setting DataSource raises DataBindingComplete when the binding changes; this direct call
        ' also refreshes the filter status label when rebinding alone does not.
        Call dgv_DataBindingComplete(Me.dgv, New System.Windows.Forms.DataGridViewBindingCompleteEventArgs(System.ComponentModel.ListChangedType.ItemChanged))

        ' The stock query returns no bukle (Veiksmas), data or laikas, and only it returns
        ' fulldate (Paimtas).
        veiksm.Visible = Not ShowStock
        data.Visible = Not ShowStock
        laikas.Visible = Not ShowStock

        Paimtas.Visible = ShowStock

    End Sub

    ''' <summary>
    ''' Keeps the single-day view in step with the picked date; in period mode dt2 is left as the
    ''' user set it.
    ''' </summary>
    Private Sub dt1_ValueChanged(sender As Object, e As EventArgs) Handles dt1.ValueChanged
        ' Outside period mode the disabled dt2 follows dt1, so the list shows that single day.
        If Not chkPeriod.Checked Then dt2.Value = dt1.Value
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        load_info()
    End Sub

    Private Sub RegistravimasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RegistravimasToolStripMenuItem.Click
        Dim r As New registravimas

        r.Show()
    End Sub

    ''' <summary>
    ''' Switching the state view on clears the warehouse view and locks the date and list filters,
    ''' then reloads the grid.
    ''' </summary>
    Private Sub chkBusena_CheckedChanged(sender As Object, e As EventArgs) Handles chkBusena.CheckedChanged
        If chkBusena.Checked = True Then
            chkSandelis.Checked = False
            dt1.Enabled = False
            dt2.Enabled = False
            cmbdarb.Enabled = False
            cmbirank.Enabled = False
        Else
            dt1.Enabled = True
            dt2.Enabled = True
            cmbdarb.Enabled = True
            cmbirank.Enabled = True
        End If

        load_info()

    End Sub

    Private Sub cmbdarb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbdarb.SelectedIndexChanged

        load_info()
    End Sub
    Private Sub cmbirank_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbirank.SelectedIndexChanged

        load_info()
    End Sub

    'ComboBoxo pločio keitimas paspaudus
    Public Shared Function AdjustComboBoxWidth(ByVal sender As Object)
        Dim senderComboBox As ComboBox = sender
        Dim width As Integer = senderComboBox.DropDownWidth
        Dim g As Graphics = senderComboBox.CreateGraphics()
        Dim font As Font = senderComboBox.Font
        Dim vertScrollBarWidth As Integer = If(senderComboBox.Items.Count > senderComboBox.MaxDropDownItems, System.Windows.Forms.SystemInformation.VerticalScrollBarWidth, 0)

        Dim newWidth As Integer
        For i As Integer = 0 To senderComboBox.Items.Count - 1
            Dim s As String = senderComboBox.GetItemText(senderComboBox.Items.Item(i))
            newWidth = CInt(g.MeasureString(s, font).Width) + vertScrollBarWidth
            If width < newWidth Then
                width = newWidth
            End If
        Next i
        ' The Graphics object comes from CreateGraphics and is released here once measuring is
        ' done.
        g.Dispose()

        senderComboBox.DropDownWidth = width
        Return False
    End Function

    Private Sub SandėlioPriskyrimasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SandėlioPriskyrimasToolStripMenuItem.Click
        Dim s As New sandeliai

        s.Show()
    End Sub

    ''' <summary>
    ''' Mirror of chkBusena_CheckedChanged: it unchecks the state view and locks the dates and
    ''' worker list, but leaves the tool list enabled.
    ''' </summary>
    Private Sub chkSandelis_CheckedChanged(sender As Object, e As EventArgs) Handles chkSandelis.CheckedChanged

        If chkSandelis.Checked = True Then
            chkBusena.Checked = False
            dt1.Enabled = False
            dt2.Enabled = False
            cmbdarb.Enabled = False

        Else
            dt1.Enabled = True
            dt2.Enabled = True
            cmbdarb.Enabled = True

        End If
        load_info()
    End Sub

    ''' <summary>
    ''' Replaces each listed character with the Lithuanian letter beside it, e.g. "Ðaltinis" becomes
    ''' "Šaltinis"; characters not listed pass through unchanged.
    ''' </summary>
    Public Function charc(ByVal s As String) As String
        Dim str As String
        str = s.Replace("Ð", "Š")
        str = str.Replace("ð", "š")
        str = str.Replace("È", "Č")
        str = str.Replace("è", "č")
        str = str.Replace("Ë", "Ė")
        str = str.Replace("ë", "ė")
        str = str.Replace("Û", "Ū")
        str = str.Replace("û", "ū")
        str = str.Replace("Æ", "Ę")
        str = str.Replace("æ", "ę")
        str = str.Replace("Þ", "Ž")
        str = str.Replace("þ", "ž")
        str = str.Replace("Ø", "Ų")
        str = str.Replace("ø", "ų")
        str = str.Replace("Á", "Į")
        str = str.Replace("á", "į")
        str = str.Replace("À", "Ą")
        str = str.Replace("à", "ą")
        Return str
    End Function

    ''' <summary>
    ''' Writes the visible grid as tab-separated text with CR LF line ends in the system default
    ''' encoding. It is saved under the application folder with an .xls name and overwritten on each
    ''' export.
    ''' </summary>
    Private Sub btnToExcel_Click(sender As Object, e As EventArgs) Handles btnToExcel.Click

        ' Refills the shared ds from the grid; the loops below read ds.Tables(0), which this call
        ' has just recreated.
        dgridViewTods(dgv)
        Dim CsvExcelDir As String = Application.StartupPath & "/exp.xls"

        Dim writr As StreamWriter = New StreamWriter(File.Create(CsvExcelDir), System.Text.Encoding.Default)

        Dim row As DataRow
        Dim value As String = String.Empty 'the string to hold the cells
        Me.Refresh()
        For i As Integer = 0 To ds.Tables(0).Columns.Count - 1 'get the columns
            value += ds.Tables(0).Columns(i).Caption & vbTab
        Next
        value += vbCr & vbLf

        writr.Write(value)
        writr.Flush()

        For Each row In ds.Tables(0).Rows 'get the rows
            value = ""
            For i As Integer = 0 To ds.Tables(0).Columns.Count - 1 'get the cells(data)
                value += row(i).ToString & vbTab
            Next
            value += vbCr & vbLf 'new line

            writr.Write(value)
            writr.Flush()
        Next

        writr.Close()

        If MsgBox("Išeksportuota sėkmingai. Ar norite atidaryti?", MsgBoxStyle.YesNo, "Eksportas") = MsgBoxResult.Yes Then Process.Start(CsvExcelDir)

    End Sub

    ''' <summary>
    ''' Copies the grid's visible columns into a fresh Invoices table in ds, using header texts as
    ''' column names. Each cell is stored as text, with a null cell stored as an empty string.
    ''' Because of On Error Resume Next, a failing step is skipped and the copy carries on.
    ''' </summary>
    Private Function dgridViewTods(ByVal dgv As DataGridView) As DataSet
        On Error Resume Next
        ds.Tables.Clear()
        ds.Tables.Add("Invoices")
        Dim col As DataColumn
        Dim row As DataRow
        Dim i As Integer

        For Each column As DataGridViewColumn In dgv.Columns
            If column.Visible = True Then

                col = New DataColumn(column.HeaderText)
                ds.Tables("Invoices").Columns.Add(col)
            End If
        Next

        i = 0
        For c = 0 To dgv.Rows.Count() - 1 'add the rows to the DataSet
            i = 0
            row = ds.Tables("Invoices").Rows.Add

            For Each column As DataGridViewColumn In dgv.Columns
                If column.Visible = True Then
                    ' i counts only visible columns, so the DataTable column index stays aligned
                    ' with the order the columns were added above.
                    i = i + 1
                    row(i - 1) = If(dgv.Rows(c).Cells(column.Index).Value, "").ToString
                End If
            Next
        Next
        Return ds
    End Function


    ''' <summary>
    ''' Writes the visible grid to a time-stamped .xlsx file. Column A holds a running row number
    ''' and the other columns hold each visible grid column. Cell values are typed as number, time
    ''' or date where they parse, and the file is offered to open afterwards.
    ''' </summary>
    Private Sub ExportToExcel(ByRef dgvSource As DataGridView)
        Dim ExcelFileName As String = m_DataDir & "\\export" & DateTime.Now.ToString("yyyyMMdd_HHmmss") & ".xlsx"
        Dim file As New FileInfo(ExcelFileName)

        If Not file.Directory.Exists Then
            Directory.CreateDirectory(file.DirectoryName)
        End If

        Dim pck As New ExcelPackage(file)

        Dim ws As ExcelWorksheet = pck.Workbook.Worksheets.Add("Export data")

        Dim iCols As Integer = dgvSource.Columns.Count - 1

        Dim iRowIdx As Integer = 1
        Dim iColIdx As Integer = 1

        ws.Cells(iRowIdx, iColIdx).Value = "Eilės. Nr."
        iColIdx += 1

        For cols As Integer = 0 To iCols
            If dgvSource.Columns(cols).Visible = True Then
                ws.Cells(iRowIdx, iColIdx).Value = dgvSource.Columns(cols).HeaderText
                iColIdx += 1
            End If
        Next
        tspbGeneration.Visible = True

        For rows = 0 To dgvSource.Rows.Count - 1
            ' Percentage of rows already written, e.g. row index 5 of 20 gives 25; the last row
            ' shows just under 100.
            tspbGeneration.Value = CInt((rows / dgvSource.Rows.Count) * 100)

            iRowIdx += 1
            iColIdx = 1

            ws.Cells(iRowIdx, iColIdx).Value = rows + 1
            iColIdx += 1

            For cols As Integer = 0 To iCols
                If dgvSource.Columns(cols).Visible = True Then
                    Dim value As String = ""

                    Dim decvalue As Double = 0
                    Dim datevalue As Date
                    Dim timevalue As TimeSpan

                    If Not dgvSource.Rows(rows).Cells(cols).Value Is Nothing Then
                        value = dgvSource.Rows(rows).Cells(cols).Value.ToString
                    End If

                    ' The first grid column is always written as text, so a code like 00123 keeps
                    ' its leading zeros. Other cells try Double, then TimeSpan, then DateTime
                    ' under the current culture, e.g. "3.5" or "3,5" as a number and "12:30" as a
                    ' time.
                    If Double.TryParse(value, decvalue) And cols > 0 Then
                        ws.Cells(iRowIdx, iColIdx).Value = decvalue
                    ElseIf TimeSpan.TryParse(value, timevalue) And cols > 0 Then
                        ws.Cells(iRowIdx, iColIdx).Value = timevalue
                        ws.Cells(iRowIdx, iColIdx).Style.Numberformat.Format = CultureInfo.CurrentCulture.DateTimeFormat.ShortTimePattern
                    ElseIf DateTime.TryParse(value, datevalue) And cols > 0 Then
                        ws.Cells(iRowIdx, iColIdx).Value = datevalue
                        ws.Cells(iRowIdx, iColIdx).Style.Numberformat.Format = CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern
                    Else
                        ws.Cells(iRowIdx, iColIdx).Value = value
                    End If

                    iColIdx += 1
                End If
            Next
        Next

        ' Borders the whole written block, then the header row again so its outline is drawn thick
        ' on its own.
        BoxIt(ws.Cells("A1:" & ws.Cells(iRowIdx, iColIdx - 1).Address))

        BoxIt(ws.Cells("A1:" & ws.Cells(1, iColIdx - 1).Address))

        ws.Cells("A1:" & ws.Cells(1, iColIdx - 1).Address).Style.Font.Bold = True

        ws.Cells("A1:" & ws.Cells(1, iColIdx - 1).Address).Style.HorizontalAlignment = OfficeOpenXml.Style.ExcelHorizontalAlignment.Center

        ' Auto-fits each used column with a minimum width of 10.
        For i As Integer = 1 To iColIdx
            ws.Column(i).AutoFit(10.0)
        Next

        'Set freeze panel
        ws.View.FreezePanes(2, 1)

        ws = Nothing

        tspbGeneration.Visible = False

        ' The file is written only on Save; it is opened afterwards only if the user answers Yes.
        pck.Save()
        pck.Dispose()

        If MessageBox.Show("Eksportas sėkmingas. Atidaryti?", ":)", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Process.Start(ExcelFileName)
        End If
    End Sub


    ''' <summary>
    ''' Opens the image viewer for the current row's tool, but only when check_image finds a stored
    ''' big image. Otherwise it shows a message instead.
    ''' </summary>
    Private Sub dgv_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv.CellDoubleClick

        Dim pav = New ImageViewerForm
        Dim prid As String

        If dgv.Rows.Count > 0 Then
            prid = dgv.Rows(dgv.CurrentRow.Index).Cells("prid").Value
            pav.Label1.Text = prid
            ' check_image reads the same current row and sets pav_check, which must happen before
            ' the flag is tested.
            check_image()
            If pav_check = True Then
                pav.Show()
            Else
                MessageBox.Show("Paveikslėlių nėra", ":(", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Sets pav_check from the first goods_details row for the tool; no row, a NULL image or an
    ''' empty image all give False. The tool id is passed as a parameter rather than joined into the
    ''' SQL text.
    ''' </summary>
    Private Sub check_image()

        Dim prid As String = dgv.Rows(dgv.CurrentRow.Index).Cells("prid").Value

        sql = "select big_image from goods_details where goods_details.prid=@prid"
        Using cn As New MySqlConnection(_connectionString)
            Using cmd As New MySqlCommand(sql, cn)
                cmd.Parameters.AddWithValue("@prid", prid)
                cn.Open()
                Using reader As MySqlDataReader = cmd.ExecuteReader
                    If (reader.HasRows) Then
                        While reader.Read()
                            If reader("big_image") & "" = "" Then
                                pav_check = False
                            Else
                                pav_check = True
                            End If
                            Exit While
                        End While
                    Else
                        pav_check = False
                    End If
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' dt2 is editable only in period mode. The stock button is hidden there because the stock
    ''' query uses only dt1.
    ''' </summary>
    Private Sub chkPeriod_CheckedChanged(sender As Object, e As EventArgs) Handles chkPeriod.CheckedChanged
        dt2.Enabled = chkPeriod.Checked

        tsbStock.Visible = Not chkPeriod.Checked

        If chkPeriod.Checked = True Then
            ' Entering period mode empties the current table so no stale rows show until a reload.
            ' This relies on load_info having already bound a BindingSource over a DataView.
            CType(CType(dgv.DataSource, System.Windows.Forms.BindingSource).DataSource, System.Data.DataView).Table.Rows.Clear()
        Else
            ' Leaving period mode resets both dates to today; the dt1 change handler also copies
            ' it to dt2.
            dt1.Value = DateTime.Now
            dt2.Value = dt1.Value
        End If
    End Sub

    ''' <summary>
    ''' One handler serves five toolbar buttons and dispatches on the sender's Name.
    ''' </summary>
    Private Sub tsbButton_Click(sender As Object, e As EventArgs) Handles tsbRefresh.Click, tsbTransfer.Click, tsbPlantAssign.Click, tsbToExcel.Click, tsbStock.Click
        Select Case DirectCast(sender, ToolStripButton).Name
            Case tsbRefresh.Name
                load_info()
            Case tsbTransfer.Name
                ' The listed company codes get the modal frmRegisterTool for the current user; all
                ' others get the non-modal registravimas form.
                If VELRORO_COMPANY = "AKTINIS" Or VELRORO_COMPANY = "DEMOSTATYBA" Or VELRORO_COMPANY = "RESURSAS" Or VELRORO_COMPANY = "RESURSAS" Or VELRORO_COMPANY = "EVRELIO" Or VELRORO_COMPANY = "BRISABEX" Then
                    Dim r As New frmRegisterTool(user_darid)
                    r.ShowDialog()
                Else
                    Dim r As New registravimas
                    r.Show()
                End If


            Case tsbPlantAssign.Name
                Dim sandel As New sandeliai
                sandel.ShowDialog(Me)
            Case tsbToExcel.Name
                ExportToExcel(dgv)
            Case tsbStock.Name
                load_info(True)
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Clears every column filter and then refreshes the filter status text.
    ''' </summary>
    Private Sub tssClearAll_Click(sender As Object, e As EventArgs) Handles tssClearAll.Click
        DataGridViewAutoFilterTextBoxColumn.RemoveFilter(dgv)

        Call dgv_DataBindingComplete(Me.dgv, New System.Windows.Forms.DataGridViewBindingCompleteEventArgs(System.ComponentModel.ListChangedType.ItemChanged))
    End Sub

    Private Sub dgv_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles dgv.DataBindingComplete
        tslblFilterSTatus.Text = DataGridViewAutoFilterTextBoxColumn.GetFilterStatus(dgv)
    End Sub

    ''' <summary>
    ''' Gives every cell in the range thin borders on all four sides, then draws a thick black
    ''' outline around the range as a whole.
    ''' </summary>
    Private Shared Sub BoxIt(ByVal aRng As ExcelRange)
        With aRng
            .Style.Border.Top.Style = OfficeOpenXml.Style.ExcelBorderStyle.Thin
            .Style.Border.Bottom.Style = OfficeOpenXml.Style.ExcelBorderStyle.Thin
            .Style.Border.Left.Style = OfficeOpenXml.Style.ExcelBorderStyle.Thin
            .Style.Border.Right.Style = OfficeOpenXml.Style.ExcelBorderStyle.Thin
            .Style.Border.BorderAround(OfficeOpenXml.Style.ExcelBorderStyle.Thick, System.Drawing.Color.Black)
        End With
    End Sub

End Class
