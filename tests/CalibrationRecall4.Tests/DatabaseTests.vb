''' <summary>
''' The database jobs: the Jet stand-in taking the program's Access SQL, a new database from the
''' template, the upgrade of an older one, logging on and the rights of a workgroup.
''' </summary>
Public Class DatabaseTests

    <Fact>
    Public Sub JetStandInTakesTheAccessSqlTheProgramSends()
        Dim dh As New DataHelper(NewDatabase())
        ' Positional parameters, and the new id through SELECT @@IDENTITY on the same connection.
        Dim insert = "INSERT INTO tblGages (ToolID, Location, CalibrationDue, NoCalibrationReq) VALUES (?, ?, ?, ?)"
        ' NoCalibrationReq is given -1, the Access value for Yes, so the read-back below can check
        ' that it comes out True. The due date is yesterday, so the #date# query further down
        ' finds only this row.
        Dim first = dh.ExecuteInsertQuery(insert, {DataHelper.GetParameter("ToolID", "abc-1", False), DataHelper.GetParameter("Location", "Lab", False), DataHelper.GetParameter("CalibrationDue", Today.AddDays(-1)), DataHelper.GetParameter("NoCalibrationReq", -1)})
        Dim second = dh.ExecuteInsertQuery(insert, {DataHelper.GetParameter("ToolID", "xyz-2", False), DataHelper.GetParameter("Location", "Shop", False), DataHelper.GetParameter("CalibrationDue", Today.AddDays(30)), DataHelper.GetParameter("NoCalibrationReq", 0)})
        ' The id returned is the new row's own, so two inserts in a row differ by exactly one.
        Assert.Equal(first + 1, second)

        ' Fill names its first table "Table"; dates come back as Date, Yes/No as Boolean.
        Dim ds = dh.ExecuteDataset("SELECT * FROM tblGages WHERE GageID = " & first)
        Assert.Equal("Table", ds.Tables(0).TableName)
        ' The value stored from Today.AddDays(-1) comes back equal, so no time part is added on
        ' the way.
        Assert.Equal(Today.AddDays(-1), ds.Tables(0).Rows(0)("CalibrationDue"))
        ' The -1 written into the Yes/No column reads back as a Boolean True, not as the integer
        ' -1.
        Assert.Equal(True, ds.Tables(0).Rows(0)("NoCalibrationReq"))

        ' TOP n, #date# in the current culture, case-insensitive text and double-quoted values.
        Assert.Equal(1, dh.ExecuteDatatable("Select TOP 1 ToolID from tblGages").Rows.Count)
        ' Only abc-1, due yesterday, is on or before today; xyz-2 is due in 30 days, so the scalar
        ' is abc-1.
        Assert.Equal("abc-1", dh.ExecuteScalar(String.Format("SELECT ToolID FROM tblGages WHERE CalibrationDue <=#{0}#", Today)))
        ' 'ABC-1' finds the row stored as abc-1, so the text comparison ignores case.
        Assert.Equal(1, dh.ExecuteDatatable("SELECT * FROM tblGages WHERE ToolID = 'ABC-1'").Rows.Count)
        ' The double-quoted pattern %XYZ% matches xyz-2 only, which shows both that the quotes are
        ' taken as a string and that LIKE ignores case.
        Assert.Equal(1, dh.ExecuteDatatable("SELECT * FROM tblGages WHERE ToolID LIKE ""%XYZ%"" ").Rows.Count)
        ' The FORMAT column is aliased CalibrationDue beside the * copy of the same column. A
        ' DataTable needs unique names, so it arrives as CalibrationDue1, holding the date as
        ' MM/dd/yyyy text with invariant digits and slashes.
        Assert.Equal(Today.AddDays(30).ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture), dh.ExecuteDatatable("SELECT *,FORMAT(CalibrationDue, 'MM/DD/YYYY') AS CalibrationDue FROM tblGages WHERE GageID = " & second).Rows(0)("CalibrationDue1"))

        ' Table-qualified UPDATE ... SET, UPDATE ... INNER JOIN, DELETE * FROM.
        dh.ExecuteNonQuery("UPDATE tblGages Set tblGages.Location=? WHERE Location=?", {DataHelper.GetParameter("Location", "Store", False), DataHelper.GetParameter("Location", "Lab", False)})
        ' The two parameters share the name Location but bind by position: the first, Store, is
        ' the new value, and the second, Lab, picks abc-1, so the table-qualified SET column is
        ' resolved.
        Assert.Equal("Store", dh.ExecuteScalar("SELECT Location FROM tblGages WHERE GageID = " & first))
        ' Gives abc-1 the custodian Ann, so the join below has a tblCustodians row to match.
        dh.ExecuteNonQuery("UPDATE tblGages SET Custodian = 'Ann' WHERE GageID = " & first)
        Dim custodianID = dh.ExecuteInsertQuery("INSERT INTO tblCustodians (Custodian) VALUES ('Ann')", Nothing)
        ' The join matches abc-1's custodian Ann to the tblCustodians row whose id is custodianID,
        ' and sets tblGages.Custodian to Anna through that join.
        dh.ExecuteNonQuery("UPDATE tblGages inner join tblCustodians on tblGages.Custodian = tblCustodians.Custodian Set tblGages.Custodian=? WHERE CustodianID=?", {DataHelper.GetParameter("Custodian", "Anna", False), DataHelper.GetParameter("CustodianID", custodianID)})
        Assert.Equal("Anna", dh.ExecuteScalar("SELECT Custodian FROM tblGages WHERE GageID = " & first))
        ' The Access form DELETE * is accepted; removing xyz-2 leaves only abc-1 in the table.
        dh.ExecuteNonQuery("DELETE * FROM tblGages WHERE GageID = " & second)
        Assert.Equal(1, dh.ExecuteDatatable("SELECT * FROM tblGages").Rows.Count)

        ' ALTER COLUMN keeps the rows and sets the size the schema reports; ADD and DROP COLUMN.
        dh.ExecuteNonQuery("INSERT INTO tblRiskInstruments (RIN, RINDescription) VALUES ('R1', 'kept')")
        ' R1 was inserted first so that the ALTER has a row to carry over.
        dh.ExecuteNonQuery("Alter Table tblRiskInstruments Alter Column RINDescription varchar(50)")
        ' The schema row is found by the column's name, and its ColumnSize shows the new 50 at
        ' once.
        Assert.Equal(50, dh.GetSchemaTable("tblRiskInstruments").Rows.Find("RINDescription")("ColumnSize"))
        dh.SchemaCleanup()
        dh.ResetSchemaTables()
        ' After SchemaCleanup and a reset of the schema tables, the same column reports 100. The
        ' R1 row checked next keeps its text through both changes.
        Assert.Equal(100, dh.GetSchemaTable("tblRiskInstruments").Rows.Find("RINDescription")("ColumnSize"))
        Assert.Equal("kept", dh.ExecuteScalar("SELECT RINDescription FROM tblRiskInstruments WHERE RIN = 'R1'"))
        dh.ExecuteNonQuery("ALTER TABLE tblGages ADD COLUMN Serial Memo")
        ' The schema tables are reset after ADD and again after DROP, before they are read, so
        ' each column's types are looked up afresh.
        dh.ResetSchemaTables()
        ' ProviderType holds OleDbType numbers: 203 is LongVarWChar, what a Memo column reports,
        ' and 7 is Date for the CalibrationDue column.
        Assert.Equal(203, dh.GetSchemaTable("tblGages").Rows.Find("Serial")("ProviderType"))
        Assert.Equal(7, dh.GetSchemaTable("tblGages").Rows.Find("CalibrationDue")("ProviderType"))
        dh.ExecuteNonQuery("ALTER TABLE tblGages DROP COLUMN Serial")
        dh.ResetSchemaTables()
        ' Find returns Nothing when no schema row has that column name, and that is how the
        ' dropped column shows as gone.
        Assert.Null(dh.GetSchemaTable("tblGages").Rows.Find("Serial"))
    End Sub

    <Fact>
    Public Sub NewDatabaseIsOfThisVersionAndAnOlderOneIsNot()
        Dim db = NewDatabase()
        ' A database just made from the template is recognised as version 4 only. The SQLite file
        ' built by OldDatabase, whose Settings row carries CR35, is recognised as version 3 only.
        Assert.True(CreateDB.IsCalibrationRecall4DB(db))
        Assert.False(CreateDB.IsCalibrationRecall3DB(db))
        Dim old = OldDatabase()
        Assert.True(CreateDB.IsCalibrationRecall3DB(old))
        Assert.False(CreateDB.IsCalibrationRecall4DB(old))
        ' One made in French takes its texts, apostrophes and all, to the last one.
        MyGlobals.UpdateLangauge("fr-FR")
        Try
            Dim french = IO.Path.Combine(IO.Path.GetDirectoryName(db), "french.mdb")
            ' CreateDatabase returns True when it succeeds; the French database is made in the
            ' same folder as this test's first one.
            Assert.True(CreateDB.CreateDatabase(french))
            Dim dh As New DataHelper(french)
            ' The label of field 27 and the FormNumber09 setting must equal the French resource
            ' texts exactly, so texts with apostrophes have to come through whole.
            Assert.Equal(LanguageSupport.GetText("t001027"), dh.ExecuteScalar("SELECT FieldLabel FROM tblFields WHERE FieldID = 27"))
            Assert.Equal(LanguageSupport.GetText("t000255"), dh.ExecuteScalar("SELECT FormNumber09 FROM tblSettings"))
        Finally
            ' The language is set back in Finally, so the tests that follow see English texts even
            ' when an assertion here fails.
            MyGlobals.UpdateLangauge("en-US")
        End Try
    End Sub

    ''' <summary>An older (3.5) database: settings, two groups, two users with their rights.</summary>
    Private Shared Function OldDatabase() As String
        ' NewDatabase is called only for its folder. The old file is written next to it directly
        ' through SQLite, in the layout of a 3.5 database.
        Dim file = IO.Path.Combine(IO.Path.GetDirectoryName(NewDatabase()), "old.mdb")
        Using conn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & file)
            conn.Open()
            ' bob belongs to group 5 with no rights of his own, so he takes the group's 10100000;
            ' carl has group -1 and his own 01000000. The gage row leaves NoCalibrationReq null,
            ' and its Tool ID holds an apostrophe, escaped as '' in SQL.
            For Each sql As String In {
                "CREATE TABLE Settings (VersionNumber TEXT, FormNumber00 TEXT, FormNumber01 TEXT, FormNumber02 TEXT, FormNumber03 TEXT, FormNumber04 TEXT, FormNumber05 TEXT, FormNumber06 TEXT, FormNumber07 TEXT, FormNumber08 TEXT, FormNumber09 TEXT, TitleToolID TEXT)",
                "INSERT INTO Settings VALUES ('CR35', 'F-100', '', '', '', '', '', '', '', '', '', 'Gage No')",
                "CREATE TABLE Groups (GroupID INTEGER, GroupName TEXT, Access TEXT)",
                "INSERT INTO Groups VALUES (5, 'Inspectors', '10100000')",
                "CREATE TABLE Users (UserID INTEGER, UserName TEXT, Title TEXT, Password TEXT)",
                "INSERT INTO Users VALUES (1, 'bob', 'Inspector', @pw)",
                "INSERT INTO Users VALUES (2, 'carl', 'Clerk', '')",
                "CREATE TABLE [Access Rights] (UserID INTEGER, GroupID INTEGER, Access TEXT)",
                "INSERT INTO [Access Rights] VALUES (1, 5, '')",
                "INSERT INTO [Access Rights] VALUES (2, -1, '01000000')",
                "CREATE TABLE Gages (ToolID TEXT, PartNo TEXT, Description TEXT, Custodian TEXT, CurrentStatus TEXT, WithCustodian INTEGER, InToolControl INTEGER, InCalibration INTEGER, CalibrationStatus TEXT, SpecificDate DATETIME, ScheduleDays TEXT, ScheduleDate DATETIME, NoCalibrationReq INTEGER, CalibrationDue DATETIME, Location TEXT, Notes TEXT, Lab TEXT, Path TEXT)",
                "INSERT INTO Gages (ToolID, Description) VALUES ('O''Neil-1', 'Caliper')",
                "CREATE TABLE History (ToolID TEXT, [Date] DATETIME, Event TEXT)",
                "INSERT INTO History VALUES ('O''Neil-1', '2020-05-01', 'Calibrated')"}
                Using cmd As New Mono.Data.Sqlite.SqliteCommand(sql, conn)
                    ' Every statement gets the @pw parameter, but only bob's row uses it. His
                    ' stored password is what DecryptOldPassword gives for "secret" with that key,
                    ' and the upgrade test later logs bob on with "secret".
                    cmd.Parameters.AddWithValue("@pw", MyGlobals.DecryptOldPassword("secret", "|#*"))
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
        Return file
    End Function

    <Fact>
    Public Sub UpgradeCopiesAnOlderDatabaseWithItsUsersPasswordsAndRights()
        Dim old = OldDatabase()
        Dim upgraded = IO.Path.Combine(IO.Path.GetDirectoryName(old), "new.mdb")
        ' Set inside the dialog callback by OnMessageBox, and read only after ShowDialog returns,
        ' once the message has been shown.
        Dim message As Func(Of String) = Nothing
        Using f As New frmUpgrade
            ' The callback runs once frmUpgrade is shown, so the paths, the enabling and the OK
            ' click all happen inside the modal loop that ShowDialog starts below.
            OnDialog(Of frmUpgrade)(Sub(u)
                                        u.txtOriginalDatabase.Text = old
                                        u.txtNewDatabase.Text = upgraded
                                        ' As the two Browse buttons do once their file dialogs close.
                                        GetType(frmUpgrade).GetMethod("EnableControls", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(u, Nothing)
                                        ' Armed before OK is clicked, so that the upgrade's
                                        ' closing message is caught instead of blocking the test.
                                        message = OnMessageBox()
                                        u.btnOK.PerformClick()
                                    End Sub)
            Dim result = f.ShowDialog()
            ' The message is t000392, a line feed, then t000391 with a CR LF put in its
            ' placeholder.
            Assert.Equal(LanguageSupport.GetText("t000392") & vbLf & String.Format(LanguageSupport.GetText("t000391"), vbCrLf), message())
            Assert.Equal(DialogResult.OK, result)
            ' UpgradedDatabaseFile reports the new path the dialog was given.
            Assert.Equal(upgraded, f.UpgradedDatabaseFile)
        End Using
        Dim dh As New DataHelper(upgraded)
        ' The settings move to tblSettings, and the old TitleToolID caption becomes the label of
        ' field 1.
        Assert.Equal("F-100", dh.ExecuteScalar("SELECT FormNumber00 FROM tblSettings"))
        Assert.Equal("Gage No", dh.ExecuteScalar("SELECT FieldLabel FROM tblFields WHERE FieldID = 1"))
        ' bob's rights come from his group through tblUsers.GroupID, so they are the group's
        ' 10100000.
        Assert.Equal("10100000", dh.ExecuteScalar("SELECT Access FROM tblGroups INNER JOIN tblUsers ON tblUsers.GroupID = tblGroups.GroupID WHERE UserName = 'bob'"))
        ' carl had his own rights and no group, so he gets a group named after him that holds his
        ' 01000000.
        Assert.Equal("01000000", dh.ExecuteScalar("SELECT Access FROM tblGroups WHERE GroupName = 'carl'"))
        ' A gage with no NoCalibrationReq, and a Tool ID with an apostrophe, keep their history.
        Assert.Equal("Calibrated", dh.ExecuteScalar("SELECT Event FROM tblHistory INNER JOIN tblGages ON tblHistory.GageID = tblGages.GageID WHERE ToolID = 'O''Neil-1'"))

        ' bob logs on with the plain password behind the old stored one, so the upgrade kept a
        ' password he can still use.
        Using main = OpenMain(upgraded, "bob", "secret")
            Assert.True(Authentication.IsAuthenticated())
            ' The current user's access string is the one of his group.
            Assert.Equal("10100000", AppSettings.CurrentUserAccess)
            ' The workgroup's rights guard the commands: bob may add gages but not edit them.
            Assert.True(main.GageView1.btnNew.Enabled)
            ' Both buttons are governed by the same rights string, 10100000, so one enabled and
            ' the other not shows the string is applied command by command.
            Assert.False(main.GageView1.btnSpellCheck.Enabled)
        End Using
        Using main = OpenMain(upgraded, "carl", "")
            Assert.True(Authentication.IsAuthenticated())
            ' carl is authenticated with an empty password, but his 01000000 leaves New disabled.
            Assert.False(main.GageView1.btnNew.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub LogOnUserSwitchesUserAndACancelledLogonClosesTheDatabase()
        Dim db = NewDatabase()
        Using main = OpenMain(db, "Alice", "pw1")
            Dim dh As New DataHelper(db)
            ' dave joins group 1 with no password, so the login answered next with an empty one
            ' succeeds.
            dh.ExecuteNonQuery("INSERT INTO tblUsers (UserName, GroupID) VALUES ('dave', 1)")
            AnswerLogin("dave", "")
            ' The menu command is run by its name, and the queued login answer fills the dialog it
            ' opens.
            main.HandleCommand("mnuLogonUser")
            Assert.Equal("dave", Authentication.AuthenticatedUser())

            ' The frmNoDatabase handler is registered only once the login dialog is up, so it
            ' waits for the dialog that follows the cancel.
            OnDialog(Of frmLogin2)(Sub(f)
                                       OnDialog(Of frmNoDatabase)(Sub(n) n.Close())
                                       f.btnCancel.PerformClick()
                                   End Sub)
            main.HandleCommand("mnuLogonUser")
            ' A cancelled logon leaves nobody authenticated and hides the Edit menu, as for a
            ' closed database.
            Assert.False(Authentication.IsAuthenticated())
            Assert.False(main.mnuEdit.Available)
        End Using
    End Sub

    <Fact>
    Public Sub TheLastDatabaseOpensAtTheNextStart()
        Dim db = NewDatabase()
        ' A first open and close on db, before the settings below are set for the next start.
        OpenMain(db, "Alice", "").Dispose()
        ' The path is stored as a Jet connection string, but the check at the end expects
        ' ConnectionString to hold the bare file path, so the provider part is dropped on the way.
        AppSettings.DatabasePath = "PROVIDER=Microsoft.Jet.OLEDB.4.0;DATA SOURCE=" & db
        ' A trial that starts today brings up the activation prompt, which the handler below
        ' cancels in order to go on.
        AppSettings.FirstDate = Today
        ' The form's default instance is used, the same frmMain the program uses when it starts.
        Using main As frmMain = CalibrationRecall4.My.MyProject.Forms.frmMain
            OnDialog(Of frmActivationRequired)(Sub(f)
                                                   ' The login answer is queued before Cancel, since
                                                   ' closing the activation prompt leads on to the
                                                   ' login.
                                                   AnswerLogin("Alice", "")
                                                   f.btnCancel.PerformClick()
                                               End Sub)
            ' Load and Shown are invoked directly through reflection, in that order, to run the
            ' start-up path without showing the window.
            For Each handler In {"frmMain_Load", "frmMain_Shown"}
                GetType(frmMain).GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main, {main, EventArgs.Empty})
            Next
            Assert.True(Authentication.IsAuthenticated())
            Assert.Equal(db, MyGlobals.ConnectionString)
        End Using
    End Sub

End Class
