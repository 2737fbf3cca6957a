Imports System.IO
Imports System.Text.RegularExpressions
Imports MySql.Data.MySqlClient

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The test database (REGISTRAS_TEST_DB), Form1 opened as the program opens it, and the answers
' to the message boxes and dialogs that the forms show.
Public MustInherit Class FormTest
    Implements IDisposable

    Protected Shared ReadOnly ConnectionString As String = Environment.GetEnvironmentVariable("REGISTRAS_TEST_DB")

    ' Rows that every test starts from: Ona has the drill (B123), the saw (B456) is in the Vilnius
    ' warehouse, the chisel (B789) has not moved. The saw's name has an old one-byte letter (û),
    ' corrected on display.
    Private Shared ReadOnly Fixture As String() = {
        "INSERT INTO catalogue_login VALUES (NULL, 'http://127.0.0.1/img')",
        "INSERT INTO dar (d_pav, d_var, dask) VALUES ('Petraitis', 'Jonas', 'D001'), ('Kazlauskas', 'Ona', 'D002')",
        "INSERT INTO pr_zodynas (pr_pavad) VALUES ('Grąžtas'), ('Pjûklas'), ('Kaltas')",
        "INSERT INTO goods_v (pr_id, g_kodas, prvieta) VALUES (1, '00123', 'Lentyna 1'), (2, '00456', NULL), (3, '00789', NULL)",
        "INSERT INTO scd_lipd VALUES (1, 'B123'), (2, 'B456'), (3, 'B789')",
        "INSERT INTO sandeliai (pavad) VALUES ('Centrinis'), ('Vilnius')",
        "INSERT INTO tu_registr (prid, darid, `add`, date, time, prid_info, darb_info, user, paid) VALUES " &
            "(1, '2', 0, CURDATE(), '09:00:00', 'B123', 'D002', 1, NULL), (2, '', 3, CURDATE(), '10:00:00', 'B456', '', 1, '2')"}

    Protected Sub New()
        Using cn As New MySqlConnection(ConnectionString)
            cn.Open()
            Dim schema = File.ReadAllText(FindUp("Registras/db/schema.sql"))
            For Each table As Match In Regex.Matches(schema, "CREATE TABLE (\w+)")
                Execute(cn, "DROP TABLE IF EXISTS " & table.Groups(1).Value)
            Next
            Execute(cn, schema)
            For Each statement In Fixture
                Execute(cn, statement)
            Next
        End Using
    End Sub

    Protected Shared Sub Execute(ByVal sql As String)
        Using cn As New MySqlConnection(ConnectionString)
            cn.Open()
            Execute(cn, sql)
        End Using
    End Sub

    Private Shared Sub Execute(ByVal cn As MySqlConnection, ByVal sql As String)
        Using cmd As New MySqlCommand(sql, cn)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Protected Shared Function Query(ByVal sql As String) As DataTable
        Return DBStorage.ReadData(ConnectionString, sql, "Result")
    End Function

    Protected Shared Function FindUp(ByVal relativePath As String) As String
        Dim dir = New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        While Not File.Exists(Path.Combine(dir.FullName, relativePath))
            dir = dir.Parent
        End While
        Return Path.Combine(dir.FullName, relativePath)
    End Function

    ' Form1 as the program runs it: its default instance, loaded against the test database.
    Protected Shared Function OpenForm1() As Form1
        Dim main = Global.Registras.My.MyProject.Forms.Form1
        main._connectionString = ConnectionString
        main.Show()
        Return main
    End Function

    ' Runs the program as its own process, through its entry point with these command-line
    ' parameters (StartProbe), and returns what its main window showed.
    Protected Shared Function RunProgram(ParamArray parameters As String()) As String()
        Dim info As New ProcessStartInfo("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Registras.Tests.exe") & """ " & String.Join(" ", parameters.Select(Function(p) """" & p & """"))) With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        Using program = Process.Start(info)
            Dim output = program.StandardOutput.ReadToEnd()
            program.WaitForExit()
            Return output.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
        End Using
    End Function

    ' Runs action, answering every message box it shows with answer, and handing each other modal
    ' window it opens to inDialog, then closing it; returns the message boxes' texts.
    Protected Shared Function Answering(ByVal answer As DialogResult, ByVal action As Action, Optional ByVal inDialog As Action(Of Form) = Nothing) As List(Of String)
        Dim texts As New List(Of String)
        Dim handled As New HashSet(Of Form)
        Dim failure As Exception = Nothing
        Using timer As New Timer With {.Interval = 20}
            AddHandler timer.Tick,
                Sub()
                    For Each dialog In Application.OpenForms.OfType(Of Form).Where(Function(f) f.Visible AndAlso f.Modal).ToList()
                        If dialog.GetType().Name = "MessageBoxForm" Then
                            texts.Add(CStr(dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dialog)))
                            dialog.DialogResult = answer
                        ElseIf inDialog IsNot Nothing AndAlso handled.Add(dialog) Then
                            Try
                                inDialog(dialog)
                            Catch ex As Exception
                                failure = ex
                            End Try
                            dialog.Close()
                        End If
                    Next
                End Sub
            timer.Start()
            action()
        End Using
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
        Return texts
    End Function

    ' Raises a control's event as a user's action does, through its protected On... method.
    Protected Shared Sub Raise(ByVal control As Object, ByVal onMethod As String, ByVal e As EventArgs)
        control.GetType().GetMethod(onMethod, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(control, {e})
    End Sub

    ' Types a code into the box and presses Enter; returns the message boxes' texts.
    Protected Shared Function Enter(ByVal box As TextBox, ByVal code As String) As List(Of String)
        box.Text = code
        Return Answering(DialogResult.OK, Sub() Raise(box, "OnKeyPress", New KeyPressEventArgs(ChrW(13))))
    End Function

    Protected Shared Function Click(ByVal button As Button) As List(Of String)
        Return Answering(DialogResult.OK, Sub() button.PerformClick())
    End Function

    ' Opens the modal window that the main window's button opens, and hands it to use.
    Protected Shared Sub WithDialog(Of T As Form)(ByVal button As Func(Of Form1, ToolStripButton), ByVal use As Action(Of T))
        Dim main = OpenForm1()
        Dim opened = False
        Answering(DialogResult.OK, Sub() button(main).PerformClick(),
                  Sub(dialog)
                      opened = True
                      use(DirectCast(dialog, T))
                  End Sub)
        Assert.True(opened)
    End Sub

    Protected Shared Function Values(ByVal grid As DataGridView, ByVal column As String) As String()
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(column).FormattedValue.ToString()).ToArray()
    End Function

    Protected Shared Function LastMovement() As String
        Return String.Join("|", Query("SELECT prid, darid, `add`, prid_info, darb_info, user, paid, date = CURDATE() FROM tu_registr ORDER BY tu_id DESC LIMIT 1").Rows(0).ItemArray)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.OfType(Of Form).ToList()
            f.Dispose()
        Next
    End Sub
End Class
