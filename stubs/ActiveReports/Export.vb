' Stand-in for ActiveReports' PDF and Excel exports: a text PDF of the document's pages, and a
' SpreadsheetML sheet with a row for each line and a cell for each of its texts.
Imports System.IO
Imports System.Text

Namespace DataDynamics.ActiveReports.Export.Pdf
    Public Class PdfExport
        ' The report's paper, 1 inch margins, Courier 10 pt on 12 pt lines: the renderer's 12
        ' characters to the inch and 6 lines to the inch.
        Public Sub Export(ByVal document As DataDynamics.ActiveReports.Document.Document, ByVal fileName As String)
            ' Writes only the page texts in Courier, unlike ActiveReports' PDF export, which keeps
            ' the report's fonts, lines and images.
            Dim enc = Encoding.GetEncoding(1252)
            Dim objects As New List(Of String) From {"<< /Type /Catalog /Pages 2 0 R >>", "", "<< /Type /Font /Subtype /Type1 /BaseFont /Courier /Encoding /WinAnsiEncoding >>"}
            Dim pageIds As New List(Of Integer)
            For Each page In document.Pages
                Dim content As New StringBuilder(String.Format("BT /F1 10 Tf 12 TL 72 {0} Td" & vbLf, CInt(document.PaperHeight * 72) - 72))
                For Each line In page.Lines
                    content.Append("(" & line.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)") & ") '" & vbLf)
                Next
                content.Append("ET")
                objects.Add(String.Format("<< /Length {0} >>" & vbLf & "stream" & vbLf & "{1}" & vbLf & "endstream", enc.GetByteCount(content.ToString()), content))
                objects.Add(String.Format("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 {1} {2}] /Resources << /Font << /F1 3 0 R >> >> /Contents {0} 0 R >>", objects.Count, CInt(document.PaperWidth * 72), CInt(document.PaperHeight * 72)))
                pageIds.Add(objects.Count)
            Next
            objects(1) = String.Format("<< /Type /Pages /Kids [{0}] /Count {1} >>", String.Join(" ", pageIds.Select(Function(i) i & " 0 R")), pageIds.Count)
            Using fs As New FileStream(fileName, FileMode.Create)
                Dim offsets As New List(Of Long)
                Dim write = Sub(s As String)
                                Dim b = enc.GetBytes(s)
                                fs.Write(b, 0, b.Length)
                            End Sub
                write("%PDF-1.4" & vbLf)
                For i = 0 To objects.Count - 1
                    offsets.Add(fs.Position)
                    write(String.Format("{0} 0 obj" & vbLf & "{1}" & vbLf & "endobj" & vbLf, i + 1, objects(i)))
                Next
                Dim xref = fs.Position
                write(String.Format("xref" & vbLf & "0 {0}" & vbLf & "0000000000 65535 f " & vbLf, objects.Count + 1))
                For Each o In offsets
                    write(o.ToString("0000000000") & " 00000 n " & vbLf)
                Next
                write(String.Format("trailer" & vbLf & "<< /Size {0} /Root 1 0 R >>" & vbLf & "startxref" & vbLf & "{1}" & vbLf & "%%EOF" & vbLf, objects.Count + 1, xref))
            End Using
        End Sub
    End Class
End Namespace

Namespace DataDynamics.ActiveReports.Export.Xls
    ''' <summary>
    ''' Writes a SpreadsheetML XML file, not the binary workbook that ActiveReports' Excel export
    ''' writes, whatever extension fileName has.
    ''' </summary>
    Public Class XlsExport
        Public Sub Export(ByVal document As DataDynamics.ActiveReports.Document.Document, ByVal fileName As String)
            Dim sb As New StringBuilder()
            sb.AppendLine("<?xml version=""1.0""?><?mso-application progid=""Excel.Sheet""?>")
            sb.AppendLine("<Workbook xmlns=""urn:schemas-microsoft-com:office:spreadsheet"" xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet""><Worksheet ss:Name=""Report""><Table>")
            For Each cells In document.Pages.SelectMany(Function(p) p.Cells)
                sb.Append("<Row>")
                For Each cell In cells
                    sb.Append("<Cell><Data ss:Type=""String"">" & System.Security.SecurityElement.Escape(cell) & "</Data></Cell>")
                Next
                sb.AppendLine("</Row>")
            Next
            sb.AppendLine("</Table></Worksheet></Workbook>")
            File.WriteAllText(fileName, sb.ToString(), New UTF8Encoding(False))
        End Sub
    End Class
End Namespace
