' Stand-in for ActiveReports' rendered document and its viewer: a Document is a list of pages,
' each page the lines of text that Run laid out of the report's sections.
Namespace DataDynamics.ActiveReports.Document

    ''' <summary>
    ''' Holds only text lines and cells, where an ActiveReports page holds the drawn items of the
    ''' page.
    ''' </summary>
    Public Class Page
        Public ReadOnly Property Lines As New List(Of String)
        ' The texts of each line, one cell a control, for the sheet export.
        Friend ReadOnly Cells As New List(Of String())
    End Class

    Public Class Document
        Public ReadOnly Property Pages As New List(Of Page)
        Friend PaperWidth As Single = 8.5!
        Friend PaperHeight As Single = 11.0!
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

    ' Shows the document's pages one below the other, as sheets of paper with their lines of
    ' text, under the toolbar.
    Public Class Viewer
        Inherits System.Windows.Forms.UserControl

        Private ReadOnly _scroller As New System.Windows.Forms.Panel With {.AutoScroll = True, .Dock = System.Windows.Forms.DockStyle.Fill, .BackColor = SystemColors.AppWorkspace}
        Private ReadOnly _sheets As New Sheets
        Private _document As DataDynamics.ActiveReports.Document.Document

        Public ReadOnly Property Toolbar As New DataDynamics.ActiveReports.Toolbar.Toolbar

        Public Sub New()
            ' The toolbar starts with thirty empty entries and no working buttons, unlike the
            ' ActiveReports viewer, whose toolbar comes with its print, zoom and page tools; only
            ' PlaceHolder entries are ever shown.
            For i As Integer = 0 To 29
                Toolbar.Tools.Add(Nothing)
            Next
            Toolbar.ToolStrip.Dock = System.Windows.Forms.DockStyle.Top
            _scroller.Controls.Add(_sheets)
            Controls.Add(_scroller)
            Controls.Add(Toolbar.ToolStrip)
        End Sub

        ''' <summary>
        ''' Setting a document redraws it as text on plain sheets; there is no zoom, page navigation
        ''' or printing.
        ''' </summary>
        Public Property Document As DataDynamics.ActiveReports.Document.Document
            Get
                Return _document
            End Get
            Set(value As DataDynamics.ActiveReports.Document.Document)
                _document = value
                ShowTools()
                _sheets.Show(value)
            End Set
        End Property

        ' Tools added as place holders show their control on the toolbar, left to right, as wide
        ' as the control or the widest of the controls it holds wants to be.
        Private Sub ShowTools()
            Dim wanted As Func(Of System.Windows.Forms.Control, Integer) = Function(c) c.Controls.Cast(Of System.Windows.Forms.Control)().Select(Function(x) wanted(x)).Concat({c.Width, c.PreferredSize.Width}).Max()
            Dim left = 0
            For Each ph In Toolbar.Tools.OfType(Of DataDynamics.ActiveReports.Toolbar.PlaceHolder)().Where(Function(p) p.Control IsNot Nothing)
                ph.Control.SetBounds(left, 0, wanted(ph.Control), Toolbar.ToolStrip.Height)
                left += ph.Control.Width
                Controls.Add(ph.Control)
                ph.Control.BringToFront()
            Next
        End Sub

        Private Class Sheets
            Inherits System.Windows.Forms.Control

            Private ReadOnly _font As New Font(FontFamily.GenericMonospace, 9.0!)
            Private _document As DataDynamics.ActiveReports.Document.Document
            Private _char As SizeF

            Public Sub New()
                DoubleBuffered = True
                Location = New Point(0, 0)
            End Sub

            Private ReadOnly Property Sheet As Size
                Get
                    Return New Size(CInt(_document.PaperWidth * DataDynamics.ActiveReports.Renderer.CharsPerInch * _char.Width), CInt(_document.PaperHeight * DataDynamics.ActiveReports.Renderer.LinesPerInch * _char.Height))
                End Get
            End Property

            Public Overloads Sub Show(ByVal document As DataDynamics.ActiveReports.Document.Document)
                _document = document
                Using g = CreateGraphics()
                    _char = g.MeasureString("MMMMMMMMMM", _font, PointF.Empty, StringFormat.GenericTypographic)
                    _char.Width /= 10
                    _char.Height = _font.GetHeight(g)
                End Using
                Size = If(document Is Nothing, Size.Empty, New Size(Sheet.Width + 40, document.Pages.Count * (Sheet.Height + 20) + 20))
                Invalidate()
            End Sub

            Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
                If _document Is Nothing Then Return
                Dim top = 20
                For Each page In _document.Pages
                    Dim sheet As New Rectangle(New Point(20, top), Me.Sheet)
                    e.Graphics.FillRectangle(Brushes.White, sheet)
                    e.Graphics.DrawRectangle(Pens.Black, sheet)
                    For i = 0 To page.Lines.Count - 1
                        e.Graphics.DrawString(page.Lines(i), _font, Brushes.Black, sheet.X + DataDynamics.ActiveReports.Renderer.CharsPerInch * _char.Width, sheet.Y + (DataDynamics.ActiveReports.Renderer.LinesPerInch + i) * _char.Height, StringFormat.GenericTypographic)
                    Next
                    top += sheet.Height + 20
                Next
            End Sub
        End Class
    End Class

End Namespace
