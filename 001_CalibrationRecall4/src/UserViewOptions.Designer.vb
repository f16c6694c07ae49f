<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserViewOptions
    Inherits CalibrationRecall4.ViewOptionsBase

    'Component overrides dispose to clean up the component list.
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

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UserViewOptions))
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkAll = New System.Windows.Forms.CheckBox
        Me.chkCustom = New System.Windows.Forms.CheckBox
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.comboQueries = New System.Windows.Forms.ComboBox
        Me.QueryMaintenanceControl1 = New CalibrationRecall4.QueryMaintenanceControl
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.Label1.Tag = "t000086"
        '
        'chkAll
        '
        resources.ApplyResources(Me.chkAll, "chkAll")
        Me.chkAll.Checked = True
        Me.chkAll.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Tag = "t000446"
        Me.chkAll.UseVisualStyleBackColor = True
        '
        'chkCustom
        '
        resources.ApplyResources(Me.chkCustom, "chkCustom")
        Me.chkCustom.Name = "chkCustom"
        Me.chkCustom.Tag = "t000093"
        Me.chkCustom.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.chkCustom, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.chkAll, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.comboQueries, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.QueryMaintenanceControl1, 0, 9)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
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
        'UserViewOptions
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.MinimumSize = New System.Drawing.Size(100, 0)
        Me.Name = "UserViewOptions"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkAll As System.Windows.Forms.CheckBox
    Friend WithEvents chkCustom As System.Windows.Forms.CheckBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents comboQueries As System.Windows.Forms.ComboBox
    Friend WithEvents QueryMaintenanceControl1 As CalibrationRecall4.QueryMaintenanceControl

End Class
