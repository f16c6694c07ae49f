Imports System.Collections.Specialized

''' <summary>
''' User maintenance view. A read-only, single-select grid sits above the user details panel, in
''' the layout of the workgroup view.
''' </summary>
Public Class UserView
    Inherits ViewBase

    ''' <summary>
    ''' Retrieves the info panels that this view uses.
    ''' </summary>
    Protected Overrides Function InfoPanels() As InfoPanelBase()
        Return New InfoPanelBase() {UserDetailsInfoPanel1}
    End Function

    Private Sub navBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles navBtnDetails.Click
        ShowPanel(CType(sender, ToolStripButton))
    End Sub

    ''' <summary>
    ''' Print the current user, or every user of the list.
    ''' </summary>
    Friend Overrides Sub PrintDetails(ByVal preview As Boolean, ByVal currentRecordOnly As Boolean)
        Dim dsPrint As DataSet = If(currentRecordOnly, GetViewDataBase.GetRecord(Me.CurrentRecordID), Me.GetViewDataSource)

        If IsNothing(dsPrint) OrElse dsPrint.Tables.Count = 0 OrElse dsPrint.Tables(0).Rows.Count = 0 Then
            MessageBoxManager.OK = LanguageSupport.GetText("t000108")
            MessageBoxManager.Register()
            System.Windows.Forms.MessageBox.Show(LanguageSupport.GetText("t000333"), LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            MessageBoxManager.Unregister()
            Return
        End If

        Dim frm As New frm_rptTest
        Dim rpt As New CalibrationRecall4.rptUsers
        rpt.DataSource = dsPrint.Tables(0)
        rpt.Run()
        frm.Text = LanguageSupport.GetText("t000046")
        frm.Viewer1.Document = rpt.Document
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Spell-checks whichever info panel is currently shown.
    ''' </summary>
    Private Sub btnSpellCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpellCheck.Click
        SpellCheck(Me.CurrentInfoPanel)
    End Sub

    Private Sub UserView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.HeaderToolStrip1.HeadingText = LanguageSupport.GetText("t000046")
        MyGlobals.SetGridFont(Me.gridViewUsers, CStr(SharedSettings.Value("lang")))
    End Sub

    Private Sub gridViewUsers_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gridViewUsers.MouseUp
        GridView_MouseUp(sender, e)
    End Sub

#Region " Public properties to access field chooser and text file exports "


    ''' <summary>
    ''' Retrieves the string collection used to store the grid column widths 
    ''' from the user settings.
    ''' </summary>
    Friend Overrides ReadOnly Property GridSettingsWidth() As StringCollection
        Get
            ' Created on first use so the base view never receives Nothing.
            If My.Settings.UserColumnWidth Is Nothing Then
                My.Settings.UserColumnWidth = New StringCollection
            End If
            Return My.Settings.UserColumnWidth

        End Get
    End Property

    ''' <summary>
    ''' Retrieves the string collection used to store the grid column visibility 
    ''' from the user settings.
    ''' </summary>
    Friend Overrides ReadOnly Property GridSettingsVisibility() As StringCollection
        Get
            If My.Settings.UserColumnVisibility Is Nothing Then
                My.Settings.UserColumnVisibility = New StringCollection
            End If
            Return My.Settings.UserColumnVisibility
        End Get
    End Property

    ''' <summary>
    ''' Retrieves the string collection used to store the grid column order 
    ''' from the user settings.
    ''' </summary>
    Friend Overrides ReadOnly Property GridSettingsOrder() As System.Collections.Specialized.StringCollection
        Get
            If My.Settings.UserColumnOrders Is Nothing Then
                My.Settings.UserColumnOrders = New StringCollection
            End If
            Return My.Settings.UserColumnOrders
        End Get
    End Property


    ''' <summary>
    ''' Retrieves or sets the sort column name on the grid.
    ''' </summary>
    Friend Overrides Property GridSort() As String
        Get
            Return My.Settings.UserSort
        End Get
        Set(ByVal Value As String)
            My.Settings.UserSort = Value
        End Set
    End Property

    ''' <summary>
    ''' Retrieves or sets the sort order on the grid.
    ''' </summary>
    Friend Overrides Property GridSortOrder() As Short
        Get
            ' CShort throws OverflowException if the stored value is outside the Short range.
            Return CShort(My.Settings.UserSortOrder)
        End Get
        Set(ByVal Value As Short)
            My.Settings.UserSortOrder = Value
        End Set
    End Property

#End Region

    Private Sub btnMoveDownView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveDownView.Click
        Me.Splitter2.SplitPosition += 100
    End Sub

    Private Sub btnMoveUpView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveUpView.Click
        Me.Splitter2.SplitPosition -= 100
    End Sub

    Private Sub btnSplitView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSplitView.Click
        Me.Splitter2.SplitPosition = CInt(Me.Height / 2)
    End Sub

    Private Sub btnListView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListView.Click
        Me.Splitter2.SplitPosition = Me.Height
    End Sub

    Private Sub btnDetailsView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetailsView.Click
        Me.Splitter2.SplitPosition = 0
    End Sub

End Class
