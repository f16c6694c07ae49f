Imports System.Text.RegularExpressions

Public Class Rin
	Inherits ViewDataBase

	Sub New(connectionInfo As ConnectionInfo)
		' Hands ViewDataBase the RIN view type and tblRiskInstruments, with RINID and RIN as the
		' two column names. The queries below run through the DataHelper this base class provides.
		MyBase.New(connectionInfo, ViewTypes.Rin, "RIN", "tblRiskInstruments", "RINID", "RIN")
	End Sub

	''' <summary>
	''' Returns only the three columns needed to list or pick an instrument, for every row and in no
	''' set order.
	''' </summary>
	Public Function GetSelectRINS() As DataTable
		Dim query As String = String.Format("SELECT RIN,RINToolID,RINPartNo " & _
											"FROM tblRiskInstruments")
		Return DataHelper.ExecuteDatatable(query)

	End Function
	''' <summary>
	''' Opened and Closed are also returned as text in month/day/year form through the Access FORMAT
	''' function. The RIN value is passed through HandleApostropheValues before it is placed inside
	''' the quoted literal.
	''' </summary>
	Public Function GetCurrentRinTbl(ByVal RinNumber As String) As DataTable
		Dim query As String = String.Format("SELECT *,FORMAT(tblRiskInstruments.Opened, 'MM/DD/YYYY') AS Opened,FORMAT(tblRiskInstruments.Closed, 'MM/DD/YYYY') AS Closed " & _
			   "FROM tblRiskInstruments " & _
			   "WHERE RIN = '{0}'", HandleApostropheValues(RinNumber))
		Return DataHelper.ExecuteDatatable(query)

	End Function
	''' <summary>
	''' Builds the filtered statement first, then adds the sort. A sortdirection of 2 gives DESC and
	''' any other value gives ASC, so 2 with "RIN" ends in " order by RIN DESC". sortfield is
	''' inserted as written, so it must be a valid column name.
	''' </summary>
	Public Function GetQueriedSQL(ByVal queryid As Integer, sortfield As String, sortdirection As Integer, params As List(Of ParameterGroup)) As String

		Dim sql As String = GetQueriedSQL(queryid, params)

		sql &= " order by " & sortfield & IIf(sortdirection = 2, " DESC", " ASC")

		Return sql

	End Function
	''' <summary>
	''' Starts from every row of tblRiskInstruments and narrows it with one filter per
	''' ParameterGroup, in list order. A Nothing list, or an empty one, returns the unfiltered
	''' SELECT.
	''' </summary>
	Public Function GetQueriedSQL(ByVal queryid As Integer, ByVal params As List(Of ParameterGroup)) As String
		Dim sql As String = "SELECT * FROM tblRiskInstruments"

		If Not params Is Nothing Then
			For Each param As ParameterGroup In params

				Select Case param.QueryID
					Case BuiltInQueries.all
						' nothing

					Case BuiltInQueries.RINsByRinNumber
						' A Parameter of -1 turns the filter off. Otherwise the text is wrapped in
						' % on both sides, so "12" becomes the Like pattern "%12%" and matches any
						' RIN that contains 12.
						If (param.Parameter <> -1) Then
							sql = BuildQueryParameter("RIN", "%" & HandleApostropheValues(param.StrParameter.ToString()) & "%", sql, " Like ", "String")
						End If

					Case BuiltInQueries.RINsByPartNo
						If (param.Parameter <> -1) Then
							sql = BuildQueryParameter("RINPartNo", "%" & HandleApostropheValues(param.StrParameter.ToString()) & "%", sql, " Like ", "String")
						End If

					Case BuiltInQueries.RINsByToolID
						If (param.Parameter <> -1) Then
							sql = BuildQueryParameter("RINToolID", "%" & HandleApostropheValues(param.StrParameter.ToString()) & "%", sql, " Like ", "String")
						End If

					Case BuiltInQueries.Assignee
						If (param.Parameter <> -1) Then
							' Parameter holds a user ID here. It is turned into that user's
							' UserName, because the Assignee column is compared with the name, not
							' the ID.
							Dim AssigneeRow As DataRow = MyGlobals.User.GetUserName(param.Parameter)
							sql = BuildQueryParameter("Assignee", AssigneeRow.Item("UserName"), sql, "=", "String")
						End If

					Case BuiltInQueries.RINsOpen
						If (param.Parameter <> -1) Then
							' The True/False flag sent to BuildQueryParameterIsNull picks between
							' open rows (Closed is null) and closed rows (Closed has a value), as
							' the two query names indicate.
							sql = BuildQueryParameterIsNull("Closed", sql, True)
						End If

					Case BuiltInQueries.RINsClosed
						If (param.Parameter <> -1) Then
							sql = BuildQueryParameterIsNull("Closed", sql, False)
						End If
					Case Else

						' Any QueryID that is not a built-in value gets its clause from
						' GetQueryWhereClause. The "WHERE" check is case-sensitive, so only an
						' uppercase keyword already in sql counts as an existing clause.
						Dim whereclause As String = GetQueryWhereClause(param.QueryID)
						If sql.Contains("WHERE") Then
							If whereclause.Trim <> "" Then
								' Cuts the first seven characters, the length of " WHERE ", so the
								' remaining conditions can be joined with AND. An empty clause is
								' skipped, because Remove would throw on a string shorter than
								' seven characters.
								Dim extractedsql As String = whereclause.Remove(0, 7)
								sql &= " AND " & extractedsql
							End If
						Else
							sql &= GetQueryWhereClause(param.QueryID)
						End If
				End Select

			Next
		End If
		Return sql

	End Function
	''' <summary>
	''' Runs exactly the statement GetQueriedSQL builds, with no sort order.
	''' </summary>
	Public Overrides Function GetQueriedData(ByVal queryID As Integer, ByVal params As List(Of ParameterGroup)) As System.Data.DataSet

		Dim sql As String = GetQueriedSQL(queryID, params)

		Return DataHelper.ExecuteDataset(sql)

	End Function
	''' <summary>
	''' whr is added after the table name unchanged. It must be empty or a complete clause that
	''' starts with WHERE or ORDER BY.
	''' </summary>
	Public Function GetAllSelectRins(whr As String) As DataTable
		Dim query As String = String.Format("SELECT *,FORMAT(tblRiskInstruments.Opened, 'MM/DD/YYYY') AS Opened,FORMAT(tblRiskInstruments.Closed, 'MM/DD/YYYY') AS Closed " & _
											"FROM tblRiskInstruments " & whr)
		Return DataHelper.ExecuteDatatable(query)

	End Function
	Public Overrides Sub Delete(row As DataRow)
		Dim RinID As Integer = row.Item("RIN", DataRowVersion.Original)
	End Sub

	''' <summary>
	''' Deletes by the numeric RINID key, as one statement in the list form of ExecuteNonQuery.
	''' </summary>
	Public Overrides Sub Delete(RinID As Integer)
		Dim sqlList As New List(Of String)
		sqlList.Add(String.Format("DELETE FROM {0} WHERE {1}={2}",
										   "tblRiskInstruments", "RINID", RinID))
		DataHelper.ExecuteNonQuery(sqlList)
	End Sub
	Public Function GetGageRIN(ByVal RinID As String, ByVal RinToolID As String) As DataSet
		Return Nothing
	End Function

	Public Sub UpdateGageRIN(ByVal RinID As String, ByVal RinToolID As String, ByVal RinDescription As String)
		' Only RINDescription is sent as a positional ? parameter. RIN and RINToolID are placed
		' inside the text, so a row must match both values to be updated.
		Dim query As String = String.Format("UPDATE tblRiskInstruments SET " & _
										   "RINDescription=? WHERE RIN='{0}' AND RINToolID='{1}'", Helpers.HandleApostropheValues(RinID), Helpers.HandleApostropheValues(RinToolID))
		Dim params As List(Of System.Data.OleDb.OleDbParameter)
		params = New List(Of System.Data.OleDb.OleDbParameter)
		params.Add(DataHelper.GetParameter("RINDescription", RinDescription, True))
		DataHelper.ExecuteNonQuery(query, params.ToArray)

	End Sub

	''' <summary>
	''' Returns True when at least one row that matches both the RIN and the tool ID was removed,
	''' and False when none matched.
	''' </summary>
	Public Function DeleteGageRIN(ByVal RinID As String, ByVal RinToolID As String) As Boolean
		Dim query As String = String.Format("DELETE FROM tblRiskInstruments WHERE " & _
										   "RIN='{0}' AND RINToolID='{1}'", Helpers.HandleApostropheValues(RinID), Helpers.HandleApostropheValues(RinToolID))

		Return (DataHelper.ExecuteNonQuery(query) > 0)
	End Function

	Public Function IsTrainingRequired(ByVal RinID As Integer, ByVal trainingID As Integer) As Boolean
		Return False
	End Function
	Public Function GetRinID(ByVal RinName As String) As Integer
		' Looks up the numeric key for a RIN name through a bound parameter.
		Dim query As String = "SELECT RINID FROM tblRiskInstruments WHERE RIN = ?"
		Dim params As List(Of System.Data.OleDb.OleDbParameter)
		params = New List(Of System.Data.OleDb.OleDbParameter)
		params.Add(DataHelper.GetParameter("RIN", RinName, False))

		Dim obj As Object = DataHelper.ExecuteScalar(query, params.ToArray())

		' A missing row or a null RINID comes back as Nothing, which an Integer function returns
		' as 0. Callers therefore see 0 for "not found".
		If (Not IsNothing(obj) AndAlso Not Convert.IsDBNull(obj)) Then
			Return CType(obj, Integer)
		End If
		Return Nothing
	End Function

	''' <summary>
	''' The built-in filters use zero and negative IDs. Any other ID reaching GetQueriedSQL goes to
	''' the Case Else lookup instead.
	''' </summary>
	Public Enum BuiltInQueries
		all = 0
		' RIN Queries
		Assignee = -1
		RINsOpen = -2
		RINsClosed = -3
		RINsByRinNumber = -4
		RINsByToolID = -5
		RINsByPartNo = -6
	End Enum
End Class
''' <summary>
''' A small value pair that carries a RIN's key and name.
''' </summary>
Public Class RinInfo

	Private Shadows _RinName As String
	Private _RinID As Integer

	''' <summary>
	''' Returning the name means list controls that show items through ToString display the RIN
	''' itself.
	''' </summary>
	Public Overrides Function ToString() As String
		Return Me.RinName
	End Function
	Public ReadOnly Property RinName() As String
		Get
			Return _RinName
		End Get
	End Property

	Public ReadOnly Property RinID() As Integer
		Get
			Return _RinID
		End Get
	End Property

	Public Sub New(ByVal RinID As Integer, ByVal RinName As String)
		_RinID = RinID
		_RinName = RinName
	End Sub
