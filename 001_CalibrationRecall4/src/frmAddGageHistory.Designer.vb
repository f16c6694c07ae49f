<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddGageHistory
Inherits CalibrationRecall4.AddDialog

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddGageHistory))
        Me.DialogBoxHeadingControl1 = New CalibrationRecall4.DialogBoxHeadingControl()
        Me.panelOkCancel = New System.Windows.Forms.Panel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.lblEventDate = New System.Windows.Forms.Label()
        Me.lblEventDescription = New System.Windows.Forms.Label()
        Me.txtEvent = New System.Windows.Forms.TextBox()
        Me.dateEventDate = New CalibrationRecall4.DBDateTimePicker()
        Me.btnSpellCheck = New System.Windows.Forms.Button()
        Me.panelOkCancel.SuspendLayout()
        Me.SuspendLayout()
        '
        'DialogBoxHeadingControl1
        '
        resources.ApplyResources(Me.DialogBoxHeadingControl1, "DialogBoxHeadingControl1")
        Me.DialogBoxHeadingControl1.HeadingText = "Add History Event"
        Me.DialogBoxHeadingControl1.Name = "DialogBoxHeadingControl1"
        Me.DialogBoxHeadingControl1.SubHeadingText = "Please describe in detail the history of the gage"
        Me.DialogBoxHeadingControl1.Tag = "t000324|t000325"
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
        'lblEventDate
        '
        resources.ApplyResources(Me.lblEventDate, "lblEventDate")
        Me.lblEventDate.Name = "lblEventDate"
        '
        'lblEventDescription
        '
        resources.ApplyResources(Me.lblEventDescription, "lblEventDescription")
        Me.lblEventDescription.Name = "lblEventDescription"
        '
        'txtEvent
        '
        resources.ApplyResources(Me.txtEvent, "txtEvent")
        Me.txtEvent.Name = "txtEvent"
        '
        'dateEventDate
        '
        resources.ApplyResources(Me.dateEventDate, "dateEventDate")
        Me.dateEventDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dateEventDate.Name = "dateEventDate"
        Me.dateEventDate.Value = New Date(2008, 2, 7, 0, 0, 0, 0)
        '
        'btnSpellCheck
        '
        Me.btnSpellCheck.Image = Global.CalibrationRecall4.My.Resources.Resources.SpellCheck
        resources.ApplyResources(Me.btnSpellCheck, "btnSpellCheck")
        Me.btnSpellCheck.Name = "btnSpellCheck"
        Me.btnSpellCheck.UseVisualStyleBackColor = True
        '
        'frmAddGageHistory
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.btnSpellCheck)
        Me.Controls.Add(Me.dateEventDate)
        Me.Controls.Add(Me.txtEvent)
        Me.Controls.Add(Me.lblEventDescription)
        Me.Controls.Add(Me.lblEventDate)
        Me.Controls.Add(Me.panelOkCancel)
        Me.Controls.Add(Me.DialogBoxHeadingControl1)
        Me.Name = "frmAddGageHistory"
        Me.panelOkCancel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DialogBoxHeadingControl1 As CalibrationRecall4.DialogBoxHeadingControl
    Friend WithEvents panelOkCancel As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblEventDate As System.Windows.Forms.Label
    Friend WithEvents lblEventDescription As System.Windows.Forms.Label
    Friend WithEvents txtEvent As System.Windows.Forms.TextBox
    Friend WithEvents dateEventDate As CalibrationRecall4.DBDateTimePicker
    Friend WithEvents btnSpellCheck As System.Windows.Forms.Button
End Class
