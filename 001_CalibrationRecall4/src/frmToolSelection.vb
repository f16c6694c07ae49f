''' <summary>
''' Lists the gages' Tool IDs with part number and description for a Tool ID field. OK or a
''' double-click picks the selected tool; the caller reads SelectedToolID.
''' </summary>
Public Class frmToolSelection
    Private _selectedToolID As String = String.Empty

    Public Sub New()
        ShowLanguage(SharedSettings.Value("lang"))
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public ReadOnly Property SelectedToolID() As String
        Get
            Return _selectedToolID
        End Get
    End Property

    ''' <summary>
    ''' Loads the tools and selects the one the lookup holds now, if it is in the list.
    ''' </summary>
    Friend Sub InitializeDialog(ByVal fi As FieldInfo, ByVal lookUp As hgToolLookUp)
        Dim dh As New DataHelper(MyGlobals.ConnectionString)
        Dim dt As DataTable = dh.ExecuteDatatable("SELECT GageID, ToolID, PartNo, Description FROM tblGages ORDER BY ToolID")
        ' Only the designer's three columns are shown.
        gridTools.AutoGenerateColumns = False
        gridTools.DataSource = dt
        colToolID.HeaderText = LanguageSupport.GetText("t001001")
        colPartNo.HeaderText = LanguageSupport.GetText("t001002")
        colDescription.HeaderText = LanguageSupport.GetText("t001003")
        ' The caption names the field being filled.
        Me.Text = fi.ToString

        Dim currentToolID As String = lookUp.TextBox1.Text
        For Each row As DataGridViewRow In gridTools.Rows
            If String.Compare(row.Cells(colToolID.Index).Value.ToString, currentToolID, True) = 0 Then
                gridTools.CurrentCell = row.Cells(colToolID.Index)
                Exit For
            End If
        Next
    End Sub

    Private Sub PickSelectedTool()
        If IsNothing(gridTools.CurrentRow) Then Exit Sub
        _selectedToolID = gridTools.CurrentRow.Cells(colToolID.Index).Value.ToString
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        PickSelectedTool()
    End Sub

    Private Sub gridTools_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridTools.CellDoubleClick
        ' A double-click on the column headers (row -1) only sorts.
        If e.RowIndex >= 0 Then PickSelectedTool()
    End Sub

    Private Sub frmToolSelection_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LanguageSupport.LoadLanguageElements(Me)
    End Sub
End Class
