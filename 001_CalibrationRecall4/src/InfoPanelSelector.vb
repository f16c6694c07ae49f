' Builds a tool strip that hides its grip and paints each button through a nested renderer as a
' vertical gradient with thin dark borders. On every background paint the renderer picks the
' gradient colors from the button's state. Three private functions climb the parent chain from the
' strip to a panel, then to another panel, then to the ViewBase that holds them. Each step returns
' Nothing when a link is missing, and the next step checks for that before going on.
Imports System.Drawing.Drawing2D

Public Class InfoPanelSelector
    Inherits ToolStrip

    Private _collapsed As Boolean = False
    Private _parentHeight As Integer

    Public Sub New()
        MyBase.New()
        GripStyle = ToolStripGripStyle.Hidden
        ' Every button background goes through the custom renderer below instead of the default
        ' professional look.
        Renderer = New CustomToolstripRenderer
        RefreshView()
    End Sub

    Private Sub RefreshView()

    End Sub

    ''' <summary>
    ''' Assumes any parent is a Panel, because CType throws an InvalidCastException for any other
    ''' container type.
    ''' </summary>
    Private Function ParentPanel() As Panel
        If Not IsNothing(Me.Parent) Then
            Return CType(Me.Parent, Panel)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Unlike ParentPanel, this checks the grandparent's type first, so a non-Panel grandparent
    ''' gives Nothing instead of an exception.
    ''' </summary>
    Private Function GrandParentPanel() As Panel
        If Not IsNothing(ParentPanel()) AndAlso TypeOf ParentPanel().Parent Is Panel Then
            Return CType(ParentPanel().Parent, Panel)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' The view sits three levels up: strip, then panel, then panel, then ViewBase.
    ''' </summary>
    Private Function CurrentView() As ViewBase
        If Not IsNothing(GrandParentPanel()) Then
            Return CType(GrandParentPanel().Parent, ViewBase)
        End If
        Return Nothing
    End Function


    Public Class CustomToolstripRenderer
        Inherits ToolStripProfessionalRenderer

        Private _startColor As Color = Color.White
        Private _endColor As Color = Color.FromArgb(168, 186, 212)
        Private _lines As Integer = 6
        Private _drawendline As Boolean = True

        Public Sub New()
            MyBase.New()
            ' Square corners, so the gradient fills reach the strip edges.
            Me.RoundedEdges = False

        End Sub


        Protected Overrides Sub OnRenderButtonBackground(ByVal e As System.Windows.Forms.ToolStripItemRenderEventArgs)
            ' The expand/collapse button gets no painted background at all.
            If e.Item.Name = "ExpandCollapseButton" Then
                Return
            End If
            Dim g = e.Graphics
            ' Item graphics are relative to the item, so the rectangle starts at the origin rather
            ' than at the item's position on the strip.
            Dim bounds As Rectangle = New Rectangle(Point.Empty, e.Item.Size)
            Dim startColor As Color = Color.FromArgb(179, 179, 178)
            Dim endColor As Color = Color.FromArgb(69, 69, 69)

            ' The cast assumes every painted item is a ToolStripButton, and any other item type
            ' throws here.
            Dim button As ToolStripButton = CType(e.Item, ToolStripButton)
            ' Pressed or checked wins over hover, so a checked button stays blue even while the
            ' mouse is over it.
            If button.Pressed OrElse button.Checked Then
                startColor = Color.FromArgb(0, 165, 229)
                endColor = Color.FromArgb(61, 104, 139)
            ElseIf button.Selected Then
                startColor = Color.FromArgb(188, 253, 183)
                endColor = Color.FromArgb(54, 171, 45)
            End If

            Dim brush As LinearGradientBrush = New LinearGradientBrush(bounds, startColor, endColor, LinearGradientMode.Vertical)
            Try
                g.FillRectangle(brush, bounds)
            Finally
                ' The brush holds a GDI handle, so it is released even if the fill throws.
                brush.Dispose()
            End Try

            ' Draw the button border
            g.DrawLine(SystemPens.ControlDarkDark, bounds.X, bounds.Y, (bounds.Width - 1), bounds.Y)
            g.DrawLine(SystemPens.ControlDarkDark, bounds.X, bounds.Height - 1, bounds.X + bounds.Width - 1, bounds.Height - 1)

            ' Each button draws its own right edge, but only a button within 10 pixels of the
            ' strip's left side draws a left edge. For example, with buttons at X=3 and X=60 the
            ' first gets both sides and the second relies on the first's right line, which avoids
            ' a doubled border.
            If (button.Bounds.X < 10) Then
                g.DrawLine(SystemPens.ControlDarkDark, bounds.X, bounds.Y, bounds.X, bounds.Height - 1)
            End If

            g.DrawLine(SystemPens.ControlDarkDark, bounds.X + (bounds.Width - 1), bounds.Y, bounds.X + (bounds.Width - 1), bounds.Height - 1)

        End Sub

    End Class


End Class
