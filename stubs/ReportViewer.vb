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
        Private _resource As String = ""
        Private _resourceAssembly As Global.System.Reflection.Assembly
        Public Property ReportPath As String = ""
        Public ReadOnly Property DataSources As New List(Of ReportDataSource)
        Private _definition As Byte()
        Public Event SubreportProcessing As SubreportProcessingEventHandler

        ' The name of a report definition embedded in the assembly that names it.
        Public Property ReportEmbeddedResource As String
            Get
                Return _resource
            End Get
            <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>
            Set(ByVal value As String)
                _resource = value
                _resourceAssembly = Global.System.Reflection.Assembly.GetCallingAssembly()
            End Set
        End Property

        Public Sub LoadReportDefinition(ByVal stream As IO.Stream)
            Dim copy As New IO.MemoryStream()
            stream.CopyTo(copy)
            _definition = copy.ToArray()
        End Sub

        ' The report definition: loaded, embedded in the program, or a file; the XML reader finds
        ' its encoding.
        Friend Function ReadDefinition() As XmlDocument
            Dim doc As New XmlDocument()
            If _definition IsNot Nothing Then
                doc.Load(New IO.MemoryStream(_definition))
            ElseIf _resource <> "" Then
                Using s = _resourceAssembly.GetManifestResourceStream(_resource)
                    If s Is Nothing Then Throw New IO.FileNotFoundException("The report definition '" & _resource & "' could not be found.")
                    doc.Load(s)
                End Using
            ElseIf ReportPath <> "" Then
                doc.Load(ReportPath)
            Else
                Return Nothing
            End If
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

        Public Sub Reset()
            LocalReport = New LocalReport
            _text.Text = ""
        End Sub

        Public Sub RefreshReport()
            Try
                ' Rendering here never raises SubreportProcessing, so handlers attached to that
                ' event do not run. The real LocalReport raises it for each subreport it
                ' processes.
                _text.Text = Render(LocalReport.ReadDefinition())
            Catch ex As Exception
                _text.Text = ""
                ' Handled is never read back: after any failure the text is cleared and nothing is
                ' shown. The real viewer displays the error message itself unless a handler sets
                ' Handled to True.
                RaiseEvent ReportError(Me, New ReportErrorEventArgs(ex))
            End Try
        End Sub

        ' The title is the body's own text boxes; each table of the definition lists its data set's
        ' rows under its header row, a column for each detail cell "=Fields!Name.Value" (in the
        ' cell's Format, if it has one). With no definition, each data source is listed whole.
        Private Function Render(ByVal definition As XmlDocument) As String
            Dim sb As New Text.StringBuilder()
            If definition Is Nothing Then
                For Each source In LocalReport.DataSources
                    Dim rows = SourceRows(source)
                    If rows Is Nothing Then Continue For
                    Dim names = rows.Item1.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName).ToList()
                    WriteTable(sb, names, names.Select(Function(n) New KeyValuePair(Of String, String)(n, "")).ToList(), rows.Item2)
                Next
                Return sb.ToString()
            End If
            Dim ns As New XmlNamespaceManager(definition.NameTable)
            ns.AddNamespace("r", definition.DocumentElement.NamespaceURI)
            For Each t As XmlNode In definition.SelectNodes("/r:Report/r:Body/r:ReportItems/r:Textbox/r:Value", ns)
                sb.AppendLine(t.InnerText)
            Next
            For Each table As XmlElement In definition.SelectNodes("//r:Table", ns)
                Dim setName = table.SelectSingleNode("r:DataSetName", ns)
                Dim source = LocalReport.DataSources.FirstOrDefault(Function(d) setName Is Nothing OrElse d.Name = setName.InnerText)
                Dim rows = If(source Is Nothing, Nothing, SourceRows(source))
                If rows Is Nothing Then Continue For
                Dim captions = table.SelectNodes("r:Header//r:TableCell//r:Value", ns).Cast(Of XmlNode)().Select(Function(v) v.InnerText).ToList()
                Dim fields As New List(Of KeyValuePair(Of String, String))
                For Each box As XmlElement In table.SelectNodes("r:Details//r:TableCell//r:Textbox", ns)
                    Dim value = box.SelectSingleNode("r:Value", ns).InnerText.Trim()
                    Dim format = box.SelectSingleNode("r:Style/r:Format", ns)
                    If value.StartsWith("=Fields!") AndAlso value.EndsWith(".Value") Then fields.Add(New KeyValuePair(Of String, String)(value.Substring(8, value.Length - 14), If(format Is Nothing, "", format.InnerText)))
                Next
                WriteTable(sb, captions, fields.Where(Function(f) rows.Item1.Columns.Contains(f.Key)).ToList(), rows.Item2)
            Next
            Return sb.ToString()
        End Function

        Private Shared Function SourceRows(ByVal source As ReportDataSource) As Tuple(Of DataTable, IEnumerable(Of DataRow))
            Dim value = source.Value
            If TypeOf value Is BindingSource Then value = DirectCast(value, BindingSource).List
            If TypeOf value Is DataTable Then Return Tuple.Create(DirectCast(value, DataTable), DirectCast(value, DataTable).Rows.Cast(Of DataRow)())
            If TypeOf value Is DataView Then Return Tuple.Create(DirectCast(value, DataView).Table, DirectCast(value, DataView).Cast(Of DataRowView)().Select(Function(v) v.Row))
            ' Only a DataTable, a DataView, or a BindingSource whose List is one of these is
            ' listed; any other value, such as a list of objects, is skipped. The real
            ' ReportViewer also accepts any IEnumerable as a data source.
            Return Nothing
        End Function

        Private Shared Sub WriteTable(ByVal sb As Text.StringBuilder, ByVal captions As List(Of String), ByVal fields As List(Of KeyValuePair(Of String, String)), ByVal rows As IEnumerable(Of DataRow))
            sb.AppendLine()
            sb.AppendLine(String.Join(vbTab, captions))
            For Each row In rows
                sb.AppendLine(String.Join(vbTab, fields.Select(Function(f) CellText(row(f.Key), f.Value))))
            Next
        End Sub

        Private Shared Function CellText(ByVal value As Object, ByVal format As String) As String
            If format <> "" AndAlso TypeOf value Is IFormattable Then Return DirectCast(value, IFormattable).ToString(format, Globalization.CultureInfo.CurrentCulture)
            If TypeOf value Is Date Then Return CDate(value).ToShortDateString()
            Return Convert.ToString(value)
        End Function
    End Class

End Namespace
