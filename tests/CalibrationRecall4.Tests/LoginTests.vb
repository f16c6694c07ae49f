''' <summary>
''' The database and login jobs: a new database from the template, its first user, a later login,
''' a wrong password refused.
''' </summary>
Public Class LoginTests

    <Fact>
    Public Sub FirstUserOfANewDatabaseGetsFullRightsAndLogsInLater()
        ' Each test builds its own database, so user ID 1 here can only be the first user created
        ' in it, during this login.
        Dim db = NewDatabase()
        Using main = OpenMain(db, "Alice", "pw1")
            Assert.True(Authentication.IsAuthenticated())
            Assert.Equal("11111111", AppSettings.CurrentUserAccess)
            Assert.Equal(1, MyGlobals._LoggeduserID)
            Assert.NotNull(main.Gage)
        End Using
        ' The second login types the name in lower case and still resolves to user 1, so the test
        ' expects user names to match regardless of letter case.
        Using main = OpenMain(db, "alice", "pw1")
            Assert.True(Authentication.IsAuthenticated())
            Assert.Equal(1, AppSettings.CurrentUserID)
        End Using
    End Sub

    <Fact>
    Public Sub WrongPasswordIsRefused()
        Dim db = NewDatabase()
        OpenMain(db, "Alice", "pw1").Dispose()
        Dim message As Func(Of String) = Nothing
        ' The handlers are registered before OpenMain opens anything. When the login dialog comes
        ' back after the refused password, its handler closes any no-database dialog and cancels.
        ' message is then read after the refusal and must return something.
        Using main = OpenMain(db, "Alice", "wrong", Sub() message = OnMessageBox(Sub() OnDialog(Of frmLogin2)(Sub(f)
                                                                                                                                      OnDialog(Of frmNoDatabase)(Sub(n) n.Close())
                                                                                                                                      f.btnCancel.PerformClick()
                                                                                                                                  End Sub)))
            Assert.False(Authentication.IsAuthenticated())
            Assert.NotNull(message())
        End Using
    End Sub

End Class
