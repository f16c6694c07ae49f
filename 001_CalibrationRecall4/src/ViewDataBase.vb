Imports System.Data.OleDb


''' <summary>
''' Base class for each data view. Each view has one table, one primary-key column and one title
''' column. The class builds that view's field metadata and runs the shared list, read, insert,
''' update and delete SQL for that table. GetQueriedData, GetReportRecordSQL and GetReportRecord
''' throw here, so a subclass that is asked for them must override them.
''' </summary>
Public MustInherit Class ViewDataBase
    ''' <summary>
    ''' The layout a record is entered or browsed in (frmMain.SetViewType: 1 split, 3 details).
    ''' </summary>
    Public Enum FormViewEntryTypes
        BrowseMode = 1
        AddMode = 3
    End Enum

    ''' <summary>
    ''' The integer values double as indexes into GetTableName's array, so the order of these
    ''' members must match that array. Values 0 to 3 map to tables; Reports and Attachment map to an
    ''' empty string.
    ''' </summary>
    Public Enum ViewTypes
        Gage = 0
        Rin = 1
        User = 2
        Workgroup = 3
        Reports = 4
        Attachment = 5
    End Enum

    ''' <summary>
    ''' These five values are set only by the constructor and exposed through read-only properties.
    ''' All SQL built in this class uses them.
    ''' </summary>
    Private _viewType As ViewTypes
    Private _viewTableName As String
    Private _viewPrimaryKeyFieldName As String
    Private _viewTitleFieldName As String
    Private _viewName As String


    ''' <summary>
    ''' Filled once, on the first call to BuiltInFields, and kept for the life of the object. It
    ''' holds the built-in entries of every view, not just this one, keyed by column name.
    ''' </summary>
    Private _builtInFields As Dictionary(Of String, FieldInfo) = Nothing
    Private _allFields As Dictionary(Of String, FieldInfo) = Nothing
    Private _connectionInfo As ConnectionInfo
    ''' <summary>
    ''' Each helper from here down is created on first access through its property, always from this
    ''' view's connection string.
    ''' </summary>
    Private _customization As Customization
    Private _datahelper As DataHelper
    Private _query As Query
    Private _settings As Settings
    Private _attachments As Attachments
    Private _keywords As Keywords
    Private _custodian As Custodian
    Private _location As Location


    ''' <summary>
    ''' The DataHelper is created at once, while the other helpers wait for first use.
    ''' connectionInfo must not be Nothing, because its ConnectionString is read here.
    ''' </summary>
    Protected Sub New(ByVal connectionInfo As ConnectionInfo, ByVal viewType As ViewTypes, ByVal viewName As String, ByVal viewTableName As String, ByVal viewPrimaryKeyFieldName As String, ByVal viewTitleFieldName As String)
        _viewType = viewType
        _viewName = viewName
        _viewTableName = viewTableName
        _viewPrimaryKeyFieldName = viewPrimaryKeyFieldName
        _viewTitleFieldName = viewTitleFieldName
        _connectionInfo = connectionInfo
        _datahelper = New DataHelper(_connectionInfo.ConnectionString)
    End Sub

    Public ReadOnly Property ConnectionInfo() As ConnectionInfo
        Get
            Return _connectionInfo
        End Get
    End Property

    Public ReadOnly Property DataHelper() As DataHelper
        Get
            Return _datahelper
        End Get
    End Property

    ''' <summary>
    ''' Created once and then reused, so every caller of this property shares one Query object.
    ''' </summary>
    Friend ReadOnly Property Query() As Query
        Get
            If IsNothing(_query) Then
                _query = New Query(_connectionInfo.ConnectionString)
            End If
            Return _query
        End Get
    End Property

    Friend ReadOnly Property Customization() As Customization
        Get
            If IsNothing(_customization) Then
                _customization = New Customization(_connectionInfo.ConnectionString)
            End If
            Return _customization
        End Get
    End Property

    Friend ReadOnly Property Settings() As Settings
        Get
            ' Not cached in a field: each access calls Settings.GetSettings again with the
            ' connection string.
            Return CalibrationRecall4.Settings.GetSettings(_connectionInfo.ConnectionString)
        End Get
    End Property

    Friend ReadOnly Property Attachments() As Attachments
        Get
            If IsNothing(_attachments) Then
                _attachments = New Attachments(_connectionInfo.ConnectionString)
            End If
            Return _attachments
        End Get
    End Property
    ''' <summary>
    ''' Unlike the cached helpers, each access returns a new Reports object.
    ''' </summary>
    Friend ReadOnly Property Reports() As Reports
        Get
            Dim rpt As Reports = New Reports(_connectionInfo.ConnectionString)
            Return rpt
        End Get
    End Property
    Friend ReadOnly Property Keywords() As Keywords
        Get
            If IsNothing(_keywords) Then
                _keywords = New Keywords(_connectionInfo.ConnectionString)
            End If
            Return _keywords
        End Get
    End Property

    Friend ReadOnly Property Custodian() As Custodian
        Get
            If IsNothing(_custodian) Then
                _custodian = New Custodian(_connectionInfo.ConnectionString)
            End If
            Return _custodian
        End Get
    End Property

    Friend ReadOnly Property Location() As Location
        Get
            If IsNothing(_location) Then
                _location = New Location(_connectionInfo.ConnectionString)
            End If
            Return _location
        End Get
    End Property

    'Returns all of the fields associated with this view in a Dictionary
    'with the field as an entry with the column name as the key
    Public Function GetAllFields() As Dictionary(Of String, FieldInfo)
        ' Each call builds a new dictionary from the built-in list, the table schema and the
        ' custom-field rows, so callers in a loop pay for that work on every call.
        Return GetAllFields(_viewType, _viewTableName)
    End Function

    ''' <summary>
    ''' GetAllFields also carries the built-in entries of the other views. This filter keeps only
    ''' entries whose ViewType matches this view. Schema-only columns pass because they are created
    ''' with this view's type.
    ''' </summary>
    Public Overridable Function GetViewFields() As Dictionary(Of String, FieldInfo)
        Dim output As New Dictionary(Of String, FieldInfo)
        For Each kvp As KeyValuePair(Of String, FieldInfo) In GetAllFields()
            If kvp.Value.ViewType = _viewType Then
                output.Add(kvp.Key, kvp.Value)
            End If
        Next
        Return output
    End Function

    'Returns only the fields that should be visible in this view
    Public Function GetVisibleViewFields() As List(Of FieldInfo)
        Dim output As New List(Of FieldInfo)
        For Each kvp As KeyValuePair(Of String, FieldInfo) In GetViewFields()
            If kvp.Value.Visible Then
                output.Add(kvp.Value)
            End If
        Next
        output.Sort(New FieldInfoSortComparer())
        Return output
    End Function

    ''' <summary>
    ''' Same as GetVisibleViewFields, but a field must also have FullViewField equal to exactly 1.
    ''' Custom-field rows set that flag, so a built-in field without such a row keeps whatever value
    ''' its constructor gave it.
    ''' </summary>
    Public Function GetFullViewFields() As List(Of FieldInfo)
        Dim output As New List(Of FieldInfo)
        Dim formattedOutput As New List(Of FieldInfo)
        For Each kvp As KeyValuePair(Of String, FieldInfo) In GetViewFields()
            If kvp.Value.Visible Then
                output.Add(kvp.Value)
            End If
        Next
        For Each Field As FieldInfo In output
            If Field.FullViewField = 1 Then
                formattedOutput.Add(Field)
            End If
        Next
        formattedOutput.Sort(New FieldInfoSortComparer())
        Return formattedOutput
    End Function

    ''' <summary>
    ''' Works in three passes. First it copies every built-in entry. Then it adds table columns that
    ''' are not built in. Last it overlays the custom-field settings.
    ''' </summary>
    Private Function GetAllFields(ByVal viewType As ViewTypes, ByVal tableName As String) As Dictionary(Of String, FieldInfo)
        Dim output As New Dictionary(Of String, FieldInfo)
        For Each kvp As KeyValuePair(Of String, FieldInfo) In BuiltInFields()
            output.Add(kvp.Key, kvp.Value)
        Next
        ' The schema rows give each column's name and its OleDb provider type.
        Dim tblDic As DataTable = DataHelper.GetSchemaTable(tableName)
        For Each drDic As DataRow In tblDic.Rows
            Dim key As String = drDic("ColumnName").ToString
            Dim fi As FieldInfo
            ' A built-in column reuses the cached FieldInfo object itself. The overlay below
            ' therefore changes the objects held in _builtInFields, and those changes persist into
            ' later calls.
            If BuiltInFields.ContainsKey(key) Then
                fi = BuiltInFields(key)
            Else
                Dim providerType As Integer = CInt(drDic("ProviderType"))
                ' A column known only from the schema gets this view's type, its column name as
                ' both name and label, and the provider type cast to OleDbType.
                fi = New FieldInfo(viewType, False, 0, key, key, False, True, CType(providerType, OleDbType), False, 0)
            End If
            ' Built-in columns are already in the dictionary from the first pass, so this check
            ' skips them and stops Dictionary.Add from throwing on a duplicate key.
            If Not output.ContainsKey(key) Then
                output.Add(key, fi)
            End If
        Next
        ' GetCustomFields and mark fields in the dictionary appropriately
        Dim tblCustomFields As DataTable = Customization.GetCustomFields()
        ' A custom-field row is applied only when its ColumnName is already in the dictionary.
        ' Rows naming a column found neither in the table nor in the built-in list are ignored.
        If Not IsNothing(tblCustomFields) Then
            For Each drCustomFields As DataRow In tblCustomFields.Rows
                Dim fieldColumn As String = drCustomFields("ColumnName").ToString
                If output.ContainsKey(fieldColumn) Then
                    Dim fi As FieldInfo = output(fieldColumn)
                    Dim TestField As String = ""
                    TestField = drCustomFields("FieldLabel").ToString
                    fi.FieldLabel = drCustomFields("FieldLabel").ToString
                    fi.DisplayIndex = CInt(drCustomFields("DisplayIndex"))
                    fi.FieldType = CType(CInt(drCustomFields("FieldType")), Customization.FieldType)
                    ' A size of 0 becomes 50, and any other size is kept. For example, a custom
                    ' text column with size 0 gets 50, while the built-in Description keeps 100.
                    fi.FieldSize = CInt(IIf(fi.FieldSize = 0, 50, fi.FieldSize))
                    fi.FieldID = CInt(drCustomFields("FieldID"))
                    fi.PanelID = CInt(drCustomFields("PanelID"))
                    fi.FullViewField = CInt(drCustomFields("FullViewField"))
                End If
            Next
        End If
        Return output
    End Function

    ''' <summary>
    ''' Returns the column name chosen by Customization, which callers should use instead of the
    ''' name they passed in. The schema cache is reset so the next GetAllFields sees the new column.
    ''' </summary>
    Public Function AddCustomField(ByVal columnName As String, ByVal fieldType As Customization.FieldType) As String
        Dim newColumnName As String = Customization.AddCustomField(_viewType, columnName, columnName, fieldType)
        DataHelper.ResetSchemaTables()
        Return newColumnName
    End Function

    Public Sub DeleteCustomColumn(ByVal columnName As String)
        ' The schema cache is reset only when Customization reports more than zero affected items.
        ' Otherwise the cached schema is left as it is.
        If Customization.DeleteCustomColumn(_viewType, _viewTableName, columnName) > 0 Then
            DataHelper.ResetSchemaTables()
        End If
    End Sub

    ''' <summary>
    ''' Each column name appears once across all views, for example ToolID for gages and RINToolID
    ''' for risk instruments. This matters because AddFieldInfo uses Dictionary.Add, which throws on
    ''' a repeated key.
    ''' </summary>
    Private Function BuiltInFields() As Dictionary(Of String, FieldInfo)
        If IsNothing(_builtInFields) Then
            _builtInFields = New Dictionary(Of String, FieldInfo)
            ' The Attachment view has no table in GetTableName, so these entries enter a field
            ' list only when a view of that type is built.
            AddFieldInfo(New FieldInfo(ViewTypes.Attachment, False, 0, "AttachmentID", String.Empty, True, False, OleDbType.Integer, True, 0))
            AddFieldInfo(New FieldInfo(ViewTypes.Attachment, False, 0, "ViewID", String.Empty, True, False, OleDbType.Integer, True, 0))
            AddFieldInfo(New FieldInfo(ViewTypes.Attachment, False, 0, "ParentRecordID", String.Empty, True, False, OleDbType.Integer, True, 0))
            AddFieldInfo(New FieldInfo(ViewTypes.Attachment, False, 0, "FileName", String.Empty, True, True, OleDbType.VarChar, False, 50))
            AddFieldInfo(New FieldInfo(ViewTypes.Attachment, False, 0, "RelativePath", String.Empty, True, False, OleDbType.VarChar, False, 200))
            ' Field info for tblGages
            AddFieldInfo(New FieldInfo(ViewTypes.Gage, False, 0, "GageID", String.Empty, True, False, OleDbType.VarChar, True, 0))
            AddFieldInfo(New FieldInfo(ViewTypes.Gage, False, 0, "ToolID", "Tool ID", True, True, OleDbType.VarChar, False, 40))
            AddFieldInfo(New FieldInfo(ViewTypes.Gage, False, 0, "PartNo", "Part Number", True, True, OleDbType.VarChar, False, 40))
            AddFieldInfo(New FieldInfo(ViewTypes.Gage, False, 0, "Description", "Description", True, True, OleDbType.VarChar, False, 100))
            AddFieldInfo(New FieldInfo(ViewTypes.Gage, False, 0, "Custodian", "Custodian", True, True, OleDbType.VarChar, False, 255))
            AddFieldInfo(New FieldInfo(ViewTypes.Gage, False, 0, "CurrentStatus", "Current Status", True, True))
            AddFieldInfo(New FieldInfo(ViewTypes.Gage, False, 0, "WithCustodian", "With Custodian", True, True))
            AddFieldInfo(New FieldInfo(ViewTypes.Gage, False, 0, "InToolControl", "In Tool Control", True, True))
            AddFieldInfo(New FieldInfo(ViewTypes.Gage, False, 0, "InCalibration", "In Calibration", True, True))
            AddFieldInfo(New FieldInfo(ViewTypes.Gage, False, 0, "OutOfService", "Out Of Service", True, True))
            AddFieldInfo(New FieldInfo(ViewTypes.Gage, False, 0, "CalibrationStatus", "Calibration Status", True, True))
            AddFieldInfo(New FieldInfo(ViewTypes.Gage, False, 0, "SpecificDate", "Specific Date", True, True))
            AddFieldInfo(New FieldInfo(ViewTypes.Gage, False, 0, "ScheduleDays", "Schedule Days", True, True))
            AddFieldInfo(New FieldInfo(ViewTypes.Gage, False, 0, "ScheduleDate", "Schedule Date", True, True))
            AddFieldInfo(New FieldInfo(ViewTypes.Gage, False, 0, "NoCalibrationReq", "No Calibration Required", True, True))
            AddFieldInfo(New FieldInfo(ViewTypes.Gage, False, 0, "CalibrationDue", "Calibration Due", True, True))
            AddFieldInfo(New FieldInfo(ViewTypes.Gage, False, 0, "Location", "Location", True, True))
            AddFieldInfo(New FieldInfo(ViewTypes.Gage, False, 0, "Notes", "Notes", True, True))
            AddFieldInfo(New FieldInfo(ViewTypes.Gage, False, 0, "Lab", "Lab", True, True))
            AddFieldInfo(New FieldInfo(ViewTypes.Gage, False, 0, "Path", "Path", True, True, OleDbType.VarChar, False, 255))
            AddFieldInfo(New FieldInfo(ViewTypes.Gage, False, 0, "CertificateNotes", "Certificate Notes", True, True))
            AddFieldInfo(New FieldInfo(ViewTypes.Gage, False, 0, "CertificateProcedure", "Certificate Procedure", True, True, OleDbType.VarChar, False, 100))
            AddFieldInfo(New FieldInfo(ViewTypes.Gage, False, 0, "Received", "Received", True, True, OleDbType.VarChar, False, 40))
            AddFieldInfo(New FieldInfo(ViewTypes.Gage, False, 0, "Left", "Left", True, True, OleDbType.VarChar, False, 40))
            AddFieldInfo(New FieldInfo(ViewTypes.Gage, False, 0, "General", "General", True, True))
            AddFieldInfo(New FieldInfo(ViewTypes.Gage, False, 0, "SubmittedTo", "Submitted To", True, True))
            AddFieldInfo(New FieldInfo(ViewTypes.Gage, False, 0, "SubmittedBy", "Submitted By", True, True))
            AddFieldInfo(New FieldInfo(ViewTypes.Gage, False, 0, "DateCal", "Date Calibrated", True, True, OleDbType.VarChar, False, 255))

            'Field info for tblRiskInstruments
            AddFieldInfo(New FieldInfo(ViewTypes.Rin, False, 0, "RINID", String.Empty, True, False, OleDbType.Integer, True, 0))
            AddFieldInfo(New FieldInfo(ViewTypes.Rin, False, 0, "RIN", "RIN", True, True, OleDbType.VarChar, False, 40))
            AddFieldInfo(New FieldInfo(ViewTypes.Rin, False, 0, "RINToolID", "Tool ID", True, True, OleDbType.VarChar, False, 40))
            AddFieldInfo(New FieldInfo(ViewTypes.Rin, False, 0, "RINPartNo", "Part Number", True, True, OleDbType.VarChar, True, 40))
            AddFieldInfo(New FieldInfo(ViewTypes.Rin, False, 0, "RINDescription", "RIN Description", True, True, OleDbType.VarChar, True, 50))
            AddFieldInfo(New FieldInfo(ViewTypes.Rin, False, 0, "Assignee", "Assignee", True, True, OleDbType.VarChar, False, 40))
            AddFieldInfo(New FieldInfo(ViewTypes.Rin, False, 0, "Opened", "Date Opened", True, True))
            AddFieldInfo(New FieldInfo(ViewTypes.Rin, False, 0, "Closed", "Date Closed", True, True))
            AddFieldInfo(New FieldInfo(ViewTypes.Rin, False, 0, "Problem", "Problem", True, True))
            AddFieldInfo(New FieldInfo(ViewTypes.Rin, False, 0, "Actions", "Actions", True, True))
            ' Field info for tblUsers
            AddFieldInfo(New FieldInfo(ViewTypes.User, False, 0, "UserID", String.Empty, True, False, OleDbType.Integer, True, 0))
            AddFieldInfo(New FieldInfo(ViewTypes.User, False, 0, "UserName", "User Name", True, True, OleDbType.VarChar, False, 40))
            AddFieldInfo(New FieldInfo(ViewTypes.User, False, 0, "Email", "Email", True, True, OleDbType.VarChar, False, 255))
            AddFieldInfo(New FieldInfo(ViewTypes.User, False, 0, "Phone", "Phone", True, True, OleDbType.VarChar, False, 255))
            AddFieldInfo(New FieldInfo(ViewTypes.User, False, 0, "Title", "Title", True, True, OleDbType.VarChar, False, 40))
            AddFieldInfo(New FieldInfo(ViewTypes.User, False, 0, "Password", "Password", True, False, OleDbType.VarChar, False, 255))
            AddFieldInfo(New FieldInfo(ViewTypes.User, False, 0, "xmlData", "xmlData", True, False))
            'Field info for tblGroups
            AddFieldInfo(New FieldInfo(ViewTypes.Workgroup, False, 0, "GroupID", String.Empty, True, False, OleDbType.Integer, True, 0))
            AddFieldInfo(New FieldInfo(ViewTypes.Workgroup, False, 0, "GroupName", "Group Name", True, True, OleDbType.VarChar, False, 80))
            AddFieldInfo(New FieldInfo(ViewTypes.Workgroup, False, 0, "GroupDescription", "Group Description", True, True, OleDbType.VarChar, False, 255))
            AddFieldInfo(New FieldInfo(ViewTypes.Workgroup, False, 0, "dbType", "dbType", True, False))
            AddFieldInfo(New FieldInfo(ViewTypes.Workgroup, False, 0, "Access", "Access", True, False, OleDbType.VarChar, False, 255))

        End If
        Return _builtInFields
    End Function

    Private Sub AddFieldInfo(ByVal fi As FieldInfo)
        _builtInFields.Add(fi.ColumnName, fi)
    End Sub

    Friend Shared Function GetTableName(ByVal viewID As ViewTypes) As String
        ' The array is indexed by the enum's integer value, so an out-of-range value throws
        ' IndexOutOfRangeException. Reports and Attachment give an empty string.
        Dim tableNames() As String = {"tblGages", "tblRiskInstruments", "tblUsers", "tblGroups", String.Empty, String.Empty}
        Return tableNames(viewID)
    End Function

    Public ReadOnly Property ViewType() As ViewTypes
        Get
            Return _viewType
        End Get
    End Property

    Public ReadOnly Property ViewName() As String
        Get
            Return _viewName
        End Get
    End Property

    Public ReadOnly Property ViewPrimaryKeyFieldName() As String
        Get
            Return _viewPrimaryKeyFieldName
        End Get
    End Property

    Public ReadOnly Property ViewTitleFieldName() As String
        Get
            Return _viewTitleFieldName
        End Get
    End Property

    Public ReadOnly Property ViewTableName() As String
        Get
            Return _viewTableName
        End Get
    End Property

    Protected Function GetQueryWhereClause(ByVal queryID As Integer) As String
        ' Hands Query the full field dictionary, so it can see every column of the table, not only
        ' the visible ones.
        Return Query.GetWhereClause(queryID, GetAllFields())
    End Function

    Public Overridable Function GetQueriedData(ByVal queryID As Integer, _
        ByVal params As List(Of ParameterGroup)) As DataSet

        ' Always throws here; each subclass that runs queries must supply its own version.
        Throw New NotImplementedException("GetQueriedData must be overridden")
    End Function

    Public Function GetListBoxData() As DataSet
        ' Returns two columns, the primary key and the title field, which is enough to fill a list
        ' of records.
        Dim sql As String = String.Format("SELECT {0}, {1} FROM {2}", _
           _viewPrimaryKeyFieldName, _viewTitleFieldName, _viewTableName)
        Return DataHelper.ExecuteDataset(sql)
    End Function

    Public Function GetCustomQueryList() As DataTable
        ' Builds a separate Query object instead of the cached one from the Query property.
        Dim dbQueries As New Query(Me.ConnectionInfo.ConnectionString)
        Return dbQueries.GetCustomQueryList(_viewType)
    End Function

    Public Function GetCurrentUsersWorkgroupID() As Integer
        ' The current user's ID comes from application settings and is formatted straight into the
        ' SQL. The scalar result is converted with CInt.
        Return CInt(Me.DataHelper.ExecuteScalar(String.Format("Select GroupID from tblUsers Where UserID = {0}", My.Settings.CurrentUserID)))
    End Function

    Private Function GetRecordSQL(ByVal id As Integer) As String
        ' The id is an Integer, so it goes into the SQL unquoted.
        Return String.Format("SELECT * from {0} WHERE {1}={2}", _
          _viewTableName, _viewPrimaryKeyFieldName, id)
    End Function

    Public Function GetRecord(ByVal id As Integer) As DataSet
        Return DataHelper.ExecuteDataset(GetRecordSQL(id))
    End Function

    Public Overridable Function GetReportRecordSQL(ByVal id As Integer) As String
        Throw New NotImplementedException("GetReportRecordSQL must be overridden")
    End Function
    Public Overridable Function GetReportRecord(ByVal id As Integer) As DataSet
        Throw New NotImplementedException("GetReportRecord must be overridden")
    End Function

    Public Overridable Sub Delete(ByVal id As Integer)
        ' Removes the record by primary key. The row count affected is not checked.
        Dim sql As String = String.Format("DELETE FROM {0} WHERE {1}={2}", _
           _viewTableName, _viewPrimaryKeyFieldName, id)
        DataHelper.ExecuteNonQuery(sql)
    End Sub

    Public Overridable Sub Delete(ByVal row As DataRow)
        ' Reads the Original version, because a row in the Deleted state keeps only its original
        ' values; asking for the Current value would throw. An id of zero or less means no delete
        ' is run.
        Dim id As Integer = GetRecordID(row, DataRowVersion.Original)
        If id > 0 Then
            Delete(id)
        End If
    End Sub

    ''' <summary>
    ''' When the key is DBNull, Return Nothing in an Integer function gives 0, so callers can test
    ''' for that value.
    ''' </summary>
    Protected Overridable Function GetRecordID(ByVal row As DataRow, ByVal rowVersion As DataRowVersion) As Integer
        If Convert.IsDBNull(row(_viewPrimaryKeyFieldName, rowVersion)) Then
            Return Nothing
        Else
            Return CInt(row(_viewPrimaryKeyFieldName, rowVersion))
        End If
    End Function

    Public Function GetAllRINs(ByVal GageID As Integer) As DataTable
        ' Only columns from tblRiskInstruments are selected (A.*). The gage table is used only to
        ' match RINToolID against ToolID.
        Dim Leftjoin As String = "SELECT A.* FROM tblRiskInstruments as A LEFT OUTER JOIN tblGages As B ON A.RINToolID = B.ToolID"
        ' Picks the RIN records whose RINToolID equals the ToolID of the given gage.
        Dim sql As String = String.Format("{1} WHERE RinToolID IN (SELECT ToolID FROM tblGages WHERE GageID = {0})", GageID, Leftjoin)
        Return DataHelper.ExecuteDatatable(sql)
    End Function

    ''' <summary>
    ''' On success, returns the new record's ID, writes it into the row's key column and copies it
    ''' to NewRecordID. If no command can be built, or an exception is raised and shown in a message
    ''' box, the result is 0; Update(tbl) tests for that 0.
    ''' </summary>
    Public Overridable Function Insert(ByVal row As DataRow) As Integer
        Dim newId As Integer
        ' GetInsertCommand may return Nothing. In that case nothing is executed and newId keeps
        ' its default of 0.
        Dim cmd As OleDbCommand = DataHelper.GetInsertCommand(row, _viewTableName)
        Try
            If Not IsNothing(cmd) Then
                newId = DataHelper.ExecuteInsertQuery(cmd)
                row(_viewPrimaryKeyFieldName) = newId
                ' The row takes the values the table gave the record (its defaults): under Mono a
                ' bound number box left empty fails every validation, and so every command.
                Dim saved As DataTable = GetRecord(newId).Tables(0)
                For Each column As DataColumn In row.Table.Columns
                    ' Only columns that are DBNull in the row and exist in the stored record are
                    ' filled, so values the user typed are kept.
                    If saved.Rows.Count > 0 AndAlso saved.Columns.Contains(column.ColumnName) AndAlso IsDBNull(row(column)) Then row(column) = saved.Rows(0)(column.ColumnName)
                Next
                ' Kept in a field so callers can read the ID of the latest insert through
                ' NewRecordID after this call returns.
                _NewRecordID = newId
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' For the User view, GenerateUserXMLSettings is called with newId inside the Finally
            ' block, so it runs whether or not the insert succeeded.
            If _viewType = ViewTypes.User Then
                GenerateUserXMLSettings(newId, My.Settings.DatabasePath, False)
            End If
        End Try
        Return newId
    End Function

    ''' <summary>
    ''' Always returns True when it returns at all. Any exception from building or running the
    ''' command reaches the caller, and Update(tbl) catches it there.
    ''' </summary>
    Public Overridable Function Update(ByVal row As DataRow) As Boolean
        Dim cmd As OleDbCommand = DataHelper.GetUpdateCommand(row, _viewTableName)
        DataHelper.ExecuteNonQuery(cmd)
        Return True
    End Function

    Private _NewRecordID As Integer

    Public Property NewRecordID() As Integer
        Get
            Return _NewRecordID
        End Get
        Set(ByVal value As Integer)
            _NewRecordID = value
        End Set
    End Property

    ''' <summary>
    ''' Visits each row of the table and acts on its RowState: Added rows are inserted, Deleted rows
    ''' are removed under per-table rules, and Modified rows are updated. Unchanged and Detached
    ''' rows are skipped. Returns False when an insert fails, a gage delete is refused, or an
    ''' exception occurs.
    ''' </summary>
    Public Overridable Function Update(ByVal tbl As DataTable) As Boolean
        Dim DeletedRecords As New List(Of Integer)
        Dim Success As Boolean = True
        Dim bRefreshRinView As Boolean = False
        Try
            For Each row As DataRow In tbl.Rows
                If Not IsNothing(row) Then
                    Select Case row.RowState
                        Case DataRowState.Added
                            ' A failed insert has shown its message and returns 0: the row stays
                            ' unsaved.
                            If Insert(row) = 0 Then Return False
                            ' Accepting the row after a successful insert marks it Unchanged, so a
                            ' second call will not insert it again.
                            row.AcceptChanges()
                        Case DataRowState.Deleted
                            ' Deleted rows are not accepted one by one inside this loop. Accepting
                            ' a deleted row removes it from the Rows collection being enumerated,
                            ' so the table is accepted once after the loop instead.
                            bRefreshRinView = True
                            If _viewTableName = "tblGages" Then
                                Dim dt As DataTable = GetAllRINs(GetRecordID(row, DataRowVersion.Original))
                                Dim UserLevels As String = My.Settings.CurrentUserAccess
                                If Not String.IsNullOrEmpty(UserLevels) Then
                                    ' The fifth character of CurrentUserAccess decides this. When
                                    ' it is 0, a gage that still has linked RIN records is not
                                    ' deleted; otherwise the gage is deleted and the RIN view on
                                    ' frmMain is refreshed. With an empty access string, no branch
                                    ' deletes anything.
                                    If CDbl(UserLevels.Substring(4, 1)) = 0 Then
                                        If dt.Rows.Count > 0 Then
                                            ' RejectChanges reverts every pending change in the
                                            ' whole table, not just this row, before the refusal
                                            ' is shown.
                                            tbl.RejectChanges()
                                            MsgBox(LanguageSupport.GetText("t000131"), MsgBoxStyle.Information, LanguageSupport.GetText("t000003"))
                                            Return False
                                        End If
                                        Delete(GetRecordID(row, DataRowVersion.Original))
                                    Else
                                        Delete(GetRecordID(row, DataRowVersion.Original))
                                        Call frmMain.RinView1.RefreshData()
                                    End If
                                End If
                            ElseIf _viewTableName = "tblGroups" Then
                                ' Deleting the current user's own workgroup is refused. The stored
                                ' GroupID is converted to Short and compared with the deleted
                                ' row's original key.
                                Dim id As Short = CShort(Me.GetCurrentUsersWorkgroupID)
                                Dim GrpID As Integer = GetRecordID(row, DataRowVersion.Original)
                                If GrpID = id Then
                                    tbl.RejectChanges()
                                    MsgBox("You cannot delete the workgroup that you are a member of.")
                                Else
                                    Delete(GetRecordID(row, DataRowVersion.Original))
                                End If
                            ElseIf _viewTableName = "tblUsers" Then
                                Dim UserID As Integer = GetRecordID(row, DataRowVersion.Original)
                                ' Deleting one's own user record is refused. The row key is
                                ' compared with the CurrentUserID setting converted to Double.
                                If UserID = CDbl(My.Settings.CurrentUserID) Then
                                    tbl.RejectChanges()
                                    MsgBox("You cannot delete your user record.")
                                Else
                                    Delete(GetRecordID(row, DataRowVersion.Original))
                                End If
                            Else
                                Delete(GetRecordID(row, DataRowVersion.Original))
                            End If
                        Case DataRowState.Modified
                            ' For gages, history must be written before Update. CheckForHistory
                            ' compares the row with the values still stored in tblGages, and after
                            ' Update those stored values would already match.
                            If _viewTableName = "tblGages" Then
                                CheckForHistory(row)
                            End If
                            Call Update(row)
                            Call row.AcceptChanges()
                    End Select
                End If
            Next
        Catch ex As Exception
            ' Only pending in-memory changes are reverted here. Rows already written and accepted
            ' stay accepted, and database writes already made are not undone.
            tbl.RejectChanges()
            MsgBox(ex.Message)
            Success = False
        End Try
        If bRefreshRinView Then
            ' Removes the rows still marked Deleted from the table, so the grid matches the
            ' database after the deletes.
            tbl.AcceptChanges()
        End If
        ' Runs whenever the method reaches its end, whether the loop succeeded or ended in the
        ' Catch block.
        MessageBoxManager.Unregister()
        Return Success
    End Function


    'Writes history entries when the calibration due date or the current
    'status of a gage differs from the value stored in the gages table
    Private Sub CheckForHistory(ByVal dr As DataRow)
        ' GageID is read as a String and later placed unquoted in the history insert.
        Dim GageID As String = CType(dr("GageID"), String)
        Dim ToolID As String = CType(dr("ToolID"), String)
        ' Uses a new DataHelper built from MyGlobals.ConnectionString instead of this view's
        ' DataHelper property.
        Dim dh As New DataHelper(MyGlobals.ConnectionString)
        ' The stored values are looked up by the row's ToolID, with apostrophes doubled for the
        ' SQL literal. If no row matches, no history is written.
        Dim dt As DataRow = dh.ExecuteDataRow("Select CalibrationDue, CurrentStatus from tblGages Where ToolID = '" & HandleApostropheValues(ToolID) & "'")
        Dim [Event] As String = String.Empty
        Dim strDesc As String

        If Not dt Is Nothing Then
            ' A DateTime set to Nothing is DateTime.MinValue. So when both the stored and the new
            ' due date are DBNull, both stay MinValue, compare equal, and no due-date entry is
            ' written.
            Dim orignalDueDate As DateTime = Nothing
            Dim changedDueDate As DateTime = Nothing
            ' -1 stands for a null status on either side. A change from null to 2 is therefore
            ' seen as -1 against 2, and the status-2 text is written.
            Dim origStatus As Integer = -1
            Dim changedStatus As Integer = -1
            If Not IsDBNull(dt("CalibrationDue")) Then
                orignalDueDate = CType(dt("CalibrationDue"), DateTime)
            End If
            If Not IsDBNull(dt("CurrentStatus")) Then
                origStatus = CType(dt("CurrentStatus"), Integer)
            End If

            If Not IsDBNull(dr("CalibrationDue")) Then
                changedDueDate = CType(dr("CalibrationDue"), DateTime)
            End If
            If Not IsDBNull(dr("CurrentStatus")) Then
                changedStatus = CInt(dr("CurrentStatus"))
            End If

            If Not orignalDueDate.Equals(changedDueDate) Then
                ' Picks one of three message forms. The stored date is blank, or the new date is
                ' blank, or both are set; each blank side is shown by a placeholder argument
                ' instead of a date.
                If IsDBNull(dt("CalibrationDue")) Then
                    strDesc = String.Format(LanguageSupport.GetText("t000369"), My.Settings.CurrentUser, vbCrLf, ToolID, "{blank}", changedDueDate.ToShortDateString)
                Else
                    If IsDBNull(dr("CalibrationDue")) Then
                        strDesc = String.Format(LanguageSupport.GetText("t000369"), My.Settings.CurrentUser, vbCrLf, ToolID, orignalDueDate.ToShortDateString, "{no due date}")
                    Else
                        strDesc = String.Format(LanguageSupport.GetText("t000369"), My.Settings.CurrentUser, vbCrLf, ToolID, orignalDueDate.ToShortDateString, changedDueDate.ToShortDateString)
                    End If
                End If
                ' The event date is today's short date string in quotes, and the message text has
                ' its apostrophes doubled.
                [Event] = String.Format("Insert into tblHistory(GageID, EventDate, Event)  Values({0}, '{1}', '{2}')", _
                           GageID, DateTime.Now.ToShortDateString, HandleApostropheValues(strDesc))

                dh.ExecuteNonQuery([Event])
            End If
            If Not origStatus.Equals(changedStatus) Then
                ' Statuses 0 to 3 each pick their own message text id. The insert has the same
                ' form as the due-date entry.
                Select Case changedStatus
                    Case CInt("0")
                        strDesc = String.Format(LanguageSupport.GetText("t000365"), My.Settings.CurrentUser, vbCrLf, ToolID)
                        [Event] = String.Format("Insert into tblHistory(GageID, EventDate, Event)  Values({0}, '{1}', '{2}')", _
                                    GageID, DateTime.Now.ToShortDateString, HandleApostropheValues(strDesc))
                    Case CInt("1")
                        strDesc = String.Format(LanguageSupport.GetText("t000366"), My.Settings.CurrentUser, vbCrLf, ToolID)
                        [Event] = String.Format("Insert into tblHistory(GageID, EventDate, Event)  Values({0}, '{1}', '{2}')", _
                           GageID, DateTime.Now.ToShortDateString, HandleApostropheValues(strDesc))
                    Case CInt("2")
                        strDesc = String.Format(LanguageSupport.GetText("t000367"), My.Settings.CurrentUser, vbCrLf, ToolID)
                        [Event] = String.Format("Insert into tblHistory(GageID, EventDate, Event)  Values({0}, '{1}', '{2}')", _
                           GageID, DateTime.Now.ToShortDateString, HandleApostropheValues(strDesc))
                    Case CInt("3")
                        strDesc = String.Format(LanguageSupport.GetText("t000368"), My.Settings.CurrentUser, vbCrLf, ToolID)
                        [Event] = String.Format("Insert into tblHistory(GageID, EventDate, Event)  Values({0}, '{1}', '{2}')", _
                           GageID, DateTime.Now.ToShortDateString, HandleApostropheValues(strDesc))
                End Select
                ' A row with no status (Null) has no status event to write.
                If changedStatus >= 0 Then dh.ExecuteNonQuery([Event])
            End If
        End If

    End Sub

    ''' <summary>
    ''' Adds one condition to an SQL statement, checking the cases in order. If the text contains "
    ''' where ", the condition and an AND go right after the WHERE keyword, ahead of the existing
    ''' conditions. Otherwise, if it contains " order by ", a WHERE clause goes just before it.
    ''' Otherwise a WHERE clause is appended at the end. A fieldType other than Date, String or
    ''' Integer leaves the statement unchanged.
    ''' </summary>
    Public Function BuildQueryParameter(ByVal [field] As String, ByVal value As String, ByVal sqlStatement As String, ByVal oper As String, ByVal fieldType As String) As Object
        Dim pos As Integer
        Dim orderpos As Integer
        If sqlStatement.ToLower.Contains(" where ") Then
            ' pos points just past "where " (five letters plus a space). Example: "SELECT * FROM
            ' tblGages WHERE A=1", with ToolID, X, "=" and "String", becomes "SELECT * FROM
            ' tblGages WHERE  (ToolID = 'X') AND A=1".
            pos = (sqlStatement.ToLower.IndexOf("where") + 6)
            Select Case fieldType
                Case "Date"
                    ' Dates go between # signs, the Access date literal form. CheckDateValue
                    ' throws ArgumentException for text that is not a date, and that exception
                    ' reaches the caller.
                    sqlStatement = sqlStatement.Insert(pos, String.Format(" ({0} {2} #{1}#) AND ", [field], CheckDateValue(value), oper))
                Case "String"
                    sqlStatement = sqlStatement.Insert(pos, String.Format(" ({0} {2} '{1}') AND ", [field], HandleApostropheValues(value), oper))
                Case "Integer"
                    ' Numbers are inserted unquoted after CheckNumericValue accepts them. Anything
                    ' else throws ArgumentException before the SQL is changed.
                    sqlStatement = sqlStatement.Insert(pos, String.Format(" ({0} {2} {1}) AND ", [field], CheckNumericValue(value), oper))
            End Select
        ElseIf sqlStatement.ToLower.Contains(" order by ") Then
            orderpos = sqlStatement.ToLower.IndexOf(" order by ")
            Select Case fieldType
                Case "Date"
                    sqlStatement = sqlStatement.Insert(orderpos, String.Format(" WHERE ({0} {2} #{1}#) ", [field], CheckDateValue(value), oper))
                Case "String"
                    sqlStatement = sqlStatement.Insert(orderpos, String.Format(" WHERE ({0} {2} '{1}') ", [field], HandleApostropheValues(value), oper))
                Case "Integer"
                    sqlStatement = sqlStatement.Insert(orderpos, String.Format(" WHERE ({0} {2} {1}) ", [field], CheckNumericValue(value), oper))
            End Select
        Else
            Select Case fieldType
                Case "Date"
                    sqlStatement = sqlStatement & String.Format(" WHERE {0} {2} #{1}#", [field], CheckDateValue(value), oper)
                Case "String"
                    sqlStatement = sqlStatement & String.Format(" WHERE {0} {2} '{1}'", [field], HandleApostropheValues(value), oper)
                Case "Integer"
                    sqlStatement = sqlStatement & String.Format(" WHERE {0} {2} {1}", [field], CheckNumericValue(value), oper)
            End Select
        End If
        Return sqlStatement
    End Function

    Shared Function HandleApostropheValues(ByVal Value As String) As String
        ' Doubling each single quote keeps it inside an SQL string literal; for example, it's
        ' becomes it''s.
        Return Replace(Value, "'", "''")
    End Function

    ''' <summary>
    ''' Accepts text that parses as a date in either the current culture or the invariant culture.
    ''' Text containing # is refused, because that sign closes the date literal. The original text
    ''' is returned, not a normalized date, so the database parses it again.
    ''' </summary>
    Private Shared Function CheckDateValue(ByVal value As String) As String
        Dim d As DateTime
        If Not IsNothing(value) AndAlso Not value.Contains("#") AndAlso _
            (DateTime.TryParse(value, Globalization.CultureInfo.CurrentCulture, Globalization.DateTimeStyles.None, d) OrElse _
             DateTime.TryParse(value, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d)) Then
            Return value
        End If
        Throw New ArgumentException("The value is not a valid date.", "value")
    End Function

    Private Shared Function CheckNumericValue(ByVal value As String) As String
        Dim n As Decimal
        ' Uses NumberStyles.Float with the invariant culture, which allows a sign, a decimal point
        ' and an exponent but no group separator. So "12.5" and "1e3" pass, while "12,5" throws.
        If Not IsNothing(value) AndAlso Decimal.TryParse(value, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, n) Then
            Return value
        End If
        Throw New ArgumentException("The value is not a valid number.", "value")
    End Function

    ''' <summary>
    ''' Moves any ORDER BY tail aside, adds the null test with AND when the text already contains
    ''' "where" and with Where otherwise, then puts the tail back. Example: "SELECT * FROM t ORDER
    ''' BY A" with field B and True gives "SELECT * FROM t Where B is Null ORDER BY A".
    ''' </summary>
    Public Function BuildQueryParameterIsNull(ByVal [field] As String, ByVal sql As String, ByVal IsNull As Boolean) As String
        Dim oper As String = "is Null"
        If Not IsNull Then
            oper = " is Not Null"
        End If

        Dim order As String = String.Empty
        If sql.ToLower.Contains("order by") Then
            order = sql.Substring(sql.ToLower.IndexOf("order by"))
            ' The - 1 also drops the character just before "order by", normally the space that
            ' separates it.
            sql = sql.Substring(0, sql.ToLower.IndexOf("order by") - 1)
        End If
        If sql.ToLower.Contains("where") Then
            sql = sql & String.Format(" AND {0} {1} ", [field], oper)
        Else
            sql = sql & String.Format(" Where {0} {1} ", [field], oper)
        End If
        sql &= order
        Return sql
    End Function

    ''' <summary>
    ''' Assumes any ORDER BY is at the end of the statement, so an extra sort key is appended after
    ''' a comma. Otherwise a new Order By clause is added.
    ''' </summary>
    Public Function AddOrderBy(ByVal sql As String, ByVal NewOrder As String) As String
        If sql.ToLower.Contains("order by") Then
            sql = sql & ", " & NewOrder
        Else
            sql = sql & " Order By " & NewOrder
        End If
        Return sql
    End Function

    ''' <summary>
    ''' Orders fields by DisplayIndex, ascending; GetVisibleViewFields and GetFullViewFields both
    ''' sort with it.
    ''' </summary>
    Private Class FieldInfoSortComparer
        Implements IComparer(Of FieldInfo)
        Public Function Compare(ByVal x As FieldInfo, ByVal y As FieldInfo) As Integer Implements System.Collections.Generic.IComparer(Of FieldInfo).Compare
            Return x.DisplayIndex.CompareTo(y.DisplayIndex)
        End Function
    End Class

End Class
