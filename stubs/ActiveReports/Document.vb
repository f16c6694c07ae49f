' Stand-in for ActiveReports' rendered document, viewer and exports: a Document is a list of
' pages, each page the lines of text that Run laid out of the report's sections.
Namespace DataDynamics.ActiveReports.Document

    Public Class Page
        Public ReadOnly Property Lines As New List(Of String)
    End Class

    Public Class Document
        Public ReadOnly Property Pages As New List(Of Page)

        Public ReadOnly Property Text As String
            Get
                Return String.Join(Environment.NewLine, Pages.SelectMany(Function(p) p.Lines))
            End Get
        End Property
    End Class

End Namespace

Namespace DataDynamics.ActiveReports.Toolbar

    Public Class PlaceHolder
        Public Property Control As System.Windows.Forms.Control
        Public Property Id As Integer
    End Class

    Public Class Toolbar
        Public ReadOnly Property Tools As New List(Of Object)
        Public ReadOnly Property ToolStrip As New System.Windows.Forms.ToolStrip
    End Class

End Namespace

Namespace DataDynamics.ActiveReports.Viewer

    Public Class Viewer
        Inherits System.Windows.Forms.UserControl

        Private ReadOnly _pages As New System.Windows.Forms.TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = System.Windows.Forms.ScrollBars.Both, .Dock = System.Windows.Forms.DockStyle.Fill, .Font = New Font(FontFamily.GenericMonospace, 9.0!), .WordWrap = False}
        Private _document As DataDynamics.ActiveReports.Document.Document

        Public ReadOnly Property Toolbar As New DataDynamics.ActiveReports.Toolbar.Toolbar

        Public Sub New()
            For i As Integer = 0 To 29
                Toolbar.Tools.Add(Nothing)
            Next
            Toolbar.ToolStrip.Dock = System.Windows.Forms.DockStyle.Top
            Controls.Add(_pages)
            Controls.Add(Toolbar.ToolStrip)
        End Sub

        Public Property Document As DataDynamics.ActiveReports.Document.Document
            Get
                Return _document
            End Get
            Set(value As DataDynamics.ActiveReports.Document.Document)
                _document = value
                ShowTools()
                _pages.Text = If(value Is Nothing, "", String.Join(Environment.NewLine & New String("-"c, 60) & Environment.NewLine, value.Pages.Select(Function(p) String.Join(Environment.NewLine, p.Lines))))
            End Set
        End Property

        ' Tools added as place holders show their control in the viewer's tool strip.
        Private Sub ShowTools()
            For Each ph In Toolbar.Tools.OfType(Of DataDynamics.ActiveReports.Toolbar.PlaceHolder)()
                If ph.Control IsNot Nothing AndAlso Not Toolbar.ToolStrip.Items.OfType(Of System.Windows.Forms.ToolStripControlHost).Any(Function(h) h.Control Is ph.Control) Then
                    Toolbar.ToolStrip.Items.Add(New System.Windows.Forms.ToolStripControlHost(ph.Control))
                End If
            Next
        End Sub
    End Class

End Namespace
