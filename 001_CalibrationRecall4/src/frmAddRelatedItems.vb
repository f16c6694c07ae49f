''' <summary>
''' A dialog for moving items between an "all" list and a "selected" list, which returns the
''' selection with row states that mark what was added and removed. LoadDialog must run first. It
''' keys both tables on the value column, keeps a copy of the selected data as the baseline, drops
''' already-selected rows from the all table, and binds both list boxes. The shared button handler
''' moves rows between the two bound tables through MoveRows. After OK, RevisedData compares the
''' baseline with the selected list's table and marks the differences on the baseline.
''' </summary>
Public Class frmAddRelatedItems
    Private _valuemember As String
    Private _selectedData As DataSet

    Sub New()
        ShowLanguage(SharedSettings.Value("lang"))
        InitializeComponent()
        LanguageSupport.LoadLanguageElements(Me)
    End Sub

    Friend ReadOnly Property RevisedData() As DataSet
        Get
            Try
                ' Rows.Find on both tables relies on the primary key LoadDialog set on the value
                ' column, which the baseline copy kept.
                Dim dt As DataTable = _selectedData.Tables(0)
                Dim selectedDT As DataTable = DirectCast(ListBoxSelected.DataSource, DataTable)
                Dim selectedID As Integer
                Dim originalID As Integer
                Dim drSelectedItem As DataRow

                ' Delete only marks baseline rows, so the index loop stays valid. For example,
                ' with baseline IDs 1, 2, 3 and listed IDs 2, 4, rows 1 and 3 become Deleted and
                ' row 4 is imported as Added.
                For i As Integer = 0 To dt.Rows.Count - 1
                    originalID = dt.Rows(i)(_valuemember)
                    If IsNothing(selectedDT.Rows.Find(originalID)) Then
                        dt.Rows(i).Delete()
                    End If
                Next
                For i As Integer = 0 To selectedDT.Rows.Count - 1
                    selectedID = selectedDT.Rows(i)(_valuemember)
                    If IsNothing(dt.Rows.Find(selectedID)) Then
                        drSelectedItem = DirectCast(selectedDT.Rows(i), DataRow)
                        ' MoveRows committed the listed rows as Unchanged, so this state is set
                        ' again here; ImportRow carries it into the baseline.
                        drSelectedItem.SetAdded()
                        dt.ImportRow(drSelectedItem)
                    End If
                Next
            Catch ex As Exception
                ' On failure the message is shown and the baseline is still returned, with any
                ' changes made before the error.
                MsgBox(ex.Message)
            End Try
            Return _selectedData
        End Get
    End Property

    Friend Sub LoadDialog(ByVal allData As DataSet, ByVal selectedData As DataSet, ByVal displayMember As String,
                          ByVal valueMember As String, ByVal headingText As String, ByVal subHeadingText As String, ByVal friendlyDataName As String)
        Try
            Dim col1Vals As String = ""
            Dim col2Vals As String = ""
            Me.groupBoxAll.Text = "All " + friendlyDataName
            Me.groupBoxSelected.Text = "Selected " + friendlyDataName
            Dim dtAll As DataTable = allData.Tables(0)
            Dim dtSelected As DataTable = selectedData.Tables(0)
            SetPrimaryKey(dtAll, valueMember)
            SetPrimaryKey(dtSelected, valueMember)
            ' The copy is taken after the key is set so Find works on it. The list box binds to
            ' the original table, so moving items never touches this baseline.
            _selectedData = selectedData.Copy
            For i As Integer = 0 To dtAll.Rows.Count - 1
                Dim tmpID As Integer = dtAll.Rows(i)(valueMember)
                If IsNothing(dtSelected.Rows.Find(tmpID)) = False Then
                    ' A deleted row is only marked here; AcceptChanges below removes it so the all
                    ' list shows only unselected items.
                    dtAll.Rows(i).Delete()
                End If
            Next
            allData.AcceptChanges()
            _valuemember = valueMember
            SetListBoxData(allData.Tables(0), displayMember, _valuemember, Me.ListBoxAll)
            SetListBoxData(selectedData.Tables(0), displayMember, _valuemember, Me.ListBoxSelected)
            ' Binding can leave the first item selected, so both lists start with nothing
            ' selected.
            Me.ListBoxSelected.SelectedIndex = -1
            Me.ListBoxAll.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub SetPrimaryKey(ByVal tbl As DataTable, ByVal columnName As String)
        Dim pk(0) As DataColumn
        pk(0) = tbl.Columns(columnName)
        tbl.PrimaryKey = pk
    End Sub

    Private Sub SetListBoxData(ByVal ds As DataTable, ByVal dispMember As String, ByVal vmember As String, ByVal listbox As ListBox)
        listbox.DataSource = ds
        listbox.DisplayMember = dispMember
        listbox.ValueMember = vmember
    End Sub

    ''' <summary>
    ''' The sender decides the direction of the move and whether every item or only the highlighted
    ''' ones move.
    ''' </summary>
    Private Sub btnAddAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAll.Click, btnAdd.Click, btnRemove.Click, btnRemoveAll.Click
        Try
            If sender Is btnAddAll Then
                MoveRows(Me.ListBoxAll, Me.ListBoxSelected, True)
            ElseIf sender Is btnAdd Then
                MoveRows(Me.ListBoxAll, Me.ListBoxSelected, False)
            ElseIf sender Is btnRemove Then
                MoveRows(Me.ListBoxSelected, Me.ListBoxAll, False)
            ElseIf sender Is btnRemoveAll Then
                MoveRows(Me.ListBoxSelected, Me.ListBoxAll, True)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub MoveRows(ByVal source As ListBox, ByVal target As ListBox, ByVal moveAll As Boolean)
        Dim dtSource As DataTable = DirectCast(source.DataSource, DataTable)
        Dim dtTarget As DataTable = DirectCast(target.DataSource, DataTable)
        Dim list As New List(Of Integer)
        'populate list of IDs to be removed from DataSources
        If moveAll Then
            For Each drv As DataRowView In source.Items
                ' Each row is copied into the target before any source row is deleted, while its
                ' values can still be read.
                dtTarget.ImportRow(drv.Row)
                list.Add(CInt(drv.Row(_valuemember)))
            Next
        Else 'move only selected items
            For Each drv As DataRowView In source.SelectedItems
                dtTarget.ImportRow(drv.Row)
                list.Add(CInt(drv.Row(_valuemember)))
            Next
        End If
        'remove rows by looping
        For Each dr As DataRow In dtSource.Rows
            If list.Contains(CInt(dr(_valuemember))) = True Then
                dr.Delete()
            End If
        Next
        ' Committing removes the marked rows from the source and leaves imported rows Unchanged,
        ' which is why RevisedData sets the Added state itself.
        dtSource.AcceptChanges()
        dtTarget.AcceptChanges()
        'remove selection from both listboxes
        source.SelectedIndex = -1
        target.SelectedIndex = -1
    End Sub

    Private Sub ListBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBoxAll.GotFocus, ListBoxSelected.GotFocus
        ' Focusing one list clears the other list's selection, so only the focused list keeps
        ' highlighted items.
        If sender Is Me.ListBoxAll Then
            Me.ListBoxSelected.SelectedIndex = -1
        Else
            Me.ListBoxAll.SelectedIndex = -1
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The caller is expected to check for OK before reading RevisedData.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
