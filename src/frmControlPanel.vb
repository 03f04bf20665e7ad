' A settings form that loads two config table values, an audit trail folder path and a transfer
' password, into text boxes, saves them back, and can check that the chosen folder is writable. On
' load, LoadSettings fills both boxes, and each save button runs an UPDATE and then reloads its
' box from the database. Validation creates and removes a Probe subfolder, then writes, rereads
' and deletes a test file placed directly in the chosen folder. Every step of validation reads
' txtPath.Text again, so the box must not change while validation runs.
Imports System.IO

Partial Public Class frmControlPanel

    Private Shared parentRef As List(Of WeakReference) = New List(Of WeakReference)

    Private dmsFile As New ClsDMSFile

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub tsbClose_Click(sender As Object, e As EventArgs)
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, msgcaption)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the form reference held in Globals.GlobalState whenever the form closes, whatever the
    ''' close reason.
    ''' </summary>
    Private Sub frmControlPanel_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            Globals.GlobalState.ControlPanelRef = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, msgcaption)
        End Try
    End Sub

    Private Sub frmControlPanel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            LoadSettings()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, msgcaption)
        End Try
    End Sub

#Region "DATABASE"
    Private Sub SaveAuditTrailPath()
        Try

            Dim fpath As String = txtPath.Text

            ' Single quotes are doubled to keep the SQL literal intact, so a path typed as D:\it's
            ' is stored through the literal 'D:\it''s'.
            Dim updSQL As String = "update config set value='" & fpath.Replace("'", "''") & "' where config='BELL-Actual Audit Trail Path'"
            clsDataStore.Access.UpdateStatement(updSQL)
            ' This runs only if the UPDATE did not throw, and it passes the same text that was
            ' written to the database.
            App.Core.StartupHelpers.SetBackupPath(fpath)

            MsgBox("Record Successfully Saved", MsgBoxStyle.Information, msgcaption)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, msgcaption)
        End Try
    End Sub

    Private Sub SaveTransferPassword()
        Try

            Dim fpass As String = txtPassword.Text

            ' Quoting works as in SaveAuditTrailPath, but here only the database row is changed.
            Dim updSQL As String = "update config set value='" & fpass.Replace("'", "''") & "' where config='BELL-Transfer Password'"
            clsDataStore.Access.UpdateStatement(updSQL)


            MsgBox("Record Successfully Saved", MsgBoxStyle.Information, msgcaption)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, msgcaption)
        End Try
    End Sub

    ''' <summary>
    ''' Each loader has its own Try, so a failure in one still lets the other one run.
    ''' </summary>
    Private Sub LoadSettings()
        Try
            LoadAuditTrailPath()
            LoadTransferPassword()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, msgcaption)
        End Try
    End Sub

    Private Sub LoadTransferPassword()
        Try

            Dim SQL As String

            ' This key must match the one used in SaveTransferPassword, or the saved value is
            ' never read back.
            SQL = "select value from config where config='BELL-Transfer Password'"
            Dim fpass As String = clsDataStore.Access.GetSingleValue(SQL)
            txtPassword.Text = IIf(IsDBNull(fpass), "", fpass)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, msgcaption)
        End Try
    End Sub

    Private Sub LoadAuditTrailPath()
        Try

            Dim SQL As String

            ' This key must match the one used in SaveAuditTrailPath.
            SQL = "select value from config where config='BELL-Actual Audit Trail Path'"

            Dim fpath As String = clsDataStore.Access.GetSingleValue(SQL)
            txtPath.Text = IIf(IsDBNull(fpath), "", fpath)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, msgcaption)
        End Try
    End Sub
#End Region

#Region "BUTTON CLICK EVENTS"

    Private Sub btnValidatePath_Click(sender As Object, e As EventArgs)
        Try
            Dim folderPath As String = txtPath.Text 'path
            Dim isexist As Boolean

            Dim message As String

            ' Only an existing directory is probed. Any other text gets "Access denied." without
            ' touching the disk.
            If Directory.Exists(folderPath) Then

                ' Each helper catches and reports its own errors, so this branch still reaches the
                ' success message after a helper has shown an error box.
                CreateTestFolder(folderPath)
                WriteTestFile()
                DeleteTestFolder(folderPath)

                isexist = True
                message = "File successfully validate."
            Else
                isexist = False
                message = "Access denied."
            End If

            If isexist = True Then
                MsgBox(message, MsgBoxStyle.Information, msgcaption)
            Else
                MsgBox(message, MsgBoxStyle.Critical, msgcaption)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, msgcaption)
        End Try
    End Sub

    Private Sub CreateTestFolder(ByVal path As String)
        Try
            ' For example, C:\Audit becomes C:\Audit\Probe.
            path += "\Probe"
            If Not Directory.Exists(path) Then
                Directory.CreateDirectory(path)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, msgcaption)
        End Try
    End Sub

    Private Sub DeleteTestFolder(path As String)
        Try
            path += "\Probe"
            If Directory.Exists(path) Then
                ' Without the recursive flag, Delete removes only an empty folder. Probe stays
                ' empty because the test file is written to its parent.
                Directory.Delete(path)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, msgcaption)
        End Try
    End Sub

    Private Sub WriteTestFile() 'write
        Try

            Dim folderPath As String = txtPath.Text 'path
            ' The leading backslash lets plain concatenation build the path, so C:\Audit plus
            ' \rname.rdk gives C:\Audit\rname.rdk.
            Dim fileName As String = "\rname.rdk" 'file name

            Dim path As String = folderPath + fileName

            If path <> "" Then

                Dim sw As StreamWriter
                ' The True argument opens the file in append mode, so existing content is kept and
                ' the new line is added after it.
                sw = New StreamWriter(path, True)


                sw.WriteLine("Probe")
                sw.Close()

                ' Verification runs after the writer is closed, so the file can be opened again
                ' for reading. The file is then deleted whatever the result, because
                ' VerifyTestFile only reports a mismatch.
                VerifyTestFile()
                File.Delete(path)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, msgcaption)
        End Try
    End Sub

    Private Sub VerifyTestFile()

        Dim fs As StreamReader

        Try

            Dim folderPath As String = txtPath.Text

            Dim fileName As String = "\rname.rdk"

            Dim path As String = folderPath + fileName

            fs = File.OpenText(path)

            Dim str As String = fs.ReadLine()

            ' Only the first line is compared. A mismatch shows a message but does not throw, so
            ' the caller carries on.
            If str = "Probe" Then
                fs.Dispose()
            Else
                fs.Dispose()

                MsgBox("Error in exchange.", MsgBoxStyle.Critical, msgcaption)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, msgcaption)
        Finally
            fs = Nothing
        End Try
    End Sub

    Private Sub btnSavePath_Click(sender As Object, e As EventArgs)
        Try
            SaveAuditTrailPath()
            ' Reloading shows the value as stored in the database rather than as typed.
            LoadAuditTrailPath()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, msgcaption)
        End Try
    End Sub

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs)
        Dim folderDialog As New FolderBrowserDialog
        ' The box changes only when SelectedPath is non-empty, so closing a new dialog without
        ' choosing a folder keeps the current text.
        folderDialog.ShowDialog()
        If folderDialog.SelectedPath <> "" Then
            txtPath.Text = folderDialog.SelectedPath
        End If
    End Sub

    Private Sub btnSavePassword_Click(sender As Object, e As EventArgs)
        Try
            SaveTransferPassword()
            ' Reloading shows the stored password rather than the typed one.
            LoadTransferPassword()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, msgcaption)
        End Try
    End Sub

#End Region

#Region "TAB EVENTS"
    Private Sub utcSettings_SelectedTabChanged(sender As Object, e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs)

    End Sub
#End Region

#Region "RBN & LBN CLICK"
    Private Sub tsMain_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs)

    End Sub
#End Region

End Class
