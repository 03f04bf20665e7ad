Imports Globals

Public Class LoginTests
    ''' <summary>
    ''' Shows a fresh login form and fills both boxes, so a click on btnLogin reads the given pair.
    ''' </summary>
    Private Shared Function OpenLogin(ByVal user As String, ByVal password As String) As frmLogin
        Dim login As New frmLogin()
        login.Show()
        Ui.Part(Of TextBox)(login, "txtUserName").Text = user
        Ui.Part(Of TextBox)(login, "txtPassword").Text = password
        Return login
    End Function

    <Fact>
    Public Sub AdministratorOpensTheMainWindow()
        TestDb.Fresh()
        Using dialogs As New Dialogs()
            Dim login As frmLogin = OpenLogin(ksADMN_USER, ksADMN_PASSWORD)
            Ui.Click(login, "btnLogin")
            ' Waits up to one second, stopping early once a visible frmMain appears.
            Ui.Pump(1000, Function() Ui.OpenForm(Of frmMain)() IsNot Nothing)
            Assert.NotNull(Ui.OpenForm(Of frmMain)())
            ' The administrator login leaves ElapsedTicks at -1 and raises no login error.
            Assert.Equal(-1L, AppState.AppState2.ElapsedTicks)
            Assert.False(dialogs.Saw(sMM_LOGIN_ERROR))
            My.Forms.frmMain.Hide()
            login.Close()
        End Using
    End Sub

    <Fact>
    Public Sub DatabaseUserLoginAnswersEachCase()
        TestDb.Fresh()
        Using dialogs As New Dialogs()
            ' The seeded active user: the program asks whether to reset its login; No goes on.
            dialogs.Replies.Enqueue(DialogResult.No)
            Dim login As frmLogin = OpenLogin(ksUSER, ksPASSWORD)
            Ui.Click(login, "btnLogin")
            Assert.True(dialogs.Saw(sMM_NTU_UPDATE))
            Assert.Equal(ksUSER, GlobalState.LoggedInUserName)
            Assert.Equal(1L, GlobalState.StartTicks)
            login.Close()

            ' A wrong password for the seeded user reports the account as disabled and leaves
            ' ElapsedTicks at 0.
            login = OpenLogin(ksUSER, "wrong")
            Ui.Click(login, "btnLogin")
            Assert.True(dialogs.Saw(sMM_LOGIN_USR_DISABLED))
            Assert.Equal(0L, AppState.AppState2.ElapsedTicks)
            login.Close()

            login = OpenLogin("", "")
            Ui.Click(login, "btnLogin")
            Assert.True(dialogs.Saw(sMM_LOGIN_ERROR))
            login.Close()
        End Using
    End Sub

    <Fact>
    Public Sub FourthTryAfterThreeFailuresEndsTheProgram()
        Dim result = Scenarios.RunAlone("login-too-many")
        ' Splitting the output on the error text and subtracting one counts how often it appears:
        ' three failures come before the fourth try ends the program.
        Assert.Equal(3, result.Item2.Split({sMM_LOGIN_ERROR}, StringSplitOptions.None).Length - 1)
        Assert.Equal(0, result.Item1)
        Assert.Contains(sMM_LOGIN_TOO_MANY, result.Item2)
    End Sub
End Class
