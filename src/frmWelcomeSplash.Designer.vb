<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWelcomeSplash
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
        Me.lblCopyRightMessage = New System.Windows.Forms.Label()
        Me.tmrTimerPowerTimeOut = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lblCopyRightMessage
        '
        Me.lblCopyRightMessage.AutoSize = True
        Me.lblCopyRightMessage.BackColor = System.Drawing.Color.Transparent
        Me.lblCopyRightMessage.ForeColor = System.Drawing.Color.Navy
        Me.lblCopyRightMessage.Location = New System.Drawing.Point(464, 271)
        Me.lblCopyRightMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCopyRightMessage.Name = "lblCopyRightMessage"
        Me.lblCopyRightMessage.Size = New System.Drawing.Size(83, 17)
        Me.lblCopyRightMessage.TabIndex = 0
        Me.lblCopyRightMessage.Text = "Version 5.0"
        '
        'tmrTimerPowerTimeOut
        '
        Me.tmrTimerPowerTimeOut.Interval = 500
        '
        'frmWelcomeSplash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = Global.welneRix.Properties.Resources.Splash
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(576, 298)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblCopyRightMessage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MinimizeBox = False
        Me.Name = "frmWelcomeSplash"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblCopyRightMessage As Label
    Friend WithEvents tmrTimerPowerTimeOut As Timer
End Class
