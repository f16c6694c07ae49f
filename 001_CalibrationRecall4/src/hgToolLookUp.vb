' Binds a text box to one column and fills it with a tool ID chosen in a selection dialog. The
' chosen ID is written to the data source at once rather than waiting for the text box to
' validate.
Partial Public Class hgToolLookUp
    Private _fieldInfo As FieldInfo
    Private _bindingSource As System.Windows.Forms.BindingSource
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Friend Sub ClearBindings()
        TextBox1.DataBindings.Clear()
    End Sub

    Public Sub InitBindings(ByVal fi As FieldInfo, ByVal bs As BindingSource)
        _fieldInfo = fi
        _bindingSource = bs

        ' A read-only field disables the box, so it can change only through code.
        TextBox1.Enabled = Not fi.IsReadOnly
        TextBox1.BackColor = Color.White
        TextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", bs, fi.ColumnName))
        TextBox1.Tag = fi

        Dim ve As Boolean = bs.Contains(fi.ColumnName)

    End Sub

    Private Sub btnEditItems_Click(sender As System.Object, e As System.EventArgs) Handles btnEditItems.Click
        Using tools As New frmToolSelection
            tools.InitializeDialog(_fieldInfo, Me)
            Dim dr As DialogResult = tools.ShowDialog()

            If dr = DialogResult.OK Then
                TextBox1.Text = tools.SelectedToolID
                ' WriteValue pushes the new ID into the bound row immediately. The Count check
                ' skips this when InitBindings has not run.
                If TextBox1.DataBindings.Count > 0 Then TextBox1.DataBindings(0).WriteValue()
            End If
        End Using
    End Sub
End Class
