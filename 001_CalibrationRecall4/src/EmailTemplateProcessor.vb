' Fills an e-mail subject and body from a named template and one data row. The constructor reads
' the XML template file from the common application data folder, picks the root child element
' named TemplateName, and keeps its Subject and Body text together with a delegate that resolves
' labels. Process runs both texts through the same substitution: ((lr)) becomes a line break, each
' {{label}} is replaced by what the delegate returns, and each [[column]] by the row's value for
' that column.
Imports System.Data.OleDb
Imports System.Xml
Imports System.IO

Public Class EmailTemplateProcessor
    Public Sub New(ByVal TemplateName As String, ByVal GetLabelFunction As GetLabel)
        Dim x As XNamespace = XNamespace.Get("")
        Dim SubjectName As XName = x.GetName("Subject")
        Dim bodyName As XName = x.GetName("Body")
        Dim xmlDoc As XDocument = XDocument.Load(FilePath)
        ' Single throws unless exactly one template element has this name, and the Subject and
        ' Body lookups below likewise need exactly one child each.
        Dim TemplateNode As XElement = (From xEle As XElement In xmlDoc.Root.Elements Where xEle.Name = TemplateName).Single()
        _SubjectTemplate = TemplateNode.Elements(SubjectName).Single().Value
        _BodyTemplate = TemplateNode.Elements(bodyName).Single().Value
        _GetLabel = GetLabelFunction
    End Sub

    Delegate Function GetLabel(ByVal ColName As String) As Object
    Private _GetLabel As GetLabel

    Private _SubjectTemplate As String
    Private _BodyTemplate As String

    Public Function Process(ByVal DR As DataRow) As EmailTemplateProcessorResult
        Dim ER As EmailTemplateProcessorResult = New EmailTemplateProcessorResult
        ER.Subject = ProcessTemplate(DR, _SubjectTemplate)
        ER.Body = ProcessTemplate(DR, _BodyTemplate)

        Return ER

    End Function

    Private Function FilePath() As String
        Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "Talsalix Group International\Calibration Recall 4\EmailTemplates.xml")
    End Function

    Private Function ProcessTemplate(ByVal dr As DataRow, ByVal Template As String) As String
        Dim TemplateText As String = Template.Replace("((lr))", vbCrLf)
        Dim TextStart As Integer = 0
        TextStart = TemplateText.IndexOf("{{")
        ' Each {{ needs a later }}, or IndexOf returns -1 and Substring throws. A label that
        ' resolves to Nothing or an empty string stays in the text, and the search resumes one
        ' character later.
        While (TextStart < Len(TemplateText)) And (TextStart > -1)
            Dim Endtext As Integer = TemplateText.IndexOf("}}", TextStart)
            Dim LabelText As String = TemplateText.Substring(TextStart + 2, Endtext - TextStart - 2)
            Dim strLabel As String = _GetLabel(LabelText)
            If Not String.IsNullOrEmpty(strLabel) Then
                TemplateText = TemplateText.Replace("{{" & LabelText & "}}", strLabel)
            End If

            TextStart = TemplateText.IndexOf("{{", TextStart + 1)

        End While

        TextStart = TemplateText.IndexOf("[[")
        While (TextStart < Len(TemplateText)) And (TextStart > -1)
            Dim Endtext As Integer = TemplateText.IndexOf("]]", TextStart)
            Dim ColName As String = TemplateText.Substring(TextStart + 2, Endtext - TextStart - 2)
            Dim Value As String = String.Empty
            ' Markers naming a column the row lacks stay unchanged; a DBNull value replaces the
            ' marker with an empty string.
            If dr.Table.Columns.Contains(ColName) Then
                If Not IsDBNull(dr(ColName)) Then
                    Value = dr(ColName)
                End If
                TemplateText = TemplateText.Replace("[[" & ColName & "]]", Value)
            End If
            If TemplateText.Length > (TextStart + 1) Then
                TextStart = TemplateText.IndexOf("[[", TextStart + 1)
            Else
                TextStart = TemplateText.Length 'end of template exit loop
            End If
        End While

        Return TemplateText
    End Function


End Class
