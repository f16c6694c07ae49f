''' <summary>
''' A list panel showing the history entries of one gage, where the gage is identified by the
''' inherited ParentRecordID. GetDataSource loads the rows, and FixYourGrid relabels the grid
''' columns. SetTitleText both sets the heading and stores the tool ID in _ToolID. The add, edit and
''' delete handlers then pass that stored tool ID on to their dialogs and to the delete confirmation
''' text. Add and delete reload the list through RefreshContents.
''' </summary>
Public Class GageHistoryInfoPanel
    Inherits ListInfoPanelBase
    ''' <summary>
    ''' Holds the title text last passed to SetTitleText. It stays Nothing until SetTitleText has
    ''' run.
    ''' </summary>
    Public _ToolID As String

    Public Sub New()
        MyGlobals.ShowLanguage(SharedSettings.Value("lang"))
        InitializeComponent()
    End Sub

    Protected Overrides Function GetDataSource() As System.Data.DataSet
        ' The DataSet is fetched fresh for the current parent gage each time the base class asks
        ' for it.
        Return MyGlobals.Gage.GetGageHistory(ParentRecordID)
    End Function

    Protected Overrides Sub SetTitleText(ByVal titleText As String)
        _ToolID = titleText
        Dim headingText As String = ""
        Dim infoText As String = ""

        ' A null or empty title falls back to a generic heading instead of formatting an empty
        ' tool ID.
        If String.IsNullOrEmpty(titleText) Then
            headingText = LanguageSupport.GetText("t000394")
        Else
            ' Ampersands are doubled so that a tool ID such as "A&B" is displayed literally rather
            ' than treated as a mnemonic marker.
            headingText = String.Format(LanguageSupport.GetText("t000399"), titleText.Replace("&", "&&"))
        End If

        InfoPanelHeadingControl1.HeadingText = headingText

    End Sub

    Private Sub btnNewHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewHistory.Click
        Dim gageID As Integer = ParentRecordID
        ' An ID of zero or less means no gage is loaded, so nothing opens.
        If gageID > 0 Then
            Using addHistoryEvent As New frmAddGageHistory
                addHistoryEvent.LoadDialog(_ToolID, gageID, ParentForm)
                ' The list is reloaded only when the dialog returns OK. Any error during the
                ' reload is shown to the user instead of propagating.
                If addHistoryEvent.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Try
                        RefreshContents()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            End Using
        End If
    End Sub
    Private Sub btnEditRIN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditHistory.Click
        Dim currentItem As DataRowView = CurrentRowView
        If IsNothing(currentItem) = False Then
            ' The ID comes from the underlying DataRow, so it does not depend on which grid
            ' columns are visible.
            Dim HistoryID As Integer = currentItem.Row("HistoryID")
            Using historyEvent As New frmEditGageHistory
                historyEvent.LoadDialog(currentItem.Row, ParentRecordID, HistoryID, _ToolID, ParentForm)
                ' Unlike the add handler, no RefreshContents call follows the dialog here.
                historyEvent.ShowDialog()
            End Using
        End If

    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteHistory.Click
        Dim currentItem As DataRowView = CurrentRowView
        Dim setting As Settings
        Dim messageText As String
        Dim confirmResult As DialogResult
        If IsNothing(currentItem) = False Then
            Dim HistoryID As String
            Dim iReturn As Boolean
            Try
                HistoryID = currentItem("HistoryID")
                setting = Settings.GetSettings(MyGlobals.ConnectionString)
                ' DeleteOption decides whether the user must confirm first; when it is False,
                ' deletion happens immediately.
                If setting.DeleteOption = True Then
                    messageText = String.Format(LanguageSupport.GetText("t000400"), HistoryID, _ToolID)
                    MessageBoxManager.Yes = LanguageSupport.GetText("t000207")
                    MessageBoxManager.No = LanguageSupport.GetText("t000208")
                    ' Registering replaces the standard Yes/No captions with the localized texts.
                    ' The Finally block unregisters it even if the delete throws, so later message
                    ' boxes are unaffected.
                    MessageBoxManager.Register()
                    Try
                        confirmResult = MessageBox.Show(messageText, LanguageSupport.GetText("t000003"), MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk)

                        If confirmResult = Windows.Forms.DialogResult.Yes Then
                            iReturn = MyGlobals.Gage.DeleteGageHistory(HistoryID)
                            If iReturn Then
                                ' The row is removed from the view only when DeleteGageHistory
                                ' reports success.
                                currentItem.Delete()
                            End If
                        End If
                    Finally
                        MessageBoxManager.Unregister()
                    End Try
                Else
                    iReturn = MyGlobals.Gage.DeleteGageHistory(HistoryID)
                    If iReturn Then
                        currentItem.Delete()
                    End If
                End If

            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                ' Placed in Finally, so the grid is reloaded whether the delete succeeded, was
                ' declined or failed.
                RefreshContents()
            End Try

        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        RefreshContents()

    End Sub

    Protected Friend Overrides Sub FixYourGrid()
        MyBase.FixYourGrid()

        With gridViewGageHistory
            ' Columns are addressed by position, so this depends on the column order of the
            ' DataSet returned by GetGageHistory.
            .Columns(0).Visible = False
            .Columns(1).HeaderText = LanguageSupport.GetText("t000326")
            .Columns(2).HeaderText = LanguageSupport.GetText("t000327")
            .Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With
    End Sub

    Private Sub gridViewGageRINs_CellMouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles gridViewGageHistory.CellMouseDoubleClick

        ' Check that the editing option has been set for this user, if not then double-click does not open the gage history dialog.
        If Authentication.Rights(AuthenticationLevels.CalibrationManager) = True Then
            ' Negative indices come from header clicks, which are ignored.
            If e.ColumnIndex >= 0 AndAlso e.RowIndex >= 0 Then
                ' Get a reference to the history row and tell the editor to edit it...
                Dim currentItem As DataRowView = CurrentRowView
                If IsNothing(currentItem) = False Then
                    Dim iHistoryID As Integer = currentItem.Row.Item("HistoryID")
                    Using historyEvent As New frmEditGageHistory
                        historyEvent.LoadDialog(currentItem.Row, ParentRecordID, iHistoryID, _ToolID, ParentForm)
                        historyEvent.ShowDialog()
                    End Using
                End If

            End If
        End If
    End Sub


    Private Sub GageHistoryInfoPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only these three languages get a grid font change; every other language keeps the
        ' designer font.
        If SharedSettings.Value("lang") = "hi-IN" Then
            MyGlobals.SetGridFont(gridViewGageHistory, "hi-IN")
        ElseIf SharedSettings.Value("lang") = "ja-JP" Then
            MyGlobals.SetGridFont(gridViewGageHistory, "ja-JP")
        ElseIf SharedSettings.Value("lang") = "zh-CN" Then
            MyGlobals.SetGridFont(gridViewGageHistory, "zh-CN")
        End If
    End Sub
End Class
