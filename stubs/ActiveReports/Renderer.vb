' Stand-in for ActiveReports' engine: LoadLayout reads a plain XML layout, and Run binds the data
' source row by row and lays each section's label and text box texts out into pages of text.
Imports System.Globalization
Imports System.Xml

Namespace DataDynamics.ActiveReports

    Friend Module Layout
        ' <Report PaperWidth="8.5" PaperHeight="11">
        '   <Section Type="Detail" Name="Detail1" Height="0.3" DataField="">
        '     <Control Type="TextBox" Name="txtToolID" DataField="ToolID" Text="" Tag="" Left="0" Top="0" Width="1.5" />
        '   </Section>
        ' </Report>
        ' Type is PageHeader, PageFooter, ReportHeader, ReportFooter, GroupHeader (grouped on its
        ' DataField), GroupFooter or Detail; a control's Type is Label, TextBox, Line or SubReport.
        ' Positions and sizes are in inches.
        Friend Sub Load(ByVal rpt As ActiveReport, ByVal reader As XmlReader)
            Dim doc = New XmlDocument()
            doc.Load(reader)
            Dim root = doc.DocumentElement
            If root.HasAttribute("PaperWidth") Then rpt.PageSettings.PaperWidth = Number(root, "PaperWidth")
            If root.HasAttribute("PaperHeight") Then rpt.PageSettings.PaperHeight = Number(root, "PaperHeight")
            rpt.Sections.Clear()
            For Each s As XmlElement In root.SelectNodes("Section")
                Dim sect As Section
                Select Case s.GetAttribute("Type")
                    Case "PageHeader" : sect = New PageHeader
                    Case "PageFooter" : sect = New PageFooter
                    Case "ReportHeader" : sect = New ReportHeader
                    Case "ReportFooter" : sect = New ReportFooter
                    Case "GroupHeader" : sect = New GroupHeader With {.DataField = s.GetAttribute("DataField")}
                    Case "GroupFooter" : sect = New GroupFooter
                    Case Else : sect = New Detail
                End Select
                sect.Name = s.GetAttribute("Name")
                sect.Height = Number(s, "Height")
                For Each c As XmlElement In s.SelectNodes("Control")
                    Dim ctl As ARControl
                    Select Case c.GetAttribute("Type")
                        Case "Label" : ctl = New Label With {.Text = c.GetAttribute("Text"), .DataField = c.GetAttribute("DataField")}
                        Case "SubReport" : ctl = New SubReport
                        Case "Line" : ctl = New Line
                        Case Else : ctl = New TextBox With {.Text = c.GetAttribute("Text"), .DataField = c.GetAttribute("DataField")}
                    End Select
                    ctl.Name = c.GetAttribute("Name")
                    If c.HasAttribute("Tag") Then ctl.Tag = c.GetAttribute("Tag")
                    ctl.Left = Number(c, "Left")
                    ctl.Top = Number(c, "Top")
                    ctl.Width = Number(c, "Width")
                    ctl.Height = Number(c, "Height")
                    sect.Controls.Add(ctl)
                Next
                rpt.Sections.Add(sect)
            Next
        End Sub

        Private Function Number(ByVal e As XmlElement, ByVal name As String) As Single
            Dim v As Single
            Single.TryParse(e.GetAttribute(name), NumberStyles.Float, CultureInfo.InvariantCulture, v)
            Return v
        End Function
    End Module

    Friend Module Renderer
        ' A monospaced page: 12 characters to the inch across, 6 lines to the inch down.
        Friend Const CharsPerInch As Single = 12.0!
        Friend Const LinesPerInch As Single = 6.0!

        ' The printed lines of one section for one row: their texts, and the cells of each line.
        Private Class Block
            Public Row As DataRow
            Public ReadOnly Lines As New List(Of String)
            Public ReadOnly Cells As New List(Of String())
            Public Sub Add(ByVal other As Block, ByVal indent As String)
                Lines.AddRange(other.Lines.Select(Function(l) indent & l))
                Cells.AddRange(other.Cells)
            End Sub
        End Class

        Friend Function SourceTable(ByVal rpt As ActiveReport) As DataTable
            If TypeOf rpt.DataSource Is DataTable Then Return DirectCast(rpt.DataSource, DataTable)
            Dim ds = TryCast(rpt.DataSource, DataSet)
            If ds Is Nothing OrElse ds.Tables.Count = 0 Then Return Nothing
            If Not String.IsNullOrEmpty(rpt.DataMember) AndAlso ds.Tables.Contains(rpt.DataMember) Then Return ds.Tables(rpt.DataMember)
            Return ds.Tables(0)
        End Function

        ' Lays the body out and breaks it into pages, each with the page header (bound to the
        ' page's first row) and the page footer (bound to its last). A section's lines stay on one
        ' page unless they are longer than a page.
        Friend Sub Run(ByVal rpt As ActiveReport)
            Dim capacity = Math.Max(10, CInt((rpt.PageSettings.PaperHeight - rpt.PageSettings.Margins.Top - rpt.PageSettings.Margins.Bottom) * LinesPerInch))
            Dim headers = rpt.Sections.OfType(Of PageHeader)().ToList()
            Dim footers = rpt.Sections.OfType(Of PageFooter)().ToList()
            Dim footerLines = footers.Sum(Function(f) Band(rpt, f, Nothing).Lines.Count)
            rpt.Document.Pages.Clear()
            rpt.Document.PaperWidth = rpt.PageSettings.PaperWidth
            rpt.Document.PaperHeight = rpt.PageSettings.PaperHeight
            Dim page As Document.Page = Nothing
            Dim used = 0
            Dim lastRow As DataRow = Nothing
            Dim closePage = Sub()
                                For Each f In footers : Append(page, Band(rpt, f, lastRow)) : Next
                            End Sub
            Dim newPage = Sub(row As DataRow)
                              If page IsNot Nothing Then closePage()
                              page = New Document.Page
                              rpt.Document.Pages.Add(page)
                              used = 0
                              For Each h In headers : Append(page, Band(rpt, h, row)) : Next
                          End Sub
            For Each block In Body(rpt)
                If page Is Nothing OrElse (used > 0 AndAlso page.Lines.Count + block.Lines.Count + footerLines > capacity) Then newPage(block.Row)
                page.Cells.AddRange(block.Cells)
                For Each line In block.Lines
                    If used > 0 AndAlso page.Lines.Count + footerLines >= capacity Then newPage(block.Row)
                    page.Lines.Add(line)
                    used += 1
                Next
                If block.Row IsNot Nothing Then lastRow = block.Row
            Next
            If page Is Nothing Then newPage(Nothing)
            closePage()
        End Sub

        Private Sub Append(ByVal page As Document.Page, ByVal block As Block)
            page.Lines.AddRange(block.Lines)
            page.Cells.AddRange(block.Cells)
        End Sub

        ' The report header, then for each row its group footers and headers where a group's
        ' field changes and its details (with their sub-reports), then the last group footers and
        ' the report footer.
        Private Function Body(ByVal rpt As ActiveReport) As List(Of Block)
            Dim blocks As New List(Of Block)
            Dim table = SourceTable(rpt)
            Dim rows = If(table Is Nothing, New List(Of DataRow), table.Rows.Cast(Of DataRow)().Where(Function(r) r.RowState <> DataRowState.Deleted).ToList())
            Dim first = rows.FirstOrDefault()
            Dim groups = rpt.Sections.OfType(Of GroupHeader)().ToList()
            ' Group footers close their headers innermost first, as the sections list them.
            Dim groupFooters = rpt.Sections.OfType(Of GroupFooter)().Reverse().ToList()
            Dim keys(groups.Count - 1) As Object
            For Each s In rpt.Sections.OfType(Of ReportHeader)() : blocks.Add(Band(rpt, s, first)) : Next
            Dim previous As DataRow = Nothing
            For Each row In rows
                Dim changed = groups.Count
                For i = 0 To groups.Count - 1
                    Dim key = If(row.Table.Columns.Contains(groups(i).DataField), row(groups(i).DataField), Nothing)
                    If previous Is Nothing OrElse Not Object.Equals(key, keys(i)) Then
                        changed = i
                        Exit For
                    End If
                Next
                If previous IsNot Nothing Then
                    For i = groups.Count - 1 To changed Step -1
                        If i < groupFooters.Count Then blocks.Add(Band(rpt, groupFooters(i), previous))
                    Next
                End If
                For i = changed To groups.Count - 1
                    keys(i) = If(row.Table.Columns.Contains(groups(i).DataField), row(groups(i).DataField), Nothing)
                    blocks.Add(Band(rpt, groups(i), row))
                Next
                For Each d In rpt.Sections.OfType(Of Detail)() : blocks.Add(Band(rpt, d, row)) : Next
                previous = row
            Next
            If previous IsNot Nothing Then
                For i = groups.Count - 1 To 0 Step -1
                    If i < groupFooters.Count Then blocks.Add(Band(rpt, groupFooters(i), previous))
                Next
            End If
            For Each s In rpt.Sections.OfType(Of ReportFooter)() : blocks.Add(Band(rpt, s, previous)) : Next
            Return blocks
        End Function

        ' Fills each bound control from the row (or, for "param:Key", from the report's
        ' parameter), then lays the section's texts out by their positions: controls on the same
        ' line run left to right, a text wraps at its control's width. A sub-report runs after its
        ' section, its lines indented.
        Private Function Band(ByVal rpt As ActiveReport, ByVal sect As Section, ByVal row As DataRow) As Block
            Dim block As New Block With {.Row = row}
            Dim placed As New List(Of Tuple(Of Integer, Integer, String))
            Dim lineCells As New SortedDictionary(Of Integer, List(Of Tuple(Of Integer, String)))
            For Each c In sect.Controls.Where(Function(x) TypeOf x Is TextBox OrElse TypeOf x Is Label)
                Dim text = Bind(rpt, c, row)
                Dim line = CInt(Math.Floor(c.Top * LinesPerInch + 0.01))
                Dim column = CInt(Math.Round(c.Left * CharsPerInch))
                If Not lineCells.ContainsKey(line) Then lineCells(line) = New List(Of Tuple(Of Integer, String))
                lineCells(line).Add(Tuple.Create(column, text))
                ' A column's last character stays blank, to part it from the next.
                Dim width = CInt(c.Width * CharsPerInch) - 1
                Dim k = 0
                For Each paragraph In text.Replace(vbCrLf, vbLf).Split(ControlChars.Lf)
                    Dim rest = paragraph
                    Do
                        Dim piece = rest
                        If width > 0 AndAlso rest.Length > width Then
                            Dim space = rest.LastIndexOf(" "c, width)
                            piece = rest.Substring(0, If(space > 0, space, width))
                        End If
                        placed.Add(Tuple.Create(line + k, column, piece))
                        rest = rest.Substring(piece.Length).TrimStart()
                        k += 1
                    Loop While rest.Length > 0
                Next
            Next
            ' The section keeps its height: at least as many lines as it is tall.
            Dim count = Math.Max(If(placed.Count = 0, 0, placed.Max(Function(p) p.Item1) + 1), CInt(Math.Floor(sect.Height * LinesPerInch + 0.01)))
            For lineNo = 0 To count - 1
                Dim sb As New Text.StringBuilder()
                For Each p In placed.Where(Function(x) x.Item1 = lineNo AndAlso x.Item3 <> "").OrderBy(Function(x) x.Item2)
                    sb.Append(If(sb.Length < p.Item2, New String(" "c, p.Item2 - sb.Length), If(sb.Length > 0, " ", "")))
                    sb.Append(p.Item3)
                Next
                block.Lines.Add(sb.ToString())
            Next
            For Each cells In lineCells.Values
                If cells.Any(Function(x) x.Item2 <> "") Then block.Cells.Add(cells.OrderBy(Function(x) x.Item1).Select(Function(x) x.Item2).ToArray())
            Next
            For Each sr In sect.Controls.OfType(Of SubReport)().Where(Function(x) x.Report IsNot Nothing)
                For Each b In Body(sr.Report)
                    block.Add(b, "    ")
                Next
            Next
            Return block
        End Function

        Private Function Bind(ByVal rpt As ActiveReport, ByVal c As ARControl, ByVal row As DataRow) As String
            Dim box = TryCast(c, TextBox)
            Dim label = TryCast(c, Label)
            Dim field = If(box IsNot Nothing, box.DataField, label.DataField)
            Dim value As Object = Nothing
            Dim bound = False
            If field.StartsWith("param:", StringComparison.OrdinalIgnoreCase) Then
                Dim p = rpt.Parameters(field.Substring(6))
                bound = p IsNot Nothing
                If bound Then value = If(p.Value, p.DefaultValue)
            ElseIf row IsNot Nothing AndAlso field <> "" AndAlso row.Table.Columns.Contains(field) Then
                value = row(field)
                bound = True
            End If
            If bound Then
                Dim text = If(TypeOf value Is Date, CDate(value).ToShortDateString(), Convert.ToString(value))
                If box IsNot Nothing Then box.Text = text Else label.Text = text
            End If
            Return If(If(box IsNot Nothing, box.Text, label.Text), "")
        End Function
    End Module

End Namespace
