<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class QueryMaintenanceControl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(QueryMaintenanceControl))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.linkLabelEdit = New System.Windows.Forms.LinkLabel()
        Me.linkLabelDelete = New System.Windows.Forms.LinkLabel()
        Me.linkLabelNew = New System.Windows.Forms.LinkLabel()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.linkLabelEdit, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.linkLabelDelete, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.linkLabelNew, 1, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'linkLabelEdit
        '
        resources.ApplyResources(Me.linkLabelEdit, "linkLabelEdit")
        Me.linkLabelEdit.Name = "linkLabelEdit"
        Me.linkLabelEdit.TabStop = True
        Me.linkLabelEdit.Tag = "t000095"
        '
        'linkLabelDelete
        '
        resources.ApplyResources(Me.linkLabelDelete, "linkLabelDelete")
        Me.linkLabelDelete.Name = "linkLabelDelete"
        Me.linkLabelDelete.TabStop = True
        Me.linkLabelDelete.Tag = "t000096"
        '
        'linkLabelNew
        '
        resources.ApplyResources(Me.linkLabelNew, "linkLabelNew")
        Me.linkLabelNew.Name = "linkLabelNew"
        Me.linkLabelNew.TabStop = True
        Me.linkLabelNew.Tag = "t000094"
        '
        'QueryMaintenanceControl
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "QueryMaintenanceControl"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents linkLabelEdit As System.Windows.Forms.LinkLabel
    Friend WithEvents linkLabelDelete As System.Windows.Forms.LinkLabel
    Friend WithEvents linkLabelNew As System.Windows.Forms.LinkLabel

End Class
