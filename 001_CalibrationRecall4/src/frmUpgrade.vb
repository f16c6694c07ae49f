' Upgrades an existing Access database into a newly created one on the UI thread. The user picks a
' source .mdb, which is accepted only if CreateDB.IsCalibrationRecall3DB approves it, and a target
' path; OK then runs UpgradeDatabase. UpgradeDatabase creates the target file, lists the source
' tables through the OleDb schema, and calls one Update method per recognised table name. Each
' Update method loads the old table into a DataTable and passes its rows to Insert methods that
' write into the matching tbl tables of the new file, reporting progress through SetStatus and
' SetProgress. On success the path is kept in _upgradedDatabaseFile and the dialog closes with OK.
Imports System.Data.OleDb

Public Class frmUpgrade
    ''' <summary>
    ''' Path of the new database after an upgrade attempt. It stays Nothing until OK is clicked, and
    ''' is set to an empty string when UpgradeDatabase fails.
    ''' </summary>
    Private _upgradedDatabaseFile As String

    ''' <summary>
    ''' Read by the caller after the dialog closes. It only holds a usable path when the dialog
    ''' returned OK, because btnOK_Click sets OK only after a non-empty path came back.
    ''' </summary>
    Public ReadOnly Property UpgradedDatabaseFile As String
        Get
            Return _upgradedDatabaseFile
        End Get
    End Property

    ''' <summary>
    ''' Texts are loaded before EnableControls, so the form opens with OK disabled unless both path
    ''' boxes already hold text.
    ''' </summary>
    Private Sub frmUpgrade_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LanguageSupport.LoadLanguageElements(Me)
        EnableControls()
    End Sub

    Private Sub SetStatus(ByVal message As String)
        If (String.IsNullOrEmpty(message)) Then
            ' let's not show the dots when we are done
            message = String.Empty
        End If
        ' SetStatus(Nothing) leaves the label hidden with empty text. Any non-empty message makes
        ' the label visible.
        lblMessage.Visible = Not String.IsNullOrEmpty(message)
        lblMessage.Text = message
        ' The upgrade runs on the UI thread, so DoEvents is what lets the label and the progress
        ' bar repaint between rows. It also processes pending clicks, which is why btnOK_Click
        ' disables both buttons before starting.
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Callers pass the 1-based row counter and the table's row count, then (0, 100) once all
    ''' tables are done. The bar is shown only while the value is positive.
    ''' </summary>
    Private Sub SetProgress(ByVal value As Integer, ByVal max As Integer)
        ProgressBar1.Visible = (value > 0)
        ' Maximum is changed before Value because a ProgressBar throws when Value falls outside
        ' Minimum..Maximum. For example, SetProgress(30, 40) arriving after a 20-row table needs
        ' Maximum raised to 40 before Value can become 30.
        If ProgressBar1.Maximum <> max Then
            ProgressBar1.Maximum = max
        End If
        ProgressBar1.Value = value
    End Sub

    ''' <summary>
    ''' Closes without setting DialogResult to OK, so the caller gets no upgraded path. The button
    ''' is disabled while an upgrade is running.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs on load and after each browse. OK needs text in both path boxes. Nothing in this form
    ''' shows the select labels again once they are hidden.
    ''' </summary>
    Private Sub EnableControls()
        btnOK.Enabled = Not String.IsNullOrEmpty(txtNewDatabase.Text) AndAlso _
                        Not String.IsNullOrEmpty(txtOriginalDatabase.Text)

        If (Not String.IsNullOrEmpty(txtOriginalDatabase.Text)) Then
            lblSelectDB1.Visible = False
        End If

        If (Not String.IsNullOrEmpty(txtNewDatabase.Text)) Then
            lblSelectDB2.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Runs the whole upgrade synchronously. On success the returned path is stored and the dialog
    ''' returns OK. On an empty result both buttons are re-enabled, so the user can choose other
    ''' files or cancel.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Disabled first because SetStatus calls DoEvents during the upgrade. An enabled button
        ' could otherwise start a second upgrade or close the form midway.
        btnOK.Enabled = False
        btnCancel.Enabled = False
        ' Save the database for latter use.
        _upgradedDatabaseFile = UpgradeDatabase(txtOriginalDatabase.Text, txtNewDatabase.Text)
        If Not String.IsNullOrEmpty(_upgradedDatabaseFile) Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            btnOK.Enabled = True
            btnCancel.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Only a file accepted by CreateDB.IsCalibrationRecall3DB goes into the source box. A rejected
    ''' file shows a warning and leaves the previous choice in place.
    ''' </summary>
    Private Sub btnBrowseOldDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseOldDatabase.Click
        Dim fileName As String = Nothing
        'getting the connection string for orgianl database
        Using ofd As New OpenFileDialog
            ofd.Title = LanguageSupport.GetText("t000488")
            ofd.Filter = "Microsoft Access File(*.mdb)| *.mdb"
            ' If the dialog is cancelled, fileName stays Nothing and the check below is skipped.
            If (ofd.ShowDialog = DialogResult.OK) Then
                fileName = ofd.FileName
            End If
        End Using
        If (Not String.IsNullOrEmpty(fileName)) Then
            ' The check works on the connection string that ConnectionInfo builds from the chosen
            ' path, not on the path itself.
            Dim sourceConnectionString As ConnectionInfo = New ConnectionInfo(fileName)

            ' Check if the selected database is a valid Calibration Recall database.
            If Not CreateDB.IsCalibrationRecall3DB(sourceConnectionString.ConnectionString) Then
                MessageBox.Show(LanguageSupport.GetText("t000489"), LanguageSupport.GetText("t000017"), MessageBoxButtons.OK, _
                                MessageBoxIcon.Exclamation)
            Else
                txtOriginalDatabase.Text = fileName
                lblSelectDB1.Visible = False
            End If

        End If
        ' Runs whether or not a file was accepted, so OK always matches the current contents of
        ' both boxes.
        EnableControls()
    End Sub

    ''' <summary>
    ''' The target path is taken as chosen, with no check here. Any failure to create it surfaces
    ''' later, in UpgradeDatabase through CreateDB.CreateDatabase.
    ''' </summary>
    Private Sub btnBrowseNewDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseNewDatabase.Click
        'Open Save As dialog box to select and set the target database
        Using savedialog As New SaveFileDialog
            savedialog.Title = LanguageSupport.GetText("t000490")
            savedialog.Filter = "Microsoft Access (*.mdb)| *.mdb"
            If (savedialog.ShowDialog = Windows.Forms.DialogResult.OK) Then
                txtNewDatabase.Text = savedialog.FileName
                lblSelectDB2.Visible = False
            End If
        End Using
        EnableControls()
    End Sub


    'Purpose : Upgrades the tables to new tables
    'Input   : oldFileName - Path of old database, newFileName - Path of newly created database
    'Output  : Returns the path of newly upgraded database
    Private Function UpgradeDatabase(ByVal oldFileName As String, ByVal newFileName As String) As String
        ' The steps run in a fixed order: create the target, list the source tables, copy table by
        ' table, then report. A creation failure or copy failure shows a message and returns an
        ' empty string. The connection and table created here are replaced inside the Try before
        ' they are used.
        Dim conn As New OleDbConnection()
        Dim dt As New DataTable()
        ' A zero-length restriction array puts no filter on GetOleDbSchemaTable. Every table the
        ' provider lists therefore comes back, including ones the Select Case below ignores.
        Dim Params(-1) As Object

        'If input is improper, Exit
        If (String.IsNullOrEmpty(oldFileName) OrElse String.IsNullOrEmpty(newFileName)) Then
            ' Both paths are required. This return happens before any file is created and shows no
            ' message.
            Return String.Empty
        End If

        'Creating the new version database
        Try
            SetStatus(LanguageSupport.GetText("t000491"))
            ' A False result is turned into an exception so that the same Catch shows the message,
            ' clears the status and returns the empty result.
            If (Not CreateDB.CreateDatabase(newFileName)) Then
                Throw New Exception(LanguageSupport.GetText("t000492"))
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            SetStatus(String.Empty)
            Return String.Empty
        End Try
        ' Clears the creation message before the copying starts.
        SetStatus(Nothing)

        Dim newDatabaseConnectionInfo As ConnectionInfo
        Dim oldDatabaseConnectionInfo As ConnectionInfo

        Try
            ' Both ConnectionInfo objects are built once and shared by every Update method. Each
            ' of those methods builds its own DataHelper objects from them.
            newDatabaseConnectionInfo = New ConnectionInfo(newFileName)
            oldDatabaseConnectionInfo = New ConnectionInfo(oldFileName)

            'Retrieving the Table Names from Original DB
            conn = New OleDbConnection("PROVIDER=Microsoft.Jet.OLEDB.4.0;DATA SOURCE=" & oldFileName & ";" & "Persist Security Info=False;")
            conn.Open()
            ' In the OleDb Tables schema rowset, column 2 is TABLE_NAME, which is what the loop
            ' reads from each row.
            dt = conn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, Params)
            conn.Close()

            ' Tables are handled in the order the schema rows come back, not in the order of the
            ' cases, and unlisted names are skipped. Some copies read what others wrote: users are
            ' matched to groups by name in tblGroups, and history rows are matched to gages by
            ' ToolID in tblGages.
            For Each dr As DataRow In dt.Rows
                'Assigning the table name
                Dim strTblName As String = dr(2).ToString()
                Select Case strTblName
                    Case "Custodians"
                        'Update Custodians table
                        UpdateCustodians(oldDatabaseConnectionInfo, newDatabaseConnectionInfo)

                    Case "Location"
                        'Update Locations table
                        UpdateLocations(oldDatabaseConnectionInfo, newDatabaseConnectionInfo)

                    Case "Gages"
                        'Update the Gages table
                        UpdateGages(oldDatabaseConnectionInfo, newDatabaseConnectionInfo)

                    ' Both spellings of the risk instrument table go to one method. The matched
                    ' name is passed on so that the query can name the table exactly as the source
                    ' spells it.
                    Case "RiskInstruments", "Risk Instruments"
                        'Update the RINs table
                        UpdateRINs(oldDatabaseConnectionInfo, newDatabaseConnectionInfo, strTblName)

                    Case "Groups"
                        'Update the Groups table
                        UpdateGroups(oldDatabaseConnectionInfo, newDatabaseConnectionInfo)

                    Case "Users"
                        'Update the Users table
                        UpdateUsers(oldDatabaseConnectionInfo, newDatabaseConnectionInfo)

                    Case "Settings"
                        'Update the Settings table
                        UpdateSettings(oldDatabaseConnectionInfo, newDatabaseConnectionInfo)

                    Case "History"
                        'Update the History table
                        UpdateHistory(oldDatabaseConnectionInfo, newDatabaseConnectionInfo)

                    ' GageFilters and RinFilters both become rows in tblQuery and tblQueryItems of
                    ' the new file, told apart by ViewID.
                    Case "GageFilters"
                        'Update the UserQuery table for gages
                        UpdateGageUserQueries(oldDatabaseConnectionInfo, newDatabaseConnectionInfo)

                    Case "RinFilters"
                        'Update the UserQuery table for RINS
                        UpdateRINUserQueries(oldDatabaseConnectionInfo, newDatabaseConnectionInfo)
                End Select
            Next
            ' Resets and hides the bar once all tables are done. Each table's loop leaves the bar
            ' at that table's last row count.
            SetProgress(0, 100)

            SetStatus(Nothing)
            ' The OK caption is assigned before Register, and Unregister follows the message box.
            ' This keeps the registration to this one message.
            MessageBoxManager.OK = LanguageSupport.GetText("t000108")
            MessageBoxManager.Register()
            MsgBox(String.Format(LanguageSupport.GetText("t000391"), vbCrLf), MsgBoxStyle.Information, LanguageSupport.GetText("t000392"))
            MessageBoxManager.Unregister()

            ' Reached only after every recognised table was copied without an exception reaching
            ' this method.
            Return newFileName
        Catch ex As Exception
            ' Exceptions from any table copy arrive here because the Update and Insert methods
            ' rethrow them. The remaining tables are not processed, and the message includes the
            ' stack trace.
            SetProgress(0, 100)
            SetStatus(Nothing)
            MsgBox("An exception occured while updating your database. " & vbNewLine & vbNewLine & ex.Message & vbNewLine & vbNewLine & ex.StackTrace)
            ' Unregister is repeated here because the exception may have come after Register was
            ' called above.
            MessageBoxManager.Unregister()
            Return String.Empty
        End Try
    End Function

    'Purpose : Updates Custodians table for old database
    'Input   : oldconnectionstring - Old database connection string, newconnectionstring - New database connection string
    'Output  : None
    Private Sub UpdateCustodians(ByVal oldConnectionInfo As ConnectionInfo, ByVal newConnectionInfo As ConnectionInfo)
        ' Same pattern as the other table copies. The whole old table is read with one query, then
        ' its rows are inserted one by one into the new file while the status text and progress
        ' bar follow a 1-based counter.
        Dim oldDBDataHelper As DataHelper
        Dim newDBDataHelper As DataHelper

        oldDBDataHelper = New DataHelper(oldConnectionInfo.ConnectionString)

        'Query to get Custodians
        Dim sql As String = String.Format("SELECT * from Custodians")

        SetStatus(LanguageSupport.GetText("t000493"))
        ' The whole table is loaded before the first insert, so the row count used for the
        ' progress display is known from the start.
        Dim Custodians As DataTable = oldDBDataHelper.ExecuteDatatable(sql)

        'Insert Custodians to the Custodians table in the new database
        newDBDataHelper = New DataHelper(newConnectionInfo.ConnectionString)
        ' KeepOpen is paired with KeepClosed in the Finally block. It is therefore undone even
        ' when an insert throws and the exception travels on to UpgradeDatabase.
        newDBDataHelper.KeepOpen()
        Try
            Dim introwCtr As Integer = 0
            For Each dr As DataRow In Custodians.Rows
                ' Example: with 40 custodians, the third pass sets progress to 3 of 40 and formats
                ' the status text with 3 and 40.
                introwCtr = introwCtr + 1
                SetProgress(introwCtr, Custodians.Rows.Count)
                SetStatus(String.Format(LanguageSupport.GetText("t000494"), introwCtr, Custodians.Rows.Count))
                InsertCustodianRecords(dr, newDBDataHelper)
            Next
        Catch ex As Exception
            ' Throw without an argument rethrows with the original stack trace, which
            ' UpgradeDatabase prints.
            Throw
        Finally
            newDBDataHelper.KeepClosed()
        End Try

    End Sub


    'Purpose : Updates Custodians table for new database
    'Input   : oldDatabaseRow - Row containing data to insert
    'Output  : Return -1 if insert is successful, 0 otherwise
    Private Function InsertCustodianRecords(ByVal oldCustodianRow As DataRow, ByVal newDBDataHelper As DataHelper) As Integer
        'Query to insert Custodians records to new Custodians table in the database
        Dim sql As String = "INSERT INTO tblCustodians (Custodian) Values (?)"

        ' The result of ExecuteInsertQuery is returned, but UpdateCustodians ignores it. Only an
        ' exception from the helper interrupts the loop.
        Dim params As New List(Of OleDbParameter)

        ' A null Custodian reaches the insert as an empty string, since DBNull.Value.ToString()
        ' returns String.Empty.
        params.Add(DataHelper.GetParameter("Custodian", oldCustodianRow("Custodian").ToString, False))

        Return newDBDataHelper.ExecuteInsertQuery(sql, params.ToArray())
    End Function


    'Purpose : Updates Locations table for old database
    'Input   : oldconnectionstring - Old database connection string, newconnectionstring - New database connection string
    'Output  : None
    Private Sub UpdateLocations(ByVal oldConnectionInfo As ConnectionInfo, ByVal newConnectionInfo As ConnectionInfo)
        ' Reads only distinct Location values, so a location stored several times in the old table
        ' is inserted once. For example, three rows with the same name give one tblLocation row.
        Dim oldDBDataHelper As DataHelper
        Dim newDBDataHelper As DataHelper

        oldDBDataHelper = New DataHelper(oldConnectionInfo.ConnectionString)

        'Query to get Locations
        Dim sql As String = String.Format("SELECT Distinct Location from Location")

        SetStatus(LanguageSupport.GetText("t000495"))
        ' Same copy pattern as UpdateCustodians, with the new helper kept open for the whole loop.
        Dim Locations As DataTable = oldDBDataHelper.ExecuteDatatable(sql)

        'Insert Locations to the Locations table in the new database
        newDBDataHelper = New DataHelper(newConnectionInfo.ConnectionString)
        newDBDataHelper.KeepOpen()
        Try
            Dim introwCtr As Integer = 0
            For Each dr As DataRow In Locations.Rows
                introwCtr = introwCtr + 1
                SetProgress(introwCtr, Locations.Rows.Count)
                SetStatus(String.Format(LanguageSupport.GetText("t000496"), introwCtr, Locations.Rows.Count))
                InsertLocationRecords(dr, newDBDataHelper)
            Next
        Catch ex As Exception
            Throw
        Finally
            newDBDataHelper.KeepClosed()
        End Try

    End Sub


    'Purpose : Updates Locations table for new database
    'Input   : oldDatabaseRow - Row containing data to insert
    'Output  : Return -1 if insert is successful, 0 otherwise
    Private Function InsertLocationRecords(ByVal oldLocationRow As DataRow, ByVal newDBDataHelper As DataHelper) As Integer
        'Query to insert Locations records to new Locations table in the database
        Dim sql As String = "INSERT INTO tblLocation (Location) Values (?)"

        Dim params As New List(Of OleDbParameter)

        ' Only the Location column is copied. ToString turns a null into an empty string.
        params.Add(DataHelper.GetParameter("Location", oldLocationRow("Location").ToString, False))

        Return newDBDataHelper.ExecuteInsertQuery(sql, params.ToArray())
    End Function


    'Purpose : Updates RINS table for old database
    'Input   : oldconnectionstring - Old database connection string, newconnectionstring - New database connection string
    'Output  : None
    Private Sub UpdateRINs(ByVal oldConnectionInfo As ConnectionInfo, ByVal newConnectionInfo As ConnectionInfo, ByVal strTbl As String)
        ' strTbl must be one of the two spellings handled below. With any other value, sql stays
        ' empty.
        Dim oldDBDataHelper As DataHelper
        Dim newDBDataHelper As DataHelper
        Dim sql As String = ""

        oldDBDataHelper = New DataHelper(oldConnectionInfo.ConnectionString)

        'Query to get RINS
        Select Case strTbl
            Case "RiskInstruments"
                sql = String.Format("SELECT * from RiskInstruments")
            Case "Risk Instruments"
                ' The name with a space has to be bracketed for Jet SQL to read it as a single
                ' table name.
                sql = String.Format("SELECT * from [Risk Instruments]")
        End Select

        SetStatus(LanguageSupport.GetText("t000497"))
        ' Every RIN row is handed to InsertRINs, which rethrows, so one failing row ends the whole
        ' upgrade.
        Dim RINS As DataTable = oldDBDataHelper.ExecuteDatatable(sql)

        'Insert RINS to the RINS table in the new database
        newDBDataHelper = New DataHelper(newConnectionInfo.ConnectionString)
        newDBDataHelper.KeepOpen()
        Try
            Dim introwCtr As Integer = 0
            For Each dr As DataRow In RINS.Rows
                introwCtr = introwCtr + 1
                SetProgress(introwCtr, RINS.Rows.Count)
                SetStatus(String.Format(LanguageSupport.GetText("t000498"), introwCtr, RINS.Rows.Count))
                InsertRINs(dr, newDBDataHelper)
            Next
        Catch ex As Exception
            Throw
        Finally
            newDBDataHelper.KeepClosed()
        End Try

    End Sub


    'Purpose : Updates RINS table for new database
    'Input   : oldDatabaseRow - Row containing data to insert
    'Output  : Return -1 if insert is successful, 0 otherwise
    Private Function InsertRINs(ByVal oldRINRow As DataRow, ByVal newDBDataHelper As DataHelper) As Integer
        ' Any exception for a row is passed on, so the upgrade ends with an error message.
        Try
            'Query to insert RINS records to new RINS table in the database
            Dim sql As String = "INSERT INTO tblRiskInstruments (RIN, RINToolID, RINPartNo, RINDescription, Assignee, " & _
                                                                 "Opened, Closed, Problem, Actions) Values (?,?,?,?,?,?,?,?,?)"

            ' The old ToolID, PartNo and Description columns feed the new RINToolID, RINPartNo and
            ' RINDescription columns. Parameters are added in column-list order because OleDb
            ' binds ? placeholders by position, not by the names given to GetParameter.
            Dim params As New List(Of OleDbParameter)

            params.Add(DataHelper.GetParameter("RIN", oldRINRow("RIN").ToString(), False))
            params.Add(DataHelper.GetParameter("RINToolID", oldRINRow("ToolID").ToString(), False))
            params.Add(DataHelper.GetParameter("RINPartNo", oldRINRow("PartNo").ToString(), False))
            params.Add(DataHelper.GetParameter("RINDescription", oldRINRow("Description").ToString(), False))
            params.Add(DataHelper.GetParameter("Assignee", oldRINRow("Assignee").ToString(), False))

            ' Null Opened and Closed values are sent as 0 through the three-argument GetParameter.
            ' Stored values go through the two-argument form as the stored object, without
            ' ToString.
            If Convert.IsDBNull(oldRINRow("Opened")) Then
                params.Add(DataHelper.GetParameter("Opened", 0, True))
            Else
                params.Add(DataHelper.GetParameter("Opened", oldRINRow("Opened")))
            End If

            If Convert.IsDBNull(oldRINRow("Closed")) Then
                params.Add(DataHelper.GetParameter("Closed", 0, True))
            Else
                params.Add(DataHelper.GetParameter("Closed", oldRINRow("Closed")))
            End If

            params.Add(DataHelper.GetParameter("Problem", oldRINRow("Problem").ToString(), False))
            params.Add(DataHelper.GetParameter("Actions", oldRINRow("Actions").ToString(), False))

            ' Any change to the column list in the SQL needs the same change, at the same
            ' position, in the parameters above.
            Return newDBDataHelper.ExecuteInsertQuery(sql, params.ToArray())

        Catch ex As Exception
            Throw
        End Try
    End Function


    'Purpose : Updates Groups table for old database
    'Input   : oldconnectionstring - Old database connection string, newconnectionstring - New database connection string
    'Output  : None
    Private Sub UpdateGroups(ByVal oldConnectionInfo As ConnectionInfo, ByVal newConnectionInfo As ConnectionInfo)
        ' InsertUserRecords later matches users to these rows by name, so the groups need to be in
        ' tblGroups before the Users table is copied.
        Dim oldDBDataHelper As DataHelper
        Dim newDBDataHelper As DataHelper

        oldDBDataHelper = New DataHelper(oldConnectionInfo.ConnectionString)

        'Query to get Groups
        Dim sql As String = String.Format("SELECT * from Groups")

        SetStatus(LanguageSupport.GetText("t000499"))
        Dim Groups As DataTable = oldDBDataHelper.ExecuteDatatable(sql)

        'Insert Groups to the Groups table in the new database
        newDBDataHelper = New DataHelper(newConnectionInfo.ConnectionString)
        newDBDataHelper.KeepOpen()
        Try
            Dim introwCtr As Integer = 0
            For Each dr As DataRow In Groups.Rows
                introwCtr = introwCtr + 1
                SetProgress(introwCtr, Groups.Rows.Count)
                SetStatus(String.Format(LanguageSupport.GetText("t000500"), introwCtr, Groups.Rows.Count))
                InsertGroupRecords(dr, newDBDataHelper)
            Next
        Catch ex As Exception
            Throw
        Finally
            newDBDataHelper.KeepClosed()
        End Try

    End Sub


    'Purpose : Updates Groups table for new database
    'Input   : oldDatabaseRow - Row containing data to insert
    'Output  : Return -1 if insert is successful, 0 otherwise
    Private Function InsertGroupRecords(ByVal oldGroupRow As DataRow, ByVal newDBDataHelper As DataHelper) As Integer
        'Query to insert Groups records to new Groups table in the database
        Dim sql As String = "INSERT INTO tblGroups (GroupName, Access) Values (?,?)"

        ' GroupID is not copied, so a group can receive a different ID in the new file. This is
        ' why users are linked to groups by GroupName rather than by the old ID.
        Dim params As New List(Of OleDbParameter)

        ' A null GroupName or Access value is sent as an empty string because of ToString.
        params.Add(DataHelper.GetParameter("GroupName", oldGroupRow("GroupName").ToString(), True))
        params.Add(DataHelper.GetParameter("Access", oldGroupRow("Access").ToString(), True))

        Return newDBDataHelper.ExecuteInsertQuery(sql, params.ToArray())
    End Function


    'Purpose : Updates Users table for old database
    'Input   : oldconnectionstring - Old database connection string, newconnectionstring - New database connection string
    'Output  : None
    Private Sub UpdateUsers(ByVal oldConnectionInfo As ConnectionInfo, ByVal newConnectionInfo As ConnectionInfo)
        ' Each user needs two steps in this order. InsertUserRecords creates the tblUsers row, and
        ' InsertUserPassword then finds that row by UserName to get the new UserID that the
        ' password hash uses.
        Dim oldDBDataHelper As DataHelper
        Dim newDBDataHelper As DataHelper

        oldDBDataHelper = New DataHelper(oldConnectionInfo.ConnectionString)

        'Query to get Users
        Dim sql As String = String.Format("SELECT * from Users")

        SetStatus(LanguageSupport.GetText("t000501"))
        Dim Users As DataTable = oldDBDataHelper.ExecuteDatatable(sql)

        'Insert Users to the Users table in the new database
        newDBDataHelper = New DataHelper(newConnectionInfo.ConnectionString)
        newDBDataHelper.KeepOpen()
        Try
            Dim introwCtr As Integer = 0
            For Each dr As DataRow In Users.Rows
                introwCtr = introwCtr + 1
                SetProgress(introwCtr, Users.Rows.Count)
                SetStatus(String.Format(LanguageSupport.GetText("t000502"), introwCtr, Users.Rows.Count))
                InsertUserRecords(dr, newDBDataHelper, oldConnectionInfo)
                ' Both steps share the helper kept open by this loop, and each also builds further
                ' DataHelper objects for its lookups.
                InsertUserPassword(dr, newDBDataHelper, oldConnectionInfo)
            Next
        Catch ex As Exception
            Throw
        Finally
            newDBDataHelper.KeepClosed()
        End Try

    End Sub


    'Purpose : Updates Users table for new database
    'Input   : oldDatabaseRow - Row containing data to insert
    'Output  : Return -1 if insert is successful, 0 otherwise
    Private Function InsertUserRecords(ByVal oldUserRow As DataRow, ByVal newDBDataHelper As DataHelper, _
                                ByVal OldConnectionInfo As ConnectionInfo) As Integer

        ' Any exception in this block is passed on, so a failing user ends the upgrade with an
        ' error message instead of being left out.
        Try
            'Get group access rights
            Dim oldDBDataHelper As New DataHelper(OldConnectionInfo.ConnectionString)

            ' The old UserID is placed into the SQL unquoted, so it has to be numeric. Only the
            ' first Access Rights row for the user is used.
            Dim sqlAccessRights As String = String.Format("Select * from [Access Rights] WHERE UserID = {0}", oldUserRow("UserID"))

            SetStatus(LanguageSupport.GetText("t000503"))
            Dim oldGroupAccessRights As DataTable = oldDBDataHelper.ExecuteDatatable(sqlAccessRights)
            ' Stays 0 when the user has no Access Rights row. That 0 takes the ordinary
            ' group-lookup branch below.
            Dim OldGroupID As Integer = 0

            If oldGroupAccessRights.Rows.Count > 0 Then
                OldGroupID = CInt(oldGroupAccessRights.Rows(0)("GroupID"))
            End If

            Dim GroupIDNew As Integer = 0
            Dim strQry As String = String.Empty

            ' An Access Rights GroupID of -1 marks a user with individual access, and a group
            ' named after the user is created for them. Any other value, including the 0 used when
            ' no Access Rights row exists, is mapped to an existing group by name.
            If OldGroupID <> -1 Then
                'get old group name
                Dim oldDataHelper1 As New DataHelper(OldConnectionInfo.ConnectionString)
                ' The old Groups table turns the ID into a name, because the new file only matches
                ' groups by name.
                Dim sqlOldGroup As String = String.Format("Select * from Groups WHERE GroupID = {0}", OldGroupID)
                Dim dtOldGroup As DataTable = oldDataHelper1.ExecuteDatatable(sqlOldGroup)

                Dim oldGroupName As String = ""

                If dtOldGroup.Rows.Count > 0 Then
                    oldGroupName = dtOldGroup.Rows(0)("GroupName").ToString()
                End If

                'compare with new groupid
                Dim newDataHelper As New DataHelper(newDBDataHelper.ConnectionString)
                Dim sqlGroupName As String = String.Empty

                ' When no old group was found, or its name is blank, GroupIDNew stays 0, which
                ' selects the insert without a GroupID below.
                If oldGroupName <> "" Then
                    ' Apostrophes are doubled to keep the name inside the SQL literal. For
                    ' example, a group named Shop's becomes 'Shop''s'. The first matching
                    ' tblGroups row supplies the new ID.
                    sqlGroupName = String.Format("Select * from tblGroups WHERE GroupName = '{0}'", oldGroupName.Replace("'", "''"))
                    Dim tblGroup As DataTable = newDataHelper.ExecuteDatatable(sqlGroupName)

                    GroupIDNew = CInt(tblGroup.Rows(0)("GroupID"))
                End If

                If (GroupIDNew = 0) Then ' in case group is not created during group update
                    'Insert the Users record in the Users table in the new database without AccessRights
                    strQry = String.Format("INSERT INTO tblUsers (UserName, Title) Values ('{0}', '{1}')", oldUserRow("UserName").ToString().Replace("'", "''"), oldUserRow("Title").ToString().Replace("'", "''"))
                Else
                    'Insert the Users record in the Users table in the new database without AccessRights
                    strQry = String.Format("INSERT INTO tblUsers (UserName, Title, GroupID) Values ('{0}', '{1}', {2})", oldUserRow("UserName").ToString().Replace("'", "''"), oldUserRow("Title").ToString().Replace("'", "''"), GroupIDNew)
                End If
            Else 'when groupid = -1
                ' This branch runs only when OldGroupID was read as -1 from an Access Rights row,
                ' so Rows(0) exists here.
                Dim accessRights As String = oldGroupAccessRights.Rows(0)("Access").ToString()

                ' The new group takes the user's name as its GroupName and the user's Access
                ' string as its rights. Both have apostrophes doubled for the SQL literal.
                Dim toInsertOldGroup = String.Format("Insert into tblGroups(GroupName, Access) values('{0}', '{1}')", oldUserRow("UserName").ToString().Replace("'", "''"), accessRights.Replace("'", "''"))

                ' Runs through the open helper with no parameters, since the values are already
                ' part of the SQL text.
                newDBDataHelper.ExecuteInsertQuery(toInsertOldGroup, Nothing)

                'get new group for customized access
                GroupIDNew = GetGroupID(oldUserRow("UserName").ToString(), newDBDataHelper)

                'Insert the Users record in the Users table in the new database without AccessRights
                strQry = String.Format("INSERT INTO tblUsers (UserName, Title, GroupID) Values ('{0}', '{1}', '{2}')", oldUserRow("UserName").ToString().Replace("'", "''"), oldUserRow("Title").ToString().Replace("'", "''"), GroupIDNew)
            End If

            ' Returns what ExecuteNonQuery gives for the user insert. UpdateUsers does not use
            ' this value.
            Return newDBDataHelper.ExecuteNonQuery(strQry)
        Catch ex As Exception
            Throw
        End Try


    End Function
    ''' <summary>
    ''' Returns the GroupID of the first tblGroups row whose name matches exactly, using a new
    ''' DataHelper on the same connection string. It is called right after the group was inserted,
    ''' so that row is expected to exist.
    ''' </summary>
    Private Function GetGroupID(ByVal GroupName As String, ByVal dh As DataHelper) As Integer
        Dim newDataHelper As New DataHelper(dh.ConnectionString)

        Dim sqlGroupName = String.Format("Select * from tblGroups WHERE GroupName = '{0}'", GroupName.Replace("'", "''"))
        Dim tblGroup As DataTable = newDataHelper.ExecuteDatatable(sqlGroupName)

        Dim GroupID = CInt(tblGroup.Rows(0)("GroupID"))

        Return GroupID
    End Function
    'Purpose : Updates Users table for new database
    'Input   : oldDatabaseRow - Row containing data to insert
    'Output  : Return -1 if insert is successful, 0 otherwise
    Private Function InsertUserPassword(ByVal oldUserRow As DataRow, ByVal newDBDataHelper As DataHelper, _
                                ByVal OldConnectionInfo As ConnectionInfo) As Integer
        ' Works on the user row just written by InsertUserRecords. That insert does not include
        ' UserID, so the new ID has to be read back by UserName.
        Dim newDataHelper As New DataHelper(newDBDataHelper.ConnectionString)

        Dim sqlUser = String.Format("Select * from tblUsers WHERE UserName = '{0}'", oldUserRow("UserName").ToString().Replace("'", "''"))
        Dim tblUser As DataTable = newDataHelper.ExecuteDatatable(sqlUser)

        Dim UserID As Integer
        ' When no user matches, nothing is updated and the function ends without a Return, giving
        ' the Integer default 0.
        If tblUser.Rows.Count > 0 Then
            UserID = CInt(tblUser.Rows(0)("UserID"))

            'get new password
            Dim newPassword As String = String.Empty

            ' An empty old password stays empty. The decrypt and hash steps are skipped, and an
            ' empty string is written to the Password column.
            If Not String.IsNullOrEmpty(oldUserRow("Password").ToString()) Then
                ' The old value is decrypted with the second argument given here, re-encrypted
                ' with EncryptString, then hashed together with the new UserID as text. For
                ' example, with new UserID 7 the first argument to HashPassword is "7".
                Dim oldPassword As String = MyGlobals.DecryptOldPassword(oldUserRow("Password").ToString(), "|#*")
                newPassword = MyGlobals.HashPassword(CStr(UserID), MyGlobals.EncryptString(oldPassword))
            End If

            'update new password 
            MyGlobals.GenerateUserXMLSettings(UserID, newDBDataHelper.ConnectionString, True)

            ' Apostrophes in the new value are doubled for the SQL literal. The numeric UserID is
            ' placed unquoted.
            Dim strSql = String.Format("Update tblUsers SET [Password] = '{0}' Where UserID = {1}", Replace(newPassword, "'", "''"), UserID)

            Return newDBDataHelper.ExecuteNonQuery(strSql)

        End If
    End Function
    'Purpose : Updates Settings Report table for old database
    'Input   : oldconnectionstring - Old database connection string, newconnectionstring - New database connection string
    'Output  : None
    Private Sub UpdateSettings(ByVal oldConnectionInfo As ConnectionInfo, ByVal newConnectionInfo As ConnectionInfo)
        ' Copies only old rows whose VersionNumber is 'CR35', and each such row updates the same
        ' 'CR4.0' row in the new file. With two such rows, the values of the second remain. Unlike
        ' the table copies, it does not call KeepOpen.
        Dim oldDBDataHelper As DataHelper
        Dim newDBDataHelper As DataHelper

        oldDBDataHelper = New DataHelper(oldConnectionInfo.ConnectionString)

        'Query to get settings from CR3.5
        Dim sql As String = String.Format("SELECT * from Settings WHERE VersionNumber = 'CR35'")

        SetStatus(LanguageSupport.GetText("t000504"))
        ' An old file with no 'CR35' row leaves the new settings and field labels as they were
        ' created.
        Dim Settings As DataTable = oldDBDataHelper.ExecuteDatatable(sql)

        'Insert Settings to the Settings table in the new database
        newDBDataHelper = New DataHelper(newConnectionInfo.ConnectionString)

        Dim introwCtr As Integer = 0
        For Each dr As DataRow In Settings.Rows
            introwCtr = introwCtr + 1
            SetProgress(introwCtr, Settings.Rows.Count)
            SetStatus(String.Format(LanguageSupport.GetText("t000505"), introwCtr, Settings.Rows.Count))
            InsertSettingRecords(dr, newDBDataHelper)
        Next

    End Sub


    'Purpose : Updates Settings table for new database
    'Input   : oldDatabaseRow - Row containing data to insert
    'Output  : Return -1 if insert is successful, 0 otherwise
    Private Function InsertSettingRecords(ByVal oldSettingsRow As DataRow, ByVal newDBDataHelper As DataHelper) As Integer
        'Query to insert Settings records to new Settings table in the database
        Dim sql As String = "UPDATE tblSettings SET FormNumber00 = ?, FormNumber01 = ?, FormNumber02 = ?, FormNumber03 = ?, " & _
                            "FormNumber04 = ?, FormNumber05 = ?, FormNumber06 = ?, FormNumber07 = ?, FormNumber08 = ?, " & _
                            "FormNumber09 = ?, CalOverRpt = ?, CalForRpt = ?, CertificateRpt = ?, GageReclRpt = ?, " & _
                            "GageStatRpt = ?, GageHistRpt = ?, GenGageRpt = ?, RecNoticeRpt = ?, RINStatsRpt = ?, RINNoteRpt = ? " & _
                            "Where VersionNumber = 'CR4.0'"

        ' The SQL is an UPDATE of the existing 'CR4.0' row of tblSettings, run through
        ' ExecuteInsertQuery. Its twenty parameters follow the SET list in order because OleDb
        ' binds ? by position.
        Dim params As New List(Of OleDbParameter)

        ' The ten form numbers are read from the old row without any check, so those columns have
        ' to exist. Nulls become empty strings.
        params.Add(DataHelper.GetParameter("FormNumber00", oldSettingsRow("FormNumber00").ToString(), True))
        params.Add(DataHelper.GetParameter("FormNumber01", oldSettingsRow("FormNumber01").ToString(), True))
        params.Add(DataHelper.GetParameter("FormNumber02", oldSettingsRow("FormNumber02").ToString(), True))
        params.Add(DataHelper.GetParameter("FormNumber03", oldSettingsRow("FormNumber03").ToString(), True))
        params.Add(DataHelper.GetParameter("FormNumber04", oldSettingsRow("FormNumber04").ToString(), True))
        params.Add(DataHelper.GetParameter("FormNumber05", oldSettingsRow("FormNumber05").ToString(), True))
        params.Add(DataHelper.GetParameter("FormNumber06", oldSettingsRow("FormNumber06").ToString(), True))
        params.Add(DataHelper.GetParameter("FormNumber07", oldSettingsRow("FormNumber07").ToString(), True))
        params.Add(DataHelper.GetParameter("FormNumber08", oldSettingsRow("FormNumber08").ToString(), True))
        params.Add(DataHelper.GetParameter("FormNumber09", oldSettingsRow("FormNumber09").ToString(), True))
        ' The presence of CalOverRpt decides for all ten report columns. If it exists, all ten are
        ' read from the old row; otherwise all ten get the fixed titles below.
        If oldSettingsRow.Table.Columns.Contains("CalOverRpt") Then
            params.Add(DataHelper.GetParameter("CalOverRpt", oldSettingsRow("CalOverRpt").ToString(), True))
            params.Add(DataHelper.GetParameter("CalForRpt", oldSettingsRow("CalForRpt").ToString(), True))
            params.Add(DataHelper.GetParameter("CertificateRpt", oldSettingsRow("CeftificateRpt").ToString(), True))
            params.Add(DataHelper.GetParameter("GageReclRpt", oldSettingsRow("GageReclRpt").ToString(), True))
            params.Add(DataHelper.GetParameter("GageStatRpt", oldSettingsRow("GageStatRpt").ToString(), True))
            params.Add(DataHelper.GetParameter("GageHistRpt", oldSettingsRow("GageHistRpt").ToString(), True))
            params.Add(DataHelper.GetParameter("GenGageRpt", oldSettingsRow("GenGageRpt").ToString(), True))
            params.Add(DataHelper.GetParameter("RecNoticeRpt", oldSettingsRow("RecNoticeRpt").ToString(), True))
            params.Add(DataHelper.GetParameter("RINStatsRpt", oldSettingsRow("RinStatsRpt").ToString(), True))
            params.Add(DataHelper.GetParameter("RINNoteRpt", oldSettingsRow("RinNoteRpt").ToString(), True))
        Else
            params.Add(DataHelper.GetParameter("CalOverRpt", "Calibration Overdue Report", True))
            params.Add(DataHelper.GetParameter("CalForRpt", "Calibration Schedule/Forcast Report", True))
            params.Add(DataHelper.GetParameter("CertificateRpt", "Certificate of Calibration", True))
            params.Add(DataHelper.GetParameter("GageReclRpt", "Instrument Recall Notification", True))
            params.Add(DataHelper.GetParameter("GageStatRpt", "Instrument Status Report", True))
            params.Add(DataHelper.GetParameter("GageHistRpt", "Instrument History Report", True))
            params.Add(DataHelper.GetParameter("GenGageRpt", "General Instrument Information Report", True))
            params.Add(DataHelper.GetParameter("RecNoticeRpt", "Instrument Recall Notice", True))
            params.Add(DataHelper.GetParameter("RINStatsRpt", "Risk Instrument Information Status Report", True))
            params.Add(DataHelper.GetParameter("RINNoteRpt", "Risk Instrument Notification", True))

        End If


        Dim roweffected As Integer = 0
        ' Its result is returned to the caller only after the field label updates below have run.
        roweffected = newDBDataHelper.ExecuteInsertQuery(sql, params.ToArray())

        'Updating fields label in tblFields
        UpdateFieldLabel(oldSettingsRow, newDBDataHelper, 1, "TitleToolID")
        ' Each call pairs a FieldID in tblFields with the old Settings column whose value becomes
        ' that field's label. A column missing from the old row leaves the label unchanged.
        UpdateFieldLabel(oldSettingsRow, newDBDataHelper, 2, "TitlePartNumber")
        UpdateFieldLabel(oldSettingsRow, newDBDataHelper, 3, "TitleDescription")
        UpdateFieldLabel(oldSettingsRow, newDBDataHelper, 4, "TitleCustodian")
        UpdateFieldLabel(oldSettingsRow, newDBDataHelper, 15, "TitleCalibrationDue")
        UpdateFieldLabel(oldSettingsRow, newDBDataHelper, 32, "TitleAssignee")
        UpdateFieldLabel(oldSettingsRow, newDBDataHelper, 28, "TitleRINNumber")
        UpdateFieldLabel(oldSettingsRow, newDBDataHelper, 16, "TitleLocation")
        UpdateFieldLabel(oldSettingsRow, newDBDataHelper, 33, "TitleProblem")
        UpdateFieldLabel(oldSettingsRow, newDBDataHelper, 35, "TitleActions")
        UpdateFieldLabel(oldSettingsRow, newDBDataHelper, 17, "TitleNotes")

        Return roweffected

    End Function


    'Purpose : Updating field labels in tblFields for settings table columns
    'Input   : settingsrow datarow containing fieldname, datahelper, fieldid, fieldname, needs to be validated
    'Output  : None
    Private Sub UpdateFieldLabel(ByVal oldSettingsRow As DataRow, ByVal newDBDataHelper As DataHelper, ByVal FieldID As Integer, ByVal FieldName As String)
        ' Does nothing when the old Settings table has no such column. The label goes in as a
        ' parameter, while the integer FieldID is joined into the SQL text directly.
        If oldSettingsRow.Table.Columns.Contains(FieldName) Then
            Dim sql As String = "Update tblFields Set FieldLabel=? where FieldID=" & FieldID
            Dim params As New List(Of OleDbParameter)

            ' The value is passed as the stored object, without ToString, unlike most other text
            ' values in this form.
            params.Add(DataHelper.GetParameter("FieldLabel", oldSettingsRow(FieldName), False))
            newDBDataHelper.ExecuteNonQuery(sql, params.ToArray())
        End If
    End Sub


    'Purpose : Updates Gages table for old database
    'Input   : oldconnectionstring - Old database connection string, newconnectionstring - New database connection string
    'Output  : None
    Private Sub UpdateGages(ByVal oldConnectionInfo As ConnectionInfo, ByVal newConnectionInfo As ConnectionInfo)
        ' Gages need to be in tblGages before History is copied, because InsertHistory finds each
        ' history row's GageID there by ToolID.
        Dim oldDBDataHelper As DataHelper
        Dim newDBDataHelper As DataHelper

        oldDBDataHelper = New DataHelper(oldConnectionInfo.ConnectionString)

        'Query to get Gages
        Dim sql As String = String.Format("SELECT * from Gages")

        SetStatus(LanguageSupport.GetText("t000506"))
        Dim Gages As DataTable = oldDBDataHelper.ExecuteDatatable(sql)

        'Insert gages to the gages table in the new database
        newDBDataHelper = New DataHelper(newConnectionInfo.ConnectionString)
        newDBDataHelper.KeepOpen()
        Try
            Dim introwCtr As Integer = 0
            For Each dr As DataRow In Gages.Rows
                introwCtr = introwCtr + 1
                SetProgress(introwCtr, Gages.Rows.Count)
                SetStatus(String.Format(LanguageSupport.GetText("t000507"), introwCtr, Gages.Rows.Count))
                ' Every gage row goes to InsertGages, which rethrows, so one failing gage ends the
                ' whole upgrade.
                InsertGages(dr, newDBDataHelper)
            Next
        Catch ex As Exception
            Throw
        Finally
            newDBDataHelper.KeepClosed()
        End Try

    End Sub


    'Purpose : Updates gages table for new database
    'Input   : oldDatabaseRow - Row containing data to insert
    'Output  : Return -1 if insert is successful, 0 otherwise
    Private Function InsertGages(ByVal oldGageRow As DataRow, ByVal newDBDataHelper As DataHelper) As Integer

        ' Any exception for a row is passed on, so the upgrade ends with an error message. Left
        ' and General are bracketed in the column list so Jet reads them as column names.
        Try

            'Query to insert gage records to new gages table in the database
            Dim sql As String = String.Format("INSERT INTO tblGages (ToolID, PartNo, Description, Custodian, " & _
                                                                "CurrentStatus, WithCustodian, InToolControl, InCalibration, " & _
                                                                "OutOfService, CalibrationStatus, SpecificDate, ScheduleDays, " & _
                                                                "ScheduleDate, NoCalibrationReq, CalibrationDue, Location, " & _
                                                                "Notes, Lab, Path, CertificateNotes, CertificateProcedure, Received, [Left], [General], SubmittedTo, SubmittedBy, DateCal) " & _
                                                                "Values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)")

            ' Columns that the old table may lack are checked with Columns.Contains and are sent
            ' as 0 through the three-argument GetParameter when absent. The same 0 is sent for
            ' null flags and dates. Parameters follow the order of the column list because OleDb
            ' binds ? by position.
            Dim params As New List(Of OleDbParameter)

            ' Text columns go through ToString, so nulls arrive as empty strings.
            params.Add(DataHelper.GetParameter("ToolID", oldGageRow("ToolID").ToString(), True))
            params.Add(DataHelper.GetParameter("PartNo", oldGageRow("PartNo").ToString(), True))
            params.Add(DataHelper.GetParameter("Description", oldGageRow("Description").ToString(), True))
            params.Add(DataHelper.GetParameter("Custodian", oldGageRow("Custodian").ToString(), True))
            params.Add(DataHelper.GetParameter("CurrentStatus", oldGageRow("CurrentStatus").ToString(), True))

            If Convert.IsDBNull(oldGageRow("WithCustodian")) Then
                params.Add(DataHelper.GetParameter("WithCustodian", 0, True))
            Else
                params.Add(DataHelper.GetParameter("WithCustodian", oldGageRow("WithCustodian")))
            End If

            If Convert.IsDBNull(oldGageRow("InToolControl")) Then
                params.Add(DataHelper.GetParameter("InToolControl", 0, True))
            Else
                params.Add(DataHelper.GetParameter("InToolControl", oldGageRow("InToolControl")))
            End If

            If Convert.IsDBNull(oldGageRow("InCalibration")) Then
                params.Add(DataHelper.GetParameter("InCalibration", 0, True))
            Else
                params.Add(DataHelper.GetParameter("InCalibration", oldGageRow("InCalibration")))
            End If

            ' OutOfService is the only flag checked for presence. WithCustodian, InToolControl and
            ' InCalibration are read directly, so they have to exist in the old row.
            If (oldGageRow.Table.Columns.Contains("OutOfService")) Then
                If Convert.IsDBNull(oldGageRow("OutOfService")) Then
                    params.Add(DataHelper.GetParameter("OutOfService", 0, True))
                Else
                    params.Add(DataHelper.GetParameter("OutOfService", oldGageRow("OutOfService")))
                End If
            Else
                params.Add(DataHelper.GetParameter("OutOfService", 0, True))
            End If

            params.Add(DataHelper.GetParameter("CalibrationStatus", oldGageRow("CalibrationStatus").ToString(), True))

            ' Example: a gage with no SpecificDate gets 0 for that column, while a stored date is
            ' passed on as the stored object.
            If Convert.IsDBNull(oldGageRow("SpecificDate")) Then
                params.Add(DataHelper.GetParameter("SpecificDate", 0, True))
            Else
                params.Add(DataHelper.GetParameter("SpecificDate", oldGageRow("SpecificDate")))
            End If

            ' ScheduleDays is sent as its ToString text, so a null becomes an empty string.
            params.Add(DataHelper.GetParameter("ScheduleDays", oldGageRow("ScheduleDays").ToString(), True))

            If Convert.IsDBNull(oldGageRow("ScheduleDate")) Then
                params.Add(DataHelper.GetParameter("ScheduleDate", 0, True))
            Else
                params.Add(DataHelper.GetParameter("ScheduleDate", oldGageRow("ScheduleDate")))
            End If

            ' The flag is inverted between the two formats. An old value of -1 (True) is written
            ' as 0, and any other value, including 0 and null, is written as -1.
            If Not Convert.IsDBNull(oldGageRow("NoCalibrationReq")) AndAlso oldGageRow("NoCalibrationReq") = -1 Then
                params.Add(DataHelper.GetParameter("NoCalibrationReq", 0))
            Else
                params.Add(DataHelper.GetParameter("NoCalibrationReq", -1))
            End If

            If Convert.IsDBNull(oldGageRow("CalibrationDue")) Then
                params.Add(DataHelper.GetParameter("CalibrationDue", 0, True))
            Else
                params.Add(DataHelper.GetParameter("CalibrationDue", oldGageRow("CalibrationDue")))
            End If

            params.Add(DataHelper.GetParameter("Location", oldGageRow("Location").ToString(), True))
            params.Add(DataHelper.GetParameter("Notes", oldGageRow("Notes").ToString(), True))
            params.Add(DataHelper.GetParameter("Lab", oldGageRow("Lab").ToString(), True))
            params.Add(DataHelper.GetParameter("Path", oldGageRow("Path").ToString(), True))

            ' When absent, optional text columns such as CertificateNotes get 0 rather than an
            ' empty string. When present, they pass their text, with null as an empty string.
            If oldGageRow.Table.Columns.Contains("CertificateNotes") Then
                params.Add(DataHelper.GetParameter("CertificateNotes", oldGageRow("CertificateNotes").ToString(), True))
            Else
                params.Add(DataHelper.GetParameter("CertificateNotes", 0, True))
            End If

            If oldGageRow.Table.Columns.Contains("CertificateProcedure") Then
                params.Add(DataHelper.GetParameter("CertificateProcedure", oldGageRow("CertificateProcedure").ToString(), True))
            Else
                params.Add(DataHelper.GetParameter("CertificateProcedure", 0, True))
            End If

            If oldGageRow.Table.Columns.Contains("Received") Then
                params.Add(DataHelper.GetParameter("Received", oldGageRow("Received").ToString(), True))
            Else
                params.Add(DataHelper.GetParameter("Received", 0, True))
            End If

            If oldGageRow.Table.Columns.Contains("Left") Then
                params.Add(DataHelper.GetParameter("Left", oldGageRow("Left").ToString(), True))
            Else
                params.Add(DataHelper.GetParameter("Left", 0, True))
            End If

            If oldGageRow.Table.Columns.Contains("General") Then
                params.Add(DataHelper.GetParameter("General", oldGageRow("General").ToString(), True))
            Else
                params.Add(DataHelper.GetParameter("General", 0, True))
            End If

            If oldGageRow.Table.Columns.Contains("SubmittedTo") Then
                params.Add(DataHelper.GetParameter("SubmittedTo", oldGageRow("SubmittedTo").ToString(), True))
            Else
                params.Add(DataHelper.GetParameter("SubmittedTo", 0, True))
            End If

            If oldGageRow.Table.Columns.Contains("SubmittedBy") Then
                params.Add(DataHelper.GetParameter("SubmittedBy", oldGageRow("SubmittedBy").ToString(), True))
            Else
                params.Add(DataHelper.GetParameter("SubmittedBy", 0, True))
            End If

            If oldGageRow.Table.Columns.Contains("DateCal") Then
                params.Add(DataHelper.GetParameter("DateCal", oldGageRow("DateCal").ToString(), True))
            Else
                params.Add(DataHelper.GetParameter("DateCal", 0, True))
            End If

            ' Returns the insert's result. UpdateGages ignores it, so only an exception stops the
            ' copy.
            Return newDBDataHelper.ExecuteInsertQuery(sql, params.ToArray())
        Catch ex As Exception
            Throw
        End Try
    End Function


    'Purpose : Updates History table for old database
    'Input   : oldconnectionstring - Old database connection string, newconnectionstring - New database connection string
    'Output  : None
    Private Sub UpdateHistory(ByVal oldConnectionInfo As ConnectionInfo, ByVal newConnectionInfo As ConnectionInfo)
        ' Each history row is tied to a gage of the new file inside InsertHistory, which queries
        ' tblGages once per row.
        Dim oldDBDataHelper As DataHelper
        Dim newDBDataHelper As DataHelper

        oldDBDataHelper = New DataHelper(oldConnectionInfo.ConnectionString)

        'Query to get History
        Dim sql As String = String.Format("SELECT * from History")

        SetStatus(LanguageSupport.GetText("t000508"))
        Dim History As DataTable = oldDBDataHelper.ExecuteDatatable(sql)

        'Insert history records to the history table in the new database
        newDBDataHelper = New DataHelper(newConnectionInfo.ConnectionString)
        newDBDataHelper.KeepOpen()
        Try
            Dim introwCtr As Integer = 0
            For Each dr As DataRow In History.Rows
                introwCtr = introwCtr + 1
                SetProgress(introwCtr, History.Rows.Count)
                SetStatus(String.Format(LanguageSupport.GetText("t000509"), introwCtr, History.Rows.Count))
                ' The helper kept open here does the inserts, while InsertHistory does its gage
                ' lookup through a separate DataHelper.
                InsertHistory(dr, newDBDataHelper, oldConnectionInfo)
            Next
        Catch ex As Exception
            Throw
        Finally
            newDBDataHelper.KeepClosed()
        End Try

    End Sub


    'Purpose : Updates History table for new database
    'Input   : oldHistoryRow - Row containing data to insert and oldconnectioninfo to get the gageID 
    'Output  : Return -1 if insert is successful, 0 otherwise
    Private Function InsertHistory(ByVal oldHistoryRow As DataRow, ByVal newDBDataHelper As DataHelper, ByVal oldConn As ConnectionInfo) As Integer
        ' Finds the new GageID by ToolID in the new file, since old history rows carry only a
        ' ToolID. The lookup uses a new DataHelper built on the same connection string as the one
        ' kept open for the inserts.
        Dim NewDataHelper As DataHelper
        Dim OldGageID As Integer = 0

        NewDataHelper = New DataHelper(newDBDataHelper.ConnectionString)

        'Query to get Gage ID from recently upgraded database
        Dim sqlOld As String = String.Format("SELECT * from tblGages WHERE ToolID = '{0}'", oldHistoryRow("ToolID").ToString().Replace("'", "''"))

        ' ToolID has its apostrophes doubled for the SQL literal before the lookup.
        Dim OldGages As DataTable = NewDataHelper.ExecuteDatatable(sqlOld)

        ' With no matching gage, or an empty GageID, 0 is inserted. For example, a history row
        ' whose ToolID has no gage in tblGages gets GageID 0. When several gages share a ToolID,
        ' the first returned row supplies the ID.
        If OldGages.Rows.Count > 0 Then
            If Not OldGages.Rows(0)("GageID").ToString() = "" Then
                OldGageID = CInt(OldGages.Rows(0)("GageID"))
            End If
        End If


        'Query to insert History records to new History table in the database
        Dim sql As String = "INSERT INTO tblHistory (GageID, EventDate, Event) Values (?,?,?)"

        Dim params As New List(Of OleDbParameter)

        params.Add(DataHelper.GetParameter("GageID", OldGageID, True))
        ' The old Date column feeds EventDate as its ToString text.
        params.Add(DataHelper.GetParameter("EventDate", oldHistoryRow("Date").ToString(), True))
        params.Add(DataHelper.GetParameter("Event", oldHistoryRow("Event").ToString(), True))

        Return newDBDataHelper.ExecuteInsertQuery(sql, params.ToArray())
    End Function


    'Purpose : Updates GageFilters table for old database
    'Input   : oldconnectionstring - Old database connection string, newconnectionstring - New database connection string
    'Output  : None
    Private Sub UpdateGageUserQueries(ByVal oldConnectionInfo As ConnectionInfo, ByVal newConnectionInfo As ConnectionInfo)
        ' Copies gage filters into tblQuery and tblQueryItems without KeepOpen. Errors in a single
        ' filter never reach this loop, because InsertGageUserQueries catches them itself.
        Dim oldDBDataHelper As DataHelper
        Dim newDBDataHelper As DataHelper
        Dim introwCtr As Integer

        oldDBDataHelper = New DataHelper(oldConnectionInfo.ConnectionString)

        'Query to get gage filters
        Dim sql As String = String.Format("SELECT * from GageFilters")

        SetStatus(LanguageSupport.GetText("t000510"))
        Dim gageQueries As DataTable = oldDBDataHelper.ExecuteDatatable(sql)

        'Insert UserQueries to the UserQuery table in the new database
        newDBDataHelper = New DataHelper(newConnectionInfo.ConnectionString)

        introwCtr = 0
        For Each dr As DataRow In gageQueries.Rows
            introwCtr = introwCtr + 1
            SetProgress(introwCtr, gageQueries.Rows.Count)
            SetStatus(String.Format(LanguageSupport.GetText("t000511"), introwCtr, gageQueries.Rows.Count))
            InsertGageUserQueries(dr, newDBDataHelper, oldConnectionInfo)
        Next

    End Sub
    'Purpose : Updates UserQueries table for new database
    'Input   : oldGageFilterRow - Row containing data to insert
    'Output  : None
    Private Sub InsertGageUserQueries(ByVal oldGageFilterRow As DataRow, ByVal newDBDataHelper As DataHelper, ByVal oldConn As ConnectionInfo)

        ' Turns one old gage filter into one tblQuery header row plus one tblQueryItems row per
        ' non-empty criterion. Filters named All Records or All Overdue Instruments are not
        ' converted, and neither are filters with any counted flag set to -1.
        Dim toolID As String = String.Empty
        Dim partNo As String = String.Empty
        Dim filterName As String = String.Empty
        Dim desc As String = String.Empty
        Dim custodian As String = String.Empty
        Dim location As String = String.Empty
        Dim calibrationDueFrom As Date
        Dim calibrationDueTo As Date

        ' The empty Catch discards any exception for this filter, so the next filter is still
        ' processed and the upgrade does not stop.
        Try
            'Assigning the filter name
            If (Not (oldGageFilterRow Is Nothing) AndAlso Not oldGageFilterRow.IsNull("FilterName")) Then
                filterName = oldGageFilterRow("FilterName")
            End If

            'Set default values for certain fields for old version
            Dim newlyFieldAvailableInGageFilterInCR3 As Integer = 0

            ' Counts the flags stored as -1 (True). For example, OverdueOnly = -1 with the other
            ' flags 0 or null gives a count of 1, and the filter is left out.
            If (Not oldGageFilterRow.IsNull("OverdueOnly")) Then
                If oldGageFilterRow("OverdueOnly") = -1 Then
                    newlyFieldAvailableInGageFilterInCR3 += 1
                End If
            End If
            If (Not oldGageFilterRow.IsNull("WithCustodian")) Then
                If oldGageFilterRow("WithCustodian") = -1 Then
                    newlyFieldAvailableInGageFilterInCR3 += 1
                End If
            End If
            If (Not oldGageFilterRow.IsNull("InToolControl")) Then
                If oldGageFilterRow("InToolControl") = -1 Then
                    newlyFieldAvailableInGageFilterInCR3 += 1
                End If
            End If
            If (Not oldGageFilterRow.IsNull("InCalibrationLab")) Then
                If oldGageFilterRow("InCalibrationLab") = -1 Then
                    newlyFieldAvailableInGageFilterInCR3 += 1
                End If
            End If
            ' OutOfService is counted only when that column exists in the old table.
            If (oldGageFilterRow.Table.Columns.Contains("OutOfService")) Then
                If (Not oldGageFilterRow.IsNull("OutOfService")) Then
                    If oldGageFilterRow("OutOfService") = -1 Then
                        newlyFieldAvailableInGageFilterInCR3 += 1
                    End If
                End If
            End If

            'insert only custom filter
            If filterName <> "All Records" AndAlso filterName <> "All Overdue Instruments" AndAlso newlyFieldAvailableInGageFilterInCR3 = 0 Then
                ' The header row is inserted first. It is then read back by name and ViewID 0 to
                ' get the QueryID that links each item row.
                Dim sql As String = "INSERT INTO tblQuery (QueryName, ViewID) Values (?,?)"

                Dim params As New List(Of OleDbParameter)

                params.Add(DataHelper.GetParameter("QueryName", filterName, True))
                params.Add(DataHelper.GetParameter("ViewID", 0)) '0 for instrument filters.

                newDBDataHelper.ExecuteInsertQuery(sql, params.ToArray())

                ' The name is escaped here for the SQL literal, while the parameterised insert
                ' above received it unescaped.
                sql = String.Format("Select QueryID from tblQuery where QueryName = '{0}' and ViewID = 0", filterName.Replace("'", "''"))

                Dim dr As DataRow = newDBDataHelper.ExecuteDataRow(sql)
                Dim queryID As Integer = CInt(dr("QueryID"))

                ' Always true at this point, because oldGageFilterRow was already dereferenced by
                ' the flag checks above.
                If (oldGageFilterRow IsNot Nothing) Then
                    ' Insert data to query Item table according to the current filter.
                    If (Not oldGageFilterRow.IsNull("ToolID") AndAlso oldGageFilterRow("ToolID").ToString() <> String.Empty) Then
                        toolID = oldGageFilterRow("ToolID")
                        ' Each criterion becomes one tblQueryItems row with a fixed field name and
                        ' operator code. ToolID, Custodian and Location are written with 1; PartNo
                        ' and Description are written with 0.
                        sql = String.Format("INSERT into tblQueryItems(QueryID, FieldName, OperatorType, QueryItemValue) Values({0}, '{1}', {2}, '{3}')", queryID, "ToolID", 1, toolID.Replace("'", "''"))

                        newDBDataHelper.ExecuteNonQuery(sql)
                    End If
                    If (Not oldGageFilterRow.IsNull("PartNo") AndAlso oldGageFilterRow("PartNo").ToString() <> String.Empty) Then
                        partNo = oldGageFilterRow("PartNo")
                        sql = String.Format("INSERT into tblQueryItems(QueryID, FieldName, OperatorType, QueryItemValue) Values({0}, '{1}', {2}, '{3}')", queryID, "PartNo", 0, partNo.Replace("'", "''"))

                        newDBDataHelper.ExecuteNonQuery(sql)
                    End If

                    If (Not oldGageFilterRow.IsNull("Description") AndAlso oldGageFilterRow("Description").ToString() <> String.Empty) Then
                        desc = oldGageFilterRow("Description")
                        sql = String.Format("INSERT into tblQueryItems(QueryID, FieldName, OperatorType, QueryItemValue) Values({0}, '{1}', {2}, '{3}')", queryID, "Description", 0, desc.Replace("'", "''"))

                        newDBDataHelper.ExecuteNonQuery(sql)
                    End If

                    If (Not oldGageFilterRow.IsNull("Custodian") AndAlso oldGageFilterRow("Custodian").ToString() <> String.Empty) Then
                        custodian = oldGageFilterRow("Custodian")
                        sql = String.Format("INSERT into tblQueryItems(QueryID, FieldName, OperatorType, QueryItemValue) Values({0}, '{1}', {2}, '{3}')", queryID, "Custodian", 1, custodian.Replace("'", "''"))

                        newDBDataHelper.ExecuteNonQuery(sql)
                    End If

                    If (Not oldGageFilterRow.IsNull("Location") AndAlso oldGageFilterRow("Location").ToString() <> String.Empty) Then
                        location = oldGageFilterRow("Location")
                        sql = String.Format("INSERT into tblQueryItems(QueryID, FieldName, OperatorType, QueryItemValue) Values({0}, '{1}', {2}, '{3}')", queryID, "Location", 1, location.Replace("'", "''"))

                        newDBDataHelper.ExecuteNonQuery(sql)
                    End If

                    If (Not oldGageFilterRow.IsNull("CalibrationDueLower") AndAlso oldGageFilterRow("CalibrationDueLower").ToString() <> String.Empty) Then
                        calibrationDueFrom = oldGageFilterRow("CalibrationDueLower")
                        ' String.Format formats the date with the current culture, so the stored
                        ' QueryItemValue text follows the machine's date format. The lower bound
                        ' is written with code 202 and the upper bound with 203, both on
                        ' CalibrationDue.
                        sql = String.Format("INSERT into tblQueryItems(QueryID, FieldName, OperatorType, QueryItemValue) Values({0}, '{1}', {2}, '{3}')", queryID, "CalibrationDue", 202, calibrationDueFrom)

                        newDBDataHelper.ExecuteNonQuery(sql)
                    End If

                    If (Not oldGageFilterRow.IsNull("CalibrationDueUpper") AndAlso oldGageFilterRow("CalibrationDueUpper").ToString() <> String.Empty) Then
                        calibrationDueTo = oldGageFilterRow("CalibrationDueUpper")
                        sql = String.Format("INSERT into tblQueryItems(QueryID, FieldName, OperatorType, QueryItemValue) Values({0}, '{1}', {2}, '{3}')", queryID, "CalibrationDue", 203, calibrationDueTo)

                        newDBDataHelper.ExecuteNonQuery(sql)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub


    'Purpose : Updates RINFilters table for old database
    'Input   : oldconnectionstring - Old database connection string, newconnectionstring - New database connection string
    'Output  : None
    Private Sub UpdateRINUserQueries(ByVal oldConnectionInfo As ConnectionInfo, ByVal newConnectionInfo As ConnectionInfo)
        ' Same loop as the gage filters. InsertRINUserQueries has no Try, however, so an exception
        ' for one RIN filter ends the whole upgrade through the Catch in UpgradeDatabase.
        Dim oldDBDataHelper As DataHelper
        Dim newDBDataHelper As DataHelper
        Dim introwCtr As Integer

        oldDBDataHelper = New DataHelper(oldConnectionInfo.ConnectionString)

        'Query to get RIN filters
        Dim sql As String = String.Format("SELECT * from RinFilters")

        SetStatus(LanguageSupport.GetText("t000512"))
        Dim RinQueries As DataTable = oldDBDataHelper.ExecuteDatatable(sql)

        'Insert UserQueries to the UserQuery table in the new database
        newDBDataHelper = New DataHelper(newConnectionInfo.ConnectionString)

        introwCtr = 0
        For Each dr As DataRow In RinQueries.Rows
            introwCtr = introwCtr + 1
            SetProgress(introwCtr, RinQueries.Rows.Count)
            SetStatus(String.Format(LanguageSupport.GetText("t000513"), introwCtr, RinQueries.Rows.Count))
            ' oldConnectionInfo is passed along, but the conversion reads only the row and the new
            ' helper.
            InsertRINUserQueries(dr, newDBDataHelper, oldConnectionInfo)

        Next

    End Sub
    'Purpose : Updates RINUserQueries table for new database
    'Input   : oldRINFilterRow - Row containing data to insert
    'Output  : None
    Private Sub InsertRINUserQueries(ByVal oldRINFilterRow As DataRow, ByVal newDBDataHelper As DataHelper, ByVal oldConn As ConnectionInfo)
        ' Converts one old RIN filter into a tblQuery row with ViewID 1 plus its items. Filters
        ' named All Records or All Open Notifications are not converted, and neither are filters
        ' with OpenNotificationsOnly or ClosedNotificationsOnly set to -1.
        Dim rinId As String = String.Empty
        Dim partNo As String = String.Empty
        Dim filterName As String = String.Empty
        Dim description As String = String.Empty
        Dim toolID As String = String.Empty
        Dim assignee As String = String.Empty
        Dim openedFrom As Date
        Dim openedTo As Date

        'Assigning the filter name
        If (Not oldRINFilterRow Is Nothing AndAlso Not oldRINFilterRow.IsNull("FilterName")) Then
            ' Apostrophes are removed from the name rather than doubled, so Lab's Open becomes
            ' Labs Open. This is why the read-back query below can quote the name without escaping
            ' it.
            filterName = oldRINFilterRow("FilterName").ToString().Replace("'", "")
        End If

        'Set default values for certain fields for old version
        Dim newlyFieldAvailableInGageFilterInCR3 As Integer = 0

        ' Example: ClosedNotificationsOnly = -1 gives a count of 1, and the filter is skipped.
        If (Not oldRINFilterRow.IsNull("OpenNotificationsOnly")) Then
            If oldRINFilterRow("OpenNotificationsOnly") = -1 Then
                newlyFieldAvailableInGageFilterInCR3 += 1
            End If
        End If
        If (Not oldRINFilterRow.IsNull("ClosedNotificationsOnly")) Then
            If oldRINFilterRow("ClosedNotificationsOnly") = -1 Then
                newlyFieldAvailableInGageFilterInCR3 += 1
            End If
        End If

        If filterName <> "All Records" AndAlso filterName <> "All Open Notifications" AndAlso newlyFieldAvailableInGageFilterInCR3 = 0 Then
            'Insert rin user queries
            Dim sql As String = "INSERT INTO tblQuery (QueryName, ViewID) Values (?,?)"

            Dim params As New List(Of OleDbParameter)

            params.Add(DataHelper.GetParameter("QueryName", filterName, True))
            params.Add(DataHelper.GetParameter("ViewID", 1)) '1 for rin filters.

            newDBDataHelper.ExecuteInsertQuery(sql, params.ToArray())

            ' QueryID is read back by name and ViewID 1, so the item rows below attach to this
            ' header and not to a gage filter with the same name.
            sql = String.Format("Select QueryID from tblQuery where QueryName = '{0}' and ViewID = 1", filterName)

            Dim dr As DataRow = newDBDataHelper.ExecuteDataRow(sql)
            Dim queryID As Integer = CInt(dr("QueryID"))

            If (oldRINFilterRow IsNot Nothing) Then
                ' Insert data to query Item table according to the current filter.
                If (Not oldRINFilterRow.IsNull("RIN") AndAlso oldRINFilterRow("RIN").ToString() <> String.Empty) Then
                    ' RIN, ToolID and Assignee are written with code 1. PartNo and Description are
                    ' written with 0 and renamed to the RIN-prefixed field names of the new file.
                    rinId = oldRINFilterRow("RIN")
                    sql = String.Format("INSERT into tblQueryItems(QueryID, FieldName, OperatorType, QueryItemValue) Values({0}, '{1}', {2}, '{3}')", queryID, "RIN", 1, rinId.Replace("'", "''"))

                    newDBDataHelper.ExecuteNonQuery(sql)
                End If

                If (Not oldRINFilterRow.IsNull("PartNo") AndAlso oldRINFilterRow("PartNo").ToString() <> String.Empty) Then
                    partNo = oldRINFilterRow("PartNo")
                    sql = String.Format("INSERT into tblQueryItems(QueryID, FieldName, OperatorType, QueryItemValue) Values({0}, '{1}', {2}, '{3}')", queryID, "RINPartNo", 0, partNo.Replace("'", "''"))

                    newDBDataHelper.ExecuteNonQuery(sql)
                End If

                If (Not oldRINFilterRow.IsNull("Description") AndAlso oldRINFilterRow("Description").ToString() <> String.Empty) Then
                    description = oldRINFilterRow("Description")
                    sql = String.Format("INSERT into tblQueryItems(QueryID, FieldName, OperatorType, QueryItemValue) Values({0}, '{1}', {2}, '{3}')", queryID, "RINDescription", 0, description.Replace("'", "''"))

                    newDBDataHelper.ExecuteNonQuery(sql)
                End If

                If (Not oldRINFilterRow.IsNull("ToolID") AndAlso oldRINFilterRow("ToolID").ToString() <> String.Empty) Then
                    toolID = oldRINFilterRow("ToolID")
                    sql = String.Format("INSERT into tblQueryItems(QueryID, FieldName, OperatorType, QueryItemValue) Values({0}, '{1}', {2}, '{3}')", queryID, "RINToolID", 1, toolID.Replace("'", "''"))

                    newDBDataHelper.ExecuteNonQuery(sql)
                End If

                If (Not oldRINFilterRow.IsNull("Assignee") AndAlso oldRINFilterRow("Assignee").ToString() <> String.Empty) Then
                    assignee = oldRINFilterRow("Assignee")
                    sql = String.Format("INSERT into tblQueryItems(QueryID, FieldName, OperatorType, QueryItemValue) Values({0}, '{1}', {2}, '{3}')", queryID, "Assignee", 1, assignee.Replace("'", "''"))

                    newDBDataHelper.ExecuteNonQuery(sql)
                End If

                If (Not oldRINFilterRow.IsNull("OpenNotificationLower") AndAlso oldRINFilterRow("OpenNotificationLower").ToString <> String.Empty) Then
                    openedFrom = oldRINFilterRow("OpenNotificationLower")
                    ' The Opened bounds use 202 and 203, as the gage dates do. The date goes into
                    ' the SQL text through the current-culture formatting of String.Format.
                    sql = String.Format("INSERT into tblQueryItems(QueryID, FieldName, OperatorType, QueryItemValue) Values({0}, '{1}', {2}, '{3}')", queryID, "Opened", 202, openedFrom)

                    newDBDataHelper.ExecuteNonQuery(sql)
                End If

                If (Not oldRINFilterRow.IsNull("OpenNotificationUpper") AndAlso oldRINFilterRow("OpenNotificationUpper").ToString <> String.Empty) Then
                    openedTo = oldRINFilterRow("OpenNotificationUpper")
                    sql = String.Format("INSERT into tblQueryItems(QueryID, FieldName, OperatorType, QueryItemValue) Values({0}, '{1}', {2}, '{3}')", queryID, "Opened", 203, openedTo)

                    newDBDataHelper.ExecuteNonQuery(sql)
                End If
            End If
        End If
    End Sub

End Class
