''' <summary>
''' Binds a combo box's Text to one column of a BindingSource and fills its items from the keyword
''' table for that field. InitBindings must run first: it stores the FieldInfo that the drop-down
''' refresh and the edit button use, disables the box for read-only fields and loads the keywords.
''' Each drop-down reloads the list, so changes made in the maintenance dialog show up.
''' </summary>
Public Class hgComboBox

    Private _fieldInfo As FieldInfo
    Private _bindingSource As BindingSource
    Private _KeywordsTable As DataTable

    Friend Sub ClearBindings()
        ComboBox1.DataBindings.Clear()
    End Sub
    Public Sub InitBindings(ByVal fi As FieldInfo, ByVal bs As BindingSource)
        _fieldInfo = fi
        _bindingSource = bs
        ComboBox1.Enabled = Not (fi.IsReadOnly)
        ComboBox1.DataBindings.Add(New Binding("Text", bs, fi.ColumnName))
        ComboBox1.Tag = fi
        'Get the keyword table (as a Datatable)
        Me.KeywordsTable = MyGlobals.Gage.Keywords.GetKeywords(fi.FieldID)
    End Sub
    Friend Property KeywordsTable As DataTable
        Get
            Return _KeywordsTable
        End Get
        Set(ByVal value As DataTable)
            _KeywordsTable = value
            ComboBox1.Items.Clear()
            ' The value must not be Nothing. Each row's OptionValue becomes one item, and because
            ' Sorted is True the list stays alphabetical.
            For Each row As DataRow In _KeywordsTable.Rows
                ComboBox1.Items.Add(row("OptionValue").ToString)
                ComboBox1.Sorted = True
            Next
        End Set
    End Property
    Private Sub btnEditItems_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditItems.Click
        Using fm As New frmKeywordMaintenance
            fm.InitializeDialog(_fieldInfo, Me)
            fm.ShowDialog()
        End Using
    End Sub
    Private Sub ComboBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.DropDown
        Me.KeywordsTable = MyGlobals.Gage.Keywords.GetKeywords(_fieldInfo.FieldID)
    End Sub

End Class
