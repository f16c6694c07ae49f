' Stand-in for ActiveReports' engine: LoadLayout reads a plain XML layout and Run lays the
' report's section texts out into pages, one detail band a data row.
Imports System.Xml

Namespace DataDynamics.ActiveReports

    Friend Module Layout
        ' <Report><Section Type="Detail" Name="Detail1" Height="0.3" DataField="">
        '   <Control Type="TextBox" Name="txtToolID" DataField="ToolID" Text="" Tag="" /></Section></Report>
        Friend Sub Load(ByVal rpt As ActiveReport, ByVal reader As XmlReader)
            Dim doc = New XmlDocument()
            doc.Load(reader)
            rpt.Sections.Clear()
            For Each s As XmlElement In doc.DocumentElement.SelectNodes("Section")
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
                    sect.Controls.Add(ctl)
                Next
                rpt.Sections.Add(sect)
            Next
        End Sub
    End Module

    Friend Module Renderer
        Private Const LinesPerPage As Integer = 60

        Friend Function SourceTable(ByVal rpt As ActiveReport) As DataTable
            If TypeOf rpt.DataSource Is DataTable Then Return DirectCast(rpt.DataSource, DataTable)
            Dim ds = TryCast(rpt.DataSource, DataSet)
            If ds Is Nothing OrElse ds.Tables.Count = 0 Then Return Nothing
            If Not String.IsNullOrEmpty(rpt.DataMember) AndAlso ds.Tables.Contains(rpt.DataMember) Then Return ds.Tables(rpt.DataMember)
            Return ds.Tables(0)
        End Function

        Friend Sub Run(ByVal rpt As ActiveReport)
            Dim lines As New List(Of String)
            Dim table = SourceTable(rpt)
            Dim rows As IEnumerable(Of DataRow) = If(table Is Nothing, New DataRow() {}, table.Rows.Cast(Of DataRow)())
            Dim header = rpt.Sections.OfType(Of PageHeader).ToList()
            Dim footer = rpt.Sections.OfType(Of PageFooter).ToList()
            For Each s In rpt.Sections.OfType(Of ReportHeader)() : Band(s, Nothing, lines) : Next
            Dim groups = rpt.Sections.OfType(Of GroupHeader)().ToList()
            Dim lastGroup As Object = Nothing
            Dim first = True
            For Each row In rows
                For Each g In groups
                    Dim key = If(row.Table.Columns.Contains(g.DataField), row(g.DataField), Nothing)
                    If first OrElse Not Object.Equals(key, lastGroup) Then
                        If Not first Then
                            For Each gf In rpt.Sections.OfType(Of GroupFooter)() : Band(gf, row, lines) : Next
                        End If
                        Band(g, row, lines)
                        lastGroup = key
                    End If
                Next
                For Each d In rpt.Sections.OfType(Of Detail)() : Band(d, row, lines) : Next
                first = False
            Next
            If Not first Then
                For Each gf In rpt.Sections.OfType(Of GroupFooter)() : Band(gf, Nothing, lines) : Next
            End If
            For Each s In rpt.Sections.OfType(Of ReportFooter)() : Band(s, Nothing, lines) : Next

            rpt.Document.Pages.Clear()
            Dim i = 0
            Do
                Dim page As New Document.Page
                For Each s In header : Band(s, Nothing, page.Lines) : Next
                page.Lines.AddRange(lines.Skip(i).Take(LinesPerPage))
                For Each s In footer : Band(s, Nothing, page.Lines) : Next
                rpt.Document.Pages.Add(page)
                i += LinesPerPage
            Loop While i < lines.Count
        End Sub

        ' Fills each bound control from the row, raises the section's events, then writes the
        ' section's texts as one line; a sub-report's rows follow on lines of their own.
        Private Sub Band(ByVal sect As Section, ByVal row As DataRow, ByVal lines As List(Of String))
            Dim texts As New List(Of String)
            For Each c In sect.Controls
                Dim field As String = If(TypeOf c Is TextBox, DirectCast(c, TextBox).DataField, If(TypeOf c Is Label, DirectCast(c, Label).DataField, ""))
                If row IsNot Nothing AndAlso Not String.IsNullOrEmpty(field) AndAlso row.Table.Columns.Contains(field) Then
                    Dim v = row(field)
                    Dim text = If(TypeOf v Is Date, CDate(v).ToShortDateString(), Convert.ToString(v))
                    If TypeOf c Is TextBox Then DirectCast(c, TextBox).Text = text Else DirectCast(c, Label).Text = text
                End If
            Next
            sect.RaiseFormat()
            If Not sect.Visible Then Return
            For Each c In sect.Controls.Where(Function(x) x.Visible)
                If TypeOf c Is TextBox Then texts.Add(DirectCast(c, TextBox).Text)
                If TypeOf c Is Label Then texts.Add(DirectCast(c, Label).Text)
            Next
            Dim line = String.Join("  ", texts.Where(Function(t) Not String.IsNullOrEmpty(t)))
            If line <> "" Then lines.Add(line)
            For Each sr In sect.Controls.OfType(Of SubReport)()
                If sr.Report IsNot Nothing Then
                    sr.Report.Run()
                    lines.AddRange(sr.Report.Document.Pages.SelectMany(Function(p) p.Lines).Select(Function(l) "    " & l))
                End If
            Next
        End Sub
    End Module

End Namespace
