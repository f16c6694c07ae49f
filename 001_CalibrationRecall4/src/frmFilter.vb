''' <summary>
''' A filter dialog collects record criteria: a tool, a custodian, part number, location and
''' description text, five show-options and a saved-filter list. Load fills the tool and custodian
''' combos, then clears every criterion. Each change handler enables Apply only when its control
''' gains a non-blank value and never disables it. Apply disables itself and moves focus to OK. OK
''' closes with the criteria left on the instance, while Cancel clears them before closing.
''' </summary>
Public Class frmFilter
    Public nSelectedPane As Integer
    Public sMESSAGE As String
    ''' <summary>
    ''' ShowLanguage runs before InitializeComponent, so it acts before this form's controls have
    ''' been created.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        ShowLanguage(GetSettingXML("lang"))

        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub 'New
    Private Sub frmFilter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The combos are filled before ClearAllFilters runs, so the reset also clears any
        ' selection the loaders leave behind.
        FillAllCombos()
        ClearAllFilters()
    End Sub
    Private Sub FillAllCombos()
        LoadGageTools(cmbtools)
        LoadCustodianComboWithValue(cmbCustodian)
        cmbtools.SelectedIndex = -1
        cmbCustodian.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' Resetting fires the change handlers, but none of them enables Apply here. SelectedIndex -1
    ''' fails the &gt; -1 test, blank text exits early, and unchecking fails the Checked test. As a
    ''' result, Apply, Save as and Delete all end disabled.
    ''' </summary>
    Public Sub ClearAllFilters()
        cmbtools.SelectedIndex = -1
        cmbCustodian.SelectedIndex = -1
        cmbRecordFilters.SelectedIndex = -1

        txtPartNo.Text = ""
        txtLocation.Text = ""
        txtDesc.Text = ""

        chkShowCalibrationLab.Checked = False
        chkShowCustodian.Checked = False
        chkShowInstrumentOnly.Checked = False
        chkShowOutOfService.Checked = False
        chkShowToolControl.Checked = False
        btnSaveas.Enabled = False
        btnDelete.Enabled = False
        btnApply.Enabled = False
    End Sub

    Private Sub cmbRecordFilters_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRecordFilters.SelectedIndexChanged
        ' A saved filter being chosen counts as a new criterion, while a deselection (-1) leaves
        ' Apply as it is.
        If cmbRecordFilters.SelectedIndex > -1 Then
            btnApply.Enabled = True
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' A saved-filter entry whose text is blank after trimming is refused with a message before
        ' any confirmation is shown.
        If cmbRecordFilters.SelectedItem.ToString.Trim = "" Then
            sMESSAGE = "Please choose a filter from the list to delete before selecting the delete button."
            MessageBox.Show(sMESSAGE)
            Exit Sub
        End If

        '
        'Delete the selected item from the list
        '
        MessageBoxManager.Yes = GetText("t000207") ' "Yes"
        MessageBoxManager.No = GetText("t000208") ' "No"
        ' The Yes/No captions are set and registered before the confirmation appears. Unregister
        ' at the end of the method runs on either answer.
        MessageBoxManager.Register()
        If MessageBox.Show(GetText("t000376"), GetText("t000003"), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

            ' Setting SelectedIndex to -1 afterwards raises SelectedIndexChanged with -1, so
            ' removing an entry never enables Apply.
            cmbRecordFilters.Enabled = False
            cmbRecordFilters.Items.RemoveAt(cmbRecordFilters.SelectedIndex)
            cmbRecordFilters.SelectedIndex = -1 'select None
            cmbRecordFilters.Enabled = True
        End If
        MessageBoxManager.Unregister()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closing a dialog shown modally keeps the instance and its state; clearing here means the
        ' next show starts empty.
        ClearAllFilters()
        Close()
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        ' Apply stores nothing itself; the criteria stay in the controls. For example, checking
        ' Show custodian enables Apply, and pressing Apply disables it again. Unchecking the box
        ' afterwards does not re-enable it.
        btnApply.Enabled = False
        btnOk.Focus()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Closing a dialog shown modally keeps the chosen criteria on this instance.
        Close()
    End Sub

    Private Sub btnClearFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearFilter.Click
        ClearAllFilters()
    End Sub

    Private Sub cmbtools_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbtools.SelectedIndexChanged
        If cmbtools.SelectedIndex > -1 Then
            btnApply.Enabled = True
        End If
    End Sub

    Private Sub cmbCustodian_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCustodian.SelectedIndexChanged
        If cmbCustodian.SelectedIndex > -1 Then
            btnApply.Enabled = True
        End If
    End Sub

    Private Sub txtPartNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPartNo.TextChanged
        ' Whitespace-only text such as "  " trims to empty and is treated as no criterion.
        ' Clearing the box never disables Apply once it is on.
        If txtPartNo.Text.Trim = "" Then
            Exit Sub
        End If

        btnApply.Enabled = True
    End Sub

    Private Sub txtDesc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDesc.TextChanged
        If txtDesc.Text.Trim = "" Then
            Exit Sub
        End If

        btnApply.Enabled = True
    End Sub

    Private Sub txtLocation_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLocation.TextChanged
        If txtLocation.Text.Trim = "" Then
            Exit Sub
        End If

        btnApply.Enabled = True
    End Sub

    Private Sub chkShowCustodian_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowCustodian.CheckedChanged
        ' Only a change to checked enables Apply, so unchecking this or any other show-option
        ' leaves the button unchanged.
        If chkShowCustodian.Checked = True Then
            btnApply.Enabled = True
        End If
    End Sub

    Private Sub chkShowToolControl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowToolControl.CheckedChanged
        If chkShowToolControl.Checked = True Then
            btnApply.Enabled = True
        End If
    End Sub

    Private Sub chkShowCalibrationLab_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowCalibrationLab.CheckedChanged
        If chkShowCalibrationLab.Checked = True Then
            btnApply.Enabled = True
        End If
    End Sub

    Private Sub chkShowOutOfService_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowOutOfService.CheckedChanged
        If chkShowOutOfService.Checked = True Then
            btnApply.Enabled = True
        End If
    End Sub

    Private Sub chkShowInstrumentOnly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowInstrumentOnly.CheckedChanged
        If chkShowInstrumentOnly.Checked = True Then
            btnApply.Enabled = True
        End If
    End Sub
End Class
