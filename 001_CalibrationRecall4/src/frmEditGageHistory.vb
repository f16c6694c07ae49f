''' <summary>
''' Dialog for editing one gage history entry's date and event text. LoadDialog must run before the
''' form is shown: it keeps the caller's grid row, the ids and the main form, then re-reads the
''' history record from the database so the fields show the stored record, falling back to the
''' passed row if the read returns nothing or fails. OK checks the date, saves through
''' UpdateGageHistory, then copies the new values into the caller's row so grids can reload without
''' a fresh query. The spell check button borrows the main form's spell checker.
''' </summary>
Public Class frmEditGageHistory

#Region " DECLARE VARIABLES "
    Private _GageID As String
    Private _HistID As String
    Private _tblTrainingEvent As DataTable = Nothing
    Private _row As DataRow
    Private _mainFormRef As frmMain
#End Region

#Region " INITIALIZATION "
#Region " CONSTRUCTORS "
    Public Sub New()

        MyGlobals.ShowLanguage(SharedSettings.Value("lang"))

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        'This call is required by for the language support
        LanguageSupport.LoadLanguageElements(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub
#End Region
#Region " LoadDialog "
    ''' <summary>
    ''' Loads information from table into fields
    ''' </summary>
    ''' <param name="row"></param>
    ''' <remarks></remarks>
    Friend Sub LoadDialog(ByVal row As DataRow, ByVal GageID As Integer, ByVal HistID As Integer, ByVal GageToolID As String, ByVal mainform As frmMain)
        _row = row
        ' The integer gage id is converted to text here, and that text is what UpdateGageHistory
        ' receives.
        _GageID = GageID
        _HistID = row("HistoryID")
        _mainFormRef = mainform 'for spellcheckers

        ' read the history record from the database to get the detail memo
        Dim data As DataSet
        Try
            data = MyGlobals.Gage.GetGageHistoryRecord(_HistID)
            If Not IsNothing(data) Then
                If data.Tables.Count > 0 Then
                    If data.Tables(0).Rows.Count > 0 Then
                        ' This reassigns only the local row. _row still points at the caller's
                        ' row, which btnOK_Click later updates in place.
                        row = data.Tables(0).Rows(0)
                    End If
                End If
            End If

        Catch ex As Exception
            ' On a read failure the error is shown and the fields load from the row the caller
            ' passed in.
            MsgBox(ex.Message)
        End Try

        dateEventDate.Value = row("EventDate")
        If Convert.IsDBNull(row("EventDate")) Then
            dateEventDate.Value = Nothing
        End If

        memoEvent.Text = row("Event").ToString()
    End Sub
#End Region
#End Region

    Private Sub frmEditGageHistory_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ControlBox = False
        Me.ShowInTaskbar = False
        Me.Text = " "
        ' Each language gets a width that fits its labels; any language not listed uses 426 by
        ' 300.
        Select Case SharedSettings.Value("lang")
            Case "fr-FR"
                Me.Size = New Size(478, 300)
            Case "ru-RU"
                Me.Size = New Size(474, 300)
            Case "ja-JP"
                Me.Size = New Size(400, 270)
            Case Else
                Me.Size = New Size(426, 300)
        End Select

        ' Only direct children of the form are checked, so Enter and Esc are wired only if the
        ' buttons sit on the form itself.
        For Each ctl As Windows.Forms.Control In Me.Controls
            If ctl.Name = "btnOK" Then
                Me.AcceptButton = CType(ctl, Windows.Forms.Button)
            ElseIf ctl.Name = "btnCancel" Then
                Me.CancelButton = CType(ctl, Windows.Forms.Button)
            End If
        Next

    End Sub

    '' go ahead and update the history record unless there are exceptions
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' The date is checked as text, so a blank or partial entry stops the save before
            ' anything is written.
            If Not IsDate(dateEventDate.Text) Then
                MsgBox("You must enter a valid date.", MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            '' Save data
            bsGageHistory.EndEdit()

            '' local variables
            Dim eventText As String = Nothing
            Dim eventDate As Date = Nothing
            If Not Convert.IsDBNull(memoEvent.Text) Then
                eventText = memoEvent.Text
            End If
            If Not Convert.IsDBNull(dateEventDate.Value) Then
                eventDate = dateEventDate.Value
            End If


            'Make update to db
            MyGlobals.Gage.UpdateGageHistory(eventText, eventDate, _HistID, _GageID)

            'and update changes to the data row for when we are reloading the grids
            _row("EventDate") = IIf(IsDate(dateEventDate.Text), dateEventDate.Text, DBNull.Value)
            ' The grid row keeps the raw memo text, even though the database received eventText.
            _row("Event") = memoEvent.Text

            ' OK tells the caller to reload its grids from the updated row.
            DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    '' no changes
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Pending edits on the binding source are dropped, so nothing is saved.
        bsGageHistory.CancelEdit()
        Me.Close()
    End Sub

    Private Sub btnSpellCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpellCheck.Click
        Dim spell As Telerik.WinControls.UI.RadSpellChecker
        ' Depends on the main form reference stored in LoadDialog.
        spell = _mainFormRef.RadSpellChecker1
        spell.Check(memoEvent)
        MsgBox(LanguageSupport.GetText("t000555"), MsgBoxStyle.OkOnly, LanguageSupport.GetText("t000003"))

    End Sub


End Class
