' Collects a report title, an .rdlc file name and a list or detail type, then inserts one row into
' tblReports along with the view value given to LoadDialog. Browse sets _FileName, the radio
' buttons set _Type, and OK writes the row and closes the form. If LoadDialog is never called,
' View is stored as 0.
Imports System.Data.OleDb
Public Class frmAddReport


    Public Sub New()

        MyGlobals.ShowLanguage(SharedSettings.Value("lang"))

        ' This call is required by the Windows Form Designer.
        InitializeComponent()


    End Sub

    Private _ViewType As Integer
    Friend Sub LoadDialog(ByVal VeiwType As Integer)
        _ViewType = VeiwType
        Dim ReportFile As String = ""
        Dim ReportTitle As String = ""

    End Sub
    Private _FileName As String
    ''' <summary>
    ''' Stays 0 (list) unless rbDetail is clicked, so a user who clicks neither button saves a list
    ''' report.
    ''' </summary>
    Private _Type As Integer
    Private Sub btnBrowse_Click(sender As System.Object, e As System.EventArgs) Handles btnBrowse.Click
        With OpenFileDialog1
            .Title = LanguageSupport.GetText("t000165") & " (.rdlc)"
            .DefaultExt = ".rdlc"
            .FileName = ""
            .CheckFileExists = True
            .InitialDirectory = Application.CommonAppDataPath

            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                ' SafeFileName is only the file name without its folder, so ReportFile stores just
                ' the name.
                Dim _r As String = .SafeFileName
                txtReportPath.Text = .SafeFileName
                _FileName = _r
            End If
        End With

    End Sub
    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click

        Dim DataHelper As New DataHelper(MyGlobals.ConnectionString)

        ' OleDb binds ? placeholders by position, so the parameters must be added in the same
        ' order as the column list.
        Dim SQL As String = "Insert into tblReports(ReportTitle, ReportFile, [View], [Type]) Values(?,?,?,?)"
        Dim parameters As New List(Of OleDbParameter)

        parameters.Add(DataHelper.GetParameter("ReportTitle", txtReportTitle.Text, True))
        ' Only a file picked through Browse is saved; text typed into txtReportPath is ignored.
        parameters.Add(DataHelper.GetParameter("ReportFile", _FileName, True))
        parameters.Add(DataHelper.GetParameter("View", _ViewType))
        parameters.Add(DataHelper.GetParameter("Type", _Type))

        Try
            DataHelper.ExecuteNonQuery(SQL, parameters.ToArray)
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            MsgBox(ex.Message)
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Finally

            ' Runs on both outcomes, so a failed insert still closes the dialog after the message,
            ' with Cancel as the result.
            Me.Close()
        End Try
    End Sub

    Private Sub rbList_Click(sender As System.Object, e As System.EventArgs) Handles rbList.Click
        _Type = 0
    End Sub

    Private Sub rbDetail_Click(sender As System.Object, e As System.EventArgs) Handles rbDetail.Click
        _Type = 1
    End Sub

    Private Sub frmAddReport_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        LanguageSupport.LoadLanguageElements(Me)
    End Sub
End Class