End Class
''' <summary>
''' Holds the application options row from tblOptions and the form-number and per-user XML settings,
''' each read and written through DataHelper.
''' </summary>
Public Class Settings

	Private _reportsPath As String
	Private _attachmentsPath As String
	Public _deleteOption As Boolean
	Public _reportsOptions As Boolean
	''' <summary>
	''' Shared by every Settings instance. Each constructor replaces it, so Save always uses the
	''' connection of the most recently built Settings.
	''' </summary>
	Public Shared _dataHelper As New DataHelper(MyGlobals.ConnectionString)

	Public Sub New(connectionString As String)
		_dataHelper = New DataHelper(connectionString)

	End Sub

	Public Property ReportsPath() As String
		Get
			Return _reportsPath
		End Get
		Set(value As String)
			_reportsPath = value
		End Set
	End Property

	Public Property AttachmentsPath() As String
		Get
			Return _attachmentsPath
		End Get
		Set(value As String)
			_attachmentsPath = value
		End Set
	End Property

	Public Property DeleteOption() As Boolean
		Get
			Return _deleteOption
		End Get
		Set(value As Boolean)
			_deleteOption = value
		End Set

	End Property
	Public Property ReportsOptions() As Boolean
		Get
			Return _reportsOptions
		End Get
		Set(value As Boolean)
			_reportsOptions = value
		End Set
	End Property

	Public Sub Save()
		' The ? markers are positional, so the four parameters must be added in the same order as
		' the columns in this text. The INSERT below relies on that same order.
		Dim query As String = "UPDATE tblOptions SET AttachmentsPath=?, ReportsPath=?, DeleteOption=?, ReportsOptions=? WHERE OptionsID=0"
		Dim params As List(Of System.Data.OleDb.OleDbParameter)
		params = New List(Of System.Data.OleDb.OleDbParameter)
		params.Add(DataHelper.GetParameter("AttachmentsPath", AttachmentsPath, True))
		params.Add(DataHelper.GetParameter("ReportsPath", ReportsPath, True))
		' Booleans are stored as integers. VB converts True to -1 and False to 0.
		params.Add(DataHelper.GetParameter("DeleteOption", CType(DeleteOption, Integer)))
		params.Add(DataHelper.GetParameter("ReportsOptions", CType(ReportsOptions, Integer)))
		Dim row As Integer = _dataHelper.ExecuteNonQuery(query, params.ToArray)
		' No row was updated, which means no options row with ID 0 exists yet. The same parameter
		' array is reused to create that row, so after the first Save the UPDATE path is taken.
		If row = 0 Then
			query = "INSERT INTO tblOptions (OptionsID,AttachmentsPath,ReportsPath,DeleteOption,ReportsOptions) VALUES (0,?,?,?,?)"
			_dataHelper.ExecuteInsertQuery(query, params.ToArray)
		End If
	End Sub

	''' <summary>
	''' Only the first row of tblOptions is read. When the table is empty or the query returns
	''' Nothing, the defaults are left in place: Nothing paths and False flags.
	''' </summary>
	Public Shared Function GetSettings(connectionString As String) As Settings
		Dim options As New Settings(connectionString)

		Dim helper As New DataHelper(connectionString)
		Dim query As String = "SELECT * from tblOptions"
		Dim dt As DataTable = helper.ExecuteDatatable(query)

		If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
			options.AttachmentsPath = dt.Rows(0).Item("AttachmentsPath").ToString
			options.ReportsPath = dt.Rows(0).Item("ReportsPath").ToString
			options.DeleteOption = dt.Rows(0).Item("DeleteOption")
			options.ReportsOptions = dt.Rows(0).Item("ReportsOptions")
		End If

		Return options
	End Function
	''' <summary>
	''' Returns the single tblSettings row whose VersionNumber is 'CR4.0'. That row holds the
	''' FormNumber columns written by UpdateFormNumbers.
	''' </summary>
	Public Shared Function GetFormNumbers(ByVal connectionString As String) As DataRow
		Dim sql As String = String.Format("Select * From tblSettings " & _
											"Where VersionNumber = 'CR4.0'")

		Dim helper As New DataHelper(connectionString)

		Dim dr As DataRow = helper.ExecuteDataRow(sql)
		Return dr
	End Function

	''' <summary>
	''' Writes all ten form numbers at once. FN00 through FN09 map in order to FormNumber00 through
	''' FormNumber09.
	''' </summary>
	Public Shared Sub UpdateFormNumbers(ByVal FN00 As String, ByVal FN01 As String, ByVal FN02 As String, _
											ByVal FN03 As String, ByVal FN04 As String, ByVal FN05 As String, _
											ByVal FN06 As String, ByVal FN07 As String, ByVal FN08 As String, _
											ByVal FN09 As String)

		Dim query As String = "Update tblSettings " & _
		   "SET FormNumber00 = ?, FormNumber01 = ?, " & _
		  "FormNumber02 = ?, FormNumber03 = ?, FormNumber04 = ?, " & _
		  "FormNumber05 = ?, FormNumber06 = ?, " & _
		  "FormNumber07 = ?, FormNumber08 = ?, FormNumber09 = ? Where VersionNumber = 'CR4.0'"


		Dim params As List(Of System.Data.OleDb.OleDbParameter)
		params = New List(Of System.Data.OleDb.OleDbParameter)
		params.Add(DataHelper.GetParameter("FormNumber00", FN00, True))
		params.Add(DataHelper.GetParameter("FormNumber01", FN01, True))
		params.Add(DataHelper.GetParameter("FormNumber02", FN02, True))
		params.Add(DataHelper.GetParameter("FormNumber03", FN03, True))
		params.Add(DataHelper.GetParameter("FormNumber04", FN04, True))
		params.Add(DataHelper.GetParameter("FormNumber05", FN05, True))
		params.Add(DataHelper.GetParameter("FormNumber06", FN06, True))
		params.Add(DataHelper.GetParameter("FormNumber07", FN07, True))
		params.Add(DataHelper.GetParameter("FormNumber08", FN08, True))
		params.Add(DataHelper.GetParameter("FormNumber09", FN09, True))

		' Unlike the other shared members, this method takes its connection from MyGlobals.Gage
		' and not from a parameter.
		Dim conString As String = MyGlobals.Gage.ConnectionInfo.ConnectionString

		Dim dm As New DataHelper(conString)
		dm.ExecuteNonQuery(query, params.ToArray())
	End Sub
	Public Shared Sub SaveXMLSettings(ByVal xmlNode As XElement, ByVal UserID As Integer, ByVal conString As String)
		If Not IsNothing(xmlNode) Then
			' The XML is encrypted with MyGlobals.EncryptString before storage, and GetXMLSettings
			' reverses this with DecryptString. A Nothing node leaves the stored value unchanged.
			Dim strXML As String = MyGlobals.EncryptString(xmlNode.ToString())
			Dim strSQL As String = String.Format("Update tblUsers Set xmlData = '{0}' Where UserID = {1}", strXML, UserID)
			Dim dm As New DataHelper(conString)
			dm.ExecuteNonQuery(strSQL)
		End If
	End Sub
	''' <summary>
	''' No return type is declared, so the result is an Object. It is either a parsed XElement or
	''' Nothing, when the user row is missing or its xmlData is empty.
	''' </summary>
	Public Shared Function GetXMLSettings(ByVal UserID As Integer, ByVal conString As String)
		Dim strSQL As String = String.Format("Select [xmlData], Username from tblUsers where UserID = {0}", UserID)
		Dim dm As New DataHelper(conString)
		Dim dr As DataRow = dm.ExecuteDataRow(strSQL)
		If Not IsNothing(dr) Then
			If dr.Item("xmlData").ToString <> "" Then

				' The text is decrypted before parsing, because the column holds the encrypted
				' form written by SaveXMLSettings.
				Dim xmlNode As XElement = XElement.Parse(MyGlobals.DecryptString(dr.Item("xmlData").ToString))

				Return xmlNode
			Else
				Return Nothing
			End If

		Else
			Return Nothing
		End If
	End Function
