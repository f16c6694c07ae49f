Imports CalibrationRecall4

''' <summary>
''' The rules the start-up path rests on: the trial's days left, the rights of an access string,
''' the stored password, and the main window built and loaded.
''' </summary>
Public Class StartupTests

    <Fact>
    Public Sub DemoDaysCountsTheTrialFromTheFirstStart()
        ' An old first-start date is replaced by today, and the full 14 days are returned.
        AppSettings.FirstDate = New Date(1983, 1, 1)
        Assert.Equal(14, Activation.DemoDays())
        Assert.Equal(Now.Date, AppSettings.FirstDate)

        ' Fourteen days after the first start, no days are left.
        AppSettings.FirstDate = Now.Date.AddDays(-14)
        Assert.Equal(0, Activation.DemoDays())

        ' A first-start date in the future also gives 0, not more than 14.
        AppSettings.FirstDate = Now.Date.AddDays(3)
        Assert.Equal(0, Activation.DemoDays())
    End Sub

    <Fact>
    Public Sub RightsReadEachPositionOfTheAccessString()
        ' Each character is one right, with '1' granting it. Here positions 0 and 3 are granted
        ' and the UpdateRecord position is not.
        AppSettings.CurrentUserAccess = "10010000"
        Assert.True(Authentication.Rights(0))
        Assert.False(Authentication.Rights(1))
        Assert.True(Authentication.Rights(3))
        Assert.False(Authentication.Rights(MyGlobals.Enum_Rights.UpdateRecord))

        ' An empty access string grants nothing.
        AppSettings.CurrentUserAccess = ""
        Assert.False(Authentication.Rights(0))
    End Sub

    <Fact>
    Public Sub StoredPasswordIsTiedToTheUserAndEncryptionRoundTrips()
        Dim encrypted As String = MyGlobals.EncryptString("s3cret")
        Assert.NotEqual("s3cret", encrypted)
        Assert.Equal("s3cret", MyGlobals.DecryptString(encrypted))
        ' Encryption is repeatable, so the hash matches. The same password gives a different hash
        ' under a different user ID.
        Assert.Equal(MyGlobals.HashPassword("1", encrypted), MyGlobals.HashPassword("1", MyGlobals.EncryptString("s3cret")))
        Assert.NotEqual(MyGlobals.HashPassword("1", encrypted), MyGlobals.HashPassword("2", encrypted))
    End Sub

    <Fact>
    Public Sub MainWindowIsBuiltAndLoadedWithNoDatabase()
        ' With no database path set, loading the window, invoked through reflection, leaves the
        ' main panel hidden and no user logged in.
        AppSettings.DatabasePath = ""
        Using f As frmMain = CalibrationRecall4.My.MyProject.Forms.frmMain
            Dim load = GetType(frmMain).GetMethod("frmMain_Load", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            load.Invoke(f, {f, EventArgs.Empty})
            Assert.False(f.PanelMain.Visible)
            Assert.False(Authentication.IsAuthenticated())
        End Using
    End Sub

End Class
