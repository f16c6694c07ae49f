<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustodianMaintenance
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCustodianMaintenance))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.ListBoxCustodians = New System.Windows.Forms.ListBox()
        Me.txtNewCustodian = New System.Windows.Forms.TextBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.lblCustodian = New System.Windows.Forms.Label()
        Me.btnModify = New System.Windows.Forms.Button()
        Me.txtModifyDelete = New System.Windows.Forms.TextBox()
        Me.lblNewKeyword = New System.Windows.Forms.Label()
        Me.lblEmailID = New System.Windows.Forms.Label()
        Me.txtEmailID = New System.Windows.Forms.TextBox()
        Me.txtModifyDelEmailID = New System.Windows.Forms.TextBox()
        Me.lblEdEmailID = New System.Windows.Forms.Label()
        Me.DialogBoxHeadingControl1 = New CalibrationRecall4.DialogBoxHeadingControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.btnOK)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Tag = "t000169"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Tag = "t000108"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'ListBoxCustodians
        '
        Me.ListBoxCustodians.FormattingEnabled = True
        resources.ApplyResources(Me.ListBoxCustodians, "ListBoxCustodians")
        Me.ListBoxCustodians.Name = "ListBoxCustodians"
        '
        'txtNewCustodian
        '
        resources.ApplyResources(Me.txtNewCustodian, "txtNewCustodian")
        Me.txtNewCustodian.Name = "txtNewCustodian"
        '
        'btnAdd
        '
        resources.ApplyResources(Me.btnAdd, "btnAdd")
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Tag = "t000199"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnDelete, "btnDelete")
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Tag = "t000118"
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'lblCustodian
        '
        resources.ApplyResources(Me.lblCustodian, "lblCustodian")
        Me.lblCustodian.Name = "lblCustodian"
        Me.lblCustodian.Tag = "t000195"
        '
        'btnModify
        '
        resources.ApplyResources(Me.btnModify, "btnModify")
        Me.btnModify.Name = "btnModify"
        Me.btnModify.Tag = "t000197"
        Me.btnModify.UseVisualStyleBackColor = True
        '
        'txtModifyDelete
        '
        resources.ApplyResources(Me.txtModifyDelete, "txtModifyDelete")
        Me.txtModifyDelete.Name = "txtModifyDelete"
        '
        'lblNewKeyword
        '
        resources.ApplyResources(Me.lblNewKeyword, "lblNewKeyword")
        Me.lblNewKeyword.Name = "lblNewKeyword"
        Me.lblNewKeyword.Tag = "t000198"
        '
        'lblEmailID
        '
        resources.ApplyResources(Me.lblEmailID, "lblEmailID")
        Me.lblEmailID.Name = "lblEmailID"
        Me.lblEmailID.Tag = "t000196"
        '
        'txtEmailID
        '
        resources.ApplyResources(Me.txtEmailID, "txtEmailID")
        Me.txtEmailID.Name = "txtEmailID"
        '
        'txtModifyDelEmailID
        '
        resources.ApplyResources(Me.txtModifyDelEmailID, "txtModifyDelEmailID")
        Me.txtModifyDelEmailID.Name = "txtModifyDelEmailID"
        '
        'lblEdEmailID
        '
        resources.ApplyResources(Me.lblEdEmailID, "lblEdEmailID")
        Me.lblEdEmailID.Name = "lblEdEmailID"
        Me.lblEdEmailID.Tag = "t000196"
        '
        'DialogBoxHeadingControl1
        '
        resources.ApplyResources(Me.DialogBoxHeadingControl1, "DialogBoxHeadingControl1")
        Me.DialogBoxHeadingControl1.HeadingText = "Edit Custodian Options"
        Me.DialogBoxHeadingControl1.Name = "DialogBoxHeadingControl1"
        Me.DialogBoxHeadingControl1.SubHeadingText = "Add or remove items that appear in the drop-down list"
        Me.DialogBoxHeadingControl1.Tag = "t000193|t000194"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.Label1.Tag = "t000563"
        '
        'frmCustodianMaintenance
        '
        Me.AcceptButton = Me.btnAdd
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnCancel
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtModifyDelEmailID)
        Me.Controls.Add(Me.lblEdEmailID)
        Me.Controls.Add(Me.lblEmailID)
        Me.Controls.Add(Me.txtEmailID)
        Me.Controls.Add(Me.lblNewKeyword)
        Me.Controls.Add(Me.txtModifyDelete)
        Me.Controls.Add(Me.btnModify)
        Me.Controls.Add(Me.lblCustodian)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.txtNewCustodian)
        Me.Controls.Add(Me.ListBoxCustodians)
        Me.Controls.Add(Me.DialogBoxHeadingControl1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "frmCustodianMaintenance"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents DialogBoxHeadingControl1 As DialogBoxHeadingControl
    Friend WithEvents ListBoxCustodians As System.Windows.Forms.ListBox
    Friend WithEvents txtNewCustodian As System.Windows.Forms.TextBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents lblCustodian As System.Windows.Forms.Label
    Friend WithEvents btnModify As System.Windows.Forms.Button
    Friend WithEvents txtModifyDelete As System.Windows.Forms.TextBox
    Friend WithEvents lblNewKeyword As System.Windows.Forms.Label
    Friend WithEvents lblEmailID As System.Windows.Forms.Label
    Friend WithEvents txtEmailID As System.Windows.Forms.TextBox
    Friend WithEvents txtModifyDelEmailID As System.Windows.Forms.TextBox
    Friend WithEvents lblEdEmailID As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
