Public Class frmEditGageRIN

    Public Sub New()

        ' Load language before Windows Form Designer calls InitializeComponent
        MyGlobals.ShowLanguage(SharedSettings.Value("lang"))

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private _RinToolID As String
    Private _RinID As String
    Private _tblTrainingEvent As DataTable = Nothing

    ''' <summary>
    ''' Holds the row the caller passed in, not the one reloaded from SQL Server, because it is
    ''' stored before the refresh replaces the local row.
    ''' </summary>
    Private _row As DataRow

    Friend Sub LoadDialog(ByVal row As DataRow, ByVal RinToolID As String, ByVal RinID As String)


        'Load the user combo
        MyGlobals.LoadUserCombo(userAssignee)

        Dim toolRow As DataRow
        Dim toolName As String = ""
        Dim toolDesc As String = ""

        'Load the form data:

        ' Dialog heading
        DialogBoxHeadingControl1.HeadingText = String.Format("{0}: {1}", RinToolID, RinID)

        ' Dialog Subheading
        DialogBoxHeadingControl1.SubHeadingText = String.Format(LanguageSupport.GetText("t000408"), RinID, RinToolID)

        'Store the row and its keys
        _row = row
        ' The lookup keys come from the row's own columns; the RinToolID and RinID parameters only
        ' feed the heading text.
        _RinToolID = row("Tool ID")
        _RinID = row("RIN")

        'Call the method again to refresh the roll from SQL Server (Needed because we aren't showing the ID)
        Try
            Dim ds As DataSet = MyGlobals.Gage.GetGageRIN(_RinID, _RinToolID)

            If Not IsNothing(ds) AndAlso ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
                ' Only a non-empty result replaces the row, so an empty or failed lookup leaves
                ' the fields filled from the caller's row.
                row = ds.Tables(0).Rows(0)
            End If
        Catch ex As Exception
            'If we leave off the "RIN" column in usp_GageRins, then we will get an exception here
            'This is not totally bad.
            MsgBox(ex.Message)
        End Try


        'Get the tool from SQL 
        toolRow = MyGlobals.Gage.GetCurrentGage(_RinToolID)

        Dim assignedUserID As Integer = MyGlobals.User.GetUserID(row("Assignee"))

        txtRIN.Text = row("RIN").ToString

        ' Description and part number come from the gage record, not the issue row, so they are
        ' display-only here.
        txtRinDescription.Text = toolRow("Description").ToString
        txtRinDescription.ReadOnly = True

        txtRinPartNo.Text = toolRow("PartNo").ToString
        txtRinPartNo.ReadOnly = True

        memoProblem.Text = row("Problem").ToString


        dateDateOpened.Value = row("Opened")
        If Convert.IsDBNull(row("Opened")) Then
            dateDateOpened.Value = Nothing
        End If

        dateDateClosed.Value = row("Closed")
        If Convert.IsDBNull(row("Closed")) Then
            dateDateClosed.Value = Nothing
        End If

        ' The null check comes after the assignment so that an empty assignee clears the
        ' selection.
        userAssignee.SelectedValue = assignedUserID
        If Convert.IsDBNull(row("Assignee")) Then
            userAssignee.SelectedValue = Nothing
        End If

        memoActions.Text = row("Actions").ToString



    End Sub

    Private Sub frmEditGageRIN_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Set up the dialog box look feel and behavior
        'Modal dialog box
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ControlBox = False
        Me.ShowInTaskbar = False
        Me.Text = " "

        'Set the size of the form
        Me.Size = New System.Drawing.Size(426, 525)

        'Set the OK and Cancel buttons
        Dim ctl As Control
        For Each ctl In Me.Controls

            If (ctl.Name = "btnOK") Then
                Me.AcceptButton = ctl
            ElseIf (ctl.Name = "btnCancel") Then
                Me.CancelButton = ctl
            End If
        Next

    End Sub


End Class
