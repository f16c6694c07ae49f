<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AttachmentsInfoPanel
    Inherits CalibrationRecall4.ListInfoPanelBase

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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AttachmentsInfoPanel))
        Me.bsAttachments = New System.Windows.Forms.BindingSource(Me.components)
        Me.gridViewAttachments = New System.Windows.Forms.DataGridView()
        Me.PlainBindingNavigator1 = New CalibrationRecall4.PlainBindingNavigator()
        Me.btnAdd = New System.Windows.Forms.ToolStripButton()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnView = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem1 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveNextItem1 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem1 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveFirstItem1 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.InfoPanelHeadingControl1 = New CalibrationRecall4.InfoPanelHeadingControl()
        CType(Me.bsAttachments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridViewAttachments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PlainBindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PlainBindingNavigator1.SuspendLayout()
        Me.SuspendLayout()
        '
        'bsAttachments
        '
        Me.bsAttachments.DataMember = "Table"
        '
        'gridViewAttachments
        '
        Me.gridViewAttachments.AllowUserToAddRows = False
        Me.gridViewAttachments.AllowUserToDeleteRows = False
        Me.gridViewAttachments.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.gridViewAttachments.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gridViewAttachments.AutoGenerateColumns = False
        Me.gridViewAttachments.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gridViewAttachments.BackgroundColor = System.Drawing.Color.White
        Me.gridViewAttachments.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.gridViewAttachments.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridViewAttachments.DataSource = Me.bsAttachments
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridViewAttachments.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.gridViewAttachments, "gridViewAttachments")
        Me.gridViewAttachments.MultiSelect = False
        Me.gridViewAttachments.Name = "gridViewAttachments"
        Me.gridViewAttachments.ReadOnly = True
        Me.gridViewAttachments.RowHeadersVisible = False
        Me.gridViewAttachments.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'PlainBindingNavigator1
        '
        Me.PlainBindingNavigator1.AddNewItem = Nothing
        Me.PlainBindingNavigator1.CountItem = Nothing
        Me.PlainBindingNavigator1.DeleteItem = Nothing
        Me.PlainBindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.PlainBindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAdd, Me.btnDelete, Me.ToolStripSeparator2, Me.btnView, Me.BindingNavigatorMoveLastItem1, Me.BindingNavigatorMoveNextItem1, Me.BindingNavigatorMovePreviousItem1, Me.BindingNavigatorMoveFirstItem1, Me.BindingNavigatorSeparator3, Me.btnRefresh})
        resources.ApplyResources(Me.PlainBindingNavigator1, "PlainBindingNavigator1")
        Me.PlainBindingNavigator1.MoveFirstItem = Me.BindingNavigatorMoveFirstItem1
        Me.PlainBindingNavigator1.MoveLastItem = Me.BindingNavigatorMoveLastItem1
        Me.PlainBindingNavigator1.MoveNextItem = Me.BindingNavigatorMoveNextItem1
        Me.PlainBindingNavigator1.MovePreviousItem = Me.BindingNavigatorMovePreviousItem1
        Me.PlainBindingNavigator1.Name = "PlainBindingNavigator1"
        Me.PlainBindingNavigator1.PositionItem = Nothing
        '
        'btnAdd
        '
        Me.btnAdd.Image = My.Resources.Resources.Attachment
        resources.ApplyResources(Me.btnAdd, "btnAdd")
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Tag = "t000313"
        '
        'btnDelete
        '
        Me.btnDelete.Image = My.Resources.Resources.Delete
        resources.ApplyResources(Me.btnDelete, "btnDelete")
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Tag = "t000314"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'btnView
        '
        Me.btnView.Image = My.Resources.Resources.Preview
        resources.ApplyResources(Me.btnView, "btnView")
        Me.btnView.Name = "btnView"
        Me.btnView.Tag = "t000315"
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
        'btnRefresh
        '
        Me.btnRefresh.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = My.Resources.Resources.Refresh
        resources.ApplyResources(Me.btnRefresh, "btnRefresh")
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Tag = "t000101"
        '
        'InfoPanelHeadingControl1
        '
        resources.ApplyResources(Me.InfoPanelHeadingControl1, "InfoPanelHeadingControl1")
        Me.InfoPanelHeadingControl1.HeadingText = "Anbaugeräte für Erika Muster"
        Me.InfoPanelHeadingControl1.Name = "InfoPanelHeadingControl1"
        Me.InfoPanelHeadingControl1.Tag = "t000320"
        '
        'AttachmentsInfoPanel
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.gridViewAttachments)
        Me.Controls.Add(Me.PlainBindingNavigator1)
        Me.Controls.Add(Me.InfoPanelHeadingControl1)
        Me.Name = "AttachmentsInfoPanel"
        CType(Me.bsAttachments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridViewAttachments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PlainBindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PlainBindingNavigator1.ResumeLayout(False)
        Me.PlainBindingNavigator1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bsAttachments As System.Windows.Forms.BindingSource
    Friend WithEvents gridViewAttachments As System.Windows.Forms.DataGridView
    Friend WithEvents btnAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnView As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveNextItem1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveFirstItem1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PlainBindingNavigator1 As CalibrationRecall4.PlainBindingNavigator
    Friend WithEvents InfoPanelHeadingControl1 As CalibrationRecall4.InfoPanelHeadingControl
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton

End Class
