' A dialog for editing the fields of one view: the user can reorder them, add custom fields,
' delete fields that are not built in, and rename field labels. The caller assigns ViewData, which
' sets the title and fills the list box from GetFullViewFields. Each edit goes through _ViewData
' or its Customization, then rebinds the list and, where it matters, selects the row again. The
' SelectedIndexChanged handler turns the buttons on or off to match the selected row, so actions
' that cannot apply stay disabled.
Imports System.Xml

Public Class frmCustomization
    Public Sub New()

        ShowLanguage(SharedSettings.Value("lang"))
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private _ViewData As ViewDataBase
    ''' <summary>
    ''' This must be set before the user can act, since every handler reads _ViewData. The field is
    ''' assigned before the list is bound because binding raises SelectedIndexChanged, and that
    ''' handler reads _ViewData.ViewName.
    ''' </summary>
    Public WriteOnly Property ViewData() As ViewDataBase
        Set(ByVal value As ViewDataBase)
            _ViewData = value
            Me.Text = String.Format("Customize {0} Fields", _ViewData.ViewName)
            LoadFieldsListBox()
        End Set
    End Property

    Private Sub LoadFieldsListBox()
        ' Rebinding replaces the whole list and its selection, so callers that want to keep the
        ' user's place save the index first and set it again afterwards.
        listBoxFields.DataSource = _ViewData.GetFullViewFields
    End Sub


    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Setting OK here lets the caller of ShowDialog tell a confirmed close from any other
        ' close.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnNewField_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewField.Click
        AddField()
    End Sub

    Private Sub btnDeleteField_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteField.Click
        DeleteField()
    End Sub

    Private Sub btnRenameField_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRenameField.Click
        RenameField()
    End Sub

    Private Sub btnMoveFieldUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveFieldUp.Click
        SwapFieldPositions(-1)
    End Sub

    Private Sub btnMoveFieldDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveFieldDown.Click
        SwapFieldPositions(1)
    End Sub

    ''' <summary>
    ''' Negative direction moves the selected field up and positive moves it down. At the first or
    ''' last row newIndex stays -1 and nothing changes. The two fields swap their display indexes.
    ''' </summary>
    Private Sub SwapFieldPositions(ByVal direction As Integer)
        If IsNothing(listBoxFields.SelectedValue) Then Return

        Dim cfi As FieldInfo = listBoxFields.SelectedValue
        Dim index As Integer = listBoxFields.SelectedIndex
        Dim newIndex As Integer = -1

        ' DOWN
        If direction > 0 Then
            If index < listBoxFields.Items.Count - 1 Then
                newIndex = index + 1
            End If
        Else
            If index > 0 Then
                newIndex = index - 1
            End If
        End If

        Dim nfi As FieldInfo = Nothing
        ' Example: with 5 rows, row 2 selected and direction 1, newIndex is 3. The two fields then
        ' exchange DisplayIndex values, so 4 and 7 become 7 and 4.
        If newIndex > -1 AndAlso Not IsNothing(listBoxFields.Items(newIndex)) Then
            nfi = listBoxFields.Items(newIndex)

            _ViewData.Customization.SetFieldPosition(cfi.ColumnName, nfi.DisplayIndex)
            _ViewData.Customization.SetFieldPosition(nfi.ColumnName, cfi.DisplayIndex)

            LoadFieldsListBox()
            ' After the rebind, the selection is put on newIndex, the row the moved field was
            ' swapped into.
            listBoxFields.SelectedIndex = newIndex
        End If

    End Sub

    Private Sub AddField()
        Using frm As frmNewCustomColumn = New frmNewCustomColumn
            ' Nothing is added unless the dialog returns OK. If AddCustomField throws, the reload
            ' inside the Try is skipped and the message is shown instead.
            If frm.ShowDialog(_ViewData) = Windows.Forms.DialogResult.OK Then
                Try
                    _ViewData.AddCustomField(frm.FieldName, frm.FieldType)
                    LoadFieldsListBox()
                    LoadFieldsListBox()

                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End Using
    End Sub

    Private Sub DeleteField()
        Dim response As String = ""
        If Not IsNothing(listBoxFields.SelectedValue) Then
            Dim cfi As FieldInfo = listBoxFields.SelectedValue

            ' The button captions are set and registered before any box is shown, and unregistered
            ' after both branches, so they apply only within this method.
            MessageBoxManager.Yes = LanguageSupport.GetText("t000207")
            MessageBoxManager.No = LanguageSupport.GetText("t000208")
            MessageBoxManager.Register()
            ' Built-in fields are never deleted; the user only gets an information box.
            If cfi.BuiltInField = True Then
                MessageBox.Show( _
                                LanguageSupport.GetText("t000209"), _
                                LanguageSupport.GetText("t000003"), _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Asterisk _
                                )
            Else
                ' DefaultButton2 makes the second button the default, so pressing Enter does not
                ' confirm the deletion.
                If MsgBox( _
                         String.Format(LanguageSupport.GetText("t000210"), vbNewLine & vbNewLine), _
                         MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, _
                         LanguageSupport.GetText("t000211")) = MsgBoxResult.Yes Then

                    Try
                        _ViewData.DeleteCustomColumn(cfi.ColumnName)
                        Try
                        Catch ex As Exception
                        End Try

                    Catch ex As Exception
                        MsgBox(ex.Message)

                    End Try

                    ' The list reloads whether or not the delete succeeded, so it shows the view's
                    ' current fields.
                    LoadFieldsListBox()
                End If
            End If
            MessageBoxManager.Unregister()
        End If
    End Sub

    Private Sub RenameField()
        If Not IsNothing(listBoxFields.SelectedValue) Then
            Dim cfi As FieldInfo = listBoxFields.SelectedValue
            Dim response As String = InputBox(LanguageSupport.GetText("t000212"), LanguageSupport.GetText("t000204"), cfi.FieldLabel)
            ' A cancel, which returns an empty string, input that is only whitespace, or an
            ' unchanged label leaves everything as it is.
            If String.IsNullOrEmpty(response.Trim) OrElse response = cfi.FieldLabel Then
            Else
                ' The length is checked on the untrimmed text, so a 51-character entry is refused
                ' even if it is mostly spaces.
                If response.Length > 50 Then
                    MsgBox("Field labels are limited to 50 characters in length", MsgBoxStyle.OkOnly, "Calibration Recall 4")
                    Exit Sub
                Else
                    _ViewData.Customization.RenameCustomField(cfi.ColumnName, response)
                    Dim ind As Integer = listBoxFields.SelectedIndex
                    LoadFieldsListBox()
                    listBoxFields.SelectedIndex = ind
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes one element of the form
    ''' &lt;Record&gt;&lt;key&gt;k&lt;/key&gt;&lt;Value&gt;v&lt;/Value&gt;&lt;/Record&gt; at the
    ''' writer's current position; the writer must already be open.
    ''' </summary>
    Private Shared Sub createNode(ByVal key As String, ByVal val As String, ByVal writer As XmlTextWriter)
        writer.WriteStartElement("Record")
        writer.WriteStartElement("key")
        writer.WriteString(key)
        writer.WriteEndElement()
        writer.WriteStartElement("Value")
        writer.WriteString(val)
        writer.WriteEndElement()
        writer.WriteEndElement()
    End Sub

    Private Sub listBoxFields_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listBoxFields.SelectedIndexChanged
        ' builtIn starts as True so that Delete stays disabled when nothing is selected.
        Dim builtIn As Boolean = True

        If listBoxFields.SelectedIndex > -1 Then
            builtIn = CType(listBoxFields.SelectedItem, FieldInfo).BuiltInField
        End If
        btnDeleteField.Enabled = Not builtIn
        ' Example: with 5 rows, selecting index 4 disables Down and selecting index 0 disables Up.
        btnMoveFieldDown.Enabled = listBoxFields.SelectedIndex > -1 AndAlso _
            listBoxFields.SelectedIndex < listBoxFields.Items.Count - 1
        btnMoveFieldUp.Enabled = listBoxFields.SelectedIndex > 0
        btnRenameField.Enabled = listBoxFields.SelectedIndex > -1
        ' In the User view, the field whose text is "email" in any letter case can never be
        ' renamed.
        If _ViewData.ViewName = "User" And listBoxFields.Text.ToLower = "email" Then
            btnRenameField.Enabled = False
        End If
    End Sub

    Private Sub frmCustomization_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Localized text is applied on Load, after InitializeComponent has created the controls.
        LoadLanguageElements(Me)
    End Sub
End Class
