Public Class frmReport

#Region " Class Members "

    Private _activated As Boolean

#End Region


    ''' <summary>
    ''' Activated fires every time the window regains focus; Mono raises none on a display without a
    ''' window manager, so Shown renders too. The flag limits rendering to the first
    ''' activation, so switching back to the window does not re-run the report.
    ''' </summary>
    Private Sub frmReport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Shown
        If _activated Then
            Exit Sub
        End If

        _activated = True

        Me.ReportViewer1.RefreshReport()

    End Sub

    Friend Sub SetReportOptions(ByVal resourceName As String, ByVal rdsList As List(Of Microsoft.Reporting.WinForms.ReportDataSource), _
                                ByVal subReportCallback As Microsoft.Reporting.WinForms.SubreportProcessingEventHandler)

        ' Reset clears the previous definition and data sources, so repeated calls do not pile up
        ' sources on the viewer.
        Me.ReportViewer1.Reset()
        ' Reset made a new LocalReport: the subreports of this one get their data from the callback.
        AddHandler Me.ReportViewer1.LocalReport.SubreportProcessing, subReportCallback
        With Me.ReportViewer1.LocalReport
            .ReportEmbeddedResource = resourceName

            'For GageDetails to load the correct tblFields column (there was a display issue: some properties having default (0) displayed and not blanking correctly with Application.Properties I must add the data source here
            Dim sb1 As String
            sb1 = "Select * from tblFields"
            Dim dh As New DataHelper(MyGlobals.ConnectionString)
            Dim ds As DataSet = dh.ExecuteDataset(sb1)
            Dim _ReportDataSource1 As Microsoft.Reporting.WinForms.ReportDataSource
            ' The name "tblFields" must match the dataset name used in the report definition.
            _ReportDataSource1 = New Microsoft.Reporting.WinForms.ReportDataSource("tblFields", ds.Tables(0))
            ' This adds to the caller's own list, so reusing that list adds tblFields again.
            rdsList.Add(_ReportDataSource1)
            'End of add tblFields datasource
            For Each _ReportDataSource As Microsoft.Reporting.WinForms.ReportDataSource In rdsList
                .DataSources.Add(_ReportDataSource)
            Next
        End With

    End Sub

    Friend Sub SetReportOptions(ByVal rdsList As List(Of Microsoft.Reporting.WinForms.ReportDataSource), _
                                ByVal subReportCallback As Microsoft.Reporting.WinForms.SubreportProcessingEventHandler, _
                                ByVal reportPath As String)

        Me.ReportViewer1.Reset()
        AddHandler Me.ReportViewer1.LocalReport.SubreportProcessing, subReportCallback
        With Me.ReportViewer1.LocalReport
            .ReportPath = reportPath

            For Each _ReportDataSource As Microsoft.Reporting.WinForms.ReportDataSource In rdsList
                .DataSources.Add(_ReportDataSource)
            Next

        End With


    End Sub

    Friend Sub SetXMLReportOptions(ByVal reportXML As String, ByVal rdsList As List(Of Microsoft.Reporting.WinForms.ReportDataSource))

        Me.ReportViewer1.Reset()

        With Me.ReportViewer1.LocalReport

            Using _MemoryStream As New IO.MemoryStream
                Dim _Buffer() As Byte

                ' The definition text is written as UTF-16 bytes.
                _Buffer = System.Text.Encoding.Unicode.GetBytes(reportXML)
                _MemoryStream.Write(_Buffer, 0, _Buffer.Length)
                ' Rewind the stream so LoadReportDefinition reads from the first byte, not from
                ' the end.
                _MemoryStream.Position = 0
                .LoadReportDefinition(_MemoryStream)
            End Using

            For Each _ReportDataSource As Microsoft.Reporting.WinForms.ReportDataSource In rdsList
                .DataSources.Add(_ReportDataSource)
            Next

        End With

    End Sub

    Private Sub ReportViewer1_ReportError(ByVal sender As Object, ByVal e As Microsoft.Reporting.WinForms.ReportErrorEventArgs) Handles ReportViewer1.ReportError
        MsgBox(e.Exception.Message)
    End Sub

    Private Sub frmReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This replaces the designer's 673x513 client size at load.
        Me.Size = New Size(800, 600)
    End Sub
End Class
