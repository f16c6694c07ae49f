<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLocationMaintenance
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
        Me.ListBoxLocations = New System.Windows.Forms.ListBox()
        Me.txtNewLocation = New System.Windows.Forms.TextBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.lblLocation = New System.Windows.Forms.Label()
        Me.btnModify = New System.Windows.Forms.Button()
        Me.txtModifyDelete = New System.Windows.Forms.TextBox()
        Me.lblNewKeyword = New System.Windows.Forms.Label()
        Me.DialogBoxHeadingControl1 = New CalibrationRecall4.DialogBoxHeadingControl()
        Me.Label1 = New System.Windows.Forms.Label()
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
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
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
        Me.btnOK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnOK.Location = New System.Drawing.Point(298, 6)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(79, 23)
        Me.btnOK.TabIndex = 62
        Me.btnOK.Tag = "t000108"
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        Me.btnOK.Visible = False
        '
        'ListBoxLocations
        '
        Me.ListBoxLocations.FormattingEnabled = True
        Me.ListBoxLocations.Location = New System.Drawing.Point(13, 61)
        Me.ListBoxLocations.Name = "ListBoxLocations"
        Me.ListBoxLocations.Size = New System.Drawing.Size(169, 225)
        Me.ListBoxLocations.TabIndex = 54
        '
        'txtNewLocation
        '
        Me.txtNewLocation.Location = New System.Drawing.Point(202, 77)
        Me.txtNewLocation.MaxLength = 50
        Me.txtNewLocation.Name = "txtNewLocation"
        Me.txtNewLocation.Size = New System.Drawing.Size(167, 20)
        Me.txtNewLocation.TabIndex = 0
        '
        'btnAdd
        '
        Me.btnAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAdd.Location = New System.Drawing.Point(375, 77)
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
        Me.btnDelete.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDelete.Location = New System.Drawing.Point(375, 171)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(83, 23)
        Me.btnDelete.TabIndex = 58
        Me.btnDelete.Tag = "t000118"
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'lblLocation
        '
        Me.lblLocation.AutoSize = True
        Me.lblLocation.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblLocation.Location = New System.Drawing.Point(202, 128)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(51, 13)
        Me.lblLocation.TabIndex = 59
        Me.lblLocation.Tag = "t000265"
        Me.lblLocation.Text = "Location:"
        '
        'btnModify
        '
        Me.btnModify.Enabled = False
        Me.btnModify.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnModify.Location = New System.Drawing.Point(375, 142)
        Me.btnModify.Name = "btnModify"
        Me.btnModify.Size = New System.Drawing.Size(83, 23)
        Me.btnModify.TabIndex = 60
        Me.btnModify.Tag = "t000197"
        Me.btnModify.Text = "Modify"
        Me.btnModify.UseVisualStyleBackColor = True
        '
        'txtModifyDelete
        '
        Me.txtModifyDelete.Enabled = False
        Me.txtModifyDelete.Location = New System.Drawing.Point(202, 145)
        Me.txtModifyDelete.MaxLength = 50
        Me.txtModifyDelete.Name = "txtModifyDelete"
        Me.txtModifyDelete.Size = New System.Drawing.Size(164, 20)
        Me.txtModifyDelete.TabIndex = 61
        '
        'lblNewKeyword
        '
        Me.lblNewKeyword.AutoSize = True
        Me.lblNewKeyword.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNewKeyword.Location = New System.Drawing.Point(202, 60)
        Me.lblNewKeyword.Name = "lblNewKeyword"
        Me.lblNewKeyword.Size = New System.Drawing.Size(76, 13)
        Me.lblNewKeyword.TabIndex = 62
        Me.lblNewKeyword.Tag = "t000266"
        Me.lblNewKeyword.Text = "New Location:"
        '
        'DialogBoxHeadingControl1
        '
        Me.DialogBoxHeadingControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.DialogBoxHeadingControl1.HeadingText = ""
        Me.DialogBoxHeadingControl1.Location = New System.Drawing.Point(0, 0)
        Me.DialogBoxHeadingControl1.Name = "DialogBoxHeadingControl1"
        Me.DialogBoxHeadingControl1.Size = New System.Drawing.Size(470, 54)
        Me.DialogBoxHeadingControl1.SubHeadingText = ""
        Me.DialogBoxHeadingControl1.TabIndex = 53
        Me.DialogBoxHeadingControl1.Tag = "t000262|t000194"
        '
        'Label1
        '
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(188, 236)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(204, 50)
        Me.Label1.TabIndex = 67
        Me.Label1.Text = "Modifications will not display in the gage list until the list has been refreshe" & _
            "d."
        '
        'frmLocationMaintenance
        '
        Me.AcceptButton = Me.btnAdd
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(470, 328)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblNewKeyword)
        Me.Controls.Add(Me.txtModifyDelete)
        Me.Controls.Add(Me.btnModify)
        Me.Controls.Add(Me.lblLocation)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.txtNewLocation)
        Me.Controls.Add(Me.ListBoxLocations)
        Me.Controls.Add(Me.DialogBoxHeadingControl1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "frmLocationMaintenance"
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
    Friend WithEvents DialogBoxHeadingControl1 As CalibrationRecall4.DialogBoxHeadingControl
    Friend WithEvents ListBoxLocations As System.Windows.Forms.ListBox
    Friend WithEvents txtNewLocation As System.Windows.Forms.TextBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents btnModify As System.Windows.Forms.Button
    Friend WithEvents txtModifyDelete As System.Windows.Forms.TextBox
    Friend WithEvents lblNewKeyword As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
