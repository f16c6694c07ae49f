' Gage detail panel that saves on a toolbar click, sets its heading from the record title, and
' prepares an email about the current gage. The email takes its subject and body from a template
' filled with the current bound row, and its recipient from the custodian lookup. Once custom
' controls are added, the panel finds the textbox named "ToolID" and hooks its Validating event.
' That check rejects a blank ToolID, or one already used by another gage, whenever a record is
' current and no delete is under way.
Imports System.ComponentModel
Imports System.Data.OleDb

Public Class GageDetailsInfoPanel
    Inherits DetailsInfoPanelBase

    Public Sub New()

        ' Runs before InitializeComponent, so the language is chosen before the designer creates
        ' the controls.
        Call MyGlobals.ShowLanguage(SharedSettings.Value("lang"))
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub SaveToolButton_Click(sender As Object, e As EventArgs) Handles SaveToolStripButton.Click
        SaveChanges()
    End Sub

    Protected Overrides Sub SetTitleText(titleText As String)
        Dim sText As String = ""

        If String.IsNullOrEmpty(titleText) Then
            sText = LanguageSupport.GetText("t000394")
        Else
            ' Ampersands are doubled so a "&" in the title shows as itself rather than as an
            ' access-key marker.
            sText = String.Format(LanguageSupport.GetText("t000479"), titleText.Replace("&", "&&"))
        End If

        InfoPanelHeadingControl1.HeadingText = sText
    End Sub

    Private Sub SendMailToolStripButton_Click(sender As Object, e As EventArgs) Handles SendMailToolStripButton.Click

        Using frmMail As frmGageMail = New frmGageMail
            frmMail.SpellChecker = CType(ParentForm, frmMain).RadSpellChecker1

            ' With no current record the row stays Nothing and the mail dialog is never shown.
            Dim oDataRow As System.Data.DataRow = If(ParentBindingSource.Current Is Nothing, Nothing, CType(DirectCast(ParentBindingSource.Current, DataRowView).Row, DataRow))

            If Not IsNothing(oDataRow) Then

                Dim ocCustoridanData As System.Data.DataRow = Nothing

                Dim ocConnectionInfo As New ConnectionInfo(MyGlobals.ConnectionString)
                Dim custodian As Custodian = New Custodian(ocConnectionInfo.ConnectionString)

                ' The lookup key is the row's Custodian value; if it returns no row, the To box is
                ' left blank.
                ocCustoridanData = custodian.GetCustodianEmailID(oDataRow.Item("Custodian").ToString)


                Dim oProcessor As EmailTemplateProcessor = New EmailTemplateProcessor("GageEmailTemplate", New EmailTemplateProcessor.GetLabel(AddressOf MyGlobals.GetFieldLabel))
                Dim oResult As EmailTemplateProcessorResult = oProcessor.Process(oDataRow)


                frmMail.txtSubject.Text = oResult.Subject
                frmMail.txtBody.Text = oResult.Body

                If (Not ocCustoridanData Is Nothing) Then
                    frmMail.txtTO.Text = ocCustoridanData.Item("EmailID").ToString
                End If

                frmMail.DialogBoxHeadingControl1.HeadingText = String.Format(LanguageSupport.GetText("t000396"), oDataRow.Item("ToolID").ToString)
                frmMail.DialogBoxHeadingControl1.SubHeadingText = LanguageSupport.GetText("t000397")

                frmMail.ShowDialog()
            End If
        End Using
        ' Runs after the dialog is disposed, and also when no row was current.
        MessageBoxManager.Unregister()
    End Sub

    ''' <summary>
    ''' The ToolID textbox exists only after custom controls are added, so the handler is attached
    ''' here rather than in the constructor.
    ''' </summary>
    Public Overrides Sub CustomControlsAddComplete()
        MyBase.CustomControlsAddComplete()

        Dim oToolIDTextBox As TextBox = CType(WinFormHelpers.FindControl(Me, "ToolID"), TextBox)
        If (Not IsNothing(oToolIDTextBox)) Then
            AddHandler oToolIDTextBox.Validating, AddressOf ValidateUniqueToolID
        End If
    End Sub

    Friend Function ValidateUniqueToolID(sender As Object, e As CancelEventArgs) As Boolean
        ' Skipped while the delete button click is active, so deleting a record does not trigger
        ' the blank or duplicate checks.
        If Not CType(Me.TopLevelControl, frmMain).DeleteButtonClickActive Then

            If ((Not GetView.InDelete) AndAlso Not IsNothing(ParentBindingSource.Current)) Then
                If String.IsNullOrEmpty(CType(sender, TextBox).Text) Then
                    MsgBox(String.Format(LanguageSupport.GetText("t000556"), MyGlobals.GetFieldLabel("toolid")), MsgBoxStyle.OkOnly)
                    ' Setting Cancel keeps focus in the ToolID box until the value is fixed.
                    e.Cancel = True
                    Return False
                End If

                'I do this because tooid is not set to unique because I cant have the unique property, since we have
                'resued tool ids. But if you have the tool id already checked out and are modifying it and click on the
                'ok button I dont wnat to flag it as a uniqueness violation.

                Dim oDAL As DataHelper = New DataHelper(MyGlobals.ConnectionString)

                Dim params As List(Of OleDbParameter) = New List(Of OleDbParameter)

                params.Add(DataHelper.GetParameter("ToolID", CType(sender, TextBox).Text, False))
                params.Add(DataHelper.GetParameter("GageID", GetView.CurrentRecordID, False))

                ' The current GageID is excluded, so a record keeping its own ToolID passes:
                ' editing gage 5 with "A1" only fails if another gage also has "A1". A non-Nothing
                ' result means such a gage exists.
                Dim sGageID As String = CStr(oDAL.ExecuteScalar("Select ToolID from tblGages Where ToolID = ? and GageID <> ?", params.ToArray))
                If Not IsNothing(sGageID) Then
                    MsgBox(String.Format(LanguageSupport.GetText("t000557"), MyGlobals.GetFieldLabel("toolid")), MsgBoxStyle.OkOnly)
                    e.Cancel = True
                    Return False
                End If

            End If

        End If

    End Function

End Class
