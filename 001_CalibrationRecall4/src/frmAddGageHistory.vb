''' <summary>
''' Dialog that records a dated event in a gage's history through MyGlobals.Gage.AddGageHistory.
''' LoadDialog must be called before the dialog is shown, since it supplies the gage ID, the default
''' date and the main form whose spell checker is used.
''' </summary>
Public Class frmAddGageHistory

    Public Sub New()

        ' The language is applied before InitializeComponent and the translated texts only after
        ' it, because LoadLanguageElements needs the controls to exist.
        MyGlobals.ShowLanguage(SharedSettings.Value("lang"))
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        LanguageSupport.LoadLanguageElements(Me)
    End Sub
    Public _ToolID As String
    Public _GageID As String
    Dim _mainformRef As frmMain

    Friend Sub LoadDialog(ByVal ToolID As String, ByVal GageID As Integer, ByVal formmain As frmMain)

        _ToolID = ToolID
        ' Stored as text and converted back with CInt when OK is pressed.
        _GageID = CStr(GageID)
        _mainformRef = formmain
        dateEventDate.SetValue(FormatDateTime(Today, DateFormat.GeneralDate))

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Not IsDate(dateEventDate.Text) Then
            MsgBox("You must enter a valid date.")
            Exit Sub
        End If
        MyGlobals.Gage.AddGageHistory(CInt(_GageID), txtEvent.Text, CDate(dateEventDate.Text))
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnSpellCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpellCheck.Click
        With _mainformRef.RadSpellChecker1
            .Check(txtEvent)
            MsgBox(LanguageSupport.GetText("t000555"), , LanguageSupport.GetText("t000003"))
        End With
    End Sub
End Class
