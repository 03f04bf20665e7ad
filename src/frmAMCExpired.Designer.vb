<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAMCExpired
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblExpiry = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnRegister = New System.Windows.Forms.Button()
        Me.lblExpireKey = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblMail = New System.Windows.Forms.PictureBox()
        Me.lblWWW = New System.Windows.Forms.PictureBox()
        Me.WwwLorsaRix = New System.Windows.Forms.PictureBox()
        Me.btnExit = New System.Windows.Forms.Button()
        CType(Me.lblMail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWWW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WwwLorsaRix, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblExpiry
        '
        Me.lblExpiry.BackColor = System.Drawing.Color.Transparent
        Me.lblExpiry.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpiry.Location = New System.Drawing.Point(143, 116)
        Me.lblExpiry.Name = "lblExpiry"
        Me.lblExpiry.Size = New System.Drawing.Size(365, 150)
        Me.lblExpiry.TabIndex = 9
        Me.lblExpiry.Text = "This application is available in trial version for next 30 days. Version expires " &
    "after 30 days from first execution."
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.Transparent
        Me.btnSave.Enabled = False
        Me.btnSave.FlatAppearance.BorderSize = 0
        Me.btnSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Location = New System.Drawing.Point(412, 233)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(78, 29)
        Me.btnSave.TabIndex = 10
        Me.btnSave.UseVisualStyleBackColor = False
        Me.btnSave.Visible = False
        '
        'btnRegister
        '
        Me.btnRegister.BackColor = System.Drawing.Color.Transparent
        Me.btnRegister.FlatAppearance.BorderSize = 0
        Me.btnRegister.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnRegister.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnRegister.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRegister.Location = New System.Drawing.Point(286, 259)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(109, 23)
        Me.btnRegister.TabIndex = 11
        Me.btnRegister.UseVisualStyleBackColor = False
        Me.btnRegister.Visible = False
        '
        'lblExpireKey
        '
        Me.lblExpireKey.BackColor = System.Drawing.Color.Transparent
        Me.lblExpireKey.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblExpireKey.ForeColor = System.Drawing.Color.Maroon
        Me.lblExpireKey.Location = New System.Drawing.Point(146, 94)
        Me.lblExpireKey.Name = "lblExpireKey"
        Me.lblExpireKey.Size = New System.Drawing.Size(325, 22)
        Me.lblExpireKey.TabIndex = 12
        Me.lblExpireKey.Text = "Product Information"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'lblMail
        '
        Me.lblMail.BackColor = System.Drawing.Color.Transparent
        Me.lblMail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMail.Location = New System.Drawing.Point(235, 14)
        Me.lblMail.Name = "lblMail"
        Me.lblMail.Size = New System.Drawing.Size(101, 30)
        Me.lblMail.TabIndex = 43
        Me.lblMail.TabStop = False
        '
        'lblWWW
        '
        Me.lblWWW.BackColor = System.Drawing.Color.Transparent
        Me.lblWWW.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblWWW.Location = New System.Drawing.Point(108, 20)
        Me.lblWWW.Name = "lblWWW"
        Me.lblWWW.Size = New System.Drawing.Size(80, 24)
        Me.lblWWW.TabIndex = 42
        Me.lblWWW.TabStop = False
        '
        'WwwLorsaRix
        '
        Me.WwwLorsaRix.BackColor = System.Drawing.Color.Transparent
        Me.WwwLorsaRix.Location = New System.Drawing.Point(80, 21)
        Me.WwwLorsaRix.Name = "WwwLorsaRix"
        Me.WwwLorsaRix.Size = New System.Drawing.Size(22, 23)
        Me.WwwLorsaRix.TabIndex = 41
        Me.WwwLorsaRix.TabStop = False
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.White
        Me.btnExit.FlatAppearance.BorderColor = System.Drawing.Color.DodgerBlue
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExit.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.ForeColor = System.Drawing.Color.Black
        Me.btnExit.Location = New System.Drawing.Point(421, 285)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(81, 28)
        Me.btnExit.TabIndex = 49
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'frmAMCExpired
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = Global.welneRix.Properties.Resources.Expired1
        Me.ClientSize = New System.Drawing.Size(514, 325)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.lblMail)
        Me.Controls.Add(Me.lblWWW)
        Me.Controls.Add(Me.WwwLorsaRix)
        Me.Controls.Add(Me.lblExpireKey)
        Me.Controls.Add(Me.btnRegister)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblExpiry)
        Me.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(520, 420)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAMCExpired"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Product Expired"
        AddHandler Me.Load, AddressOf Me.frmAMC_Load
        CType(Me.lblMail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWWW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WwwLorsaRix, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblExpiry As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnRegister As System.Windows.Forms.Button
    Friend WithEvents lblExpireKey As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblMail As System.Windows.Forms.PictureBox
    Friend WithEvents lblWWW As System.Windows.Forms.PictureBox
    Friend WithEvents WwwLorsaRix As System.Windows.Forms.PictureBox
    Friend WithEvents btnExit As System.Windows.Forms.Button
End Class
