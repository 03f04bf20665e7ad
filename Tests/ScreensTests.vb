Imports App.Core
Imports Globals

Public Class ScreensTests
    ''' <summary>
    ''' The default frmMain is shown, and the two menu items together must raise exactly two
    ''' messages.
    ''' </summary>
    <Fact>
    Public Sub HelpAndAboutShowTheShellsAnswer()
        Using dialogs As New Dialogs()
            Dim main As frmMain = My.Forms.frmMain
            main.Show()
            Ui.Click(main, "PlayClipToolStripMenuItem")
            Ui.Click(main, "AboutToolStripMenuItem")
            ' This machine has no handler for a web address, so each shows the error it gets.
            Assert.Equal(2, dialogs.Messages.Count)
            main.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub SessionCheckReadsTheUsersKeyOnEachTick()
        TestDb.Fresh()
        ' GetUserValue and UpdateUserStatus look up the Activation row whose ID is StartTicks, so
        ' this test works on row 1.
        GlobalState.StartTicks = 1
        StartupHelpers._reportHeader = ""
        Using dialogs As New Dialogs()
            Dim main As frmMain = My.Forms.frmMain
            main.Show()
            Dim clock As Timer = Ui.Part(Of Timer)(main, "Timer_IsRunning")
            ' A 50 ms interval makes the first tick come well inside the 3000 ms wait, which ends
            ' as soon as any message is recorded.
            clock.Interval = 50
            clock.Enabled = True
            Ui.Pump(3000, Function() dialogs.Messages.Count > 0)
            ' The long interval keeps further ticks away while the assertions run.
            clock.Interval = 300000
            ' GetUserValue's query holds FieldIsNull's bracketed default, which names no column.
            Assert.Contains("no such column", dialogs.Messages(0))
            Assert.False(dialogs.Saw("Invalid entry type."))
            main.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub ExpiryScreenButtonsGoOn()
        ' The license is set up before frmAMCExpired is built.
        StartupHelpers.InitializeLicense()
        Using dialogs As New Dialogs()
            Dim expired As New frmAMCExpired()
            expired.Show()
            Assert.False(Ui.Part(Of Button)(expired, "btnSave").Enabled)
            ' The designer hides the Register button; its click still opens the register form.
            Ui.Click(expired, "btnRegister")
            Assert.True(My.Forms.frmRegister.Visible)
            My.Forms.frmRegister.Close()
            Ui.Click(expired, "btnExit")
            Assert.True(My.Forms.frmMain.Visible)
            ' After btnExit, the default frmMain must be visible and must also be the form
            ' StartupHelpers records as active.
            Assert.Same(My.Forms.frmMain, StartupHelpers.ActiveForm)
            Ui.Click(expired, "lblMail")
            ' Only lblMail is clicked after the register form is closed, and exactly one message
            ' must be recorded.
            Assert.Equal(1, dialogs.Messages.Count)
            My.Forms.frmMain.Hide()
            expired.Close()
        End Using
    End Sub

    <Fact>
    Public Sub FolderPathEditorAsksOnlyForItsMessages()
        Dim folder As String = Path.GetTempPath()
        Dim editor As New PathEditors.FolderPathEditor()
        Using dialogs As New Dialogs()
            dialogs.ChosenPath = folder
            GlobalState.FolderEditorMode = "H"
            ' In modes "H" and "T" the editor must return the chosen path, even when the old value
            ' is Nothing.
            Assert.Equal(folder, editor.EditValue(Nothing, Nothing, "old"))
            GlobalState.FolderEditorMode = "T"
            Assert.Equal(folder, editor.EditValue(Nothing, Nothing, "old"))
            Assert.Equal(folder, editor.EditValue(Nothing, Nothing, Nothing))
            GlobalState.FolderEditorMode = ""
            Assert.Equal("old", editor.EditValue(Nothing, Nothing, "old"))
        End Using
    End Sub

    <Fact>
    Public Sub MusicListCannotNameItsTable()
        ' Load finds its table through the hidden strings, which give no name.
        Dim list As New welneRix.music()
        list.Show()
        Ui.Pump(100)
        ' After a 100 ms pump the grid must still have no columns.
        Assert.Equal(0, Ui.Part(Of DataGridView)(list, "DataGridView1").Columns.Count)
        list.Dispose()
    End Sub
End Class
