Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>
''' The report jobs as a user runs them from the main window: the Gage and RIN Print menus, the
''' certificate of calibration, Current List, the report wizard, export and e-mail of a shown
''' report; and the rules they rest on.
''' </summary>
Public Class ReportTests

    ''' <summary>Four gages (T-300 and T-400 due the same day in 2031), T-100's history and a RIN on it.</summary>
    Private Shared Function ReportDatabase(ParamArray more As String()) As String
        ' Builds the Jet OLE DB connection string straight from the file path, without
        ' ConnectionInfo.
        Dim db = NewDatabase()
        Dim dh As New DataHelper("PROVIDER=Microsoft.Jet.OLEDB.4.0;DATA SOURCE=" & db)
        ' Jet date literals are written #MM/dd/yyyy#. The history rows name GageID 1, the first
        ' gage inserted. Statements passed in run after the base rows, so they can change or add
        ' to them.
        For Each statement In {"INSERT INTO tblGages (ToolID, PartNo, Description, Custodian, Location, CalibrationDue, Lab, Notes, CertificateNotes, CertificateProcedure, Received, [Left], General, SubmittedTo, SubmittedBy) VALUES ('T-100','P-1','Caliper 6 inch','Bob Smith','Shop',#01/15/2020#,'Lab A','Check jaws','Gauge blocks set 3','ANSI-1','Within tolerance','Adjusted','General note','Metrology','Bob Smith')",
                         "INSERT INTO tblGages (ToolID, PartNo, Description, Custodian, Location, CalibrationDue) VALUES ('T-200','P-2','Micrometer','Ann Lee','Store',#12/01/2019#)",
                         "INSERT INTO tblGages (ToolID, PartNo, Description, Custodian, Location, CalibrationDue) VALUES ('T-300','P-3','Height gauge','Ann Lee','Store',#03/01/2031#)",
                         "INSERT INTO tblGages (ToolID, PartNo, Description, Custodian, Location, CalibrationDue) VALUES ('T-400','P-4','Bore gauge','Bob Smith','Shop',#03/01/2031#)",
                         "INSERT INTO tblCustodians (Custodian) VALUES ('Ann Lee')",
                         "INSERT INTO tblCustodians (Custodian) VALUES ('Bob Smith')",
                         "INSERT INTO tblHistory (GageID, EventDate, Event) VALUES (1,#06/01/2019#,'Calibrated')",
                         "INSERT INTO tblHistory (GageID, EventDate, Event) VALUES (1,#01/10/2020#,'Jaw repaired')",
                         "INSERT INTO tblRiskInstruments (RIN, RINToolID, RINPartNo, RINDescription, Assignee, Opened, Problem, Actions) VALUES ('R-1','T-100','P-1','Out of tolerance','admin',#01/12/2020#,'Reads 0.02 high','Recheck parts')"}.Concat(more)
            dh.ExecuteNonQuery(statement)
        Next
        Return db
    End Function

    ''' <summary>
    ''' Formats a date the way the reports print it under the current culture. For example, D(2020,
    ''' 1, 15) gives "1/15/2020" under en-US.
    ''' </summary>
    Private Shared Function D(ByVal year As Integer, ByVal month As Integer, ByVal day As Integer) As String
        Return New Date(year, month, day).ToShortDateString()
    End Function

    ''' <summary>The lines of a report document, each split into the texts its columns hold.</summary>
    Private Shared Function Cells(ByVal lines As IEnumerable(Of String)) As List(Of String())
        ' Drops blank lines and splits each line on runs of two or more spaces, so single spaces
        ' inside a value stay in one cell: "T-100   P-1   Caliper 6 inch" gives {"T-100", "P-1",
        ' "Caliper 6 inch"}.
        Return lines.Where(Function(l) l.Trim() <> "").Select(Function(l) Regex.Split(l.Trim(), "\s{2,}")).ToList()
    End Function

    ''' <summary>The report the viewer window shows, as cells; the window is closed.</summary>
    Private Shared Function ShownReport() As List(Of String())
        ' Single fails unless exactly one viewer is open. Closing the viewer below keeps that true
        ' for the next report.
        Dim f = Application.OpenForms.OfType(Of frmActiveReportViewer)().Single()
        Dim lines = f.Viewer.Document.Pages.SelectMany(Function(p) p.Lines).ToList()
        f.Close()
        Return Cells(lines)
    End Function

    Private Shared Function Row(ByVal report As List(Of String()), ByVal first As String) As String()
        ' Picks the row whose first cell matches. First throws when no row does.
        Return report.First(Function(c) c(0) = first)
    End Function

    Private Shared Function ToolbarItem(ByVal f As Form, ByVal menu As String, ByVal item As String) As ToolStripItem
        ' Finds, on any tool strip of the form, the drop-down button with the menu text, then its
        ' item with the item text. Either lookup throws if the text is absent.
        Return AllControls(f).OfType(Of ToolStrip)().SelectMany(Function(t) t.Items.OfType(Of ToolStripDropDownButton)()).First(Function(b) b.Text = menu).DropDownItems.Cast(Of ToolStripItem)().First(Function(i) i.Text = item)
    End Function

    Private Shared Function PdfText(ByVal file As String) As String
        ' -layout keeps the columns side by side so Cells can split them, and "-" sends the text
        ' to standard output.
        Using p = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & file & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            ' Standard output is read to the end before waiting, so a full pipe cannot stall the
            ' process.
            Dim text = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Assert.Equal(0, p.ExitCode)
            Return text
        End Using
    End Function

    <Fact>
    Public Sub GageListReportListsTheGagesUnderTheirFieldLabels()
        ' Relabelling ToolID checks that the column headers come from tblFields rather than from
        ' fixed text.
        Using main = ShowMain(ReportDatabase("UPDATE tblFields SET FieldLabel = 'Gage No.' WHERE ColumnName = 'ToolID'"))
            main.GageView1.GageListReportToolStripMenuItem.PerformClick()
            Dim report = ShownReport()
            Assert.Equal("Gage No.", report(1)(0))
            ' The first three non-blank lines come before the gage rows, which follow in ToolID
            ' order.
            Assert.Equal({"T-100", "T-200", "T-300", "T-400"}, report.Skip(3).Select(Function(c) c(0)))
            Assert.Equal({"T-100", "P-1", "Caliper 6 inch", "Bob Smith", "Shop", D(2020, 1, 15)}, Row(report, "T-100"))
        End Using
    End Sub

    <Fact>
    Public Sub OverdueReportListsTheGagesDueByTodayInTheGridsOrder()
        ' T-500 falls due today. Its date is formatted with the invariant culture so the Jet
        ' literal is right under any culture.
        Using main = ShowMain(ReportDatabase("INSERT INTO tblGages (ToolID, CalibrationDue) VALUES ('T-500', #" & Date.Today.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "#)"))
            Dim grid = main.GageView1.GetGridView
            ' Sorting the grid by ToolID descending makes the expected order T-500, T-200, T-100.
            ' T-300 and T-400 fall due in 2031, so they are left out.
            grid.Sort(grid.Columns("ToolID"), ComponentModel.ListSortDirection.Descending)
            main.GageView1.CalibrationOverdueReportToolStripMenuItem.PerformClick()
            Dim report = ShownReport()
            Assert.Equal(LanguageSupport.GetText("t000241"), report(0)(0))
            Assert.Equal({"T-500", "T-200", "T-100"}, report.Where(Function(c) c(0).StartsWith("T-")).Select(Function(c) c(0)))
        End Using
    End Sub

    <Fact>
    Public Sub ScheduleReportGroupsTheGagesByDueDate()
        Using main = ShowMain(ReportDatabase())
            Dim grid = main.GageView1.GetGridView
            grid.Sort(grid.Columns("CalibrationDue"), ComponentModel.ListSortDirection.Ascending)
            main.GageView1.CalibrationScheduleForecastReportToolStripMenuItem.PerformClick()
            Dim report = ShownReport()
            Dim due = MyGlobals.GetFieldLabel("CalibrationDue")
            ' A group line starts with the due-date label and has the date in its second cell. So
            ' the mapping yields the date for group lines and the tool ID for gage lines. T-300
            ' and T-400 share one 2031 group.
            Assert.Equal({D(2019, 12, 1), "T-200", D(2020, 1, 15), "T-100", D(2031, 3, 1), "T-300", "T-400"},
                         report.Where(Function(c) c(0) = due OrElse c(0).StartsWith("T-")).Select(Function(c) If(c(0) = due, c(1), c(0))))
        End Using
    End Sub

    <Fact>
    Public Sub HistoryReportShowsTheCurrentGageAndItsHistory()
        Using main = ShowMain(ReportDatabase())
            ' The report is for the current gage, T-100, which the history rows were added to.
            main.GageView1.InstrumentHistoryToolStripMenuItem.PerformClick()
            Dim report = ShownReport()
            Assert.Equal({"Tool ID", "T-100"}, Row(report, "Tool ID"))
            Assert.Equal({D(2019, 6, 1), "Calibrated"}, Row(report, D(2019, 6, 1)))
            Assert.Equal({D(2020, 1, 10), "Jaw repaired"}, Row(report, D(2020, 1, 10)))
        End Using
    End Sub

    <Fact>
    Public Sub CertificateCarriesTheGageAndWhatTheUserTyped()
        Using main = ShowMain(ReportDatabase())
            Dim previewOnTop As Boolean
            OnDialog(Of frmCertificate)(Sub(f)
                                            ' The lines' container lies behind the fields and buttons.
                                            previewOnTop = f.GetChildAtPoint(f.btnPreview.Location + New Size(5, 5)) Is f.btnPreview
                                            f.txt_temprature.Text = "21 C"
                                            f.txt_humidity.Text = "40 %"
                                            f.txt_performedby.Text = "Carl"
                                            f.txt_approvedby.Text = "Dora"
                                            f.btnPreview.PerformClick()
                                            ' Cancel closes the certificate form, while the
                                            ' preview it opened stays open for ShownReport.
                                            f.btnCancel.PerformClick()
                                        End Sub)
            main.GageView1.CertficateOfCalibrationCurrentRecordToolStripMenuItem.PerformClick()
            Assert.True(previewOnTop)
            Dim report = ShownReport()
            Assert.Equal({"Tool ID", "T-100"}, Row(report, "Tool ID"))
            ' The certificate notes are on the line after the label looked up by its text key.
            Assert.Equal({"Gauge blocks set 3"}, report(report.FindIndex(Function(c) c(0) = LanguageSupport.GetText("t000416")) + 1))
            Assert.Equal({"Temperature:", "21 C", "Relative Humidity:", "40 %"}, Row(report, "Temperature:"))
            Assert.Equal({"As Received", "Within tolerance", "As Left", "Adjusted"}, Row(report, "As Received"))
            Assert.Equal({"Performed by:", "Carl", "Approved by:", "Dora"}, Row(report, "Performed by:"))
        End Using
    End Sub

    <Fact>
    Public Sub RinDetailsReportShowsTheCurrentRin()
        Using main = ShowMain(ReportDatabase())
            main.SetView(ViewDataBase.ViewTypes.Rin)
            main.RinView1.btnPreviewDetails.PerformClick()
            Dim report = ShownReport()
            Assert.Equal({"RIN", "R-1"}, Row(report, "RIN"))
            Assert.Equal({"Date Opened", D(2020, 1, 12)}, Row(report, "Date Opened"))
            Assert.Equal({"Problem", "Reads 0.02 high"}, Row(report, "Problem"))
        End Using
    End Sub

    <Fact>
    Public Sub CurrentListShowsTheVisibleColumnsUnderTheGridsHeaders()
        Using main = ShowMain(ReportDatabase())
            ' Hiding Description checks that only visible columns reach the list.
            main.GageView1.GetGridView.Columns("Description").Visible = False
            Dim shown As String() = Nothing
            OnDialog(Of frmReport)(Sub(f)
                                       shown = AllControls(f).OfType(Of TextBox)().Single().Lines
                                       f.Close()
                                   End Sub)
            main.GageView1.btnPreviewList.PerformClick()
            Assert.Equal(main.GageView1.HeaderToolStrip1.HeadingText, shown(0))
            Dim header = shown(2).Split(ControlChars.Tab)
            Assert.Equal({"Tool ID", "Part Number", "Custodian"}, header.Take(3))
            Assert.DoesNotContain("Description", header)
            Dim t100 = shown(3).Split(ControlChars.Tab)
            Assert.Equal("T-100", t100(0))
            ' The due date is found by its header's position rather than a fixed column.
            Assert.Equal(D(2020, 1, 15), t100(Array.IndexOf(header, "Calibration Due")))
        End Using
    End Sub

    <Fact>
    Public Sub WizardPreviewsTheOverdueReportOfTheFilteredGages()
        Using main = ShowMain(ReportDatabase())
            Dim shown As List(Of String()) = Nothing
            OnDialog(Of frmReportWizard)(Sub(w)
                                             ' The first report in the list is the overdue report,
                                             ' and its date is set to 1 Jan 2021.
                                             w.lstReports.SelectedIndex = 0
                                             w.btnNext.PerformClick()
                                             w.dtp_insoverdue.Value = New Date(2021, 1, 1)
                                             ' Each dialog handler is registered before the click
                                             ' that opens it.
                                             OnDialog(Of frmFilter)(Sub(f)
                                                                        f.cmbRecordFilters.SelectedIndex = 1
                                                                        f.txtPartNo.Text = "P-1"
                                                                        f.btnOk.PerformClick()
                                                                    End Sub)
                                             w.btn_filter0.PerformClick()
                                             OnDialog(Of frm_rptTest)(Sub(t)
                                                                          shown = Cells(t.Viewer1.Document.Pages.SelectMany(Function(p) p.Lines))
                                                                          t.Close()
                                                                      End Sub)
                                             w.btnNext.PerformClick()
                                             w.Close()
                                         End Sub)
            main.ActiveReportToolStripMenuItem.PerformClick()
            Assert.Contains(shown, Function(c) c.Contains(D(2021, 1, 1)))
            ' T-200 is also due before 2021, so only T-100 being listed shows the part-number
            ' filter was applied.
            Assert.Equal({"T-100"}, shown.Where(Function(c) c(0).StartsWith("T-")).Select(Function(c) c(0)))
        End Using
    End Sub

    <Fact>
    Public Sub WizardPreviewsTheRiskInstrumentNotificationDoubleClicked()
        Using main = ShowMain(ReportDatabase())
            Dim shown As List(Of String()) = Nothing
            OnDialog(Of frmReportWizard)(Sub(w)
                                             w.lstReports.SelectedIndex = 8
                                             w.btnNext.PerformClick()
                                             OnDialog(Of frm_rptTest)(Sub(t)
                                                                          shown = Cells(t.Viewer1.Document.Pages.SelectMany(Function(p) p.Lines))
                                                                          t.Close()
                                                                      End Sub)
                                             ' OnDoubleClick is protected, so it is called through
                                             ' reflection to raise the grid's DoubleClick.
                                             GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(w.grd_RiskInsNotification, {EventArgs.Empty})
                                             w.Close()
                                         End Sub)
            main.ActiveReportToolStripMenuItem.PerformClick()
            Assert.Equal(LanguageSupport.GetText("t000244"), shown(0)(0))
            Assert.Equal({"RIN", "R-1"}, Row(shown, "RIN"))
        End Using
    End Sub

    <Fact>
    Public Sub WizardRecallStatusFiltersOnTheChoiceMadeLast()
        Using main = ShowMain(ReportDatabase())
            Dim shown As List(Of String()) = Nothing
            OnDialog(Of frmReportWizard)(Sub(w)
                                             w.lstReports.SelectedIndex = 5
                                             w.btnNext.PerformClick()
                                             w.cmb_insRecallStatusCustodian.SelectedValue = "Bob Smith"
                                             w.dtp_insRecallStatusDueBefore.Value = New Date(2021, 1, 1)
                                             OnDialog(Of frm_rptTest)(Sub(t)
                                                                          shown = Cells(t.Viewer1.Document.Pages.SelectMany(Function(p) p.Lines))
                                                                          t.Close()
                                                                      End Sub)
                                             w.btnNext.PerformClick()
                                             w.Close()
                                         End Sub)
            main.ActiveReportToolStripMenuItem.PerformClick()
            ' A custodian is chosen first, then the due date. T-100 and T-200, the two gages due
            ' before 2021, have different custodians, so only the date chosen last filters.
            ' OrderBy makes the check independent of the report's order.
            Assert.Equal({"T-100", "T-200"}, shown.Where(Function(c) c(0).StartsWith("T-")).Select(Function(c) c(0)).OrderBy(Function(t) t))
        End Using
    End Sub

    <Fact>
    Public Sub ExportWritesAPdfAndASheetOfTheShownReport()
        ' The folder of a fresh database is reused for the exported files.
        Dim folder = Path.GetDirectoryName(NewDatabase())
        Using main = ShowMain(ReportDatabase())
            main.GageView1.GageListReportToolStripMenuItem.PerformClick()
            Dim viewer = Application.OpenForms.OfType(Of frmActiveReportViewer)().Single()
            ' The path for the save dialog is set before the click that opens it.
            AnswerFileDialog(Path.Combine(folder, "gages.pdf"))
            ToolbarItem(viewer, "Export", "PDF").PerformClick()
            AnswerFileDialog(Path.Combine(folder, "gages.xls"))
            ToolbarItem(viewer, "Export", "Excel").PerformClick()
            viewer.Close()
        End Using
        ' The files are read after the main window is disposed. The .xls file is SpreadsheetML
        ' XML, so it loads as an XDocument.
        Dim pdf = Cells(PdfText(Path.Combine(folder, "gages.pdf")).Split(ControlChars.Lf))
        Assert.Equal({"T-100", "P-1", "Caliper 6 inch", "Bob Smith", "Shop", D(2020, 1, 15)}, Row(pdf, "T-100"))
        Dim ss As XNamespace = "urn:schemas-microsoft-com:office:spreadsheet"
        Dim rows = XDocument.Load(Path.Combine(folder, "gages.xls")).Descendants(ss + "Row").Select(Function(r) r.Elements(ss + "Cell").Select(Function(c) c.Value).ToArray()).ToList()
        Assert.Equal({"T-200", "P-2", "Micrometer", "Ann Lee", "Store", D(2019, 12, 1)}, Row(rows, "T-200"))
    End Sub

    <Fact>
    Public Sub EmailHandsTheShownReportAsPdfOrSheetToTheMailForm()
        ' The mail settings are filled in so the e-mail path goes on to open the mail form.
        Using main = ShowMain(ReportDatabase("UPDATE tblSMTPConfig SET SMTPServer = '127.0.0.1::::25', UserName = 'reports@example.com' WHERE ID = 1"))
            main.GageView1.InstrumentRecallStatusReportToolStripMenuItem.PerformClick()
            Dim viewer = Application.OpenForms.OfType(Of frmActiveReportViewer)().Single()
            For Each kind In {"PDF", "Excel"}
                Dim attached As String = Nothing
                OnDialog(Of frmSendEmail)(Sub(f)
                                              ' The attachment label is captured, then Button2
                                              ' closes the mail form.
                                              attached = f.lblAttachmentFiles.Text
                                              f.Button2.PerformClick()
                                          End Sub)
                ToolbarItem(viewer, "Email", kind).PerformClick()
                ' Both kinds attach a file named Report, listed with a trailing semicolon.
                Assert.Equal("Report;", attached)
            Next
            viewer.Close()
        End Using
        ' The PDF and the sheet are written to the temp folder as Report.pdf and Report.xls, and
        ' both are checked after the loop.
        Assert.Equal({"T-300", "Height gauge", "Store", "0", D(2031, 3, 1)}, Row(Cells(PdfText(Path.Combine(Path.GetTempPath(), "Report.pdf")).Split(ControlChars.Lf)), "T-300"))
        Assert.Contains("<Data ss:Type=""String"">Bore gauge</Data>", File.ReadAllText(Path.Combine(Path.GetTempPath(), "Report.xls")))
    End Sub

    <Fact>
    Public Sub UserReportNamesTheResourceItCannotRead()
        Using main = OpenMain(NewDatabase())
            Dim message = OnMessageBox()
            OnDialog(Of frmReport)(Sub(f) f.Close())
            ' Asks for a report resource by name; the message must name it in full and in quotes.
            main.Gage.Reports.ShowReport("UserList.rdlc", main.Gage.DataHelper.ExecuteDataset("SELECT * FROM tblUsers"), Nothing)
            Assert.Contains("'CalibrationRecall4.UserList.rdlc'", message())
        End Using
    End Sub

    <Fact>
    Public Sub ReportsViewListsTheRowsOfTheViewOfTheChosenReport()
        Using main = ShowMain(ReportDatabase())
            main.mnuViewReports.PerformClick()
            Dim options = main.NavBar1.ReportsViewOptions1
            Assert.Same(main.ReportsView1, main.CurrentView())
            ' The grid is fetched again on each call, reading column 0, row 1 of the last layout
            ' panel, because choosing another report may rebuild it.
            Dim grid = Function() CType(main.ReportsView1.Controls.OfType(Of TableLayoutPanel)().Last().GetControlFromPosition(0, 1), DataGridView)
            ' Joins one column's values over all rows with commas, e.g. "T-100,T-200,T-300,T-400".
            Dim firstCells = Function(column As String) String.Join(",", grid().Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(column).Value)))
            options.comboReports.SelectedIndex = options.comboReports.FindStringExact("Risk Instrument Notification")
            Assert.Equal("R-1", firstCells("RIN"))
            options.comboReports.SelectedIndex = options.comboReports.FindStringExact("Calibration Overdue Report")
            Assert.Equal("T-100,T-200,T-300,T-400", firstCells("ToolID"))
            ' The gages menu switches the current view back.
            main.mnuViewGages.PerformClick()
            Assert.Same(main.GageView1, main.CurrentView())
        End Using
    End Sub

End Class
