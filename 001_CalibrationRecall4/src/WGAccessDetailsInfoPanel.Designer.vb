<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WGAccessDetailsInfoPanel
    Inherits DetailsInfoPanelBase

    'Form overrides dispose to clean up the component list.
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
        Me.InfoPanelHeadingControl1 = New CalibrationRecall4.InfoPanelHeadingControl()
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.PlainBindingNavigator1 = New CalibrationRecall4.PlainBindingNavigator()
        Me.BindingNavigatorMoveLastItem1 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveNextItem1 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem1 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveFirstItem1 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.radioSpecific = New System.Windows.Forms.RadioButton()
        Me.radioSuperUser = New System.Windows.Forms.RadioButton()
        Me.chkAandDInstruments = New System.Windows.Forms.CheckBox()
        Me.chkEditGenInstrument = New System.Windows.Forms.CheckBox()
        Me.chkEditInsDateCurStat = New System.Windows.Forms.CheckBox()
        Me.chkAEDInsHistory = New System.Windows.Forms.CheckBox()
        Me.chkAandDRIN = New System.Windows.Forms.CheckBox()
        Me.chkEditRIN = New System.Windows.Forms.CheckBox()
        Me.chkCustomizeDB = New System.Windows.Forms.CheckBox()
        Me.chkUsersandWG = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        CType(Me.PlainBindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PlainBindingNavigator1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'InfoPanelHeadingControl1
        '
        Me.InfoPanelHeadingControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.InfoPanelHeadingControl1.HeadingText = "Accès de groupe de travail pour Jean Dupont"
        Me.InfoPanelHeadingControl1.Location = New System.Drawing.Point(3, 3)
        Me.InfoPanelHeadingControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.InfoPanelHeadingControl1.Name = "InfoPanelHeadingControl1"
        Me.InfoPanelHeadingControl1.Size = New System.Drawing.Size(581, 32)
        Me.InfoPanelHeadingControl1.TabIndex = 44
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.Image = My.Resources.Resources.Save
        Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Size = New System.Drawing.Size(100, 22)
        Me.SaveToolStripButton.Tag = "t000350"
        Me.SaveToolStripButton.Text = "Save Changes"
        '
        'PlainBindingNavigator1
        '
        Me.PlainBindingNavigator1.AddNewItem = Nothing
        Me.PlainBindingNavigator1.CountItem = Nothing
        Me.PlainBindingNavigator1.DeleteItem = Nothing
        Me.PlainBindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.PlainBindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveToolStripButton, Me.BindingNavigatorMoveLastItem1, Me.BindingNavigatorMoveNextItem1, Me.BindingNavigatorMovePreviousItem1, Me.BindingNavigatorMoveFirstItem1, Me.BindingNavigatorSeparator3})
        Me.PlainBindingNavigator1.Location = New System.Drawing.Point(3, 35)
        Me.PlainBindingNavigator1.MoveFirstItem = Me.BindingNavigatorMoveFirstItem1
        Me.PlainBindingNavigator1.MoveLastItem = Me.BindingNavigatorMoveLastItem1
        Me.PlainBindingNavigator1.MoveNextItem = Me.BindingNavigatorMoveNextItem1
        Me.PlainBindingNavigator1.MovePreviousItem = Me.BindingNavigatorMovePreviousItem1
        Me.PlainBindingNavigator1.Name = "PlainBindingNavigator1"
        Me.PlainBindingNavigator1.PositionItem = Nothing
        Me.PlainBindingNavigator1.Size = New System.Drawing.Size(581, 25)
        Me.PlainBindingNavigator1.TabIndex = 47
        Me.PlainBindingNavigator1.Text = "MyToolStrip1"
        '
        'BindingNavigatorMoveLastItem1
        '
        Me.BindingNavigatorMoveLastItem1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BindingNavigatorMoveLastItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BindingNavigatorMoveLastItem1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BindingNavigatorMoveLastItem1.Image = My.Resources.Resources.Last
        Me.BindingNavigatorMoveLastItem1.Name = "BindingNavigatorMoveLastItem1"
        Me.BindingNavigatorMoveLastItem1.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem1.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveLastItem1.Tag = ""
        Me.BindingNavigatorMoveLastItem1.Text = ">|"
        Me.BindingNavigatorMoveLastItem1.ToolTipText = "t000319"
        '
        'BindingNavigatorMoveNextItem1
        '
        Me.BindingNavigatorMoveNextItem1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BindingNavigatorMoveNextItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BindingNavigatorMoveNextItem1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BindingNavigatorMoveNextItem1.Image = My.Resources.Resources.NextRecord
        Me.BindingNavigatorMoveNextItem1.Name = "BindingNavigatorMoveNextItem1"
        Me.BindingNavigatorMoveNextItem1.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem1.Size = New System.Drawing.Size(27, 22)
        Me.BindingNavigatorMoveNextItem1.Tag = ""
        Me.BindingNavigatorMoveNextItem1.Text = ">>"
        Me.BindingNavigatorMoveNextItem1.ToolTipText = "t000318"
        '
        'BindingNavigatorMovePreviousItem1
        '
        Me.BindingNavigatorMovePreviousItem1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BindingNavigatorMovePreviousItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BindingNavigatorMovePreviousItem1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BindingNavigatorMovePreviousItem1.Image = My.Resources.Resources.Previous
        Me.BindingNavigatorMovePreviousItem1.Name = "BindingNavigatorMovePreviousItem1"
        Me.BindingNavigatorMovePreviousItem1.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem1.Size = New System.Drawing.Size(27, 22)
        Me.BindingNavigatorMovePreviousItem1.Tag = ""
        Me.BindingNavigatorMovePreviousItem1.Text = "<<"
        Me.BindingNavigatorMovePreviousItem1.ToolTipText = "t000317"
        '
        'BindingNavigatorMoveFirstItem1
        '
        Me.BindingNavigatorMoveFirstItem1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BindingNavigatorMoveFirstItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BindingNavigatorMoveFirstItem1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BindingNavigatorMoveFirstItem1.Image = My.Resources.Resources.First
        Me.BindingNavigatorMoveFirstItem1.Name = "BindingNavigatorMoveFirstItem1"
        Me.BindingNavigatorMoveFirstItem1.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem1.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveFirstItem1.Tag = ""
        Me.BindingNavigatorMoveFirstItem1.Text = "|<"
        Me.BindingNavigatorMoveFirstItem1.ToolTipText = "t000316"
        '
        'BindingNavigatorSeparator3
        '
        Me.BindingNavigatorSeparator3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BindingNavigatorSeparator3.Name = "BindingNavigatorSeparator3"
        Me.BindingNavigatorSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.radioSpecific)
        Me.GroupBox1.Controls.Add(Me.radioSuperUser)
        Me.GroupBox1.Location = New System.Drawing.Point(26, 19)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(368, 51)
        Me.GroupBox1.TabIndex = 48
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Tag = "t000447"
        Me.GroupBox1.Text = "Workgroup Types"
        '
        'radioSpecific
        '
        Me.radioSpecific.AutoSize = True
        Me.radioSpecific.Location = New System.Drawing.Point(231, 19)
        Me.radioSpecific.Name = "radioSpecific"
        Me.radioSpecific.Size = New System.Drawing.Size(120, 17)
        Me.radioSpecific.TabIndex = 1
        Me.radioSpecific.TabStop = True
        Me.radioSpecific.Tag = "t000449"
        Me.radioSpecific.Text = "Only Specific Rights"
        Me.radioSpecific.UseVisualStyleBackColor = True
        '
        'radioSuperUser
        '
        Me.radioSuperUser.AutoSize = True
        Me.radioSuperUser.Location = New System.Drawing.Point(17, 19)
        Me.radioSuperUser.Name = "radioSuperUser"
        Me.radioSuperUser.Size = New System.Drawing.Size(166, 17)
        Me.radioSuperUser.TabIndex = 0
        Me.radioSuperUser.TabStop = True
        Me.radioSuperUser.Tag = "t000448"
        Me.radioSuperUser.Text = "SuperUser (All Access Rights)"
        Me.radioSuperUser.UseVisualStyleBackColor = True
        '
        'chkAandDInstruments
        '
        Me.chkAandDInstruments.AutoSize = True
        Me.chkAandDInstruments.Location = New System.Drawing.Point(43, 88)
        Me.chkAandDInstruments.Name = "chkAandDInstruments"
        Me.chkAandDInstruments.Size = New System.Drawing.Size(148, 17)
        Me.chkAandDInstruments.TabIndex = 49
        Me.chkAandDInstruments.Tag = "t000450"
        Me.chkAandDInstruments.Text = "Add or Delete Instruments"
        Me.chkAandDInstruments.UseVisualStyleBackColor = True
        '
        'chkEditGenInstrument
        '
        Me.chkEditGenInstrument.AutoSize = True
        Me.chkEditGenInstrument.Location = New System.Drawing.Point(43, 112)
        Me.chkEditGenInstrument.Name = "chkEditGenInstrument"
        Me.chkEditGenInstrument.Size = New System.Drawing.Size(191, 17)
        Me.chkEditGenInstrument.TabIndex = 50
        Me.chkEditGenInstrument.Tag = "t000451"
        Me.chkEditGenInstrument.Text = "Edit General Instrument Information"
        Me.chkEditGenInstrument.UseVisualStyleBackColor = True
        '
        'chkEditInsDateCurStat
        '
        Me.chkEditInsDateCurStat.AutoSize = True
        Me.chkEditInsDateCurStat.Location = New System.Drawing.Point(43, 136)
        Me.chkEditInsDateCurStat.Name = "chkEditInsDateCurStat"
        Me.chkEditInsDateCurStat.Size = New System.Drawing.Size(254, 17)
        Me.chkEditInsDateCurStat.TabIndex = 51
        Me.chkEditInsDateCurStat.Tag = "t000452"
        Me.chkEditInsDateCurStat.Text = "Edit the Instrument Due Date and Current Status"
        Me.chkEditInsDateCurStat.UseVisualStyleBackColor = True
        '
        'chkAEDInsHistory
        '
        Me.chkAEDInsHistory.AutoSize = True
        Me.chkAEDInsHistory.Location = New System.Drawing.Point(43, 160)
        Me.chkAEDInsHistory.Name = "chkAEDInsHistory"
        Me.chkAEDInsHistory.Size = New System.Drawing.Size(202, 17)
        Me.chkAEDInsHistory.TabIndex = 52
        Me.chkAEDInsHistory.Tag = "t000453"
        Me.chkAEDInsHistory.Text = "Add, Edit or Delete Instrument History"
        Me.chkAEDInsHistory.UseVisualStyleBackColor = True
        '
        'chkAandDRIN
        '
        Me.chkAandDRIN.AutoSize = True
        Me.chkAandDRIN.Location = New System.Drawing.Point(43, 183)
        Me.chkAandDRIN.Name = "chkAandDRIN"
        Me.chkAandDRIN.Size = New System.Drawing.Size(223, 17)
        Me.chkAandDRIN.TabIndex = 53
        Me.chkAandDRIN.Tag = "t000454"
        Me.chkAandDRIN.Text = "Add or Delete Risk Instrument Notification"
        Me.chkAandDRIN.UseVisualStyleBackColor = True
        '
        'chkEditRIN
        '
        Me.chkEditRIN.AutoSize = True
        Me.chkEditRIN.Location = New System.Drawing.Point(43, 207)
        Me.chkEditRIN.Name = "chkEditRIN"
        Me.chkEditRIN.Size = New System.Drawing.Size(181, 17)
        Me.chkEditRIN.TabIndex = 54
        Me.chkEditRIN.Tag = "t000455"
        Me.chkEditRIN.Text = "Edit Risk Instrument Notifications"
        Me.chkEditRIN.UseVisualStyleBackColor = True
        '
        'chkCustomizeDB
        '
        Me.chkCustomizeDB.AutoSize = True
        Me.chkCustomizeDB.Location = New System.Drawing.Point(43, 231)
        Me.chkCustomizeDB.Name = "chkCustomizeDB"
        Me.chkCustomizeDB.Size = New System.Drawing.Size(162, 17)
        Me.chkCustomizeDB.TabIndex = 55
        Me.chkCustomizeDB.Tag = "t000456"
        Me.chkCustomizeDB.Text = "Customize Database Options"
        Me.chkCustomizeDB.UseVisualStyleBackColor = True
        '
        'chkUsersandWG
        '
        Me.chkUsersandWG.AutoSize = True
        Me.chkUsersandWG.Location = New System.Drawing.Point(43, 254)
        Me.chkUsersandWG.Name = "chkUsersandWG"
        Me.chkUsersandWG.Size = New System.Drawing.Size(185, 17)
        Me.chkUsersandWG.TabIndex = 56
        Me.chkUsersandWG.Tag = "t000457"
        Me.chkUsersandWG.Text = "Edit User and Workgroup Options"
        Me.chkUsersandWG.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.chkAandDInstruments)
        Me.Panel1.Controls.Add(Me.chkEditGenInstrument)
        Me.Panel1.Controls.Add(Me.chkEditInsDateCurStat)
        Me.Panel1.Controls.Add(Me.chkAEDInsHistory)
        Me.Panel1.Controls.Add(Me.chkAandDRIN)
        Me.Panel1.Controls.Add(Me.chkEditRIN)
        Me.Panel1.Controls.Add(Me.chkCustomizeDB)
        Me.Panel1.Controls.Add(Me.chkUsersandWG)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 60)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(581, 297)
        Me.Panel1.TabIndex = 57
        '
        'WGAccessDetailsInfoPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PlainBindingNavigator1)
        Me.Controls.Add(Me.InfoPanelHeadingControl1)
        Me.Name = "WGAccessDetailsInfoPanel"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Size = New System.Drawing.Size(587, 360)
        CType(Me.PlainBindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PlainBindingNavigator1.ResumeLayout(False)
        Me.PlainBindingNavigator1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents InfoPanelHeadingControl1 As CalibrationRecall4.InfoPanelHeadingControl
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PlainBindingNavigator1 As CalibrationRecall4.PlainBindingNavigator
    Friend WithEvents BindingNavigatorMoveFirstItem1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveNextItem1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents radioSuperUser As System.Windows.Forms.RadioButton
    Friend WithEvents radioSpecific As System.Windows.Forms.RadioButton
    Friend WithEvents chkAandDInstruments As System.Windows.Forms.CheckBox
    Friend WithEvents chkEditGenInstrument As System.Windows.Forms.CheckBox
    Friend WithEvents chkEditInsDateCurStat As System.Windows.Forms.CheckBox
    Friend WithEvents chkAEDInsHistory As System.Windows.Forms.CheckBox
    Friend WithEvents chkAandDRIN As System.Windows.Forms.CheckBox
    Friend WithEvents chkEditRIN As System.Windows.Forms.CheckBox
    Friend WithEvents chkCustomizeDB As System.Windows.Forms.CheckBox
    Friend WithEvents chkUsersandWG As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

End Class
