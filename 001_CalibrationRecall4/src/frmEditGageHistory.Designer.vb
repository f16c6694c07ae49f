<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditGageHistory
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditGageHistory))
        Me.panelOkCancel = New System.Windows.Forms.Panel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.DialogBoxHeadingControl1 = New CalibrationRecall4.DialogBoxHeadingControl
        Me.panelMain = New System.Windows.Forms.Panel
        Me.dateEventDate = New CalibrationRecall4.DBDateTimePicker
        Me.lblEventDate = New System.Windows.Forms.Label
        Me.memoEvent = New System.Windows.Forms.TextBox
        Me.lblEvent = New System.Windows.Forms.Label
        Me.bsGageHistory = New System.Windows.Forms.BindingSource(Me.components)
        Me.btnSpellCheck = New System.Windows.Forms.Button
        Me.panelOkCancel.SuspendLayout()
        Me.panelMain.SuspendLayout()
        CType(Me.bsGageHistory, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'DialogBoxHeadingControl1
        '
        resources.ApplyResources(Me.DialogBoxHeadingControl1, "DialogBoxHeadingControl1")
        Me.DialogBoxHeadingControl1.HeadingText = "Edit history event for gage"
        Me.DialogBoxHeadingControl1.Name = "DialogBoxHeadingControl1"
        Me.DialogBoxHeadingControl1.SubHeadingText = "Edit the history event record for this gage"
        Me.DialogBoxHeadingControl1.Tag = "t000404|t000405"
        '
        'panelMain
        '
        Me.panelMain.Controls.Add(Me.dateEventDate)
        Me.panelMain.Controls.Add(Me.lblEventDate)
        Me.panelMain.Controls.Add(Me.memoEvent)
        Me.panelMain.Controls.Add(Me.lblEvent)
        resources.ApplyResources(Me.panelMain, "panelMain")
        Me.panelMain.Name = "panelMain"
        '
        'dateEventDate
        '
        resources.ApplyResources(Me.dateEventDate, "dateEventDate")
        Me.dateEventDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dateEventDate.Name = "dateEventDate"
        Me.dateEventDate.Value = New Date(2008, 2, 29, 0, 0, 0, 0)
        '
        'lblEventDate
        '
        resources.ApplyResources(Me.lblEventDate, "lblEventDate")
        Me.lblEventDate.Name = "lblEventDate"
        Me.lblEventDate.Tag = "t000326"
        '
        'memoEvent
        '
        resources.ApplyResources(Me.memoEvent, "memoEvent")
        Me.memoEvent.Name = "memoEvent"
        '
        'lblEvent
        '
        resources.ApplyResources(Me.lblEvent, "lblEvent")
        Me.lblEvent.Name = "lblEvent"
        Me.lblEvent.Tag = "t000327"
        '
        'btnSpellCheck
        '
        Me.btnSpellCheck.Image = My.Resources.Resources.SpellCheck
        resources.ApplyResources(Me.btnSpellCheck, "btnSpellCheck")
        Me.btnSpellCheck.Name = "btnSpellCheck"
        Me.btnSpellCheck.UseVisualStyleBackColor = True
        '
        'frmEditGageHistory
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.btnSpellCheck)
        Me.Controls.Add(Me.panelMain)
        Me.Controls.Add(Me.panelOkCancel)
        Me.Controls.Add(Me.DialogBoxHeadingControl1)
        Me.Name = "frmEditGageHistory"
        Me.panelOkCancel.ResumeLayout(False)
        Me.panelMain.ResumeLayout(False)
        Me.panelMain.PerformLayout()
        CType(Me.bsGageHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panelOkCancel As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents DialogBoxHeadingControl1 As CalibrationRecall4.DialogBoxHeadingControl
    Friend WithEvents panelMain As System.Windows.Forms.Panel
    Friend WithEvents bsGageHistory As System.Windows.Forms.BindingSource
    Friend WithEvents lblEventDate As System.Windows.Forms.Label
    Friend WithEvents memoEvent As System.Windows.Forms.TextBox
    Friend WithEvents lblEvent As System.Windows.Forms.Label
    Friend WithEvents dateEventDate As CalibrationRecall4.DBDateTimePicker
    Friend WithEvents btnSpellCheck As System.Windows.Forms.Button
End Class
