<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GageRINsInfoPanel
    Inherits ListInfoPanelBase

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.bsRins = New System.Windows.Forms.BindingSource(Me.components)
        Me.gridViewGageRINs = New System.Windows.Forms.DataGridView()
        Me.PlainBindingNavigator1 = New CalibrationRecall4.PlainBindingNavigator()
        Me.btnNewRIN = New System.Windows.Forms.ToolStripButton()
        Me.btnEditRIN = New System.Windows.Forms.ToolStripButton()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem1 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveNextItem1 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem1 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveFirstItem1 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.InfoPanelHeadingControl1 = New CalibrationRecall4.InfoPanelHeadingControl()
        CType(Me.bsRins, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridViewGageRINs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PlainBindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PlainBindingNavigator1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Delete RIN"
        '
        'bsRins
        '
        Me.bsRins.DataMember = "Table"
        '
        'gridViewGageRINs
        '
        Me.gridViewGageRINs.AllowUserToAddRows = False
        Me.gridViewGageRINs.AllowUserToDeleteRows = False
        Me.gridViewGageRINs.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.gridViewGageRINs.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.gridViewGageRINs.AutoGenerateColumns = False
        Me.gridViewGageRINs.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.gridViewGageRINs.BackgroundColor = System.Drawing.Color.White
        Me.gridViewGageRINs.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridViewGageRINs.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.gridViewGageRINs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.gridViewGageRINs.DataSource = Me.bsRins
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridViewGageRINs.DefaultCellStyle = DataGridViewCellStyle6
        Me.gridViewGageRINs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridViewGageRINs.Location = New System.Drawing.Point(3, 60)
        Me.gridViewGageRINs.MultiSelect = False
        Me.gridViewGageRINs.Name = "gridViewGageRINs"
        Me.gridViewGageRINs.ReadOnly = True
        Me.gridViewGageRINs.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.gridViewGageRINs.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.gridViewGageRINs.RowHeadersVisible = False
        Me.gridViewGageRINs.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.gridViewGageRINs.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridViewGageRINs.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridViewGageRINs.Size = New System.Drawing.Size(653, 384)
        Me.gridViewGageRINs.TabIndex = 9
        '
        'PlainBindingNavigator1
        '
        Me.PlainBindingNavigator1.AddNewItem = Nothing
        Me.PlainBindingNavigator1.CountItem = Nothing
        Me.PlainBindingNavigator1.DeleteItem = Nothing
        Me.PlainBindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.PlainBindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNewRIN, Me.btnEditRIN, Me.btnDelete, Me.BindingNavigatorMoveLastItem1, Me.BindingNavigatorMoveNextItem1, Me.BindingNavigatorMovePreviousItem1, Me.BindingNavigatorMoveFirstItem1, Me.BindingNavigatorSeparator3, Me.btnRefresh})
        Me.PlainBindingNavigator1.Location = New System.Drawing.Point(3, 35)
        Me.PlainBindingNavigator1.MoveFirstItem = Me.BindingNavigatorMoveFirstItem1
        Me.PlainBindingNavigator1.MoveLastItem = Me.BindingNavigatorMoveLastItem1
        Me.PlainBindingNavigator1.MoveNextItem = Me.BindingNavigatorMoveNextItem1
        Me.PlainBindingNavigator1.MovePreviousItem = Me.BindingNavigatorMovePreviousItem1
        Me.PlainBindingNavigator1.Name = "PlainBindingNavigator1"
        Me.PlainBindingNavigator1.PositionItem = Nothing
        Me.PlainBindingNavigator1.Size = New System.Drawing.Size(653, 25)
        Me.PlainBindingNavigator1.TabIndex = 47
        Me.PlainBindingNavigator1.Text = "Risk Instruments"
        '
        'btnNewRIN
        '
        Me.btnNewRIN.Image = My.Resources.Resources.AddRIN
        Me.btnNewRIN.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNewRIN.Name = "btnNewRIN"
        Me.btnNewRIN.Size = New System.Drawing.Size(73, 22)
        Me.btnNewRIN.Tag = "t000423"
        Me.btnNewRIN.Text = "New RIN"
        '
        'btnEditRIN
        '
        Me.btnEditRIN.Image = My.Resources.Resources.EditRIN
        Me.btnEditRIN.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEditRIN.Name = "btnEditRIN"
        Me.btnEditRIN.Size = New System.Drawing.Size(69, 22)
        Me.btnEditRIN.Tag = "t000424"
        Me.btnEditRIN.Text = "Edit RIN"
        '
        'btnDelete
        '
        Me.btnDelete.Image = My.Resources.Resources.Delete
        Me.btnDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(82, 22)
        Me.btnDelete.Tag = "t000425"
        Me.btnDelete.Text = "Delete RIN"
        '
        'BindingNavigatorMoveLastItem1
        '
        Me.BindingNavigatorMoveLastItem1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BindingNavigatorMoveLastItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BindingNavigatorMoveLastItem1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.BindingNavigatorMoveNextItem1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.BindingNavigatorMovePreviousItem1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.BindingNavigatorMoveFirstItem1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        'btnRefresh
        '
        Me.btnRefresh.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = My.Resources.Resources.Refresh
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Tag = "t000101"
        Me.btnRefresh.Text = "Refresh"
        '
        'InfoPanelHeadingControl1
        '
        Me.InfoPanelHeadingControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.InfoPanelHeadingControl1.HeadingText = "Risiko-Instruments für Joe Blow"
        Me.InfoPanelHeadingControl1.Location = New System.Drawing.Point(3, 3)
        Me.InfoPanelHeadingControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.InfoPanelHeadingControl1.Name = "InfoPanelHeadingControl1"
        Me.InfoPanelHeadingControl1.Size = New System.Drawing.Size(653, 32)
        Me.InfoPanelHeadingControl1.TabIndex = 45
        '
        'GageRINsInfoPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoSize = True
        Me.Controls.Add(Me.gridViewGageRINs)
        Me.Controls.Add(Me.PlainBindingNavigator1)
        Me.Controls.Add(Me.InfoPanelHeadingControl1)
        Me.Name = "GageRINsInfoPanel"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Size = New System.Drawing.Size(659, 447)
        CType(Me.bsRins, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridViewGageRINs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PlainBindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PlainBindingNavigator1.ResumeLayout(False)
        Me.PlainBindingNavigator1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents btnNewRIN As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnEditRIN As System.Windows.Forms.ToolStripButton
    Friend WithEvents bsRins As System.Windows.Forms.BindingSource
    Friend WithEvents gridViewGageRINs As System.Windows.Forms.DataGridView
    Friend WithEvents InfoPanelHeadingControl1 As CalibrationRecall4.InfoPanelHeadingControl
    Friend WithEvents BindingNavigatorMoveLastItem1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveNextItem1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveFirstItem1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PlainBindingNavigator1 As CalibrationRecall4.PlainBindingNavigator
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
End Class
