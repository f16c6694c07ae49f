<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpgrade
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUpgrade))
        Me.btnBrowseNewDatabase = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNewDatabase = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtOriginalDatabase = New System.Windows.Forms.TextBox()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.btnBrowseOldDatabase = New System.Windows.Forms.Button()
        Me.lblSelectDB1 = New System.Windows.Forms.Label()
        Me.lblSelectDB2 = New System.Windows.Forms.Label()
        Me.DialogBoxHeadingControl1 = New CalibrationRecall4.DialogBoxHeadingControl()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnBrowseNewDatabase
        '
        Me.btnBrowseNewDatabase.BackColor = System.Drawing.Color.Transparent
        Me.btnBrowseNewDatabase.FlatAppearance.BorderSize = 0
        Me.btnBrowseNewDatabase.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnBrowseNewDatabase.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnBrowseNewDatabase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBrowseNewDatabase.Image = My.Resources.Resources.DatabaseOpen
        Me.btnBrowseNewDatabase.Location = New System.Drawing.Point(429, 130)
        Me.btnBrowseNewDatabase.Margin = New System.Windows.Forms.Padding(0)
        Me.btnBrowseNewDatabase.Name = "btnBrowseNewDatabase"
        Me.btnBrowseNewDatabase.Size = New System.Drawing.Size(28, 28)
        Me.btnBrowseNewDatabase.TabIndex = 2
        Me.btnBrowseNewDatabase.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(12, 117)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 13)
        Me.Label2.TabIndex = 67
        Me.Label2.Tag = "t000015"
        Me.Label2.Text = "New Database"
        '
        'txtNewDatabase
        '
        Me.txtNewDatabase.Location = New System.Drawing.Point(9, 134)
        Me.txtNewDatabase.Name = "txtNewDatabase"
        Me.txtNewDatabase.ReadOnly = True
        Me.txtNewDatabase.Size = New System.Drawing.Size(413, 20)
        Me.txtNewDatabase.TabIndex = 68
        Me.txtNewDatabase.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.ProgressBar1)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 186)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(469, 37)
        Me.Panel1.TabIndex = 63
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(374, 6)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(92, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Tag = "t000002"
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 6)
        Me.ProgressBar1.Maximum = 0
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(249, 23)
        Me.ProgressBar1.Step = 0
        Me.ProgressBar1.TabIndex = 70
        Me.ProgressBar1.Visible = False
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(277, 6)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(92, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Tag = "t000390"
        Me.btnOK.Text = "Continue"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(12, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 13)
        Me.Label1.TabIndex = 64
        Me.Label1.Tag = "t000387"
        Me.Label1.Text = "Original Database:"
        '
        'txtOriginalDatabase
        '
        Me.txtOriginalDatabase.Location = New System.Drawing.Point(9, 80)
        Me.txtOriginalDatabase.Name = "txtOriginalDatabase"
        Me.txtOriginalDatabase.ReadOnly = True
        Me.txtOriginalDatabase.Size = New System.Drawing.Size(413, 20)
        Me.txtOriginalDatabase.TabIndex = 65
        Me.txtOriginalDatabase.TabStop = False
        '
        'lblMessage
        '
        Me.lblMessage.BackColor = System.Drawing.Color.Transparent
        Me.lblMessage.CausesValidation = False
        Me.lblMessage.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblMessage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblMessage.Location = New System.Drawing.Point(0, 170)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Padding = New System.Windows.Forms.Padding(12, 0, 0, 0)
        Me.lblMessage.Size = New System.Drawing.Size(469, 16)
        Me.lblMessage.TabIndex = 71
        Me.lblMessage.Text = "Configuring New Database... Please Wait...."
        Me.lblMessage.Visible = False
        '
        'btnBrowseOldDatabase
        '
        Me.btnBrowseOldDatabase.BackColor = System.Drawing.Color.Transparent
        Me.btnBrowseOldDatabase.FlatAppearance.BorderSize = 0
        Me.btnBrowseOldDatabase.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnBrowseOldDatabase.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnBrowseOldDatabase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBrowseOldDatabase.Image = My.Resources.Resources.DatabaseOpen
        Me.btnBrowseOldDatabase.Location = New System.Drawing.Point(429, 76)
        Me.btnBrowseOldDatabase.Name = "btnBrowseOldDatabase"
        Me.btnBrowseOldDatabase.Size = New System.Drawing.Size(28, 28)
        Me.btnBrowseOldDatabase.TabIndex = 1
        Me.btnBrowseOldDatabase.UseVisualStyleBackColor = False
        '
        'lblSelectDB1
        '
        Me.lblSelectDB1.AutoSize = True
        Me.lblSelectDB1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblSelectDB1.Location = New System.Drawing.Point(12, 84)
        Me.lblSelectDB1.Name = "lblSelectDB1"
        Me.lblSelectDB1.Size = New System.Drawing.Size(135, 13)
        Me.lblSelectDB1.TabIndex = 74
        Me.lblSelectDB1.Tag = "t000389"
        Me.lblSelectDB1.Text = "Please select database --->"
        '
        'lblSelectDB2
        '
        Me.lblSelectDB2.AutoSize = True
        Me.lblSelectDB2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblSelectDB2.Location = New System.Drawing.Point(12, 137)
        Me.lblSelectDB2.Name = "lblSelectDB2"
        Me.lblSelectDB2.Size = New System.Drawing.Size(135, 13)
        Me.lblSelectDB2.TabIndex = 75
        Me.lblSelectDB2.Tag = "t000389"
        Me.lblSelectDB2.Text = "Please select database --->"
        '
        'DialogBoxHeadingControl1
        '
        Me.DialogBoxHeadingControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.DialogBoxHeadingControl1.HeadingText = "Upgrade Database"
        Me.DialogBoxHeadingControl1.Location = New System.Drawing.Point(0, 0)
        Me.DialogBoxHeadingControl1.Name = "DialogBoxHeadingControl1"
        Me.DialogBoxHeadingControl1.Size = New System.Drawing.Size(469, 54)
        Me.DialogBoxHeadingControl1.SubHeadingText = "Update a Calibration Recall 3 database to the new format required by Calibration " & _
    "Recall 4"
        Me.DialogBoxHeadingControl1.TabIndex = 73
        Me.DialogBoxHeadingControl1.Tag = "t000017|t000386"
        '
        'frmUpgrade
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(469, 223)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblSelectDB2)
        Me.Controls.Add(Me.lblSelectDB1)
        Me.Controls.Add(Me.DialogBoxHeadingControl1)
        Me.Controls.Add(Me.btnBrowseOldDatabase)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.btnBrowseNewDatabase)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNewDatabase)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtOriginalDatabase)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmUpgrade"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " "
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnBrowseNewDatabase As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNewDatabase As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtOriginalDatabase As System.Windows.Forms.TextBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents btnBrowseOldDatabase As System.Windows.Forms.Button
    Friend WithEvents DialogBoxHeadingControl1 As CalibrationRecall4.DialogBoxHeadingControl
    Friend WithEvents lblSelectDB1 As System.Windows.Forms.Label
    Friend WithEvents lblSelectDB2 As System.Windows.Forms.Label
End Class
