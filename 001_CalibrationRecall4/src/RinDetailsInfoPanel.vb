''' <summary>
''' Drives the details panel for one RIN record, which it reads through ParentBindingSource. It sets
''' the heading from the record title and saves on the toolbar click. It can jump to the linked
''' gage, or fill a mail dialog from a template. It also checks that the RIN text box is not empty
''' and holds no value already used by another row. That check is attached only when
''' CustomControlsAddComplete finds a control named "RIN". Each message box sets MessageBoxManager's
''' OK text and registers it before showing, then unregisters it afterwards.
''' </summary>
Public Class RinDetailsInfoPanel
    Inherits CalibrationRecall4.DetailsInfoPanelBase
    Public Sub New()
        ' This runs before InitializeComponent, so the language is applied before any designer
        ' controls exist.
        MyGlobals.ShowLanguage(SharedSettings.Value("lang"))
        ' This call is required by the designer.
        InitializeComponent()
    End Sub
    Private Sub SaveToolButton_Click(sender As System.Object, e As System.EventArgs) Handles SaveToolStripButton.Click
        SaveChanges()
    End Sub
    Protected Overrides Sub SetTitleText(ByVal titleText As String)
        Dim HeadingText As String = ""
        If String.IsNullOrEmpty(titleText) then
            HeadingText = LanguageSupport.GetText("t000466")
        else
            ' Ampersands are doubled so a title such as "A&B" becomes "A&&B" and shows a literal
            ' ampersand rather than a mnemonic marker.
            HeadingText = string.format(LanguageSupport.GetText("t000479"),titleText.Replace("&", "&&"))
        End If


        InfoPanelHeadingControl1.HeadingText = HeadingText

    End Sub
    Private Sub btnAssociatedGage_Click(sender As System.Object, e As System.EventArgs) Handles btnAssociatedGage.Click
        ' Current is Nothing when the binding source has no row; otherwise it is cast to
        ' DataRowView to reach the underlying DataRow.
        Dim currentRecord As DataRow = If(IsNothing(ParentBindingSource.Current), Nothing, DirectCast(ParentBindingSource.Current, DataRowView).Row)
        If Not IsNothing(currentRecord) Then
            ' Both columns must be non-null, although only RinID is passed to the gage lookup.
            If Not currentRecord.IsNull("RINToolID") AndAlso Not currentRecord.IsNull("rinid") Then

                Dim AssociatedRINId As Integer = currentRecord.Item("RinID")
                Dim GageID As Integer = MyGlobals.Gage.GetGageIDwRinID(AssociatedRINId)
                frmMain.SelectRecord(ViewDataBase.ViewTypes.Gage, GageID)
            Else
                ' The OK text is set before Register so the registered box shows the localized
                ' label; Unregister after Show ends that registration.
                MessageBoxManager.OK = LanguageSupport.GetText("t000108") 'ensure ok text set for language
                MessageBoxManager.Register()
                MessageBox.Show(LanguageSupport.GetText("t000480"), LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                MessageBoxManager.Unregister()
            End If
        End If
    End Sub

    Private Sub btnSendMail_Click(sender As System.Object, e As System.EventArgs) Handles btnSendMail.Click
        Using frmMail As New frmRINMail()
            Dim currentRecord As DataRow = If(IsNothing(ParentBindingSource.Current), Nothing, DirectCast(ParentBindingSource.Current, DataRowView).Row)
            If Not IsNothing(currentRecord) Then
                ' The assignee's email fills the To box only when a user row comes back; otherwise
                ' To stays blank.
                Dim emails As DataRow = MyGlobals.User.GetUserEmailID(currentRecord.Item("Assignee").ToString())
                If Not IsNothing(emails) Then
                    frmMail.txtTo.Text = emails.Item("Email").ToString()
                End If
                ' The RINEmailTemplate is filled from the current row, with GetFieldLabel passed
                ' in to supply field labels.
                Dim Processor As New EmailTemplateProcessor("RINEmailTemplate", AddressOf MyGlobals.GetFieldLabel)
                Dim Result As EmailTemplateProcessorResult = Processor.Process(currentRecord)
                frmMail.txtSubject.Text = Result.Subject
                frmMail.txtBody.Text = Result.Body

                frmMail.DialogBoxHeadingControl1.HeadingText = String.Format(LanguageSupport.GetText("t000396"),
                    currentRecord.Item("RIN").ToString())
                frmMail.DialogBoxHeadingControl1.SubHeadingText = LanguageSupport.GetText("t000397")
                frmMail.ShowDialog()
            Else
                MessageBoxManager.OK = LanguageSupport.GetText("t000108") 'ensure ok text set for language
                MessageBoxManager.Register()
                ' The format string gets an empty string as {0} and a carriage return plus line
                ' feed as {1}.
                MessageBox.Show(String.Format(LanguageSupport.GetText("t000398"), String.Empty, Chr(13) & Chr(10)), LanguageSupport.GetText("t000003"),
                           MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                MessageBoxManager.Unregister()
            End If
        End Using
        ' This runs after the Using block on both branches, so on the no-record path Unregister is
        ' called twice.
        MessageBoxManager.Unregister()
    End Sub
    Public Overrides Sub CustomControlsAddComplete()
        MyBase.CustomControlsAddComplete()
        'Fix cancel or Exit current record if invalid should revert back to valid record displayed-
        'reason is default behaviour of putting focus on exiting current record buggy.
        Dim tbRin As TextBox = DirectCast(WinFormHelpers.FindControl(Me, "RIN"), textbox)
        If Not IsNothing(tbRin) Then
            AddHandler tbRIN.Validating, AddressOf ValidateUniqueRIN
        End If
    End Sub

    Friend Function ValidateUniqueRIN(sender As Object, e As System.ComponentModel.CancelEventArgs) As Boolean
        ' Validation is skipped during a delete or when there is no current record, so it never
        ' blocks removing a row.
        If Not DirectCast(Me.TopLevelControl, frmMain).DeleteButtonClickActive AndAlso
            Not GetView.InDelete AndAlso Not IsNothing(ParentBindingSource.Current) Then

            If String.IsNullOrEmpty(DirectCast(sender, TextBox).Text) Then
                MsgBox(String.Format(LanguageSupport.GetText("t000556"), MyGlobals.GetFieldLabel("rin")))
                ' Setting Cancel keeps focus in the RIN box until a value is entered.
                e.Cancel = True
                Return False

            End If

            'Is this rin Already used?
            Dim existingRINid As String
            Dim DH As New DataHelper(MyGlobals.ConnectionString)

            Dim lstParams As New List(Of OleDb.OleDbParameter)
            lstParams.Add(DataHelper.GetParameter("RIN", DirectCast(sender, TextBox).Text, False))
            ' Excluding the current RINID stops the record matching itself; for example, record 7
            ' holding "R-10" only clashes with other rows holding "R-10".
            lstParams.Add(DataHelper.GetParameter("RINID", GetView.CurrentRecordID, False))
            existingRINid = DH.ExecuteScalar("Select RINID from tblRiskInstruments Where RIN = ? and RINID <> ?", lstParams.ToArray)

            ' A non-Nothing scalar means some other row already uses this RIN.
            If Not IsNothing(existingRINid) Then
                MsgBox(String.Format(LanguageSupport.GetText("t000557"), MyGlobals.GetFieldLabel("rin")))
                e.Cancel = True
                Return False

            End If
        End If


    End Function
End Class
