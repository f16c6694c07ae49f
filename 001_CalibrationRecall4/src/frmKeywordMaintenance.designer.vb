<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKeywordMaintenance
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.ListBoxKeywords = New System.Windows.Forms.ListBox
        Me.txtNewKeyword = New System.Windows.Forms.TextBox
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.lblKeyword = New System.Windows.Forms.Label
        Me.btnModify = New System.Windows.Forms.Button
        Me.DialogBoxHeadingControl1 = New CalibrationRecall4.DialogBoxHeadingControl
        Me.txtModifyDelete = New System.Windows.Forms.TextBox
        Me.lblNewKeyword = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 291)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(470, 37)
        Me.Panel1.TabIndex = 52
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(385, 6)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 23)
        Me.btnCancel.TabIndex = 63
        Me.btnCancel.Tag = "t000169"
        Me.btnCancel.Text = "Close"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(298, 6)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(79, 23)
        Me.btnOK.TabIndex = 62
        Me.btnOK.Tag = "t000108"
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        Me.btnOK.Visible = False
        '
        'ListBoxKeywords
        '
        Me.ListBoxKeywords.FormattingEnabled = True
        Me.ListBoxKeywords.Location = New System.Drawing.Point(13, 61)
        Me.ListBoxKeywords.Name = "ListBoxKeywords"
        Me.ListBoxKeywords.Size = New System.Drawing.Size(166, 225)
        Me.ListBoxKeywords.TabIndex = 54
        '
        'txtNewKeyword
        '
        Me.txtNewKeyword.Location = New System.Drawing.Point(202, 77)
        Me.txtNewKeyword.MaxLength = 255
        Me.txtNewKeyword.Name = "txtNewKeyword"
        Me.txtNewKeyword.Size = New System.Drawing.Size(167, 20)
        Me.txtNewKeyword.TabIndex = 0
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(375, 74)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(83, 23)
        Me.btnAdd.TabIndex = 56
        Me.btnAdd.Tag = "t000199"
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.Transparent
        Me.btnDelete.Enabled = False
        Me.btnDelete.Location = New System.Drawing.Point(375, 183)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(84, 23)
        Me.btnDelete.TabIndex = 58
        Me.btnDelete.Tag = "t000118"
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'lblKeyword
        '
        Me.lblKeyword.AutoSize = True
        Me.lblKeyword.Location = New System.Drawing.Point(199, 138)
        Me.lblKeyword.Name = "lblKeyword"
        Me.lblKeyword.Size = New System.Drawing.Size(51, 13)
        Me.lblKeyword.TabIndex = 59
        Me.lblKeyword.Tag = "t000260"
        Me.lblKeyword.Text = "Keyword:"
        '
        'btnModify
        '
        Me.btnModify.Enabled = False
        Me.btnModify.Location = New System.Drawing.Point(374, 154)
        Me.btnModify.Name = "btnModify"
        Me.btnModify.Size = New System.Drawing.Size(84, 23)
        Me.btnModify.TabIndex = 60
        Me.btnModify.Tag = "t000197"
        Me.btnModify.Text = "Modify"
        Me.btnModify.UseVisualStyleBackColor = True
        '
        'DialogBoxHeadingControl1
        '
        Me.DialogBoxHeadingControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.DialogBoxHeadingControl1.HeadingText = "Edit DropDown List Options"
        Me.DialogBoxHeadingControl1.Location = New System.Drawing.Point(0, 0)
        Me.DialogBoxHeadingControl1.Name = "DialogBoxHeadingControl1"
        Me.DialogBoxHeadingControl1.Size = New System.Drawing.Size(470, 54)
        Me.DialogBoxHeadingControl1.SubHeadingText = "Add or remove items that appear in the drop-down list"
        Me.DialogBoxHeadingControl1.TabIndex = 53
        Me.DialogBoxHeadingControl1.Tag = "t000258|t000259"
        '
        'txtModifyDelete
        '
        Me.txtModifyDelete.Enabled = False
        Me.txtModifyDelete.Location = New System.Drawing.Point(202, 156)
        Me.txtModifyDelete.MaxLength = 255
        Me.txtModifyDelete.Name = "txtModifyDelete"
        Me.txtModifyDelete.Size = New System.Drawing.Size(166, 20)
        Me.txtModifyDelete.TabIndex = 61
        '
        'lblNewKeyword
        '
        Me.lblNewKeyword.AutoSize = True
        Me.lblNewKeyword.Location = New System.Drawing.Point(199, 61)
        Me.lblNewKeyword.Name = "lblNewKeyword"
        Me.lblNewKeyword.Size = New System.Drawing.Size(76, 13)
        Me.lblNewKeyword.TabIndex = 62
        Me.lblNewKeyword.Tag = "t000261"
        Me.lblNewKeyword.Text = "New Keyword:"
        '
        'frmKeywordMaintenance
        '
        Me.AcceptButton = Me.btnAdd
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(470, 328)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblNewKeyword)
        Me.Controls.Add(Me.txtModifyDelete)
        Me.Controls.Add(Me.btnModify)
        Me.Controls.Add(Me.lblKeyword)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.txtNewKeyword)
        Me.Controls.Add(Me.ListBoxKeywords)
        Me.Controls.Add(Me.DialogBoxHeadingControl1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "frmKeywordMaintenance"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " "
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents DialogBoxHeadingControl1 As DialogBoxHeadingControl
    Friend WithEvents ListBoxKeywords As System.Windows.Forms.ListBox
    Friend WithEvents txtNewKeyword As System.Windows.Forms.TextBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents lblKeyword As System.Windows.Forms.Label
    Friend WithEvents btnModify As System.Windows.Forms.Button
    Friend WithEvents txtModifyDelete As System.Windows.Forms.TextBox
    Friend WithEvents lblNewKeyword As System.Windows.Forms.Label
End Class
