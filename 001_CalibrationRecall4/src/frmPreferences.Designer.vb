<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPreferences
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.lblHighlight = New System.Windows.Forms.Label()
        Me.chkOverdue = New System.Windows.Forms.CheckBox()
        Me.chkComingDue = New System.Windows.Forms.CheckBox()
        Me.lnkOverdueColor = New System.Windows.Forms.LinkLabel()
        Me.lnkComingDueColor = New System.Windows.Forms.LinkLabel()
        Me.numDays = New System.Windows.Forms.NumericUpDown()
        Me.lblDays = New System.Windows.Forms.Label()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.DialogBoxHeadingControl1 = New CalibrationRecall4.DialogBoxHeadingControl()
        Me.Panel1.SuspendLayout()
        CType(Me.numDays, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 153)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(404, 37)
        Me.Panel1.TabIndex = 8
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(312, 7)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Tag = "t000002"
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(226, 7)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Tag = "t000108"
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'lblHighlight
        '
        Me.lblHighlight.AutoSize = True
        Me.lblHighlight.Location = New System.Drawing.Point(12, 66)
        Me.lblHighlight.Name = "lblHighlight"
        Me.lblHighlight.Size = New System.Drawing.Size(149, 13)
        Me.lblHighlight.TabIndex = 1
        Me.lblHighlight.Text = "Highlight Gages for Calibration"
        '
        'chkOverdue
        '
        Me.chkOverdue.AutoSize = True
        Me.chkOverdue.Location = New System.Drawing.Point(15, 88)
        Me.chkOverdue.Name = "chkOverdue"
        Me.chkOverdue.Size = New System.Drawing.Size(134, 17)
        Me.chkOverdue.TabIndex = 2
        Me.chkOverdue.Text = "Overdue for Calibration"
        Me.chkOverdue.UseVisualStyleBackColor = True
        '
        'lnkOverdueColor
        '
        Me.lnkOverdueColor.AutoSize = True
        Me.lnkOverdueColor.Location = New System.Drawing.Point(300, 89)
        Me.lnkOverdueColor.Name = "lnkOverdueColor"
        Me.lnkOverdueColor.Size = New System.Drawing.Size(69, 13)
        Me.lnkOverdueColor.TabIndex = 3
        Me.lnkOverdueColor.TabStop = True
        Me.lnkOverdueColor.Text = "Specify Color"
        '
        'chkComingDue
        '
        Me.chkComingDue.AutoSize = True
        Me.chkComingDue.Location = New System.Drawing.Point(15, 116)
        Me.chkComingDue.Name = "chkComingDue"
        Me.chkComingDue.Size = New System.Drawing.Size(151, 17)
        Me.chkComingDue.TabIndex = 4
        Me.chkComingDue.Text = "Coming Due for Calibration"
        Me.chkComingDue.UseVisualStyleBackColor = True
        '
        'numDays
        '
        Me.numDays.Location = New System.Drawing.Point(180, 114)
        Me.numDays.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.numDays.Name = "numDays"
        Me.numDays.Size = New System.Drawing.Size(60, 20)
        Me.numDays.TabIndex = 5
        '
        'lblDays
        '
        Me.lblDays.AutoSize = True
        Me.lblDays.Location = New System.Drawing.Point(246, 117)
        Me.lblDays.Name = "lblDays"
        Me.lblDays.Size = New System.Drawing.Size(29, 13)
        Me.lblDays.TabIndex = 6
        Me.lblDays.Text = "days"
        '
        'lnkComingDueColor
        '
        Me.lnkComingDueColor.AutoSize = True
        Me.lnkComingDueColor.Location = New System.Drawing.Point(300, 117)
        Me.lnkComingDueColor.Name = "lnkComingDueColor"
        Me.lnkComingDueColor.Size = New System.Drawing.Size(69, 13)
        Me.lnkComingDueColor.TabIndex = 7
        Me.lnkComingDueColor.TabStop = True
        Me.lnkComingDueColor.Text = "Specify Color"
        '
        'DialogBoxHeadingControl1
        '
        Me.DialogBoxHeadingControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.DialogBoxHeadingControl1.HeadingText = "Preferences"
        Me.DialogBoxHeadingControl1.Location = New System.Drawing.Point(0, 0)
        Me.DialogBoxHeadingControl1.Name = "DialogBoxHeadingControl1"
        Me.DialogBoxHeadingControl1.Size = New System.Drawing.Size(404, 54)
        Me.DialogBoxHeadingControl1.SubHeadingText = "Choose how the gage list shows tools that are due for calibration."
        Me.DialogBoxHeadingControl1.TabIndex = 0
        '
        'frmPreferences
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(404, 190)
        Me.Controls.Add(Me.lnkComingDueColor)
        Me.Controls.Add(Me.lblDays)
        Me.Controls.Add(Me.numDays)
        Me.Controls.Add(Me.chkComingDue)
        Me.Controls.Add(Me.lnkOverdueColor)
        Me.Controls.Add(Me.chkOverdue)
        Me.Controls.Add(Me.lblHighlight)
        Me.Controls.Add(Me.DialogBoxHeadingControl1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPreferences"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " "
        Me.Panel1.ResumeLayout(False)
        CType(Me.numDays, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblHighlight As System.Windows.Forms.Label
    Friend WithEvents chkOverdue As System.Windows.Forms.CheckBox
    Friend WithEvents chkComingDue As System.Windows.Forms.CheckBox
    Friend WithEvents lnkOverdueColor As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkComingDueColor As System.Windows.Forms.LinkLabel
    Friend WithEvents numDays As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDays As System.Windows.Forms.Label
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents DialogBoxHeadingControl1 As CalibrationRecall4.DialogBoxHeadingControl
End Class
