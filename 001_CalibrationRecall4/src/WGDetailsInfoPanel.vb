Imports System.ComponentModel
Public Class WGDetailsInfoPanel

#Region "Constructor, Variables"

    Sub New()
        Call MyGlobals.ShowLanguage(SharedSettings.Value("lang"))
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub
    Dim _titleText As String
#End Region

#Region "Control Events"
    Private Sub SaveToolButton_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles SaveToolStripButton.Click
        SaveChanges()
    End Sub
#End Region

#Region "Control Overrides"
    Protected Overrides Sub SetTitleText(ByVal titleText As String)
        _titleText = titleText
        Dim headingText = ""
        If String.IsNullOrEmpty(titleText) Then
            headingText = LanguageSupport.GetText("t000487")
        Else
            ' Each & is doubled because Windows Forms label text treats a single & as a mnemonic
            ' prefix, so a title like "A&B" would otherwise lose the ampersand.
            headingText = String.Format(LanguageSupport.GetText("t000479"), titleText.Replace("&", "&&"))
        End If
        Me.InfoPanelHeadingControl1.HeadingText = headingText
    End Sub
    Friend Overrides Sub AddRecord(ByVal id As Integer)
        MyBase.AddRecord(id)
    End Sub
    Public Overrides Sub CustomControlsAddComplete()
        MyBase.CustomControlsAddComplete()
        ' If no GroupName textbox exists, the name is never checked for emptiness or duplicates.
        Dim tbGroupname = CType(WinFormHelpers.FindControl(Me, "GroupName"), TextBox)
        If Not IsNothing(tbGroupname) Then
            AddHandler tbGroupname.Validating, AddressOf ValidateUniqueGroupName
        End If

    End Sub

    Friend Function ValidateUniqueGroupName(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) As Boolean
        'Check if user input is valid. 
        'Return false if Not valid.
        Dim proposedGroupName As String
        Dim existingId As String
        ' The panel must be hosted in frmMain, or this cast throws.
        If CType(Me.TopLevelControl, frmMain).DeleteButtonClickActive Then Exit Function
        'as long as we're in the process of deleting, don't run any code here.
        'Exit Function immediately if the change is part of a delete operation
        'for all deletions, the underlying formview has the isdeleting flag set.
        If Me.GetView.InDelete Then Exit Function

        ' With no current row, nothing is checked.
        If Not IsNothing(Me.ParentBindingSource.Current) Then

            'If we're dealing with an empty ref value, reject this. 
            If String.IsNullOrEmpty(CType(sender, TextBox).Text) Then
                MsgBox(String.Format(LanguageSupport.GetText("t000556"), MyGlobals.GetFieldLabel("groupname")))
                ' Cancelling keeps focus in the textbox until the name is filled in.
                e.Cancel = True
                Return False
            End If
            Dim sql As String
            Dim db As New DataHelper(MyGlobals.ConnectionString)
            Dim sParameters As New List(Of System.Data.OleDb.OleDbParameter)
            sParameters.Add(DataHelper.GetParameter("GroupName", CType(sender, TextBox).Text, False))
            sParameters.Add(DataHelper.GetParameter("GroupID", Me.GetView.CurrentRecordID, False))

            ' OLE DB binds ? placeholders by position, so the parameters must be added as
            ' GroupName first, then GroupID. Excluding the current ID lets a record keep its own
            ' name.
            sql = "Select GroupID from tblGroups Where GroupName = ? and GroupID <> ?"
            existingId = CStr(db.ExecuteScalar(sql, sParameters.ToArray))
            If Not IsNothing(existingId) Then
                MsgBox(String.Format(LanguageSupport.GetText("t000557"), MyGlobals.GetFieldLabel("groupname")))
                e.Cancel = True
                Return False
            End If
        End If
    End Function
#End Region
End Class
