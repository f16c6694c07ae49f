''' <summary>
''' Lists the gages due by a chosen date and emails each custodian a reminder built from a template.
''' Changing the date reloads the grid through MyGlobals.Gage.GetDueGage. It also relabels the known
''' columns from the gage view's field labels and hides the rest. Send runs the same query again for
''' the picked date. It fills subject and body per row from the template and mails every row that
''' has an EmailID through the stored SMTP settings. The form closes after Send whether or not mail
''' was configured.
''' </summary>
Public Class frmDueGage
    Dim smtp As New SMTPConfig
    Dim utility As New Utility
    Dim dt As DataTable
    Dim _cust As Custodian = Nothing
    Private _connectionInfo As ConnectionInfo
    ''' <summary>
    ''' Creates the Custodian lazily from the connection info on first read, so setting Nothing
    ''' makes the next read build a fresh one.
    ''' </summary>
    Private Property Cust() As Custodian
        Get
            If Me._cust Is Nothing Then
                Me._cust = New Custodian(_connectionInfo.ConnectionString)
            End If
            Return Me._cust
        End Get
        Set(ByVal Value As Custodian)
            Me._cust = Value
        End Set
    End Property

    Public Sub New(ByVal conninfo As ConnectionInfo)
        MyGlobals.ShowLanguage(SharedSettings.Value("lang"))
        ' This call is required by the designer.
        InitializeComponent()
        Me._connectionInfo = conninfo
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub frmDueGage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call CalibrationRecall4.LanguageSupport.LoadLanguageElements(Me)
        ' Assigning the picker can raise ValueChanged, and that handler is what fills the grid.
        DateTimePicker1.Value = Date.Now
    End Sub

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click

        ' Blocks repeat clicks while mail goes out; the button is enabled again just before the
        ' form closes.
        btnSend.Enabled = False
        Dim mailconfig As CalRecallSMTPConfig
        Dim fieldList As Dictionary(Of String, FieldInfo) = frmMain.GageView1.ViewDataBase.GetAllFields()
        ' MyGlobals.ConnectionString is used here as the Jet data source, so it must hold a
        ' database path, not a full connection string.
        mailconfig = smtp.GetServer_EmailConfiguration("PROVIDER=Microsoft.Jet.OLEDB.4.0;DATA SOURCE=" & MyGlobals.ConnectionString)

        If mailconfig.IsConfigured Then
            ' Queries again instead of reading the grid, so the rows match the date as it is at
            ' click time.
            dt = MyGlobals.Gage.GetDueGage(DateTimePicker1.Value)
            If dt.Rows.Count > 0 Then
                Dim template As New EmailTemplateProcessor("GageDueEmailTemplate", AddressOf MyGlobals.GetFieldLabel)
                For i As Integer = 0 To dt.Rows.Count - 1
                    Try
                        ' Rows whose EmailID is DB null get no mail and no message.
                        If Not IsDBNull(dt.Rows(i).Item("EmailID")) Then
                            Dim tResult As EmailTemplateProcessorResult = template.Process(dt.Rows(i))
                            Dim subject As String = tResult.Subject
                            Dim body As String = tResult.Body
                            ' A failed send only shows its message, with the inner exception when
                            ' there is one, and the loop goes on to the next row.
                            Try
                                utility.SendMail(mailconfig.smtpServer, mailconfig.fromEmail, dt.Rows(i).Item("EmailID").ToString, subject, body, mailconfig.UserName, mailconfig.Password, mailconfig.Port)
                            Catch ex As Exception
                                If Not IsNothing(ex.InnerException) Then
                                    MsgBox(ex.Message & vbNewLine & vbNewLine & ex.InnerException.Message)
                                Else
                                    MsgBox(ex.Message)
                                End If
                            End Try
                        End If
                    Catch ew As Exception
                        MessageBox.Show("Error : " + ew.Message.ToString)
                        MessageBoxManager.Unregister()
                    End Try
                Next
                ' The completion notice appears even if some rows failed.
                MessageBoxManager.OK = CalibrationRecall4.LanguageSupport.GetText("t000108") 'OK
                MessageBox.Show(CalibrationRecall4.LanguageSupport.GetText("t000374"), CalibrationRecall4.LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                MessageBoxManager.Unregister()
            End If
        Else
            MessageBoxManager.OK = CalibrationRecall4.LanguageSupport.GetText("t000108") 'OK
            MessageBox.Show(CalibrationRecall4.LanguageSupport.GetText("t000375"), CalibrationRecall4.LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            MessageBoxManager.Unregister()
        End If
        ' Unregisters again on every path after the branch.
        MessageBoxManager.Unregister()

        btnSend.Enabled = True
        Me.Close()
    End Sub

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        dt = MyGlobals.Gage.GetDueGage(DateTimePicker1.Value)
        dgvDuegage.DataSource = dt
        Dim fieldList As Dictionary(Of String, FieldInfo) = frmMain.GageView1.ViewDataBase.GetAllFields()
        For Each column As DataGridViewColumn In dgvDuegage.Columns
            Select Case column.DataPropertyName
                Case "EmailID"
                    column.HeaderText = CalibrationRecall4.LanguageSupport.GetText("t000145") 'Email ID
                Case "ToolID", "PartNo", "Description", "Custodian", "CalibrationDue"
                    ' The Dictionary indexer throws if one of these column names is missing from
                    ' the field list.
                    column.HeaderText = fieldList(column.DataPropertyName).FieldLabel
                Case Else
                    ' Any column not named above, including new ones from the query, stays hidden.
                    column.Visible = False
            End Select
        Next
    End Sub


End Class
