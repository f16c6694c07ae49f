Imports System.Globalization

Namespace Rdl

    ''' <summary>
    ''' A column of a generated list report: the data field, its header caption and its width in
    ''' inches.
    ''' </summary>
    Public Class RdlFieldInfo
        ''' <summary>
        ''' Each field name appears three times in the output: as a data-set field, in the detail
        ''' expression "=Fields!&lt;name&gt;.Value", and as the detail textbox name. The header
        ''' textbox takes the same name plus "_Header".
        ''' </summary>
        Public Property FieldName As String
        Public Property Caption As String
        Public Property Visible As Boolean
        ''' <summary>
        ''' Given in inches. Each column's width is written as-is, and the sum of all widths becomes
        ''' the report width.
        ''' </summary>
        Public Property Width As Decimal
        ''' <summary>
        ''' When this is left empty, the detail cell gets no Style element.
        ''' </summary>
        Public Property FormatString As String = String.Empty

        Public Sub New(ByVal fieldName As String, ByVal caption As String, ByVal visible As Boolean, ByVal width As Decimal)
            Me.FieldName = fieldName
            Me.Caption = caption
            Me.Visible = visible
            Me.Width = width
        End Sub
    End Class

    ''' <summary>
    ''' Writes an RDL report definition: a heading, then a table of the data set "MyData" with a
    ''' header row of the captions and a detail row of the fields.
    ''' </summary>
    Public Class RdlGenerator
        Private Shared ReadOnly ns As XNamespace = "http://schemas.microsoft.com/sqlserver/reporting/2005/01/reportdefinition"
        Private ReadOnly _fields As List(Of RdlFieldInfo)
        Public Property HeadingText As String

        Public Sub New(ByVal fields As List(Of RdlFieldInfo))
            ' Invisible fields are dropped once, here. Changing Visible after construction does
            ' not change the report.
            _fields = fields.Where(Function(f) f.Visible).ToList()
        End Sub

        Private Shared Function Inches(ByVal value As Decimal) As String
            ' The invariant culture keeps the decimal point as "." whatever culture the thread
            ' has. For example, 1.5 gives "1.5in", 2 gives "2in", and 0.12345 rounds to "0.123in".
            Return value.ToString("0.###", CultureInfo.InvariantCulture) & "in"
        End Function

        Private Shared Function Cell(ByVal name As String, ByVal value As String, ByVal format As String) As XElement
            Dim box = New XElement(ns + "Textbox", New XAttribute("Name", name), New XElement(ns + "Value", value))
            ' Only detail cells pass a format; header cells pass Nothing, so captions are never
            ' formatted.
            If Not String.IsNullOrEmpty(format) Then box.Add(New XElement(ns + "Style", New XElement(ns + "Format", format)))
            Return New XElement(ns + "TableCell", New XElement(ns + "ReportItems", box))
        End Function

        Public Function GetXml() As String
            ' The header and the details are each one table row 0.25in high, built by this same
            ' function.
            Dim row = Function(cells As IEnumerable(Of XElement)) New XElement(ns + "TableRows", New XElement(ns + "TableRow", New XElement(ns + "Height", "0.25in"), New XElement(ns + "TableCells", cells)))
            Dim table = New XElement(ns + "Table", New XAttribute("Name", "ListTable"),
                New XElement(ns + "DataSetName", "MyData"),
                New XElement(ns + "TableColumns", _fields.Select(Function(f) New XElement(ns + "TableColumn", New XElement(ns + "Width", Inches(f.Width))))),
                New XElement(ns + "Header", row(_fields.Select(Function(f) Cell(f.FieldName & "_Header", f.Caption, Nothing)))),
                New XElement(ns + "Details", row(_fields.Select(Function(f) Cell(f.FieldName, "=Fields!" & f.FieldName & ".Value", f.FormatString)))))
            Dim body As New XElement(ns + "ReportItems")
            ' With no heading text, the table is the body's only report item.
            If Not String.IsNullOrEmpty(HeadingText) Then
                body.Add(New XElement(ns + "Textbox", New XAttribute("Name", "Heading"), New XElement(ns + "Value", HeadingText)))
            End If
            body.Add(table)
            ' The total width is the sum of the column widths. For example, widths 1.5 and 2 give
            ' "3.5in"; with no visible fields the sum is 0, giving "0in".
            Dim report = New XElement(ns + "Report",
                New XElement(ns + "DataSets", New XElement(ns + "DataSet", New XAttribute("Name", "MyData"),
                    New XElement(ns + "Fields", _fields.Select(Function(f) New XElement(ns + "Field", New XAttribute("Name", f.FieldName), New XElement(ns + "DataField", f.FieldName)))))),
                New XElement(ns + "Body", body, New XElement(ns + "Height", "2in")),
                New XElement(ns + "Width", Inches(_fields.Sum(Function(f) f.Width))))
            ' XElement.ToString writes indented XML without an XML declaration.
            Return report.ToString()
        End Function
    End Class

End Namespace
