<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GageReportFilter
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GageReportFilter))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.Grp_FindOverdue = New System.Windows.Forms.GroupBox
        Me.btn_filter = New System.Windows.Forms.Button
        Me.rdb_filteredlist = New System.Windows.Forms.RadioButton
        Me.rdb_allgagelist = New System.Windows.Forms.RadioButton
        Me.Panel1.SuspendLayout()
        Me.Grp_FindOverdue.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.DateTimePicker1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Grp_FindOverdue)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.DateTimePicker1, "DateTimePicker1")
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Value = New Date(2007, 12, 6, 0, 0, 0, 0)
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.Label1.Tag = "t000422"
        '
        'Grp_FindOverdue
        '
        Me.Grp_FindOverdue.Controls.Add(Me.btn_filter)
        Me.Grp_FindOverdue.Controls.Add(Me.rdb_filteredlist)
        Me.Grp_FindOverdue.Controls.Add(Me.rdb_allgagelist)
        Me.Grp_FindOverdue.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Grp_FindOverdue, "Grp_FindOverdue")
        Me.Grp_FindOverdue.Name = "Grp_FindOverdue"
        Me.Grp_FindOverdue.TabStop = False
        Me.Grp_FindOverdue.Tag = "t000418"
        '
        'btn_filter
        '
        resources.ApplyResources(Me.btn_filter, "btn_filter")
        Me.btn_filter.Name = "btn_filter"
        Me.btn_filter.Tag = "t000421"
        Me.btn_filter.UseVisualStyleBackColor = True
        '
        'rdb_filteredlist
        '
        resources.ApplyResources(Me.rdb_filteredlist, "rdb_filteredlist")
        Me.rdb_filteredlist.Name = "rdb_filteredlist"
        Me.rdb_filteredlist.Tag = "t000420"
        Me.rdb_filteredlist.UseVisualStyleBackColor = True
        '
        'rdb_allgagelist
        '
        resources.ApplyResources(Me.rdb_allgagelist, "rdb_allgagelist")
        Me.rdb_allgagelist.Checked = True
        Me.rdb_allgagelist.Name = "rdb_allgagelist"
        Me.rdb_allgagelist.TabStop = True
        Me.rdb_allgagelist.Tag = "t000419"
        Me.rdb_allgagelist.UseVisualStyleBackColor = True
        '
        'GageReportFilter
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Name = "GageReportFilter"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Grp_FindOverdue.ResumeLayout(False)
        Me.Grp_FindOverdue.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Grp_FindOverdue As System.Windows.Forms.GroupBox
    Friend WithEvents rdb_allgagelist As System.Windows.Forms.RadioButton
    Friend WithEvents btn_filter As System.Windows.Forms.Button
    Friend WithEvents rdb_filteredlist As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker

End Class
