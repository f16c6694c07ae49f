Imports System.Windows.Forms

Public Class CollapsingToolstrip
    Inherits ToolStrip

    Friend WithEvents btnShowHide As ToolStripButton
    ''' <summary>
    ''' Whether the owning panel is currently shrunk; RefreshView picks the button text from it.
    ''' </summary>
    Private _collapsed As Boolean = False
    ''' <summary>
    ''' Panel height saved on collapse and restored on expand, e.g. 200 pixels shrunk to a 25-pixel
    ''' strip comes back to 200.
    ''' </summary>
    Private _parentHeight As Integer

    Public Sub New()
        MyBase.New()

        GripStyle = ToolStripGripStyle.Hidden

        btnShowHide = New ToolStripButton
        Items.Add(btnShowHide)

        btnShowHide.Alignment = ToolStripItemAlignment.Right
        btnShowHide.DisplayStyle = ToolStripItemDisplayStyle.Text

        RefreshView()
    End Sub

    Private Sub RefreshView()
        If _collapsed Then
            btnShowHide.Text = LanguageSupport.GetText("t000104")
        Else
            btnShowHide.Text = LanguageSupport.GetText("t000105")
        End If
    End Sub

    Private Function ParentPanel() As Panel
        If Not IsNothing(Parent) Then
            ' The strip sits inside a container whose own parent must be a Panel; DirectCast
            ' throws if it is another control type.
            Return DirectCast(Parent.Parent, Panel)
        End If
        Return Nothing
    End Function

    Private Sub btnShowHide_Click(sender As Object, e As EventArgs) Handles btnShowHide.Click
        If Not IsNothing(ParentPanel()) Then
            ' The state only flips when a panel is found, so the button does nothing without one.
            _collapsed = Not _collapsed

            If _collapsed Then
                'Collapse
                _parentHeight = ParentPanel().Height
                ParentPanel().Height = Me.Height
            Else
                'UnCollapse
                ParentPanel().Height = _parentHeight
            End If

            RefreshView()
        End If
    End Sub

End Class