End Class

''' <summary>
''' Reads and writes the SMTP settings kept in row 1 of tblSMTPConfig.
''' </summary>
Public Class SMTPConfig
	Private _dataHelper As DataHelper
	''' <summary>
	''' Shared by UpdateConfigurationSetting and GetServer_EmailConfigurationOld. Each method sets
	''' it before use, so nothing carries over between calls.
	''' </summary>
	Private Shared strUpdate As String = ""
	Friend Shared ReadOnly Property ConnectionString() As String
		Get
			' The connection string is taken from the DatabasePath application setting.
			Return My.Settings.DatabasePath.ToString
		End Get
	End Property
	Public Sub New()

	End Sub
	''' <summary>
	''' Update the configuration values for SMTP
	''' </summary>
	Public Sub UpdateConfigurationSetting(ByVal strFromEmail As String, ByVal strSMTP As String, ByVal strUName As String, ByVal strPwd As String, ByVal SMTPPort As Integer)
		Using con As New System.Data.OleDb.OleDbConnection(ConnectionString)
			' Server and port are stored together in SMTPServer, joined by four colons.
			' GetServer_EmailConfiguration splits them apart again. Only the row with id 1 is
			' changed, and no row is created if it is missing.
			strUpdate = "UPDATE tblSMTPConfig Set [SMTPServer] ='" & Helpers.HandleApostropheValues(strSMTP) & "::::" & SMTPPort & "', " &
						"[FromEmail] ='" & Helpers.HandleApostropheValues(strFromEmail) & "', [UserName] ='" & Helpers.HandleApostropheValues(strUName) & "', [Password] ='" &
						Helpers.HandleApostropheValues(strPwd) & "' WHERE id=1"
			If (strUpdate <> "") Then
				Dim command As New System.Data.OleDb.OleDbCommand(strUpdate, con)
				command.CommandType = CommandType.Text
				con.Open()
				command.ExecuteNonQuery()
				con.Close()
			End If
		End Using
	End Sub

	''' <summary>
	''' Always returns an object. Port is "25" whenever there is no row, no server text, or no colon
	''' separator in the stored value.
	''' </summary>
	Public Function GetServer_EmailConfiguration(ByVal connstr As String) As CalRecallSMTPConfig
		Dim dtConfig As DataTable = GetServer_EmailConfigurationOld(connstr)
		Dim smtpServer As String = String.Empty
		Dim smtpPortOld As String = 25
		Dim objSMTP As CalRecallSMTPConfig
		If dtConfig.Rows.Count > 0 Then
			smtpServer = dtConfig.Rows(0).Field(Of String)("SMTPServer")
			If Not String.IsNullOrEmpty(smtpServer) Then
				' The split finds the first ":::" and skips four characters. For the stored text
				' "host::::587", the separator starts at index 4, the port is read from index 8 as
				' "587", and the server becomes "host".
				If smtpServer.IndexOf(":::") >= 0 Then
					smtpPortOld = smtpServer.Substring(smtpServer.IndexOf(":::") + 4)
					smtpServer = smtpServer.Substring(0, smtpServer.IndexOf(":::"))
				End If
				objSMTP = New CalRecallSMTPConfig
				objSMTP.smtpServer = smtpServer
				objSMTP.fromEmail = dtConfig.Rows(0).Field(Of String)("fromEmail")
				objSMTP.Password = dtConfig.Rows(0).Field(Of String)("password")
				objSMTP.UserName = dtConfig.Rows(0).Field(Of String)("username")
				objSMTP.Port = smtpPortOld
				Return objSMTP
			Else
				objSMTP = New CalRecallSMTPConfig
				objSMTP.Port = 25
				Return objSMTP
			End If
		Else
			objSMTP = New CalRecallSMTPConfig
			objSMTP.Port = 25
			Return objSMTP
		End If
	End Function

	''' <summary>
	''' Any exception, such as a bad connection string or a missing table, is caught and ignored.
	''' The caller then gets an empty table and falls back to defaults.
	''' </summary>
	Private Function GetServer_EmailConfigurationOld(ByVal connStr As String) As DataTable
		Dim configSTMP As New DataTable
		Try
			Using con As New System.Data.OleDb.OleDbConnection(connStr)
				strUpdate = "select * from tblSMTPConfig where ID=" & 1
				If (strUpdate <> "") Then
					Dim command As New System.Data.OleDb.OleDbCommand(strUpdate, con)
					command.CommandType = CommandType.Text
					con.Open()
					Dim adp As New System.Data.OleDb.OleDbDataAdapter(command)
					adp.Fill(configSTMP)
					con.Close()
				End If
				con.Close()
			End Using
		Catch ex As Exception
		End Try
		Return configSTMP
	End Function

	Public Function IsConfigured() As Boolean
		' MyGlobals.ConnectionString is used as the data source path of a Jet 4.0 OLE DB
		' connection string built here.
		Dim objSMTP As CalRecallSMTPConfig = Me.GetServer_EmailConfiguration(String.Format("PROVIDER=Microsoft.Jet.OLEDB.4.0;DATA SOURCE={0}", MyGlobals.ConnectionString))
		' Counts as configured only when both a server name and a user name were loaded.
		If Not String.IsNullOrEmpty(objSMTP.smtpServer) AndAlso _
			Not String.IsNullOrEmpty(objSMTP.UserName) Then
			Return True
		Else
			Return False
		End If
	End Function
