<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin2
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
    Me.lblLoginMessage = New System.Windows.Forms.Label
    Me.btnCancel = New System.Windows.Forms.Button
    Me.btnLogin = New System.Windows.Forms.Button
    Me.txtPassword = New System.Windows.Forms.TextBox
    Me.txtUsername = New System.Windows.Forms.TextBox
    Me.lblPassword = New System.Windows.Forms.Label
    Me.lblUsername = New System.Windows.Forms.Label
    Me.PictureBox1 = New System.Windows.Forms.PictureBox
    Me.DialogBoxHeadingControl1 = New CalibrationRecall4.DialogBoxHeadingControl
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'lblLoginMessage
    '
    Me.lblLoginMessage.ForeColor = System.Drawing.Color.Red
    Me.lblLoginMessage.Location = New System.Drawing.Point(142, 72)
    Me.lblLoginMessage.Name = "lblLoginMessage"
    Me.lblLoginMessage.Size = New System.Drawing.Size(344, 32)
    Me.lblLoginMessage.TabIndex = 64
    Me.lblLoginMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'btnCancel
    '
    Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnCancel.Location = New System.Drawing.Point(403, 182)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(83, 23)
    Me.btnCancel.TabIndex = 61
    Me.btnCancel.Tag = "t000002"
    Me.btnCancel.Text = "Cancel"
    Me.btnCancel.UseVisualStyleBackColor = True
    '
    'btnLogin
    '
    Me.btnLogin.Location = New System.Drawing.Point(314, 182)
    Me.btnLogin.Name = "btnLogin"
    Me.btnLogin.Size = New System.Drawing.Size(83, 23)
    Me.btnLogin.TabIndex = 60
    Me.btnLogin.Tag = "t000271"
    Me.btnLogin.Text = "Login"
    Me.btnLogin.UseVisualStyleBackColor = True
    '
    'txtPassword
    '
    Me.txtPassword.Location = New System.Drawing.Point(342, 134)
    Me.txtPassword.MaxLength = 255
    Me.txtPassword.Name = "txtPassword"
    Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
    Me.txtPassword.Size = New System.Drawing.Size(144, 20)
    Me.txtPassword.TabIndex = 59
    Me.txtPassword.UseSystemPasswordChar = True
    '
    'txtUsername
    '
    Me.txtUsername.Location = New System.Drawing.Point(342, 106)
    Me.txtUsername.MaxLength = 40
    Me.txtUsername.Name = "txtUsername"
    Me.txtUsername.Size = New System.Drawing.Size(144, 20)
    Me.txtUsername.TabIndex = 58
    '
    'lblPassword
    '
    Me.lblPassword.BackColor = System.Drawing.Color.Transparent
    Me.lblPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
    Me.lblPassword.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
    Me.lblPassword.Location = New System.Drawing.Point(147, 134)
    Me.lblPassword.Name = "lblPassword"
    Me.lblPassword.Size = New System.Drawing.Size(189, 20)
    Me.lblPassword.TabIndex = 57
    Me.lblPassword.Tag = "t000228"
    Me.lblPassword.Text = "Password:"
    Me.lblPassword.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'lblUsername
    '
    Me.lblUsername.BackColor = System.Drawing.Color.Transparent
    Me.lblUsername.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
    Me.lblUsername.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
    Me.lblUsername.Location = New System.Drawing.Point(144, 106)
    Me.lblUsername.Name = "lblUsername"
    Me.lblUsername.Size = New System.Drawing.Size(192, 20)
    Me.lblUsername.TabIndex = 56
    Me.lblUsername.Tag = "t001037"
    Me.lblUsername.Text = "Username:"
    Me.lblUsername.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'PictureBox1
    '
    Me.PictureBox1.Image = Global.CalibrationRecall4.My.Resources.Resources.Login1
    Me.PictureBox1.Location = New System.Drawing.Point(-50, 87)
    Me.PictureBox1.Name = "PictureBox1"
    Me.PictureBox1.Size = New System.Drawing.Size(186, 124)
    Me.PictureBox1.TabIndex = 63
    Me.PictureBox1.TabStop = False
    '
    'DialogBoxHeadingControl1
    '
    Me.DialogBoxHeadingControl1.Dock = System.Windows.Forms.DockStyle.Top
    Me.DialogBoxHeadingControl1.HeadingText = "Calibration Recall 4 Login"
    Me.DialogBoxHeadingControl1.Location = New System.Drawing.Point(0, 0)
    Me.DialogBoxHeadingControl1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.DialogBoxHeadingControl1.Name = "DialogBoxHeadingControl1"
    Me.DialogBoxHeadingControl1.Size = New System.Drawing.Size(497, 54)
    Me.DialogBoxHeadingControl1.SubHeadingText = "Please enter your Username and Password."
    Me.DialogBoxHeadingControl1.TabIndex = 62
    Me.DialogBoxHeadingControl1.Tag = "t000267|t000268"
    '
    'frmLogin2
    '
    Me.AcceptButton = Me.btnLogin
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.White
    Me.CancelButton = Me.btnCancel
    Me.ClientSize = New System.Drawing.Size(497, 214)
    Me.Controls.Add(Me.lblLoginMessage)
    Me.Controls.Add(Me.btnCancel)
    Me.Controls.Add(Me.btnLogin)
    Me.Controls.Add(Me.txtPassword)
    Me.Controls.Add(Me.txtUsername)
    Me.Controls.Add(Me.lblPassword)
    Me.Controls.Add(Me.lblUsername)
    Me.Controls.Add(Me.DialogBoxHeadingControl1)
    Me.Controls.Add(Me.PictureBox1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmLogin2"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents lblLoginMessage As System.Windows.Forms.Label
  Friend WithEvents btnCancel As System.Windows.Forms.Button
  Friend WithEvents btnLogin As System.Windows.Forms.Button
  Friend WithEvents txtPassword As System.Windows.Forms.TextBox
  Friend WithEvents txtUsername As System.Windows.Forms.TextBox
  Friend WithEvents lblPassword As System.Windows.Forms.Label
  Friend WithEvents lblUsername As System.Windows.Forms.Label
  Friend WithEvents DialogBoxHeadingControl1 As CalibrationRecall4.DialogBoxHeadingControl
  Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
