<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class QueryItemControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(QueryItemControl))
        Me.comboFields = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.comboOperators = New System.Windows.Forms.ComboBox()
        Me.PanelValue = New System.Windows.Forms.Panel()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.numericValue = New System.Windows.Forms.NumericUpDown()
        Me.dateValue = New System.Windows.Forms.DateTimePicker()
        Me.txtValue = New System.Windows.Forms.TextBox()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.lblLine = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.PanelValue.SuspendLayout()
        CType(Me.numericValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'comboFields
        '
        resources.ApplyResources(Me.comboFields, "comboFields")
        Me.comboFields.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboFields.FormattingEnabled = True
        Me.comboFields.Name = "comboFields"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.comboOperators, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.comboFields, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PanelValue, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnDelete, 3, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'comboOperators
        '
        resources.ApplyResources(Me.comboOperators, "comboOperators")
        Me.comboOperators.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboOperators.FormattingEnabled = True
        Me.comboOperators.Name = "comboOperators"
        '
        'PanelValue
        '
        Me.PanelValue.Controls.Add(Me.lblMessage)
        Me.PanelValue.Controls.Add(Me.numericValue)
        Me.PanelValue.Controls.Add(Me.dateValue)
        Me.PanelValue.Controls.Add(Me.txtValue)
        resources.ApplyResources(Me.PanelValue, "PanelValue")
        Me.PanelValue.Name = "PanelValue"
        '
        'lblMessage
        '
        resources.ApplyResources(Me.lblMessage, "lblMessage")
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Tag = "t000117"
        '
        'numericValue
        '
        resources.ApplyResources(Me.numericValue, "numericValue")
        Me.numericValue.DecimalPlaces = 2
        Me.numericValue.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.numericValue.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.numericValue.Name = "numericValue"
        '
        'dateValue
        '
        Me.dateValue.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.dateValue, "dateValue")
        Me.dateValue.Name = "dateValue"
        Me.dateValue.Value = New Date(2007, 12, 6, 0, 0, 0, 0)
        '
        'txtValue
        '
        resources.ApplyResources(Me.txtValue, "txtValue")
        Me.txtValue.Name = "txtValue"
        '
        'btnDelete
        '
        resources.ApplyResources(Me.btnDelete, "btnDelete")
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Tag = "t000118"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'lblLine
        '
        Me.lblLine.BackColor = System.Drawing.SystemColors.Control
        Me.lblLine.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblLine, "lblLine")
        Me.lblLine.Name = "lblLine"
        '
        'QueryItemControl
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.lblLine)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "QueryItemControl"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.PanelValue.ResumeLayout(False)
        Me.PanelValue.PerformLayout()
        CType(Me.numericValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents comboFields As System.Windows.Forms.ComboBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents comboOperators As System.Windows.Forms.ComboBox
    Friend WithEvents PanelValue As System.Windows.Forms.Panel
    Friend WithEvents numericValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents dateValue As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtValue As System.Windows.Forms.TextBox
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents lblLine As System.Windows.Forms.Label

End Class