End Class

''' <summary>
''' A plain holder for SMTP settings. The port is kept as text.
''' </summary>
Public Class CalRecallSMTPConfig
	Private _smtpServer As String
	Private _fromEmail As String
	Private _userName As String
	Private _password As String
	Private _port As String
	Public Property smtpServer() As String
		Get
			Return _smtpServer
		End Get
		Set(value As String)
			_smtpServer = value
		End Set
	End Property
	Public Property fromEmail() As String
		Get
			Return _fromEmail
		End Get
		Set(value As String)
			_fromEmail = value
		End Set
	End Property
	Public Property UserName() As String
		Get
			Return _userName
		End Get
		Set(value As String)
			_userName = value
		End Set
	End Property
	Public Property Password() As String
		Get
			Return _password
		End Get
		Set(value As String)
			_password = value
		End Set
	End Property
	Public Property Port() As String
		Get
			Return _port
		End Get
		Set(value As String)
			_port = value
		End Set
	End Property
	Public Function IsConfigured() As Boolean
		' Or evaluates both sides, which causes no problem here because IsNullOrEmpty accepts
		' Nothing. The result is True only when both values are non-empty.
		If Not (String.IsNullOrEmpty(smtpServer) Or String.IsNullOrEmpty(UserName)) Then
			Return True
		Else
			Return False
		End If
	End Function
End Class

''' <summary>
''' Reads and updates user rows in tblUsers and the user's workgroup assignment, using the
''' DataHelper from ViewDataBase.
''' </summary>
Public Class User
	Inherits ViewDataBase

	Sub New(connectionInfo As ConnectionInfo)
		MyBase.New(connectionInfo, ViewTypes.User, "User", "tblUsers", "UserID", "UserName")
	End Sub

	''' <summary>
	''' Each non-zero QueryID adds its clause from GetQueryWhereClause. The first clause is appended
	''' whole, and later ones are joined with AND.
	''' </summary>
	Public Overrides Function GetQueriedData(queryID As Integer, params As List(Of ParameterGroup)) As DataSet
		Dim sql As String = "SELECT * from tblUsers "

		If Not params Is Nothing Then
			For Each param As ParameterGroup In params

				Select Case param.QueryID
					Case BuiltInQueries.all ' Nothing
					Case Else

						Dim whereClause As String = GetQueryWhereClause(param.QueryID)

						If sql.Contains("WHERE") Then
							' Drops the first seven characters, the length of " WHERE ". This step
							' has no empty check, so a clause shorter than seven characters makes
							' Remove throw ArgumentOutOfRangeException.
							Dim extractedSql As String = whereClause.Remove(0, 7)
							sql &= " AND " & extractedSql
						Else
							sql &= GetQueryWhereClause(param.QueryID)
						End If
				End Select
			Next
		End If
		Return DataHelper.ExecuteDataset(sql)

	End Function

	Public Overrides Sub Delete(row As DataRow)
		Dim UserID As Integer = row.Item("UserID", DataRowVersion.Original)
	End Sub

	Public Overrides Sub Delete(UserID As Integer)
		Dim sqlList As New List(Of String)

		sqlList.Add(String.Format("DELETE FROM {0} WHERE {1}={2}",
										   "tblUsers", "UserID", UserID))
		DataHelper.ExecuteNonQuery(sqlList)
	End Sub
	''' <summary>
	''' Gets a dataset of workgroups that a user is assigned to
	''' </summary>
	Public Function GetUserWorkgroups(ByVal UserID As Integer) As DataSet
		' Passes the work to a Workgroup built on the same connection info.
		Dim wg As New Workgroup(MyBase.ConnectionInfo)
		Return wg.GetUserWorkgroups(UserID)
	End Function
	''' <summary>
	''' Gets the user's workgroup
	''' </summary>
	Public Function GetUserWorkgroup(ByVal UserID As Integer) As DataRow
		Dim wg As New Workgroup(MyBase.ConnectionInfo)
		Return wg.GetUserWorkgroup(UserID)
	End Function
	''' <summary>
	''' Gets users by workgroup
	''' </summary>
	Public Function GetWorkgroupUsers(ByVal WorkgroupID As Integer) As DataSet
		' Returns contact columns only, without UserID. GetWorkgroupUsersWID is the variant that
		' includes the key.
		Dim query As String = String.Format("SELECT tblUsers.UserName, tblUsers.Title, tblUsers.Phone, tblUsers.Email " & _
											"FROM tblUsers Where GroupID = {0}", WorkgroupID)
		Return DataHelper.ExecuteDataset(query)
	End Function

	Public Function GetWorkgroupUsersWID(ByVal WorkgroupID As Integer) As DataSet
		Dim query As String = String.Format("SELECT tblUsers.UserID, tblUsers.UserName, tblUsers.Title, tblUsers.Phone, tblUsers.Email " & _
											"FROM tblUsers Where GroupID = {0}", WorkgroupID)
		Return DataHelper.ExecuteDataset(query)
	End Function
	''' <summary>
	''' Get all users by ID,Name
	''' </summary>
	Public Function GetAllUsers() As DataTable
		Dim query As String = String.Format("SELECT UserID, UserName FROM tblUsers " & _
											"Order By UserName")
		Return DataHelper.ExecuteDatatable(query)
	End Function

	''' <summary>
	''' Also returns the xmlData column. GetQueriedSQL in Rin uses the UserName from this row for
	''' the Assignee filter.
	''' </summary>
	Public Function GetUserName(ByVal UserID As Integer) As DataRow
		Dim query As String = String.Format("SELECT UserName, [xmlData] FROM tblUsers Where UserID = {0}", UserID)

		Return DataHelper.ExecuteDataRow(query)
	End Function
	''' <summary>
	''' Determines if the password exists for the given user
	''' </summary>
	Public Function HasPassword(ByVal UserName As String) As System.Data.DataRow
		' Returns the row holding the Password column, or whatever ExecuteDataRow gives for no
		' match. The caller decides what counts as having a password.
		Dim query As String = String.Format("SELECT [Password] FROM tblUsers Where UserName = '{0}'", HandleApostropheValues(UserName))
		Return DataHelper.ExecuteDataRow(query)
	End Function

	''' <summary>
	''' Takes a userID as a parameter and returns the user info row from tblUsers
	''' </summary>
	''' <param name="UserID">The UserID for which to get the associated user info</param>
	''' <returns>A datarow containing user info</returns>
	Public Function GetUserInfo(ByVal UserID As Integer) As DataRow
		' The RIGHT JOIN keeps users whose GroupID has no match in tblGroups. For those users,
		' GroupName comes back null.
		Dim query As String = String.Format("SELECT Access, GroupName, tblUsers.UserName " & _
											"FROM tblGroups RIGHT JOIN tblUsers ON tblGroups.GroupID = tblUsers.GroupID " & _
											"Where UserID = {0}", UserID)

		Return DataHelper.ExecuteDataRow(query)
	End Function
	Public Function GetComboUsers() As DataTable
		Dim query As String = String.Format("SELECT UserID, UserName FROM tblUsers")
		Return DataHelper.ExecuteDatatable(query)
	End Function
	''' <summary>
	''' Get all the workgroups on the system
	''' </summary>
	Public Function SelectAllWorkgroups() As DataTable

		Dim query As String = String.Format("SELECT tblGroups.GroupID, tblGroups.GroupName, " & _
											"tblGroups.GroupDescription FROM tblGroups")

		Return DataHelper.ExecuteDatatable(query)
	End Function
	Public Function GetUserEmailID(ByVal UserName As String) As DataRow
		Dim query As String = String.Format("SELECT Email from tblUsers Where UserName = '{0}'", HandleApostropheValues(UserName))
		Dim dr2 As System.Data.DataRow = DataHelper.ExecuteDataRow(query)
		Return dr2
	End Function
	Public Sub UpdateUserWorkgroups(ByVal UserID As Integer, ByVal workgroupDS As DataSet)
		' GetChanges returns only the rows that were added, modified or deleted, or Nothing when
		' there are none. Modified rows fall through both branches below.
		Dim table As System.Data.DataTable = workgroupDS.Tables(0).GetChanges()

		If Not IsNothing(table) Then

			For Each row As System.Data.DataRow In table.Rows
				Dim query As String = Nothing


				' An added row assigns its GroupID to the user, replacing any earlier group,
				' because tblUsers holds a single GroupID per user.
				If (row.RowState = DataRowState.Added) Then

					' insert assignment
					Dim workgroupID As Integer = row.Item("GroupID")

					AddWorkgroupToUser(UserID, workgroupID)

				ElseIf (row.RowState = DataRowState.Deleted) Then

					' delete assignment
					Dim workgroupID As Integer = row.Item("GroupID", DataRowVersion.Original)

					' Clearing sets GroupID to 0 whichever group was removed. Applying an add and
					' a delete in the same batch therefore depends on the order of the rows.
					DeleteWorkgroupFromUser(UserID)

				End If
			Next
		End If
	End Sub
	Public Sub ChangePassword(ByVal UserID As Integer, ByVal Password As String)
		' The password is placed in the statement as given, after HandleApostropheValues, so it is
		' stored in the form received.
		Dim query As String = String.Format("UPDATE tblUsers SET tblUsers.Password = " & _
											"'{0}' Where tblUsers.UserID = {1}", HandleApostropheValues(Password), UserID)
		DataHelper.ExecuteNonQuery(query)
	End Sub
	''' <summary>
	''' This updates the tblUsers record with the workgroup Id that they are being added to
	''' </summary>
	Public Sub AddWorkgroupToUser(ByVal UserID As Integer, ByVal workgroupID As Integer)
		Dim query As String = String.Format("UPDATE tblUsers SET GroupID = {0} Where UserID = {1}", workgroupID, UserID)
		DataHelper.ExecuteNonQuery(query)
	End Sub
	''' <summary>
	''' Removes the tblUsers record's workgroup ID
	''' </summary>
	Public Sub DeleteWorkgroupFromUser(ByVal UserID As Integer)
		' A GroupID of 0 marks a user with no workgroup. GetWorkgroupUsers(0) therefore lists
		' unassigned users.
		Dim query As String = String.Format("UPDATE tblUsers SET GroupID = 0 WHERE UserID={0}", UserID)
		DataHelper.ExecuteNonQuery(query)
	End Sub
	Public Function DeleteUserWG(ByVal UserID As Integer) As Boolean
		Dim wg As New Workgroup(MyBase.ConnectionInfo)
		Return wg.DeleteUserWG(UserID)
	End Function
	Public Function GetUserID(ByVal UserName As String) As Integer

		' The name is bound as a parameter. When no user matches, the function returns 0 because
		' Nothing converts to the Integer default.
		Dim query As String = "SELECT UserID FROM tblUsers WHERE UserName = ?"
		Dim params As List(Of System.Data.OleDb.OleDbParameter)
		params = New List(Of System.Data.OleDb.OleDbParameter)
		params.Add(DataHelper.GetParameter("UserName", UserName, False))

		Dim obj As Object = DataHelper.ExecuteScalar(query, params.ToArray())

		If (Not IsNothing(obj) AndAlso Not Convert.IsDBNull(obj)) Then
			Return CType(obj, Integer)
		End If
		Return Nothing
	End Function

	Public Function UserCount() As Integer
		Dim query As String = "Select count(UserID) from tblUsers"
		' COUNT returns a single scalar, which is converted implicitly to Integer. An empty table
		' gives 0.
		Dim int As Integer = DataHelper.ExecuteScalar(query)
		Return int
	End Function
	Public Enum BuiltInQueries
		all = 0
	End Enum
