''' <summary>
''' Keeps licensing and trial state in the application settings. Activate stores the key, email and
''' activation flag, and ResetDemo records the email and restarts the trial from today. DemoDays
''' reads the stored start date, and uses it to count the trial days that remain.
''' </summary>
Public Class Activation

    Private Const TrialPeriod As Integer = 15

    ''' <summary>
    ''' Activate the product
    ''' </summary>
    Public Shared Sub Activate(ByVal activated As Boolean, ByVal productKey As String, ByVal email As String)
        My.Settings.ProductKey = productKey
        My.Settings.ActivationEmail = email
        My.Settings.Activated = activated
        My.Settings.Save()
    End Sub
    ''' <summary>
    ''' Restart the demo period
    ''' </summary>
    Public Shared Sub ResetDemo(ByVal email As String)
        My.Settings.ActivationEmail = email
        My.Settings.FirstDate = Now.Date
        My.Settings.Save()
    End Sub

    Public Shared Function RegisteredUser() As String
        Return My.Settings.ActivationEmail
    End Function
    Public Shared Function IsActived() As Boolean
        Return My.Settings.Activated
    End Function
    ''' <summary>
    ''' Returns the number of days left of product usage
    ''' </summary>
    Public Shared Function DemoDays() As Integer

        ' first setting?
        If My.Settings.FirstDate.Year = 1983 Then
            My.Settings.FirstDate = Now.Date
            My.Settings.Save()
        End If

        Dim daysUsed As Long
        ' Counting up to tomorrow rather than now makes the start day count as one used day, so on
        ' the start day daysUsed is 1 and the result is 14.
        daysUsed = DateDiff(DateInterval.Day, My.Settings.FirstDate, Now.AddDays(1))

        ' From day 15 on, or if FirstDate lies in the future, daysUsed is outside 1 to 14 and the
        ' result is 0, meaning the trial is over.
        If daysUsed > 0 AndAlso daysUsed < TrialPeriod Then
            Return CInt(TrialPeriod - daysUsed)
        Else
            Return 0
        End If
    End Function
End Class
