' Gives a ToolStrip the same flat look as the navigator: the grip is hidden and the nested
' renderer turns off rounded edges and draws a grey bottom line.
Imports System.Windows.Forms
Imports System.Drawing
Public Class PlainToolStrip
    Inherits ToolStrip

    Public Sub New()
        MyBase.New()
        GripStyle = ToolStripGripStyle.Hidden
        Renderer = New CustomToolstripRenderer
    End Sub

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'PlainToolStrip
        '
        Me.ResumeLayout(False)

    End Sub

    Public Class CustomToolstripRenderer
        Inherits ToolStripProfessionalRenderer
        Public Sub New()
            RoundedEdges = False
        End Sub

        Protected Overrides Sub OnRenderToolStripBorder(ByVal e As System.Windows.Forms.ToolStripRenderEventArgs)
            MyBase.OnRenderToolStripBorder(e)
            Using p As New Pen(Color.FromArgb(198, 195, 198), 1)
                ' Height - 1 is the last visible pixel row, so for a 25-pixel-high strip the line
                ' runs at y = 24 across the full width.
                e.Graphics.DrawLine(p, 0, e.ToolStrip.Height - 1, e.ToolStrip.Width, e.ToolStrip.Height - 1)
            End Using
        End Sub

    End Class
End Class
