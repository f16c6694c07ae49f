Imports System.Collections.Specialized

''' <summary>
''' Workgroup maintenance view. A read-only, single-select grid sits above switchable details, users
''' and access panels, and the grid's column layout and sort are kept in the WG* user settings.
''' </summary>
Public Class WGView
    Inherits ViewBase

    ''' <summary>
    ''' Retrieves the info panels that this view uses.
    ''' </summary>
    ''' <returns>One or more <see cref="InfoPanelBase" /></returns>
    Protected Overrides Function InfoPanels() As InfoPanelBase()

        ' These are the three panels that the navigation buttons switch between, all hosted in
        ' panelDetails.
        Return New InfoPanelBase() { _
            WGDetailsInfoPanel1, _
            WGUsersInfoPanel1, _
            WGAccessDetailsInfoPanel1 _
            }

    End Function

    Private Sub navBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles navBtnDetails.Click, navBtnWGAccess.Click, navBtnWGUsers.Click

        ' Only the three navigation buttons are wired to this handler, so the cast holds. Wiring
        ' any other item type would throw InvalidCastException.
        ShowPanel(CType(sender, ToolStripButton))

    End Sub

    ''' <summary>
    ''' Delete a workgroup
    ''' </summary>
    Friend Overrides Sub DeleteRecord()
        MyBase.DeleteRecord()
    End Sub

    ''' <summary>
    ''' Print a workgroup details.
    ''' </summary>
    ''' <param name="preview">Set to True to preview the report before sending to the printer.</param>
    ''' <param name="currentRecordOnly">Set to True to print only the current record, False to print all records in the list</param>
    Friend Overrides Sub PrintDetails(ByVal preview As Boolean, ByVal currentRecordOnly As Boolean)
        Dim xDT As New System.Resources.ResourceManager("CalibrationRecall4.ReportDetails", System.Reflection.Assembly.GetExecutingAssembly())
        Dim dsPrint As DataSet = Nothing

        ''If we are printing only one record
        If currentRecordOnly Then

            ''Get the current record
            dsPrint = GetViewDataBase.GetRecord(Me.CurrentRecordID)

            ''Print the whole data source
        Else
            dsPrint = Me.GetViewDataSource

        End If

        ''do we have any data?
        If IsNothing(dsPrint) OrElse dsPrint.Tables.Count = 0 OrElse dsPrint.Tables(0).Rows.Count = 0 Then

            ' Register sits just before Show and Unregister just after, so the translated OK
            ' caption applies to this one message box only.
            MessageBoxManager.OK = LanguageSupport.GetText("t000108")
            MessageBoxManager.Register()
            System.Windows.Forms.MessageBox.Show(LanguageSupport.GetText("t000333"), LanguageSupport.GetText("t000003"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            MessageBoxManager.Unregister()
            ' Leaves before the table is renamed, so a missing or empty data set never reaches the
            ' report.
            Return
        End If

        ''set the table name
        dsPrint.Tables(0).TableName = "Workgroup"


        ''Create the prview window
        Dim frm As New frm_rptTest
        Dim rpt As New CalibrationRecall4.rptWorkgroup


        ' Only the first table is bound, and it has already been renamed "Workgroup". Any other
        ' tables are ignored.
        rpt.DataSource = dsPrint.Tables(0) ''we only need the first table,the actual workgroup

        ' Run must finish before rpt.Document is passed to the viewer, because the viewer shows
        ' the pages Run produced.
        rpt.Run()


        ' The key is built from the language setting. For example, "fr-FR " becomes
        ' "Report_Title12_fr-FR", and Trim drops padding that would otherwise break the match.
        frm.Text = xDT.GetString("Report_Title12_" & SharedSettings.Value("lang").ToString.Trim)
        ''Associate the report the viewer
        frm.Viewer1.Document = rpt.Document

        ' This blocks until the preview window is closed.
        frm.ShowDialog()
        frm.Dispose()
        rpt.Dispose()

    End Sub

    Private Sub SubReportCallback(ByVal sender As Object, ByVal e As Microsoft.Reporting.WinForms.SubreportProcessingEventArgs)
        Try

            Dim xParamInfo As Microsoft.Reporting.WinForms.ReportParameterInfo = e.Parameters("UserID")
            Dim xUserID As Integer
            If Not IsNothing(xParamInfo) AndAlso xParamInfo.DataType = Microsoft.Reporting.WinForms.ParameterDataType.Integer Then
                ' The value is read only when the parameter exists and is typed Integer, otherwise
                ' xUserID stays 0. Any parse failure is caught below.
                xUserID = Integer.Parse(xParamInfo.Values(0)) ''Data Subreports only take one value
            End If

            Dim xDT As Data.DataTable = Nothing
            Select Case e.ReportPath
                Case "UserRoles"

                Case "UserTraining", "UserTrainingHistory"

                Case Else
            End Select

            ' A table is added only when one was produced, bound under the first data source name
            ' the subreport requests.
            If Not IsNothing(xDT) Then
                e.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource(e.DataSourceNames(0), xDT))
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnSpellCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim panelName As String = CurrentInfoPanel.Name

        Dim chekList As New List(Of TextBoxBase)

        Dim ctrl As Control
        Dim ctrlcollection As System.Windows.Forms.Control.ControlCollection
        Select Case panelName
            Case "WGDetailsInfoPanel1"
                SavePendingChanges()
                ctrlcollection = CurrentInfoPanel.Controls(0).Controls(0).Controls

                For Each ctrl In ctrlcollection
                    If TypeOf ctrl Is TextBox Then
                        chekList.Add(CType(ctrl, TextBox))
                    End If
                Next

        End Select

    End Sub

    ''' <summary>
    ''' Spell-checks whichever info panel is currently shown.
    ''' </summary>
    Private Sub btnSpellCheck_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpellCheck.Click
        SpellCheck(Me.CurrentInfoPanel)
    End Sub

    Private Sub WGView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Me.HeaderToolStrip1.HeadingText = LanguageSupport.GetText("t000047")
        ' Only these three languages change the grid font. All others keep the designer font.
        If CStr(SharedSettings.Value("lang")) = "hi-IN" Then
            MyGlobals.SetGridFont(Me.gridViewWorkgroup, "hi-IN")
        ElseIf CStr(SharedSettings.Value("lang")) = "ja-JP" Then
            MyGlobals.SetGridFont(Me.gridViewWorkgroup, "ja-JP")
        ElseIf CStr(SharedSettings.Value("lang")) = "zh-CN" Then
            MyGlobals.SetGridFont(Me.gridViewWorkgroup, "zh-CN")

        End If
    End Sub

    Private Sub gridViewWorkgroup_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gridViewWorkgroup.MouseUp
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
            If My.Settings.WGColumnWidth Is Nothing Then
                My.Settings.WGColumnWidth = New StringCollection
            End If
            Return My.Settings.WGColumnWidth

        End Get
    End Property

    ''' <summary>
    ''' Retrieves the string collection used to store the grid column visibility 
    ''' from the user settings.
    ''' </summary>
    Friend Overrides ReadOnly Property GridSettingsVisibility() As StringCollection
        Get
            If My.Settings.WGColumnVisibility Is Nothing Then
                My.Settings.WGColumnVisibility = New StringCollection
            End If
            Return My.Settings.WGColumnVisibility
        End Get
    End Property

    ''' <summary>
    ''' Retrieves the string collection used to store the grid column order 
    ''' from the user settings.
    ''' </summary>
    Friend Overrides ReadOnly Property GridSettingsOrder() As System.Collections.Specialized.StringCollection
        Get
            If My.Settings.WGColumnOrders Is Nothing Then
                My.Settings.WGColumnOrders = New StringCollection
            End If
            Return My.Settings.WGColumnOrders
        End Get
    End Property


    ''' <summary>
    ''' Retrieves or sets the sort column name on the grid.
    ''' </summary>
    Friend Overrides Property GridSort() As String
        Get
            Return My.Settings.WGSort
        End Get
        Set(ByVal Value As String)
            My.Settings.WGSort = Value
        End Set
    End Property

    ''' <summary>
    ''' Retrieves or sets the sort order on the grid.
    ''' </summary>
    Friend Overrides Property GridSortOrder() As Short
        Get
            ' CShort throws OverflowException if the stored value is outside the Short range.
            Return CShort(My.Settings.WGSortOrder)
        End Get
        Set(ByVal Value As Short)
            My.Settings.WGSortOrder = Value
        End Set
    End Property

#End Region

    Private Sub btnMoveDownView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveDownView.Click
        ' Splitter2 is docked above the details, so each click makes the grid 100 pixels taller.
        ' For example, 121 becomes 221.
        Me.Splitter2.SplitPosition += 100
    End Sub

    Private Sub btnMoveUpView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveUpView.Click
        Me.Splitter2.SplitPosition -= 100

    End Sub

    Private Sub btnSplitView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSplitView.Click
        ' "/" yields a Double, and CInt rounds half to even. For example, a height of 471 gives
        ' 235.5, which becomes 236.
        Me.Splitter2.SplitPosition = CInt(Me.Height / 2)
    End Sub
    Private Sub btnListView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListView.Click
        Me.Splitter2.SplitPosition = Me.Height
    End Sub
    Private Sub btnDetailsView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetailsView.Click
        Me.Splitter2.SplitPosition = 0

    End Sub

End Class
