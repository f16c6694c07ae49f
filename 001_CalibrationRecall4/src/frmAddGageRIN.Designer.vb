<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddGageRIN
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddGageRIN))
        Me.DialogBoxHeadingControl1 = New CalibrationRecall4.DialogBoxHeadingControl()
        Me.lblRINNumber = New System.Windows.Forms.Label()
        Me.panelOkCancel = New System.Windows.Forms.Panel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.lblDateOpened = New System.Windows.Forms.Label()
        Me.lblAssignee = New System.Windows.Forms.Label()
        Me.lblProblem = New System.Windows.Forms.Label()
        Me.txtProblem = New System.Windows.Forms.TextBox()
        Me.txtRINNumber = New System.Windows.Forms.TextBox()
        Me.dateDateOpened = New CalibrationRecall4.DBDateTimePicker()
        Me.userAssignee = New System.Windows.Forms.ComboBox()
        Me.txtRINDescription = New System.Windows.Forms.TextBox()
        Me.lblRINDescription = New System.Windows.Forms.Label()
        Me.txtRINPartNumber = New System.Windows.Forms.TextBox()
        Me.lblRINPNumber = New System.Windows.Forms.Label()
        Me.panelOkCancel.SuspendLayout()
        Me.SuspendLayout()
        '
        'DialogBoxHeadingControl1
        '
        resources.ApplyResources(Me.DialogBoxHeadingControl1, "DialogBoxHeadingControl1")
        Me.DialogBoxHeadingControl1.HeadingText = "Create New Risk Instrument"
        Me.DialogBoxHeadingControl1.Name = "DialogBoxHeadingControl1"
        Me.DialogBoxHeadingControl1.SubHeadingText = "Please specify options to describe the Risk Instrument"
        Me.DialogBoxHeadingControl1.Tag = "t000328|t000329"
        '
        'lblRINNumber
        '
        resources.ApplyResources(Me.lblRINNumber, "lblRINNumber")
        Me.lblRINNumber.Name = "lblRINNumber"
        '
        'panelOkCancel
        '
        Me.panelOkCancel.Controls.Add(Me.btnCancel)
        Me.panelOkCancel.Controls.Add(Me.btnOK)
        resources.ApplyResources(Me.panelOkCancel, "panelOkCancel")
        Me.panelOkCancel.Name = "panelOkCancel"
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Tag = "t000002"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Tag = "t000108"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'lblDateOpened
        '
        resources.ApplyResources(Me.lblDateOpened, "lblDateOpened")
        Me.lblDateOpened.Name = "lblDateOpened"
        '
        'lblAssignee
        '
        resources.ApplyResources(Me.lblAssignee, "lblAssignee")
        Me.lblAssignee.Name = "lblAssignee"
        '
        'lblProblem
        '
        resources.ApplyResources(Me.lblProblem, "lblProblem")
        Me.lblProblem.Name = "lblProblem"
        '
        'txtProblem
        '
        resources.ApplyResources(Me.txtProblem, "txtProblem")
        Me.txtProblem.Name = "txtProblem"
        '
        'txtRINNumber
        '
        resources.ApplyResources(Me.txtRINNumber, "txtRINNumber")
        Me.txtRINNumber.Name = "txtRINNumber"
        '
        'dateDateOpened
        '
        resources.ApplyResources(Me.dateDateOpened, "dateDateOpened")
        Me.dateDateOpened.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dateDateOpened.Name = "dateDateOpened"
        Me.dateDateOpened.Value = New Date(2008, 2, 7, 0, 0, 0, 0)
        '
        'userAssignee
        '
        resources.ApplyResources(Me.userAssignee, "userAssignee")
        Me.userAssignee.Name = "userAssignee"
        '
        'txtRINDescription
        '
        resources.ApplyResources(Me.txtRINDescription, "txtRINDescription")
        Me.txtRINDescription.Name = "txtRINDescription"
        '
        'lblRINDescription
        '
        resources.ApplyResources(Me.lblRINDescription, "lblRINDescription")
        Me.lblRINDescription.Name = "lblRINDescription"
        '
        'txtRINPartNumber
        '
        resources.ApplyResources(Me.txtRINPartNumber, "txtRINPartNumber")
        Me.txtRINPartNumber.Name = "txtRINPartNumber"
        '
        'lblRINPNumber
        '
        resources.ApplyResources(Me.lblRINPNumber, "lblRINPNumber")
        Me.lblRINPNumber.Name = "lblRINPNumber"
        '
        'frmAddGageRIN
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.txtRINPartNumber)
        Me.Controls.Add(Me.lblRINPNumber)
        Me.Controls.Add(Me.txtRINDescription)
        Me.Controls.Add(Me.lblRINDescription)
        Me.Controls.Add(Me.dateDateOpened)
        Me.Controls.Add(Me.userAssignee)
        Me.Controls.Add(Me.txtRINNumber)
        Me.Controls.Add(Me.txtProblem)
        Me.Controls.Add(Me.lblProblem)
        Me.Controls.Add(Me.lblAssignee)
        Me.Controls.Add(Me.lblDateOpened)
        Me.Controls.Add(Me.panelOkCancel)
        Me.Controls.Add(Me.lblRINNumber)
        Me.Controls.Add(Me.DialogBoxHeadingControl1)
        Me.Name = "frmAddGageRIN"
        Me.panelOkCancel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DialogBoxHeadingControl1 As CalibrationRecall4.DialogBoxHeadingControl
    Friend WithEvents lblRINNumber As System.Windows.Forms.Label
    Friend WithEvents panelOkCancel As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblDateOpened As System.Windows.Forms.Label
    Friend WithEvents lblAssignee As System.Windows.Forms.Label
    Friend WithEvents lblProblem As System.Windows.Forms.Label
    Friend WithEvents txtProblem As System.Windows.Forms.TextBox
    Friend WithEvents txtRINNumber As System.Windows.Forms.TextBox
    Friend WithEvents userAssignee As System.Windows.Forms.ComboBox
    Friend WithEvents dateDateOpened As CalibrationRecall4.DBDateTimePicker
    Friend WithEvents txtRINDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblRINDescription As System.Windows.Forms.Label
    Friend WithEvents txtRINPartNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblRINPNumber As System.Windows.Forms.Label

End Class
