Imports System.Data.OleDb
Imports System.Globalization
Imports System.Threading

Public Class ClsDataAccess
    Dim connprj As OleDbConnection
    Dim strUpdate As String = ""
    ''' <summary>
    ''' Set only by GetLastlanguage, so that method must run before UpdateLangauge, whose connection
    ''' otherwise has an empty connection string and fails to open.
    ''' </summary>
    Dim strConn As String = ""
    Private objHelper As DataHelper
    Sub UpdateLangauge(ByRef strLanguageVal As String)
        connprj = New OleDbConnection(strConn)
        ' Only the row with id 2 is rewritten; if no such row exists, the update affects zero rows
        ' and raises no error.
        strUpdate = "Update tblSetLanguage set [language]='" + strLanguageVal + "' where id=2"
        objHelper = New DataHelper(strUpdate = "Update tblSetLanguage set [language]='" + strLanguageVal + "' where id=2")
        ' strUpdate was just set to a non-empty statement, so this branch is always taken.
        If strUpdate <> "" Then
            Dim objCmd As OleDbCommand = New OleDbCommand(strUpdate, connprj)
            objCmd.CommandType = CommandType.Text
            connprj.Open()
            objCmd.ExecuteNonQuery()
            connprj.Close()
        End If
    End Sub

    Public Sub GetLastlanguage(ByVal connStr As String)
        Dim objdt As New DataTable
        ' Kept in the field so a later UpdateLangauge call reuses the same database.
        strConn = connStr
        connprj = New OleDbConnection(connStr)
        ' With no WHERE or ORDER BY, the first row is whichever one the provider returns first,
        ' not necessarily id 2.
        strUpdate = "select [language] from tblSetLanguage"
        If strUpdate <> "" Then
            Dim objCmd As OleDbCommand = New OleDbCommand(strUpdate, connprj)
            objCmd.CommandType = CommandType.Text
            connprj.Open()
            Try
                Dim objAdp As New OleDbDataAdapter(objCmd)
                objAdp.Fill(objdt)
                If objdt.Rows.Count > 0 Then
                    ' Only the first row is used. With no rows, clsGlobal.sellang keeps its earlier
                    ' value.
                    clsGlobal.sellang = objdt.Rows(0)("language").ToString()
                End If
            Finally
                ' Runs even when Fill throws, so the connection is closed before the exception
                ' propagates.
                connprj.Close()
            End Try
        End If
    End Sub

    Public Sub ShowLanguage(ByVal strLastLanguage As String)
        ' CurrentCulture drives date and number formatting, and CurrentUICulture picks the
        ' resource strings. Only the calling thread changes, and an unknown culture name throws.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo(strLastLanguage)
        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(strLastLanguage)
       

    End Sub

End Class
