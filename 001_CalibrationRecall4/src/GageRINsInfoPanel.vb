''' <summary>
'''  Shows the RINs of a gage.
''' </summary>
''' <remarks></remarks>
Public Class GageRINsInfoPanel
Inherits ListInfoPanelBase


    ''' <summary>
    ''' Holds the title text last passed to SetTitleText; the delete handler sends it, paired with
    ''' the selected RIN, as the tool ID.
    ''' </summary>
    Public _ToolID As String

    ''' <summary>
    ''' ShowLanguage runs before InitializeComponent, using the language code kept in the shared
    ''' settings.
    ''' </summary>
    Public Sub New()
        ShowLanguage(SharedSettings.Value("lang"))
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The grid rows are the RINs of the current parent record, as returned by Gage.GetRINs.
    ''' </summary>
    Protected Overrides Function GetDataSource() As DataSet
        Return Gage.GetRINs(ParentRecordID)
    End Function

    Protected Overrides Sub SetTitleText(ByVal titleText As String)
        _ToolID = titleText
        Dim htmlText As String = ""

        ' An empty title selects a separate heading text, so no placeholder is filled.
        If String.IsNullOrEmpty(titleText) Then
            htmlText = LanguageSupport.GetText("t000466")
        Else
            ' Ampersands are doubled because WinForms text treats a single & as an access-key
            ' marker.
            htmlText = String.Format(LanguageSupport.GetText("t000467"), titleText.Replace("&", "&&"))
        End If

        InfoPanelHeadingControl1.HeadingText = htmlText

    End Sub

    Private Sub btnNewRIN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNewRIN.Click
        ' The RIN view is set before AddRecord so that frmMain.CurrentView is the RIN view when
        ' the new record is added under the parent ID; browse mode is restored afterward.
        frmMain.SetView(ViewDataBase.ViewTypes.Rin)
        frmMain.SetViewType(ViewDataBase.FormViewEntryTypes.AddMode)

        'UPDATE FOR TAGGING

        flag = True

        frmMain.CurrentView.AddRecord(ParentRecordID)

        GageRinID = ParentRecordID

        frmMain.SetViewType(ViewDataBase.FormViewEntryTypes.BrowseMode)

    End Sub

    Private Sub btnEditRIN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEditRIN.Click
        Dim row As DataRowView = CurrentRowView
        ' With no selected row, the edit, delete and double-click handlers do nothing.
        If IsNothing(row) Then Exit Sub

        Dim gagerin = CType(row.Row("RIN"), String)

        ' The grid holds the RIN text, so its record ID is looked up before the main form
        ' navigates to it.
        Dim rinId = Rin.GetRinID(gagerin)

        frmMain.SelectRecord(ViewDataBase.ViewTypes.Rin, rinId)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        Dim row As DataRowView = CurrentRowView
        If IsNothing(row) Then Exit Sub

        Try
            Dim rin = CType(row("RIN"), String)
            Dim toolId = _ToolID
            Dim rinPartNo As String
            rinPartNo = row.Row("RinPartNo").ToString
            If String.IsNullOrEmpty(rinPartNo) Then rinPartNo = "this RIN"
            Dim newBS = Settings.GetSettings(ConnectionString)

            ' Confirmation is asked only when the DeleteOption setting is True; otherwise the link
            ' is deleted at once.
            If newBS.DeleteOption = True Then
                MessageBoxManager.Yes = LanguageSupport.GetText("t000207")
                MessageBoxManager.No = LanguageSupport.GetText("t000208")
                ' The Yes and No captions are registered only for this dialog and unregistered in
                ' the Finally block.
                MessageBoxManager.Register()
                Try
                    If MessageBox.Show(String.Format(LanguageSupport.GetText("t000468"), rin, toolId), LanguageSupport.GetText("t000003"), MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk) = Windows.Forms.DialogResult.Yes Then
                        ' The grid row is removed only when the delete reports success.
                        If Gage.DeleteGageRIN(rin, toolId) Then
                            row.Delete()
                        End If
                    End If
                Finally
                    MessageBoxManager.Unregister()
                End Try
            Else
                If Gage.DeleteGageRIN(rin, toolId) Then
                    row.Delete()
                End If
            End If
            Return
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' This runs on every path, including the early Return and after an error message, so
            ' the grid always reloads.
            RefreshContents()
        End Try
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRefresh.Click
        RefreshContents()
    End Sub

    Private Sub gridViewGageRINs_CellMouseDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles gridViewGageRINs.CellMouseDoubleClick
        ' Users without the UpdateRecord right cannot open a RIN by double-clicking.
        If Authentication.Rights(Enum_Rights.UpdateRecord) = False Then Exit Sub

        ' Header cells report an index of -1, so only double-clicks on data cells are handled.
        If e.ColumnIndex >= 0 AndAlso e.RowIndex >= 0 Then
            Dim row As DataRowView = CurrentRowView
            If IsNothing(row) Then Exit Sub

            Dim gagerin = CType(row.Row("RIN"), String)

            Dim rinId = Rin.GetRinID(gagerin)

            frmMain.SelectRecord(ViewDataBase.ViewTypes.Rin, rinId)
        End If
    End Sub

    Private Sub GageRINsInfoPanel_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Only these three languages get a special grid font, and other languages keep the default
        ' font.
        If SharedSettings.Value("lang") = "hi-IN" Then
            MyGlobals.SetGridFont(gridViewGageRINs, "hi-IN")
        ElseIf SharedSettings.Value("lang") = "ja-JP" Then
            MyGlobals.SetGridFont(gridViewGageRINs, "ja-JP")
        ElseIf SharedSettings.Value("lang") = "zh-CN" Then
            MyGlobals.SetGridFont(gridViewGageRINs, "zh-CN")
        End If
    End Sub


End Class
