Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmLogin
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.btnLogin = New System.Windows.Forms.Button()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblThankYou = New System.Windows.Forms.Label()
        Me.lblLicensed = New System.Windows.Forms.Label()
        Me.lblPelrorio = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblInstallerVersion = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.linkReinstall = New System.Windows.Forms.LinkLabel()
        Me.btnClose = New System.Windows.Forms.Button()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'ToolTip1
        '
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = Global.welneRix.Properties.Resources.ThinClient
        Me.PictureBox1.Location = New System.Drawing.Point(9, 195)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox1.TabIndex = 24
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "Terminal Server Active")
        Me.PictureBox1.Visible = False
        '
        'txtPassword
        '
        Me.txtPassword.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.ForeColor = System.Drawing.Color.Black
        Me.txtPassword.Location = New System.Drawing.Point(362, 123)
        Me.txtPassword.MaxLength = 15
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(123, 24)
        Me.txtPassword.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtPassword, "Enter your Password")
        Me.txtPassword.UseSystemPasswordChar = True
        '
        'txtUserName
        '
        Me.txtUserName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserName.ForeColor = System.Drawing.Color.Black
        Me.txtUserName.Location = New System.Drawing.Point(362, 93)
        Me.txtUserName.MaxLength = 25
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(123, 24)
        Me.txtUserName.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtUserName, "Enter your username.")
        '
        'btnLogin
        '
        Me.btnLogin.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.btnLogin.FlatAppearance.BorderColor = System.Drawing.Color.DarkSlateBlue
        Me.btnLogin.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkSlateBlue
        Me.btnLogin.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkSlateBlue
        Me.btnLogin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLogin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLogin.ForeColor = System.Drawing.Color.White
        Me.btnLogin.Location = New System.Drawing.Point(408, 156)
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.Size = New System.Drawing.Size(77, 30)
        Me.btnLogin.TabIndex = 2
        Me.btnLogin.Text = "Log In"
        Me.btnLogin.UseVisualStyleBackColor = False
        AddHandler Me.btnLogin.Click, AddressOf Me.btnLogin_Click
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblVersion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblVersion.Location = New System.Drawing.Point(12, 225)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(60, 17)
        Me.lblVersion.TabIndex = 4
        Me.lblVersion.Text = "Version"
        '
        'lblThankYou
        '
        Me.lblThankYou.AutoSize = True
        Me.lblThankYou.BackColor = System.Drawing.Color.Transparent
        Me.lblThankYou.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThankYou.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblThankYou.Location = New System.Drawing.Point(12, 241)
        Me.lblThankYou.Name = "lblThankYou"
        Me.lblThankYou.Size = New System.Drawing.Size(56, 17)
        Me.lblThankYou.TabIndex = 5
        Me.lblThankYou.Text = "Thank You"
        '
        'lblLicensed
        '
        Me.lblLicensed.AutoSize = True
        Me.lblLicensed.BackColor = System.Drawing.Color.Transparent
        Me.lblLicensed.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicensed.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblLicensed.Location = New System.Drawing.Point(12, 256)
        Me.lblLicensed.Name = "lblLicensed"
        Me.lblLicensed.Size = New System.Drawing.Size(66, 17)
        Me.lblLicensed.TabIndex = 6
        Me.lblLicensed.Text = "Licensed to"
        '
        'lblPelrorio
        '
        Me.lblPelrorio.AutoSize = True
        Me.lblPelrorio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPelrorio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblPelrorio.Location = New System.Drawing.Point(5, 6)
        Me.lblPelrorio.Name = "lblPelrorio"
        Me.lblPelrorio.Size = New System.Drawing.Size(130, 17)
        Me.lblPelrorio.TabIndex = 55
        Me.lblPelrorio.Text = "TorsaNor Limited"
        AddHandler Me.lblPelrorio.Click, AddressOf Me.lblPelrorio_Click
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(279, 95)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 17)
        Me.Label5.TabIndex = 56
        Me.Label5.Text = "Log In"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(279, 125)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 17)
        Me.Label6.TabIndex = 58
        Me.Label6.Text = "Password"
        '
        'lblInstallerVersion
        '
        Me.lblInstallerVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblInstallerVersion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstallerVersion.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblInstallerVersion.Location = New System.Drawing.Point(358, 227)
        Me.lblInstallerVersion.Name = "lblInstallerVersion"
        Me.lblInstallerVersion.Size = New System.Drawing.Size(131, 26)
        Me.lblInstallerVersion.TabIndex = 59
        Me.lblInstallerVersion.Text = "Label3"
        Me.lblInstallerVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.Location = New System.Drawing.Point(294, 243)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(195, 28)
        Me.Label1.TabIndex = 60
        Me.Label1.Text = "Label3"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'linkReinstall
        '
        Me.linkReinstall.AutoSize = True
        Me.linkReinstall.BackColor = System.Drawing.Color.Transparent
        Me.linkReinstall.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkReinstall.ForeColor = System.Drawing.Color.Black
        Me.linkReinstall.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.linkReinstall.LinkColor = System.Drawing.Color.IndianRed
        Me.linkReinstall.Location = New System.Drawing.Point(275, 225)
        Me.linkReinstall.Name = "linkReinstall"
        Me.linkReinstall.Size = New System.Drawing.Size(106, 17)
        Me.linkReinstall.TabIndex = 61
        Me.linkReinstall.TabStop = True
        Me.linkReinstall.Text = "Re-Activations"
        Me.linkReinstall.Visible = False
        '
        'btnClose
        '
        Me.btnClose.AutoSize = True
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gainsboro
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnClose.Location = New System.Drawing.Point(482, -2)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(31, 32)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "x"
        Me.btnClose.UseVisualStyleBackColor = False
        AddHandler Me.btnClose.Click, AddressOf Me.btnClose_Click
        '
        'frmLogin
        '
        Me.AcceptButton = Me.btnLogin
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = Global.welneRix.Properties.Resources.login_1
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(514, 275)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblInstallerVersion)
        Me.Controls.Add(Me.linkReinstall)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtUserName)
        Me.Controls.Add(Me.lblPelrorio)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lblLicensed)
        Me.Controls.Add(Me.lblThankYou)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.btnLogin)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "tmsProjectManagement"
        Me.TransparencyKey = System.Drawing.Color.OliveDrab
        AddHandler Me.Activated, AddressOf Me.frmLogin_Activated
        AddHandler Me.Load, AddressOf Me.frmLogin_Load
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Private ToolTip1 As System.Windows.Forms.ToolTip
    Private btnLogin As System.Windows.Forms.Button
    Private lblVersion As System.Windows.Forms.Label
    Private lblLicensed As System.Windows.Forms.Label
    Private lblThankYou As System.Windows.Forms.Label
    Private PictureBox1 As System.Windows.Forms.PictureBox
    Private lblPelrorio As System.Windows.Forms.Label
    Private txtPassword As System.Windows.Forms.TextBox
    Private Label5 As System.Windows.Forms.Label
    Private Label6 As System.Windows.Forms.Label
    Private txtUserName As System.Windows.Forms.TextBox
    Private linkReinstall As System.Windows.Forms.LinkLabel
    Private Label1 As System.Windows.Forms.Label
    Private lblInstallerVersion As System.Windows.Forms.Label
    Private btnClose As System.Windows.Forms.Button

End Class
