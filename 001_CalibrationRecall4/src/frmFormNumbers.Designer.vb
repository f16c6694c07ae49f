Partial Class frmFormNumbers
    Inherits AddDialog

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
        Me.DialogBoxHeadingControl1 = New CalibrationRecall4.DialogBoxHeadingControl()
        Me.lblCalForRpt = New System.Windows.Forms.Label()
        Me.txtCalForRpt = New System.Windows.Forms.TextBox()
        Me.txtInsStatusRpt = New System.Windows.Forms.TextBox()
        Me.lblInsStatusRpt = New System.Windows.Forms.Label()
        Me.txtInsHistRpt = New System.Windows.Forms.TextBox()
        Me.lblInsHistRpt = New System.Windows.Forms.Label()
        Me.txtGenInsInfo = New System.Windows.Forms.TextBox()
        Me.lblGenInsInfo = New System.Windows.Forms.Label()
        Me.txtCalOverRpt = New System.Windows.Forms.TextBox()
        Me.lblCalOverRpt = New System.Windows.Forms.Label()
        Me.txtInsRecStatRpt = New System.Windows.Forms.TextBox()
        Me.lblInsRecStatRpt = New System.Windows.Forms.Label()
        Me.txtRINStatusRpt = New System.Windows.Forms.TextBox()
        Me.lblRINStatusRpt = New System.Windows.Forms.Label()
        Me.txtRINRpt = New System.Windows.Forms.TextBox()
        Me.lblRINRpt = New System.Windows.Forms.Label()
        Me.txtCalCertRpt = New System.Windows.Forms.TextBox()
        Me.lblCalCertRpt = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnRestore = New System.Windows.Forms.Button()
        Me.txtInsRecall = New System.Windows.Forms.TextBox()
        Me.lblInsRecall = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'DialogBoxHeadingControl1
        '
        Me.DialogBoxHeadingControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.DialogBoxHeadingControl1.HeadingText = "Setup Form Numbers"
        Me.DialogBoxHeadingControl1.Location = New System.Drawing.Point(0, 0)
        Me.DialogBoxHeadingControl1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.DialogBoxHeadingControl1.Name = "DialogBoxHeadingControl1"
        Me.DialogBoxHeadingControl1.Size = New System.Drawing.Size(420, 60)
        Me.DialogBoxHeadingControl1.SubHeadingText = "Edit the Form Numbers for all the reports within Calibration Recall to ensure doc" & _
    "ument control."
        Me.DialogBoxHeadingControl1.TabIndex = 0
        Me.DialogBoxHeadingControl1.Tag = "t000054|t000235"
        '
        'lblCalForRpt
        '
        Me.lblCalForRpt.AutoSize = True
        Me.lblCalForRpt.Location = New System.Drawing.Point(12, 76)
        Me.lblCalForRpt.Name = "lblCalForRpt"
        Me.lblCalForRpt.Size = New System.Drawing.Size(135, 13)
        Me.lblCalForRpt.TabIndex = 1
        Me.lblCalForRpt.Tag = "t000236"
        Me.lblCalForRpt.Text = "Calibration Forecast Report"
        '
        'txtCalForRpt
        '
        Me.txtCalForRpt.Location = New System.Drawing.Point(180, 73)
        Me.txtCalForRpt.MaxLength = 50
        Me.txtCalForRpt.Name = "txtCalForRpt"
        Me.txtCalForRpt.Size = New System.Drawing.Size(228, 20)
        Me.txtCalForRpt.TabIndex = 2
        '
        'txtInsStatusRpt
        '
        Me.txtInsStatusRpt.Location = New System.Drawing.Point(180, 99)
        Me.txtInsStatusRpt.MaxLength = 50
        Me.txtInsStatusRpt.Name = "txtInsStatusRpt"
        Me.txtInsStatusRpt.Size = New System.Drawing.Size(228, 20)
        Me.txtInsStatusRpt.TabIndex = 4
        '
        'lblInsStatusRpt
        '
        Me.lblInsStatusRpt.AutoSize = True
        Me.lblInsStatusRpt.Location = New System.Drawing.Point(12, 102)
        Me.lblInsStatusRpt.Name = "lblInsStatusRpt"
        Me.lblInsStatusRpt.Size = New System.Drawing.Size(124, 13)
        Me.lblInsStatusRpt.TabIndex = 3
        Me.lblInsStatusRpt.Tag = "t000237"
        Me.lblInsStatusRpt.Text = "Instrument Status Report"
        '
        'txtInsHistRpt
        '
        Me.txtInsHistRpt.Location = New System.Drawing.Point(180, 125)
        Me.txtInsHistRpt.MaxLength = 50
        Me.txtInsHistRpt.Name = "txtInsHistRpt"
        Me.txtInsHistRpt.Size = New System.Drawing.Size(228, 20)
        Me.txtInsHistRpt.TabIndex = 6
        '
        'lblInsHistRpt
        '
        Me.lblInsHistRpt.AutoSize = True
        Me.lblInsHistRpt.Location = New System.Drawing.Point(12, 128)
        Me.lblInsHistRpt.Name = "lblInsHistRpt"
        Me.lblInsHistRpt.Size = New System.Drawing.Size(126, 13)
        Me.lblInsHistRpt.TabIndex = 5
        Me.lblInsHistRpt.Tag = "t000238"
        Me.lblInsHistRpt.Text = "Instrument History Report"
        '
        'txtGenInsInfo
        '
        Me.txtGenInsInfo.Location = New System.Drawing.Point(180, 177)
        Me.txtGenInsInfo.MaxLength = 50
        Me.txtGenInsInfo.Name = "txtGenInsInfo"
        Me.txtGenInsInfo.Size = New System.Drawing.Size(228, 20)
        Me.txtGenInsInfo.TabIndex = 8
        '
        'lblGenInsInfo
        '
        Me.lblGenInsInfo.AutoSize = True
        Me.lblGenInsInfo.Location = New System.Drawing.Point(12, 180)
        Me.lblGenInsInfo.Name = "lblGenInsInfo"
        Me.lblGenInsInfo.Size = New System.Drawing.Size(151, 13)
        Me.lblGenInsInfo.TabIndex = 7
        Me.lblGenInsInfo.Tag = "t000240"
        Me.lblGenInsInfo.Text = "General Instrument Information"
        '
        'txtCalOverRpt
        '
        Me.txtCalOverRpt.Location = New System.Drawing.Point(180, 203)
        Me.txtCalOverRpt.MaxLength = 50
        Me.txtCalOverRpt.Name = "txtCalOverRpt"
        Me.txtCalOverRpt.Size = New System.Drawing.Size(228, 20)
        Me.txtCalOverRpt.TabIndex = 10
        '
        'lblCalOverRpt
        '
        Me.lblCalOverRpt.AutoSize = True
        Me.lblCalOverRpt.Location = New System.Drawing.Point(12, 206)
        Me.lblCalOverRpt.Name = "lblCalOverRpt"
        Me.lblCalOverRpt.Size = New System.Drawing.Size(135, 13)
        Me.lblCalOverRpt.TabIndex = 9
        Me.lblCalOverRpt.Tag = "t000241"
        Me.lblCalOverRpt.Text = "Calibration Overdue Report"
        '
        'txtInsRecStatRpt
        '
        Me.txtInsRecStatRpt.Location = New System.Drawing.Point(180, 229)
        Me.txtInsRecStatRpt.MaxLength = 50
        Me.txtInsRecStatRpt.Name = "txtInsRecStatRpt"
        Me.txtInsRecStatRpt.Size = New System.Drawing.Size(228, 20)
        Me.txtInsRecStatRpt.TabIndex = 12
        '
        'lblInsRecStatRpt
        '
        Me.lblInsRecStatRpt.AutoSize = True
        Me.lblInsRecStatRpt.Location = New System.Drawing.Point(12, 232)
        Me.lblInsRecStatRpt.Name = "lblInsRecStatRpt"
        Me.lblInsRecStatRpt.Size = New System.Drawing.Size(157, 13)
        Me.lblInsRecStatRpt.TabIndex = 11
        Me.lblInsRecStatRpt.Tag = "t000242"
        Me.lblInsRecStatRpt.Text = "Instrument Recall Status Report"
        '
        'txtRINStatusRpt
        '
        Me.txtRINStatusRpt.Location = New System.Drawing.Point(180, 255)
        Me.txtRINStatusRpt.MaxLength = 50
        Me.txtRINStatusRpt.Name = "txtRINStatusRpt"
        Me.txtRINStatusRpt.Size = New System.Drawing.Size(228, 20)
        Me.txtRINStatusRpt.TabIndex = 14
        '
        'lblRINStatusRpt
        '
        Me.lblRINStatusRpt.AutoSize = True
        Me.lblRINStatusRpt.Location = New System.Drawing.Point(12, 258)
        Me.lblRINStatusRpt.Name = "lblRINStatusRpt"
        Me.lblRINStatusRpt.Size = New System.Drawing.Size(113, 13)
        Me.lblRINStatusRpt.TabIndex = 13
        Me.lblRINStatusRpt.Tag = "t000243"
        Me.lblRINStatusRpt.Text = "Risk Instrument Status"
        '
        'txtRINRpt
        '
        Me.txtRINRpt.Location = New System.Drawing.Point(180, 281)
        Me.txtRINRpt.MaxLength = 50
        Me.txtRINRpt.Name = "txtRINRpt"
        Me.txtRINRpt.Size = New System.Drawing.Size(228, 20)
        Me.txtRINRpt.TabIndex = 16
        '
        'lblRINRpt
        '
        Me.lblRINRpt.AutoSize = True
        Me.lblRINRpt.Location = New System.Drawing.Point(12, 284)
        Me.lblRINRpt.Name = "lblRINRpt"
        Me.lblRINRpt.Size = New System.Drawing.Size(136, 13)
        Me.lblRINRpt.TabIndex = 15
        Me.lblRINRpt.Tag = "t000244"
        Me.lblRINRpt.Text = "Risk Instrument Notification"
        '
        'txtCalCertRpt
        '
        Me.txtCalCertRpt.Location = New System.Drawing.Point(180, 307)
        Me.txtCalCertRpt.MaxLength = 50
        Me.txtCalCertRpt.Name = "txtCalCertRpt"
        Me.txtCalCertRpt.Size = New System.Drawing.Size(228, 20)
        Me.txtCalCertRpt.TabIndex = 18
        '
        'lblCalCertRpt
        '
        Me.lblCalCertRpt.AutoSize = True
        Me.lblCalCertRpt.Location = New System.Drawing.Point(12, 310)
        Me.lblCalCertRpt.Name = "lblCalCertRpt"
        Me.lblCalCertRpt.Size = New System.Drawing.Size(106, 13)
        Me.lblCalCertRpt.TabIndex = 17
        Me.lblCalCertRpt.Tag = "t000245"
        Me.lblCalCertRpt.Text = "Calibration Certificate"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(252, 339)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 19
        Me.btnOK.Tag = "t000108"
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(333, 339)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 20
        Me.btnCancel.Tag = "t000002"
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnRestore
        '
        Me.btnRestore.Location = New System.Drawing.Point(15, 339)
        Me.btnRestore.Name = "btnRestore"
        Me.btnRestore.Size = New System.Drawing.Size(110, 23)
        Me.btnRestore.TabIndex = 21
        Me.btnRestore.Tag = "t000246"
        Me.btnRestore.Text = "Restore Defaults"
        Me.btnRestore.UseVisualStyleBackColor = True
        '
        'txtInsRecall
        '
        Me.txtInsRecall.Location = New System.Drawing.Point(180, 151)
        Me.txtInsRecall.MaxLength = 50
        Me.txtInsRecall.Name = "txtInsRecall"
        Me.txtInsRecall.Size = New System.Drawing.Size(228, 20)
        Me.txtInsRecall.TabIndex = 23
        '
        'lblInsRecall
        '
        Me.lblInsRecall.AutoSize = True
        Me.lblInsRecall.Location = New System.Drawing.Point(12, 154)
        Me.lblInsRecall.Name = "lblInsRecall"
        Me.lblInsRecall.Size = New System.Drawing.Size(89, 13)
        Me.lblInsRecall.TabIndex = 22
        Me.lblInsRecall.Tag = "t000239"
        Me.lblInsRecall.Text = "Instrument Recall"
        '
        'frmFormNumbers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 374)
        Me.Controls.Add(Me.txtInsRecall)
        Me.Controls.Add(Me.lblInsRecall)
        Me.Controls.Add(Me.btnRestore)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtCalCertRpt)
        Me.Controls.Add(Me.lblCalCertRpt)
        Me.Controls.Add(Me.txtRINRpt)
        Me.Controls.Add(Me.lblRINRpt)
        Me.Controls.Add(Me.txtRINStatusRpt)
        Me.Controls.Add(Me.lblRINStatusRpt)
        Me.Controls.Add(Me.txtInsRecStatRpt)
        Me.Controls.Add(Me.lblInsRecStatRpt)
        Me.Controls.Add(Me.txtCalOverRpt)
        Me.Controls.Add(Me.lblCalOverRpt)
        Me.Controls.Add(Me.txtGenInsInfo)
        Me.Controls.Add(Me.lblGenInsInfo)
        Me.Controls.Add(Me.txtInsHistRpt)
        Me.Controls.Add(Me.lblInsHistRpt)
        Me.Controls.Add(Me.txtInsStatusRpt)
        Me.Controls.Add(Me.lblInsStatusRpt)
        Me.Controls.Add(Me.txtCalForRpt)
        Me.Controls.Add(Me.lblCalForRpt)
        Me.Controls.Add(Me.DialogBoxHeadingControl1)
        Me.Name = "frmFormNumbers"
        Me.Tag = "t000233"
        Me.Text = "Form Numbers"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DialogBoxHeadingControl1 As CalibrationRecall4.DialogBoxHeadingControl
    Friend WithEvents lblCalForRpt As System.Windows.Forms.Label
    Friend WithEvents txtCalForRpt As System.Windows.Forms.TextBox
    Friend WithEvents txtInsStatusRpt As System.Windows.Forms.TextBox
    Friend WithEvents lblInsStatusRpt As System.Windows.Forms.Label
    Friend WithEvents txtInsHistRpt As System.Windows.Forms.TextBox
    Friend WithEvents lblInsHistRpt As System.Windows.Forms.Label
    Friend WithEvents txtGenInsInfo As System.Windows.Forms.TextBox
    Friend WithEvents lblGenInsInfo As System.Windows.Forms.Label
    Friend WithEvents txtCalOverRpt As System.Windows.Forms.TextBox
    Friend WithEvents lblCalOverRpt As System.Windows.Forms.Label
    Friend WithEvents txtInsRecStatRpt As System.Windows.Forms.TextBox
    Friend WithEvents lblInsRecStatRpt As System.Windows.Forms.Label
    Friend WithEvents txtRINStatusRpt As System.Windows.Forms.TextBox
    Friend WithEvents lblRINStatusRpt As System.Windows.Forms.Label
    Friend WithEvents txtRINRpt As System.Windows.Forms.TextBox
    Friend WithEvents lblRINRpt As System.Windows.Forms.Label
    Friend WithEvents txtCalCertRpt As System.Windows.Forms.TextBox
    Friend WithEvents lblCalCertRpt As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnRestore As System.Windows.Forms.Button
    Friend WithEvents txtInsRecall As System.Windows.Forms.TextBox
    Friend WithEvents lblInsRecall As System.Windows.Forms.Label
End Class
