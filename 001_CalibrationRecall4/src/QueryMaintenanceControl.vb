' Provides new, edit and delete links for a query list held in a combo box bound to a DataTable.
' InitializeControl must be called first. It stores the combo and view data and hooks the combo's
' selection, so the edit and delete links are enabled only while a query is selected. Each action
' goes through the view data's query store or the frmQueryDetails dialog. It then updates the
' bound table in place, so the combo shows the change without reloading, and raises a matching
' event with the query ID.
Imports System.Windows.Forms
Public Class QueryMaintenanceControl

#Region "Events"
    Public Event QueryEdited(ByVal queryID As Integer)
    Public Event QueryDeleted(ByVal queryID As Integer)
    Public Event QueryAdded(ByVal queryID As Integer)

#End Region

#Region "Private Declarations"
    Private _comboQueries As ComboBox
    Private _viewData As ViewDataBase
    Private _viewType As ViewDataBase.ViewTypes
#End Region

#Region "Friend Methods"
    Friend Sub InitializeControl(ByVal combo As ComboBox, ByVal viewData As ViewDataBase, ByVal viewType As ViewDataBase.ViewTypes)
        _comboQueries = combo
        _viewData = viewData
        _viewType = viewType
        AddHandler _comboQueries.SelectedIndexChanged, AddressOf HandleComboChange
        EnableControls()
    End Sub

#End Region

#Region "Event Handlers"

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles linkLabelDelete.Click
        If _comboQueries.SelectedIndex > -1 Then
            Dim queryName As String = _comboQueries.Text
            ' SelectedValue is converted with CInt, so the combo's value must be the integer query
            ' ID.
            Dim queryID As Integer = CInt(_comboQueries.SelectedValue)

            ' The Yes and No captions are set to localized text and registered only around this
            ' message box. Unregister runs afterward, whatever the answer.
            MessageBoxManager.Yes = LanguageSupport.GetText("t000207")
            MessageBoxManager.No = LanguageSupport.GetText("t000208")
            MessageBoxManager.Register()

            If MessageBox.Show(String.Format(LanguageSupport.GetText("t000373"), ControlChars.NewLine, queryName), _
                     LanguageSupport.GetText("t000003"), MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then

                _viewData.Query.DeleteCustomQuery(queryID)

                Dim dtQueries As DataTable = DirectCast(_comboQueries.DataSource, DataTable)
                ' The row is found by the combo's SelectedIndex, so the table's row order must
                ' match the combo's item order. AcceptChanges then drops the deleted row so it
                ' leaves the combo.
                dtQueries.Rows(_comboQueries.SelectedIndex).Delete()
                dtQueries.AcceptChanges()
                EnableControls()
                RaiseEvent QueryDeleted(queryID)
            End If

            MessageBoxManager.Unregister()

        End If

    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles linkLabelEdit.Click
        ' MyGlobals records the action, and below the query ID, before the dialog is shown.
        MyGlobals._strAction = "edit"
        'load the selected query
        If _comboQueries.SelectedIndex > -1 Then
            Dim queryID As Integer = CInt(_comboQueries.SelectedValue)
            MyGlobals._QueryID = queryID
            Using frmEdit As New frmQueryDetails
                frmEdit.InitializeEdit(_viewData, queryID)
                Dim drResult As DialogResult = frmEdit.ShowDialog()
                If drResult = DialogResult.OK Then
                    Dim drvQuery As DataRowView = DirectCast(_comboQueries.SelectedItem, DataRowView)
                    drvQuery("QueryName") = frmEdit.QueryName
                    ' Accepting the change leaves the row unmodified in the table after its name
                    ' is updated in place.
                    drvQuery.Row.AcceptChanges()
                    EnableControls()
                    RaiseEvent QueryEdited(frmEdit.QueryID)
                End If
            End Using

        End If
    End Sub


    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles linkLabelNew.Click
        MyGlobals._strAction = "new"
        Using frm As New frmQueryDetails
            frm.InitializeNew(_viewData, _viewType)
            ' Query ID 0 is stored for a new query before the dialog opens.
            MyGlobals._QueryID = 0
            Dim drResult As DialogResult = frm.ShowDialog()
            Select Case drResult
                Case DialogResult.OK
                    'the form was saved and a new query has been created, add it to the combobox and select it
                    Dim dt As DataTable = DirectCast(_comboQueries.DataSource, DataTable)
                    ' The table needs QueryID and QueryName columns, which are the only two filled
                    ' here.
                    Dim dr As DataRow = dt.NewRow
                    dr("QueryID") = frm.QueryID
                    dr("QueryName") = frm.txtQueryName.Text
                    dt.Rows.Add(dr)
                    dt.AcceptChanges()
                    ' The new row is last, so if three queries were already listed it lands at
                    ' index 3 and becomes the selection.
                    _comboQueries.SelectedIndex = dt.Rows.Count - 1
                    EnableControls()
                    RaiseEvent QueryAdded(frm.QueryID)

                ' Cancel and Abort both leave the list as it was.
                Case DialogResult.Cancel
                Case DialogResult.Abort
                    Return
            End Select

        End Using
    End Sub

    Private Sub HandleComboChange(ByVal sender As Object, ByVal e As EventArgs)
        'enable or disable buttons
        EnableControls()
    End Sub

#End Region

#Region "Friend Methods"

    Friend Sub EnableControls()
        'enable or disable the edit and delete buttons
        Me.linkLabelDelete.Enabled = _comboQueries.SelectedIndex > -1
        Me.linkLabelEdit.Enabled = _comboQueries.SelectedIndex > -1
    End Sub

#End Region


End Class
