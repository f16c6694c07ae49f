Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Program-wide state and helpers: the open database, the current view data objects, language,
''' the combo loaders, and the stored-password and per-user-layout encryption.
''' </summary>
Public Module MyGlobals

    Public flag As Boolean
    Public GageRinID As Integer
    Public _QueryID As Integer
    Public _ViewTID As Integer
    Public _strAction As String = String.Empty

    Public Enum FormTypes
        SuperUser
        Specific
    End Enum

    ' Positions in the access string (see frmMain.InitializeRights).
    Public Enum Enum_Rights
        UpdateRecord = 5
    End Enum

    Public Enum AuthenticationLevels
        CalibrationManager = 3
    End Enum

    ''' <summary>The logged-in user's ID: the one the login stores in the settings.</summary>
    Public Property _LoggeduserID() As Integer
        Get
            Return My.Settings.CurrentUserID
        End Get
        Set(ByVal value As Integer)
            My.Settings.CurrentUserID = value
        End Set
    End Property

    ' Key material for the stored passwords and per-user layouts.
    Private ReadOnly CipherKey As Byte() = New Rfc2898DeriveBytes("CalibrationRecall4.UserData", Encoding.UTF8.GetBytes("tblUsers.xmlData"), 1000).GetBytes(48)

    ''' <summary>The open database's file path (no provider prefix).</summary>
    Public ReadOnly Property ConnectionString() As String
        Get
            Dim path As String = My.Settings.DatabasePath
            Dim i As Integer = path.ToUpper().IndexOf("DATA SOURCE=")
            If i >= 0 Then path = path.Substring(i + "DATA SOURCE=".Length).Split(";"c)(0)
            Return path
        End Get
    End Property

    Public ReadOnly Property Gage() As Gage
        Get
            Return frmMain.Gage
        End Get
    End Property

    Public ReadOnly Property Rin() As Rin
        Get
            Return frmMain.Rin
        End Get
    End Property

    Public ReadOnly Property User() As User
        Get
            Return frmMain.User
        End Get
    End Property

#Region " Language "
    ''' <summary>Sets the thread's culture (dates, numbers) and UI culture (texts).</summary>
    Public Sub ShowLanguage(ByVal language As String)
        If String.IsNullOrEmpty(language) Then language = "en-US"
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(language)
        Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo(language)
    End Sub

    ''' <summary>Makes language the program's language from now on, and keeps it.</summary>
    Public Sub UpdateLangauge(ByVal lang As String)
        Language.GetSingleTonInstace.CurrentResourceLanguage = lang
        Language.GetSingleTonInstace.LoadLanguage()
        ShowLanguage(lang)
        My.Settings.Save()
    End Sub

    Public Function GetSettingXML(ByVal key As String) As String
        Return SharedSettings.Value(key)
    End Function

    Public Sub SetGridFont(ByVal grid As DataGridView, ByVal culture As String)
        Dim family As String
        Select Case culture
            Case "hi-IN" : family = "Mangal"
            Case "ja-JP" : family = "MS Gothic"
            Case "zh-CN" : family = "SimSun"
            Case Else : Return
        End Select
        grid.Font = New Font(family, grid.Font.Size)
        grid.ColumnHeadersDefaultCellStyle.Font = grid.Font
    End Sub
#End Region

#Region " Fields and grids "
    ''' <summary>The label of a field of the open database (tblFields), or "" when it has none.</summary>
    Public Function GetFieldLabel(ByVal columnName As String) As String
        If ConnectionString = "" Then Return String.Empty
        Try
            Dim dh As New DataHelper(ConnectionString)
            Dim label = dh.ExecuteScalar("SELECT FieldLabel FROM tblFields WHERE ColumnName = ?", {DataHelper.GetParameter("ColumnName", columnName, False)})
            Return If(IsNothing(label) OrElse IsDBNull(label), String.Empty, CStr(label))
        Catch ex As Exception
            Return String.Empty
        End Try
    End Function

    ''' <summary>Gives each grid column the label and visibility of its field.</summary>
    Public Sub SetupGridView(ByVal grid As DataGridView, ByVal fieldInfos As Dictionary(Of String, FieldInfo))
        For Each column As DataGridViewColumn In grid.Columns
            If fieldInfos.ContainsKey(column.Name) Then
                column.HeaderText = fieldInfos(column.Name).FieldLabel
                column.Visible = fieldInfos(column.Name).Visible
            End If
        Next
    End Sub
