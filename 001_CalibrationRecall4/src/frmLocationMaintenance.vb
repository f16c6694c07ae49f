' Maintains a list of location names in a DataTable bound to a list box, letting the user add,
' rename and delete entries and writing the whole table back after each change. InitializeDialog
' has to run before the form is shown: it binds the list to GetLocations and, if a combo box is
' passed, either copies its unlisted text into the new-location box or selects the matching entry.
' Selecting an item stores its row in _selectedLocation and enables the rename and delete
' controls. The button handlers then edit that row or add a new one, and CompleteSave passes the
' table to SaveLocations.
#Region " Imports "

Imports System.Windows.Forms
Imports DataTransferObjects
Imports DataTransferObjects.UtilityObjects
Imports LanguageResources
Imports Models
Imports CalibrationRecall4.My.Resources
Imports Services

#End Region

Public Class frmLocationMaintenance

    Private _fieldInfo As FieldInfo
    Private _custodianID As Integer
    Private _hgLocationComboBox As hgLocationComboBox
    Private _modifiedLocation As String
    Private _dataHelper As DataHelper
    ''' <summary>
    ''' Row of the current list selection, read by rename and delete. EnableControls sets it only
    ''' when an item is selected.
    ''' </summary>
    Private _selectedLocation As DataRowView

    Public Sub New()
        'This Language Assignment needs to be placed here for Testing.
        MyGlobals.ShowLanguage(SharedSettings.Value("lang"))
        InitializeComponent()
    End Sub

    ''' <summary>
    '''     Initialize dialog before MainForm.ShowDialog
    ''' </summary>
    ''' <param name="fi">Type of list to be maintained</param>
    ''' <param name="hgCombo">hgListComboBox control from calling form, if any</param>
    Public Sub InitializeDialog(ByVal fi As FieldInfo, ByVal hgCombo As hgLocationComboBox)
        Dim textToChange As String = ""
        Dim dupeMsg As String = ""

        _fieldInfo = fi
        _hgLocationComboBox = hgCombo
        ListBoxLocations.Sorted = True

        ListBoxLocations.DataSource = MyGlobals.Gage.Location.GetLocations()
        ListBoxLocations.DisplayMember = "Location"
        ListBoxLocations.ValueMember = "LocationID"

        If Not hgCombo Is Nothing Then
            Dim hgcText As String = _hgLocationComboBox.ComboBox1.Text   ' see if something's in the combo

            ' FindStringExact ignores case, so combo text "bench a" selects an existing "Bench A"
            ' rather than being offered as a new entry.
            If Not String.IsNullOrEmpty(hgcText) AndAlso ListBoxLocations.FindStringExact(hgcText) = -1 Then
                'If hgLocationComboBox has a value and 
                'we are adding this new value set the text box to that value
                txtNewLocation.Text = hgcText
            ElseIf ListBoxLocations.FindStringExact(hgcText) <> -1 Then
                ListBoxLocations.SetSelected(ListBoxLocations.FindStringExact(hgcText), True)
            End If
        End If
    End Sub

    Public Property SelectedLocation() As DataRowView
        Get
            Return _selectedLocation
        End Get
        Set(ByVal value As DataRowView)
            _selectedLocation = value
        End Set
    End Property

    Public Property ModifiedLocation() As String
        Get
            Return _modifiedLocation
        End Get
        Set(ByVal value As String)
            _modifiedLocation = value
        End Set
    End Property

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub EnableControls()
        Dim selectedItem = DirectCast(ListBoxLocations.SelectedItem, DataRowView)

        If Not IsNothing(selectedItem) Then
            _selectedLocation = selectedItem

            ' Fills the rename box with the selected name so ModifySelectedItem can compare the
            ' edited text against it.
            txtModifyDelete.Text = SelectedLocation("Location").ToString
            txtModifyDelete.Enabled = True
            btnDelete.Enabled = True
            btnModify.Enabled = True
        Else
            txtModifyDelete.Text = String.Empty
            txtModifyDelete.Enabled = False
            btnDelete.Enabled = False
            btnModify.Enabled = False
        End If
    End Sub

#Region " ListBox SelectedIndexChanged "

    Private Sub ListBoxLocations_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        ListBoxLocations.SelectedIndexChanged
        EnableControls()
    End Sub

#End Region

    Private Sub frmLocationMaintenance_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LanguageSupport.LoadLanguageElements(Me)
        ' Sets the button states from whatever InitializeDialog selected, since no selection event
        ' may have fired yet.
        EnableControls()
        txtNewLocation.Focus()
    End Sub

#Region " Add "

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        ' Trimmed so surrounding spaces cannot create a near-duplicate; blank input is ignored
        ' without a message.
        Dim newLocation As String = txtNewLocation.Text.Trim()

        If String.IsNullOrEmpty(newLocation) Then
            Return
        End If

        ' The lookup ignores case, so "bench a" is rejected when "Bench A" is listed.
        Dim foundIndex As Integer = ListBoxLocations.FindStringExact(newLocation)

        'If the location is not in the list add it.
        If foundIndex = -1 Then
            'create a new row for the table
            Dim newRow As DataRow
            Dim locations = DirectCast(ListBoxLocations.DataSource, DataTable)

            newRow = locations.NewRow
            ' Only the Location column is filled here; LocationID is left to the table and to
            ' SaveLocations.
            newRow("Location") = newLocation
            locations.Rows.Add(newRow)

            txtNewLocation.Text = String.Empty

            ' Selecting the new row raises SelectedIndexChanged, so EnableControls loads it into
            ' the rename box.
            ListBoxLocations.SetSelected(ListBoxLocations.FindStringExact(newLocation), True)

        Else 'location exists so do not add and display msgbox

            ' The OK caption is set from t000108 and registered only for the span of this message
            ' box.
            MessageBoxManager.OK = LanguageSupport.GetText("t000108")
            MessageBoxManager.Register()
            MsgBox(String.Format(LanguageSupport.GetText("t000264"), newLocation), MsgBoxStyle.Information, LanguageSupport.GetText("t000003"))
            MessageBoxManager.Unregister()

        End If

        ' Runs in both branches, so the table is saved even when the name was a duplicate and
        ' nothing was added.
        CompleteSave()
        txtNewLocation.Focus()
        MessageBoxManager.Unregister()
    End Sub


#End Region

#Region " Delete "

    ''' <summary>
    ''' Sends the whole bound table to SaveLocations. Any exception is shown as a message and not
    ''' rethrown, so callers carry on as if the save succeeded.
    ''' </summary>
    Private Sub CompleteSave()
        Try
            Dim locationTable As DataTable = DirectCast(ListBoxLocations.DataSource, DataTable)
            MyGlobals.Gage.Location.SaveLocations(locationTable)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        DeleteSelectedItem()
    End Sub

#End Region

#Region " Modify "

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        ModifySelectedItem()
    End Sub

    Private Sub ModifySelectedItem()
        _modifiedLocation = txtModifyDelete.Text.Trim

        If String.IsNullOrEmpty(_modifiedLocation) Then
            MsgBox("Unable to set Location to {empty}.", MsgBoxStyle.OkOnly, LanguageSupport.GetText("t000003"))
            Return
        End If

        ' Compared in lower case so that a change of case only, such as "bench a" to "Bench A",
        ' skips the duplicate check. Without this, the check would find the row itself and refuse.
        If CStr(SelectedLocation("Location")).ToLower <> _modifiedLocation.ToLower Then
            Dim foundIndex As Integer = ListBoxLocations.FindStringExact(_modifiedLocation)
            If foundIndex > -1 Then
                MessageBoxManager.OK = LanguageSupport.GetText("t000108")
                MessageBoxManager.Register()
                MsgBox(String.Format(LanguageSupport.GetText("t000264"), _modifiedLocation), MsgBoxStyle.Information, LanguageSupport.GetText("t000003"))
                MessageBoxManager.Unregister()
                Return
            End If
        End If

        If Not IsNothing(SelectedLocation) Then
            SelectedLocation.BeginEdit()
            ' Writes through the DataRowView into the bound DataTable row that CompleteSave later
            ' saves.
            SelectedLocation("Location") = ModifiedLocation
            SelectedLocation.EndEdit()

            ' A rename reaches the gages that have it: the Gages view saves its edits first, and reads
            ' the gages again after.
            My.Forms.frmMain.GageView1.SavePendingChanges()
            CompleteSave()
            My.Forms.frmMain.GageView1.RefreshData()

            If ListBoxLocations.Items.Count <> 0 Then
                ' The row is found again by its new name because the sorted list may have moved
                ' it.
                ListBoxLocations.SetSelected(ListBoxLocations.FindStringExact(CStr(SelectedLocation("Location"))), True)
            End If
        End If
    End Sub

#End Region

    Private Sub DeleteSelectedItem()
        If Not IsNothing(SelectedLocation) Then

            Dim result = True

            ' Asks for confirmation only when DeleteOption is set; otherwise the row is deleted at
            ' once.
            If frmMain.Gage.Settings.DeleteOption Then
                result = (MsgBox("Are you sure you want to delete the selected item?", MsgBoxStyle.YesNo, LanguageSupport.GetText("t000003")) = MsgBoxResult.Yes)
            End If

            If result Then
                SelectedLocation.Delete()

                CompleteSave()

                If ListBoxLocations.Items.Count <> 0 Then
                    ' Selecting the first remaining row keeps _selectedLocation pointing at a live
                    ' row and keeps the controls enabled.
                    ListBoxLocations.SetSelected(0, True)
                End If
            End If
        End If
    End Sub

End Class
