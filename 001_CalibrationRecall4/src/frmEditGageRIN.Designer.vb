<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditGageRIN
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditGageRIN))
        Me.panelOkCancel = New System.Windows.Forms.Panel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.DialogBoxHeadingControl1 = New CalibrationRecall4.DialogBoxHeadingControl()
        Me.panelMain = New System.Windows.Forms.Panel()
        Me.txtRIN = New System.Windows.Forms.TextBox()
        Me.lblRIN = New System.Windows.Forms.Label()
        Me.memoActions = New System.Windows.Forms.TextBox()
        Me.memoProblem = New System.Windows.Forms.TextBox()
        Me.dateDateClosed = New CalibrationRecall4.DBDateTimePicker()
        Me.dateDateOpened = New CalibrationRecall4.DBDateTimePicker()
        Me.userAssignee = New System.Windows.Forms.ComboBox()
        Me.txtRinPartNo = New System.Windows.Forms.TextBox()
        Me.txtRinDescription = New System.Windows.Forms.TextBox()
        Me.lblActions = New System.Windows.Forms.Label()
        Me.lblProblem = New System.Windows.Forms.Label()
        Me.lblDateClosed = New System.Windows.Forms.Label()
        Me.lblDateOpened = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblRinPartNo = New System.Windows.Forms.Label()
        Me.lblRinDescription = New System.Windows.Forms.Label()
        Me.bsGageRIN = New System.Windows.Forms.BindingSource(Me.components)
        Me.panelOkCancel.SuspendLayout()
        Me.panelMain.SuspendLayout()
        CType(Me.bsGageRIN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'DialogBoxHeadingControl1
        '
        resources.ApplyResources(Me.DialogBoxHeadingControl1, "DialogBoxHeadingControl1")
        Me.DialogBoxHeadingControl1.HeadingText = "Edit training for employee"
        Me.DialogBoxHeadingControl1.Name = "DialogBoxHeadingControl1"
        Me.DialogBoxHeadingControl1.SubHeadingText = "Edit the training record for this employee"
        '
        'panelMain
        '
        Me.panelMain.Controls.Add(Me.txtRIN)
        Me.panelMain.Controls.Add(Me.lblRIN)
        Me.panelMain.Controls.Add(Me.memoActions)
        Me.panelMain.Controls.Add(Me.memoProblem)
        Me.panelMain.Controls.Add(Me.dateDateClosed)
        Me.panelMain.Controls.Add(Me.dateDateOpened)
        Me.panelMain.Controls.Add(Me.userAssignee)
        Me.panelMain.Controls.Add(Me.txtRinPartNo)
        Me.panelMain.Controls.Add(Me.txtRinDescription)
        Me.panelMain.Controls.Add(Me.lblActions)
        Me.panelMain.Controls.Add(Me.lblProblem)
        Me.panelMain.Controls.Add(Me.lblDateClosed)
        Me.panelMain.Controls.Add(Me.lblDateOpened)
        Me.panelMain.Controls.Add(Me.Label3)
        Me.panelMain.Controls.Add(Me.lblRinPartNo)
        Me.panelMain.Controls.Add(Me.lblRinDescription)
        resources.ApplyResources(Me.panelMain, "panelMain")
        Me.panelMain.Name = "panelMain"
        '
        'txtRIN
        '
        resources.ApplyResources(Me.txtRIN, "txtRIN")
        Me.txtRIN.Name = "txtRIN"
        '
        'lblRIN
        '
        resources.ApplyResources(Me.lblRIN, "lblRIN")
        Me.lblRIN.Name = "lblRIN"
        '
        'memoActions
        '
        resources.ApplyResources(Me.memoActions, "memoActions")
        Me.memoActions.Name = "memoActions"
        '
        'memoProblem
        '
        resources.ApplyResources(Me.memoProblem, "memoProblem")
        Me.memoProblem.Name = "memoProblem"
        '
        'dateDateClosed
        '
        resources.ApplyResources(Me.dateDateClosed, "dateDateClosed")
        Me.dateDateClosed.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dateDateClosed.Name = "dateDateClosed"
        Me.dateDateClosed.Value = New Date(2008, 2, 13, 0, 0, 0, 0)
        '
        'dateDateOpened
        '
        resources.ApplyResources(Me.dateDateOpened, "dateDateOpened")
        Me.dateDateOpened.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dateDateOpened.Name = "dateDateOpened"
        Me.dateDateOpened.Value = New Date(2008, 2, 13, 0, 0, 0, 0)
        '
        'userAssignee
        '
        resources.ApplyResources(Me.userAssignee, "userAssignee")
        Me.userAssignee.Name = "userAssignee"
        '
        'txtRinPartNo
        '
        resources.ApplyResources(Me.txtRinPartNo, "txtRinPartNo")
        Me.txtRinPartNo.Name = "txtRinPartNo"
        '
        'txtRinDescription
        '
        resources.ApplyResources(Me.txtRinDescription, "txtRinDescription")
        Me.txtRinDescription.Name = "txtRinDescription"
        '
        'lblActions
        '
        resources.ApplyResources(Me.lblActions, "lblActions")
        Me.lblActions.Name = "lblActions"
        '
        'lblProblem
        '
        resources.ApplyResources(Me.lblProblem, "lblProblem")
        Me.lblProblem.Name = "lblProblem"
        '
        'lblDateClosed
        '
        resources.ApplyResources(Me.lblDateClosed, "lblDateClosed")
        Me.lblDateClosed.Name = "lblDateClosed"
        '
        'lblDateOpened
        '
        resources.ApplyResources(Me.lblDateOpened, "lblDateOpened")
        Me.lblDateOpened.Name = "lblDateOpened"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'lblRinPartNo
        '
        resources.ApplyResources(Me.lblRinPartNo, "lblRinPartNo")
        Me.lblRinPartNo.Name = "lblRinPartNo"
        '
        'lblRinDescription
        '
        resources.ApplyResources(Me.lblRinDescription, "lblRinDescription")
        Me.lblRinDescription.Name = "lblRinDescription"
        '
        'frmEditGageRIN
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.panelMain)
        Me.Controls.Add(Me.panelOkCancel)
        Me.Controls.Add(Me.DialogBoxHeadingControl1)
        Me.Name = "frmEditGageRIN"
        Me.panelOkCancel.ResumeLayout(False)
        Me.panelMain.ResumeLayout(False)
        Me.panelMain.PerformLayout()
        CType(Me.bsGageRIN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panelOkCancel As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents DialogBoxHeadingControl1 As CalibrationRecall4.DialogBoxHeadingControl
    Friend WithEvents panelMain As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblRinPartNo As System.Windows.Forms.Label
    Friend WithEvents lblRinDescription As System.Windows.Forms.Label
    Friend WithEvents bsGageRIN As System.Windows.Forms.BindingSource
    Friend WithEvents lblDateClosed As System.Windows.Forms.Label
    Friend WithEvents lblDateOpened As System.Windows.Forms.Label
    Friend WithEvents lblProblem As System.Windows.Forms.Label
    Friend WithEvents lblActions As System.Windows.Forms.Label
    Friend WithEvents dateDateClosed As CalibrationRecall4.DBDateTimePicker
    Friend WithEvents dateDateOpened As CalibrationRecall4.DBDateTimePicker
    Friend WithEvents userAssignee As System.Windows.Forms.ComboBox
    Friend WithEvents txtRinPartNo As System.Windows.Forms.TextBox
    Friend WithEvents txtRinDescription As System.Windows.Forms.TextBox
    Friend WithEvents memoActions As System.Windows.Forms.TextBox
    Friend WithEvents memoProblem As System.Windows.Forms.TextBox
    Friend WithEvents txtRIN As System.Windows.Forms.TextBox
    Friend WithEvents lblRIN As System.Windows.Forms.Label
End Class
