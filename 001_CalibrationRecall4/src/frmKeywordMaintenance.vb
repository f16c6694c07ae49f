' Maintains the keyword options of one field in a dialog whose list box is bound to a copy of the
' keywords table from the hgComboBox passed in. InitializeDialog must run before adding, because
' new rows take the field ID from the FieldInfo it stores. Add, modify and delete each change the
' bound table and then call CompleteSave, which hands the whole table to
' MyGlobals.Gage.Keywords.SaveChanges. Each selection change runs EnableControls, which copies the
' selected keyword into the edit box and turns the modify and delete controls on or off.
Imports System.Data.SqlClient
Imports DataObjects
Imports System.ComponentModel

Public Class frmKeywordMaintenance

  Private _fieldInfo As FieldInfo
  Private _hgComboBox As hgComboBox

  Private _selectedKeyword As String
  Private _modifiedKeyword As String

  Dim _dataHelper As DataHelper

  Public Sub New()

    'Get the correct resource file based upon the user config setting
    ShowLanguage(SharedSettings.Value("lang"))

    ' This call is required by the Windows Form Designer.
    Me.InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.

  End Sub

  Public Sub InitializeDialog(ByVal fi As FieldInfo, ByVal hgCombo As hgComboBox)

    _fieldInfo = fi

    _hgComboBox = hgCombo

    ListBoxKeywords.Sorted = True

    ' The combo box's own table stays unchanged while the dialog edits this copy.
    Me.ListBoxKeywords.DataSource = _hgComboBox.KeywordsTable.Copy()
    Me.ListBoxKeywords.DisplayMember = "OptionValue"

    Dim originalValue As String = _hgComboBox.ComboBox1.Text


    ' Combo text that is not yet a keyword, such as "Torque", goes into the new-keyword box; text
    ' that matches an entry selects that entry instead.
    If Not String.IsNullOrEmpty(originalValue) AndAlso _
         Me.ListBoxKeywords.FindStringExact(originalValue) = -1 Then
      Me.txtNewKeyword.Text = originalValue
    ElseIf Me.ListBoxKeywords.FindStringExact(originalValue) <> -1 Then
      ListBoxKeywords.SetSelected(Me.ListBoxKeywords.FindStringExact(originalValue), True)
    End If

  End Sub

  Public Property SelectedKeyword() As String
    Get
      Return _selectedKeyword
    End Get
    Set(ByVal value As String)
      _selectedKeyword = value
    End Set
  End Property

  Public Property ModifiedKeyword() As String
    Get
      Return _modifiedKeyword
    End Get
    Set(ByVal value As String)
      _modifiedKeyword = value
    End Set
  End Property

  Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    Close()
  End Sub

  ''' <summary>
  ''' With no selection, the edit box is cleared and the modify and delete controls are disabled, so
  ''' ModifySelectedItem is only reached with a row selected.
  ''' </summary>
  Private Sub EnableControls()

    Dim drv As DataRowView = Nothing
    Dim selection As String = Nothing

    drv = DirectCast(ListBoxKeywords.SelectedItem, DataRowView)
    If Not IsNothing(drv) Then

      _selectedKeyword = drv.Row("OptionValue").ToString
      txtModifyDelete.Text = _selectedKeyword

      txtModifyDelete.Enabled = True
      btnModify.Enabled = True

      btnDelete.Enabled = True

    Else

      txtModifyDelete.Text = String.Empty

      txtModifyDelete.Enabled = False
      btnModify.Enabled = False

      btnDelete.Enabled = False
    End If
  End Sub

  Private Sub ListBoxKeywords_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBoxKeywords.SelectedIndexChanged
    EnableControls()
  End Sub

  Private Sub frmKeywordMaintenance_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

  End Sub

  Private Sub frmKeywordMaintenance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    LoadLanguageElements(Me)
    EnableControls()
    txtNewKeyword.Focus()
  End Sub

  Private Sub linkDelete_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
    DeleteSelectedItem()
  End Sub 'linkDelete_LinkClicked

  Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

    Dim newKeyword As String = txtNewKeyword.Text

    ' Empty input adds nothing, and a keyword FindStringExact already matches shows a message
    ' instead of a second row.
    If String.IsNullOrEmpty(newKeyword) Then Exit Sub

    If Me.ListBoxKeywords.FindStringExact(newKeyword) = -1 Then
      Dim dt As DataTable = DirectCast(Me.ListBoxKeywords.DataSource, DataTable)
      Dim newRow As DataRow = dt.NewRow()
      newRow("FieldID") = _fieldInfo.FieldID
      newRow("OptionValue") = newKeyword
      dt.Rows.Add(newRow)
      txtNewKeyword.Text = String.Empty
      ' Selecting the new row raises SelectedIndexChanged, which loads it into the modify box.
      ListBoxKeywords.SetSelected(Me.ListBoxKeywords.FindStringExact(newKeyword), True)

    Else
      ' The OK caption is set and registered before MsgBox so the box shows the localized text,
      ' and it is unregistered at the end of the method.
      MessageBoxManager.OK = GetText("t000108") 'OK
      MessageBoxManager.Register()
      MsgBox(String.Format(GetText("t000257"), newKeyword))
    End If

    ' Runs on the duplicate path too, saving the table even when nothing was added.
    CompleteSave()

    txtNewKeyword.Focus()

    MessageBoxManager.Unregister()

  End Sub

  ''' <summary>
  ''' Saves the entire table, not just one row; a failure only shows its message and is not passed
  ''' on, so callers carry on as if the save succeeded.
  ''' </summary>
  Private Sub CompleteSave()

    Try

      Dim dt As DataTable = DirectCast(Me.ListBoxKeywords.DataSource, DataTable)

      MyGlobals.Gage.Keywords.SaveChanges(dt)

    Catch ex As Exception
      MsgBox(ex.Message)
    End Try

  End Sub

  Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
    DeleteSelectedItem()
  End Sub

  Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
    ModifySelectedItem()
  End Sub

  Private Sub ModifySelectedItem()

    _modifiedKeyword = txtModifyDelete.Text

    Dim drv As DataRowView = CType(ListBoxKeywords.SelectedItem, DataRowView)

    drv.BeginEdit()
    drv.Item("OptionValue") = _modifiedKeyword
    drv.EndEdit()

    CompleteSave()

    ' The list is sorted, so the edited row may move; it is found again by its new value and
    ' reselected.
    ListBoxKeywords.SetSelected(Me.ListBoxKeywords.FindStringExact(CType(drv.Item("OptionValue"), String)), True)

  End Sub

  Private Sub DeleteSelectedItem()

    Dim drv As DataRowView = CType(ListBoxKeywords.SelectedItem, DataRowView)

    If Not IsNothing(drv) Then

      Dim result As Boolean = True

      ' Asks for confirmation only when the DeleteOption setting is on; otherwise the row is
      ' deleted at once.
      If My.Forms.frmMain.Gage.Settings.DeleteOption Then
        result = MsgBox("Are you sure you want to delete the selected item?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes
      End If

      If result Then
        drv.Delete()
        CompleteSave()
        ' Selecting the first remaining item keeps the modify box filled; with an empty list the
        ' controls stay disabled.
        If Me.ListBoxKeywords.Items.Count <> 0 Then
          ListBoxKeywords.SetSelected(0, True)
        End If


      End If

    End If
  End Sub
End Class
