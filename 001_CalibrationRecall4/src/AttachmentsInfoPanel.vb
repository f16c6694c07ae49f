''' <summary>
''' Shows the file attachments for one parent record and category in a grid, and lets the user add,
''' open and delete them through GetViewData.Attachments. The base class supplies ParentRecordID,
''' Category and RefreshContents. GetDataSource fills the list, and each successful add or delete
''' calls RefreshContents so the grid reloads. The selected row comes from bsAttachments, and its
''' AttachmentID and FileName columns drive the view and delete actions. Errors from data calls are
''' shown in a message box and are not passed on.
''' </summary>
Public Class AttachmentsInfoPanel
    Inherits CalibrationRecall4.ListInfoPanelBase

    Public Sub New()
        ShowLanguage(SharedSettings.Value("lang"))

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    Protected Overrides Function GetDataSource() As System.Data.DataSet
        Return GetViewData.Attachments.GetAttachmentList(ParentRecordID, Category)
    End Function

    Protected Overrides Sub SetTitleText(ByVal titleText As String)
        Dim s As String = ""
        If (String.IsNullOrEmpty(titleText)) Then
            s = LanguageSupport.GetText("t000562")
        Else
            ' Each ampersand is doubled, so "R&D" becomes "R&&D". Windows Forms text with
            ' mnemonics shows that as one literal ampersand and does not underline the next
            ' letter.
            s = LanguageSupport.GetText("t000562") + " " + titleText.Replace("&", "&&")

        End If
        InfoPanelHeadingControl1.HeadingText = s

    End Sub

    Private Sub btnAddAttachment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim s As String = String.Empty
        ' An ID of 0 means there is no parent record to attach to, so the file dialog is never
        ' opened.
        If ParentRecordID = 0 Then Exit Sub
        Using fdlg As New OpenFileDialog
            If fdlg.ShowDialog = DialogResult.OK Then
                s = fdlg.FileName
            End If
        End Using
        ' s stays empty when the dialog is cancelled, and nothing is added.
        If Not String.IsNullOrEmpty(s) Then
            Try
                GetViewData.Attachments.AddAttachment(ParentRecordID, Category, s)
                RefreshContents()
            Catch ex As Exception
                MsgBox(ex.Message)

            End Try

        End If
    End Sub

    Private Sub btnDeleteAttachment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim i As Integer
        Dim s As String = String.Empty
        ' With no selected row, i stays 0 and both delete branches below skip the deletion. The
        ' button captions are still registered and then unregistered.
        If Not IsNothing(GetCurrentRow) Then
            i = CInt(GetCurrentRow()("AttachmentID"))
            s = GetCurrentRow()("FileName").ToString
        End If
        MessageBoxManager.Yes = LanguageSupport.GetText("t000207")
        MessageBoxManager.No = LanguageSupport.GetText("t000208")
        ' Registering before any MessageBox.Show localizes the Yes/No captions. Every path reaches
        ' Unregister at the end, because exceptions inside are caught.
        MessageBoxManager.Register()

        Dim asettings = Settings.GetSettings(MyGlobals.ConnectionString)
        If asettings.DeleteOption = True Then 'ask before delete
            If i > 0 Then
                ' The format string gets a line break as {0} and the file name as {1}.
                If MessageBox.Show(String.Format(LanguageSupport.GetText("t000321"), vbCrLf, s), LanguageSupport.GetText("t000003"), MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                    Try
                        GetViewData.Attachments.DeleteAttachment(i)
                        RefreshContents()
                    Catch ex As Exception
                        MsgBox(ex.Message)

                    End Try
                End If
            End If
        Else 'admin does not want to be asked
            If i > 0 Then
                Try
                    GetViewData.Attachments.DeleteAttachment(i)
                    RefreshContents()
                Catch ex As Exception
                    MsgBox(ex.Message)

                End Try
            End If
        End If
        MessageBoxManager.Unregister()

    End Sub

    Private Sub btnViewAttachment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click

        If CurrentAttachmentID() > 0 Then
            Dim relPath As String = Nothing
            Try
                ' An empty path and a missing file both throw, so the catch below reports either
                ' case with its localized text.
                relPath = GetViewData.Attachments.GetAbsolutePath(CurrentAttachmentID())
                If String.IsNullOrEmpty(relPath) Then
                    Throw New Exception(LanguageSupport.GetText("t000322"))
                End If
                If Not System.IO.File.Exists(relPath) Then
                    Throw New Exception(String.Format(LanguageSupport.GetText("t000323"), vbCrLf, relPath))
                End If
                Web.OpenWithDesktop(relPath)
                Exit Sub
            Catch ex As Exception
                MsgBox(ex.Message)

            End Try
        End If
        Exit Sub
    End Sub

    ''' <summary>
    ''' BindingSource.Current is Nothing when the list is empty, so callers must test the result for
    ''' Nothing.
    ''' </summary>
    Private Function GetCurrentRow() As DataRowView

        Return CType(Me.bsAttachments.Current, DataRowView)

    End Function

    ''' <summary>
    ''' 0 is the "no selection" value. The view action only proceeds for IDs above 0.
    ''' </summary>
    Private Function CurrentAttachmentID() As Integer

        If Not IsNothing(GetCurrentRow) Then
            Return CInt(GetCurrentRow()("AttachmentID"))
        End If
        Return 0

    End Function


    Private Sub gridViewAttachments_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridViewAttachments.CellDoubleClick
        ' Header cells report a row or column index of -1, so double-clicking a header does not
        ' open anything.
        If e.ColumnIndex >= 0 AndAlso e.RowIndex >= 0 Then
            btnViewAttachment_Click(Nothing, Nothing)

        End If

    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click

        Me.RefreshContents()

    End Sub

    Private Sub AttachmentsInfoPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Only these three languages get a special grid font. Any other language keeps the
        ' designer's font.
        If SharedSettings.Value("lang") = "hi-IN" Then
            SetGridFont(Me.gridViewAttachments, "hi-IN")
        ElseIf SharedSettings.Value("lang") = "ja-JP" Then
            SetGridFont(Me.gridViewAttachments, "ja-JP")
        ElseIf SharedSettings.Value("lang") = "zh-CN" Then
            SetGridFont(Me.gridViewAttachments, "zh-CN")
        End If

    End Sub
End Class
