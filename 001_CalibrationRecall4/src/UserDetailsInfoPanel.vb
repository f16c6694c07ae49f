' Edits a user record in a details panel: the workgroup combo is bound to the row's GroupID, the
' heading and the Set/Change password buttons follow the selected user, and a Validating handler
' rejects blank or duplicate user names. SetTitleText picks which password button shows and
' whether it is enabled. Both password dialogs end by calling ReloadUserViews, which re-reads
' every user view so the buttons reflect the new state.
Imports CalibrationRecall4.LanguageSupport
Imports CalibrationRecall4.MyGlobals

Public Class UserDetailsInfoPanel
    Inherits DetailsInfoPanelBase

    Private _UserName As String
    Private _cacheGroupID As Integer = 0

    Public Sub New()
        ' Runs before InitializeComponent, so the language from the shared "lang" setting is
        ' applied before the designer builds the controls.
        MyGlobals.ShowLanguage(SharedSettings.Value("lang"))

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Protected Friend Overrides Sub LoadCustomLayout()
        MyBase.LoadCustomLayout()

        ' Clears old bindings before adding the new one, so repeated layout loads do not stack
        ' duplicate bindings on SelectedValue.
        wgComboBox.DataBindings.Clear()
        wgComboBox.SelectedItem = Nothing
        wgComboBox.DataBindings.Add(New Binding("SelectedValue", ParentBindingSource, "GroupID"))

        MyGlobals.LoadWorkgroupCombo(wgComboBox)

    End Sub

    Private Sub SaveToolButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        SaveChanges()
    End Sub

    Protected Overrides Sub SetTitleText(ByVal titleText As String)
        _UserName = titleText
        Dim dr As DataRow
        Dim wText As String = ""
        If String.IsNullOrEmpty(titleText) Then
            wText = GetText("t000485")
        Else
            ' The ampersand is doubled so the heading shows it literally instead of as a mnemonic,
            ' e.g. "R&D" becomes "R&&D".
            wText = String.Format(GetText("t000479"), titleText.Replace("&", "&&"))
        End If

        InfoPanelHeadingControl1.HeadingText = wText

        ' An empty title leaves both password buttons as they were.
        If Not String.IsNullOrEmpty(titleText) Then
            dr = MyGlobals.User.HasPassword(titleText)
            If dr IsNot Nothing Then
                ' A row with a null or empty Password shows Set; any other value shows Change. No
                ' row at all also shows Set.
                If Not dr.IsNull("Password") AndAlso dr("Password").ToString <> "" Then
                    btnChangePassword.Visible = True
                    btnSetPassword.Visible = False
                Else
                    btnSetPassword.Visible = True
                    btnChangePassword.Visible = False
                End If
            Else
                btnSetPassword.Visible = True
                btnChangePassword.Visible = False
            End If
        End If

        Dim UserAccessString As String = Authentication.UserAccess()
        ' A string of eight or more characters is tested at index 7. A "0" there enables the
        ' buttons only on the logged-in user's own record. Any other digit leaves the enabled
        ' state unchanged. Shorter strings disable both buttons.
        If UserAccessString.Length > 7 Then 'this checks the string to make sure we get the right section, if it is new and doesn't have all the sections
            If CDbl(UserAccessString.Substring(7, 1)) = 0 Then
                'User's attempting to change their own password
                If CType(ParentBindingSource.Current, DataRowView)("UserID") = _LoggeduserID Then
                    btnSetPassword.Enabled = True
                    btnChangePassword.Enabled = True
                Else
                    btnSetPassword.Enabled = False
                    btnChangePassword.Enabled = False
                End If
            End If
        Else
            btnSetPassword.Enabled = False
            btnChangePassword.Enabled = False
        End If

    End Sub

    Private Sub ChangePasswordButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangePassword.Click
        Using cpdiag As New frmChangePassword
            cpdiag.LoadDialog(ParentRecordID)
            If cpdiag.ShowDialog() = DialogResult.OK Then ReloadUserViews()
        End Using
    End Sub

    Private Sub btnSetPassword_Click(sender As System.Object, e As System.EventArgs) Handles btnSetPassword.Click
        Using spdiag As New frmSetPassword
            ' Copies the combo value into the row before saving, so the saved GroupID matches what
            ' is shown even if the binding has not pushed it yet.
            If wgComboBox.SelectedValue IsNot Nothing Then
                Dim drow As DataRow = CType(ParentBindingSource.Current, DataRowView).Row
                drow("GroupID") = wgComboBox.SelectedValue
            End If

            ' Saving first gives a new user a record ID. While ParentRecordID is still 0, the
            ' dialog opens without loading a user.
            SavePendingChanges()
            If ParentRecordID <> 0 Then spdiag.LoadDialog(ParentRecordID)

            If spdiag.ShowDialog() = DialogResult.OK Then ReloadUserViews()

        End Using
    End Sub

    ''' <summary>
    ''' User views read the users again, so that a later save of this user does not write the old
    ''' password back, and reload their info panels so the Set/Change buttons reflect the new one.
    ''' </summary>
    Private Sub ReloadUserViews()
        ' The ID is captured before any view refreshes, so each view is repositioned to the same
        ' user.
        Dim id As Integer = ParentRecordID
        For Each view As ViewBase In frmMain.GetViews()
            If view.ViewType = ViewDataBase.ViewTypes.User Then
                view.RefreshData()
                view.ParentBindingSource.Position = view.ParentBindingSource.Find("UserID", id)
                view.LoadCurrentInfoPanel()
            End If
        Next
    End Sub

    Public Overrides Sub CustomControlsAddComplete()
        MyBase.CustomControlsAddComplete()

        ' The UserName box exists only after the custom controls are added, so the handler is
        ' attached here and only when the box is found.
        Dim userNameField As TextBox = WinFormHelpers.FindControl(Me, "UserName")
        If Not IsNothing(userNameField) Then AddHandler userNameField.Validating, AddressOf ValidateUniqueUserName

    End Sub

    '** Checks whether the username entered is unique or not
    Friend Function ValidateUniqueUserName(sender As Object, e As System.ComponentModel.CancelEventArgs) As Boolean
        ' The check is skipped while a delete is running or when there is no current row, so
        ' leaving the field during a delete raises no message.
        If Not CType(TopLevelControl, frmMain).DeleteButtonClickActive AndAlso Not GetView().InDelete AndAlso Not IsNothing(ParentBindingSource.Current) Then
            ' A blank or whitespace-only name cancels the focus change.
            If String.IsNullOrEmpty(CType(sender, TextBox).Text.Trim) Then
                MsgBox(String.Format(GetText("t000556"), GetFieldLabel("username")), MsgBoxStyle.OkOnly, GetText("t000003"))
                e.Cancel = True
                Return False
            End If

            'Now check to see if the user name is unique
            Dim recID As String
            Dim myData As New DataHelper(MyGlobals.ConnectionString)

            Dim params As New List(Of Data.OleDb.OleDbParameter)
            params.Add(DataHelper.GetParameter("UserName", CType(sender, TextBox).Text, False))
            params.Add(DataHelper.GetParameter("UserID", GetView().CurrentRecordID, False))
            ' Excluding the current UserID lets a user keep their own name. Any other row with the
            ' same name returns an ID and the edit is cancelled.
            recID = myData.ExecuteScalar("Select UserID from tblUsers Where UserName = ? and UserID <> ?", params.ToArray)

            If Not IsNothing(recID) Then
                MsgBox(String.Format(GetText("t000557"), GetFieldLabel("username")), MsgBoxStyle.OkOnly, GetText("t000003"))
                e.Cancel = True
                Return False
            End If
        End If

    End Function

End Class