#End Region

#Region " Combo loaders "
    Private Sub LoadCombo(ByVal combo As ComboBox, ByVal sql As String, ByVal display As String, ByVal value As String, ParamArray params() As OleDbParameter)
        If ConnectionString = "" Then Return
        Dim dh As New DataHelper(ConnectionString)
        Dim dt As DataTable = dh.ExecuteDataset(sql, params).Tables(0)
        combo.DataSource = Nothing
        combo.DisplayMember = display
        combo.ValueMember = value
        combo.DataSource = dt
    End Sub

    Public Sub LoadQueryCombo(ByVal combo As ComboBox, ByVal viewData As ViewDataBase)
        LoadCombo(combo, "SELECT QueryID, QueryName FROM tblQuery WHERE ViewID = ? ORDER BY QueryName", "QueryName", "QueryID", DataHelper.GetParameter("ViewID", CInt(viewData.ViewType)))
        combo.SelectedIndex = -1
    End Sub

    Public Sub LoadCustodianCombo(ByVal combo As ComboBox)
        LoadCombo(combo, "SELECT CustodianID, Custodian FROM tblCustodians ORDER BY Custodian", "Custodian", "CustodianID")
    End Sub

    Public Sub LoadCustodianComboWithValue(ByVal combo As ComboBox)
        LoadCombo(combo, "SELECT Custodian FROM tblCustodians ORDER BY Custodian", "Custodian", "Custodian")
    End Sub

    Public Sub LoadGageTools(ByVal combo As ComboBox)
        LoadCombo(combo, "SELECT DISTINCT ToolID FROM tblGages WHERE ToolID IS NOT NULL ORDER BY ToolID", "ToolID", "ToolID")
    End Sub

    Public Sub LoadRINCombo(ByVal combo As ComboBox)
        LoadCombo(combo, "SELECT DISTINCT RIN FROM tblRiskInstruments WHERE RIN IS NOT NULL ORDER BY RIN", "RIN", "RIN")
    End Sub

    Public Sub LoadUserCombo(ByVal combo As ComboBox)
        LoadCombo(combo, "SELECT UserID, UserName FROM tblUsers ORDER BY UserName", "UserName", "UserID")
    End Sub

    ''' <summary>The users by name, none selected, for a new assignment.</summary>
    Public Sub LoadUserComboMod(ByVal combo As ComboBox)
        LoadUserCombo(combo)
        combo.SelectedIndex = -1
    End Sub

    Public Sub LoadUserComboValue(ByVal combo As ComboBox)
        LoadCombo(combo, "SELECT UserName FROM tblUsers ORDER BY UserName", "UserName", "UserName")
    End Sub

    Public Sub LoadWorkgroupCombo(ByVal combo As ComboBox)
        LoadCombo(combo, "SELECT GroupID, GroupName FROM tblGroups ORDER BY GroupName", "GroupName", "GroupID")
    End Sub
#End Region

#Region " Stored passwords and user settings "
    Public Function EncryptString(ByVal text As String) As String
        Using aes As Aes = Aes.Create()
            Using enc = aes.CreateEncryptor(CipherKey.Take(32).ToArray(), CipherKey.Skip(32).ToArray())
                Dim data = Encoding.UTF8.GetBytes(If(text, String.Empty))
                Return Convert.ToBase64String(enc.TransformFinalBlock(data, 0, data.Length))
            End Using
        End Using
    End Function

    Public Function DecryptString(ByVal text As String) As String
        Using aes As Aes = Aes.Create()
            Using dec = aes.CreateDecryptor(CipherKey.Take(32).ToArray(), CipherKey.Skip(32).ToArray())
                Dim data = Convert.FromBase64String(text)
                Return Encoding.UTF8.GetString(dec.TransformFinalBlock(data, 0, data.Length))
            End Using
        End Using
    End Function

    ''' <summary>Passwords of the older version: each character XOR-ed with the key's, in turn.</summary>
    Public Function DecryptOldPassword(ByVal text As String, ByVal key As String) As String
        Dim sb As New StringBuilder()
        For i As Integer = 0 To text.Length - 1
            sb.Append(ChrW(AscW(text(i)) Xor AscW(key(i Mod key.Length))))
        Next
        Return sb.ToString()
    End Function

    ''' <summary>The stored form of a password: a hash of the user's id and the encrypted password.</summary>
    Public Function HashPassword(ByVal userID As String, ByVal encryptedPassword As String) As String
        Using sha As SHA256 = SHA256.Create()
            Return Convert.ToBase64String(sha.ComputeHash(Encoding.UTF8.GetBytes(userID & ":" & encryptedPassword)))
        End Using
    End Function

    ''' <summary>
    ''' Writes the user's default column layout (every field of each view, in its display order)
    ''' into tblUsers.xmlData; settings the user already has stay unless overwrite is set.
    ''' </summary>
    Public Sub GenerateUserXMLSettings(ByVal userID As Integer, ByVal connStr As String, ByVal overwrite As Boolean)
        If Not overwrite AndAlso Settings.GetXMLSettings(userID, connStr) IsNot Nothing Then Return
        Dim dh As New DataHelper(connStr)
        Dim fields As DataTable = dh.ExecuteDatatable("SELECT ViewID, ColumnName, DisplayIndex FROM tblFields ORDER BY ViewID, DisplayIndex")
        Dim root As New XElement("settings")
        For Each viewType As ViewDataBase.ViewTypes In {ViewDataBase.ViewTypes.Gage, ViewDataBase.ViewTypes.Rin, ViewDataBase.ViewTypes.User, ViewDataBase.ViewTypes.Workgroup}
            Dim view As New XElement("view", New XAttribute("type", viewType.ToString()))
            For Each row As DataRow In fields.Select("ViewID = " & CInt(viewType))
                view.Add(<column name=<%= row("ColumnName").ToString() %>>
                             <width>100</width>
                             <colposition><%= row("DisplayIndex") %></colposition>
                             <sort>False</sort>
                             <order>0</order>
                         </column>)
            Next
            root.Add(view)
        Next
        root.Add(<calibrationindays>30</calibrationindays>)
        Settings.SaveXMLSettings(root, userID, connStr)
    End Sub
#End Region

    Public Function FormatMailToArgument(ByVal text As String) As String
        Return Uri.EscapeDataString(If(text, String.Empty))
    End Function

    ''' <summary>
    ''' Under Mono a named mutex holds within one process only: a lock on a file named after it in
    ''' the temp folder, held until the process ends, tells whether another process runs.
    ''' </summary>
    Public Function FirstInstance(ByVal name As String) As Boolean
        _instanceLock = New IO.FileStream(IO.Path.Combine(IO.Path.GetTempPath(), name & ".lock"), IO.FileMode.OpenOrCreate, IO.FileAccess.ReadWrite, IO.FileShare.ReadWrite)
        Try
            _instanceLock.Lock(0, 1)
            Return True
        Catch ex As IO.IOException
            Return False
        End Try
    End Function
    Private _instanceLock As IO.FileStream

    Public Function MachineName() As String
        Return Environment.MachineName
    End Function

    Public Function Version() As String
        Return My.Application.Info.Version.ToString()
    End Function

End Module
