<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegister
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRegister))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtProName = New System.Windows.Forms.TextBox()
        Me.txtProEdtion = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtProVer = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbLicType = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtNoOfUsers = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtExpiry = New System.Windows.Forms.TextBox()
        Me.txtPofNote = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtWeb = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtMobile = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtTRNo = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtCusName = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtProID = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.rdOldProID = New System.Windows.Forms.RadioButton()
        Me.rdNewProID = New System.Windows.Forms.RadioButton()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtOldProID = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.btnRegister = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.txtCont = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SplitContainer1_Panel1_Fill_Panel = New System.Windows.Forms.Label()
        Me.txtStatus = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.txtExpiry2 = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tlbtAdd = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tlbtEdit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSDDBtnState = New System.Windows.Forms.ToolStripDropDownButton()
        Me.PrintListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintCardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.tlbtCancel = New System.Windows.Forms.ToolStripButton()
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblExit = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.lblCaption = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtCusIDProID = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.chkIsOldLicSerials = New System.Windows.Forms.CheckBox()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(454, 172)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Product Name"
        '
        'txtProName
        '
        Me.txtProName.BackColor = System.Drawing.Color.White
        Me.txtProName.ForeColor = System.Drawing.Color.Black
        Me.txtProName.Location = New System.Drawing.Point(558, 169)
        Me.txtProName.Name = "txtProName"
        Me.txtProName.ReadOnly = True
        Me.txtProName.Size = New System.Drawing.Size(224, 23)
        Me.txtProName.TabIndex = 11
        Me.txtProName.Text = "BeEASY"
        '
        'txtProEdtion
        '
        Me.txtProEdtion.BackColor = System.Drawing.Color.White
        Me.txtProEdtion.ForeColor = System.Drawing.Color.Black
        Me.txtProEdtion.Location = New System.Drawing.Point(558, 197)
        Me.txtProEdtion.Name = "txtProEdtion"
        Me.txtProEdtion.ReadOnly = True
        Me.txtProEdtion.Size = New System.Drawing.Size(224, 23)
        Me.txtProEdtion.TabIndex = 12
        Me.txtProEdtion.Text = "VR10"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(454, 200)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 16)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Edition"
        '
        'txtProVer
        '
        Me.txtProVer.BackColor = System.Drawing.Color.White
        Me.txtProVer.ForeColor = System.Drawing.Color.Black
        Me.txtProVer.Location = New System.Drawing.Point(558, 225)
        Me.txtProVer.Name = "txtProVer"
        Me.txtProVer.ReadOnly = True
        Me.txtProVer.Size = New System.Drawing.Size(224, 23)
        Me.txtProVer.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(454, 228)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 16)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Version"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(454, 259)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(82, 16)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Licens Type"
        '
        'cmbLicType
        '
        Me.cmbLicType.BackColor = System.Drawing.Color.White
        Me.cmbLicType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLicType.ForeColor = System.Drawing.Color.Black
        Me.cmbLicType.FormattingEnabled = True
        Me.cmbLicType.Items.AddRange(New Object() {"SingleLicense", "MultiLicense", "CompanyLicense"})
        Me.cmbLicType.Location = New System.Drawing.Point(558, 255)
        Me.cmbLicType.Name = "cmbLicType"
        Me.cmbLicType.Size = New System.Drawing.Size(224, 24)
        Me.cmbLicType.TabIndex = 14
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(454, 290)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(98, 16)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "No of Licenses"
        '
        'txtNoOfUsers
        '
        Me.txtNoOfUsers.BackColor = System.Drawing.Color.White
        Me.txtNoOfUsers.ForeColor = System.Drawing.Color.Black
        Me.txtNoOfUsers.Location = New System.Drawing.Point(558, 287)
        Me.txtNoOfUsers.MaxLength = 5
        Me.txtNoOfUsers.Name = "txtNoOfUsers"
        Me.txtNoOfUsers.Size = New System.Drawing.Size(224, 23)
        Me.txtNoOfUsers.TabIndex = 15
        Me.txtNoOfUsers.Text = "1"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(454, 320)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 16)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Expry Date"
        '
        'txtExpiry
        '
        Me.txtExpiry.BackColor = System.Drawing.Color.White
        Me.txtExpiry.ForeColor = System.Drawing.Color.Black
        Me.txtExpiry.Location = New System.Drawing.Point(558, 317)
        Me.txtExpiry.Name = "txtExpiry"
        Me.txtExpiry.ReadOnly = True
        Me.txtExpiry.Size = New System.Drawing.Size(224, 23)
        Me.txtExpiry.TabIndex = 16
        '
        'txtPofNote
        '
        Me.txtPofNote.BackColor = System.Drawing.Color.White
        Me.txtPofNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPofNote.ForeColor = System.Drawing.Color.Black
        Me.txtPofNote.Location = New System.Drawing.Point(156, 484)
        Me.txtPofNote.MaxLength = 255
        Me.txtPofNote.Multiline = True
        Me.txtPofNote.Name = "txtPofNote"
        Me.txtPofNote.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPofNote.Size = New System.Drawing.Size(226, 78)
        Me.txtPofNote.TabIndex = 10
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(42, 487)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(40, 16)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "Notes"
        '
        'txtWeb
        '
        Me.txtWeb.BackColor = System.Drawing.Color.White
        Me.txtWeb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWeb.ForeColor = System.Drawing.Color.Black
        Me.txtWeb.Location = New System.Drawing.Point(156, 403)
        Me.txtWeb.MaxLength = 255
        Me.txtWeb.Name = "txtWeb"
        Me.txtWeb.Size = New System.Drawing.Size(224, 23)
        Me.txtWeb.TabIndex = 6
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(42, 406)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(54, 16)
        Me.Label14.TabIndex = 36
        Me.Label14.Text = "Website"
        '
        'txtEmail
        '
        Me.txtEmail.BackColor = System.Drawing.Color.White
        Me.txtEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.ForeColor = System.Drawing.Color.Black
        Me.txtEmail.Location = New System.Drawing.Point(156, 373)
        Me.txtEmail.MaxLength = 255
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(224, 23)
        Me.txtEmail.TabIndex = 5
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(42, 376)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(51, 16)
        Me.Label15.TabIndex = 34
        Me.Label15.Text = "E Mail"
        '
        'txtMobile
        '
        Me.txtMobile.BackColor = System.Drawing.Color.White
        Me.txtMobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMobile.ForeColor = System.Drawing.Color.Black
        Me.txtMobile.Location = New System.Drawing.Point(156, 343)
        Me.txtMobile.MaxLength = 255
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Size = New System.Drawing.Size(224, 23)
        Me.txtMobile.TabIndex = 4
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(42, 346)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(45, 16)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "Mobile"
        '
        'txtTRNo
        '
        Me.txtTRNo.BackColor = System.Drawing.Color.White
        Me.txtTRNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTRNo.ForeColor = System.Drawing.Color.Black
        Me.txtTRNo.Location = New System.Drawing.Point(156, 313)
        Me.txtTRNo.MaxLength = 255
        Me.txtTRNo.Name = "txtTRNo"
        Me.txtTRNo.Size = New System.Drawing.Size(224, 23)
        Me.txtTRNo.TabIndex = 3
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(42, 316)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(80, 16)
        Me.Label17.TabIndex = 30
        Me.Label17.Text = "Telephone"
        '
        'txtAddress
        '
        Me.txtAddress.BackColor = System.Drawing.Color.White
        Me.txtAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress.ForeColor = System.Drawing.Color.Black
        Me.txtAddress.Location = New System.Drawing.Point(156, 226)
        Me.txtAddress.MaxLength = 255
        Me.txtAddress.Multiline = True
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtAddress.Size = New System.Drawing.Size(224, 78)
        Me.txtAddress.TabIndex = 2
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(42, 229)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(66, 16)
        Me.Label18.TabIndex = 28
        Me.Label18.Text = "Address"
        '
        'txtCusName
        '
        Me.txtCusName.BackColor = System.Drawing.Color.White
        Me.txtCusName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCusName.ForeColor = System.Drawing.Color.Black
        Me.txtCusName.Location = New System.Drawing.Point(156, 166)
        Me.txtCusName.MaxLength = 255
        Me.txtCusName.Name = "txtCusName"
        Me.txtCusName.Size = New System.Drawing.Size(224, 23)
        Me.txtCusName.TabIndex = 0
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(42, 169)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(110, 16)
        Me.Label19.TabIndex = 26
        Me.Label19.Text = "Customer Name"
        '
        'txtProID
        '
        Me.txtProID.BackColor = System.Drawing.Color.White
        Me.txtProID.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtProID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProID.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.txtProID.Location = New System.Drawing.Point(156, 132)
        Me.txtProID.Name = "txtProID"
        Me.txtProID.ReadOnly = True
        Me.txtProID.Size = New System.Drawing.Size(224, 20)
        Me.txtProID.TabIndex = 20
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(42, 133)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(104, 19)
        Me.Label20.TabIndex = 38
        Me.Label20.Text = "Company ID"
        '
        'rdOldProID
        '
        Me.rdOldProID.AutoSize = True
        Me.rdOldProID.Checked = True
        Me.rdOldProID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdOldProID.Location = New System.Drawing.Point(157, 432)
        Me.rdOldProID.Name = "rdOldProID"
        Me.rdOldProID.Size = New System.Drawing.Size(46, 20)
        Me.rdOldProID.TabIndex = 7
        Me.rdOldProID.TabStop = True
        Me.rdOldProID.Text = "No"
        Me.rdOldProID.UseVisualStyleBackColor = True
        '
        'rdNewProID
        '
        Me.rdNewProID.AutoSize = True
        Me.rdNewProID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdNewProID.Location = New System.Drawing.Point(204, 432)
        Me.rdNewProID.Name = "rdNewProID"
        Me.rdNewProID.Size = New System.Drawing.Size(41, 20)
        Me.rdNewProID.TabIndex = 8
        Me.rdNewProID.Text = "Yes"
        Me.rdNewProID.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(42, 436)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(57, 16)
        Me.Label22.TabIndex = 42
        Me.Label22.Text = "Old Pro ID"
        '
        'txtOldProID
        '
        Me.txtOldProID.Enabled = False
        Me.txtOldProID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOldProID.Location = New System.Drawing.Point(278, 453)
        Me.txtOldProID.MaxLength = 255
        Me.txtOldProID.Name = "txtOldProID"
        Me.txtOldProID.Size = New System.Drawing.Size(98, 23)
        Me.txtOldProID.TabIndex = 9
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(156, 458)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(121, 13)
        Me.Label23.TabIndex = 43
        Me.Label23.Text = "Old Product ID malli 3 na"
        '
        'btnRegister
        '
        Me.btnRegister.Enabled = False
        Me.btnRegister.Location = New System.Drawing.Point(524, 658)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(75, 23)
        Me.btnRegister.TabIndex = 19
        Me.btnRegister.Text = "Register"
        Me.btnRegister.UseVisualStyleBackColor = True
        Me.btnRegister.Visible = False
        '
        'Button2
        '
        Me.Button2.Enabled = False
        Me.Button2.Location = New System.Drawing.Point(606, 657)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 20
        Me.Button2.Text = "Update"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'txtCont
        '
        Me.txtCont.BackColor = System.Drawing.Color.White
        Me.txtCont.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCont.ForeColor = System.Drawing.Color.Black
        Me.txtCont.Location = New System.Drawing.Point(156, 196)
        Me.txtCont.MaxLength = 255
        Me.txtCont.Name = "txtCont"
        Me.txtCont.Size = New System.Drawing.Size(224, 23)
        Me.txtCont.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(42, 199)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(106, 16)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = "Customer Code"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DarkOrange
        Me.Label8.Location = New System.Drawing.Point(329, 1)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(453, 54)
        Me.Label8.TabIndex = 49
        Me.Label8.Text = "Update"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label8.Visible = False
        '
        'SplitContainer1_Panel1_Fill_Panel
        '
        Me.SplitContainer1_Panel1_Fill_Panel.AutoSize = True
        Me.SplitContainer1_Panel1_Fill_Panel.Location = New System.Drawing.Point(454, 351)
        Me.SplitContainer1_Panel1_Fill_Panel.Name = "SplitContainer1_Panel1_Fill_Panel"
        Me.SplitContainer1_Panel1_Fill_Panel.Size = New System.Drawing.Size(44, 16)
        Me.SplitContainer1_Panel1_Fill_Panel.TabIndex = 53
        Me.SplitContainer1_Panel1_Fill_Panel.Text = "Status"
        '
        'txtStatus
        '
        Me.txtStatus.BackColor = System.Drawing.Color.White
        Me.txtStatus.ForeColor = System.Drawing.Color.Black
        Me.txtStatus.Location = New System.Drawing.Point(558, 348)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.ReadOnly = True
        Me.txtStatus.Size = New System.Drawing.Size(224, 23)
        Me.txtStatus.TabIndex = 17
        '
        'Button1
        '
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(715, 654)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(35, 30)
        Me.Button1.TabIndex = 21
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.ToolTip1.SetToolTip(Me.Button1, "Copy Product ID (Server Only)")
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(788, 288)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 16)
        Me.Label3.TabIndex = 667
        Me.Label3.Text = "Status Locked"
        Me.Label3.Visible = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'txtExpiry2
        '
        Me.txtExpiry2.BackColor = System.Drawing.Color.White
        Me.txtExpiry2.ForeColor = System.Drawing.Color.Black
        Me.txtExpiry2.Location = New System.Drawing.Point(788, 256)
        Me.txtExpiry2.Name = "txtExpiry2"
        Me.txtExpiry2.ReadOnly = True
        Me.txtExpiry2.Size = New System.Drawing.Size(224, 23)
        Me.txtExpiry2.TabIndex = 668
        Me.txtExpiry2.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.White
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tlbtAdd, Me.ToolStripSeparator5, Me.tlbtEdit, Me.ToolStripSeparator1, Me.TSDDBtnState, Me.ToolStripDropDownButton1, Me.ToolStripLabel1, Me.tlbtCancel})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1012, 42)
        Me.ToolStrip1.TabIndex = 21
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tlbtAdd
        '
        Me.tlbtAdd.Image = CType(resources.GetObject("tlbtAdd.Image"), System.Drawing.Image)
        Me.tlbtAdd.ImageTransparentColor = System.Drawing.Color.Black
        Me.tlbtAdd.Name = "tlbtAdd"
        Me.tlbtAdd.Size = New System.Drawing.Size(53, 39)
        Me.tlbtAdd.Text = "Register"
        Me.tlbtAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 42)
        '
        'tlbtEdit
        '
        Me.tlbtEdit.Enabled = False
        Me.tlbtEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tlbtEdit.Image = CType(resources.GetObject("tlbtEdit.Image"), System.Drawing.Image)
        Me.tlbtEdit.ImageTransparentColor = System.Drawing.Color.Black
        Me.tlbtEdit.Name = "tlbtEdit"
        Me.tlbtEdit.Size = New System.Drawing.Size(49, 39)
        Me.tlbtEdit.Text = "Update"
        Me.tlbtEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 42)
        '
        'TSDDBtnState
        '
        Me.TSDDBtnState.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintListToolStripMenuItem, Me.PrintCardToolStripMenuItem})
        Me.TSDDBtnState.Enabled = False
        Me.TSDDBtnState.Image = CType(resources.GetObject("TSDDBtnState.Image"), System.Drawing.Image)
        Me.TSDDBtnState.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSDDBtnState.Name = "TSDDBtnState"
        Me.TSDDBtnState.Size = New System.Drawing.Size(62, 39)
        Me.TSDDBtnState.Text = "Request"
        Me.TSDDBtnState.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'PrintListToolStripMenuItem
        '
        Me.PrintListToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.PrintListToolStripMenuItem.Name = "PrintListToolStripMenuItem"
        Me.PrintListToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.PrintListToolStripMenuItem.Text = "Activate"
        '
        'PrintCardToolStripMenuItem
        '
        Me.PrintCardToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.PrintCardToolStripMenuItem.Name = "PrintCardToolStripMenuItem"
        Me.PrintCardToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.PrintCardToolStripMenuItem.Text = "Renew License"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(49, 39)
        Me.ToolStripDropDownButton1.Text = "Tools"
        Me.ToolStripDropDownButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(19, 39)
        Me.ToolStripLabel1.Text = " "
        '
        'tlbtCancel
        '
        Me.tlbtCancel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tlbtCancel.Image = CType(resources.GetObject("tlbtCancel.Image"), System.Drawing.Image)
        Me.tlbtCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlbtCancel.Name = "tlbtCancel"
        Me.tlbtCancel.Size = New System.Drawing.Size(40, 39)
        Me.tlbtCancel.Text = "Exit"
        Me.tlbtCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'UltraGroupBox1
        '
        Appearance1.BackColor = System.Drawing.Color.LightBlue
        Me.UltraGroupBox1.Appearance = Appearance1
        Me.UltraGroupBox1.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.None
        Me.UltraGroupBox1.Controls.Add(Me.Label8)
        Me.UltraGroupBox1.Controls.Add(Me.PictureBox1)
        Me.UltraGroupBox1.Controls.Add(Me.lblExit)
        Me.UltraGroupBox1.Controls.Add(Me.btnExit)
        Me.UltraGroupBox1.Controls.Add(Me.Label25)
        Me.UltraGroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.UltraGroupBox1.HeaderAppearance = Appearance2
        Me.UltraGroupBox1.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.UltraGroupBox1.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.LeftOutsideBorder
        Me.UltraGroupBox1.Location = New System.Drawing.Point(0, 42)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(1012, 58)
        Me.UltraGroupBox1.TabIndex = 674
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(36, 9)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(35, 35)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 676
        Me.PictureBox1.TabStop = False
        '
        'lblExit
        '
        Me.lblExit.AutoSize = True
        Me.lblExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblExit.Location = New System.Drawing.Point(281, 11)
        Me.lblExit.Name = "lblExit"
        Me.lblExit.Size = New System.Drawing.Size(0, 32)
        Me.lblExit.TabIndex = 669
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.Transparent
        Me.btnExit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnExit.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btnExit.FlatAppearance.BorderSize = 0
        Me.btnExit.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnExit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btnExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.Location = New System.Drawing.Point(950, 20)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(30, 26)
        Me.btnExit.TabIndex = 657
        Me.btnExit.UseVisualStyleBackColor = False
        Me.btnExit.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(77, 9)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(235, 32)
        Me.Label25.TabIndex = 664
        Me.Label25.Text = "Register"
        '
        'lblCaption
        '
        Me.lblCaption.AutoEllipsis = True
        Me.lblCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaption.ForeColor = System.Drawing.Color.Maroon
        Me.lblCaption.Location = New System.Drawing.Point(12, 663)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(342, 18)
        Me.lblCaption.TabIndex = 672
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCaption.Visible = False
        '
        'Label26
        '
        Me.Label26.AutoEllipsis = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(52, 658)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(342, 18)
        Me.Label26.TabIndex = 671
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label26.Visible = False
        '
        'txtCusIDProID
        '
        Me.txtCusIDProID.BackColor = System.Drawing.Color.White
        Me.txtCusIDProID.Enabled = False
        Me.txtCusIDProID.Location = New System.Drawing.Point(558, 422)
        Me.txtCusIDProID.MaxLength = 255
        Me.txtCusIDProID.Name = "txtCusIDProID"
        Me.txtCusIDProID.Size = New System.Drawing.Size(224, 23)
        Me.txtCusIDProID.TabIndex = 19
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(454, 422)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(44, 16)
        Me.Label11.TabIndex = 676
        Me.Label11.Text = "Pro ID"
        '
        'chkIsOldLicSerials
        '
        Me.chkIsOldLicSerials.AutoSize = True
        Me.chkIsOldLicSerials.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIsOldLicSerials.Location = New System.Drawing.Point(457, 395)
        Me.chkIsOldLicSerials.Name = "chkIsOldLicSerials"
        Me.chkIsOldLicSerials.Size = New System.Drawing.Size(421, 20)
        Me.chkIsOldLicSerials.TabIndex = 18
        Me.chkIsOldLicSerials.Text = "Enter Manual Old License Serials (Tick this box only when migrating to BE4 versio" & _
    "n)"
        Me.chkIsOldLicSerials.UseVisualStyleBackColor = True
        '
        'frmRegister
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(919, 745)
        Me.Controls.Add(Me.txtCusIDProID)
        Me.Controls.Add(Me.chkIsOldLicSerials)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.UltraGroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.txtExpiry2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtCont)
        Me.Controls.Add(Me.txtStatus)
        Me.Controls.Add(Me.lblCaption)
        Me.Controls.Add(Me.SplitContainer1_Panel1_Fill_Panel)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnRegister)
        Me.Controls.Add(Me.txtOldProID)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.rdNewProID)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.rdOldProID)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtProID)
        Me.Controls.Add(Me.txtWeb)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.txtMobile)
        Me.Controls.Add(Me.txtTRNo)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtPofNote)
        Me.Controls.Add(Me.txtCusName)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtProName)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtExpiry)
        Me.Controls.Add(Me.txtNoOfUsers)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cmbLicType)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtProVer)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtProEdtion)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmRegister"
        Me.Text = "Register"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        AddHandler Me.Load, AddressOf Me.frmRegister_Load
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents txtProName As System.Windows.Forms.TextBox
    Private WithEvents txtProEdtion As System.Windows.Forms.TextBox
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents txtProVer As System.Windows.Forms.TextBox
    Private WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents cmbLicType As System.Windows.Forms.ComboBox
    Private WithEvents Label9 As System.Windows.Forms.Label
    Private WithEvents txtNoOfUsers As System.Windows.Forms.TextBox
    Private WithEvents Label10 As System.Windows.Forms.Label
    Private WithEvents txtExpiry As System.Windows.Forms.TextBox
    Private WithEvents Label13 As System.Windows.Forms.Label
    Private WithEvents txtPofNote As System.Windows.Forms.TextBox
    Private WithEvents Label14 As System.Windows.Forms.Label
    Private WithEvents txtWeb As System.Windows.Forms.TextBox
    Private WithEvents Label15 As System.Windows.Forms.Label
    Private WithEvents txtEmail As System.Windows.Forms.TextBox
    Private WithEvents Label16 As System.Windows.Forms.Label
    Private WithEvents txtMobile As System.Windows.Forms.TextBox
    Private WithEvents Label17 As System.Windows.Forms.Label
    Private WithEvents txtTRNo As System.Windows.Forms.TextBox
    Private WithEvents Label18 As System.Windows.Forms.Label
    Private WithEvents txtAddress As System.Windows.Forms.TextBox
    Private WithEvents Label19 As System.Windows.Forms.Label
    Private WithEvents txtCont As System.Windows.Forms.TextBox
    Private WithEvents Label20 As System.Windows.Forms.Label
    Private WithEvents txtCusName As System.Windows.Forms.TextBox
    Private WithEvents rdOldProID As System.Windows.Forms.RadioButton
    Private WithEvents rdNewProID As System.Windows.Forms.RadioButton
    Private WithEvents Label22 As System.Windows.Forms.Label
    Private WithEvents txtOldProID As System.Windows.Forms.TextBox
    Private WithEvents Label23 As System.Windows.Forms.Label
    Private WithEvents btnRegister As System.Windows.Forms.Button
    Private WithEvents Button2 As System.Windows.Forms.Button
    Private WithEvents txtProID As System.Windows.Forms.TextBox
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents SplitContainer1_Panel1_Fill_Panel As System.Windows.Forms.Label
    Private WithEvents txtStatus As System.Windows.Forms.TextBox
    Private WithEvents Button1 As System.Windows.Forms.Button
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Private WithEvents txtExpiry2 As System.Windows.Forms.TextBox
    Private WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Private WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Private WithEvents tlbtAdd As System.Windows.Forms.ToolStripButton
    Private WithEvents tlbtCancel As System.Windows.Forms.ToolStripButton
    Private WithEvents tlbtEdit As System.Windows.Forms.ToolStripButton
    Private WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Private WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Private WithEvents lblCaption As System.Windows.Forms.Label
    Private WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Private WithEvents Label25 As System.Windows.Forms.Label
    Private WithEvents lblExit As System.Windows.Forms.Label
    Private WithEvents Label26 As System.Windows.Forms.Label
    Private WithEvents btnExit As System.Windows.Forms.Button
    Private WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents txtCusIDProID As System.Windows.Forms.TextBox
    Private WithEvents Label11 As System.Windows.Forms.Label
    Private WithEvents chkIsOldLicSerials As System.Windows.Forms.CheckBox
    Private WithEvents TSDDBtnState As System.Windows.Forms.ToolStripDropDownButton
    Private WithEvents PrintListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents PrintCardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton

End Class
