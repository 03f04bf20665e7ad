' Shows a licence-expiry notice whose text and button state depend on AppState2.ValidationCode and
' on the days left from StartupHelpers.CurrentLicense.GetExpiryDays. When one to seven days or
' zero days remain, btnSave is enabled at load. For code 4 with negative days, Timer1 enables
' btnSave later instead. The other buttons open the registration form, continue into the main
' form, or hand a link to the shell. Each handler catches its own exceptions and shows them in a
' message box titled with the form name.
Imports welneRix.Condition
Imports System.Security.Cryptography
Imports lorsarixKey
Imports App.Core
Imports AppState
Imports HostAccess

Partial Public Class frmAMCExpired
    Implements IMaster
    ''' <summary>
    ''' Countdown in Timer1 ticks. Starting at 3, TimerTick enables btnSave on the third tick:
    ''' 3→2→1→0.
    ''' </summary>
    Private time As Long = 3

    ''' <summary>
    ''' Returns False on every call; no input is checked.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Dim blnReturn As Boolean = False
        Return blnReturn
    End Function

    ''' <summary>
    ''' The IMaster members from here down are empty, so calling them has no effect on this form.
    ''' </summary>
    Private Sub wp_Add() Implements IMaster.wp_Add

    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit

    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill

    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub

    Private Sub frmAMC_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Name)
        End Try

    End Sub

    Private Sub frmAMC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Code 4 and every other code share the 1–7 and 0 day cases but differ in wording.
            ' Only code 4 handles negative days. Under any other code, negative days or more than
            ' seven days match no branch, so the labels and btnSave keep their designer state.
            Select Case AppState2.ValidationCode
                Case 4
                    ' GetExpiryDays is queried again in each test. Because And does not
                    ' short-circuit, both comparisons run. For example, 5 days gives "expiring in
                    ' 5 days" and an enabled btnSave, while 8 falls through to the next branches.
                    If StartupHelpers.CurrentLicense.GetExpiryDays <= 7 And StartupHelpers.CurrentLicense.GetExpiryDays > 0 Then
                        lblExpireKey.Text = "Your GemBell is expiring in " & StartupHelpers.CurrentLicense.GetExpiryDays & " days."
                        lblExpiry.Text = "This application is available in trial version for next 30 days. Version expires after 30 days from first execution."
                        btnSave.Enabled = True
                    ElseIf StartupHelpers.CurrentLicense.GetExpiryDays = 0 Then
                        lblExpireKey.Text = "Your GemBell is expiring today."
                        lblExpiry.Text = "This application is available in trial version for next 30 days. Version expires after 30 days from first execution."
                        btnSave.Enabled = True
                    ElseIf StartupHelpers.CurrentLicense.GetExpiryDays < 0 Then
                        lblExpireKey.Text = "You are using an expired demo version of GemBell."
                        lblExpiry.Text = "This application is available in trial version for next 30 days. Version expires after 30 days from first execution."
                        ' btnSave stays as it is here and is enabled by TimerTick once the
                        ' countdown in time reaches zero.
                        Timer1.Start()
                    End If
                Case Else
                    If StartupHelpers.CurrentLicense.GetExpiryDays <= 7 And StartupHelpers.CurrentLicense.GetExpiryDays > 0 Then
                        lblExpireKey.Text = "Your trial is expiring in " & StartupHelpers.CurrentLicense.GetExpiryDays & " days."
                        lblExpiry.Text = "The trial period will end soon! Purchase a license now to continue using this product without limitations."
                        btnSave.Enabled = True
                    ElseIf StartupHelpers.CurrentLicense.GetExpiryDays = 0 Then
                        lblExpireKey.Text = "Your trial is expiring today."
                        lblExpiry.Text = "The trial period will end soon! Purchase a license now to continue using this product without limitations."
                        btnSave.Enabled = True
                    End If
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Name)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
    End Sub

    ''' <summary>
    ''' The main form is opened through StartupHelpers first, and then the default frmMain instance
    ''' is shown.
    ''' </summary>
    Private Sub ContinueExecution()
        Try
            StartupHelpers.OpenMainForm(StartupHelpers.MainFormKind.Normal)
            callMain()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Name)
        End Try
    End Sub

    Private Sub callMain()
        Try
            My.Forms.frmMain.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Name)
        End Try
    End Sub
    ''' <summary>
    ''' Show is non-modal and returns at once, so the wait cursor is only visible while the register
    ''' form is being created.
    ''' </summary>
    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            My.Forms.frmRegister.Show()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Name)
        End Try
    End Sub

    ''' <summary>
    ''' Only the expired code-4 path starts Timer1. Stopping and disposing it at zero means the
    ''' enable-and-focus step runs once.
    ''' </summary>
    Private Sub TimerTick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            time -= 1
            If time = 0 Then
                Timer1.Stop()
                Timer1.Dispose()
                btnSave.Enabled = True
                btnSave.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Name)
        End Try
    End Sub
    ''' <summary>
    ''' With UseShellExecute set to True, the operating system opens the string with its default
    ''' handler instead of treating it as a program path. A failure to open it is shown in a message
    ''' box.
    ''' </summary>
    Private Sub Goto_Link(ByVal link As String)
        Try
            Dim proc As New Process()
            Dim processInfo As New ProcessStartInfo()
            processInfo.FileName = link
            processInfo.UseShellExecute = True
            processInfo.WindowStyle = ProcessWindowStyle.Maximized
            proc.StartInfo = processInfo
            Process.Start(processInfo)
            proc.Dispose()
            processInfo = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Name)
        End Try
    End Sub

    ''' <summary>
    ''' lblMail and lblWWW both open the same link.
    ''' </summary>
    Private Sub lblMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMail.Click
        Goto_Link("https://wa.me/918921545225")
    End Sub

    Private Sub lblWWW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblWWW.Click
        Goto_Link("https://wa.me/918921545225")
    End Sub

    ''' <summary>
    ''' This handler continues into the main form through ContinueExecution rather than closing the
    ''' application.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ContinueExecution()
    End Sub

    Private Sub WwwLorsaRix_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WwwLorsaRix.Click
        ' Application.Exit asks the forms to close and then returns, so the Goto_Link call below
        ' still runs within this handler.
        System.Windows.Forms.Application.Exit()
        Goto_Link("https://wa.me/918921545225")
    End Sub
End Class
