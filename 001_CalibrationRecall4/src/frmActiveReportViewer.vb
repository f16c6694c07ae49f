' Hosts an ActiveReports viewer that is created only when Viewer is first read. Setup swaps a
' stock toolbar tool for a custom strip. The strip exports the current report document to PDF or
' Excel at a user-chosen path. When SMTP is configured, it can also email either format. Email
' actions export to a fixed file in the temp folder and pass that path to frmSendEmail as an
' attachment. The export handlers read ARViewer directly, so Viewer must have been accessed before
' the toolbar exists to invoke them.
Imports DataDynamics.ActiveReports.Export.Pdf
Imports DataDynamics.ActiveReports.Export.Xls
Public Class frmActiveReportViewer
    ''' <summary>
    ''' Stays Nothing until the Viewer getter first runs ViewerSetup.
    ''' </summary>
    Private WithEvents ARViewer As DataDynamics.ActiveReports.Viewer.Viewer

    Public ReadOnly Property Viewer As DataDynamics.ActiveReports.Viewer.Viewer
        Get
            ' Lazy creation means later reads return the same instance, so the viewer is built and
            ' added to the form only once.
            If ARViewer Is Nothing Then
                ViewerSetup()
            End If
            Return ARViewer
        End Get
    End Property

    Private Sub ViewerSetup()
        ARViewer = New DataDynamics.ActiveReports.Viewer.Viewer
        ARViewer.Dock = System.Windows.Forms.DockStyle.Fill

        ' Remove the existing tool to customize
        ARViewer.Toolbar.Tools.RemoveAt(23)

        '' Add a new tool
        Dim cfg As New SMTPConfig

        ' The PlaceHolder lets an ordinary WinForms control, here a ToolStripContainer, sit inside
        ' the ActiveReports toolbar.
        Dim ph = New DataDynamics.ActiveReports.Toolbar.PlaceHolder()
        Dim container = New ToolStripContainer()
        Dim tools = New ToolStrip()
        Dim menuExport = New ToolStripDropDownButton()
        Dim menuEmail As New System.Windows.Forms.ToolStripDropDownButton()
        Dim paste As New System.Windows.Forms.ToolStripMenuItem()
        Dim paste2 As New System.Windows.Forms.ToolStripMenuItem()
        Dim paste1 As New System.Windows.Forms.ToolStripMenuItem()
        Dim paste3 As New System.Windows.Forms.ToolStripMenuItem()

        menuExport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        menuExport.Text = "Export"
        menuExport.Image = My.Resources.Attachment

        menuEmail.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        menuEmail.Text = "Email"
        menuEmail.Image = My.Resources.email_setting

        paste.Text = "PDF"
        paste.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        paste.Image = My.Resources.PDF
        AddHandler paste.Click, AddressOf ExportPDF

        paste2.Text = "Excel"
        paste2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        paste2.Image = My.Resources.ExportList
        AddHandler paste2.Click, AddressOf ExportXLS

        paste1.Text = "PDF"
        paste1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        paste1.Image = My.Resources.PDF
        AddHandler paste1.Click, AddressOf EmailPDF

        paste3.Text = "Excel"
        paste3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        paste3.Image = My.Resources.ExportList
        AddHandler paste3.Click, AddressOf EmailXLS


        menuExport.DropDownItems.Add(paste)
        menuExport.DropDownItems.Add(paste2)
        menuEmail.DropDownItems.Add(paste1)
        menuEmail.DropDownItems.Add(paste3)
        tools.Items.Add(menuExport)

        ' The Email menu is built and wired either way but only added to the strip when SMTPConfig
        ' reports it is configured.
        If cfg.IsConfigured Then
            tools.Items.Add(menuEmail)
        End If

        container.ContentPanel.Controls.Add(tools)

        ph.Control = container

        ' Id 23 matches the index removed above, so the custom strip takes that slot's identity.
        ph.Id = 23
        ARViewer.Toolbar.Tools.Add(ph)

        ' Don't forget to set the toolstrip's height according to the
        ' size of your control(s).
        ARViewer.Toolbar.ToolStrip.AutoSize = False
        ARViewer.Toolbar.ToolStrip.Height = 26

        ' Dock Fill, set at creation, makes the viewer occupy the whole form once it is added
        ' here.
        Me.Controls.Add(ARViewer)
    End Sub

    ' Define a method for the "Convert to PDF" button
    Private Sub ExportPDF()
        Dim d As New SaveFileDialog
        d.Filter = "PDF (*.pdf)|*.pdf"
        ' Cancelling the dialog writes nothing.
        If d.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim pdf As New PdfExport()
            pdf.Export(Me.ARViewer.Document, d.FileName)
        End If
    End Sub

    ' Define a method for the "Convert to Excel" button
    Private Sub ExportXLS()
        Dim d As New SaveFileDialog
        d.Filter = "XLS (*.xls)|*.xls"
        If d.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim xls As New XlsExport()
            xls.Export(Me.ARViewer.Document, d.FileName)
        End If
    End Sub

    Private Sub EmailPDF()
        ' The file name is fixed, so each PDF email overwrites the previous temp export.
        Dim fn As String = IO.Path.Combine(IO.Path.GetTempPath, "Report.pdf")
        Dim pdf As New PdfExport()
        pdf.Export(Me.ARViewer.Document, fn)
        EmailAttachment(fn)
    End Sub

    Private Sub EmailXLS()
        Dim fn As String = IO.Path.Combine(IO.Path.GetTempPath, "Report.xls")
        Dim xls As New XlsExport()
        xls.Export(Me.ARViewer.Document, fn)
        EmailAttachment(fn)
    End Sub

    Private Sub EmailAttachment(fn As String)
        ' Using disposes the email form after its modal dialog closes; the temp file is left in
        ' place.
        Using f As New frmSendEmail
            f.AddAttachment(fn, "Report")
            f.ShowDialog()
        End Using
    End Sub

End Class
