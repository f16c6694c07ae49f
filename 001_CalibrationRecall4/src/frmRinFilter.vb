Imports System
Public Class frmRinFilter
    Public nSelectedPane As Integer
    Public sMESSAGE As String
    Public Sub New()
        ' The stored "lang" setting is passed to MyGlobals.ShowLanguage before InitializeComponent
        ' creates the controls, so whatever it sets up is in place before any control exists.
        MyGlobals.ShowLanguage(SharedSettings.Value("lang"))
        InitializeComponent()
    End Sub
    Private Sub frmRinFilter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Combos are loaded before ClearAllFilters runs, so the clear leaves them filled but with
        ' nothing selected.
        FillAllCombos()
        ClearAllFilters()
    End Sub
    Private Sub FillAllCombos()
        MyGlobals.LoadRINCombo(cmbRinNumber)
        MyGlobals.LoadGageTools(cmbToolID)
        MyGlobals.LoadUserComboValue(cmbAssignee)
        ' Setting -1 after loading leaves each combo with no selection, so no filter starts out
        ' chosen.
        cmbRinNumber.SelectedIndex = -1
        cmbToolID.SelectedIndex = -1
        cmbAssignee.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' Clearing a combo, a text box or a check box raises its change handler, but those handlers
    ''' enable Apply only for a selection, non-blank text or a checked box. Because the buttons are
    ''' disabled last, Apply always ends up disabled.
    ''' </summary>
    Public Sub ClearAllFilters()
        cmbRinNumber.SelectedIndex = -1
        cmbToolID.SelectedIndex = -1
        cmbAssignee.SelectedIndex = -1
        txtPartNo.Text = ""
        txtDesc.Text = ""
        chkShowClosedNotifications.Checked = False
        chkShowOpenNotifications.Checked = False
        btnSaveas.Enabled = False
        btnDelete.Enabled = False
        btnApply.Enabled = False
    End Sub

    Private Sub cmbRecordFilters_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRecordFilters.SelectedIndexChanged
        ' Only a real selection (index 0 or higher) enables Apply. A reset to -1 leaves Apply as
        ' it is.
        If cmbRecordFilters.SelectedIndex > -1 Then
            btnApply.Enabled = True
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Item text that is blank or only whitespace counts as no choice, so the user is warned
        ' and nothing is removed.
        If cmbRecordFilters.SelectedItem.ToString().Trim() = "" Then
            sMESSAGE = "Please choose a filter from the list to delete before selecting the delete button."
            MessageBox.Show(sMESSAGE)
            Exit Sub
        End If

        ' Button captions are set before Register, and Unregister runs whichever answer is given,
        ' so each Register has exactly one matching Unregister.
        MessageBoxManager.Yes = LanguageSupport.GetText("t000207")
        MessageBoxManager.No = LanguageSupport.GetText("t000208")
        MessageBoxManager.Register()
        Dim imsg As Integer = MessageBox.Show(LanguageSupport.GetText("t000376"), LanguageSupport.GetText("t000003"), _
        MessageBoxButtons.YesNo, _
        MessageBoxIcon.Question)
        If imsg = DialogResult.Yes Then
            Me.cmbRecordFilters.Enabled = False
            ' RemoveAt uses the current SelectedIndex, so the removal must happen before the index
            ' is reset to -1. Later items shift up by one.
            cmbRecordFilters.Items.RemoveAt(cmbRecordFilters.SelectedIndex)
            Me.cmbRecordFilters.SelectedIndex = -1
            Me.cmbRecordFilters.Enabled = True
        End If
        MessageBoxManager.Unregister()
    End Sub

    ''' <summary>
    ''' Closing a dialog shown modally keeps the instance and its filled combos for the next
    ''' showing. The fields are cleared first so that showing starts empty.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ClearAllFilters()
        Me.Close()
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        ' Apply changes no data here. It disables itself and moves focus to OK, and the next
        ' change to any filter enables it again.
        btnApply.Enabled = False
        btnOk.Focus()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Closes and keeps the entered values in the controls.
        Me.Close()
    End Sub

    Private Sub btnClearFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearFilter.Click
        ' Unlike Cancel, this resets the controls but leaves the form open.
        ClearAllFilters()
    End Sub

    Private Sub cmbToolID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbToolID.SelectedIndexChanged
        If cmbToolID.SelectedIndex > -1 Then
            btnApply.Enabled = True
        End If
    End Sub

    Private Sub cmbRinNumber_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRinNumber.SelectedIndexChanged
        If cmbRinNumber.SelectedIndex > -1 Then
            btnApply.Enabled = True
        End If
    End Sub

    Private Sub txtPartNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPartNo.TextChanged
        ' Text that is empty or only whitespace, such as "  ", leaves Apply unchanged. Any other
        ' text enables it.
        If txtPartNo.Text.Trim() = "" Then

        Else
            btnApply.Enabled = True
        End If

    End Sub

    Private Sub txtDesc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDesc.TextChanged
        ' The description box follows the same rule as the part number box.
        If txtDesc.Text.Trim() = "" Then

        Else
            btnApply.Enabled = True
        End If
    End Sub

    Private Sub cmbAssignee_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAssignee.SelectedIndexChanged
        ' Only choosing an assignee enables Apply. Returning to -1 does not disable it.
        If cmbAssignee.SelectedIndex > -1 Then
            btnApply.Enabled = True
        End If
    End Sub

    Private Sub chkShowOpenNotifications_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowOpenNotifications.CheckedChanged
        ' Only checking the box enables Apply. Unchecking it leaves Apply unchanged.
        If chkShowOpenNotifications.Checked = True Then
            btnApply.Enabled = True
        End If
    End Sub

    Private Sub chkShowClosedNotifications_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowClosedNotifications.CheckedChanged
        ' The closed-notifications box follows the same one-way rule as the open-notifications
        ' box.
        If chkShowClosedNotifications.Checked = True Then
            btnApply.Enabled = True
        End If
    End Sub

End Class
