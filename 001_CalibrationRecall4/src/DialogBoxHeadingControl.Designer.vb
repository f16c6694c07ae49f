<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogBoxHeadingControl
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
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.panelUpperLine = New System.Windows.Forms.Panel()
        Me.lblSubheading = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblHeading
        '
        Me.lblHeading.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHeading.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.lblHeading.Location = New System.Drawing.Point(0, 0)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(476, 25)
        Me.lblHeading.TabIndex = 15
        Me.lblHeading.Text = "Dialog Box Heading Goes Here"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'panelUpperLine
        '
        Me.panelUpperLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.panelUpperLine.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelUpperLine.Location = New System.Drawing.Point(0, 25)
        Me.panelUpperLine.Margin = New System.Windows.Forms.Padding(30, 1, 3, 2)
        Me.panelUpperLine.Name = "panelUpperLine"
        Me.panelUpperLine.Size = New System.Drawing.Size(476, 2)
        Me.panelUpperLine.TabIndex = 17
        '
        'lblSubheading
        '
        Me.lblSubheading.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSubheading.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubheading.ForeColor = System.Drawing.Color.DimGray
        Me.lblSubheading.Location = New System.Drawing.Point(0, 27)
        Me.lblSubheading.Margin = New System.Windows.Forms.Padding(0, 6, 3, 0)
        Me.lblSubheading.Name = "lblSubheading"
        Me.lblSubheading.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.lblSubheading.Size = New System.Drawing.Size(476, 27)
        Me.lblSubheading.TabIndex = 18
        Me.lblSubheading.Text = "Subheading"
        '
        'DialogBoxHeadingControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblSubheading)
        Me.Controls.Add(Me.panelUpperLine)
        Me.Controls.Add(Me.lblHeading)
        Me.Name = "DialogBoxHeadingControl"
        Me.Size = New System.Drawing.Size(476, 54)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Private WithEvents panelUpperLine As System.Windows.Forms.Panel
    Friend WithEvents lblSubheading As System.Windows.Forms.Label
End Class
