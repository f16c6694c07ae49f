' A dialog for adding, renaming and deleting custodians, each a row with Custodian and EmailID
' columns in a DataTable that is bound to a sorted list box. InitializeDialog fills the list and
' may preselect or prefill from a custodian combo box's text. Picking a list item stores its row
' and loads it into the modify/delete fields. Each add, modify or delete edits the bound table in
' place, then CompleteSave writes the whole table back through SaveCustodians. A modify also saves
' the main window's Gages view first and reloads it afterwards.
Option Strict On
Option Explicit On

Public Class frmCustodianMaintenance
    Private _fieldInfo As FieldInfo
    Private _custodianID As Integer
    ''' <summary>
    ''' Combo box whose current text seeds the dialog in InitializeDialog.
    ''' </summary>
    Private _hgCustComboBox As hgCustComboBox
    ''' <summary>
    ''' This and _modifiedEmailID hold the last values written by ModifySelectedItem, and are
    ''' readable through ModifiedCustodian and ModifyEmailID.
    ''' </summary>
    Private _modifiedCustodian As String
    Private _modifiedEmailID As String
    Private _dataHelper As DataHelper
    ''' <summary>
    ''' Row last picked in the list, set by EnableControls; modify and delete both act on this row.
    ''' </summary>
    Private _selectedCustodian As DataRowView

    Sub New()
        ShowLanguage(SharedSettings.Value("lang"))

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public Sub InitializeDialog(ByVal fi As FieldInfo, ByVal hgCombo As hgCustComboBox)

        _fieldInfo = fi
        _hgCustComboBox = hgCombo


        ListBoxCustodians.Sorted = True

        ' The list is filled only here, so adding needs this call first: btnAdd_Click and
        ' CompleteSave cast this source back to a DataTable.
        ListBoxCustodians.DataSource = MyGlobals.Gage.Custodian.GetCustodians

        ' FindStringExact calls throughout the form match against this displayed Custodian text,
        ' ignoring case.
        ListBoxCustodians.DisplayMember = "Custodian"
        ListBoxCustodians.ValueMember = "CustodianID"

        If hgCombo IsNot Nothing Then
            Dim cust As String = _hgCustComboBox.ComboBox1.Text

            ' A combo name not yet in the list is offered as a new custodian; a known one is
            ' selected, which raises SelectedIndexChanged and loads it for editing. For example,
            ' combo text "lab a" with "Lab A" listed selects "Lab A" rather than offering a
            ' duplicate.
            If Not String.IsNullOrEmpty(cust) AndAlso ListBoxCustodians.FindStringExact(cust) = -1 Then
                txtNewCustodian.Text = cust
            ElseIf ListBoxCustodians.FindStringExact(cust) <> -1 Then
                ListBoxCustodians.SetSelected(ListBoxCustodians.FindStringExact(cust), True)
            End If
        End If

    End Sub

    Public Property SelectedCustodian() As DataRowView
        Get
            Return _selectedCustodian
        End Get
        Set(ByVal value As DataRowView)
            _selectedCustodian = value
        End Set
    End Property

    Public Property ModifiedCustodian() As String
        Get
            Return _modifiedCustodian
        End Get
        Set(ByVal value As String)
            _modifiedCustodian = value
        End Set
    End Property

    Public Property ModifyEmailID() As String
        Get
            Return _modifiedEmailID
        End Get
        Set(ByVal value As String)
            _modifiedEmailID = value
        End Set
    End Property

    Public Property CustID() As Integer
        Get
            Return _custodianID
        End Get
        Set(ByVal value As Integer)
            _custodianID = value
        End Set
    End Property


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub EnableControls()
        ' Items are DataRowViews because the source is a DataTable.
        Dim cust As DataRowView = CType(ListBoxCustodians.SelectedItem, DataRowView)
        ' With no selection the edit fields are cleared and modify/delete are disabled, so neither
        ' button can act on an empty pick.
        If Not IsNothing(cust) Then
            _selectedCustodian = cust
            'Modifytextbox
            txtModifyDelete.Text = SelectedCustodian("Custodian").ToString
            txtModifyDelEmailID.Text = SelectedCustodian("EmailID").ToString
            txtModifyDelete.Enabled = True
            txtModifyDelEmailID.Enabled = True
            btnDelete.Enabled = True
            btnModify.Enabled = True
        Else
            txtModifyDelete.Text = String.Empty
            txtModifyDelEmailID.Text = String.Empty
            txtModifyDelete.Enabled = False
            txtModifyDelEmailID.Enabled = False
            btnDelete.Enabled = False
            btnModify.Enabled = False
        End If

    End Sub


    ''' <summary>
    ''' Programmatic SetSelected calls elsewhere in the form also land here, keeping the edit fields
    ''' in step with the selection.
    ''' </summary>
    Private Sub ListBoxCustodians_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxCustodians.SelectedIndexChanged
        EnableControls()
    End Sub

    Private Sub frmCustodianMaintenance_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.Delete Then
        End If
    End Sub

    Private Sub frmCustodianMaintenance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadLanguageElements(Me)
        ' Sets the initial edit state from whatever InitializeDialog selected.
        EnableControls()
        txtNewCustodian.Focus()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim newCustodian As String
        Dim newEmailID As String
        Dim row As DataRow
        Dim cap As DataTable

        ' Nothing is added unless EmailValidation accepts the new email box.
        If Validation.EmailValidation(txtEmailID) Then
            newCustodian = txtNewCustodian.Text.Trim
            newEmailID = txtEmailID.Text.Trim.ToString

            'Ignore empty strings.
            If String.IsNullOrEmpty(newCustodian) Then Exit Sub

            ' The duplicate test ignores case, so "smith" is rejected when "Smith" is listed.
            If ListBoxCustodians.FindStringExact(newCustodian) = -1 Then
                cap = CType(ListBoxCustodians.DataSource, DataTable)
                ' The new row gets only Custodian and EmailID; the table is then saved as a whole
                ' by CompleteSave.
                row = cap.NewRow
                row("Custodian") = newCustodian
                row("EmailID") = newEmailID
                cap.Rows.Add(row)
                txtNewCustodian.Text = String.Empty
                txtEmailID.Text = String.Empty
                ' Selecting the new row loads it into the modify/delete fields.
                ListBoxCustodians.SetSelected(ListBoxCustodians.FindStringExact(newCustodian), True)
            Else
                MessageBoxManager.OK = LanguageSupport.GetText("t000108")
                MessageBoxManager.Register()
                MessageBox.Show(String.Format(LanguageSupport.GetText("t000191"), newCustodian), LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                MessageBoxManager.Unregister()
            End If
            ' Runs on both branches, so a rejected duplicate still saves the unchanged table.
            CompleteSave()
            txtNewCustodian.Focus()
        Else
            MessageBoxManager.OK = LanguageSupport.GetText("t000108")
            MessageBoxManager.Register()
            MessageBox.Show(LanguageSupport.GetText("t000192"), LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            MessageBoxManager.Unregister()
        End If
        MessageBoxManager.Unregister()
    End Sub

    ''' <summary>
    ''' Saves every row of the bound table in one call; a failure is shown and swallowed, so callers
    ''' carry on afterwards.
    ''' </summary>
    Private Sub CompleteSave()
        Try
            Dim cap As DataTable = CType(ListBoxCustodians.DataSource, DataTable)
            MyGlobals.Gage.Custodian.SaveCustodians(cap)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, LanguageSupport.GetText("t000003"))
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        DeleteSelectedItem()

    End Sub

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click

        Dim custodianName = txtModifyDelete.Text.Trim

        If String.IsNullOrEmpty(custodianName) Then
            MsgBox("Unable to set Custodian to {empty}", MsgBoxStyle.OkOnly, LanguageSupport.GetText("t000003"))
            Exit Sub
        End If

        If IsNothing(SelectedCustodian) Then Exit Sub

        ' A clash is reported only when the name really changes and another item already has it.
        ' Renaming "Smith" to "SMITH" passes, since the names match when lowercased. Renaming
        ' "Smith" to "Jones" fails when "jones" is listed.
        If CType(SelectedCustodian("Custodian"), String).ToLower <> custodianName.ToLower AndAlso ListBoxCustodians.FindStringExact(custodianName) <> -1 Then
            MessageBoxManager.OK = LanguageSupport.GetText("t000108")
            MessageBoxManager.Register()
            MessageBox.Show(String.Format(LanguageSupport.GetText("t000191"), custodianName), LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            MessageBoxManager.Unregister()
        Else
            If Validation.EmailValidation(txtModifyDelEmailID) Then
                ModifySelectedItem()
            Else
                MessageBoxManager.OK = LanguageSupport.GetText("t000108")
                MessageBoxManager.Register()
                MessageBox.Show(LanguageSupport.GetText("t000192"), LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                MessageBoxManager.Unregister()
            End If
        End If


    End Sub

    Private Sub ModifySelectedItem()

        ' The name is stored as typed, while the email is trimmed.
        _modifiedCustodian = txtModifyDelete.Text
        _modifiedEmailID = txtModifyDelEmailID.Text.Trim.ToString
        If Not IsNothing(SelectedCustodian) Then

            ' BeginEdit/EndEdit commit both columns to the row as one edit.
            SelectedCustodian.BeginEdit()
            SelectedCustodian("Custodian") = ModifiedCustodian
            SelectedCustodian("EmailID") = ModifyEmailID
            SelectedCustodian.EndEdit()
            ' A rename reaches the gages that have it: the Gages view saves its edits first, and reads
            ' the gages again after.
            My.Forms.frmMain.GageView1.SavePendingChanges()
            CompleteSave()
            ' Reloading after the save lets the Gages view show the renamed custodian.
            My.Forms.frmMain.GageView1.RefreshData()
            If ListBoxCustodians.Items.Count <> 0 Then
                ' The sorted list may have moved the renamed row, so it is found again by its new
                ' name.
                ListBoxCustodians.SetSelected(ListBoxCustodians.FindStringExact(CType(SelectedCustodian("Custodian"), String)), True)
            End If
        End If

    End Sub

    Private Sub DeleteSelectedItem()
        If Not IsNothing(SelectedCustodian) Then

            Dim allowDelete As Boolean = True
            ' A confirmation is asked only when the DeleteOption setting is on; otherwise the row
            ' is deleted at once.
            If My.Forms.frmMain.Gage.Settings.DeleteOption Then
                allowDelete = MsgBox("Are you sure you want to delete the selected item?",
                                     MsgBoxStyle.YesNo, LanguageSupport.GetText("t000003")) = MsgBoxResult.Yes
            End If
            If allowDelete Then
                ' Deleting through the row view changes the bound table, which CompleteSave then
                ' passes to SaveCustodians.
                SelectedCustodian.Delete()
                CompleteSave()
                If ListBoxCustodians.Items.Count <> 0 Then
                    ' Selecting the first remaining item reloads the edit fields from a live row.
                    ListBoxCustodians.SetSelected(0, True)
                End If
            End If
        End If
    End Sub
End Class
