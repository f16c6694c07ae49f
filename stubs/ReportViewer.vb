' Stand-in for Microsoft ReportViewer (Microsoft.Reporting.WinForms), a renderer not rebuilt here:
' RefreshReport shows the report's title and its data sources' rows as tables, with the columns
' and captions its definition names where it has one.
Imports System.Xml

Namespace Microsoft.Reporting.WinForms

    Public Class ReportDataSource
        Public Property Name As String = ""
        Public Property Value As Object

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal value As Object)
            Me.Name = name
            Me.Value = value
        End Sub
    End Class

    Public Enum ParameterDataType
        [Boolean]
        [DateTime]
        [Integer]
        [Float]
        [String]
    End Enum

    Public Class ReportParameterInfo
        Public Property Name As String
        Public Property DataType As ParameterDataType
        Public ReadOnly Property Values As New List(Of String)
    End Class

    Public Class ReportParameterInfoCollection
        Inherits System.Collections.ObjectModel.Collection(Of ReportParameterInfo)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As ReportParameterInfo
            Get
                Return Me.FirstOrDefault(Function(p) p.Name = name)
            End Get
        End Property
    End Class

    Public Class SubreportProcessingEventArgs
        Inherits EventArgs
        Public Property ReportPath As String
        Public ReadOnly Property Parameters As New ReportParameterInfoCollection
        Public ReadOnly Property DataSources As New List(Of ReportDataSource)
        Public ReadOnly Property DataSourceNames As New List(Of String)
    End Class

    Public Delegate Sub SubreportProcessingEventHandler(ByVal sender As Object, ByVal e As SubreportProcessingEventArgs)

    Public Class ReportErrorEventArgs
        Inherits EventArgs
        Public Property Exception As Exception
        Public Property Handled As Boolean

        Public Sub New(ByVal ex As Exception)
            Exception = ex
        End Sub
    End Class

    Public Class LocalReport
        Public Property ReportPath As String = ""
        Public Property ReportEmbeddedResource As String = ""
        Public ReadOnly Property DataSources As New List(Of ReportDataSource)
        Friend Definition As String
        Public Event SubreportProcessing As SubreportProcessingEventHandler

        Public Sub LoadReportDefinition(ByVal stream As IO.Stream)
            Using reader As New IO.StreamReader(stream, True)
                Definition = reader.ReadToEnd()
            End Using
        End Sub

        ' The report definition: loaded, embedded in the program, or a file.
        Friend Function ReadDefinition() As XmlDocument
            Dim xml = Definition
            If xml Is Nothing AndAlso ReportEmbeddedResource <> "" Then
                Using s = Global.System.Reflection.Assembly.GetEntryAssembly().GetManifestResourceStream(ReportEmbeddedResource)
                    If s Is Nothing Then Throw New IO.FileNotFoundException("The report definition '" & ReportEmbeddedResource & "' could not be found.")
                    Using r As New IO.StreamReader(s, True)
                        xml = r.ReadToEnd()
                    End Using
                End Using
            End If
            If xml Is Nothing AndAlso ReportPath <> "" Then xml = IO.File.ReadAllText(ReportPath)
            If xml Is Nothing Then Return Nothing
            Dim doc As New XmlDocument()
            doc.LoadXml(xml)
            Return doc
        End Function
    End Class

    Public Class ReportViewer
        Inherits UserControl

        Private ReadOnly _text As New System.Windows.Forms.TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill, .WordWrap = False, .Font = New Font(FontFamily.GenericMonospace, 9.0!)}
        Public Property LocalReport As New LocalReport
        Public Event ReportError(ByVal sender As Object, ByVal e As ReportErrorEventArgs)

        Public Sub New()
            Controls.Add(_text)
        End Sub

        Public ReadOnly Property RenderedText As String
            Get
                Return _text.Text
            End Get
        End Property

        Public Sub Reset()
            LocalReport = New LocalReport
            _text.Text = ""
        End Sub

        Public Sub RefreshReport()
            Try
                _text.Text = Render(LocalReport.ReadDefinition())
            Catch ex As Exception
                _text.Text = ""
                RaiseEvent ReportError(Me, New ReportErrorEventArgs(ex))
            End Try
        End Sub

        Private Function Render(ByVal definition As XmlDocument) As String
            Dim sb As New Text.StringBuilder()
            Dim columns As New List(Of KeyValuePair(Of String, String))
            If definition IsNot Nothing Then
                Dim title = definition.SelectNodes("//*[local-name()='Textbox' and contains(@Name,'Heading')]//*[local-name()='Value']")
                For Each t As XmlNode In title
                    sb.AppendLine(t.InnerText)
                Next
                Dim fields = definition.SelectNodes("//*[local-name()='Field']")
                For Each f As XmlElement In fields
                    Dim df = f.SelectSingleNode("*[local-name()='DataField']")
                    Dim caption = definition.SelectSingleNode(String.Format("//*[local-name()='Textbox'][@Name='{0}_Header']//*[local-name()='Value']", f.GetAttribute("Name")))
                    columns.Add(New KeyValuePair(Of String, String)(If(df Is Nothing, f.GetAttribute("Name"), df.InnerText), If(caption Is Nothing, f.GetAttribute("Name"), caption.InnerText)))
                Next
            End If
            For Each source In LocalReport.DataSources
                Dim table As DataTable = Nothing
                Dim rows As IEnumerable(Of DataRow) = Nothing
                Dim value = source.Value
                If TypeOf value Is BindingSource Then value = DirectCast(value, BindingSource).List
                If TypeOf value Is DataTable Then
                    table = DirectCast(value, DataTable)
                    rows = table.Rows.Cast(Of DataRow)()
                ElseIf TypeOf value Is DataView Then
                    table = DirectCast(value, DataView).Table
                    rows = DirectCast(value, DataView).Cast(Of DataRowView)().Select(Function(v) v.Row)
                End If
                If table Is Nothing Then Continue For
                Dim cols = If(columns.Count > 0, columns.Where(Function(c) table.Columns.Contains(c.Key)).ToList(),
                              table.Columns.Cast(Of DataColumn)().Select(Function(c) New KeyValuePair(Of String, String)(c.ColumnName, c.ColumnName)).ToList())
                sb.AppendLine()
                sb.AppendLine(String.Join(vbTab, cols.Select(Function(c) c.Value)))
                For Each row In rows
                    sb.AppendLine(String.Join(vbTab, cols.Select(Function(c) If(TypeOf row(c.Key) Is Date, CDate(row(c.Key)).ToShortDateString(), Convert.ToString(row(c.Key))))))
                Next
            Next
            Return sb.ToString()
        End Function
    End Class

End Namespace
