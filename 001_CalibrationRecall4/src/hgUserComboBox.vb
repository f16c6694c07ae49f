' Binds a combo box to one column and offers user names from the custodian table as sorted
' choices. InitBindings wires the binding and loads the list. Reload rebuilds the list while
' trying to keep the current selection.
Partial Public Class hgUserComboBox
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

        KeywordsTable = MyGlobals.Gage.Custodian.GetComboUsers

    End Sub

    Friend Property KeywordsTable() As System.Data.DataTable
        Get
            Return _KeywordsTable
        End Get
        'This is where our combobox gets its data from
        Set(ByVal Value As System.Data.DataTable)
            _KeywordsTable = Value
            Me.ComboBox1.Items.Clear()
            Dim dr As DataRow
            For Each dr In _KeywordsTable.Rows
                ' Only the UserName column becomes an item, so the bound column receives that
                ' text.
                Me.ComboBox1.Items.Add(dr("UserName").ToString)
                Me.ComboBox1.Sorted = True
            Next
        End Set
    End Property
    Private _KeywordsTable As System.Data.DataTable

    Private Sub hgUserComboBox_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
    End Sub


    ''' <summary>
    ''' The selection is read before reloading because the KeywordsTable setter clears every item,
    ''' and it is assigned back once the new items are in place.
    ''' </summary>
    Public Sub Reload()
        Dim tmp As String = ComboBox1.SelectedValue 'hold onto current selection
        KeywordsTable = MyGlobals.Gage.Custodian.GetComboUsers 'reload users
        ComboBox1.SelectedValue = tmp
    End Sub
End Class
