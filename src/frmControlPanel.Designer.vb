<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmControlPanel
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmControlPanel))
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.tpgAuditPath = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.btnSavePath = New System.Windows.Forms.Button()
        Me.btnValidatePath = New System.Windows.Forms.Button()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.txtPath = New System.Windows.Forms.TextBox()
        Me.lblSelectFolder = New System.Windows.Forms.Label()
        Me.tpgPassword = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.btnSavePassword = New System.Windows.Forms.Button()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.grpHeader = New Infragistics.Win.Misc.UltraGroupBox()
        Me.picHeaderIcon = New System.Windows.Forms.PictureBox()
        Me.lblHeaderInfo = New System.Windows.Forms.Label()
        Me.lblHeaderStatus = New System.Windows.Forms.Label()
        Me.btnHeader = New System.Windows.Forms.Button()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.tsMain = New System.Windows.Forms.ToolStrip()
        Me.tsbClose = New System.Windows.Forms.ToolStripButton()
        Me.utcSpare = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.utcSpareSharedPage = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.utcSettings = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.utcSettingsSharedPage = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.ttMain = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnSaveTts = New System.Windows.Forms.Button()
        Me.btnSaveImport = New System.Windows.Forms.Button()
        Me.btnImport = New System.Windows.Forms.Button()
        Me.btnBrowseImport = New System.Windows.Forms.Button()
        Me.txtImportPath = New System.Windows.Forms.TextBox()
        Me.tpgUnused = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.sharedPageUnused = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.tpgTts = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.cboTtsEngine = New System.Windows.Forms.ComboBox()
        Me.lblTtsEngine = New System.Windows.Forms.Label()
        Me.tpgImport = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblImportFolder = New System.Windows.Forms.Label()
        Me.tpgImage = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.btnNextImage = New System.Windows.Forms.Button()
        Me.btnPreviousImage = New System.Windows.Forms.Button()
        Me.picImage = New System.Windows.Forms.PictureBox()
        Me.tpgAuditPath.SuspendLayout()
        Me.tpgPassword.SuspendLayout()
        CType(Me.grpHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpHeader.SuspendLayout()
        CType(Me.picHeaderIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsMain.SuspendLayout()
        CType(Me.utcSpare, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utcSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgTts.SuspendLayout()
        Me.tpgImport.SuspendLayout()
        Me.tpgImage.SuspendLayout()
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tpgAuditPath
        '
        Me.tpgAuditPath.Controls.Add(Me.btnSavePath)
        Me.tpgAuditPath.Controls.Add(Me.btnValidatePath)
        Me.tpgAuditPath.Controls.Add(Me.btnBrowse)
        Me.tpgAuditPath.Controls.Add(Me.txtPath)
        Me.tpgAuditPath.Controls.Add(Me.lblSelectFolder)
        Me.tpgAuditPath.Location = New System.Drawing.Point(71, 1)
        Me.tpgAuditPath.Name = "tpgAuditPath"
        Me.tpgAuditPath.Size = New System.Drawing.Size(1132, 481)
        '
        'btnSavePath
        '
        Me.btnSavePath.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnSavePath.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.btnSavePath.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSavePath.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSavePath.Location = New System.Drawing.Point(314, 111)
        Me.btnSavePath.Name = "btnSavePath"
        Me.btnSavePath.Size = New System.Drawing.Size(73, 26)
        Me.btnSavePath.TabIndex = 702
        Me.btnSavePath.Text = "Save"
        Me.ttMain.SetToolTip(Me.btnSavePath, "Save")
        Me.btnSavePath.UseVisualStyleBackColor = True
        AddHandler Me.btnSavePath.Click, AddressOf Me.btnSavePath_Click
        '
        'btnValidatePath
        '
        Me.btnValidatePath.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnValidatePath.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.btnValidatePath.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidatePath.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValidatePath.Location = New System.Drawing.Point(234, 111)
        Me.btnValidatePath.Name = "btnValidatePath"
        Me.btnValidatePath.Size = New System.Drawing.Size(73, 26)
        Me.btnValidatePath.TabIndex = 4
        Me.btnValidatePath.Text = "Import"
        Me.ttMain.SetToolTip(Me.btnValidatePath, "Validate")
        Me.btnValidatePath.UseVisualStyleBackColor = True
        AddHandler Me.btnValidatePath.Click, AddressOf Me.btnValidatePath_Click
        '
        'btnBrowse
        '
        Me.btnBrowse.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnBrowse.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.btnBrowse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBrowse.Location = New System.Drawing.Point(557, 66)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(41, 23)
        Me.btnBrowse.TabIndex = 2
        Me.btnBrowse.Text = "..."
        Me.ttMain.SetToolTip(Me.btnBrowse, "Browse")
        Me.btnBrowse.UseVisualStyleBackColor = True
        AddHandler Me.btnBrowse.Click, AddressOf Me.btnBrowse_Click
        '
        'txtPath
        '
        Me.txtPath.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPath.Location = New System.Drawing.Point(233, 66)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.Size = New System.Drawing.Size(320, 24)
        Me.txtPath.TabIndex = 1
        Me.ttMain.SetToolTip(Me.txtPath, "File Path")
        '
        'lblSelectFolder
        '
        Me.lblSelectFolder.AutoSize = True
        Me.lblSelectFolder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectFolder.Location = New System.Drawing.Point(137, 69)
        Me.lblSelectFolder.Name = "lblSelectFolder"
        Me.lblSelectFolder.Size = New System.Drawing.Size(95, 17)
        Me.lblSelectFolder.TabIndex = 0
        Me.lblSelectFolder.Text = "Select Folder :"
        '
        'tpgPassword
        '
        Me.tpgPassword.Controls.Add(Me.lblPassword)
        Me.tpgPassword.Controls.Add(Me.btnSavePassword)
        Me.tpgPassword.Controls.Add(Me.txtPassword)
        Me.tpgPassword.Location = New System.Drawing.Point(-10000, -10000)
        Me.tpgPassword.Name = "tpgPassword"
        Me.tpgPassword.Size = New System.Drawing.Size(1132, 481)
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPassword.Location = New System.Drawing.Point(157, 78)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(75, 17)
        Me.lblPassword.TabIndex = 704
        Me.lblPassword.Text = "Password :"
        '
        'btnSavePassword
        '
        Me.btnSavePassword.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnSavePassword.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.btnSavePassword.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSavePassword.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSavePassword.Location = New System.Drawing.Point(230, 107)
        Me.btnSavePassword.Name = "btnSavePassword"
        Me.btnSavePassword.Size = New System.Drawing.Size(73, 26)
        Me.btnSavePassword.TabIndex = 703
        Me.btnSavePassword.Text = "Save"
        Me.ttMain.SetToolTip(Me.btnSavePassword, "Save")
        Me.btnSavePassword.UseVisualStyleBackColor = True
        AddHandler Me.btnSavePassword.Click, AddressOf Me.btnSavePassword_Click
        '
        'txtPassword
        '
        Me.txtPassword.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(230, 78)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(236, 24)
        Me.txtPassword.TabIndex = 2
        Me.ttMain.SetToolTip(Me.txtPassword, "File Path")
        Me.txtPassword.UseSystemPasswordChar = True
        '
        'grpHeader
        '
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.grpHeader.Appearance = Appearance1
        Me.grpHeader.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.grpHeader.Controls.Add(Me.picHeaderIcon)
        Me.grpHeader.Controls.Add(Me.lblHeaderInfo)
        Me.grpHeader.Controls.Add(Me.lblHeaderStatus)
        Me.grpHeader.Controls.Add(Me.btnHeader)
        Me.grpHeader.Controls.Add(Me.lblTitle)
        Me.grpHeader.Dock = System.Windows.Forms.DockStyle.Top
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        Appearance2.BackColor2 = System.Drawing.Color.White
        Me.grpHeader.HeaderAppearance = Appearance2
        Me.grpHeader.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.grpHeader.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.grpHeader.Location = New System.Drawing.Point(0, 47)
        Me.grpHeader.Name = "grpHeader"
        Me.grpHeader.Size = New System.Drawing.Size(1204, 58)
        Me.grpHeader.TabIndex = 724
        '
        'picHeaderIcon
        '
        Me.picHeaderIcon.BackColor = System.Drawing.Color.Transparent
        Me.picHeaderIcon.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picHeaderIcon.Image = CType(resources.GetObject("MpANejTLiU.Image"), System.Drawing.Image)
        Me.picHeaderIcon.Location = New System.Drawing.Point(33, 11)
        Me.picHeaderIcon.Name = "picHeaderIcon"
        Me.picHeaderIcon.Size = New System.Drawing.Size(35, 35)
        Me.picHeaderIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picHeaderIcon.TabIndex = 677
        Me.picHeaderIcon.TabStop = False
        '
        'lblHeaderInfo
        '
        Me.lblHeaderInfo.AutoEllipsis = True
        Me.lblHeaderInfo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeaderInfo.ForeColor = System.Drawing.Color.White
        Me.lblHeaderInfo.Location = New System.Drawing.Point(674, 11)
        Me.lblHeaderInfo.Name = "lblHeaderInfo"
        Me.lblHeaderInfo.Size = New System.Drawing.Size(342, 35)
        Me.lblHeaderInfo.TabIndex = 671
        Me.lblHeaderInfo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHeaderStatus
        '
        Me.lblHeaderStatus.AutoSize = True
        Me.lblHeaderStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeaderStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblHeaderStatus.Location = New System.Drawing.Point(281, 11)
        Me.lblHeaderStatus.Name = "lblHeaderStatus"
        Me.lblHeaderStatus.Size = New System.Drawing.Size(0, 17)
        Me.lblHeaderStatus.TabIndex = 669
        '
        'btnHeader
        '
        Me.btnHeader.BackColor = System.Drawing.Color.Transparent
        Me.btnHeader.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnHeader.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btnHeader.FlatAppearance.BorderSize = 0
        Me.btnHeader.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnHeader.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btnHeader.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnHeader.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHeader.Location = New System.Drawing.Point(950, 20)
        Me.btnHeader.Name = "btnHeader"
        Me.btnHeader.Size = New System.Drawing.Size(30, 26)
        Me.btnHeader.TabIndex = 657
        Me.btnHeader.UseVisualStyleBackColor = False
        Me.btnHeader.Visible = False
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(76, 11)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(101, 17)
        Me.lblTitle.TabIndex = 664
        Me.lblTitle.Text = "Control Panel"
        '
        'tsMain
        '
        Me.tsMain.BackColor = System.Drawing.Color.White
        Me.tsMain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsMain.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.tsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbClose})
        Me.tsMain.Location = New System.Drawing.Point(0, 0)
        Me.tsMain.Name = "tsMain"
        Me.tsMain.Size = New System.Drawing.Size(1204, 47)
        Me.tsMain.TabIndex = 723
        Me.tsMain.Text = "ToolStrip1"
        '
        'tsbClose
        '
        Me.tsbClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbClose.Image = CType(resources.GetObject("xulNCchnSh.Image"), System.Drawing.Image)
        Me.tsbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Size = New System.Drawing.Size(49, 44)
        Me.tsbClose.Text = "CLOSE"
        Me.tsbClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        AddHandler Me.tsbClose.Click, AddressOf Me.tsbClose_Click
        '
        'utcSpare
        '
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(56, Byte), Integer))
        Appearance3.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Appearance3.BorderColor = System.Drawing.Color.White
        Appearance3.FontData.BoldAsString = "True"
        Appearance3.ForeColor = System.Drawing.Color.White
        Me.utcSpare.ActiveTabAppearance = Appearance3
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance4.FontData.BoldAsString = "True"
        Appearance4.FontData.SizeInPoints = 8.0!
        Appearance4.ForeColor = System.Drawing.Color.White
        Me.utcSpare.Appearance = Appearance4
        Appearance5.BackColor = System.Drawing.Color.White
        Me.utcSpare.ClientAreaAppearance = Appearance5
        Me.utcSpare.Location = New System.Drawing.Point(0, 0)
        Me.utcSpare.Name = "utcSpare"
        Me.utcSpare.SharedControlsPage = Me.utcSpareSharedPage
        Me.utcSpare.TabIndex = 0
        '
        'utcSpareSharedPage
        '
        Me.utcSpareSharedPage.Location = New System.Drawing.Point(1, 20)
        Me.utcSpareSharedPage.Name = "utcSpareSharedPage"
        Me.utcSpareSharedPage.Size = New System.Drawing.Size(196, 77)
        '
        'utcSettings
        '
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Appearance6.BackColor2 = System.Drawing.Color.Transparent
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance6.BackHatchStyle = Infragistics.Win.BackHatchStyle.None
        Appearance6.BorderColor = System.Drawing.Color.Silver
        Appearance6.FontData.BoldAsString = "True"
        Me.utcSettings.ActiveTabAppearance = Appearance6
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Appearance7.BackColor2 = System.Drawing.Color.Transparent
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance7.BorderColor = System.Drawing.Color.White
        Appearance7.BorderColor2 = System.Drawing.Color.White
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance7.TextHAlignAsString = "Center"
        Me.utcSettings.Appearance = Appearance7
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.White
        Appearance8.BorderColor = System.Drawing.Color.White
        Me.utcSettings.ClientAreaAppearance = Appearance8
        Me.utcSettings.Controls.Add(Me.utcSettingsSharedPage)
        Me.utcSettings.Controls.Add(Me.tpgAuditPath)
        Me.utcSettings.Controls.Add(Me.tpgPassword)
        Me.utcSettings.Dock = System.Windows.Forms.DockStyle.Top
        Me.utcSettings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Appearance9.BackColor = System.Drawing.Color.Transparent
        Appearance9.BackColor2 = System.Drawing.Color.Transparent
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance9.BorderColor = System.Drawing.Color.Transparent
        Appearance9.BorderColor2 = System.Drawing.Color.Transparent
        Me.utcSettings.HotTrackAppearance = Appearance9
        Appearance10.BackColor = System.Drawing.Color.Transparent
        Appearance10.BackColor2 = System.Drawing.Color.Transparent
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Me.utcSettings.HotTrackCloseButtonAppearance = Appearance10
        Me.utcSettings.Location = New System.Drawing.Point(0, 105)
        Me.utcSettings.Name = "utcSettings"
        Appearance11.BackColor = System.Drawing.Color.Transparent
        Appearance11.BackColor2 = System.Drawing.Color.Transparent
        Appearance11.BorderColor = System.Drawing.Color.Silver
        Me.utcSettings.SelectedTabAppearance = Appearance11
        Me.utcSettings.SharedControlsPage = Me.utcSettingsSharedPage
        Me.utcSettings.Size = New System.Drawing.Size(1204, 483)
        Me.utcSettings.SpaceAfterTabs = New Infragistics.Win.DefaultableInteger(0)
        Me.utcSettings.SpaceBeforeTabs = New Infragistics.Win.DefaultableInteger(0)
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.White
        Me.utcSettings.TabHeaderAreaAppearance = Appearance12
        Me.utcSettings.TabIndex = 725
        Me.utcSettings.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.LeftTop
        Appearance13.BackColor = System.Drawing.Color.White
        UltraTab1.ActiveAppearance = Appearance13
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.White
        UltraTab1.Appearance = Appearance14
        Appearance15.BorderColor = System.Drawing.Color.Silver
        UltraTab1.ClientAreaAppearance = Appearance15
        UltraTab1.TabPage = Me.tpgAuditPath
        UltraTab1.Text = ""
        Appearance16.BackColor = System.Drawing.Color.White
        UltraTab2.ActiveAppearance = Appearance16
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.Color.White
        UltraTab2.Appearance = Appearance17
        Appearance18.BorderColor = System.Drawing.Color.Silver
        UltraTab2.ClientAreaAppearance = Appearance18
        UltraTab2.TabPage = Me.tpgPassword
        UltraTab2.Text = ""
        Me.utcSettings.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        Me.utcSettings.TextOrientation = CType(1, Infragistics.Win.UltraWinTabs.TextOrientation)
        Me.utcSettings.ViewStyle = CType(4, Infragistics.Win.UltraWinTabControl.ViewStyle)
        '
        'utcSettingsSharedPage
        '
        Me.utcSettingsSharedPage.Location = New System.Drawing.Point(-10000, -10000)
        Me.utcSettingsSharedPage.Name = "utcSettingsSharedPage"
        Me.utcSettingsSharedPage.Size = New System.Drawing.Size(1132, 481)
        '
        'ttMain
        '
        Me.ttMain.ForeColor = System.Drawing.Color.Black
        '
        'btnSaveTts
        '
        Me.btnSaveTts.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnSaveTts.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.btnSaveTts.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveTts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveTts.Location = New System.Drawing.Point(204, 78)
        Me.btnSaveTts.Name = "btnSaveTts"
        Me.btnSaveTts.Size = New System.Drawing.Size(77, 30)
        Me.btnSaveTts.TabIndex = 706
        Me.btnSaveTts.Text = "Save"
        Me.ttMain.SetToolTip(Me.btnSaveTts, "Save")
        Me.btnSaveTts.UseVisualStyleBackColor = True
        '
        'btnSaveImport
        '
        Me.btnSaveImport.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnSaveImport.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.btnSaveImport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveImport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveImport.Location = New System.Drawing.Point(314, 111)
        Me.btnSaveImport.Name = "btnSaveImport"
        Me.btnSaveImport.Size = New System.Drawing.Size(73, 26)
        Me.btnSaveImport.TabIndex = 702
        Me.btnSaveImport.Text = "Save"
        Me.ttMain.SetToolTip(Me.btnSaveImport, "Save")
        Me.btnSaveImport.UseVisualStyleBackColor = True
        '
        'btnImport
        '
        Me.btnImport.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnImport.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.btnImport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImport.Location = New System.Drawing.Point(234, 111)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(73, 26)
        Me.btnImport.TabIndex = 4
        Me.btnImport.Text = "Import"
        Me.ttMain.SetToolTip(Me.btnImport, "Validate")
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'btnBrowseImport
        '
        Me.btnBrowseImport.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnBrowseImport.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.btnBrowseImport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBrowseImport.Location = New System.Drawing.Point(557, 66)
        Me.btnBrowseImport.Name = "btnBrowseImport"
        Me.btnBrowseImport.Size = New System.Drawing.Size(41, 23)
        Me.btnBrowseImport.TabIndex = 2
        Me.btnBrowseImport.Text = "..."
        Me.ttMain.SetToolTip(Me.btnBrowseImport, "Browse")
        Me.btnBrowseImport.UseVisualStyleBackColor = True
        '
        'txtImportPath
        '
        Me.txtImportPath.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImportPath.Location = New System.Drawing.Point(233, 66)
        Me.txtImportPath.Name = "txtImportPath"
        Me.txtImportPath.Size = New System.Drawing.Size(320, 24)
        Me.txtImportPath.TabIndex = 1
        Me.ttMain.SetToolTip(Me.txtImportPath, "File Path")
        '
        'tpgUnused
        '
        Me.tpgUnused.Location = New System.Drawing.Point(-10000, -10000)
        Me.tpgUnused.Name = "tpgUnused"
        Me.tpgUnused.Size = New System.Drawing.Size(1088, 481)
        '
        'sharedPageUnused
        '
        Me.sharedPageUnused.Location = New System.Drawing.Point(81, 1)
        Me.sharedPageUnused.Name = "sharedPageUnused"
        Me.sharedPageUnused.Size = New System.Drawing.Size(1088, 481)
        '
        'tpgTts
        '
        Me.tpgTts.Controls.Add(Me.cboTtsEngine)
        Me.tpgTts.Controls.Add(Me.btnSaveTts)
        Me.tpgTts.Controls.Add(Me.lblTtsEngine)
        Me.tpgTts.Location = New System.Drawing.Point(81, 1)
        Me.tpgTts.Name = "tpgTts"
        Me.tpgTts.Size = New System.Drawing.Size(1088, 481)
        '
        'cboTtsEngine
        '
        Me.cboTtsEngine.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTtsEngine.FormattingEnabled = True
        Me.cboTtsEngine.Location = New System.Drawing.Point(203, 45)
        Me.cboTtsEngine.Name = "cboTtsEngine"
        Me.cboTtsEngine.Size = New System.Drawing.Size(241, 25)
        Me.cboTtsEngine.TabIndex = 707
        '
        'lblTtsEngine
        '
        Me.lblTtsEngine.AutoSize = True
        Me.lblTtsEngine.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTtsEngine.Location = New System.Drawing.Point(126, 49)
        Me.lblTtsEngine.Name = "lblTtsEngine"
        Me.lblTtsEngine.Size = New System.Drawing.Size(71, 17)
        Me.lblTtsEngine.TabIndex = 703
        Me.lblTtsEngine.Text = "Tts Engine:"
        '
        'tpgImport
        '
        Me.tpgImport.Controls.Add(Me.btnSaveImport)
        Me.tpgImport.Controls.Add(Me.btnImport)
        Me.tpgImport.Controls.Add(Me.btnBrowseImport)
        Me.tpgImport.Controls.Add(Me.txtImportPath)
        Me.tpgImport.Controls.Add(Me.lblImportFolder)
        Me.tpgImport.Location = New System.Drawing.Point(81, 1)
        Me.tpgImport.Name = "tpgImport"
        Me.tpgImport.Size = New System.Drawing.Size(1088, 481)
        '
        'lblImportFolder
        '
        Me.lblImportFolder.AutoSize = True
        Me.lblImportFolder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImportFolder.Location = New System.Drawing.Point(137, 69)
        Me.lblImportFolder.Name = "lblImportFolder"
        Me.lblImportFolder.Size = New System.Drawing.Size(95, 17)
        Me.lblImportFolder.TabIndex = 0
        Me.lblImportFolder.Text = "Select Folder :"
        '
        'tpgImage
        '
        Me.tpgImage.Controls.Add(Me.btnNextImage)
        Me.tpgImage.Controls.Add(Me.btnPreviousImage)
        Me.tpgImage.Controls.Add(Me.picImage)
        Me.tpgImage.Location = New System.Drawing.Point(-10000, -10000)
        Me.tpgImage.Name = "tpgImage"
        Me.tpgImage.Size = New System.Drawing.Size(1088, 481)
        '
        'btnNextImage
        '
        Me.btnNextImage.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnNextImage.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.btnNextImage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNextImage.Location = New System.Drawing.Point(383, 96)
        Me.btnNextImage.Name = "btnNextImage"
        Me.btnNextImage.Size = New System.Drawing.Size(36, 26)
        Me.btnNextImage.TabIndex = 703
        Me.btnNextImage.Text = ">"
        Me.btnNextImage.UseVisualStyleBackColor = True
        '
        'btnPreviousImage
        '
        Me.btnPreviousImage.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnPreviousImage.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.btnPreviousImage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviousImage.Location = New System.Drawing.Point(383, 65)
        Me.btnPreviousImage.Name = "btnPreviousImage"
        Me.btnPreviousImage.Size = New System.Drawing.Size(36, 26)
        Me.btnPreviousImage.TabIndex = 702
        Me.btnPreviousImage.Text = "<"
        Me.btnPreviousImage.UseVisualStyleBackColor = True
        '
        'picImage
        '
        Me.picImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picImage.Image = Global.welneRix.Properties.Resources.PictureBox1_Image
        Me.picImage.ImageLocation = ""
        Me.picImage.Location = New System.Drawing.Point(157, 65)
        Me.picImage.Name = "picImage"
        Me.picImage.Size = New System.Drawing.Size(220, 220)
        Me.picImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picImage.TabIndex = 700
        Me.picImage.TabStop = False
        '
        'frmControlPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1225, 578)
        Me.Controls.Add(Me.utcSettings)
        Me.Controls.Add(Me.grpHeader)
        Me.Controls.Add(Me.tsMain)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmControlPanel"
        Me.Text = "Control Panel"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        AddHandler Me.Load, AddressOf Me.frmControlPanel_Load
        Me.tpgAuditPath.ResumeLayout(False)
        Me.tpgAuditPath.PerformLayout()
        Me.tpgPassword.ResumeLayout(False)
        Me.tpgPassword.PerformLayout()
        CType(Me.grpHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpHeader.ResumeLayout(False)
        Me.grpHeader.PerformLayout()
        CType(Me.picHeaderIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsMain.ResumeLayout(False)
        Me.tsMain.PerformLayout()
        CType(Me.utcSpare, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utcSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgTts.ResumeLayout(False)
        Me.tpgTts.PerformLayout()
        Me.tpgImport.ResumeLayout(False)
        Me.tpgImport.PerformLayout()
        Me.tpgImage.ResumeLayout(False)
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private grpHeader As Infragistics.Win.Misc.UltraGroupBox
    Private lblHeaderInfo As System.Windows.Forms.Label
    Private lblHeaderStatus As System.Windows.Forms.Label
    Private btnHeader As System.Windows.Forms.Button
    Private lblTitle As System.Windows.Forms.Label
    Private tsMain As System.Windows.Forms.ToolStrip
    Private tsbClose As System.Windows.Forms.ToolStripButton
    Private utcSpare As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Private utcSpareSharedPage As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Private utcSettings As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Private utcSettingsSharedPage As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Private tpgAuditPath As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Private picHeaderIcon As System.Windows.Forms.PictureBox
    Private lblSelectFolder As System.Windows.Forms.Label
    Private btnValidatePath As System.Windows.Forms.Button
    Private btnBrowse As System.Windows.Forms.Button
    Private txtPath As System.Windows.Forms.TextBox
    Private btnSavePath As System.Windows.Forms.Button
    Private ttMain As System.Windows.Forms.ToolTip
    Private tpgUnused As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Private sharedPageUnused As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Private tpgTts As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Private cboTtsEngine As System.Windows.Forms.ComboBox
    Private btnSaveTts As System.Windows.Forms.Button
    Private lblTtsEngine As System.Windows.Forms.Label
    Private tpgImport As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Private btnSaveImport As System.Windows.Forms.Button
    Private btnImport As System.Windows.Forms.Button
    Private btnBrowseImport As System.Windows.Forms.Button
    Private txtImportPath As System.Windows.Forms.TextBox
    Private lblImportFolder As System.Windows.Forms.Label
    Private tpgImage As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Private btnNextImage As System.Windows.Forms.Button
    Private btnPreviousImage As System.Windows.Forms.Button
    Private picImage As System.Windows.Forms.PictureBox
    Private tpgPassword As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Private txtPassword As System.Windows.Forms.TextBox
    Private btnSavePassword As System.Windows.Forms.Button
    Private lblPassword As System.Windows.Forms.Label

End Class
