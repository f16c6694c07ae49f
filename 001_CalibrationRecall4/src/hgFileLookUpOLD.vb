' Binds a text box to one column of a binding source and lets the user browse for a file path,
' clear it, or open the file with its associated program. InitBindings must run before the field's
' value shows. ClearBindings drops that binding so the control can be rebound to another field.
' Messages and button captions come from the language text lookup.
Partial Public Class hgFileLookUp
    Private _fieldInfo As FieldInfo
    Private _bindingSource As System.Windows.Forms.BindingSource
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        ShowLanguage(SharedSettings.Value("lang"))
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Friend Sub ClearBindings()
        TextBox1.DataBindings.Clear()
    End Sub

    Public Sub InitBindings(ByVal fi As FieldInfo, ByVal bs As BindingSource)
        _fieldInfo = fi
        _bindingSource = bs
        TextBox1.Enabled = Not fi.IsReadOnly
        TextBox1.BackColor = Color.White
        ' This is a two-way binding on Text, so typed or browsed paths reach the column when the
        ' text box validates.
        TextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", bs, fi.ColumnName))
        TextBox1.Tag = fi

        Dim ve As Boolean = bs.Contains(fi.ColumnName)
    End Sub

    Private Sub btnEditItems_Click(sender As System.Object, e As System.EventArgs) Handles btnEditItems.Click
        Using [of] As New OpenFileDialog
            Dim dr As DialogResult = [of].ShowDialog()
            If dr = DialogResult.OK Then
                TextBox1.Text = [of].FileName
            End If
        End Using
    End Sub

    Private Sub btnViewSource_Click(sender As System.Object, e As System.EventArgs) Handles btnViewSource.Click
        Dim location As String = TextBox1.Text
        Try
            If String.IsNullOrEmpty(location) Then
                ' Empty and missing-file cases are thrown only so that one catch block shows them
                ' in the same message box.
                Throw New Exception(GetText("t000107"))
            End If

            If Not IO.File.Exists(location) Then
                ' The format string receives a line break as argument 0 and the path as argument
                ' 1.
                Throw New Exception(String.Format(GetText("t000106"), vbCrLf, location))
            End If
            System.Diagnostics.Process.Start(location)
        Catch ex As Exception
            ' The relabelled OK caption applies only between Register and Unregister, so other
            ' message boxes keep their normal text.
            MessageBoxManager.OK = GetText("t000108")
            MessageBoxManager.Register()
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, GetText("t000003"))
            MessageBoxManager.Unregister()
        End Try
    End Sub

    Private Sub btnRemove_Click(sender As System.Object, e As System.EventArgs) Handles btnRemove.Click
        TextBox1.Text = ""
    End Sub

    Private Sub hgFileLookUp_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        LanguageSupport.LoadLanguageElements(Me)
    End Sub

End Class
