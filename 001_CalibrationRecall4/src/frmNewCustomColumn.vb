''' <summary>
''' Dialog to get user input for naming a custom column
''' </summary>
Public Class frmNewCustomColumn

    ''' <summary>
    ''' Applies the language setting before InitializeComponent builds any control.
    ''' </summary>
    Sub New()
        ' Turn on or off language capability
        MyGlobals.ShowLanguage(SharedSettings.Value(SharedSettings.LANGUAGE_ID))
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private _view As ViewDataBase

    ''' <summary>
    ''' Shows the dialog for the given view
    ''' </summary>
    Overloads Function ShowDialog(ByVal view As ViewDataBase) As DialogResult
        _view = view
        Return MyBase.ShowDialog()
    End Function

    ''' <summary>
    ''' Enable or disable controls based on whether user has typed a field name
    ''' </summary>
    Private Sub EnableControls()
        ' Whitespace-only text still enables OK. The letter check in btnOK_Click then rejects it.
        btnOK.Enabled = Not String.IsNullOrEmpty(txtFieldName.Text)
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' Checks only the first character, and only against ASCII letters. For example, "Volts 2"
        ' passes, while "2Volts", " Volts" and "Ébarbage" fail.
        Dim r As New System.Text.RegularExpressions.Regex("^[a-zA-Z]")

        If r.IsMatch(txtFieldName.Text) Then
            ' btnOK has no designer DialogResult, so an invalid name leaves the dialog open.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            MsgBox("New Field Names must start with a character (a-z or A-Z)", MsgBoxStyle.OkOnly, "Calibration Recall 4")
        End If
    End Sub

    ''' <summary>
    ''' Also runs on Activated, so OK starts disabled when the dialog opens with an empty name.
    ''' </summary>
    Private Sub txtFieldName_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFieldName.TextChanged, Me.Activated
        EnableControls()
    End Sub

    ''' <summary>
    ''' Returns the name entered by the user
    ''' </summary>
    Friend ReadOnly Property FieldName() As String
        Get
            Return Me.txtFieldName.Text
        End Get
    End Property

    ''' <summary>
    ''' Returns the FieldType selected by the user.
    ''' </summary>
    Friend ReadOnly Property FieldType() As Customization.FieldType
        Get
            ' If no option is checked, Text is returned. The designer also checks Text by default.
            If optionComboBox.Checked Then
                Return Customization.FieldType.ComboBox
            ElseIf optionDate.Checked Then
                Return Customization.FieldType.DateTime
            ElseIf optionMemo.Checked Then
                Return Customization.FieldType.Memo
            ElseIf optionNumeric.Checked Then
                Return Customization.FieldType.Numeric
            Else
                Return Customization.FieldType.Text
            End If
        End Get
    End Property

    Private Sub frmNewCustomColumn_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        LanguageSupport.LoadLanguageElements(Me)
        ' Transfer focus to the control instead.
        Me.txtFieldName.Focus()
    End Sub
End Class
