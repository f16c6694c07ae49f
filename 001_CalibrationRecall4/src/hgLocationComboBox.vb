' Binds a combo box to one column and offers location names from the location table as sorted
' choices. InitBindings wires the binding and loads the list. The list is reloaded each time the
' drop-down opens, so locations changed in the maintenance dialog appear without rebinding.
Partial Public Class hgLocationComboBox
    Private _fieldInfo As FieldInfo
    Private _bindingSource As System.Windows.Forms.BindingSource
    Public Sub New()
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Friend Sub ClearBindings()
        ComboBox1.DataBindings.Clear()
    End Sub

    Public Sub InitBindings(ByVal fi As FieldInfo, ByVal bs As BindingSource)
        _fieldInfo = fi
        _bindingSource = bs
        ComboBox1.Enabled = Not fi.IsReadOnly
        ComboBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", bs, fi.ColumnName))
        ComboBox1.Tag = fi

        KeywordsTable = MyGlobals.Gage.Location.GetLocations

    End Sub

    Friend Property KeywordsTable() As System.Data.DataTable
        Get
            Return _KeywordsTable
        End Get
        'This is where our combobox gets its data from
        Set(ByVal Value As System.Data.DataTable)
            ' Any value assigned here replaces all existing items. The table must not be Nothing,
            ' since the loop reads its Rows, and an empty table leaves the list empty.
            _KeywordsTable = Value
            Me.ComboBox1.Items.Clear()
            Dim dr As DataRow
            For Each dr In _KeywordsTable.Rows
                Me.ComboBox1.Items.Add(dr("Location").ToString)
                Me.ComboBox1.Sorted = True
            Next
        End Set
    End Property
    Private _KeywordsTable As System.Data.DataTable

    Private Sub btnEditItems_Click(sender As System.Object, e As System.EventArgs) Handles btnEditItems.Click
        Using locations As New frmLocationMaintenance
            ' The dialog receives this control along with the field info.
            locations.InitializeDialog(_fieldInfo, Me)
            locations.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Despite the name, this runs on DropDown, so every opening of the list fetches fresh
    ''' locations.
    ''' </summary>
    Private Sub ComboBox1_Click(sender As System.Object, e As System.EventArgs) Handles ComboBox1.DropDown
        KeywordsTable = MyGlobals.Gage.Location.GetLocations 'reload locations
    End Sub
End Class
