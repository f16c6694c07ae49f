' Shows a calibration certificate form for one gage and builds the report from it. The caller sets
' Toolid before the form loads. On load the form localises its labels, reads that gage's row
' through Gage.GetCurrentGage and fills the controls. Preview sends the current control values to
' Reports.CalibrationCertificateReport. The shared properties pass through to the objects held by
' frmMain.
Imports Microsoft.VisualBasic.PowerPacks

Public Class frmCertificate
    ''' <summary>
    ''' If Toolid is blank when the form loads, the form skips the gage lookup and the data controls
    ''' stay empty.
    ''' </summary>
    Public Toolid As String
    Public row As DataRow

#Region " Hidden Properties "

    Friend Shared ReadOnly Property Gage() As Gage
        Get
            Return My.Forms.frmMain.Gage
        End Get
    End Property

    Friend Shared ReadOnly Property Rin() As Rin
        Get
            Return My.Forms.frmMain.Rin
        End Get
    End Property

    Friend Shared ReadOnly Property User() As User
        Get
            Return My.Forms.frmMain.User
        End Get
    End Property

    Friend Shared ReadOnly Property Workgroup() As Workgroup
        Get
            Return My.Forms.frmMain.Workgroup
        End Get
    End Property

#End Region

    Public Sub New()

        MyGlobals.ShowLanguage(SharedSettings.Value("lang"))

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub frmCertificate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Display form labels in selected language
        Call LanguageSupport.LoadLanguageElements(Me)


        Label1.Text = MyGlobals.GetFieldLabel("toolid")
        Label2.Text = MyGlobals.GetFieldLabel("partno")
        Label3.Text = MyGlobals.GetFieldLabel("location")
        Label4.Text = MyGlobals.GetFieldLabel("description")
        ' The field labels are set before this check, so they appear even when no gage is loaded.
        If Toolid.Trim = "" Then : Exit Sub : End If

        row = Gage.GetCurrentGage(Toolid)

        ' Each IIf turns a blank or whitespace-only value into "" and otherwise keeps the
        ' untrimmed original, so "  " shows as "" but " A1" shows as " A1".
        lbl_toolid.Text = IIf(row.Item("ToolID").Trim = "", "", row.Item("ToolID"))
        lbl_partno.Text = IIf(row.Item("PartNo").ToString.Trim = "", "", row.Item("PartNo"))
        lbl_location.Text = IIf(row.Item("Location").ToString.Trim = "", "", row.Item("Location"))
        lbl_desc.Text = IIf(row.Item("Description").ToString.Trim = "", "", row.Item("Description"))
        lbl_standard.Text = IIf(row.Item("CertificateNotes").ToString.Trim = "", "", row.Item("CertificateNotes"))

        ' The "D" format gives today's date as a long date in the current culture, without the
        ' time.
        lbl_printdate.Text = DateTime.Now.Date.ToString("D")


        txt_AsLeft.Text = IIf(row.Item("Left").ToString.Trim = "", "", row.Item("Left"))
        txt_AsReceived.Text = IIf(row.Item("Received").ToString.Trim = "", "", row.Item("Received"))


        ' With no calibration date, a custom format of one space makes the picker show nothing
        ' instead of a default date.
        If row.Item("DateCal").ToString.Trim = "" Then
            date_calibrated.Format = DateTimePickerFormat.Custom
            date_calibrated.CustomFormat = " "
        Else
            date_calibrated.Value = row.Item("DateCal")
        End If
        txt_CalibrationProc.Text = IIf(row.Item("CertificateProcedure").ToString.Trim = "", "", row.Item("CertificateProcedure"))
        txt_notes.Text = IIf(row.Item("General").ToString.Trim = "", "", row.Item("General"))

        txt_submittedby.Text = IIf(row.Item("SubmittedBy").ToString.Trim = "", "", row.Item("SubmittedBy"))
        txt_submittedto.Text = IIf(row.Item("SubmittedTo").ToString.Trim = "", "", row.Item("SubmittedTo"))


    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click


        ' The report gets the controls' current text, so edits made on the form are printed.
        ' Temperature, humidity, performed-by and approved-by come only from what the user types,
        ' because the load step never fills them.
        Call Reports.CalibrationCertificateReport(Toolid, txt_temprature.Text, date_calibrated.Text, _
        txt_humidity.Text, txt_notes.Text, txt_submittedby.Text, txt_submittedto.Text, txt_AsReceived.Text, _
          txt_AsLeft.Text, txt_CalibrationProc.Text, txt_performedby.Text, txt_approvedby.Text)


    End Sub
End Class
