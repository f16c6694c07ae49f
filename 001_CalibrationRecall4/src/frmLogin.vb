' Login dialog for an OleDb user database. The caller must call LoadDialog before showing the
' form, because it stores the connection that every later query uses and checks whether tblUsers
' is empty. On an empty table the Login button creates the first user in group 1 with full access.
' Otherwise it looks up the user name, compares the hashed password, reads the group's module
' access string and writes the result into My.Settings. Load resets My.Settings.LoggedIn to False,
' so the caller reads that flag to tell whether a login succeeded.
Imports System.Data.OleDb

Public Class frmLogin
    ''' <summary>
    ''' Set by LoadDialog when tblUsers has no rows; it switches btnLogin_Click from checking a
    ''' login to inserting the first user.
    ''' </summary>
    Private _newDB As Boolean = False
    Private _ci As ConnectionInfo
    Public _LoggedUID As Integer


    ''' <summary>
    ''' ShowLanguage gets the saved "lang" setting before InitializeComponent creates the controls.
    ''' </summary>
    Public Sub New()
        MyGlobals.ShowLanguage(SharedSettings.Value("lang"))
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Stores ci in _ci for btnLogin_Click and GetUserRow, so it must run before the user can press
    ''' Login.
    ''' </summary>
    Public Sub LoadDialog(ByVal ci As ConnectionInfo)
        Dim msg As String = ""
        Dim title As String = ""
        Dim sql As String
        Dim count As Integer
        Dim drUsers As DataRow
        Dim tableUsers As DataSet

        _ci = ci
        Dim dbHelper As New DataHelper(ci.ConnectionString)

        'Check for new db with no users.  This is a human-unfriendly way to add the first user, but it will have to do for now.
        sql = "Select Count(0) as UserCount from tblUsers"
        tableUsers = dbHelper.ExecuteDataset(sql)
        drUsers = tableUsers.Tables(0).Rows(0)
        count = drUsers("UserCount")
        If count = 0 Then
            ' count is always 0 here, so the formatted message only ever receives zero.
            Me.lblLoginMessage.Text = String.Format(LanguageSupport.GetText("t000272"), count)
            _newDB = True
            Return
        End If

        ' EndsWith is case-sensitive, so the demo hint appears only for a path ending in exactly
        ' that file name.
        If ci.DatabasePath.EndsWith("SkyHigh.mdb") Then
            Me.lblLoginMessage.TextAlign = ContentAlignment.MiddleLeft
            Me.lblLoginMessage.Text = "Logging into the SkyHigh demo database.  " & vbCrLf & _
                "Login as ""Al Wrights"" with no password."
        End If
    End Sub

   
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    Private Sub btnLogin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        Dim dbHelper As New DataHelper(_ci.ConnectionString)
        Dim sql As String = String.Empty
        Dim drUser As DataRow
        Dim uid As Integer
        Dim uname As String
        Dim pword As String


        uname = Me.txtUsername.Text
        pword = Me.txtPassword.Text

        If _newDB = False Then
            'Check for correct login
            If Not String.IsNullOrEmpty(uname) Then

                'Get UID for user
                sql = "SELECT UserID FROM tblUsers WHERE UserName = ?"
                ' GetUserRow returns Nothing when no row matches, and that path leaves uid at 0.
                drUser = GetUserRow(sql, uname)

                If Not drUser Is Nothing Then
                    uid = drUser("UserID")
                    ' The global user ID is set as soon as the name is found, before the password
                    ' has been checked.
                    MyGlobals._LoggeduserID = drUser("UserID")
                Else
                    uid = 0
                End If

                Try
                    'logged OK
                    If uid <> 0 Then
                        'Get Password
                        sql = "SELECT [Password] FROM tblUsers Where UserName = ?"
                        ' The row is read again by name to fetch only the password column.
                        drUser = GetUserRow(sql, uname)

                        If drUser Is Nothing Then
                            Exit Try
                        End If

                        Dim fromDB As String = String.Empty
                        ' A NULL password is treated as an empty string, so it passes the
                        ' empty-password case below.
                        If Not drUser.IsNull("Password") Then
                            fromDB = drUser("Password")
                        End If

                        'Password matching?  If Empty Strings match, the user doesn't have a password, and is good to login.
                        Dim PwdMatch As Boolean = (String.Compare(MyGlobals.HashPassword(uid, MyGlobals.EncryptString(pword)), fromDB) = 0) Or _
                               (String.Compare(String.Empty, fromDB) = 0) And String.IsNullOrEmpty(pword)

                        ' In VB, And binds tighter than Or, so PwdMatch is the hash match Or
                        ' (empty stored password And empty typed password). For example, a stored
                        ' "" with a typed "x" gives False unless the hash of "x" is also "".
                        If PwdMatch Then
                            'password ok
                            'new module access code
                            sql = String.Format("SELECT tblGroups.GroupID, tblGroups.Access FROM tblUsers INNER JOIN tblGroups ON tblUsers.GroupID = tblGroups.GroupID WHERE [tblUsers].[UserID] = {0}", uid)
                            drUser = dbHelper.ExecuteDataRow(sql)
                            'we will get the first table returned
                            Dim UserAccess As String = String.Empty
                            ' With no group row, the access string falls back to eight zeros,
                            ' which leaves every module off.
                            If Not drUser Is Nothing Then
                                If Not drUser.IsNull("Access") Then
                                    UserAccess = drUser("Access")
                                    'we have 8 modules
                                    UserAccess = UserAccess.Substring(0, 8)
                                End If
                            Else
                                UserAccess = "00000000"
                            End If

                            ' LoggedIn is set to True only here and in the first-user branch;
                            ' these are the only success paths.
                            My.Settings.CurrentUser = uname
                            My.Settings.LoggedIn = True
                            My.Settings.CurrentUserAccess = UserAccess
                            My.Settings.CurrentUserID = uid
                        Else
                            ' Each message box sets the localized OK caption and calls Register
                            ' before Show, then Unregister after it. This pair shows the
                            ' wrong-password message.
                            MessageBoxManager.OK = LanguageSupport.GetText("t000108")
                            MessageBoxManager.Register()
                            MessageBox.Show(LanguageSupport.GetText("t000273"), LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            MessageBoxManager.Unregister()
                        End If
                    Else
                        ' Reached when the user name was not found (uid = 0).
                        MessageBoxManager.OK = LanguageSupport.GetText("t000108")
                        MessageBoxManager.Register()
                        MessageBox.Show(LanguageSupport.GetText("t000274"), LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        MessageBoxManager.Unregister()
                    End If
                Catch ex As Exception
                    ' After an exception the code still reaches DialogResult OK, with LoggedIn
                    ' left False.
                    MsgBox(ex.Message)
                End Try
            Else
                ' Reached when the user name box is empty.
                MessageBoxManager.OK = LanguageSupport.GetText("t000108")
                MessageBoxManager.Register()
                MessageBox.Show(LanguageSupport.GetText("t000275"), LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                MessageBoxManager.Unregister()
            End If
        Else
            'I know it's inefficient to open the database yet again, but the sql is so much clearer...
            If Not String.IsNullOrEmpty(uname) Then
                Dim datahelper2 As New DataHelper(_ci.ConnectionString)
                Dim insertSQL As String = "INSERT INTO tblUsers ([UserName], [GroupID], [Password]) Values(?,?,?)"

                Dim insertparams As New List(Of OleDbParameter)

                ' OleDb binds parameters by position, so they are added in the same order as the ?
                ' placeholders in insertSQL.
                insertparams.Add(DataHelper.GetParameter("UserName", uname, True))
                insertparams.Add(DataHelper.GetParameter("GroupID", 1, True))
                ' The hash is salted with ID 1 first, while the login hashes with the stored UserID.
                ' If the inserted row gets another UserID, the password is hashed again with that ID below.
                insertparams.Add(DataHelper.GetParameter("Password", MyGlobals.HashPassword(1, MyGlobals.EncryptString(pword).ToString), True))

                Try
                    ' The return value of ExecuteInsertQuery is used as the new UserID.
                    uid = datahelper2.ExecuteInsertQuery(insertSQL, insertparams.ToArray)
                    If uid <> 1 Then
                        insertparams = New List(Of OleDbParameter)
                        insertparams.Add(DataHelper.GetParameter("Password", MyGlobals.HashPassword(uid, MyGlobals.EncryptString(pword).ToString), True))
                        insertparams.Add(DataHelper.GetParameter("UserID", uid, True))
                        datahelper2.ExecuteNonQuery("UPDATE tblUsers SET [Password] = ? WHERE UserID = ?", insertparams.ToArray)
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Return
                End Try

                ' Runs only after the insert succeeded, with the same uid that is stored in
                ' My.Settings below.
                MyGlobals.GenerateUserXMLSettings(uid, _ci.ConnectionString, True)

                My.Settings.CurrentUser = uname
                My.Settings.LoggedIn = True
                ' The first user gets all eight module flags set.
                My.Settings.CurrentUserAccess = "11111111"
                My.Settings.CurrentUserID = uid
            Else
                ' In this branch an empty user name creates no user.
                MessageBoxManager.OK = LanguageSupport.GetText("t000108")
                MessageBoxManager.Register()
                MessageBox.Show(LanguageSupport.GetText("t000275"), LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                MessageBoxManager.Unregister()
            End If
        End If
        ' Every branch but a failed first-user insert ends here, including a wrong password or an
        ' empty user name, so the dialog closes as OK. Only My.Settings.LoggedIn being True tells
        ' the caller that the login succeeded.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Opens its own connection and binds uname to a single parameter, so sql must contain exactly
    ''' one ? placeholder, for the user name. Returns the first matching row, or Nothing when no row
    ''' matches.
    ''' </summary>
    Private Function GetUserRow(ByVal sql As String, ByVal uname As String) As DataRow
        Using conn As New OleDbConnection(_ci.ConnectionString)
            Using cmd As New OleDbCommand(sql, conn)
                cmd.Parameters.Add(DataHelper.GetParameter("UserName", uname, True))
                Dim table As New DataTable()
                Using adapter As New OleDbDataAdapter(cmd)
                    adapter.Fill(table)
                End Using
                If table.Rows.Count > 0 Then
                    Return table.Rows(0)
                End If
                Return Nothing
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Clearing LoggedIn here means that a cancelled or failed login leaves the flag False for the
    ''' caller.
    ''' </summary>
    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LanguageSupport.LoadLanguageElements(Me)

        My.Settings.LoggedIn = False

        ' When a user name was saved, it is filled in and focus goes to the password box.
        If Not String.IsNullOrEmpty(My.Settings.CurrentUser) Then
            Me.txtUsername.Text = My.Settings.CurrentUser
            Me.txtPassword.Focus()
        Else
            Me.txtUsername.Focus()
        End If

    End Sub
End Class
