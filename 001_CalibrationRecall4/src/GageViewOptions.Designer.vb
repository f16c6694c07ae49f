<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GageViewOptions
    Inherits CalibrationRecall4.ViewOptionsBase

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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GageViewOptions))
    Me.optionAll = New System.Windows.Forms.RadioButton
    Me.optionWithCustodian = New System.Windows.Forms.RadioButton
    Me.optionCustom = New System.Windows.Forms.RadioButton
    Me.optionCurrentStatus = New System.Windows.Forms.RadioButton
    Me.optionCalibrationDue = New System.Windows.Forms.RadioButton
    Me.optionCalRequired = New System.Windows.Forms.RadioButton
    Me.comboQueries = New System.Windows.Forms.ComboBox
    Me.chkCustomQueries = New System.Windows.Forms.CheckBox
    Me.chkCalRequired = New System.Windows.Forms.CheckBox
    Me.comboStatus = New System.Windows.Forms.ComboBox
    Me.chkCurStatus = New System.Windows.Forms.CheckBox
    Me.comboCustodians = New System.Windows.Forms.ComboBox
    Me.chkWithCustodian = New System.Windows.Forms.CheckBox
    Me.panelCalibratoinDue = New System.Windows.Forms.Panel
    Me.lblDays = New System.Windows.Forms.Label
    Me.numCalibratonDueDays = New System.Windows.Forms.NumericUpDown
    Me.lblIn = New System.Windows.Forms.Label
    Me.Label1 = New System.Windows.Forms.Label
    Me.Panel1 = New System.Windows.Forms.Panel
    Me.GroupBox1 = New System.Windows.Forms.GroupBox
    Me.lblDescription = New System.Windows.Forms.Label
    Me.textboxDescription = New System.Windows.Forms.TextBox
    Me.lblToolID = New System.Windows.Forms.Label
    Me.textboxToolID = New System.Windows.Forms.TextBox
    Me.lblPartNumber = New System.Windows.Forms.Label
    Me.textboxPartNumber = New System.Windows.Forms.TextBox
    Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
    Me.optGagesOverdue = New System.Windows.Forms.RadioButton
    Me.Label3 = New System.Windows.Forms.Label
    Me.QueryMaintenanceControl1 = New CalibrationRecall4.QueryMaintenanceControl
    Me.optCalDue = New System.Windows.Forms.RadioButton
    Me.RadioButton1 = New System.Windows.Forms.RadioButton
    Me.panelCalibratoinDue.SuspendLayout()
    CType(Me.numCalibratonDueDays, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel1.SuspendLayout()
    Me.GroupBox1.SuspendLayout()
    Me.TableLayoutPanel1.SuspendLayout()
    Me.SuspendLayout()
    '
    'optionAll
    '
    resources.ApplyResources(Me.optionAll, "optionAll")
    Me.optionAll.Name = "optionAll"
    '
    'optionWithCustodian
    '
    resources.ApplyResources(Me.optionWithCustodian, "optionWithCustodian")
    Me.optionWithCustodian.Name = "optionWithCustodian"
    '
    'optionCustom
    '
    resources.ApplyResources(Me.optionCustom, "optionCustom")
    Me.optionCustom.Name = "optionCustom"
    '
    'optionCurrentStatus
    '
    resources.ApplyResources(Me.optionCurrentStatus, "optionCurrentStatus")
    Me.optionCurrentStatus.Name = "optionCurrentStatus"
    '
    'optionCalibrationDue
    '
    resources.ApplyResources(Me.optionCalibrationDue, "optionCalibrationDue")
    Me.optionCalibrationDue.Name = "optionCalibrationDue"
    '
    'optionCalRequired
    '
    resources.ApplyResources(Me.optionCalRequired, "optionCalRequired")
    Me.optionCalRequired.Name = "optionCalRequired"
    '
    'comboQueries
    '
    resources.ApplyResources(Me.comboQueries, "comboQueries")
    Me.comboQueries.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.comboQueries.FormattingEnabled = True
    Me.comboQueries.Name = "comboQueries"
    '
    'chkCustomQueries
    '
    resources.ApplyResources(Me.chkCustomQueries, "chkCustomQueries")
    Me.chkCustomQueries.Name = "chkCustomQueries"
    Me.chkCustomQueries.Tag = "t000093"
    Me.chkCustomQueries.UseVisualStyleBackColor = True
    '
    'chkCalRequired
    '
    resources.ApplyResources(Me.chkCalRequired, "chkCalRequired")
    Me.chkCalRequired.Name = "chkCalRequired"
    Me.chkCalRequired.Tag = "t000092"
    Me.chkCalRequired.UseVisualStyleBackColor = True
    '
    'comboStatus
    '
    resources.ApplyResources(Me.comboStatus, "comboStatus")
    Me.comboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.comboStatus.FormattingEnabled = True
    Me.comboStatus.Name = "comboStatus"
    '
    'chkCurStatus
    '
    resources.ApplyResources(Me.chkCurStatus, "chkCurStatus")
    Me.chkCurStatus.Name = "chkCurStatus"
    Me.chkCurStatus.Tag = "t000091"
    Me.chkCurStatus.UseVisualStyleBackColor = True
    '
    'comboCustodians
    '
    resources.ApplyResources(Me.comboCustodians, "comboCustodians")
    Me.comboCustodians.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.comboCustodians.FormattingEnabled = True
    Me.comboCustodians.Name = "comboCustodians"
    '
    'chkWithCustodian
    '
    resources.ApplyResources(Me.chkWithCustodian, "chkWithCustodian")
    Me.chkWithCustodian.Name = "chkWithCustodian"
    Me.chkWithCustodian.Tag = "t000090"
    Me.chkWithCustodian.UseVisualStyleBackColor = True
    '
    'panelCalibratoinDue
    '
    Me.panelCalibratoinDue.Controls.Add(Me.lblDays)
    Me.panelCalibratoinDue.Controls.Add(Me.numCalibratonDueDays)
    Me.panelCalibratoinDue.Controls.Add(Me.lblIn)
    resources.ApplyResources(Me.panelCalibratoinDue, "panelCalibratoinDue")
    Me.panelCalibratoinDue.Name = "panelCalibratoinDue"
    '
    'lblDays
    '
    resources.ApplyResources(Me.lblDays, "lblDays")
    Me.lblDays.Name = "lblDays"
    Me.lblDays.Tag = "t000089"
    '
    'numCalibratonDueDays
    '
    resources.ApplyResources(Me.numCalibratonDueDays, "numCalibratonDueDays")
    Me.numCalibratonDueDays.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
    Me.numCalibratonDueDays.Name = "numCalibratonDueDays"
    Me.numCalibratonDueDays.Value = New Decimal(New Integer() {30, 0, 0, 0})
    '
    'lblIn
    '
    resources.ApplyResources(Me.lblIn, "lblIn")
    Me.lblIn.Name = "lblIn"
    Me.lblIn.Tag = "t000088"
    '
    'Label1
    '
    resources.ApplyResources(Me.Label1, "Label1")
    Me.Label1.Name = "Label1"
    Me.Label1.Tag = "t000086"
    '
    'Panel1
    '
    Me.Panel1.Controls.Add(Me.GroupBox1)
    resources.ApplyResources(Me.Panel1, "Panel1")
    Me.Panel1.Name = "Panel1"
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.lblDescription)
    Me.GroupBox1.Controls.Add(Me.textboxDescription)
    Me.GroupBox1.Controls.Add(Me.lblToolID)
    Me.GroupBox1.Controls.Add(Me.textboxToolID)
    Me.GroupBox1.Controls.Add(Me.lblPartNumber)
    Me.GroupBox1.Controls.Add(Me.textboxPartNumber)
    resources.ApplyResources(Me.GroupBox1, "GroupBox1")
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Tag = "t000085"
    '
    'lblDescription
    '
    Me.lblDescription.AutoEllipsis = True
    resources.ApplyResources(Me.lblDescription, "lblDescription")
    Me.lblDescription.Name = "lblDescription"
    '
    'textboxDescription
    '
    resources.ApplyResources(Me.textboxDescription, "textboxDescription")
    Me.textboxDescription.Name = "textboxDescription"
    '
    'lblToolID
    '
    Me.lblToolID.AutoEllipsis = True
    resources.ApplyResources(Me.lblToolID, "lblToolID")
    Me.lblToolID.Name = "lblToolID"
    '
    'textboxToolID
    '
    resources.ApplyResources(Me.textboxToolID, "textboxToolID")
    Me.textboxToolID.Name = "textboxToolID"
    '
    'lblPartNumber
    '
    Me.lblPartNumber.AutoEllipsis = True
    resources.ApplyResources(Me.lblPartNumber, "lblPartNumber")
    Me.lblPartNumber.Name = "lblPartNumber"
    '
    'textboxPartNumber
    '
    resources.ApplyResources(Me.textboxPartNumber, "textboxPartNumber")
    Me.textboxPartNumber.Name = "textboxPartNumber"
    '
    'TableLayoutPanel1
    '
    resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
    Me.TableLayoutPanel1.Controls.Add(Me.optGagesOverdue, 0, 9)
    Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
    Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 6)
    Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 7)
    Me.TableLayoutPanel1.Controls.Add(Me.panelCalibratoinDue, 0, 11)
    Me.TableLayoutPanel1.Controls.Add(Me.chkWithCustodian, 0, 12)
    Me.TableLayoutPanel1.Controls.Add(Me.comboCustodians, 0, 13)
    Me.TableLayoutPanel1.Controls.Add(Me.chkCurStatus, 0, 14)
    Me.TableLayoutPanel1.Controls.Add(Me.comboStatus, 0, 15)
    Me.TableLayoutPanel1.Controls.Add(Me.chkCalRequired, 0, 16)
    Me.TableLayoutPanel1.Controls.Add(Me.chkCustomQueries, 0, 17)
    Me.TableLayoutPanel1.Controls.Add(Me.comboQueries, 0, 18)
    Me.TableLayoutPanel1.Controls.Add(Me.QueryMaintenanceControl1, 0, 19)
    Me.TableLayoutPanel1.Controls.Add(Me.optCalDue, 0, 10)
    Me.TableLayoutPanel1.Controls.Add(Me.RadioButton1, 0, 8)
    Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
    '
    'optGagesOverdue
    '
    resources.ApplyResources(Me.optGagesOverdue, "optGagesOverdue")
    Me.optGagesOverdue.Name = "optGagesOverdue"
    Me.optGagesOverdue.TabStop = True
    Me.optGagesOverdue.Tag = "t000521"
    Me.optGagesOverdue.UseVisualStyleBackColor = True
    '
    'Label3
    '
    resources.ApplyResources(Me.Label3, "Label3")
    Me.Label3.Name = "Label3"
    '
    'QueryMaintenanceControl1
    '
    resources.ApplyResources(Me.QueryMaintenanceControl1, "QueryMaintenanceControl1")
    Me.QueryMaintenanceControl1.Name = "QueryMaintenanceControl1"
    '
    'optCalDue
    '
    resources.ApplyResources(Me.optCalDue, "optCalDue")
    Me.optCalDue.Name = "optCalDue"
    Me.optCalDue.TabStop = True
    Me.optCalDue.Tag = "t000087"
    Me.optCalDue.UseVisualStyleBackColor = True
    '
    'RadioButton1
    '
    resources.ApplyResources(Me.RadioButton1, "RadioButton1")
    Me.RadioButton1.Name = "RadioButton1"
    Me.RadioButton1.TabStop = True
    Me.RadioButton1.Tag = "t000558"
    Me.RadioButton1.UseVisualStyleBackColor = True
    '
    'GageViewOptions
    '
    resources.ApplyResources(Me, "$this")
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.Controls.Add(Me.TableLayoutPanel1)
    Me.MinimumSize = New System.Drawing.Size(100, 0)
    Me.Name = "GageViewOptions"
    Me.panelCalibratoinDue.ResumeLayout(False)
    CType(Me.numCalibratonDueDays, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel1.ResumeLayout(False)
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.TableLayoutPanel1.ResumeLayout(False)
    Me.TableLayoutPanel1.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents optionAll As System.Windows.Forms.RadioButton
    Friend WithEvents optionWithCustodian As System.Windows.Forms.RadioButton
    Friend WithEvents optionCustom As System.Windows.Forms.RadioButton
    Friend WithEvents optionCurrentStatus As System.Windows.Forms.RadioButton
    Friend WithEvents optionCalibrationDue As System.Windows.Forms.RadioButton
    Friend WithEvents optionCalRequired As System.Windows.Forms.RadioButton
    Friend WithEvents QueryMaintenanceControl1 As CalibrationRecall4.QueryMaintenanceControl
    Friend WithEvents comboQueries As System.Windows.Forms.ComboBox
    Friend WithEvents chkCustomQueries As System.Windows.Forms.CheckBox
    Friend WithEvents chkCalRequired As System.Windows.Forms.CheckBox
    Friend WithEvents comboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents chkCurStatus As System.Windows.Forms.CheckBox
    Friend WithEvents comboCustodians As System.Windows.Forms.ComboBox
    Friend WithEvents chkWithCustodian As System.Windows.Forms.CheckBox
    Friend WithEvents panelCalibratoinDue As System.Windows.Forms.Panel
    Friend WithEvents lblDays As System.Windows.Forms.Label
    Friend WithEvents numCalibratonDueDays As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblIn As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblPartNumber As System.Windows.Forms.Label
    Friend WithEvents textboxPartNumber As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblToolID As System.Windows.Forms.Label
    Friend WithEvents textboxToolID As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents textboxDescription As System.Windows.Forms.TextBox
    Friend WithEvents optGagesOverdue As System.Windows.Forms.RadioButton
  Friend WithEvents optCalDue As System.Windows.Forms.RadioButton
  Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton

End Class
