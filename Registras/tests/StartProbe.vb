' Run by RunProgram as a process of its own: starts the program through its entry point, with
' this process's command line, and prints what the main window shows once it is up.
Public Module StartProbe
    Public Sub Main()
        AddHandler Application.Idle, AddressOf Report
        GetType(Form1).Assembly.EntryPoint.Invoke(Nothing, {Environment.GetCommandLineArgs().Skip(1).ToArray()})
    End Sub

    Private Sub Report(ByVal sender As Object, ByVal e As EventArgs)
        Dim main = Application.OpenForms.OfType(Of Form1).FirstOrDefault()
        If main Is Nothing OrElse Not main.Visible Then Return
        RemoveHandler Application.Idle, AddressOf Report
        Console.WriteLine(main.ToolStripStatusLabel2.Text)
        Console.WriteLine(main.tsbPlantAssign.Available)
        Console.WriteLine(main.dgv.Rows.Count)
        main.Close()
    End Sub
End Module
