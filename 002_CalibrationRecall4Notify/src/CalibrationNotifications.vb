' Builds the notice lines for calibrations that are due soon or past due. GetNotices opens the
' named database and fetches the gage rows whose CalibrationDue falls on or before now plus
' My.Settings.CalibrationDays, earliest first. Each row becomes one localized line holding the
' tool ID, a line break and the short date. An overdue row gets one text and a row that is due
' soon gets another.
Imports CalibrationRecall4

Public Class CalibrationNotifications

    Public Function GetNotices(ByVal DB As String) As List(Of String)
        Dim Calibrations As DataSet
        Dim CI As New ConnectionInfo(DB)

        Calibrations = GetCalibrationComingDue(CI)
        Dim ToolTipItems As List(Of String) = New List(Of String)
        For Each dr As DataRow In Calibrations.Tables(0).Rows

            ' The check uses Date.Now with the time of day, so a due date earlier today counts as
            ' overdue.
            If CDate(dr.Item("CalibrationDue")) < Date.Now Then
                ToolTipItems.Add(String.Format(LanguageSupport.GetText("t002011"), dr.Item("ToolID"), vbNewLine, Format(dr.Item("CalibrationDue"), System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern)))
            Else
                ToolTipItems.Add(String.Format(LanguageSupport.GetText("t002012"), dr.Item("ToolID"), vbNewLine, Format(dr.Item("CalibrationDue"), System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern)))
            End If
        Next
        Return ToolTipItems
    End Function

    Private Function GetCalibrationComingDue(ByVal CI As ConnectionInfo) As Data.DataSet
        ' The cutoff is written in invariant MM/dd/yyyy form so the query does not depend on the
        ' user's locale. For example, with CalibrationDays 30 it is 30 days from now.
        Dim StrSQL = "Select * From tblGages Where CalibrationDue <= #" & DateAdd(DateInterval.Day, My.Settings.CalibrationDays, Date.Now).ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "# Order by CalibrationDue"
        Dim DH As New DataHelper(CI.ConnectionString)
        Return DH.ExecuteDataset(StrSQL)
    End Function


End Class
