''' <summary>
''' Panel to display Group info and list of users
''' </summary>
''' <remarks></remarks>
Public Class WGUsersInfoPanel
    Inherits ListInfoPanelBase

    ''' <summary>
    ''' Holds the workgroup name last passed to SetTitleText, unescaped, so the delete confirmation
    ''' can name the group.
    ''' </summary>
    Public _groupName As String

    ''' <summary>
    ''' Constructs WGUsersInfoPanel
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

        ' Runs with the stored language setting before InitializeComponent creates the designer
        ' controls.
        ShowLanguage(SharedSettings.Value("lang"))

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Returns the users of the current workgroup
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Function GetDataSource() As DataSet
        ' ParentRecordID serves as the workgroup ID whose member users fill the list.
        Return Workgroup.GetWorkgroupUsers(Me.ParentRecordID)

    End Function

    Protected Overrides Sub SetTitleText(ByVal titleText As String)
        _groupName = titleText
        Dim tt As String = ""

        If String.IsNullOrEmpty(titleText) Then
            ' No selected Workgroup

            tt = LanguageSupport.GetText("t000487")
        Else
            ' Each ampersand is doubled, so "R&D" becomes "R&&D", the WinForms escape for a
            ' literal ampersand in control text.
            tt = String.Format(LanguageSupport.GetText("t000479"), titleText.Replace("&", "&&"))
        End If
        Me.InfoPanelHeadingControl1.HeadingText = tt

    End Sub

    Private Sub btnAddUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddUser.Click

        Dim wgID As Integer = Me.ParentRecordID
        ' Acts only when a workgroup is selected (ID above zero); otherwise the click does
        ' nothing.
        If wgID > 0 Then
            Dim itemsSource As DataSet = User.GetListBoxData()
            Dim itemsTarget As DataSet = User.GetWorkgroupUsersWID(wgID)
            Dim heading As String = Me.ParentDisplayName
            If String.IsNullOrEmpty(heading) Then
                heading = "(unspecified)"
            End If
            heading = "User from Workgroup: " & heading
            Dim description As String = "Please select the user to add to the workgroup"

            Using frmAdd As New frmAddRelatedItems
                ' The dialog offers all users as the source and the group's current members as the
                ' target, showing Username and keying by UserID.
                frmAdd.LoadDialog(itemsSource, itemsTarget, "Username", "UserID", heading, description, "users")

                If frmAdd.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    'Update workgroup attribute and RefreshContents
                    Try
                        ' The revised selection is saved and the main form's user view is
                        ' reloaded; Finally refreshes this panel even when the update throws.
                        Workgroup.UpdateWGUsers(wgID, frmAdd.RevisedData)
                        CType(Me.TopLevelControl, frmMain).UserView1.RefreshData()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    Finally
                        Me.RefreshContents()
                    End Try

                End If


            End Using

        End If

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Dim rowview As DataRowView = Me.CurrentRowView

        If Not IsNothing(rowview) Then

            Try
                Dim Username As String = rowview("UserName")
                Dim GroupName As String = Me._groupName

                ' The user ID is looked up from the row's user name, not read from the row.
                Dim UserID As Integer = User.GetUserID(Username)

                ' Removing the logged-in user is refused. Exit Sub inside Try still runs Finally,
                ' so the panel refreshes anyway.
                If UserID = My.Settings.CurrentUserID Then
                    MsgBox(LanguageSupport.GetText("t000560"), MsgBoxStyle.OkOnly, LanguageSupport.GetText("t000003"))
                    Exit Sub
                End If


                If MsgBox(String.Format("Are you sure you wish to remove {0} from the {1} workgroup?", Username, Me._groupName), _
                   MsgBoxStyle.Question + MsgBoxStyle.YesNo, LanguageSupport.GetText("t000003")) = MsgBoxResult.Yes Then

                    ' The row is marked deleted only when DeleteUserWG returns True, but the main
                    ' user view is reloaded after any confirmed removal.
                    If Workgroup.DeleteUserWG(UserID) Then
                        'set row to deleted
                        rowview.Delete()
                    End If

                    CType(Me.TopLevelControl, frmMain).UserView1.RefreshData()
                End If

            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                Me.RefreshContents()
            End Try


        End If


    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Me.RefreshContents()
    End Sub

    Private Sub WGUsersInfoPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Only Hindi, Japanese and Simplified Chinese get a special grid font; other languages
        ' keep the designer font.
        If SharedSettings.Value("lang") = "hi-IN" Then
            MyGlobals.SetGridFont(Me.gridViewWGUsers, "hi-IN")
        ElseIf SharedSettings.Value("lang") = "ja-JP" Then
            MyGlobals.SetGridFont(Me.gridViewWGUsers, "ja-JP")
        ElseIf SharedSettings.Value("lang") = "zh-CN" Then
            MyGlobals.SetGridFont(Me.gridViewWGUsers, "zh-CN")
        End If
    End Sub
End Class
