<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmResetTrialMode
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblProductKey = New System.Windows.Forms.Label()
        Me.txtProductKey = New System.Windows.Forms.TextBox()
        Me.lblResetCode = New System.Windows.Forms.Label()
        Me.txtResetCode = New System.Windows.Forms.TextBox()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.lblSalesRep = New System.Windows.Forms.Label()
        Me.txtSalesRep = New System.Windows.Forms.TextBox()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblProductKey
        '
        Me.lblProductKey.Location = New System.Drawing.Point(15, 23)
        Me.lblProductKey.Name = "lblProductKey"
        Me.lblProductKey.Size = New System.Drawing.Size(130, 20)
        Me.lblProductKey.Text = "Product key:"
        '
        'txtProductKey
        '
        Me.txtProductKey.Location = New System.Drawing.Point(150, 20)
        Me.txtProductKey.Name = "txtProductKey"
        Me.txtProductKey.Size = New System.Drawing.Size(230, 20)
        Me.txtProductKey.TabIndex = 0
        '
        'lblResetCode
        '
        Me.lblResetCode.Location = New System.Drawing.Point(15, 55)
        Me.lblResetCode.Name = "lblResetCode"
        Me.lblResetCode.Size = New System.Drawing.Size(130, 20)
        Me.lblResetCode.Text = "Reset code:"
        '
        'txtResetCode
        '
        Me.txtResetCode.Location = New System.Drawing.Point(150, 52)
        Me.txtResetCode.Name = "txtResetCode"
        Me.txtResetCode.Size = New System.Drawing.Size(230, 20)
        Me.txtResetCode.TabIndex = 1
        '
        'lblEmail
        '
        Me.lblEmail.Location = New System.Drawing.Point(15, 87)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(130, 20)
        Me.lblEmail.Text = "E-mail:"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(150, 84)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(230, 20)
        Me.txtEmail.TabIndex = 2
        '
        'lblSalesRep
        '
        Me.lblSalesRep.Location = New System.Drawing.Point(15, 119)
        Me.lblSalesRep.Name = "lblSalesRep"
        Me.lblSalesRep.Size = New System.Drawing.Size(130, 20)
        Me.lblSalesRep.Text = "Sales representative:"
        '
        'txtSalesRep
        '
        Me.txtSalesRep.Location = New System.Drawing.Point(150, 116)
        Me.txtSalesRep.Name = "txtSalesRep"
        Me.txtSalesRep.Size = New System.Drawing.Size(230, 20)
        Me.txtSalesRep.TabIndex = 3
        Me.txtProductKey.ReadOnly = True
        '
        'lblMessage
        '
        Me.lblMessage.Location = New System.Drawing.Point(15, 150)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(365, 35)
        '
        'btnReset
        '
        Me.btnReset.Location = New System.Drawing.Point(215, 192)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(80, 25)
        Me.btnReset.TabIndex = 4
        Me.btnReset.Text = "Reset"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(300, 192)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 25)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Tag = "t000002"
        Me.btnCancel.Text = "Cancel"
        '
        'frmResetTrialMode
        '
        Me.AcceptButton = Me.btnReset
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(400, 232)
        Me.Controls.Add(Me.lblProductKey)
        Me.Controls.Add(Me.txtProductKey)
        Me.Controls.Add(Me.lblResetCode)
        Me.Controls.Add(Me.txtResetCode)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lblSalesRep)
        Me.Controls.Add(Me.txtSalesRep)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmResetTrialMode"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Reset Demo Period"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblProductKey As System.Windows.Forms.Label
    Friend WithEvents txtProductKey As System.Windows.Forms.TextBox
    Friend WithEvents lblResetCode As System.Windows.Forms.Label
    Friend WithEvents txtResetCode As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblSalesRep As System.Windows.Forms.Label
    Friend WithEvents txtSalesRep As System.Windows.Forms.TextBox
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
