' Hosts the application's MDI main window: it fills the screen, shows registration details in its
' title, and offers menu commands that open child forms, open the help page through the shell, and
' back up or restore the data. Backups flow from ZipDatabase, which finds a folder through
' StartupHelpers or a folder dialog and saves a newly chosen one to the database, into
' Zip_Database, which archives the Data and Files folders into a month subfolder. Restore_Dialog
' goes the other way through a temporary extraction folder, then replaces the database file and
' the Files folder, stamps the version table and exits. Shared state lives in Globals.GlobalState,
' AppState.AppState2 and StartupHelpers, and a timer check ends the application when the user
' value stops matching.
Imports System.ComponentModel
Imports System.IO
Imports System.Deployment.Application
Imports System.Runtime.InteropServices
Imports System.Security.Permissions

Imports KellermanSoftware.SharpZipWrapper
Imports System.Data.OleDb
Imports App.Core

Public Class frmMain

    ''' <summary>
    ''' Set to True only after a restore has finished, just before the application is told to exit.
    ''' </summary>
    Private b_FirstTimeRun As Boolean = False

    ''' <summary>
    ''' Environment.Exit ends the whole process at once. Closing this window therefore ends every
    ''' form it hosts and any form shown beside it, without their closing events. Switching the
    ''' user closes it without this handler.
    ''' </summary>
    Private Sub frmMain_Close(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            System.Environment.Exit(0)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' Uses the full screen bounds, taskbar area included, and not the working area.
            Me.Height = My.Computer.Screen.Bounds.Height
            Me.Width = My.Computer.Screen.Bounds.Width

            Dim fldr As Control
            ' An MDI container holds its child area as a hidden MdiClient control, and the form's
            ' own BackColor does not reach it, so the control is found and colored directly; the
            ' loop stops at the first match.
            For Each fldr In Me.Controls
                If TypeOf (fldr) Is MdiClient Then
                    fldr.BackColor = Color.White
                    Exit For
                End If
            Next
            fldr = Nothing

            ' The timer is started first and then switched off again when StartTicks is -1, so
            ' that value alone decides whether the periodic user check runs.
            Timer_IsRunning.Enabled = True


            Me.Text = "BSS - " + StartupHelpers.GetRegisteredUser() + " " + StartupHelpers.GetActivationKey()

            If Globals.GlobalState.StartTicks = -1 Then
                Timer_IsRunning.Enabled = False
            End If

        Catch exErr As Exception
            MsgBox(exErr.Message, MsgBoxStyle.Critical, "Software Access")
        End Try
    End Sub
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Ends the process at once, like the FormClosed handler, so open child forms get no
        ' closing events.
        Try
            System.Environment.Exit(0)
        Catch ex As Exception

        End Try

    End Sub
    Private Sub SubjectsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            Restore_Dialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Software Access")
        End Try

    End Sub
    Private Sub ShowHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)


        ' OpenCommandPrompt catches its own errors, so the arrow cursor is always restored after
        ' the shell launch.
        Me.Cursor = Cursors.WaitCursor
        Call OpenCommandPrompt("http://help.example/1/")
        Me.Cursor = Cursors.Arrow

    End Sub
    Private Sub DockManager_BeforeDockChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinDock.BeforeDockChangeEventArgs)

    End Sub
    Private Sub Zip_Database(ByVal strPath As String)

        Try
            ' Both parts follow the current culture; the separators that Windows forbids in file
            ' names are replaced below.
            Dim strDate As String = DateTime.Now.ToShortDateString()
            Dim strTime As String = DateTime.Now.ToLongTimeString()
            Dim strDataFolder As String = Paths.AppPaths.AppDirectory & "Data"
            Dim strFilesFolder As String = Paths.AppPaths.AppDirectory & "Files"
            Dim Zip As New ZipHelper

            ' The target becomes <chosen folder>\BSS_Files\BSS_DB_Backup\<month>-<year>, so each
            ' month's backups share one folder; the "/" in the format is a date separator and is
            ' replaced with "-" to give a valid folder name.
            strPath = strPath & "\BSS_Files\BSS_DB_Backup\" & Format(Today, "MM/yyyy").Replace("/", "-")

            ' Zip_CreatePath shows a failure in a message box and does not rethrow, so the zipping
            ' below still runs and fails there if the folder is missing.
            If Not Zip_CheckPath(strPath) Then
                Zip_CreatePath(strPath)
            End If

            strDate = strDate.Replace("/", "_")
            strTime = strTime.Replace(":", "_")

            ' With date and time separators turned into underscores, a short date such as d/m/y
            ' and a time such as h:m:s give BSS_Backup_d_m_y_h_m_s.zip; the seconds part keeps two
            ' backups made in the same minute apart.
            Dim strZipFile As String = strPath & "\BSS_Backup_" & strDate & "_" & strTime & ".zip"

            Zip_FixFolderName(strZipFile, strZipFile)

            ' Data and Files go into the same archive, which Restore_Dialog later unpacks as a
            ' whole.
            Zip.AddFilesToZip(strZipFile, strDataFolder, "*.*", True, "")
            Zip.AddFilesToZip(strZipFile, strFilesFolder, "*.*", True, "")

            MsgBox("Backup created: " & strZipFile, MsgBoxStyle.Information, "Backup Database")

            strDate = Nothing
            strTime = Nothing
            strZipFile = Nothing
            strPath = Nothing
            Zip = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Software Access")
        End Try

    End Sub
    ''' <summary>
    ''' Returns the result of Directory.Exists; if an exception is shown instead, the function ends
    ''' without a Return and yields False.
    ''' </summary>
    Private Function Zip_CheckPath(ByVal strPath As String) As Boolean
        Dim blnPath As Boolean = False

        Try
            'Does the path exist?
            If System.IO.Directory.Exists(strPath) Then

                'YES -- Path exist
                blnPath = True

            Else
                'path does not exist

                blnPath = False

            End If


            Return blnPath

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Software Access")
        End Try
    End Function
    Private Sub Zip_CreatePath(ByVal strPath As String)

        Try
            'Does the path exist?
            If Not System.IO.Directory.Exists(strPath) Then
                ' CreateDirectory also creates any missing parent folders, so the whole nested
                ' backup path is built in one call.
                System.IO.Directory.CreateDirectory(strPath)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Software Access")
        End Try

    End Sub

    Private Sub OpenCommandPrompt(ByVal Command As String)

        Try

            Dim Help As New ProcessStartInfo


            Help.FileName = Command
            ' Shell execution is what lets a URL or document open in its registered handler
            ' instead of being run as a program.
            Help.UseShellExecute = True


            Help.WindowStyle = ProcessWindowStyle.Maximized

            ' Process.Start can return Nothing when the shell hands the request to a process that
            ' is already running, hence the null check; disposing only releases the handle and
            ' does not wait for the program.
            Process.Start(Help)?.Dispose()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Software Access")
        End Try

    End Sub
    ''' <summary>
    ''' Show FolderBrowserDialog
    ''' </summary>
    ''' <returns>Selected Path or Empty if nothing was selected</returns>
    ''' <remarks></remarks>
    Private Function BrowseForFolder() As String
        Dim fd As FolderBrowserDialog = New FolderBrowserDialog

        fd.ShowDialog()

        Return fd.SelectedPath
    End Function

    ''' <summary>
    ''' The caller passes the same variable for both arguments, and the value assigned to PrefixWith
    ''' is written back through ByRef.
    ''' </summary>
    Private Function Zip_FixFolderName(ByVal fldr As String, ByRef PrefixWith As String) As String
        Dim r As String = ""


        Try

            fldr.Replace("_", " ")
            fldr.Replace("\", " ")
            fldr.Replace("/", " ")
            fldr.Replace(":", " ")
            fldr.Replace("*", " ")
            fldr.Replace("?", " ")
            fldr.Replace("""", " ")
            fldr.Replace("<", " ")

            PrefixWith = fldr

            Return r

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Software Access")
        End Try

        Return r
    End Function

    ''' <summary>
    ''' Selective Restore
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Restore_Dialog()

        Try
            ' This is a relative path, so the extraction folder is made under the process's
            ' current working directory, not under the application folder.
            Const c_DummyPath As String = "CCTIsBellSS\Restore_Dummy_Folder\"

            Dim BackupFileName As String
            Dim ofd As New OpenFileDialog


            ofd.RestoreDirectory = True
            ofd.InitialDirectory = StartupHelpers.GetBackupPath()

            ofd.Filter = "Zip Files|*.zip"

            ofd.ShowDialog()

            ' FileName stays empty when the dialog is cancelled, so nothing is changed in that
            ' case.
            If ofd.FileName <> "" Then

                Dim Zip As New ZipHelper

                BackupFileName = ofd.FileName

                Zip_CreatePath(c_DummyPath)

                Zip.ExtractFilesFromZip(BackupFileName, c_DummyPath, "")
                ' The archive must hold ISIM_Mdi.mdb at its top level; it replaces the live
                ' database file under a different name, and the True flag lets it overwrite.
                System.IO.File.Copy(c_DummyPath & "\ISIM_Mdi.mdb", Paths.AppPaths.AppDirectory & "BB_DAT.mdb", True)
                ' If the Files folder does not exist, Delete throws. The Catch then shows the
                ' message after the database file has been overwritten, and the remaining steps do
                ' not run. Files then takes the files of the archive.
                System.IO.Directory.Delete(Paths.AppPaths.AppDirectory & "Files", True)
                ' Every extracted item, the database file included, is copied into the recreated
                ' Files folder before the temporary folder is removed.
                My.Computer.FileSystem.CopyDirectory(c_DummyPath, Paths.AppPaths.AppDirectory & "Files")
                System.IO.Directory.Delete(c_DummyPath, True)


                ' After the restore the version table is set to 4 for whatever database was copied
                ' in.
                Dim strQuery As String = "UPDATE [DBVersion] SET [VersionNumber] = 4"


                clsDataStore.Access.UpdateStatement(strQuery)

                Zip = Nothing

                b_FirstTimeRun = True
                MsgBox("Restore database is complete. " & vbCrLf & "Please restart your application.", MsgBoxStyle.Information, "Restore Database")

                ' The user is told to restart because the restored database takes the place of the
                ' file the session was using.
                Application.Exit()

            End If

            ofd = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Software Access")
        Finally

        End Try

    End Sub


    ''' <summary>
    ''' Zips the current database and prompts the user for a path
    ''' </summary>
    ''' <returns>True if the folder exists and the database was zipped.  If the user cancels this will return False</returns>
    ''' <remarks></remarks>
    Private Function ZipDatabase() As Boolean
        ' The function name doubles as the result variable; every early exit and the final Return
        ' hand back its current value.
        ZipDatabase = False

        Try
            Dim strCurrentDirectory As String

            strCurrentDirectory = StartupHelpers.GetBackupPath()
            ' When the stored folder exists, the backup runs there at once; this is the only
            ' branch that sets the result to True.
            If System.IO.Directory.Exists(strCurrentDirectory) Then
                Zip_Database(strCurrentDirectory)
                ZipDatabase = True
                Exit Function
            Else
                ' Answering No leaves the result False and makes no backup.
                If MessageBox.Show("Backup Path not found, try to find it?", "Backup Database?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                    strCurrentDirectory = BrowseForFolder()

                    If strCurrentDirectory = "" Then
                        MsgBox("Backup will not occur at this time. Please select a path to backup the database.", MsgBoxStyle.Exclamation, "Select a Folder")
                        ZipDatabase = False
                        Exit Function
                    End If

                    'Make another check to save the path.

                    Dim strQuery As String = "UPDATE Admin SET Admin.Keygen= " & ClsValueParser.BooleanValue(True) & "" & " WHERE [Admin].[ID] = " & AppState.AppState2.RecordKind.Backup
                    clsDataStore.Access.UpdateStatement(strQuery)
                    ' Single quotes are doubled so a folder name with an apostrophe stays inside
                    ' the SQL string literal.
                    strQuery = "UPDATE [General] SET [General]. [BackupPath]= '" & strCurrentDirectory.Replace("'", "''") & "' WHERE [General].[ID] = " & AppState.AppState2.RecordKind.Backup
                    clsDataStore.Access.UpdateStatement(strQuery)

                    ' The new path is also saved through StartupHelpers, so the next call finds it
                    ' and takes the direct branch.
                    StartupHelpers.SetBackupPath(strCurrentDirectory)
                    Zip_Database(strCurrentDirectory)

                End If

            End If

            strCurrentDirectory = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Software Access")
        End Try

        Return ZipDatabase
    End Function

    Private Function IsMDB_V6() As Boolean

        Dim dt As New DataTable()

        IsMDB_V6 = False
        Try

            Dim strQuery As String = ""

            strQuery = "SELECT COUNT(SubjectID) FROM [Subject]"
            ' Access gives the unaliased COUNT expression the column name Expr1000, which is read
            ' below.
            clsDataStore.Access.FillStatement_Temp(strQuery, dt)

            'Are there rows WITH Records
            If dt.Rows.Count > 0 Then
                ' True only when the Subject table holds exactly one row; no rows, any other
                ' count, or an error leaves the preset False.
                If 1 = dt.Rows(0)("Expr1000") Then

                    IsMDB_V6 = True
                Else
                    IsMDB_V6 = False

                End If
            End If

            Return IsMDB_V6

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Software Access")
        Finally
            dt = Nothing
        End Try

    End Function
    Private Sub StartAutoBackup()
        Dim rndvalue As New Random
        Try
            Me.Cursor = Cursors.WaitCursor

            ' The prompt defaults to No, so pressing Enter skips the backup.
            If AppState.AppState2.SessionStatus = 2 Or AppState.AppState2.SessionStatus = 1 Then
                If MessageBox.Show("The database is currently running V5 or V2 databases.  Please update the database" & vbCrLf & "Update now?", "Update Database?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then

                    Call ZipDatabase()

                End If

            End If

            Try
                ' Temp is a relative path, resolved against the current working directory.
                If System.IO.Directory.Exists("Temp") Then
                    System.IO.Directory.Delete("Temp", True)
                End If
            Catch ex As Exception
                ' Inside a Catch, Err reflects the caught exception, so error number 57 is
                ' silently ignored and any other failure is shown without stopping the rest of the
                ' method.
                If Err.Number = 57 Then
                    'no message, no action, ignore
                Else
                    MsgBox(ex.Message, MsgBoxStyle.Critical, "Software Access")
                End If
            End Try


            ' The user flag is reset only while the periodic user check is running.
            If Timer_IsRunning.Enabled = True Then
                AppState.AppState2.ResetUserFlag()
            End If

            If AppState.AppState2.ValidationCode = 0 Or AppState.AppState2.ValidationCode = 1 Then

                Dim intBackupPick As Integer
                ' Random.Next excludes its upper bound, so the pick is 1, 2 or 3; every branch
                ' opens the same page.
                intBackupPick = rndvalue.Next(1, 4)


                Select Case intBackupPick
                    Case Is = 1
                        Call OpenCommandPrompt("http://help.example/1/")
                    Case Is = 2
                        Call OpenCommandPrompt("http://help.example/1/")
                    Case Is = 3
                        Call OpenCommandPrompt("http://help.example/1/")
                    Case Is = 4
                        Call OpenCommandPrompt("http://help.example/1/")
                End Select

            End If
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Software Access")
        End Try
    End Sub

    Private Sub HelpContentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Me.Cursor = Cursors.WaitCursor
        Call OpenCommandPrompt("http://help.example/1/")
        Me.Cursor = Cursors.Arrow

    End Sub
    Private Sub PlayClipToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Me.Cursor = Cursors.WaitCursor
        Call OpenCommandPrompt("http://help.example/1/")
        Me.Cursor = Cursors.Arrow

    End Sub
    Private Sub StripColor_Leave(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ProcessServiceStartToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Timer1Sub_IsRunning(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Runs on each timer tick and compares the user value read from AppState with the header
        ' value held by StartupHelpers.
        Try

            Dim strUserValue As String = CStr(AppState.AppState2.GetUserValue())

            If strUserValue <> StartupHelpers._reportHeader Then

                ' The timer is stopped before the modal message box, so further ticks cannot stack
                ' more boxes while it is open.
                Timer_IsRunning.Enabled = False
                MsgBox("Invalid entry type.", MsgBoxStyle.Critical, "Software Access")
                Application.Exit()

            End If

        Catch ex As Exception
            ' Stopping the timer here keeps a persistent failure from showing the same error on
            ' every tick.
            Timer_IsRunning.Enabled = False

            MsgBox(ex.Message, MsgBoxStyle.Critical, "Software Access")

        End Try

    End Sub
    Private Sub Adjust_Master(sender As Object, e As EventArgs)

        Try
            ' Each call creates a new instance and replaces the global reference; an earlier
            ' instance is left open.
            Globals.GlobalState.MainRef = New welneRix.Main_Form
            Globals.GlobalState.MainRef.MdiParent = Me
            Globals.GlobalState.MainRef.Show()
            Globals.GlobalState.MainRef.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Software Access")
        End Try

    End Sub

    Private Sub ControlPanelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


        Try
            ' The global reference keeps a single Control Panel: the first click creates it as a
            ' child of this window, later clicks bring it forward and maximize it.
            If IsNothing(Globals.GlobalState.ControlPanelRef) Then
                Globals.GlobalState.ControlPanelRef = New frmControlPanel
                Globals.GlobalState.ControlPanelRef.MdiParent = Me
                Globals.GlobalState.ControlPanelRef.Show()
            Else
                Globals.GlobalState.ControlPanelRef.Focus()
                Globals.GlobalState.ControlPanelRef.WindowState = FormWindowState.Maximized
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Software Access")
        End Try


    End Sub

    Private Sub StudentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            ZipDatabase()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Software Access")
        End Try

    End Sub

    Private Sub Restore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            Restore_Dialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Software Access")
        End Try

    End Sub

    Private Sub RegisterNewUserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


        Try

            ' Uses the default My.Forms instance, so repeated clicks reuse the same registration
            ' form while it is open.
            My.Forms.frmRegister.MdiParent = StartupHelpers.ActiveForm
            My.Forms.frmRegister.Show()

        Catch eRR As Exception
            MsgBox(eRR.Message, MsgBoxStyle.Critical, "Software Access")

        End Try

    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try

            ' The login form is opened, prepared and shown before this window closes. This close
            ' does not end the process, so the login form stays.
            StartupHelpers.OpenMainForm(StartupHelpers.MainFormKind.Login)
            StartupHelpers.PrepareLogin()
            StartupHelpers.ActiveForm.Show()
            ' The handler must be removed before Close; in the other order the FormClosed handler
            ' would call Environment.Exit and end the process, login form included.
            RemoveHandler Me.FormClosed, AddressOf frmMain_Close
            Me.Close()

        Catch eRR As Exception
            MsgBox(eRR.Message, MsgBoxStyle.Critical, "Software Access")

        End Try
    End Sub

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Set after InitializeComponent because MenuStrip1 only exists once the designer code has
        ' run.
        Me.MenuStrip1.Renderer = New MenuRenderer

    End Sub
    Private Sub mnu_SwitchUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub mnu_SwitchUser_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Enter and leave both set black, so menu text stays black while the item's highlight is
        ' painted by MenuRenderer.
        Me.mnu_SwitchUser.ForeColor = Color.Black
    End Sub

    Private Sub mnu_SwitchUser_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.mnu_SwitchUser.ForeColor = Color.Black
    End Sub

    Private Sub ControlPanelToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ControlPanelToolStripMenuItem1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.ControlPanelToolStripMenuItem1.ForeColor = Color.Black
    End Sub

    Private Sub ControlPanelToolStripMenuItem1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.ControlPanelToolStripMenuItem1.ForeColor = Color.Black
    End Sub

    Private Sub ControlPanelToolStripMenuItem_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.ControlPanelToolStripMenuItem.ForeColor = Color.Black
    End Sub

    Private Sub RegisterNewUserToolStripMenuItem_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.RegisterNewUserToolStripMenuItem.ForeColor = Color.Black
    End Sub

    Private Sub RegisterNewUserToolStripMenuItem_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.RegisterNewUserToolStripMenuItem.ForeColor = Color.Black
    End Sub

    Private Sub PlayClipToolStripMenuItem_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.PlayClipToolStripMenuItem.ForeColor = Color.Black
    End Sub

    Private Sub PlayClipToolStripMenuItem_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.PlayClipToolStripMenuItem.ForeColor = Color.Black


    End Sub
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        Call OpenCommandPrompt("http://help.example/1/")
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub AboutToolStripMenuItem_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.AboutToolStripMenuItem.ForeColor = Color.Black
    End Sub

    Private Sub AboutToolStripMenuItem_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.AboutToolStripMenuItem.ForeColor = Color.Black
    End Sub


    Private Sub ControlPanelToolStripMenuItem_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.ControlPanelToolStripMenuItem.ForeColor = Color.Black
    End Sub

    Private Sub MenuStrip1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    End Sub

    Private Sub StudentsToolStripMenuItem_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.StudentsToolStripMenuItem.ForeColor = Color.Black
    End Sub
    Private Sub StudentsToolStripMenuItem_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.StudentsToolStripMenuItem.ForeColor = Color.Black
    End Sub

    Private Sub SubjectsToolStripMenuItem1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.SubjectsToolStripMenuItem1.ForeColor = Color.Black
    End Sub

    Private Sub SubjectsToolStripMenuItem1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.SubjectsToolStripMenuItem1.ForeColor = Color.Black
    End Sub

    Private Sub HelpToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Class MenuRenderer
        Inherits ToolStripProfessionalRenderer

        ''' <summary>
        ''' The base method is not called, so this painting fully replaces the default highlight for
        ''' every menu item.
        ''' </summary>
        Protected Overrides Sub OnRenderMenuItemBackground(ByVal e As ToolStripItemRenderEventArgs)
            Dim menuRectangle As Rectangle = New Rectangle(Point.Empty, e.Item.Size)

            'Change Red, Green, Blue Color begin
            Dim itemBackground As Color = Color.FromArgb(0, 147, 243)
            ' Selected items get the blue fill; others get Color.Empty, whose ARGB value is 0 and
            ' therefore fully transparent, so the strip's own background shows through.
            Dim itemBgColor As Color = If(e.Item.Selected, itemBackground, Color.Empty)
            Using itemBgBrush As SolidBrush = New SolidBrush(itemBgColor)
                e.Graphics.FillRectangle(itemBgBrush, menuRectangle)
            End Using

        End Sub


    End Class
End Class
