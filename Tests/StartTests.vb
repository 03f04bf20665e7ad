Imports Globals

Public Class StartTests
    ''' <summary>
    ''' LoginFormRef is cleared first, so the wait can end only on a login form the splash opened.
    ''' The wait stops early once that form is visible, or after 5000 ms.
    ''' </summary>
    <Fact>
    Public Sub SplashTickOpensTheLoginWindowUnlicensed()
        TestDb.Fresh()
        GlobalState.LoginFormRef = Nothing
        Using dialogs As New Dialogs()
            Dim splash As New frmWelcomeSplash()
            splash.Show()
            Ui.Pump(5000, Function() GlobalState.LoginFormRef IsNot Nothing AndAlso GlobalState.LoginFormRef.Visible)
            Dim login As frmLogin = GlobalState.LoginFormRef
            Assert.NotNull(login)
            Assert.Equal(ksUSER, Ui.Part(Of TextBox)(login, "txtUserName").Text)
            Assert.Equal(ksPASSWORD, Ui.Part(Of TextBox)(login, "txtPassword").Text)
            Assert.Empty(dialogs.Messages)
            login.Close()
            splash.Dispose()
        End Using
    End Sub

    ''' <summary>
    ''' ValidationCode starts at 5, so reading 0L afterwards shows that InitializeLicense itself
    ''' reset it.
    ''' </summary>
    <Fact>
    Public Sub InitializeLicenseLeavesTheRefusingLicenceAtCodeZero()
        AppState.AppState2.ValidationCode = 5
        App.Core.StartupHelpers.InitializeLicense()
        Assert.Equal(0L, AppState.AppState2.ValidationCode)
        Assert.False(App.Core.StartupHelpers.CurrentLicense.IsValid())
    End Sub

    ''' <summary>
    ''' RunAlone gives -1 for a child still running after 30 seconds, so an exit code of 0 means the
    ''' exit scenario let the child's message loop end.
    ''' </summary>
    <Fact>
    Public Sub ExitEndsTheProcess()
        Dim result = Scenarios.RunAlone("exit")
        Assert.Equal(0, result.Item1)
    End Sub
End Class
