Imports System.IO.Compression
Imports App.Core
Imports Globals

Public Class MainWindowTests
    ''' <summary>
    ''' Shows the default My.Forms instance and then registers it through OpenMainForm, so menu
    ''' clicks run on the same form that tests hide afterwards.
    ''' </summary>
    Private Shared Function ShowMain() As frmMain
        Dim main As frmMain = My.Forms.frmMain
        main.Show()
        StartupHelpers.OpenMainForm(StartupHelpers.MainFormKind.Normal)
        Return main
    End Function

    Private Shared Function NewFolder() As String
        ' A GUID in the name keeps each test's folder unique and empty.
        Dim folder As String = Path.Combine(Path.GetTempPath(), "welneRix-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    <Fact>
    Public Sub ManageOpensANewChildEachTime()
        Dim main As frmMain = ShowMain()
        Ui.Click(main, "ManageMasterToolStripMenuItem")
        Dim first As welneRix.Main_Form = GlobalState.MainRef
        ' Each menu click makes a new Main_Form child instead of reusing the last one, and each is
        ' parented to main.
        Ui.Click(main, "ManageMasterToolStripMenuItem")
        Assert.NotSame(first, GlobalState.MainRef)
        Assert.Same(main, GlobalState.MainRef.MdiParent)
        Assert.True(GlobalState.MainRef.Visible)
        first.Close()
        GlobalState.MainRef.Close()
        main.Hide()
    End Sub

    <Fact>
    Public Sub ControlPanelLoadsSavesAndCloses()
        TestDb.Fresh()
        Dim folder As String = NewFolder()
        ' The password is set before the panel opens, so loading the panel shows this stored
        ' value.
        clsDataStore.Access.UpdateStatement("update config set value='secret' where config='BELL-Transfer Password'")
        Using dialogs As New Dialogs()
            Dim main As frmMain = ShowMain()
            Ui.Click(main, "ControlPanelToolStripMenuItem")
            Dim panel As frmControlPanel = GlobalState.ControlPanelRef
            Assert.Equal("secret", Ui.Part(Of TextBox)(panel, "txtPassword").Text)
            Assert.Equal("", Ui.Part(Of TextBox)(panel, "txtPath").Text)
            Ui.Click(main, "ControlPanelToolStripMenuItem")
            ' A second click brings back the same panel instead of making another.
            Assert.Same(panel, GlobalState.ControlPanelRef)

            Ui.Part(Of TextBox)(panel, "txtPath").Text = folder
            Ui.Click(panel, "btnSavePath")
            Assert.Equal(folder, TestDb.Value("select value from config where config='BELL-Actual Audit Trail Path'"))
            ' Saving the path writes the config row, and that row is what GetBackupPath then
            ' returns.
            Assert.Equal(folder, StartupHelpers.GetBackupPath())

            Ui.Part(Of TabControl)(panel, "utcSettings").SelectedIndex = 1
            ' The apostrophe checks that the saved value keeps its quote on the way through the
            ' SQL.
            Ui.Part(Of TextBox)(panel, "txtPassword").Text = "O'Neil"
            Ui.Click(panel, "btnSavePassword")
            Assert.Equal("O'Neil", TestDb.Value("select value from config where config='BELL-Transfer Password'"))
            Assert.Equal("O'Neil", Ui.Part(Of TextBox)(panel, "txtPassword").Text)
            ' There is one success message per save, one for the path and one for the password.
            Assert.Equal(2, dialogs.Messages.Where(Function(m) m = "Record Successfully Saved").Count())

            Ui.Click(panel, "tsbClose")
            ' Closing through tsbClose clears ControlPanelRef.
            Assert.Null(GlobalState.ControlPanelRef)
            main.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub ControlPanelBrowsesAndValidatesFolders()
        TestDb.Fresh()
        Dim folder As String = NewFolder()
        Using dialogs As New Dialogs()
            Dim panel As New frmControlPanel()
            panel.Show()
            Dim path As TextBox = Ui.Part(Of TextBox)(panel, "txtPath")
            dialogs.ChosenPath = folder
            ' Dialogs writes ChosenPath into the folder dialog, and the text box takes that value.
            Ui.Click(panel, "btnBrowse")
            Assert.Equal(folder, path.Text)
            dialogs.ChosenPath = Nothing
            path.Text = "typed"
            ' With ChosenPath set to Nothing the dialog is cancelled, and the typed text stays.
            Ui.Click(panel, "btnBrowse")
            Assert.Equal("typed", path.Text)

            path.Text = folder
            Ui.Click(panel, "btnValidatePath")
            Assert.True(dialogs.Saw("File successfully validate."))
            ' Validation reports success but leaves nothing behind in the folder.
            Assert.Empty(Directory.GetFileSystemEntries(folder))
            path.Text = folder & "/missing"
            ' A subfolder that does not exist reports Access denied.
            Ui.Click(panel, "btnValidatePath")
            Assert.True(dialogs.Saw("Access denied."))
            panel.Close()
        End Using
    End Sub

    <Fact>
    Public Sub RegisterUserChecksFieldsAndIsRefused()
        StartupHelpers.InitializeLicense()
        ' The licence key set here is what the register form shows as the product name.
        StartupHelpers.SetLicenseKey(gERR_CAP)
        Using dialogs As New Dialogs()
            Dim main As frmMain = ShowMain()
            Ui.Click(main, "RegisterNewUserToolStripMenuItem")
            Dim register As frmRegister = My.Forms.frmRegister
            Assert.True(register.Visible)
            Assert.Same(main, register.MdiParent)
            Assert.Equal(gERR_CAP, Ui.Part(Of TextBox)(register, "txtProName").Text)
            Assert.True(Ui.Part(Of Button)(register, "btnRegister").Enabled)

            ' With every required field empty, Add marks each one with ErrorProvider and shows no
            ' message box.
            Ui.Click(register, "tlbtAdd")
            Dim errors As ErrorProvider = Ui.Part(Of ErrorProvider)(register, "ErrorProvider1")
            For Each name As String In {"txtCusName", "txtCont", "txtAddress", "txtTRNo", "txtEmail", "chkIsOldLicSerials"}
                Assert.NotEqual("", errors.GetError(Ui.Part(Of Control)(register, name)))
            Next
            Assert.Empty(dialogs.Messages)

            Scenarios.FillRegister(register)
            Ui.Click(register, "tlbtAdd")
            ' A filled form reaches the licence server, and its refusal is the only message shown.
            Assert.Equal({"The licence server refused this code."}, dialogs.Messages)

            Ui.Click(register, "ToolStripDropDownButton1")
            Assert.True(dialogs.Saw("Internet Connection Not available."))
            ' Cancel hides the form.
            Ui.Click(register, "tlbtCancel")
            Assert.False(register.Visible)
            main.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub RegisterFourthTryEndsTheProgram()
        Dim result = Scenarios.RunAlone("register-fourth-try")
        Assert.Equal(0, result.Item1)
        ' Three refusals are shown, then the fourth try ends the program with exit code 0.
        Assert.Equal(3, result.Item2.Split({"refused this code"}, StringSplitOptions.None).Length - 1)
        Assert.Contains("more than 3 times", result.Item2)
    End Sub

    <Fact>
    Public Sub BackupZipsDataAndFilesUnderTheBackupPath()
        TestDb.Fresh()
        Dim folder As String = NewFolder()
        File.WriteAllText(Paths.AppPaths.AppDirectory & "Data/d.txt", "data")
        File.WriteAllText(Paths.AppPaths.AppDirectory & "Files/f.txt", "files")
        Using dialogs As New Dialogs()
            StartupHelpers.SetBackupPath(folder)
            Dim main As frmMain = ShowMain()
            Ui.Click(main, "StudentsToolStripMenuItem")
            ' The archive lands under BSS_Files/BSS_DB_Backup in a folder named for the month and
            ' year; Single also checks that exactly one backup was made.
            Dim zip As String = Directory.GetFiles(Path.Combine(folder, "BSS_Files", "BSS_DB_Backup", Format(Today, "MM-yyyy")), "BSS_Backup_*.zip").Single()
            Using archive As ZipArchive = ZipFile.OpenRead(zip)
                ' Files from both folders go into the archive by bare name, without their folder.
                Assert.Equal({"d.txt", "f.txt"}, archive.Entries.Select(Function(e) e.FullName).OrderBy(Function(n) n))
            End Using
            Assert.True(dialogs.Saw("Backup created: "))
            main.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub BackupWithoutPathAsksForAFolder()
        TestDb.Fresh()
        Dim folder As String = NewFolder()
        Using dialogs As New Dialogs()
            StartupHelpers.SetBackupPath(folder & "/gone")
            Dim main As frmMain = ShowMain()
            ' Yes answers the first prompt, but with no ChosenPath the folder dialog is cancelled
            ' and the backup is skipped.
            dialogs.Replies.Enqueue(DialogResult.Yes)
            Ui.Click(main, "StudentsToolStripMenuItem")
            Assert.True(dialogs.Saw("Backup will not occur at this time."))

            dialogs.Replies.Enqueue(DialogResult.Yes)
            dialogs.ChosenPath = folder
            Ui.Click(main, "StudentsToolStripMenuItem")
            ' Choosing a folder stores it in General, sets Keygen to 1 in Admin and creates
            ' BSS_Files there.
            Assert.Equal(folder, TestDb.Value("SELECT BackupPath FROM General WHERE ID = 3"))
            Assert.Equal(1L, TestDb.Value("SELECT Keygen FROM Admin WHERE ID = 3"))
            Assert.Equal(folder, StartupHelpers.GetBackupPath())
            Assert.True(Directory.Exists(Path.Combine(folder, "BSS_Files")))
            main.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub RestoreReplacesTheDatabaseAndEnds()
        Dim folder As String = NewFolder()
        Dim source As String = Path.Combine(folder, "ISIM_Mdi.mdb")
        TestDb.Fresh()
        clsDataStore.Access.InsertStatement("INSERT INTO Subject (SubjectID) VALUES (7)")
        File.Copy(TestDb.DatabaseFile, source)
        Dim zip As String = Path.Combine(folder, "backup.zip")
        Using archive As ZipArchive = ZipFile.Open(zip, ZipArchiveMode.Create)
            ' The archive carries the database copy holding SubjectID 7, plus an empty f.txt.
            archive.CreateEntryFromFile(source, "ISIM_Mdi.mdb")
            archive.CreateEntry("f.txt")
        End Using
        ' The live database is rebuilt, so only a working restore can bring back row 7.
        TestDb.Fresh()
        File.WriteAllText(Paths.AppPaths.AppDirectory & "Files/old.txt", "old")
        Dim result = Scenarios.RunAlone("restore", zip)
        Assert.Equal(0, result.Item1)
        Assert.Contains("Restore database is complete.", result.Item2)
        ' The restored row is back, and the version reads 4 where a fresh database reads 3.
        Assert.Equal(7L, TestDb.Value("SELECT SubjectID FROM Subject"))
        Assert.Equal(4L, TestDb.Value("SELECT VersionNumber FROM DBVersion"))
        ' The files of the archive stand in Files in place of those that were there.
        Assert.True(File.Exists(Paths.AppPaths.AppDirectory & "Files/f.txt"))
        Assert.False(File.Exists(Paths.AppPaths.AppDirectory & "Files/old.txt"))
    End Sub

    <Fact>
    Public Sub SwitchUserOpensTheLoginWindow()
        Dim result = Scenarios.RunAlone("switch-user")
        ' The scenario's output reports that the login window opened after the switch.
        Assert.Contains("LOGIN: True", result.Item2)
        Assert.Equal(0, result.Item1)
    End Sub
End Class
