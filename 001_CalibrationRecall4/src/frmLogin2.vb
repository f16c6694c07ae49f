''' <summary>
''' Runs a login dialog against the users table of an OleDb database and records the result in
''' My.Settings. LoadDialog must be called before the login button is used, because it stores the
''' ConnectionInfo that every later query reads. It also counts users and flags an empty table, so
''' the button creates the typed name as the first user with full access instead of checking it. For
''' existing users the button looks up the name, compares the hashed password and reads the group's
''' access string. It sets DialogResult to OK only when My.Settings.LoggedIn became True, which the
''' Load handler resets to False.
''' </summary>
Public Class frmLogin2
  ''' <summary>
  ''' Set by LoadDialog when tblUsers is empty; it switches btnLogin_Click from checking an existing
  ''' user to inserting the first one.
  ''' </summary>
  Private _newDB As Boolean = False
  Private _ci As ConnectionInfo
  ''' <summary>
  ''' Set only by the existing-user branch of btnLogin_Click; the first-user branch stores the ID in
  ''' My.Settings.CurrentUserID alone.
  ''' </summary>
  Public _LoggedUID As Integer

  Public Sub New()
    ShowLanguage(SharedSettings.Value("lang"))
    ' This call is required by the designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.

  End Sub

  Public Sub LoadDialog(ByVal ci As ConnectionInfo)
    _ci = ci
    Dim LoginMessage As String = ""
    Dim CheckAutoLogin As String = ""
    Dim s As String
    Dim userCount As Integer
    Dim ds As DataSet
    Dim dr As DataRow
    ' Count(0) returns one row even for an empty table, so Rows(0) below exists.
    s = "Select Count(0) as UserCount from tblUsers"
    Dim dh As New DataHelper(ci.ConnectionString)
    ds = dh.ExecuteDataset(s)
    dr = ds.Tables(0).Rows(0)
    userCount = CInt(dr("UserCount"))
    ' Zero users marks a fresh database, which the login button handles by inserting instead of
    ' verifying.
    If userCount = 0 Then
      lblLoginMessage.Text = String.Format(LanguageSupport.GetText("t000272"), userCount)
      _newDB = True
    ElseIf ci.DatabasePath.EndsWith("SkyHigh.mdb") Then
      ' Left alignment suits the two-line hint shown only for the demo database file.
      lblLoginMessage.TextAlign = ContentAlignment.MiddleLeft
      lblLoginMessage.Text = "Logging into the SkyHigh demo database.  " & vbCrLf _
      & "Login as " & Chr(34) & "Pat Sample" & Chr(34) & " with no password."
    End If
  End Sub

  Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    Me.Close()
  End Sub

  Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click
    Dim dh As New DataHelper(_ci.ConnectionString)
    Dim dr As DataRow
    Dim sql As String = String.Empty
    Dim userID As Integer
    Dim username As String = txtUsername.Text
    Dim password As String = txtPassword.Text
    If Not _newDB Then
      If Not String.IsNullOrEmpty(username) Then
        ' A missing row gives userID 0, which the block below reports as an unknown user.
        sql = "SELECT UserID FROM tblUsers WHERE UserName = ?"
        dr = GetUserRow(sql, username)
        If Not dr Is Nothing Then
          userID = CInt(dr("UserID"))
        Else
          userID = 0
        End If

        Try
          If Not userID = 0 Then
            sql = "SELECT [Password] FROM tblUsers Where UserName = ?"
            dr = GetUserRow(sql, username)
            If Not dr Is Nothing Then
              Dim tmppassword As String = String.Empty
              ' A null Password stays as the empty string, so it is handled like an empty stored
              ' password.
              If Not dr.IsNull("Password") Then
                tmppassword = dr("Password")
              End If
              ' Accepts either a hash match, where the hash is computed from the user ID and the
              ' encrypted input, or an empty stored password together with an empty input.
              If (String.Compare(HashPassword(userID, EncryptString(password)), tmppassword) = 0) Or
                (String.Compare(String.Empty, tmppassword) = 0 And String.IsNullOrEmpty(password)) Then

                ' userID is an Integer read from the database, so it is formatted straight into
                ' the SQL text.
                sql = String.Format("SELECT tblGroups.GroupID, tblGroups.Access FROM tblUsers INNER JOIN tblGroups ON tblUsers.GroupID = tblGroups.GroupID WHERE [tblUsers].[UserID] = {0}", userID)
                dr = dh.ExecuteDataRow(sql)
                Dim access As String = String.Empty
                If Not dr Is Nothing Then
                  If Not dr.IsNull("Access") Then
                    access = dr("Access")
                    ' Only the first eight characters are kept; a shorter value would throw and be
                    ' reported by the Catch below.
                    access = access.Substring(0, 8)
                  End If
                Else
                  ' No matching group row gives eight zeros, while a null Access leaves the empty
                  ' string.
                  access = "00000000"
                End If

                My.Settings.CurrentUser = username
                My.Settings.LoggedIn = True
                My.Settings.CurrentUserAccess = access
                My.Settings.CurrentUserID = userID
                _LoggedUID = userID
              Else
                ' The OK caption is set and registered before each message box in this method and
                ' unregistered after it.
                MessageBoxManager.OK = LanguageSupport.GetText("t000108")
                MessageBoxManager.Register()
                MessageBox.Show(LanguageSupport.GetText("t000273"),
                                   LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                MessageBoxManager.Unregister()
              End If
            End If
          Else
            MessageBoxManager.OK = LanguageSupport.GetText("t000108")
            MessageBoxManager.Register()
            MessageBox.Show(LanguageSupport.GetText("t000274"), LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            MessageBoxManager.Unregister()
          End If
        Catch ex As Exception
          MsgBox(ex.Message)
        End Try
      Else
        MessageBoxManager.OK = LanguageSupport.GetText("t000108")
        MessageBoxManager.Register()
        MessageBox.Show(LanguageSupport.GetText("t000275"), LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        MessageBoxManager.Unregister()
      End If
    Else ' we need to add the default user and automatically log in...
      If Not String.IsNullOrEmpty(username) Then
        Dim matchPassword As String
        Dim params As List(Of OleDb.OleDbParameter)
        Dim dhins As New DataHelper(_ci.ConnectionString)
        ' Although named matchPassword, this holds the insert statement; its parameters are
        ' positional and must stay in column order.
        matchPassword = "INSERT INTO tblUsers ([UserName], [GroupID], [Password]) Values(?,?,?)"
        params = New List(Of OleDb.OleDbParameter)
        params.Add(DataHelper.GetParameter("UserName", username, True))
        params.Add(DataHelper.GetParameter("GroupID", 1, True))
        ' The new user is hashed with ID 1 first; if the inserted row gets another UserID, the
        ' password is hashed again with that ID below.
        params.Add(DataHelper.GetParameter("Password", HashPassword(1, EncryptString(password).ToString), True))
        Try
          userID = dhins.ExecuteInsertQuery(matchPassword, params.ToArray)
          If userID <> 1 Then
            params = New List(Of OleDb.OleDbParameter)
            params.Add(DataHelper.GetParameter("Password", HashPassword(userID, EncryptString(password).ToString), True))
            params.Add(DataHelper.GetParameter("UserID", userID, True))
            dhins.ExecuteNonQuery("UPDATE tblUsers SET [Password] = ? WHERE UserID = ?", params.ToArray)
          End If
        Catch ex As Exception
          MsgBox(ex.Message)
          Return
        End Try
        ' Reached only when the insert and any rehash succeeded, because the Catch returns.
        GenerateUserXMLSettings(userID, _ci.ConnectionString, True)
        My.Settings.CurrentUser = username
        My.Settings.LoggedIn = True
        ' The first user gets all eight access characters set to 1.
        My.Settings.CurrentUserAccess = "11111111"
        My.Settings.CurrentUserID = userID
      Else
        MessageBoxManager.OK = LanguageSupport.GetText("t000108")
        MessageBoxManager.Register()
        MessageBox.Show(LanguageSupport.GetText("t000275"), LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        MessageBoxManager.Unregister()
      End If
    End If

    ' Load reset LoggedIn to False, so a failed attempt leaves the dialog open for another try.
    If My.Settings.LoggedIn Then
      Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End If

  End Sub


  ''' <summary>
  ''' Runs a query with one positional ? bound to username and returns its first row, or Nothing
  ''' when none match; OleDb binds by position, so the parameter name is not matched against the
  ''' SQL.
  ''' </summary>
  Private Function GetUserRow(ByVal sql As String, ByVal username As String) As DataRow
    Using cn As New OleDb.OleDbConnection(_ci.ConnectionString)
      Using cmd As New OleDb.OleDbCommand(sql, cn)
        cmd.Parameters.AddWithValue("UserName", username)
        Dim dt As New DataTable
        Using da As New OleDb.OleDbDataAdapter(cmd)
          da.Fill(dt)
        End Using
        If dt.Rows.Count > 0 Then Return dt.Rows(0)
        Return Nothing
      End Using
    End Using
  End Function

  Private Sub frmLogin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    LoadLanguageElements(Me)
    ' Cleared here so btnLogin_Click can tell success by whether it was set again.
    My.Settings.LoggedIn = False
    ' The last logged-in name is prefilled and focus moves to the password box.
    If Not String.IsNullOrEmpty(My.Settings.CurrentUser) Then
      Me.txtUsername.Text = My.Settings.CurrentUser
      txtPassword.Focus()
    Else
      txtUsername.Focus()
    End If
  End Sub
End Class
