<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddRelatedItems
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.panelOkCancel = New System.Windows.Forms.Panel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.PanelGroupBoxes = New System.Windows.Forms.Panel
        Me.PanelAddRemoveButtons = New System.Windows.Forms.Panel
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnAddAll = New System.Windows.Forms.Button
        Me.btnRemoveAll = New System.Windows.Forms.Button
        Me.btnRemove = New System.Windows.Forms.Button
        Me.groupBoxAll = New System.Windows.Forms.GroupBox
        Me.ListBoxAll = New System.Windows.Forms.ListBox
        Me.groupBoxSelected = New System.Windows.Forms.GroupBox
        Me.ListBoxSelected = New System.Windows.Forms.ListBox
        Me.DialogBoxHeadingControl1 = New CalibrationRecall4.DialogBoxHeadingControl
        Me.TableLayoutPanel1.SuspendLayout()
        Me.panelOkCancel.SuspendLayout()
        Me.PanelGroupBoxes.SuspendLayout()
        Me.PanelAddRemoveButtons.SuspendLayout()
        Me.groupBoxAll.SuspendLayout()
        Me.groupBoxSelected.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.panelOkCancel, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PanelGroupBoxes, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.DialogBoxHeadingControl1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(413, 308)
        Me.TableLayoutPanel1.TabIndex = 10
        '
        'panelOkCancel
        '
        Me.panelOkCancel.Controls.Add(Me.btnCancel)
        Me.panelOkCancel.Controls.Add(Me.btnOK)
        Me.panelOkCancel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelOkCancel.Location = New System.Drawing.Point(3, 277)
        Me.panelOkCancel.Name = "panelOkCancel"
        Me.panelOkCancel.Size = New System.Drawing.Size(407, 28)
        Me.panelOkCancel.TabIndex = 10
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(329, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(248, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'PanelGroupBoxes
        '
        Me.PanelGroupBoxes.Controls.Add(Me.PanelAddRemoveButtons)
        Me.PanelGroupBoxes.Controls.Add(Me.groupBoxAll)
        Me.PanelGroupBoxes.Controls.Add(Me.groupBoxSelected)
        Me.PanelGroupBoxes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelGroupBoxes.Location = New System.Drawing.Point(3, 73)
        Me.PanelGroupBoxes.Name = "PanelGroupBoxes"
        Me.PanelGroupBoxes.Padding = New System.Windows.Forms.Padding(10)
        Me.PanelGroupBoxes.Size = New System.Drawing.Size(407, 198)
        Me.PanelGroupBoxes.TabIndex = 10
        '
        'PanelAddRemoveButtons
        '
        Me.PanelAddRemoveButtons.Controls.Add(Me.btnAdd)
        Me.PanelAddRemoveButtons.Controls.Add(Me.btnAddAll)
        Me.PanelAddRemoveButtons.Controls.Add(Me.btnRemoveAll)
        Me.PanelAddRemoveButtons.Controls.Add(Me.btnRemove)
        Me.PanelAddRemoveButtons.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelAddRemoveButtons.Location = New System.Drawing.Point(182, 10)
        Me.PanelAddRemoveButtons.Name = "PanelAddRemoveButtons"
        Me.PanelAddRemoveButtons.Size = New System.Drawing.Size(43, 178)
        Me.PanelAddRemoveButtons.TabIndex = 7
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.Location = New System.Drawing.Point(6, 19)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(34, 23)
        Me.btnAdd.TabIndex = 3
        Me.btnAdd.Text = ">"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnAddAll
        '
        Me.btnAddAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddAll.Location = New System.Drawing.Point(6, 48)
        Me.btnAddAll.Name = "btnAddAll"
        Me.btnAddAll.Size = New System.Drawing.Size(34, 23)
        Me.btnAddAll.TabIndex = 5
        Me.btnAddAll.Text = ">>"
        Me.btnAddAll.UseVisualStyleBackColor = True
        '
        'btnRemoveAll
        '
        Me.btnRemoveAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemoveAll.Location = New System.Drawing.Point(6, 131)
        Me.btnRemoveAll.Name = "btnRemoveAll"
        Me.btnRemoveAll.Size = New System.Drawing.Size(34, 23)
        Me.btnRemoveAll.TabIndex = 6
        Me.btnRemoveAll.Text = "<<"
        Me.btnRemoveAll.UseVisualStyleBackColor = True
        Me.btnRemoveAll.Visible = False
        '
        'btnRemove
        '
        Me.btnRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemove.Location = New System.Drawing.Point(6, 102)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(34, 23)
        Me.btnRemove.TabIndex = 4
        Me.btnRemove.Text = "<"
        Me.btnRemove.UseVisualStyleBackColor = True
        Me.btnRemove.Visible = False
        '
        'groupBoxAll
        '
        Me.groupBoxAll.Controls.Add(Me.ListBoxAll)
        Me.groupBoxAll.Dock = System.Windows.Forms.DockStyle.Left
        Me.groupBoxAll.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.groupBoxAll.Location = New System.Drawing.Point(10, 10)
        Me.groupBoxAll.Margin = New System.Windows.Forms.Padding(22)
        Me.groupBoxAll.Name = "groupBoxAll"
        Me.groupBoxAll.Size = New System.Drawing.Size(172, 178)
        Me.groupBoxAll.TabIndex = 1
        Me.groupBoxAll.TabStop = False
        Me.groupBoxAll.Text = "All roles"
        '
        'ListBoxAll
        '
        Me.ListBoxAll.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListBoxAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBoxAll.FormattingEnabled = True
        Me.ListBoxAll.Location = New System.Drawing.Point(3, 16)
        Me.ListBoxAll.Name = "ListBoxAll"
        Me.ListBoxAll.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBoxAll.Size = New System.Drawing.Size(166, 159)
        Me.ListBoxAll.TabIndex = 0
        '
        'groupBoxSelected
        '
        Me.groupBoxSelected.Controls.Add(Me.ListBoxSelected)
        Me.groupBoxSelected.Dock = System.Windows.Forms.DockStyle.Right
        Me.groupBoxSelected.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.groupBoxSelected.Location = New System.Drawing.Point(222, 10)
        Me.groupBoxSelected.Name = "groupBoxSelected"
        Me.groupBoxSelected.Size = New System.Drawing.Size(175, 178)
        Me.groupBoxSelected.TabIndex = 2
        Me.groupBoxSelected.TabStop = False
        Me.groupBoxSelected.Text = "Selected roles"
        '
        'ListBoxSelected
        '
        Me.ListBoxSelected.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListBoxSelected.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBoxSelected.FormattingEnabled = True
        Me.ListBoxSelected.Location = New System.Drawing.Point(3, 16)
        Me.ListBoxSelected.Name = "ListBoxSelected"
        Me.ListBoxSelected.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBoxSelected.Size = New System.Drawing.Size(169, 159)
        Me.ListBoxSelected.TabIndex = 0
        '
        'DialogBoxHeadingControl1
        '
        Me.DialogBoxHeadingControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DialogBoxHeadingControl1.HeadingText = "Add items for this record"
        Me.DialogBoxHeadingControl1.Location = New System.Drawing.Point(3, 3)
        Me.DialogBoxHeadingControl1.Name = "DialogBoxHeadingControl1"
        Me.DialogBoxHeadingControl1.Size = New System.Drawing.Size(407, 64)
        Me.DialogBoxHeadingControl1.SubHeadingText = ""
        Me.DialogBoxHeadingControl1.TabIndex = 0
        Me.DialogBoxHeadingControl1.Tag = "t000564|"
        '
        'frmAddRelatedItems
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(413, 308)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "frmAddRelatedItems"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.panelOkCancel.ResumeLayout(False)
        Me.PanelGroupBoxes.ResumeLayout(False)
        Me.PanelAddRemoveButtons.ResumeLayout(False)
        Me.groupBoxAll.ResumeLayout(False)
        Me.groupBoxSelected.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents panelOkCancel As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents PanelGroupBoxes As System.Windows.Forms.Panel
    Friend WithEvents PanelAddRemoveButtons As System.Windows.Forms.Panel
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnAddAll As System.Windows.Forms.Button
    Friend WithEvents btnRemoveAll As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents groupBoxAll As System.Windows.Forms.GroupBox
    Friend WithEvents ListBoxAll As System.Windows.Forms.ListBox
    Friend WithEvents groupBoxSelected As System.Windows.Forms.GroupBox
    Friend WithEvents ListBoxSelected As System.Windows.Forms.ListBox
    Friend WithEvents DialogBoxHeadingControl1 As CalibrationRecall4.DialogBoxHeadingControl
End Class
