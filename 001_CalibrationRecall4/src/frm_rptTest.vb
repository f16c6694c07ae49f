''' <summary>
''' The preview window of the rpt* report classes: the report viewer window, whose viewer these
''' callers name Viewer1.
''' </summary>
Public Class frm_rptTest
    Inherits frmActiveReportViewer

    Public ReadOnly Property Viewer1() As DataDynamics.ActiveReports.Viewer.Viewer
        Get
            Return Viewer
        End Get
    End Property

End Class
