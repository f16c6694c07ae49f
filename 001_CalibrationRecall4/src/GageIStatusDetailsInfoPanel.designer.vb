Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GageIStatusDetailsInfoPanel
    Inherits DetailsInfoPanelBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GageIStatusDetailsInfoPanel))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.dateCalibrationDue = New DBDateTimePicker
        Me.lblCalibrationDue = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblCalibrationDueText = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtScheduleDays = New DBNumberText
        Me.btnApply = New System.Windows.Forms.Button
        Me.dateScheduleDate = New DBDateTimePicker
        Me.dateSpecificDate = New DBDateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.radioNoCalibration = New System.Windows.Forms.RadioButton
        Me.radioScheduleDate = New System.Windows.Forms.RadioButton
        Me.radioSpecificDate = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lnkview = New System.Windows.Forms.LinkLabel
        Me.lblLocation = New System.Windows.Forms.Label
        Me.lblToolLocation = New System.Windows.Forms.Label
        Me.dateOutOfService = New DBDateTimePicker
        Me.dateInCalibration = New DBDateTimePicker
        Me.dateInToolControl = New DBDateTimePicker
        Me.dateWithCustodian = New DBDateTimePicker
        Me.radioOutOfService = New System.Windows.Forms.RadioButton
        Me.radioInCalibrationLab = New System.Windows.Forms.RadioButton
        Me.radioInToolControl = New System.Windows.Forms.RadioButton
        Me.radioWithCustodian = New System.Windows.Forms.RadioButton
        Me.PlainBindingNavigator1 = New PlainBindingNavigator()
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem1 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveNextItem1 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem1 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveFirstItem1 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.InfoPanelHeadingControl1 = New InfoPanelHeadingControl
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PlainBindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PlainBindingNavigator1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Controls.Add(Me.dateCalibrationDue)
        Me.Panel1.Controls.Add(Me.lblCalibrationDue)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.lblCalibrationDueText)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Name = "Panel1"
        '
        'dateCalibrationDue
        '
        resources.ApplyResources(Me.dateCalibrationDue, "dateCalibrationDue")
        Me.dateCalibrationDue.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dateCalibrationDue.Name = "dateCalibrationDue"
        '
        'lblCalibrationDue
        '
        resources.ApplyResources(Me.lblCalibrationDue, "lblCalibrationDue")
        Me.lblCalibrationDue.Name = "lblCalibrationDue"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.Label4.Tag = "t000351"
        '
        'lblCalibrationDueText
        '
        resources.ApplyResources(Me.lblCalibrationDueText, "lblCalibrationDueText")
        Me.lblCalibrationDueText.Name = "lblCalibrationDueText"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtScheduleDays)
        Me.GroupBox1.Controls.Add(Me.btnApply)
        Me.GroupBox1.Controls.Add(Me.dateScheduleDate)
        Me.GroupBox1.Controls.Add(Me.dateSpecificDate)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.radioNoCalibration)
        Me.GroupBox1.Controls.Add(Me.radioScheduleDate)
        Me.GroupBox1.Controls.Add(Me.radioSpecificDate)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Tag = "t000352"
        '
        'txtScheduleDays
        '
        resources.ApplyResources(Me.txtScheduleDays, "txtScheduleDays")
        Me.txtScheduleDays.Name = "txtScheduleDays"
        '
        'btnApply
        '
        resources.ApplyResources(Me.btnApply, "btnApply")
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Tag = "t000354"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'dateScheduleDate
        '
        resources.ApplyResources(Me.dateScheduleDate, "dateScheduleDate")
        Me.dateScheduleDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dateScheduleDate.Name = "dateScheduleDate"
        Me.dateScheduleDate.Value = New Date(2008, 3, 11, 0, 0, 0, 0)
        '
        'dateSpecificDate
        '
        resources.ApplyResources(Me.dateSpecificDate, "dateSpecificDate")
        Me.dateSpecificDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dateSpecificDate.Name = "dateSpecificDate"
        Me.dateSpecificDate.Value = New Date(2008, 3, 11, 0, 0, 0, 0)
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.Label1.Tag = "t000355"
        '
        'radioNoCalibration
        '
        resources.ApplyResources(Me.radioNoCalibration, "radioNoCalibration")
        Me.radioNoCalibration.Name = "radioNoCalibration"
        Me.radioNoCalibration.TabStop = True
        Me.radioNoCalibration.Tag = "t000356"
        Me.radioNoCalibration.UseVisualStyleBackColor = True
        '
        'radioScheduleDate
        '
        resources.ApplyResources(Me.radioScheduleDate, "radioScheduleDate")
        Me.radioScheduleDate.Name = "radioScheduleDate"
        Me.radioScheduleDate.TabStop = True
        Me.radioScheduleDate.UseVisualStyleBackColor = True
        '
        'radioSpecificDate
        '
        resources.ApplyResources(Me.radioSpecificDate, "radioSpecificDate")
        Me.radioSpecificDate.Name = "radioSpecificDate"
        Me.radioSpecificDate.TabStop = True
        Me.radioSpecificDate.Tag = "t000353"
        Me.radioSpecificDate.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lnkview)
        Me.GroupBox2.Controls.Add(Me.lblLocation)
        Me.GroupBox2.Controls.Add(Me.lblToolLocation)
        Me.GroupBox2.Controls.Add(Me.dateOutOfService)
        Me.GroupBox2.Controls.Add(Me.dateInCalibration)
        Me.GroupBox2.Controls.Add(Me.dateInToolControl)
        Me.GroupBox2.Controls.Add(Me.dateWithCustodian)
        Me.GroupBox2.Controls.Add(Me.radioOutOfService)
        Me.GroupBox2.Controls.Add(Me.radioInCalibrationLab)
        Me.GroupBox2.Controls.Add(Me.radioInToolControl)
        Me.GroupBox2.Controls.Add(Me.radioWithCustodian)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Tag = "t000357"
        '
        'lnkview
        '
        resources.ApplyResources(Me.lnkview, "lnkview")
        Me.lnkview.Name = "lnkview"
        Me.lnkview.TabStop = True
        Me.lnkview.Tag = "t000362"
        '
        'lblLocation
        '
        resources.ApplyResources(Me.lblLocation, "lblLocation")
        Me.lblLocation.Name = "lblLocation"
        '
        'lblToolLocation
        '
        resources.ApplyResources(Me.lblToolLocation, "lblToolLocation")
        Me.lblToolLocation.Name = "lblToolLocation"
        Me.lblToolLocation.Tag = "t000531"
        '
        'dateOutOfService
        '
        resources.ApplyResources(Me.dateOutOfService, "dateOutOfService")
        Me.dateOutOfService.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dateOutOfService.Name = "dateOutOfService"
        Me.dateOutOfService.Value = New Date(2008, 3, 11, 0, 0, 0, 0)
        '
        'dateInCalibration
        '
        resources.ApplyResources(Me.dateInCalibration, "dateInCalibration")
        Me.dateInCalibration.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dateInCalibration.Name = "dateInCalibration"
        Me.dateInCalibration.Value = New Date(2008, 3, 11, 0, 0, 0, 0)
        '
        'dateInToolControl
        '
        resources.ApplyResources(Me.dateInToolControl, "dateInToolControl")
        Me.dateInToolControl.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dateInToolControl.Name = "dateInToolControl"
        Me.dateInToolControl.Value = New Date(2008, 3, 11, 0, 0, 0, 0)
        '
        'dateWithCustodian
        '
        resources.ApplyResources(Me.dateWithCustodian, "dateWithCustodian")
        Me.dateWithCustodian.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dateWithCustodian.Name = "dateWithCustodian"
        Me.dateWithCustodian.Value = New Date(2008, 3, 11, 0, 0, 0, 0)
        '
        'radioOutOfService
        '
        resources.ApplyResources(Me.radioOutOfService, "radioOutOfService")
        Me.radioOutOfService.Name = "radioOutOfService"
        Me.radioOutOfService.TabStop = True
        Me.radioOutOfService.Tag = "t000361"
        Me.radioOutOfService.UseVisualStyleBackColor = True
        '
        'radioInCalibrationLab
        '
        resources.ApplyResources(Me.radioInCalibrationLab, "radioInCalibrationLab")
        Me.radioInCalibrationLab.Name = "radioInCalibrationLab"
        Me.radioInCalibrationLab.TabStop = True
        Me.radioInCalibrationLab.Tag = "t000360"
        Me.radioInCalibrationLab.UseVisualStyleBackColor = True
        '
        'radioInToolControl
        '
        resources.ApplyResources(Me.radioInToolControl, "radioInToolControl")
        Me.radioInToolControl.Name = "radioInToolControl"
        Me.radioInToolControl.TabStop = True
        Me.radioInToolControl.Tag = "t000359"
        Me.radioInToolControl.UseVisualStyleBackColor = True
        '
        'radioWithCustodian
        '
        resources.ApplyResources(Me.radioWithCustodian, "radioWithCustodian")
        Me.radioWithCustodian.Name = "radioWithCustodian"
        Me.radioWithCustodian.TabStop = True
        Me.radioWithCustodian.Tag = "t000358"
        Me.radioWithCustodian.UseVisualStyleBackColor = True
        '
        'PlainBindingNavigator1
        '
        Me.PlainBindingNavigator1.AddNewItem = Nothing
        Me.PlainBindingNavigator1.CountItem = Nothing
        Me.PlainBindingNavigator1.DeleteItem = Nothing
        Me.PlainBindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.PlainBindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveToolStripButton, Me.BindingNavigatorMoveLastItem1, Me.BindingNavigatorMoveNextItem1, Me.BindingNavigatorMovePreviousItem1, Me.BindingNavigatorMoveFirstItem1, Me.BindingNavigatorSeparator3})
        resources.ApplyResources(Me.PlainBindingNavigator1, "PlainBindingNavigator1")
        Me.PlainBindingNavigator1.MoveFirstItem = Me.BindingNavigatorMoveFirstItem1
        Me.PlainBindingNavigator1.MoveLastItem = Me.BindingNavigatorMoveLastItem1
        Me.PlainBindingNavigator1.MoveNextItem = Me.BindingNavigatorMoveNextItem1
        Me.PlainBindingNavigator1.MovePreviousItem = Me.BindingNavigatorMovePreviousItem1
        Me.PlainBindingNavigator1.Name = "PlainBindingNavigator1"
        Me.PlainBindingNavigator1.PositionItem = Nothing
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.Image = My.Resources.Resources.Save
        resources.ApplyResources(Me.SaveToolStripButton, "SaveToolStripButton")
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Tag = "t000350"
        '
        'BindingNavigatorMoveLastItem1
        '
        Me.BindingNavigatorMoveLastItem1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BindingNavigatorMoveLastItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.BindingNavigatorMoveLastItem1, "BindingNavigatorMoveLastItem1")
        Me.BindingNavigatorMoveLastItem1.Image = My.Resources.Resources.Last
        Me.BindingNavigatorMoveLastItem1.Name = "BindingNavigatorMoveLastItem1"
        Me.BindingNavigatorMoveLastItem1.Tag = ""
        '
        'BindingNavigatorMoveNextItem1
        '
        Me.BindingNavigatorMoveNextItem1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BindingNavigatorMoveNextItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.BindingNavigatorMoveNextItem1, "BindingNavigatorMoveNextItem1")
        Me.BindingNavigatorMoveNextItem1.Image = My.Resources.Resources.NextRecord
        Me.BindingNavigatorMoveNextItem1.Name = "BindingNavigatorMoveNextItem1"
        Me.BindingNavigatorMoveNextItem1.Tag = ""
        '
        'BindingNavigatorMovePreviousItem1
        '
        Me.BindingNavigatorMovePreviousItem1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BindingNavigatorMovePreviousItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.BindingNavigatorMovePreviousItem1, "BindingNavigatorMovePreviousItem1")
        Me.BindingNavigatorMovePreviousItem1.Image = My.Resources.Resources.Previous
        Me.BindingNavigatorMovePreviousItem1.Name = "BindingNavigatorMovePreviousItem1"
        Me.BindingNavigatorMovePreviousItem1.Tag = ""
        '
        'BindingNavigatorMoveFirstItem1
        '
        Me.BindingNavigatorMoveFirstItem1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BindingNavigatorMoveFirstItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.BindingNavigatorMoveFirstItem1, "BindingNavigatorMoveFirstItem1")
        Me.BindingNavigatorMoveFirstItem1.Image = My.Resources.Resources.First
        Me.BindingNavigatorMoveFirstItem1.Name = "BindingNavigatorMoveFirstItem1"
        Me.BindingNavigatorMoveFirstItem1.Tag = ""
        '
        'BindingNavigatorSeparator3
        '
        Me.BindingNavigatorSeparator3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BindingNavigatorSeparator3.Name = "BindingNavigatorSeparator3"
        resources.ApplyResources(Me.BindingNavigatorSeparator3, "BindingNavigatorSeparator3")
        '
        'InfoPanelHeadingControl1
        '
        resources.ApplyResources(Me.InfoPanelHeadingControl1, "InfoPanelHeadingControl1")
        Me.InfoPanelHeadingControl1.HeadingText = "Instrument Status für Sample User"
        Me.InfoPanelHeadingControl1.Name = "InfoPanelHeadingControl1"
        '
        'GageIStatusDetailsInfoPanel
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PlainBindingNavigator1)
        Me.Controls.Add(Me.InfoPanelHeadingControl1)
        Me.Name = "GageIStatusDetailsInfoPanel"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PlainBindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PlainBindingNavigator1.ResumeLayout(False)
        Me.PlainBindingNavigator1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents InfoPanelHeadingControl1 As InfoPanelHeadingControl
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents radioScheduleDate As System.Windows.Forms.RadioButton
    Friend WithEvents radioSpecificDate As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents radioNoCalibration As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents radioOutOfService As System.Windows.Forms.RadioButton
    Friend WithEvents radioInCalibrationLab As System.Windows.Forms.RadioButton
    Friend WithEvents radioInToolControl As System.Windows.Forms.RadioButton
    Friend WithEvents radioWithCustodian As System.Windows.Forms.RadioButton
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents dateScheduleDate As DBDateTimePicker
    Friend WithEvents dateSpecificDate As DBDateTimePicker
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents lblToolLocation As System.Windows.Forms.Label
    Friend WithEvents dateOutOfService As DBDateTimePicker
    Friend WithEvents dateInCalibration As DBDateTimePicker
    Friend WithEvents dateInToolControl As DBDateTimePicker
    Friend WithEvents dateWithCustodian As DBDateTimePicker
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveNextItem1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveFirstItem1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PlainBindingNavigator1 As PlainBindingNavigator
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dateCalibrationDue As DBDateTimePicker
    Friend WithEvents lblCalibrationDueText As System.Windows.Forms.Label
    Friend WithEvents lnkview As System.Windows.Forms.LinkLabel
    Friend WithEvents txtScheduleDays As DBNumberText
    Friend WithEvents lblCalibrationDue As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
