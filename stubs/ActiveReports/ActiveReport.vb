' Stand-in for DataDynamics ActiveReports (a report renderer, not rebuilt here): the report,
' section and control classes that the program's rpt* classes and Reports.vb use.
Imports System.ComponentModel

Namespace DataDynamics.ActiveReports

    Public Class ActiveReport
        Inherits Component
        Implements ISupportInitialize

        Public Property MasterReport As Boolean = True
        Public Property PrintWidth As Single = 6.5!
        Public Property DataSource As Object
        Public Property DataMember As String = ""
        Public ReadOnly Property PageSettings As New PageSettings
        Public ReadOnly Property Sections As New SectionCollection
        Public ReadOnly Property StyleSheet As New List(Of DDCssLib.StyleSheetRule)
        Public ReadOnly Property Parameters As New ParameterCollection
        Public ReadOnly Property Document As New Document.Document

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' Reads only the plain XML format described in Layout.Load, unlike ActiveReports, which
        ''' loads its own RPX layout format.
        ''' </summary>
        Public Sub LoadLayout(ByVal reader As System.Xml.XmlReader)
            Layout.Load(Me, reader)
        End Sub

        ''' <summary>
        ''' Lays the report out as lines of monospaced text in Document.Pages, unlike ActiveReports,
        ''' whose Run draws the controls with their fonts, lines and pictures onto the pages.
        ''' </summary>
        Public Sub Run()
            Renderer.Run(Me)
        End Sub
    End Class

    Public Class PageSettings
        Public Property PaperHeight As Single = 11.0!
        Public Property PaperWidth As Single = 8.5!
        Public ReadOnly Property Margins As New Margins
    End Class

    Public Class Margins
        Public Property Top As Single = 1.0!
        Public Property Bottom As Single = 1.0!
    End Class

    Public Class SectionCollection
        Inherits System.Collections.ObjectModel.Collection(Of Section)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As Section
            Get
                Return Me.FirstOrDefault(Function(s) String.Equals(s.Name, name, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property
    End Class

    Public Class ControlCollection
        Inherits System.Collections.ObjectModel.Collection(Of ARControl)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As ARControl
            Get
                Return Me.FirstOrDefault(Function(c) String.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property

        Public Sub AddRange(ByVal controls As ARControl())
            For Each c In controls
                Add(c)
            Next
        End Sub
    End Class

    Public MustInherit Class Section
        Public Property Name As String = ""
        Public Property Height As Single
        Public ReadOnly Property Controls As New ControlCollection
    End Class

    Public Class PageHeader
        Inherits Section
    End Class

    Public Class PageFooter
        Inherits Section
    End Class

    Public Class ReportHeader
        Inherits Section
    End Class

    Public Class ReportFooter
        Inherits Section
    End Class

    Public Class Detail
        Inherits Section
        Public Property ColumnSpacing As Single
        Public Property KeepTogether As Boolean
    End Class

    Public Enum GroupKeepTogether
        None
        FirstDetail
        All
    End Enum

    Public Class GroupHeader
        Inherits Section
        Public Property DataField As String = ""
        Public Property GroupKeepTogether As GroupKeepTogether
    End Class

    Public Class GroupFooter
        Inherits Section
    End Class

    Public Enum LineStyle
        Solid
        Dash
        Dot
    End Enum

    Public Enum SizeModes
        Clip
        Stretch
        Zoom
    End Enum

    Public MustInherit Class ARControl
        Implements ISupportInitialize

        Public Property Name As String = ""
        Public Property Tag As Object
        Public Property Left As Single
        Public Property Top As Single
        Public Property Width As Single
        Public Property Height As Single

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class Label
        Inherits ARControl
        Public Property Text As String = ""
        Public Property DataField As String = ""
    End Class

    Public Class TextBox
        Inherits ARControl
        Public Property Text As String = ""
        Public Property DataField As String = ""
    End Class

    Public Class Line
        Inherits ARControl
        Public Property X1 As Single
        Public Property X2 As Single
        Public Property Y1 As Single
        Public Property Y2 As Single
        Public Property LineWeight As Single = 1.0!
        Public Property LineColor As Color = Color.Black
        Public Property LineStyle As LineStyle
    End Class

    Public Class Shape
        Inherits ARControl
        Public Property LineColor As Color = Color.Black
        Public Property LineWeight As Single = 1.0!
        Public Property RoundingRadius As Single
    End Class

    Public Class CrossSectionBox
        Inherits ARControl
        Public Property LineColor As Color = Color.Black
        Public Property LineWeight As Single = 1.0!
        Public Property Bottom As Single
        Public Property Right As Single
    End Class

    ''' <summary>
    ''' Holds ImageData, but the renderer never prints it, while ActiveReports draws the image on
    ''' the page.
    ''' </summary>
    Public Class Picture
        Inherits ARControl
        Public Property ImageData As System.IO.Stream
        Public Property SizeMode As SizeModes
    End Class

    Public Class SubReport
        Inherits ARControl
        Public Property Report As ActiveReport
    End Class

    Public Class Parameter
        Public Enum DataType
            [String]
            [Date]
            [Boolean]
            [Integer]
        End Enum

        Public Property Key As String = ""
        Public Property DefaultValue As String = ""
        Public Property Prompt As String = ""
        Public Property PromptUser As Boolean
        Public Property QueryCreated As Boolean
        Public Property Tag As Object
        Public Property Type As DataType
        Public Property Value As Object
    End Class

    Public Class ParameterCollection
        Inherits System.Collections.ObjectModel.Collection(Of Parameter)

        Default Public Overloads ReadOnly Property Item(ByVal key As String) As Parameter
            Get
                Return Me.FirstOrDefault(Function(p) p.Key = key)
            End Get
        End Property

        Public Sub AddRange(ByVal items As Parameter())
            For Each p In items
                Add(p)
            Next
        End Sub
    End Class

End Namespace

Namespace DDCssLib
    Public Class StyleSheetRule
        Public Property Css As String
        Public Property Name As String
        Public Property BasedOn As String

        Public Sub New(ByVal css As String, ByVal name As String)
            Me.New(css, name, "")
        End Sub

        Public Sub New(ByVal css As String, ByVal name As String, ByVal basedOn As String)
            Me.Css = css
            Me.Name = name
            Me.BasedOn = basedOn
        End Sub
    End Class
End Namespace