End Class
''' <summary>
''' A small value pair that carries a user's key and name.
''' </summary>
Public Class UserInfo

	Private Shadows _UserName As String
	Private _UserID As Integer

	''' <summary>
	''' Returning the name means list controls that show items through ToString display the user
	''' name.
	''' </summary>
	Public Overrides Function ToString() As String
		Return Me.UserName
	End Function
	Public ReadOnly Property UserName() As String
		Get
			Return _UserName
		End Get
	End Property

	Public ReadOnly Property UserID() As Integer
		Get
			Return _UserID
		End Get
	End Property

	Public Sub New(ByVal UserID As Integer, ByVal UserName As String)
		_UserID = UserID
		_UserName = UserName
	End Sub
End Class
Public Class Utility
	''' <summary>
	''' Sends one plain message to one recipient. True is returned only after Send completes,
	''' because any SMTP or address error is thrown to the caller.
	''' </summary>
	Public Function SendMail(ByVal strSMTP As String, ByVal strFEID As String, ByVal strTo As String,
						ByVal strSub As String, ByVal strBody As String, ByVal strUname As String, ByVal strPwd As String, ByVal strPort As String) As Boolean
		' A port that is not numeric falls back to 25. The string is then converted implicitly to
		' the Integer port that SmtpClient expects.
		If Not IsNumeric(strPort) Then
			strPort = 25
		End If

		Dim emailclient = New System.Net.Mail.SmtpClient(strSMTP, strPort)
		Dim from As System.Net.Mail.MailAddress = New System.Net.Mail.MailAddress(strFEID)
		Dim [to] As System.Net.Mail.MailAddress = New System.Net.Mail.MailAddress(strTo)
		Dim message As System.Net.Mail.MailMessage = New System.Net.Mail.MailMessage()
		message.From = from
		message.[To].Add([to])
		message.Subject = strSub
		message.Body = strBody
		' SSL is always on, and the given user name and password are always sent as credentials.
		emailclient.EnableSsl = True
		emailclient.Credentials = New System.Net.NetworkCredential(strUname, strPwd)
		emailclient.Send(message)
		Return True
	End Function
	''' <summary>
	''' The same as the other overload, with network delivery and default credentials turned off
	''' explicitly, plus one attachment per file path.
	''' </summary>
	Public Function SendMail(ByVal strSMTP As String, ByVal strFEID As String, ByVal strTo As String,
						ByVal strSub As String, ByVal strBody As String, ByVal strUname As String,
						ByVal strPwd As String, ByVal strPort As String, ByVal ParamArray Attachments() As String) As Boolean
		If Not IsNumeric(strPort) Then
			strPort = 25
		End If

		Dim emailclient = New System.Net.Mail.SmtpClient(strSMTP, strPort)
		Dim from As System.Net.Mail.MailAddress = New System.Net.Mail.MailAddress(strFEID)
		Dim [to] As System.Net.Mail.MailAddress = New System.Net.Mail.MailAddress(strTo)
		Dim message As System.Net.Mail.MailMessage = New System.Net.Mail.MailMessage()
		message.From = from
		message.[To].Add([to])
		message.Subject = strSub
		message.Body = strBody
		emailclient.EnableSsl = True
		emailclient.UseDefaultCredentials = False
		emailclient.Credentials = New System.Net.NetworkCredential(strUname, strPwd)
		emailclient.DeliveryMethod = System.Net.Mail.SmtpDeliveryMethod.Network
		' When no paths are given, UBound returns -1 and the loop does not run. A path that cannot
		' be opened throws before anything is sent.
		For i = 0 To UBound(Attachments)
			message.Attachments.Add(New System.Net.Mail.Attachment(Attachments(i)))
		Next


		emailclient.Send(message)
		Return True
	End Function
End Class

Public Class Validation
	''' <summary>
	''' An empty or all-space box counts as valid, so this check allows blank optional fields. A
	''' non-empty value must match the pattern.
	''' </summary>
	Public Shared Function EmailValidation(ByVal ctxt As TextBox) As Boolean
		' it will take low case letters [a to z],
		' uppercase letters [A to Z], number from 0 to 9
		' underscore '_', percentage sign '%', dot '.'
		' and hypen '-' as mailbox characters

		Dim sPattern As String = "^(?(" & Chr(34) & ")(" & Chr(34) & "[^" & Chr(34) & "]+?" & Chr(34) & "@)|(([0-9a-z]((\.(?!\.))|[-!#\$%&'\*\+/=\?\^`\{\}\|~\w])*)(?<=[0-9a-z])@))" & "(?(\[)(\[(\d{1,3}\.){3}\d{1,3}\])|(([0-9a-z][-\w]*[0-9a-z]*\.)+[a-z0-9]{2,17}))$"
		Dim sTextToCheck As String
		sTextToCheck = ctxt.Text.Trim

		If sTextToCheck <> "" Then
			' IgnoreCase lets uppercase letters match the lowercase ranges in the pattern.
			Dim result As Match = Regex.Match(Trim(ctxt.Text), sPattern, RegexOptions.IgnoreCase)
			If Not result.Success Then
				' On a mismatch, focus moves back to the box so the user can correct the value.
				ctxt.Focus()
				Return False
			Else
				Return True
			End If
		Else
			Return True

		End If
	End Function
End Class
