<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RinViewOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RinViewOptions))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.labelPartNo = New System.Windows.Forms.Label()
        Me.textboxPartNo = New System.Windows.Forms.TextBox()
        Me.labelToolID = New System.Windows.Forms.Label()
        Me.textboxToolID = New System.Windows.Forms.TextBox()
        Me.lblRIN = New System.Windows.Forms.Label()
        Me.textboxRINNumber = New System.Windows.Forms.TextBox()
        Me.chkAssignee = New System.Windows.Forms.CheckBox()
        Me.comboAssignee = New System.Windows.Forms.ComboBox()
        Me.chkCustom = New System.Windows.Forms.CheckBox()
        Me.comboQueries = New System.Windows.Forms.ComboBox()
        Me.QueryMaintenanceControl1 = New CalibrationRecall4.QueryMaintenanceControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.optOpen = New System.Windows.Forms.RadioButton()
        Me.optClosed = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.chkAssignee, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.comboAssignee, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.chkCustom, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.comboQueries, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.QueryMaintenanceControl1, 0, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.optOpen, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.optClosed, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.RadioButton1, 0, 5)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.labelPartNo)
        Me.GroupBox1.Controls.Add(Me.textboxPartNo)
        Me.GroupBox1.Controls.Add(Me.labelToolID)
        Me.GroupBox1.Controls.Add(Me.textboxToolID)
        Me.GroupBox1.Controls.Add(Me.lblRIN)
        Me.GroupBox1.Controls.Add(Me.textboxRINNumber)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Tag = "t000085"
        '
        'labelPartNo
        '
        resources.ApplyResources(Me.labelPartNo, "labelPartNo")
        Me.labelPartNo.Name = "labelPartNo"
        '
        'textboxPartNo
        '
        resources.ApplyResources(Me.textboxPartNo, "textboxPartNo")
        Me.textboxPartNo.Name = "textboxPartNo"
        '
        'labelToolID
        '
        resources.ApplyResources(Me.labelToolID, "labelToolID")
        Me.labelToolID.Name = "labelToolID"
        '
        'textboxToolID
        '
        resources.ApplyResources(Me.textboxToolID, "textboxToolID")
        Me.textboxToolID.Name = "textboxToolID"
        '
        'lblRIN
        '
        resources.ApplyResources(Me.lblRIN, "lblRIN")
        Me.lblRIN.Name = "lblRIN"
        '
        'textboxRINNumber
        '
        resources.ApplyResources(Me.textboxRINNumber, "textboxRINNumber")
        Me.textboxRINNumber.Name = "textboxRINNumber"
        '
        'chkAssignee
        '
        resources.ApplyResources(Me.chkAssignee, "chkAssignee")
        Me.chkAssignee.Name = "chkAssignee"
        Me.chkAssignee.Tag = "t000436"
        Me.chkAssignee.UseVisualStyleBackColor = True
        '
        'comboAssignee
        '
        resources.ApplyResources(Me.comboAssignee, "comboAssignee")
        Me.comboAssignee.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboAssignee.FormattingEnabled = True
        Me.comboAssignee.Name = "comboAssignee"
        '
        'chkCustom
        '
        resources.ApplyResources(Me.chkCustom, "chkCustom")
        Me.chkCustom.Name = "chkCustom"
        Me.chkCustom.Tag = "t000093"
        Me.chkCustom.UseVisualStyleBackColor = True
        '
        'comboQueries
        '
        resources.ApplyResources(Me.comboQueries, "comboQueries")
        Me.comboQueries.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboQueries.FormattingEnabled = True
        Me.comboQueries.Name = "comboQueries"
        '
        'QueryMaintenanceControl1
        '
        resources.ApplyResources(Me.QueryMaintenanceControl1, "QueryMaintenanceControl1")
        Me.QueryMaintenanceControl1.Name = "QueryMaintenanceControl1"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.Label1.Tag = "t000086"
        '
        'optOpen
        '
        resources.ApplyResources(Me.optOpen, "optOpen")
        Me.optOpen.Name = "optOpen"
        Me.optOpen.TabStop = True
        Me.optOpen.Tag = "t000437"
        Me.optOpen.UseVisualStyleBackColor = True
        '
        'optClosed
        '
        resources.ApplyResources(Me.optClosed, "optClosed")
        Me.optClosed.Name = "optClosed"
        Me.optClosed.TabStop = True
        Me.optClosed.Tag = "t000438"
        Me.optClosed.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        resources.ApplyResources(Me.RadioButton1, "RadioButton1")
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Tag = "t000558"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RinViewOptions
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.MinimumSize = New System.Drawing.Size(100, 0)
        Me.Name = "RinViewOptions"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkAssignee As System.Windows.Forms.CheckBox
    Friend WithEvents chkCustom As System.Windows.Forms.CheckBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents comboAssignee As System.Windows.Forms.ComboBox
    Friend WithEvents comboQueries As System.Windows.Forms.ComboBox
    Friend WithEvents QueryMaintenanceControl1 As CalibrationRecall4.QueryMaintenanceControl
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblRIN As System.Windows.Forms.Label
    Friend WithEvents textboxRINNumber As System.Windows.Forms.TextBox
    Friend WithEvents labelPartNo As System.Windows.Forms.Label
    Friend WithEvents textboxPartNo As System.Windows.Forms.TextBox
    Friend WithEvents labelToolID As System.Windows.Forms.Label
    Friend WithEvents textboxToolID As System.Windows.Forms.TextBox
    Friend WithEvents optOpen As System.Windows.Forms.RadioButton
    Friend WithEvents optClosed As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
End Class
