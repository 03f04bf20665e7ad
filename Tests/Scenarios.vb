''' <summary>
''' The scenarios that end the program, and a way to run one in its own process.
''' </summary>
Public Module Scenarios
    ''' <summary>
    ''' Program.Main calls the action this returns once, on its first timer tick, and then ends the
    ''' message loop once no form is open, so each scenario only opens forms and starts their
    ''' handlers.
    ''' </summary>
    Public Function ByName(ByVal name As String) As Action
        Select Case name
            Case "exit"
                Return Sub()
                           Dim main As New frmMain()
                           main.Show()
                           Ui.Click(main, "ExitToolStripMenuItem")
                       End Sub
            ' The user name is set before the loop, so all four btnLogin calls use "nobody".
            Case "login-too-many"
                Return Sub()
                           Dim login As New frmLogin()
                           login.Show()
                           Ui.Part(Of TextBox)(login, "txtUserName").Text = "nobody"
                           For i As Integer = 1 To 4
                               Ui.Click(login, "btnLogin")
                           Next
                       End Sub
            ' InitializeLicense runs before frmRegister is built, and the fields are filled once,
            ' so all four tlbtAdd calls see the same filled form.
            Case "register-fourth-try"
                Return Sub()
                           App.Core.StartupHelpers.InitializeLicense()
                           Dim register As New frmRegister()
                           register.Show()
                           FillRegister(register)
                           For i As Integer = 1 To 4
                               Ui.Click(register, "tlbtAdd")
                           Next
                       End Sub
            Case "switch-user"
                Return Sub()
                           App.Core.StartupHelpers.InitializeLicense()
                           ' Unlike the other scenarios, this uses the default instance from
                           ' My.Forms instead of a New form.
                           Dim main As frmMain = My.Forms.frmMain
                           main.Show()
                           ' The handler is private, so GetMethod needs NonPublic and Instance; if
                           ' no method has this name, GetMethod gives Nothing and the Invoke call
                           ' fails.
                           GetType(frmMain).GetMethod("ToolStripMenuItem6_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main, {main, EventArgs.Empty})
                           Ui.Pump(300)
                           Dim login As frmLogin = Ui.OpenForm(Of frmLogin)()
                           ' This prints True only when a frmLogin is open and the main form is
                           ' hidden. RunAlone returns this printed text to the caller.
                           Console.WriteLine("LOGIN: " & (login IsNot Nothing AndAlso Not main.Visible))
                           If login IsNot Nothing Then login.Close()
                       End Sub
            Case "restore"
                Return Sub()
                           Dim main As New frmMain()
                           main.Show()
                           Ui.Click(main, "SubjectsToolStripMenuItem1")
                       End Sub
        End Select
        ' A name that matches no case reaches this throw, with the name as the message. In
        ' Program.Main the throw happens inside the tick handler.
        Throw New ArgumentException(name)
    End Function

    ''' <summary>
    ''' Fills every field that Register requires, the Pro ID among them.
    ''' </summary>
    Public Sub FillRegister(ByVal register As frmRegister)
        ' All six boxes get the same one-character text.
        For Each box As String In {"txtCusName", "txtCont", "txtAddress", "txtTRNo", "txtEmail", "txtCusIDProID"}
            Ui.Part(Of TextBox)(register, box).Text = "x"
        Next
        Ui.Part(Of CheckBox)(register, "chkIsOldLicSerials").Checked = True
    End Sub

    ''' <summary>
    ''' Runs the scenario in a new process and gives its exit code and what it printed; a process
    ''' that has not ended after 30 seconds is stopped and gives -1.
    ''' </summary>
    Public Function RunAlone(ByVal name As String, Optional ByVal chosenPath As String = "") As Tuple(Of Integer, String)
        ' The child runs this same test assembly under mono, so its Program.Main gets name as
        ' args(0) and chosenPath as args(1). Each of the three is wrapped in double quotes, so a
        ' path with spaces stays one argument.
        Dim start As New ProcessStartInfo("mono", """" & GetType(Scenarios).Assembly.Location & """ " & name & " """ & chosenPath & """")
        ' Redirecting standard output requires UseShellExecute to be False.
        start.UseShellExecute = False
        start.RedirectStandardOutput = True
        Using child As Process = Process.Start(start)
            If Not child.WaitForExit(30000) Then
                child.Kill()
                ' After Kill, this wait has no timeout, so the output is read only once the
                ' process has ended.
                child.WaitForExit()
                Return Tuple.Create(-1, child.StandardOutput.ReadToEnd())
            End If
            Return Tuple.Create(child.ExitCode, child.StandardOutput.ReadToEnd())
        End Using
    End Function
End Module
