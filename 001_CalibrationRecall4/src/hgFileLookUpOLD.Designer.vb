<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class hgFileLookUp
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
        Me.btnEditItems = New System.Windows.Forms.Button
        Me.btnViewSource = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.btnRemove = New System.Windows.Forms.Button
        Me.SuspendLayout()

        '
        'btnEditItems
        '
        Me.btnEditItems.Location = New System.Drawing.Point(200, 0)
        Me.btnEditItems.Name = "btnEditItems"
        Me.btnEditItems.Size = New System.Drawing.Size(26, 23)
        Me.btnEditItems.TabIndex = 0
        Me.btnEditItems.Text = "..."
        Me.btnEditItems.UseVisualStyleBackColor = True
        '
        'btnViewSource
        '
        Me.btnViewSource.Location = New System.Drawing.Point(225, 0)
        Me.btnViewSource.Name = "btnViewSource"
        Me.btnViewSource.Size = New System.Drawing.Size(71, 23)
        Me.btnViewSource.TabIndex = 0
        Me.btnViewSource.Tag = "t000115"
        Me.btnViewSource.Text = "View"
        Me.btnViewSource.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.TextBox1.Location = New System.Drawing.Point(0, 0)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(200, 20)
        Me.TextBox1.TabIndex = 1
        '
        'btnRemove
        '
        Me.btnRemove.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnRemove.Location = New System.Drawing.Point(302, 0)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(58, 23)
        Me.btnRemove.TabIndex = 2
        Me.btnRemove.Tag = "t000116"
        Me.btnRemove.Text = "Remove"
        Me.btnRemove.UseVisualStyleBackColor = True
        '
        'hgFileLookUp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.btnEditItems)
        Me.Controls.Add(Me.btnViewSource)
        Me.Name = "hgFileLookUp"
        Me.Size = New System.Drawing.Size(360, 23)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnEditItems As System.Windows.Forms.Button
    Friend WithEvents btnViewSource As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents btnRemove As System.Windows.Forms.Button

End Class
