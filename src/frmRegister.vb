' Runs a license registration dialog over the shared StartupHelpers.CurrentLicense object. On load
' it seeds the product fields, then either shows a registered license read-only or leaves the
' entry fields open. Registering runs two checks in order: IsAllValid checks the fields, then
' IsAllValidData asks the license to verify the entered key and keeps the returned number in
' ROTPServerCache for the later Register call. The update, activation-key and surrender-key
' handlers call into the license object and then rerun ShowLicenseStatus. A successful register or
' update ends the application.
Imports App.Core
Imports AppState
Imports Globals

Public Class frmRegister

    Dim Registerd, isOldLic, ProductsaleAvailable As Boolean
    ''' <summary>
    ''' Holds the number VerifyROTP returns in IsAllValidData and is handed to Register in the add
    ''' handler, so it links the two steps; it stays 0 until a verification has run.
    ''' </summary>
    Dim ROTPServerCache As Long = 0
    ''' <summary>
    ''' Counts every call to IsAllValidData for the life of the form, whether the call passes or
    ''' fails; the fourth call closes the application.
    ''' </summary>
    Dim ErrorCount As Long

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub frmRegister_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Drops the global reference to this form as it closes; the cancel button reaches here
        ' through Me.Close.
        GlobalState.RegisterRef = Nothing
    End Sub


    Private Sub frmRegister_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Icon = welneRix.Properties.Resources.program
            ' The three product boxes are seeded from StartupHelpers first; FillData overwrites
            ' them later when the license is already registered.
            txtProName.Text = StartupHelpers.GetLicenseKey()
            txtProVer.Text = StartupHelpers.GetActivationKey()
            txtProEdtion.Text = StartupHelpers.GetRegisteredUser()

            ' Defaults for a new registration are one user and the first license type in the list.
            txtNoOfUsers.Text = 1
            cmbLicType.SelectedIndex = 0

            ' FillDataValues runs only when a license object exists, and it chooses between the
            ' read-only view and the entry view.
            If StartupHelpers.CurrentLicense IsNot Nothing Then
                FillDataValues()
                txtStatus.Text = StartupHelpers.CurrentLicense.Status
            End If
            ' A non-empty status moves the notes label and box into the places of Label22 and
            ' rdOldProID, the same move ShowLicenseStatus makes after it hides those controls.
            If Not (StartupHelpers.CurrentLicense.Status = "") Then
                Label13.Location = New Point(Label22.Location.X, Label22.Location.Y)
                txtPofNote.Location = New Point(rdOldProID.Location.X, rdOldProID.Location.Y)

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        Finally
        End Try
        ' Reset after the Try block rather than in Finally; it is still reached because the Catch
        ' only shows the message and does not rethrow.
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' A registered license switches the combo to an editable DropDown, so FillData can put any
    ''' stored type text in it, then fills the fields and applies the status view. Otherwise only
    ''' the register button is left usable.
    ''' </summary>
    Private Sub FillDataValues()
        If StartupHelpers.CurrentLicense.IsRegistered Then
            cmbLicType.DropDownStyle = ComboBoxStyle.DropDown
            FillData()
            ShowLicenseStatus()
        Else
            ' Placeholder shown until registration; after Register, FillData replaces it with the
            ' CusID-ProID pair.
            txtProID.Text = "(Copy ProID to Products database tbl_products)"
            btnRegister.Enabled = True
            Button2.Enabled = False
            PrintListToolStripMenuItem.Enabled = False
            PrintCardToolStripMenuItem.Enabled = False
            txtCusName.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Recomputes toolbar, menu and label state from the license flags. It is called after load,
    ''' update, activation-key and surrender-key actions. The order of checks matters: the blocked,
    ''' validation-code and expiry checks below only turn menu items off, so they override the
    ''' choices made earlier in the method.
    ''' </summary>
    Private Sub ShowLicenseStatus()
        Try
            tlbtAdd.Enabled = False
            tlbtEdit.Enabled = True
            TSDDBtnState.Enabled = True
            cmbLicType.Visible = False
            txtExpiry2.Visible = True
            ' txtExpiry2 takes the place of the hidden combo and shows the license type text that
            ' FillData writes into it.
            txtExpiry2.Location = New Point(cmbLicType.Location.X, cmbLicType.Location.Y)
            ' A surrendered license leaves only the surrender-key item (PrintCard) on, so it can
            ' be reverted. Any other license gets the activation-key item (PrintList) instead.
            If StartupHelpers.CurrentLicense.IsSurrendered Then
                tlbtEdit.Enabled = False
                PrintListToolStripMenuItem.Enabled = False
                PrintCardToolStripMenuItem.Enabled = True
                Label8.Text = "License Surrendered"
                Label8.Visible = True
            Else
                PrintCardToolStripMenuItem.Enabled = False
                tlbtEdit.Enabled = True
                PrintListToolStripMenuItem.Enabled = True
                If StartupHelpers.CurrentLicense.NeedsUpdate Then
                    Label8.Text = "License Renewed but Need to Update BE"
                    Label8.Visible = True
                ElseIf Not StartupHelpers.CurrentLicense.NeedsUpdate Then
                    Label8.Text = "License - Valid"
                    Label8.Visible = True
                End If

            End If
            Dim t As TextBox
            ' Only direct children of the form are walked, so text boxes inside panels or group
            ' boxes are not made read-only by this loop.
            For Each C As Control In Me.Controls
                If TypeOf (C) Is TextBox Then
                    t = C
                    t.ReadOnly = True
                End If
            Next C
            cmbLicType.Enabled = False
            ' Hides the old-ID and serial-entry controls, which are only needed before
            ' registration, and moves the notes into the freed space.
            rdOldProID.Visible = False
            rdNewProID.Visible = False
            Label23.Visible = False
            txtOldProID.Visible = False
            Label22.Visible = False
            chkIsOldLicSerials.Visible = False
            Label11.Visible = False
            txtCusIDProID.Visible = False
            Label13.Location = New Point(Label22.Location.X, Label22.Location.Y)
            txtPofNote.Location = New Point(rdOldProID.Location.X, rdOldProID.Location.Y)

            If StartupHelpers.CurrentLicense.IsBlocked Then
                PrintListToolStripMenuItem.Enabled = False
                PrintCardToolStripMenuItem.Enabled = False
            End If
            If Not StartupHelpers.CurrentLicense.IsValid Then
                MsgBox("Invalid BEEASY License. Please Contact Company Administrator.", MsgBoxStyle.Critical, Nothing)
            End If
            ' Validation code 1 or 3 turns off the activation-key item even when every license
            ' flag checked above allowed it.
            If AppState2.ValidationCode = 3 Or AppState2.ValidationCode = 1 Then
                PrintListToolStripMenuItem.Enabled = False
            End If


            If StartupHelpers.CurrentLicense.IsExpired Then
                PrintListToolStripMenuItem.Enabled = False

                ' With validation code 4 the expiry message is left to Label3 below, and Label8
                ' keeps the text set earlier in this method.
                If AppState2.ValidationCode <> 4 Then
                    Label8.Text = "License Expired"
                    Label8.Font = New Drawing.Font("Microsoft Sans Serif", 12)
                    Label8.Visible = True
                End If
            End If
            ' For example, code 4 on an expired license shows Label3, and code 4 on a license that
            ' has not expired hides it.
            If AppState2.ValidationCode = 4 Then
                If StartupHelpers.CurrentLicense.IsExpired Then
                    Label3.Visible = True
                Else
                    Label3.Visible = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Handles both the toolbar add button and the register button. The entered values are copied
    ''' to the license only if both the field check and the key verification pass. Each value is
    ''' trimmed and has its single quotes doubled, so O'Neil is stored as O''Neil.
    ''' </summary>
    Private Sub tlbtAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlbtAdd.Click, btnRegister.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            If (IsAllValid) Then
                If IsAllValidData() = True Then
                    StartupHelpers.CurrentLicense.Customername = Trim(txtCusName.Text.Replace("'", "''"))
                    StartupHelpers.CurrentLicense.ContactPerson = Trim(txtCont.Text.Replace("'", "''"))
                    StartupHelpers.CurrentLicense.Address = Trim(txtAddress.Text.Replace("'", "''"))
                    StartupHelpers.CurrentLicense.Telephone = Trim(txtTRNo.Text.Replace("'", "''"))
                    StartupHelpers.CurrentLicense.Mobile = Trim(txtMobile.Text.Replace("'", "''"))
                    StartupHelpers.CurrentLicense.Email = Trim(txtEmail.Text.Replace("'", "''"))
                    StartupHelpers.CurrentLicense.Website = Trim(txtWeb.Text.Replace("'", "''"))
                    StartupHelpers.CurrentLicense.Productname = Trim(txtProName.Text.Replace("'", "''"))
                    StartupHelpers.CurrentLicense.ProductEdition = Trim(txtProEdtion.Text.Replace("'", "''"))
                    StartupHelpers.CurrentLicense.ProductVersion = Trim(txtProVer.Text.Replace("'", "''"))
                    StartupHelpers.CurrentLicense.LicenseType = cmbLicType.Text
                    ' CLng cannot fail here, because IsAllValid already required a numeric value
                    ' above zero.
                    StartupHelpers.CurrentLicense.NoOfUsers = CLng(txtNoOfUsers.Text)
                    StartupHelpers.CurrentLicense.OldProductCode = Trim(txtOldProID.Text.Replace("'", "''"))
                    StartupHelpers.CurrentLicense.Notes = Trim(txtPofNote.Text.Replace("'", "''"))

                    ' Receives the number that IsAllValidData stored from VerifyROTP, so the
                    ' verification must run immediately before this call.
                    StartupHelpers.CurrentLicense.Register(ROTPServerCache)

                    ' Re-reads the now registered license, so txtProID holds the CusID-ProID pair
                    ' that the message below shows and copies to the clipboard.
                    FillDataValues()
                    ' The update handler empties the same header and refreshes user status the
                    ' same way after it changes the license.
                    StartupHelpers._reportHeader = ""
                    AppState2.UpdateUserStatus()

                    MsgBox("License accepted. Product ID : " & txtProID.Text & " is now ready to install. Notice : This License ID and Product ID is irreparable. Do not Change.", MsgBoxStyle.Information, Nothing)
                    Clipboard.SetText(txtProID.Text)
                    Application.Exit()

                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")

        Finally
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Copies every license field into the form. The product ID box shows CusID and ProID joined by
    ''' a hyphen, so CusID 12 and ProID 345 give "12-345".
    ''' </summary>
    Private Sub FillData()

        txtProID.Text = StartupHelpers.CurrentLicense.CusID & "-" & StartupHelpers.CurrentLicense.ProID

        txtCusName.Text = StartupHelpers.CurrentLicense.Customername
        txtCont.Text = StartupHelpers.CurrentLicense.ContactPerson
        txtAddress.Text = StartupHelpers.CurrentLicense.Address
        txtTRNo.Text = StartupHelpers.CurrentLicense.Telephone
        txtMobile.Text = StartupHelpers.CurrentLicense.Mobile
        txtEmail.Text = StartupHelpers.CurrentLicense.Email
        txtWeb.Text = StartupHelpers.CurrentLicense.Website
        txtProName.Text = StartupHelpers.CurrentLicense.Productname
        txtProEdtion.Text = StartupHelpers.CurrentLicense.ProductEdition
        txtProVer.Text = StartupHelpers.CurrentLicense.ProductVersion
        cmbLicType.Text = StartupHelpers.CurrentLicense.LicenseType
        txtNoOfUsers.Text = StartupHelpers.CurrentLicense.NoOfUsers
        txtExpiry2.Text = StartupHelpers.CurrentLicense.LicenseType
        ' An expiry value that does not parse as a date leaves txtExpiry unchanged. A valid date
        ' is written day first, with the day and month padded to two digits.
        If IsDate(StartupHelpers.CurrentLicense.ExpiryDate) Then
            txtExpiry.Text = Format(CDate(StartupHelpers.CurrentLicense.ExpiryDate), "dd/MM/yyyy")
        End If
        txtPofNote.Text = StartupHelpers.CurrentLicense.Notes
        txtStatus.Text = StartupHelpers.CurrentLicense.Status
        ' Label26 repeats the customer name that was just written to txtCusName.
        Label26.Text = txtCusName.Text

    End Sub


    ''' <summary>
    ''' Handles both the toolbar edit button and Button2, and acts only when the license reports
    ''' NeedsUpdate. It refreshes the local data, refills the same controls FillData does (but
    ''' leaves Label26 unchanged), recomputes the status view and ends the application.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlbtEdit.Click, Button2.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If StartupHelpers.CurrentLicense.NeedsUpdate Then
                StartupHelpers.CurrentLicense.UpdateLocalDB()
                txtProID.Text = StartupHelpers.CurrentLicense.CusID & "-" & StartupHelpers.CurrentLicense.ProID
                txtCusName.Text = StartupHelpers.CurrentLicense.Customername
                txtCont.Text = StartupHelpers.CurrentLicense.ContactPerson
                txtAddress.Text = StartupHelpers.CurrentLicense.Address
                txtTRNo.Text = StartupHelpers.CurrentLicense.Telephone
                txtMobile.Text = StartupHelpers.CurrentLicense.Mobile
                txtEmail.Text = StartupHelpers.CurrentLicense.Email
                txtWeb.Text = StartupHelpers.CurrentLicense.Website
                txtProName.Text = StartupHelpers.CurrentLicense.Productname
                txtProEdtion.Text = StartupHelpers.CurrentLicense.ProductEdition
                txtProVer.Text = StartupHelpers.CurrentLicense.ProductVersion
                cmbLicType.Text = StartupHelpers.CurrentLicense.LicenseType
                txtNoOfUsers.Text = StartupHelpers.CurrentLicense.NoOfUsers
                If IsDate(StartupHelpers.CurrentLicense.ExpiryDate) Then
                    txtExpiry.Text = Format(CDate(StartupHelpers.CurrentLicense.ExpiryDate), "dd/MM/yyyy")
                End If
                txtPofNote.Text = StartupHelpers.CurrentLicense.Notes
                txtStatus.Text = StartupHelpers.CurrentLicense.Status
                txtExpiry2.Text = StartupHelpers.CurrentLicense.LicenseType
                ' Runs after the refill so the labels and menu items reflect the updated flags
                ' before the restart message.
                ShowLicenseStatus()
                StartupHelpers._reportHeader = ""
                AppState2.UpdateUserStatus()
                MsgBox("License updated successfully. Please wait while the program is restarting.", MsgBoxStyle.Information, Nothing)
                Application.Exit()
            Else
                MsgBox("No License Updates available.", MsgBoxStyle.OkOnly, Nothing)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "BeEASY")

        End Try


        Me.Cursor = Cursors.Arrow

    End Sub


    Private Sub rdNewProID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdNewProID.Click
        ' Pairs with IsAllValid: txtOldProID is required only while rdNewProID is checked.
        txtOldProID.Enabled = True
    End Sub

    Private Sub rdOldProID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdOldProID.Click
        txtOldProID.Enabled = False
    End Sub

    ''' <summary>
    ''' Checks every field instead of stopping at the first failure, so all error icons appear
    ''' together. Each failing check takes focus, so the last failing field keeps it. A passing
    ''' field clears its icon by setting an empty message.
    ''' </summary>
    Private Function IsAllValid() As Boolean
        IsAllValid = False
        Try

            IsAllValid = True
            If Trim(txtCusName.Text) = "" Then
                IsAllValid = False
                ErrorProvider1.SetError(txtCusName, "Company ID Must be Entered")
                txtCusName.Focus()
            Else
                ErrorProvider1.SetError(txtCusName, "")
            End If
            If Trim(txtCont.Text) = "" Then
                IsAllValid = False
                ErrorProvider1.SetError(txtCont, "Contact Person Must be Entered")
                txtCont.Focus()
            Else
                ErrorProvider1.SetError(txtCont, "")
            End If
            If Trim(txtAddress.Text) = "" Then
                IsAllValid = False
                ErrorProvider1.SetError(txtAddress, "Address Must be Entered")
                txtAddress.Focus()
            Else
                ErrorProvider1.SetError(txtAddress, "")
            End If

            If Trim(txtTRNo.Text) = "" Then
                IsAllValid = False
                ErrorProvider1.SetError(txtTRNo, "Telephone Must be Entered")
                txtTRNo.Focus()
            Else
                ErrorProvider1.SetError(txtTRNo, "")
            End If
            If Trim(txtEmail.Text) = "" Then
                IsAllValid = False
                ErrorProvider1.SetError(txtEmail, "Mobile Must be Entered")
                txtEmail.Focus()
            Else
                ErrorProvider1.SetError(txtEmail, "")
            End If
            If Not IsNumeric(txtNoOfUsers.Text) Then
                IsAllValid = False
                ErrorProvider1.SetError(txtNoOfUsers, "No of Users Must be a Numeric Value")
                txtNoOfUsers.Focus()
            Else
                ErrorProvider1.SetError(txtNoOfUsers, "")
                ' The text is compared to a number; for example, "0" or "-2" fails here.
                If txtNoOfUsers.Text <= 0 Then
                    IsAllValid = False
                    ErrorProvider1.SetError(txtNoOfUsers, "No of Users Must be a Positive Value")
                    txtNoOfUsers.Focus()
                Else
                    ErrorProvider1.SetError(txtNoOfUsers, "")
                End If
            End If
            If rdNewProID.Checked Then
                If Trim(txtOldProID.Text) = "" Then
                    IsAllValid = False
                    ErrorProvider1.SetError(txtOldProID, "Must be Entered")
                    txtOldProID.Focus()
                Else
                    ErrorProvider1.SetError(txtOldProID, "")
                End If
            Else
                ErrorProvider1.SetError(txtOldProID, "")
            End If

            ' The serial checkbox must be ticked for the check to pass, and its box must then hold
            ' the key that IsAllValidData sends for verification.
            If chkIsOldLicSerials.Checked = True Then
                ErrorProvider1.SetError(chkIsOldLicSerials, "")
                If txtCusIDProID.Text <> "" Then
                    ErrorProvider1.SetError(txtCusIDProID, "")
                Else
                    IsAllValid = False
                    ErrorProvider1.SetError(txtCusIDProID, "Please Enter Pro ID")
                    txtCusIDProID.Focus()
                End If
            Else
                IsAllValid = False
                ErrorProvider1.SetError(chkIsOldLicSerials, "Please Click and Enter Pro ID")
                chkIsOldLicSerials.Focus()
            End If
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "BeEASY")

        End Try

    End Function

    ''' <summary>
    ''' Verifies the entered key against the product name, edition, license type and user count
    ''' through the license object. VerifyROTP reports problems through outstr, and an empty outstr
    ''' counts as success.
    ''' </summary>
    Private Function IsAllValidData() As Boolean
        Dim ohKey As String = ""
        Dim proname As String = ""
        Dim proed As String = ""
        Dim nousr As Long = 0
        Dim lictype As String = ""
        Dim outstr As String = ""

        IsAllValidData = False

        Try
            IsAllValidData = True

            ErrorCount = ErrorCount + 1
            ' For example, the counter is 4 on the fourth register attempt, so the button is
            ' disabled and the program told to exit.
            If ErrorCount > 3 Then
                IsAllValidData = False
                tlbtAdd.Enabled = False
                MsgBox("You have entered license  code incorrectly for  on more than 3 times. Please contact administrator.", MsgBoxStyle.Critical, "Error")
                Application.Exit()
            End If

            ohKey = txtCusIDProID.Text
            proname = txtProName.Text
            proed = txtProEdtion.Text
            ' IsAllValid always runs first in the add handler, so the text is already known to be
            ' numeric.
            nousr = CLng(txtNoOfUsers.Text)
            lictype = cmbLicType.Text
            ' The return value is kept in ROTPServerCache for Register, and outstr comes back with
            ' any error message.
            ROTPServerCache = StartupHelpers.CurrentLicense.VerifyROTP(ohKey, proname, proed, lictype, nousr, outstr)
            If outstr = "" Then
                IsAllValidData = True
            Else
                IsAllValidData = False
                MsgBox(outstr, MsgBoxStyle.Critical, "Error")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "BeEASY")
        End Try
    End Function

    Private Sub tlbtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlbtCancel.Click
        Try
            ' Closing raises FormClosing, which clears the global reference to this form.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "BeEASY")
        End Try
    End Sub

    Private Sub chkIsOldLicSerials_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIsOldLicSerials.CheckedChanged

    End Sub

    ''' <summary>
    ''' Uses Click, when Checked already holds the new state. Unticking empties the key box, so
    ''' IsAllValid fails until the box is ticked again and a key is entered.
    ''' </summary>
    Private Sub chkIsOldLicSerials_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIsOldLicSerials.Click
        Try
            If chkIsOldLicSerials.Checked = True Then
                txtCusIDProID.Enabled = True
            Else
                txtCusIDProID.Text = ""
                txtCusIDProID.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "BeEASY")
        End Try
    End Sub

    ''' <summary>
    ''' Needs an active license. After the user confirms, it asks the license for a surrender key,
    ''' shows it and copies it to the clipboard, then rebuilds the status view from the license's
    ''' new state.
    ''' </summary>
    Private Sub PrintListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintListToolStripMenuItem.Click
        Try
            Dim ohKey As String = ""

            If StartupHelpers.CurrentLicense.IsActive = False Then
                MsgBox("Acticate is not possible as atleast 1 module should be registerd and Active. Current status is " & StartupHelpers.CurrentLicense.Status & ".", MsgBoxStyle.Critical, "BeEASY")
            Else
                Dim response As MsgBoxResult = MsgBox("Request for Activation of software is made. Do You want Proceed?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Error")
                If response = MsgBoxResult.Yes Then
                    ohKey = StartupHelpers.CurrentLicense.SurrenderKeyNow
                    ' An empty key leaves the status text, clipboard and menus unchanged.
                    If ohKey <> "" Then
                        txtStatus.Text = StartupHelpers.CurrentLicense.Status
                        ' The clipboard is cleared first, so it holds only the new key once
                        ' SetText runs.
                        Clipboard.Clear()
                        MsgBox("Online Acivation Key is " & ohKey, MsgBoxStyle.Information, "Error")
                        Clipboard.SetText(ohKey)
                        ShowLicenseStatus()
                    End If
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Pl")
        End Try
    End Sub

    Private Sub PrintCardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintCardToolStripMenuItem.Click
        Try
            ' InputBox returns an empty string on Cancel, so cancelling skips the revoke check as
            ' an empty entry does.
            Dim oKey As String = InputBox("Enter Surrender Key", "Error", "")
            If oKey <> "" Then
                ' A key the license accepts puts it back in activated mode; the status box and
                ' menus are then refreshed from the license.
                If StartupHelpers.CurrentLicense.RevokeSurrenderKey(oKey) = True Then
                    txtStatus.Text = StartupHelpers.CurrentLicense.Status
                    MsgBox("License Reverted Back to Activated Mode", MsgBoxStyle.Information, Nothing)
                    ShowLicenseStatus()
                Else

                    MsgBox("Not a valid key, Please enter new key value", MsgBoxStyle.Critical, Nothing)
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Passes three flags that CheckAllConnection fills, then builds a three-line report from them.
    ''' </summary>
    Private Sub ToolStripDropDownButton1_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDropDownButton1.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            'to check available network interfaces and Internet connection
            Dim P_Flag_Network_Interface As Boolean = False
            Dim P_Flag_LAN_Internet As Boolean = False
            Dim P_Flag_Cable_Internet As Boolean = False
            StartupHelpers.CurrentLicense.CheckAllConnection(P_Flag_Network_Interface, P_Flag_LAN_Internet, P_Flag_Cable_Internet)

            Dim P_Str_Internet As String
            If P_Flag_Network_Interface Then P_Str_Internet = "Network Interface is available.." Else P_Str_Internet = "Network Interface is not available."
            P_Str_Internet += vbNewLine
            If P_Flag_LAN_Internet Then P_Str_Internet += "Internet Connection Available.." Else P_Str_Internet += "Internet Connection Not available. "
            P_Str_Internet += vbNewLine
            If P_Flag_LAN_Internet Then P_Str_Internet += "eZulia Online software is working fine now..." Else P_Str_Internet += "eZulia Online is not responsing.."
            ' Reset before the message box so the dialog shows the normal cursor; Finally resets
            ' it again if an error occurs.
            Me.Cursor = Cursors.Arrow
            MsgBox(P_Str_Internet, MsgBoxStyle.Information, "Connection Check")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try

    End Sub
End Class
