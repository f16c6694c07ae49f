<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustomToolTip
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
        Me.MyToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtToolNotificationTips = New System.Windows.Forms.TextBox()
        Me.pnlmain = New System.Windows.Forms.Panel()
        Me.pnlmain.SuspendLayout()
        Me.SuspendLayout()
        '
        'MyToolTip
        '
        Me.MyToolTip.IsBalloon = True
        Me.MyToolTip.ShowAlways = True
        Me.MyToolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.MyToolTip.ToolTipTitle = "Training Manager 4"
        '
        'txtToolNotificationTips
        '
        Me.txtToolNotificationTips.BackColor = System.Drawing.Color.White
        Me.txtToolNotificationTips.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtToolNotificationTips.Location = New System.Drawing.Point(0, 0)
        Me.txtToolNotificationTips.Multiline = True
        Me.txtToolNotificationTips.Name = "txtToolNotificationTips"
        Me.txtToolNotificationTips.ReadOnly = True
        Me.txtToolNotificationTips.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtToolNotificationTips.Size = New System.Drawing.Size(402, 207)
        Me.txtToolNotificationTips.TabIndex = 2
        '
        'pnlmain
        '
        Me.pnlmain.BackColor = System.Drawing.Color.White
        Me.pnlmain.Controls.Add(Me.txtToolNotificationTips)
        Me.pnlmain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlmain.Location = New System.Drawing.Point(0, 0)
        Me.pnlmain.Name = "pnlmain"
        Me.pnlmain.Size = New System.Drawing.Size(402, 207)
        Me.pnlmain.TabIndex = 85
        '
        'CustomToolTip
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(402, 207)
        Me.Controls.Add(Me.pnlmain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CustomToolTip"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " "
        Me.TopMost = True
        Me.pnlmain.ResumeLayout(False)
        Me.pnlmain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents MyToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents txtToolNotificationTips As System.Windows.Forms.TextBox
    Friend WithEvents pnlmain As System.Windows.Forms.Panel
End Class
