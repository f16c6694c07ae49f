''' <summary>
''' Dialog that shows ten report form numbers, lets the user edit them or reset them to
''' language-specific default texts, and saves them through Settings. The constructor applies the
''' language from SharedSettings before building the controls. The Load handler then loads the
''' translated element texts and sizes the window for that language. The boxes stay empty until the
''' caller invokes LoadDialog, which reads one DataRow and copies columns FormNumber00 to
''' FormNumber09 into them. OK writes all ten box values with Settings.UpdateFormNumbers and returns
''' DialogResult.OK, while Cancel closes without saving.
''' </summary>
Public Class frmFormNumbers
    ''' <summary>
    ''' Set only by LoadDialog; saving reads the text boxes, not this row.
    ''' </summary>
    Private _dr As DataRow
    Sub New()
        MyGlobals.ShowLanguage(SharedSettings.Value("lang")) ' use constructor to assign language
        InitializeComponent()

    End Sub
    Friend Sub LoadDialog()
        Dim MyConnection As String = MyGlobals.Gage.ConnectionInfo.ConnectionString
        ' Columns FormNumber00 through FormNumber09 fill the boxes in the same order that
        ' btnOK_Click passes them to UpdateFormNumbers.
        _dr = Settings.GetFormNumbers(MyConnection)
        txtCalForRpt.Text = _dr("FormNumber00").ToString
        txtInsStatusRpt.Text = _dr("FormNumber01").ToString
        txtInsHistRpt.Text = _dr("FormNumber02").ToString
        txtInsRecall.Text = _dr("FormNumber03").ToString
        txtGenInsInfo.Text = _dr("FormNumber04").ToString
        txtCalOverRpt.Text = _dr("FormNumber05").ToString
        txtInsRecStatRpt.Text = _dr("FormNumber06").ToString
        txtRINStatusRpt.Text = _dr("FormNumber07").ToString
        txtRINRpt.Text = _dr("FormNumber08").ToString
        txtCalCertRpt.Text = _dr("FormNumber09").ToString
    End Sub

    Private Sub frmFormNumbers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'multi-language implementation
        LanguageSupport.LoadLanguageElements(Me)
        ' The switch picks a window size for each culture whose translated labels need a different
        ' space; any other value falls to the default of 426 by 400.
        Select Case SharedSettings.Value("lang").ToString
            Case "es-ES"
                Me.Size = New Size(498, 406)
            Case "de-DE"
                Me.Size = New Size(432, 406)
            Case "fr-FR"
                Me.Size = New Size(436, 400)
            Case "ja-JP"
                Me.Size = New Size(456, 369)
            Case "pt-BR"
                Me.Size = New Size(471, 406)
            Case "ru-RU"
                Me.Size = New Size(491, 406)
            Case "zh-CN"
                Me.Size = New Size(426, 345)
            Case Else
                Me.Size = New Size(426, 400)
        End Select
    End Sub

    Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore.Click
        ' Restore Default values text
        txtCalForRpt.Text = LanguageSupport.GetText("t000256")
        txtInsStatusRpt.Text = LanguageSupport.GetText("t000247")
        txtInsHistRpt.Text = LanguageSupport.GetText("t000248")
        txtInsRecall.Text = LanguageSupport.GetText("t000249")
        txtGenInsInfo.Text = LanguageSupport.GetText("t000250")
        txtCalOverRpt.Text = LanguageSupport.GetText("t000251")
        txtInsRecStatRpt.Text = LanguageSupport.GetText("t000252")
        txtRINStatusRpt.Text = LanguageSupport.GetText("t000253")
        txtRINRpt.Text = LanguageSupport.GetText("t000254")
        txtCalCertRpt.Text = LanguageSupport.GetText("t000255")
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Save Form Numbers
        Dim CalibrationForecast As String = txtCalForRpt.Text
        Dim InstrumentStatus As String = txtInsStatusRpt.Text
        Dim InstrumentHistory As String = txtInsHistRpt.Text
        Dim InstrumentRecall As String = txtInsRecall.Text
        Dim GeneralInstrumentInfo As String = txtGenInsInfo.Text
        Dim CalibrationOverdue As String = txtCalOverRpt.Text
        Dim InstrumentRecallStatus As String = txtInsRecStatRpt.Text
        Dim RiskInstrumentNotification As String = txtRINStatusRpt.Text
        Dim TimedInstrumentNotification As String = txtRINRpt.Text
        Dim CalibrationCert As String = txtCalCertRpt.Text
        ' The arguments are positional, so their order must match both the UpdateFormNumbers
        ' parameters and the column order used in LoadDialog.
        Settings.UpdateFormNumbers(CalibrationForecast, InstrumentStatus, InstrumentHistory, _
                                   InstrumentRecall, GeneralInstrumentInfo, CalibrationOverdue, _
                                   InstrumentRecallStatus, RiskInstrumentNotification, _
                                   TimedInstrumentNotification, CalibrationCert)
        ' Setting OK lets the caller tell a save apart from Cancel, which closes without setting a
        ' result.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close() ' close form
    End Sub
End Class
