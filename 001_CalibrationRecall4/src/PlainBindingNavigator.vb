' Gives a BindingNavigator a flat look. The constructor hides the grip and installs the nested
' renderer, which turns off rounded edges and, after the base border, draws a one-pixel grey line
' along the strip's bottom pixel row.
Imports System.Windows.Forms
Imports System.Drawing

Public Class PlainBindingNavigator
    Inherits BindingNavigator

    Public Sub New()
        MyBase.New()
        GripStyle = ToolStripGripStyle.Hidden
        Renderer = New CustomToolstripRenderer
    End Sub

    Public Class CustomToolstripRenderer
        Inherits ToolStripProfessionalRenderer
        Public Sub New()
            RoundedEdges = False
        End Sub

        Protected Overrides Sub OnRenderToolStripBorder(ByVal e As System.Windows.Forms.ToolStripRenderEventArgs)
            MyBase.OnRenderToolStripBorder(e)
            Using p As New Pen(Color.FromArgb(198, 195, 198), 1)
                e.Graphics.DrawLine(p, 0, e.ToolStrip.Height - 1, e.ToolStrip.Width, e.ToolStrip.Height - 1)
            End Using
        End Sub

    End Class
End Class
