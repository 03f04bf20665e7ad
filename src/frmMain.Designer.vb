<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ManageMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdministrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_SwitchUser = New System.Windows.Forms.ToolStripMenuItem()
        Me.ControlPanelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegisterNewUserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ControlPanelToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StudentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SubjectsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlayClipToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RightToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncludeSelectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer_IsRunning = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.MenuStrip1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.GripMargin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ManageMasterToolStripMenuItem, Me.AdministrationToolStripMenuItem, Me.HelpToolStripMenuItem2, Me.UpdateToolStripMenuItem, Me.ExitToolStripMenuItem, Me.RightToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MenuStrip1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MenuStrip1.Size = New System.Drawing.Size(804, 32)
        Me.MenuStrip1.TabIndex = 3
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ManageMasterToolStripMenuItem
        '
        Me.ManageMasterToolStripMenuItem.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.ManageMasterToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.ManageMasterToolStripMenuItem.Image = Global.welneRix.Properties.Resources.Master_icon24_1
        Me.ManageMasterToolStripMenuItem.Name = "ManageMasterToolStripMenuItem"
        Me.ManageMasterToolStripMenuItem.Size = New System.Drawing.Size(77, 28)
        Me.ManageMasterToolStripMenuItem.Text = "Manage"
        AddHandler Me.ManageMasterToolStripMenuItem.Click, AddressOf Me.Adjust_Master
        '
        'AdministrationToolStripMenuItem
        '
        Me.AdministrationToolStripMenuItem.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.AdministrationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_SwitchUser, Me.ControlPanelToolStripMenuItem1})
        Me.AdministrationToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.AdministrationToolStripMenuItem.Image = Global.welneRix.Properties.Resources.admin_icon24_3
        Me.AdministrationToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AdministrationToolStripMenuItem.Name = "AdministrationToolStripMenuItem"
        Me.AdministrationToolStripMenuItem.Size = New System.Drawing.Size(79, 28)
        Me.AdministrationToolStripMenuItem.Text = "User"
        '
        'mnu_SwitchUser
        '
        Me.mnu_SwitchUser.BackColor = System.Drawing.Color.Black
        Me.mnu_SwitchUser.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ControlPanelToolStripMenuItem, Me.RegisterNewUserToolStripMenuItem})
        Me.mnu_SwitchUser.ForeColor = System.Drawing.Color.Black
        Me.mnu_SwitchUser.Name = "mnu_SwitchUser"
        Me.mnu_SwitchUser.Size = New System.Drawing.Size(120, 22)
        Me.mnu_SwitchUser.Text = "Switch User"
        AddHandler Me.mnu_SwitchUser.Click, AddressOf Me.mnu_SwitchUser_Click
        '
        'ControlPanelToolStripMenuItem
        '
        Me.ControlPanelToolStripMenuItem.Name = "ControlPanelToolStripMenuItem"
        Me.ControlPanelToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ControlPanelToolStripMenuItem.Text = "Control Panel"
        AddHandler Me.ControlPanelToolStripMenuItem.Click, AddressOf Me.ControlPanelToolStripMenuItem_Click
        AddHandler Me.ControlPanelToolStripMenuItem.MouseLeave, AddressOf Me.ControlPanelToolStripMenuItem_MouseLeave
        '
        'RegisterNewUserToolStripMenuItem
        '
        Me.RegisterNewUserToolStripMenuItem.Name = "RegisterNewUserToolStripMenuItem"
        Me.RegisterNewUserToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.RegisterNewUserToolStripMenuItem.Text = "Register User"
        AddHandler Me.RegisterNewUserToolStripMenuItem.Click, AddressOf Me.RegisterNewUserToolStripMenuItem_Click
        '
        'ControlPanelToolStripMenuItem1
        '
        Me.ControlPanelToolStripMenuItem1.BackColor = System.Drawing.Color.Black
        Me.ControlPanelToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StudentsToolStripMenuItem, Me.SubjectsToolStripMenuItem1})
        Me.ControlPanelToolStripMenuItem1.ForeColor = System.Drawing.Color.Black
        Me.ControlPanelToolStripMenuItem1.Name = "ControlPanelToolStripMenuItem1"
        Me.ControlPanelToolStripMenuItem1.Size = New System.Drawing.Size(120, 22)
        Me.ControlPanelToolStripMenuItem1.Text = "Teachers"
        AddHandler Me.ControlPanelToolStripMenuItem1.Click, AddressOf Me.ControlPanelToolStripMenuItem1_Click
        AddHandler Me.ControlPanelToolStripMenuItem1.MouseEnter, AddressOf Me.ControlPanelToolStripMenuItem1_MouseEnter
        AddHandler Me.ControlPanelToolStripMenuItem1.MouseLeave, AddressOf Me.ControlPanelToolStripMenuItem1_MouseLeave
        '
        'StudentsToolStripMenuItem
        '
        Me.StudentsToolStripMenuItem.Name = "StudentsToolStripMenuItem"
        Me.StudentsToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.StudentsToolStripMenuItem.Text = "Classes"
        AddHandler Me.StudentsToolStripMenuItem.Click, AddressOf Me.StudentsToolStripMenuItem_Click
        AddHandler Me.StudentsToolStripMenuItem.MouseEnter, AddressOf Me.StudentsToolStripMenuItem_MouseEnter
        AddHandler Me.StudentsToolStripMenuItem.MouseLeave, AddressOf Me.StudentsToolStripMenuItem_MouseLeave
        '
        'SubjectsToolStripMenuItem1
        '
        Me.SubjectsToolStripMenuItem1.Name = "SubjectsToolStripMenuItem1"
        Me.SubjectsToolStripMenuItem1.Size = New System.Drawing.Size(118, 22)
        Me.SubjectsToolStripMenuItem1.Text = "Subjects"
        AddHandler Me.SubjectsToolStripMenuItem1.Click, AddressOf Me.SubjectsToolStripMenuItem1_Click
        AddHandler Me.SubjectsToolStripMenuItem1.MouseEnter, AddressOf Me.SubjectsToolStripMenuItem1_MouseEnter
        AddHandler Me.SubjectsToolStripMenuItem1.MouseLeave, AddressOf Me.SubjectsToolStripMenuItem1_MouseLeave
        '
        'HelpToolStripMenuItem2
        '
        Me.HelpToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpContentsToolStripMenuItem, Me.PlayClipToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem2.ForeColor = System.Drawing.Color.Black
        Me.HelpToolStripMenuItem2.Image = Global.welneRix.Properties.Resources.Help_icon24_1
        Me.HelpToolStripMenuItem2.Name = "HelpToolStripMenuItem2"
        Me.HelpToolStripMenuItem2.Size = New System.Drawing.Size(64, 28)
        Me.HelpToolStripMenuItem2.Text = "Help"
        AddHandler Me.HelpToolStripMenuItem2.Click, AddressOf Me.HelpToolStripMenuItem2_Click
        '
        'HelpContentsToolStripMenuItem
        '
        Me.HelpContentsToolStripMenuItem.BackColor = System.Drawing.Color.Black
        Me.HelpContentsToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.HelpContentsToolStripMenuItem.Name = "HelpContentsToolStripMenuItem"
        Me.HelpContentsToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.HelpContentsToolStripMenuItem.Text = "Help Contents"
        Me.HelpContentsToolStripMenuItem.Visible = False
        '
        'PlayClipToolStripMenuItem
        '
        Me.PlayClipToolStripMenuItem.BackColor = System.Drawing.Color.Black
        Me.PlayClipToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.PlayClipToolStripMenuItem.Name = "PlayClipToolStripMenuItem"
        Me.PlayClipToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.PlayClipToolStripMenuItem.Text = "Help"
        AddHandler Me.PlayClipToolStripMenuItem.Click, AddressOf Me.PlayClipToolStripMenuItem_Click
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.BackColor = System.Drawing.Color.Black
        Me.AboutToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.AboutToolStripMenuItem.Text = "About Author"
        AddHandler Me.AboutToolStripMenuItem.Click, AddressOf Me.AboutToolStripMenuItem_Click
        AddHandler Me.AboutToolStripMenuItem.MouseEnter, AddressOf Me.StudentsToolStripMenuItem_MouseEnter
        AddHandler Me.AboutToolStripMenuItem.MouseLeave, AddressOf Me.AboutToolStripMenuItem_MouseLeave
        '
        'UpdateToolStripMenuItem
        '
        Me.UpdateToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.UpdateToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.UpdateToolStripMenuItem.Name = "UpdateToolStripMenuItem"
        Me.UpdateToolStripMenuItem.Size = New System.Drawing.Size(132, 28)
        Me.UpdateToolStripMenuItem.Text = "Check for Update"
        Me.UpdateToolStripMenuItem.Visible = False
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.ExitToolStripMenuItem.Image = Global.welneRix.Properties.Resources.Exit_icon24
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(60, 28)
        Me.ExitToolStripMenuItem.Text = "Exit"
        AddHandler Me.ExitToolStripMenuItem.Click, AddressOf Me.ExitToolStripMenuItem_Click
        '
        'RightToolStripMenuItem
        '
        Me.RightToolStripMenuItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.RightToolStripMenuItem.Checked = True
        Me.RightToolStripMenuItem.CheckOnClick = True
        Me.RightToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RightToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.RightToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IncludeSelectionToolStripMenuItem})
        Me.RightToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.RightToolStripMenuItem.Name = "RightToolStripMenuItem"
        Me.RightToolStripMenuItem.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToolStripMenuItem.Size = New System.Drawing.Size(63, 28)
        Me.RightToolStripMenuItem.Text = "&Select"
        Me.RightToolStripMenuItem.Visible = False
        '
        'IncludeSelectionToolStripMenuItem
        '
        Me.IncludeSelectionToolStripMenuItem.Name = "IncludeSelectionToolStripMenuItem"
        Me.IncludeSelectionToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.IncludeSelectionToolStripMenuItem.Text = "Include Selection"
        '
        'Timer_IsRunning
        '
        Me.Timer_IsRunning.Interval = 300000
        AddHandler Me.Timer_IsRunning.Tick, AddressOf Me.Timer1Sub_IsRunning
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(804, 578)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BSS"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        AddHandler Me.Load, AddressOf Me.frmMain_Load
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private MenuStrip1 As System.Windows.Forms.MenuStrip
    Private HelpToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Private AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private RightToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private IncludeSelectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private PlayClipToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private ManageMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private HelpContentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private Timer_IsRunning As System.Windows.Forms.Timer
    Private AdministrationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private mnu_SwitchUser As System.Windows.Forms.ToolStripMenuItem
    Private ControlPanelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private ControlPanelToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Private StudentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private SubjectsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Private RegisterNewUserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private UpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
