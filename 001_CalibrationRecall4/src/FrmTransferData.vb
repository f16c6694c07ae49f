' Copies rows from a Jet database file the user picks into the program's own database, through
' MyGlobals.ConnectionString. Confirming a file in the dialog lists its user tables, and selecting
' a list item previews that table in the grid. Button1 opens the picked file on the shared conn
' field and hands control to InsertAll. InsertAll sends each checked table name to
' AllSelectTableData to read it, and AllInsertTableData then writes the rows over connprj. The
' conn field is replaced by each of GetTable, the preview handler and Button1_Click, and errors in
' the transfer are appended to a log file in the temp folder.
Imports System.Data.OleDb

Public Class FrmTransferData
    ''' <summary>
    ''' Connection to the picked file, rebuilt from txtFile each time it is needed;
    ''' AllSelectTableData relies on Button1_Click having opened it first.
    ''' </summary>
    Dim conn As OleDbConnection
    ''' <summary>
    ''' Connection to the program's database, created per table in AllInsertTableData and opened and
    ''' closed around each single insert.
    ''' </summary>
    Dim connprj As OleDbConnection

    Sub New()
        ' The language from the "lang" setting is applied before the controls are created.
        MyGlobals.ShowLanguage(SharedSettings.Value("lang"))

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' The path goes into the connection string as typed, trimmed only, e.g. " C:\old\cal.mdb "
    ''' gives DATA SOURCE=C:\old\cal.mdb.
    ''' </summary>
    Public Function SetConnection() As String
        Dim sType As String = ""
        Dim sSource As String = ""

        sSource = txtFile.Text.Trim.ToString()
        sType = "PROVIDER=Microsoft.Jet.OLEDB.4.0;DATA SOURCE=" & sSource & ";Persist Security Info=False;"
        Return sType

    End Function

    ''' <summary>
    ''' Opens the picked file so the commands that AllSelectTableData builds on conn can run.
    ''' InsertAll copies whatever items are checked, so the chkAll state does not change what is
    ''' copied. Errors from opening or reading land in the Catch, while AllInsertTableData catches
    ''' its own insert errors.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim DT As New DataTable
        Dim tablename As String = ""
        Try
            conn = New OleDbConnection(SetConnection())
            conn.Open()
            If chkAll.Checked = True Then
                InsertAll()
            Else
                InsertAll()
            End If

        Catch ex As Exception
            WriteTextFileforException(ex.Message)
            MessageBox.Show(ex.Message.ToString(), "Data Transfer", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The chosen file is handled in OpenFile_FileOk, which runs only when the user confirms a
    ''' file.
    ''' </summary>
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        OpenFile.Title = "Select a file"
        OpenFile.InitialDirectory = "C:\"
        OpenFile.Filter = "Database File (*.mdb)|*.mdb|AllFiles (*.*)|*.*"
        OpenFile.ShowDialog()
    End Sub

    Private Sub OpenFile_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFile.FileOk
        Dim myStream As System.IO.Stream
        ' Opening and at once closing the stream shows the file can be read before its path is
        ' used.
        myStream = OpenFile.OpenFile()
        txtFile.Text = OpenFile.FileName.ToString()

        If (Not (myStream) Is Nothing) Then
            myStream.Close()
        End If
        ' txtFile is set above because GetTable builds its connection from it. A file that is no
        ' database is reported and leaves the list empty.
        Try
            GetTable()
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString(), "Data Transfer", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End Try
        chkAll.Enabled = True
    End Sub
    ''' <summary>
    ''' Reads the file's table list from the OLE DB schema, with no restrictions, and lists every
    ''' name that does not start with "MSys", the prefix of Access system tables. The list is
    ''' cleared first, so a new file replaces the old names.
    ''' </summary>
    Public Sub GetTable()
        Dim dtTable As DataTable
        dtTable = New DataTable
        Dim Pass As Object() = New Object() {}
        Dim j As Integer
        Dim StrTable As String = ""
        Dim InStr As String = ""
        chklstTable.Items.Clear()
        conn = New OleDbConnection(SetConnection)
        conn.Open()
        dtTable = conn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, Pass)
        For j = 0 To dtTable.Rows.Count - 1
            StrTable = dtTable.Rows(j)("TABLE_NAME").ToString
            ' Math.Min keeps Substring in range for short names, e.g. "Log" gives "Log" where
            ' Substring(0, 4) would throw.
            InStr = StrTable.Substring(0, Math.Min(4, StrTable.Length))
            If InStr <> "MSys" Then
                chklstTable.Items.Add(dtTable.Rows(j)("TABLE_NAME").ToString)
            End If
        Next

    End Sub
    ''' <summary>
    ''' Checks or unchecks every listed item and enables or disables Button1 to match; with an empty
    ''' list the loop does not run and Button1 keeps its state.
    ''' </summary>
    Private Sub chkAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAll.CheckedChanged
        Dim i As Integer
        Dim j As Integer
        If chkAll.Checked = True Then
            For i = 0 To chklstTable.Items.Count - 1
                chklstTable.SetItemChecked(i, True)
                Button1.Enabled = True
            Next

        Else
            For j = 0 To chklstTable.Items.Count - 1
                chklstTable.SetItemChecked(j, False)
                Button1.Enabled = False
            Next
        End If

    End Sub

    ''' <summary>
    ''' Preview: any selection enables Button1. Groups, Reports and Users use the same fixed column
    ''' lists that AllSelectTableData uses, the other known tables use all columns, and any other
    ''' name clears the grid.
    ''' </summary>
    Private Sub chklstTable_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chklstTable.SelectedIndexChanged
        Button1.Enabled = True
        Dim DT As New DataTable
        Dim Strselquery As String = ""
        ' Clearing the list (Reset, another file) leaves no item selected.
        If chklstTable.SelectedItem Is Nothing Then Exit Sub
        ' A fresh connection replaces the shared conn field and is closed at the end of this
        ' handler.
        conn = New OleDbConnection(SetConnection())
        conn.Open()
        If (chklstTable.SelectedItem.ToString() = "Groups") Then
            Strselquery = "select GroupID,Access,GroupName from Groups"
        ElseIf (chklstTable.SelectedItem.ToString() = "Reports") Then
            Strselquery = "select ReportTitle,ReportFilename,ReportType from Reports"

        ElseIf (chklstTable.SelectedItem.ToString() = "Users") Then
            Strselquery = "select UserID,UserName,Title,Password from Users"

        ElseIf (chklstTable.SelectedItem.ToString() = "Custodians") Then
            Strselquery = "select * from Custodians"
        ElseIf (chklstTable.SelectedItem.ToString() = "Gages") Then
            Strselquery = "select * from Gages"
        ElseIf (chklstTable.SelectedItem.ToString() = "History") Then
            Strselquery = "select * from History"
        ElseIf (chklstTable.SelectedItem.ToString() = "Risk Instruments") Then
            Strselquery = "select * from [Risk Instruments]"
        End If
        If Strselquery <> "" Then
            Dim cmdSel As New OleDbCommand(Strselquery, conn)
            cmdSel.CommandType = CommandType.Text
            Dim daGrid As OleDbDataAdapter
            daGrid = New OleDbDataAdapter(cmdSel)
            ' A table without the expected columns is reported, and the connection still closed.
            Try
                daGrid.Fill(DT)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString(), "Data Transfer", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try
            ' The grid changes only when rows come back, so an empty table or a failed Fill leaves
            ' the earlier preview showing.
            If DT.Rows.Count > 0 Then
                DataGridView1.DataSource = DT


            End If
        Else
            DataGridView1.DataSource = Nothing
            DataGridView1.Refresh()

        End If

        conn.Close()

    End Sub
    ''' <summary>
    ''' Each checked name is matched against the seven known tables, and any other name is skipped.
    ''' Every case calls the same method, which chooses the query itself.
    ''' </summary>
    Private Sub InsertAll()
        Dim i As Integer
        Dim tablename As String = ""
        For i = 0 To chklstTable.CheckedItems.Count - 1
            tablename = chklstTable.CheckedItems(i).ToString
            Select Case tablename
                Case "Groups"
                    AllSelectTableData(tablename)
                Case "Reports"
                    AllSelectTableData(tablename)
                Case "Users"
                    AllSelectTableData(tablename)
                Case "Custodians"
                    AllSelectTableData(tablename)
                Case "Gages"
                    AllSelectTableData(tablename)
                Case "History"
                    AllSelectTableData(tablename)
                Case "Risk Instruments"
                    AllSelectTableData(tablename)
            End Select
        Next

    End Sub

    ''' <summary>
    ''' Reads one table over the conn that Button1_Click opened, with the same queries as the
    ''' preview, so the columns AllInsertTableData asks for are present. A Fill error is not caught
    ''' here and goes up to Button1_Click, which stops the remaining tables.
    ''' </summary>
    Private Sub AllSelectTableData(ByVal Alltablename As String)
        Dim Strselquery As String = ""
        Dim dt As DataTable
        dt = New DataTable
        If (Alltablename = "Groups") Then
            Strselquery = "select GroupID,Access,GroupName from Groups"
        ElseIf (Alltablename = "Reports") Then
            Strselquery = "select ReportTitle,ReportFilename,ReportType from Reports"
        ElseIf (Alltablename = "Users") Then
            Strselquery = "select UserID,UserName,Title,Password from Users"
        ElseIf (Alltablename = "Custodians") Then
            Strselquery = "select * from Custodians"
        ElseIf (Alltablename = "Gages") Then
            Strselquery = "select * from Gages"
        ElseIf (Alltablename = "History") Then
            Strselquery = "select * from History"
        ElseIf (Alltablename = "Risk Instruments") Then
            Strselquery = "select * from [Risk Instruments]"

        End If
        If Strselquery <> "" Then
            Dim cmdSel As New OleDbCommand(Strselquery, conn)
            cmdSel.CommandType = CommandType.Text
            Dim daGrid As OleDbDataAdapter
            daGrid = New OleDbDataAdapter(cmdSel)
            daGrid.Fill(dt)
            If dt.Rows.Count > 0 Then
                AllInsertTableData(dt, Alltablename)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Maps each source row to a parameterised insert into the matching tbl table. GroupID and
    ''' UserID are not copied, and every value is passed as a string.
    ''' </summary>
    Private Sub AllInsertTableData(ByVal dtall As DataTable, ByVal AllInrtablename As String)
        Dim i As Integer
        Dim InsQuery As String = ""
        Dim InsValues As Object() = New Object() {}
        Dim Gexception As String = ""
        Dim AllExceptionMessage As String
        Dim channel As String = ""
        Dim eventdate As String = ""
        Dim AdType As String = ""
        Dim Qty As String = ""
        Dim Manufacturer As String = ""
        Dim model As String = ""
        Dim size As String = ""
        Dim UOR As String = ""
        Dim Serial As String = ""
        Dim eventa As String = ""
        Dim eventb As String = ""
        Dim GstrTemp1 As String = ""
        Dim GstrTemp2 As String = ""
        Dim custodian As String
        connprj = New OleDbConnection(MyGlobals.ConnectionString)
        Try
            For i = 0 To dtall.Rows.Count - 1
                ' InsQuery keeps its value from row to row; for Gages and Risk Instruments no
                ' branch sets it, so it stays empty and nothing is inserted.
                If AllInrtablename = "Groups" Then
                    InsQuery = "INSERT INTO tblGroups (Access,GroupName) VALUES (?,?)"
                    InsValues = New Object() {dtall.Rows(i).Item("Access").ToString, dtall.Rows(i).Item("GroupName").ToString}
                ElseIf AllInrtablename = "Reports" Then
                    InsQuery = "INSERT INTO tblReports (ReportTitle,FileName,Type) VALUES (?,?,?)"
                    InsValues = New Object() {dtall.Rows(i).Item("ReportTitle").ToString, dtall.Rows(i).Item("ReportFilename").ToString, dtall.Rows(i).Item("ReportType").ToString}
                ElseIf AllInrtablename = "Users" Then
                    InsQuery = "INSERT INTO tblUsers (UserName,Title,[Password]) VALUES (?,?,?)"
                    InsValues = New Object() {dtall.Rows(i).Item("UserName").ToString, dtall.Rows(i).Item("Title").ToString, dtall.Rows(i).Item("Password").ToString}
                ElseIf AllInrtablename = "Custodians" Then
                    InsQuery = "INSERT INTO tblCustodians (Custodian) VALUES (?)"
                    InsValues = New Object() {dtall.Rows(i).Item("custodian").ToString}
                ElseIf AllInrtablename = "History" Then
                    GstrTemp1 = dtall.Rows(i).Item("Event").ToString
                    ' Apostrophes are removed from the event text. Convert.ToDateTime throws on a
                    ' null Date, and that ends the table in the Catch.
                    GstrTemp2 = GstrTemp1.Replace("'", "")
                    InsQuery = "INSERT INTO tblHistory (EventDate,Event) VALUES(?,?)"
                    InsValues = New Object() {CStr(Convert.ToDateTime(dtall.Rows(i).Item("Date"))), GstrTemp2}
                End If
                If InsQuery <> "" Then

                    Dim cmd1 As New OleDbCommand(InsQuery, connprj)
                    cmd1.CommandType = CommandType.Text
                    ' OLE DB parameters are matched by position, not by name, so InsValues must
                    ' follow the order of the ? marks.
                    For Each InsValue As Object In InsValues
                        cmd1.Parameters.AddWithValue("?", InsValue)
                    Next
                    ' Each row is committed on its own, with no transaction, so rows written
                    ' before a failure stay in the target.
                    connprj.Open()
                    cmd1.ExecuteNonQuery()
                    connprj.Close()
                End If
            Next
            ' Shown once per table, after all of its rows are written; a table with no insert here
            ' (Gages, Risk Instruments) is not copied, and not reported as copied.
            If InsQuery <> "" Then MessageBox.Show("Data Transfered Successfully !", "Data Transfer", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ' The first failing row ends this table. The log gets the table name in brackets,
            ' while the message box shows only the error text.
            AllExceptionMessage = ex.Message + " in table [" + AllInrtablename + "]".ToString
            WriteTextFileforException(AllExceptionMessage)
            MessageBox.Show(ex.Message.ToString(), "Data Transfer", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    Private Sub WriteTextFileforException(ByVal strException As String)
        ' Opened in append mode, so earlier entries are kept. Each line is stamped with the local
        ' time. The user's temp folder, as a user may not write to the drive's root.
        Dim Exglogfile As New IO.StreamWriter(IO.Path.Combine(IO.Path.GetTempPath(), "ExceptionLog.txt"), True)
        Exglogfile.WriteLine(strException & "  " & Now)
        Exglogfile.Close()
    End Sub


    ''' <summary>
    ''' Returns the form to its state before a file is chosen. Unchecking chkAll while it is checked
    ''' runs its handler, which unchecks the items before the list is cleared.
    ''' </summary>
    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        Dim i As Integer = 0
        Me.txtFile.Clear()
        Me.chkAll.Checked = False
        Me.chkAll.Enabled = False
        chklstTable.Items.Clear()
        Button1.Enabled = False
        Me.DataGridView1.DataSource = Nothing
        Me.DataGridView1.Refresh()

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Closing the form ends the transfer screen; the connections are not touched here.
        Me.Close()
    End Sub

    Private Sub FrmTransferData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
End Class
