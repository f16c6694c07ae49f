''' <summary>
''' Manages workgroups in tblGroups and membership via tblUsers.GroupID, building SQL that
''' DataHelper runs. GetQueriedData starts from every group and appends each non-built-in parameter
''' group's WHERE clause, joining later ones with AND after cutting the clause's first seven
''' characters. Deleting a group first nulls its users' GroupID, then removes its row. UpdateWGUsers
''' applies a user table's pending changes: an added row moves that user into the group, after
''' confirmation if they already have one, and a deleted row clears the user's group. GetGroupID
''' returns 0 when no group has the name.
''' </summary>
Public Class Workgroup
    Inherits ViewDataBase
    Public Enum BuiltInQueries

        'Most built-in views don't carry queries. Left for reference
        all = 0
    End Enum

    Public Sub New(connectionInfo As ConnectionInfo)
        MyBase.New(connectionInfo, ViewTypes.Workgroup, "Workgroup", "tblGroups", "GroupID", "GroupName")

    End Sub

    Public Overrides Function GetQueriedData(queryID As Integer, params As List(Of ParameterGroup)) As System.Data.DataSet
        Dim sql As String = "SELECT * from " & "tblGroups" & " "

        If (params IsNot Nothing) Then
            For Each paramGroup As ParameterGroup In params
                Select Case paramGroup.QueryID
                    Case ParameterGroup.QueryTemplateType.BuiltIn
                    Case Else
                        Dim clause As String = GetQueryWhereClause(paramGroup.QueryID)

                        If sql.Contains("WHERE") Then
                            'replace the WHERE with AND
                            Dim clauseConjunction As String = clause.Remove(0, 7)
                            sql &= " AND " & clauseConjunction
                        Else
                            sql &= GetQueryWhereClause(paramGroup.QueryID)
                        End If

                End Select
            Next
        End If
        Return DataHelper.ExecuteDataset(sql)
    End Function

    Public Overrides Sub Delete(row As System.Data.DataRow)
        Dim groupID As Integer = CType(row.Item("GroupID", DataRowVersion.Original), Integer)
    End Sub

    Public Overrides Sub Delete(GroupID As Integer)
        Dim sql As String
        Dim sqlList As New List(Of String)
        sql = String.Empty

        'Delete references of GroupID from tblUsers (Set it to NULL) 
        sql = String.Format("UPDATE tblUsers SET GroupID = NULL WHERE GroupID = {0}", GroupID)
        DataHelper.ExecuteNonQuery(sql)

        'Delete from tblGroups
        sql = String.Format("DELETE FROM {0} WHERE {1}={2}", "tblGroups", "GroupID", GroupID)
        DataHelper.ExecuteNonQuery(sql)

    End Sub

    Function GetUserWorkgroups(UserID As Integer) As DataSet
        'the WG info of that user
        Dim sql As String = String.Format("SELECT tblGroups.GroupID, tblGroups.GroupName FROM tblUsers INNER JOIN tblGroups ON tblUsers.GroupID = tblGroups.GroupID WHERE [tblUsers].[UserID] = {0}", UserID)
        Return DataHelper.ExecuteDataset(sql)
    End Function

    Function GetUserWorkgroup(UserID As Integer) As DataRow
        'the WG info of that user
        Dim sql As String = String.Format("SELECT tblGroups.GroupID, tblGroups.GroupName FROM tblUsers INNER JOIN tblGroups ON tblUsers.GroupID = tblGroups.GroupID WHERE [tblUsers].[UserID] = {0}", UserID)
        Return DataHelper.ExecuteDataRow(sql)
    End Function

    Function GetGroupInfo(GroupID As Integer) As DataRow
        Dim sql As String = String.Format("SELECT tblGroups.Access, tblGroups.GroupName FROM tblGroups Where GroupID = {0}", GroupID)
        Return DataHelper.ExecuteDataRow(sql)
    End Function

    Function GetUserWorkgroupAll(GroupID As Integer) As DataSet
        'the WG info of that group
        Dim sql As String = String.Format("SELECT tblGroups.GroupID, tblGroups.GroupName, tblGroups.GroupDescription, tblGroups.Access FROM tblGroups Where GroupID = {0}", GroupID)
        Return DataHelper.ExecuteDataset(sql)
    End Function

    Public Function GetWorkgroupUsers(WorkgroupID As Integer) As DataSet
        Dim user As New User(ConnectionInfo)
        Return user.GetWorkgroupUsers(WorkgroupID)
    End Function

    Public Function DeleteUserWG(UserID As Integer) As Boolean
        'remove user from WorkGroups
        Dim sql As String = String.Format("UPDATE tblUsers SET GroupID = NULL Where UserID = {0}", UserID)
        'returns 0 or 1
        Return (DataHelper.ExecuteNonQuery(sql) > 0)
    End Function

    Public Sub UpdateWGUsers(ByVal GroupID As Integer, userDS As DataSet)
        Dim removedUserTable As DataTable = userDS.Tables(0).GetChanges

        If Not IsNothing(removedUserTable) Then
            For Each row As DataRow In removedUserTable.Rows
                'Use row.state to determine how to update the tblUSers table
                Dim userName As String
                Dim userWG As String
                Dim wgName As String
                Dim wgRow As DataRow
                Dim wgAccess As String
                Dim UserID As Integer
                Dim uWGrow As DataRow

                UserID = CInt(row.Item("UserID", If(row.RowState = DataRowState.Deleted, DataRowVersion.Original, DataRowVersion.Current)))
                uWGrow = Me.UserIsinWG(UserID)
                Dim uRow As DataRow
                uRow = MyGlobals.User.GetUserInfo(UserID)
                userName = uRow("UserName").ToString
                userWG = uRow("GroupName").ToString
                wgRow = GetGroupInfo(GroupID)
                wgName = wgRow("GroupName").ToString
                wgAccess = wgRow("Access").ToString

                If row.RowState = DataRowState.Added Then
                    ' this may be an adding new drop down list
                    If Not uWGrow.IsNull("GroupID") AndAlso Not uWGrow("GroupID") Is Nothing Then
                        MessageBoxManager.OK = LanguageSupport.GetText("t000108")
                        MessageBoxManager.Register()
                        If MessageBox.Show(String.Format(LanguageSupport.GetText("t000136"), userName, userWG, vbCrLf, wgName), LanguageSupport.GetText("t000003"), MessageBoxButtons.OKCancel) = DialogResult.OK Then
                            MessageBoxManager.Unregister()
                            Me.AddUsertoWorkgroup(GroupID, UserID)


                            'update the Ribbon if logged In user was moved.
                            If Authentication.AuthenticatedUser = userName Then
                                'change it together with tblUsers
                                My.Settings.CurrentUserAccess = wgAccess
                            End If

                        End If
                    Else
                        'user is not assigned to a WG
                        Me.AddUsertoWorkgroup(GroupID, UserID)

                        'update the Ribbon if logged In user was moved.
                        If Authentication.AuthenticatedUser = userName Then
                            'change it together with tblUsers
                            My.Settings.CurrentUserAccess = wgAccess
                        End If

                    End If
                    MessageBoxManager.Unregister()
                ElseIf row.RowState = DataRowState.Deleted Then
                    Dim origUID As Integer
                    origUID = CInt(row.Item("UserID", DataRowVersion.Original))
                    Me.DeleteUserfromWorkgroup(origUID)
                End If
                MessageBoxManager.Unregister()
            Next
            MessageBoxManager.Unregister()
        End If
    End Sub

    Function UserIsinWG(UserID As Integer) As DataRow
        Dim sql As String = String.Format("SELECT GroupID FROM tblUsers Where UserID = {0}", UserID)
        Return DataHelper.ExecuteDataRow(sql)
    End Function

    Sub AddUsertoWorkgroup(GroupID As Integer, UserID As Integer)
        Dim sql As String = String.Format("UPDATE tblUsers SET GroupID = {0} WHERE UserID = {1}", GroupID, UserID)
        DataHelper.ExecuteNonQuery(sql)
    End Sub

    Sub DeleteUserfromWorkgroup(UserID As Integer)
        Dim sql As String = String.Format("UPDATE tblUsers SET GroupID = NULL WHERE UserID = {0}", UserID)
        DataHelper.ExecuteNonQuery(sql)
    End Sub

    Function SelectAllWorkgroups() As DataTable
        'NOTE: I removed all options underneath WG to make it easier to set a user as an admin. Value assignment is where it belongs now
        Dim sql As String = String.Format("SELECT tblGroups.GroupID, tblGroups.GroupName, tblGroups.GroupDescription FROM tblGroups")
        Return DataHelper.ExecuteDatatable(sql)
    End Function

    Public Function GetGroupID(GroupName As String) As Integer
        Dim sql As String = "SELECT GroupID FROM tblGroups WHERE GroupName = ?"
        Dim result As Object
        Dim paras As New List(Of OleDb.OleDbParameter)
        Dim allGrCt As Integer

        'get group ID for specific WG
        paras.Add(DataHelper.GetParameter("GroupName", GroupName, False))
        result = DataHelper.ExecuteScalar(sql, paras.ToArray)


        If Not IsNothing(result) AndAlso Not Convert.IsDBNull(result) Then
            Return CInt(result)
        End If

        Return allGrCt
    End Function
End Class
