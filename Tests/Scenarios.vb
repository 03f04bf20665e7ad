''' <summary>
''' The scenarios that end the program, and a way to run one in its own process.
''' </summary>
Public Module Scenarios
    Public Function ByName(ByVal name As String) As Action
        Select Case name
            Case "exit"
                Return Sub()
                           Dim main As New frmMain()
                           main.Show()
                           Ui.Click(main, "ExitToolStripMenuItem")
                       End Sub
            Case "login-too-many"
                Return Sub()
                           Dim login As New frmLogin()
                           login.Show()
                           Ui.Part(Of TextBox)(login, "txtUserName").Text = "nobody"
                           For i As Integer = 1 To 4
                               Ui.Click(login, "btnLogin")
                           Next
                       End Sub
        End Select
        Throw New ArgumentException(name)
    End Function

    ''' <summary>
    ''' Runs the scenario in a new process and gives its exit code and what it printed.
    ''' </summary>
    Public Function RunAlone(ByVal name As String) As Tuple(Of Integer, String)
        Dim start As New ProcessStartInfo("mono", """" & GetType(Scenarios).Assembly.Location & """ " & name)
        start.UseShellExecute = False
        start.RedirectStandardOutput = True
        Using child As Process = Process.Start(start)
            Dim output As String = child.StandardOutput.ReadToEnd()
            child.WaitForExit(60000)
            Return Tuple.Create(child.ExitCode, output)
        End Using
    End Function
End Module
