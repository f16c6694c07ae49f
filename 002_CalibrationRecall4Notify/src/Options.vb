' Settings form that loads three persisted user settings into its controls and writes them back
' only when Save passes validation. The Browse and Clear buttons change only the path text box, so
' nothing is stored until Save runs, and Cancel discards any edits.
Imports CalibrationRecall4

Public Class Options

    Private Sub Options_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadLanguageElements(Me)

        chkRunOnStartup.Checked = My.Settings.AutoRun

        ' The integer setting is shown as text here; Save must parse it back to an integer.
        txtCalibrationDays.Text = My.Settings.CalibrationDays

        txtDatabasePath.Text = My.Settings.DatabasePath
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Dim days As Integer
        ' A blank or non-integer entry such as "7.5" stops the save before any setting changes.
        If Not Integer.TryParse(txtCalibrationDays.Text, days) Then
            MsgBox(GetText("t002006"), , GetText("t000003"))

            Exit Sub
        End If

        ' Check to see if database provided is valid
        If Not String.IsNullOrEmpty(txtDatabasePath.Text) Then
            ' Reached only for a non-empty path; an empty path skips every check and is stored as
            ' empty.
            If IO.File.Exists(txtDatabasePath.Text) Then
                If Not IsCalibrationRecall4DB(txtDatabasePath.Text) Then
                    MsgBox(String.Format(GetText("t000380")), , GetText("t000003"))

                    Exit Sub
                End If
            Else
                MsgBox(String.Format(GetText("t000122"), vbNewLine, Me.txtDatabasePath.Text), , GetText("t000003"))

                Exit Sub
            End If
        End If

        ' All checks have passed here, so the three settings are written together and saved once.
        My.Settings.AutoRun = chkRunOnStartup.Checked
        ' CalibrationDays is an Integer, so the value parsed by the check above is stored.
        My.Settings.CalibrationDays = days
        My.Settings.DatabasePath = txtDatabasePath.Text

        My.Settings.Save()

        Me.Close()
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        OpenFileDialog1.FileName = String.Empty
        ' The filter only narrows what the dialog lists, so Save still checks the chosen file.
        OpenFileDialog1.Filter = "Microsoft Access (*.mdb)|*.mdb"
        Dim _result As DialogResult = Me.OpenFileDialog1.ShowDialog()

        If _result = Windows.Forms.DialogResult.OK Then
            txtDatabasePath.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        txtDatabasePath.Text = String.Empty
    End Sub
End Class
