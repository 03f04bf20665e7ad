Imports System.ComponentModel

Imports System.Windows.Forms
Imports System.Security.Cryptography
Imports System.IO
Imports System.Data
Imports ZipHelper
Imports App.Core
Imports AppState
Imports Globals
Imports Paths

''' <summary>
''' Login window that fills its labels and title from the license and registration state on Load,
''' then checks credentials when PerformLogin runs. The login path is PerformLogin, then
''' LoginProcess, then wf_Isvalid for the local format checks, then wp_Retrieve for the user lookup,
''' and then either CheckLicense or the main form directly. These methods communicate through shared
''' state rather than return values: AppState2.ElapsedTicks, sNtuLogin, LoginAttempt and
''' StartupHelpers._reportHeader. The mouse overrides at the end let the user drag the window by its
''' client area.
''' </summary>
Public Class frmLogin

    '/// (Default) No of loggin attempts
    Dim LoginAttempt As Integer = 0
    ''' <summary>
    ''' Set on mouse down and cleared on mouse up. OnMouseMove moves the form only while it is True.
    ''' </summary>
    Dim _drag As Boolean
    ''' <summary>
    ''' Screen position of the cursor at the last drag step. Each move resets it, so every step
    ''' applies only the change since the previous event.
    ''' </summary>
    Dim _dragCursorPoint As Point
    ''' <summary>
    ''' Filled by wp_Retrieve from the NTUser column of a matching row, with DBNull read as an empty
    ''' string. It is assigned only when a row matches, so a lookup that finds nothing leaves the
    ''' value from an earlier attempt.
    ''' </summary>
    Dim sNtuLogin As String


    ''' <summary>
    ''' Goes through closeApp, so this button and btnCancel leave the application the same way.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs)
        closeApp()
    End Sub




    ''' <summary>
    ''' Clears the shared reference, so GlobalState no longer points at this form once it closes.
    ''' </summary>
    Private Sub frmLogin_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            'Clear form from memory
            GlobalState.LoginFormRef = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gERR_CAP)

        End Try

    End Sub

    ''' <summary>
    ''' Runs on every activation, not only the first, so the splash close is repeated each time the
    ''' login form regains focus.
    ''' </summary>
    Private Sub frmLogin_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        frmWelcomeSplash.Close()
    End Sub

    ''' <summary>
    ''' The form stays hidden while its text is built and is shown only at the end. If anything
    ''' throws first, the message box appears and MyBase.Show is skipped.
    ''' </summary>
    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Hide()
            Me.lblInstallerVersion.Text = ""
            Me.Label1.Text = ""
            Me.txtUserName.Focus()
            ' Session status 1 clears the registered user and 2 sets it to "frmLogin". Any other
            ' status leaves the registered user unchanged.
            Select Case AppState2.SessionStatus
                Case 1     'First Instance
                    StartupHelpers.SetRegisteredUser("")
                Case 2     'Second
                    StartupHelpers.SetRegisteredUser("frmLogin")
            End Select

            ' When no registration is found, the machine code is marked not ready and both text
            ' boxes are prefilled with ksUSER and ksPASSWORD.
            If AppState2.ValidationCode = 0 Then   'No Register found.
                StartupHelpers.SetMachineCode(ksNOTReady)
                txtUserName.Text = ksUSER
                txtPassword.Text = ksPASSWORD
            End If

            ' GetLicenseKey and GetActivationKey later read back what these two calls store. That
            ' feeds the title, the version label, the about text and the product and version
            ' checks in CheckLicense.
            StartupHelpers.SetLicenseKey(gERR_CAP)
            StartupHelpers.SetActivationKey(StartupHelpers.ConnectionLabel & "" & StartupHelpers.DataFolderPath & " / " & StartupHelpers.ServerName)

            '********************************************************************

            Select Case AppState2.ValidationCode
                ' Code 0 hides the expiry label. Codes 1, 5 and 3 build the machine code from a
                ' different term constant each, and 2 marks it ready. Any other code leaves the
                ' label as it was designed.
                Case 0
                    Me.lblLicensed.Visible = False
                    StartupHelpers.SetMachineCode(ksNOTReady)
                Case 1
                    StartupHelpers.SetMachineCode(sMM_PELRORIO & sMMT_TB30 & sMMT_EXPIRYDATE)
                    If StartupHelpers.CurrentLicense.ExpiryDate <> "" Then
                        Me.lblLicensed.Visible = True
                        ' The expiry label appears only when ExpiryDate is not empty. It shows a
                        ' two-digit day, an abbreviated month and a four-digit year. A non-empty
                        ' string that CDate cannot parse throws into the outer Catch.
                        Me.lblLicensed.Text = sMMT_EXPIRES & Format(CDate(StartupHelpers.CurrentLicense.ExpiryDate), "dd MMM yyyy")
                    End If
                Case 5
                    StartupHelpers.SetMachineCode(sMM_PELRORIO & sMMT_TB90 & sMMT_EXPIRYDATE)
                    If StartupHelpers.CurrentLicense.ExpiryDate <> "" Then
                        Me.lblLicensed.Visible = True
                        Me.lblLicensed.Text = sMMT_EXPIRES & Format(CDate(StartupHelpers.CurrentLicense.ExpiryDate), "dd MMM yyyy")
                    End If
                Case 3
                    StartupHelpers.SetMachineCode(sMM_PELRORIO & sMMT_TB365 & sMMT_EXPIRYDATE)
                    Me.lblLicensed.Visible = False
                    If StartupHelpers.CurrentLicense.ExpiryDate <> "" Then
                        Me.lblLicensed.Visible = True
                        Me.lblLicensed.Text = sMMT_EXPIRES & Format(CDate(StartupHelpers.CurrentLicense.ExpiryDate), "dd MMM yyyy")
                    End If
                Case 2
                    StartupHelpers.SetMachineCode(ksReady)
                    Me.lblLicensed.Visible = False
                    If StartupHelpers.CurrentLicense.ExpiryDate <> "" Then
                        Me.lblLicensed.Visible = True
                        Me.lblLicensed.Text = sMMT_EXPIRES & Format(CDate(StartupHelpers.CurrentLicense.ExpiryDate), "dd MMM yyyy")
                    End If
            End Select

            '********************************************************************
            ' if there is product details then update
            '********************************************************************
            If StartupHelpers.CurrentLicense.ProID <> "" Then
                ' Customer and product ids are shown only when ProID is set. Otherwise both labels
                ' stay blank, as cleared at the start of Load.
                Me.lblInstallerVersion.Text = StartupHelpers.CurrentLicense.CusID & " / " & StartupHelpers.CurrentLicense.ProID
                Me.Label1.Text = StartupHelpers.CurrentLicense.Customername
            End If
            '********************************************************************
            ' setup login screen Version and installation type
            '********************************************************************
            Me.Text = StartupHelpers.GetLicenseKey() & " " & sMM_USR_INSTALL & StartupHelpers.GetRegisteredUser() & ""
            ' Version label reads as license key, a hyphen, then the activation key, which holds
            ' the connection label, data folder and server name.
            Me.lblVersion.Text = StartupHelpers.GetLicenseKey() & " - " & StartupHelpers.GetActivationKey()

            Me.lblThankYou.Text = StartupHelpers.GetRegisteredUser() & " - " & sMMT_PELRORIO & StartupHelpers.GetMachineCode() & ""
            '********************************************************************
            ' setup about products logo 
            '********************************************************************

            If ClsTerminalServices.IsTerminalServices Then
                ' Under Terminal Services the login button is disabled, so PerformLogin cannot be
                ' reached through it.
                Me.PictureBox1.Visible = True
                Me.btnLogin.Enabled = False
                MsgBox(sMM_TS_ACTIVE, MsgBoxStyle.Exclamation, gERR_CAP)
            End If

            '********************************************************************
            ' setup about info
            '********************************************************************
            StartupHelpers.AboutText = gMM_IPCODE & vbLf & _
                                StartupHelpers.GetLicenseKey() & " " & sMM_CODE & vbLf & _
                                StartupHelpers.GetRegisteredUser() & vbLf & _
                                vbLf & _
                                gMM_COPYRIGHT



            ' Shown only after every label and the title are set, so the user never sees a partly
            ' filled form.
            MyBase.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gERR_CAP)
        End Try
    End Sub

    ''' <summary>
    ''' Launches sLogin_File with the wait cursor showing, then exits the application.
    ''' </summary>
    Private Sub btnCancelLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            Me.Cursor = Cursors.WaitCursor
            startprocess(sLogin_File)
            Me.Cursor = Cursors.Arrow         'mousepointer character
            Application.Exit()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gERR_CAP)
        End Try

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

        Me.Cursor = Cursors.WaitCursor
        startprocess(sLogin_File)
        Me.Cursor = Cursors.Arrow         'mousepointer character

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        startprocess(sLogin_File)
    End Sub

    ''' <summary>
    ''' Applies all three checks even after one fails, then shows a single error message. The user
    ''' name is trimmed and lowercased before comparison, so only ksUSER and ksADMN_USER pass, in
    ''' any letter case. If an exception is caught, the function returns whatever value it held at
    ''' that point.
    ''' </summary>
    Function wf_Isvalid() As Boolean
        wf_Isvalid = False
        Try
            wf_Isvalid = True
            If Trim(txtPassword.Text) = "" Then
                wf_Isvalid = False
            End If
            If Trim(txtUserName.Text) = "" Then
                wf_Isvalid = False
            End If
            '******************************************************
            ' lower case check of the user name
            '******************************************************
            If Trim(LCase(txtUserName.Text)) <> ksUSER And _
               Trim(LCase(txtUserName.Text)) <> ksADMN_USER Then
                wf_Isvalid = False
            End If
            '******************************************************
            ' LOGIN IF VALID
            '******************************************************
            If wf_Isvalid = True Then
                wf_Isvalid = True
            Else
                MsgBox(sMM_LOGIN_ERROR, MsgBoxStyle.Critical, sMM_LOGIN_CAP)
                Me.txtUserName.Focus()
                'LOGIN CLEANUP
                StartupHelpers._reportHeader = ""
                ' This increment and the one in LoginProcess sit on opposite branches of
                ' wf_Isvalid. Each PerformLogin call therefore adds exactly one attempt, provided
                ' the test file exists.
                LoginAttempt = LoginAttempt + 1 ' If Login fails, increment attempt
                wf_Isvalid = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gERR_CAP)
        End Try
    End Function

    Sub wp_Clear()

        Try

            Me.txtUserName.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gERR_CAP)
        End Try

    End Sub

    ''' <summary>
    ''' UseShellExecute lets the target be any file the shell can open with its associated program.
    ''' Process.Start can return Nothing when no new process is started, hence the ?. before
    ''' Dispose. Disposing only releases the handle and leaves the launched program running.
    ''' </summary>
    Private Sub startprocess(ByVal strProcess As String)
        Try

            Dim si As New ProcessStartInfo

            si.FileName = strProcess
            'Windows Style
            si.UseShellExecute = True
            si.WindowStyle = ProcessWindowStyle.Maximized

            System.Diagnostics.Process.Start(si)?.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gERR_CAP)
        End Try
    End Sub

    ''' <summary>
    ''' Counts ledger rows whose email equals gEMAIL. The result is True only when the count is
    ''' exactly 1, so both 0 and 2 give False. Rows go into the caller-owned table through the ByRef
    ''' FillStatement overload.
    ''' </summary>
    Private Function wf_ValidateLicense() As Boolean
        Dim dt As DataTable = New DataTable
        wf_ValidateLicense = False

        Try
            Dim sSql As String = "Select count(*) from iLogin_Ledger where [email] = '" & gEMAIL & "'"
            clsDataStore.Access.FillStatement(sSql, dt)
            If dt.Rows.Count > 0 Then
                If 1 = dt.Rows(0).Item(0) Then
                    wf_ValidateLicense = True
                Else
                    wf_ValidateLicense = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gERR_CAP)
        Finally
            dt = Nothing
            Dim sSql As String = Nothing
        End Try
    End Function

    ''' <summary>
    ''' The test file must exist in the application directory before anything else runs. wp_Retrieve
    ''' then sets ElapsedTicks: -1 for the admin pair, the MaxUsers value for a matching row, or 0
    ''' when nothing matches. The branches below depend on that value.
    ''' </summary>
    Private Sub LoginProcess()
        Try
            'VERIFY LOGIN DETAILS
            If Not System.IO.File.Exists(AppPaths.AppDirectory & sTEST_FILE) Then
                MsgBox(sMM_DB_CONNECT_CAP, MsgBoxStyle.Critical, gERR_CAP)
            Else

                If wf_Isvalid() Then
                    wp_Retrieve()
                    ' A positive value with a non-empty NTUser does not take this branch. It falls
                    ' to the Else, where the disabled message is suppressed because wp_Retrieve
                    ' has already prompted the user.
                    If AppState2.ElapsedTicks > 0 And sNtuLogin = "" Then
                        CheckLicense()

                    ElseIf AppState2.ElapsedTicks = -1 Then
                        ' The admin path opens the main form directly and never calls
                        ' CheckLicense.
                        StartupHelpers.OpenMainForm(MainFormKind.Normal)
                        ShowMainForm()

                        StartupHelpers.LoadBackupPathFromDb()
                        StartupHelpers.Create_dbReadComplete()
                    Else

                        If sNtuLogin = "" Then
                            MsgBox(sMM_LOGIN_USR_DISABLED, MsgBoxStyle.Critical, gERR_CAP)
                        End If
                        wp_Clear()
                    End If
                    ' This increment also happens after a successful login. For example, three
                    ' full attempts bring the count to 3, and the next click takes the too-many
                    ' branch.
                    LoginAttempt = LoginAttempt + 1 ' If Login fails, increment attempt
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gERR_CAP)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the typed name globally before any check. Runs LoginProcess only while fewer than
    ''' three attempts have been counted, so a LoginAttempt of 0, 1 or 2 proceeds.
    ''' </summary>
    Private Sub PerformLogin()
        Try
            AppState2.LoginUserName = txtUserName.Text

            If LoginAttempt < 3 Then  'This can be changed in future to request in the database
                'Here The Validation Starts For The Login Form
                LoginProcess()
                '**********************************************
                ' test for valid user
                '**********************************************
                If StartupHelpers._reportHeader = "" And AppState2.ElapsedTicks <> -1 Then
                    ' Every non-admin pass gets a new random code and a user status update when
                    ' the header is empty. That includes a failed format check, because wf_Isvalid
                    ' clears the header on failure.
                    StartupHelpers._reportHeader = AppState2.GetRandomCode()
                    AppState2.UpdateUserStatus()
                End If

            Else 'If Too Many is entered than the application will shut down.
                ' End stops the application at once instead of returning control to the form.
                MsgBox(sMM_LOGIN_TOO_MANY, MsgBoxStyle.Critical, gERR_CAP)
                btnLogin.Enabled = False
                End
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gERR_CAP)
        End Try

    End Sub

    ''' <summary>
    ''' The admin pair is compared exactly, with no trimming or case folding, unlike the lowercase
    ''' check in wf_Isvalid. Other users are looked up among active rows, with Username matched to
    ''' the first text box and NTUser to the second.
    ''' </summary>
    Sub wp_Retrieve()
        Dim dt As DataTable = New DataTable

        Try
            'This Checks First The Login First
            If Me.txtUserName.Text = ksADMN_USER And Me.txtPassword.Text = ksADMN_PASSWORD Then
                AppState2.ElapsedTicks = -1
            Else
                ' Doubling single quotes keeps a quote typed in either box inside the SQL string
                ' literal. For example, O'Neil becomes O''Neil.
                Dim Username As String = Trim(txtUserName.Text.Replace("'", "''"))
                Dim NTUsername As String = Trim(txtPassword.Text.Replace("'", "''"))

                Dim str As String = "Select * From vwsmx_Users where [Status] = 1 and [Username] ='" _
                                      & Username & "' and [NTUser] ='" _
                                      & NTUsername & "'"

                clsDataStore.Access.FillStatement(str, dt)
                If dt.Rows.Count > 0 Then
                    ' MaxUsers is read into both ElapsedTicks and StartTicks. CLng throws on a
                    ' DBNull here, and the Catch shows that error.
                    AppState2.ElapsedTicks = CLng(dt.Rows(0).Item("MaxUsers"))
                    GlobalState.StartTicks = CLng(dt.Rows(0).Item("MaxUsers"))
                    GlobalState.LoggedInUserName = dt.Rows(0).Item("Username")
                    ' IIf evaluates both branches. Here both branches are plain reads of the same
                    ' column, and a DBNull becomes an empty string.
                    sNtuLogin = IIf(IsDBNull(dt.Rows(0).Item("NTUser")), "", dt.Rows(0).Item("NTUser"))
                Else
                    AppState2.ElapsedTicks = 0
                End If
                ' A non-empty NTUser triggers a prompt. Yes resets the user flag and ends the
                ' application. No returns, and LoginProcess then skips CheckLicense because
                ' sNtuLogin is set.
                If sNtuLogin <> "" Then
                    Dim Selection As Long = MsgBox(sMM_NTU_UPDATE, MsgBoxStyle.Critical + MsgBoxStyle.YesNo, gERR_CAP)
                    If Selection = vbYes Then
                        AppState2.ResetUserFlag()
                        MsgBox(sMM_NTU_UPDATE_DESCRIPTION, MsgBoxStyle.Information, gERR_CAP)
                        End
                    End If
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gERR_CAP)
        Finally
            dt = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Runs after a normal user lookup. The email ledger check comes first, then the registration
    ''' check, and then a chain of product checks that stops at the first mismatch.
    ''' </summary>
    Private Sub CheckLicense()
        Try
            If Not wf_ValidateLicense() Then
                MsgBox(sMM_LIC_ctop, MsgBoxStyle.Critical, gERR_CAP)
                Application.Exit()
            End If
            ' The logo is visible only under Terminal Services, matching the state set in Load.
            If ClsTerminalServices.IsTerminalServices Then
                Me.PictureBox1.Visible = True
            Else
                Me.PictureBox1.Visible = False
            End If
            ' An unregistered license with validation code 3 is offered registration before any
            ' other check runs.
            If StartupHelpers.CurrentLicense.IsRegistered = False AndAlso AppState2.ValidationCode = 3 Then
                Dim answer As Long = MsgBox(sMM_LICNO_BTTP, MsgBoxStyle.Critical + MsgBoxStyle.YesNo, gERR_CAP)
                If answer = vbYes Then
                    frmRegister.Show()
                End If
            Else
                Select Case AppState2.ValidationCode
                    ' Code 0 offers registration only when the session status is 4. Any other
                    ' status shows the main form and hides this one.
                    Case 0


                        If AppState2.SessionStatus = 4 Then
                            Dim answer As Long = MsgBox(sMM_LICNO_BTTP, MsgBoxStyle.Critical + MsgBoxStyle.YesNo, gERR_CAP)
                            If answer = vbYes Then
                                frmRegister.Show()
                            End If
                        Else
                            frmMain.Show()
                            Me.Hide()
                        End If

                    Case Else
                        ' Checks run in a fixed order: product name against the license key,
                        ' version against the activation key, edition against the registered user,
                        ' and then the active flag. The first mismatch shows its prompt, and each
                        ' Yes leads toward frmRegister.
                        If Not StartupHelpers.CurrentLicense.Productname = StartupHelpers.GetLicenseKey() Then

                            Dim answer As Long = MsgBox(sMM_LICPD_PRODUCT_1 & StartupHelpers.GetLicenseKey() & sMM_LICPD_PRODUCT_2 & StartupHelpers.CurrentLicense.Productname & sMM_LICPD_PRODUCT_3, MsgBoxStyle.Critical + MsgBoxStyle.YesNo, gERR_CAP)
                            If answer = vbYes Then
                                answer = MsgBox(sMM_LICPD_CLICK_YES, MsgBoxStyle.Critical + MsgBoxStyle.YesNo, gERR_CAP)
                                If answer = vbYes Then
                                    frmRegister.Show()
                                    MsgBox(sMM_LICPD_CLICK_YES_2, MsgBoxStyle.Critical, gERR_CAP)
                                End If
                            End If
                        ElseIf StartupHelpers.CurrentLicense.ProductVersion <> StartupHelpers.GetActivationKey() Then
                            Dim answer As Long = MsgBox(sMM_LICPD_VERSION_1 & StartupHelpers.GetActivationKey() & sMM_LICPD_VERSION_2 & StartupHelpers.CurrentLicense.ProductVersion & sMM_LICPD_PRODUCT_3, MsgBoxStyle.Critical + MsgBoxStyle.YesNo, gERR_CAP)
                            If answer = vbYes Then
                                answer = MsgBox(sMM_LICPD_CLICK_YES, MsgBoxStyle.Critical + MsgBoxStyle.YesNo, gERR_CAP)
                                If answer = vbYes Then
                                    frmRegister.Show()
                                End If
                            End If
                        ElseIf StartupHelpers.CurrentLicense.ProductEdition <> StartupHelpers.GetRegisteredUser() Then
                            Dim answer As Long = MsgBox(sMM_LICPD_EDITION_1 & StartupHelpers.GetRegisteredUser() & sMM_LICPD_EDITION_2 & StartupHelpers.CurrentLicense.ProductEdition & sMM_LICPD_PRODUCT_3, MsgBoxStyle.Critical + MsgBoxStyle.YesNo, gERR_CAP)
                            If answer = vbYes Then
                                answer = MsgBox(sMM_LICPD_CLICK_YES, MsgBoxStyle.Critical + MsgBoxStyle.YesNo, gERR_CAP)
                                If answer = vbYes Then
                                    frmRegister.Show()
                                End If
                            End If
                        ElseIf StartupHelpers.CurrentLicense.IsActive = False Then
                            Dim answer As Long = MsgBox(sMM_LICPD_STATUS_1 & StartupHelpers.CurrentLicense.Status & sMM_LICPD_STATUS_2, MsgBoxStyle.Critical + MsgBoxStyle.YesNo, gERR_CAP)
                            If answer = vbYes Then
                                frmRegister.Show()
                            End If
                        Else
                            ' Opening normally requires every earlier check to pass. A value of 7
                            ' or fewer expiry days goes to frmAMCExpired, so 7 shows that form and
                            ' 8 opens the main form.
                            If StartupHelpers.CurrentLicense.GetExpiryDays <= 7 Then
                                frmAMCExpired.Show()
                                Me.Hide()

                            Else
                                StartupHelpers.OpenMainForm(MainFormKind.Normal)
                                ShowMainForm()
                                StartupHelpers.LoadBackupPathFromDb()
                                StartupHelpers.Create_dbReadComplete()
                            End If
                        End If

                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gERR_CAP)
        End Try
    End Sub


    Private Sub ShowMainForm()

        Try

            frmMain.Show()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gERR_CAP)
        End Try

    End Sub

    ''' <summary>
    ''' MousePosition is in screen coordinates, so moving the form does not change the measured
    ''' delta.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        _dragCursorPoint = MousePosition 'Control.MousePosition.

        _drag = True
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        MyBase.OnMouseMove(e)

        If _drag Then
            ' For example, a cursor moving from (100,50) to (105,48) moves the form 5 pixels right
            ' and 2 pixels up.
            Dim difX As Integer = MousePosition.X - _dragCursorPoint.X
            Dim difY As Integer = MousePosition.Y - _dragCursorPoint.Y
            Me.Left = Me.Left + difX
            Me.Top = Me.Top + difY
            _dragCursorPoint = MousePosition
        End If
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        _drag = False
    End Sub

    Private Sub lkContactSupport_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.Cursor = Cursors.WaitCursor
        startprocess(sLogin_File)
        Me.Cursor = Cursors.Arrow         'mousepointer character
    End Sub

    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            PerformLogin()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gERR_CAP)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            closeApp()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gERR_CAP)
        End Try
    End Sub
    ''' <summary>
    ''' Application.Exit returns to this method. The launch of sLogin_File for validation code 0 or
    ''' 1 therefore still runs afterwards.
    ''' </summary>
    Private Sub closeApp()
        Try
            Application.Exit()

            If AppState2.ValidationCode = 0 Or AppState2.ValidationCode = 1 Then
                startprocess(sLogin_File)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gERR_CAP)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the same sLogin_File target as the cancel, link and support handlers.
    ''' </summary>
    Private Sub lblPelrorio_Click(ByVal sender As Object, ByVal e As EventArgs)
        startprocess(sLogin_File)
    End Sub
End Class
