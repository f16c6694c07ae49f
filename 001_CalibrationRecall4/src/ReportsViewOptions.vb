''' <summary>
''' Lets the user choose a report from the tblReports table and shows it by swapping the grid in the
''' current view for a new one. LoadOptions reads the whole table into _dt and binds the combo box
''' to it. Each selection change clears the second row of the current view's layout panel and finds
''' the table row with the chosen title. Depending on that row's View column, it then copies the
''' gage view's grid or the RIN view's grid into a new read-only grid, puts that grid in the cleared
''' slot and shows the matching options panel. The selection handler does nothing until LoadOptions
''' has filled _dt.
''' </summary>
Public Class ReportsViewOptions
    Inherits ViewOptionsBase

    Dim _dt As DataTable
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        MyGlobals.ShowLanguage(SharedSettings.Value("lang"))
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' This options panel supplies no view data of its own, so the base class gets Nothing.
    ''' </summary>
    Protected Overrides Function GetViewData() As ViewDataBase

        Return Nothing
    End Function


    Friend Overrides Sub InitializeQueryMaintenanceControl()


    End Sub


    Protected Overrides Sub LoadOptions()

        Dim sqlstr As String = "Select * from tblReports"

        Dim DB As DataHelper = New DataHelper(MyGlobals.ConnectionString)
        Dim dt As DataTable = DB.ExecuteDatatable(sqlstr)
        ' _dt is assigned before the combo box is bound, so any selection change raised during
        ' binding already passes the guard in comboReports_SelectedValueChanged.
        _dt = dt
        ' No ValueMember is set, so SelectedValue returns the whole DataRowView, and the selection
        ' handler reads ReportTitle from it.
        comboReports.DisplayMember = "ReportTitle"
        comboReports.DataSource = dt
        Dim lvitem As New ListViewItem
        lvitem.Text = "-- Select Report From List --"


    End Sub

    Protected Overrides Sub EnableControls()


    End Sub

    Private Sub comboReports_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboReports.SelectedValueChanged
        ' Selection changes that arrive before LoadOptions has read the table are ignored.
        If _dt IsNot Nothing Then
            Dim layoutPanel As New TableLayoutPanel
            Dim dg As New DataGridView
            For Each cont As Control In frmMain.CurrentView().Controls
                If TypeOf cont Is TableLayoutPanel Then
                    layoutPanel = cont
                    ' Column 0, row 1 of the view's layout panel holds the grid being shown, and
                    ' clearing it here leaves the slot free for dg, which is added further down.
                    Dim rem1 As Control = layoutPanel.GetControlFromPosition(0, 1)
                    If rem1 IsNot Nothing Then
                        rem1.Hide()
                        layoutPanel.Controls.Remove(rem1)
                        ' The view's own grid is put back when the Reports view is shown again.
                        If rem1 IsNot frmMain.ReportsView1.gridViewReports Then rem1.Dispose()
                    End If


                    ' dg only gets this styling when the current view contains a TableLayoutPanel.
                    Dim DataGridViewCellStyle1 As New DataGridViewCellStyle
                    Dim DataGridViewCellStyle2 As New DataGridViewCellStyle
                    With dg
                        .AutoGenerateColumns = True
                        .AllowUserToAddRows = False
                        .AllowUserToDeleteRows = False
                        .AllowUserToOrderColumns = True
                        .AllowUserToResizeRows = False
                        .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
                        DataGridViewCellStyle1.BackColor = Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
                        .AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
                        .BackgroundColor = System.Drawing.Color.White
                        .BorderStyle = System.Windows.Forms.BorderStyle.None
                        .ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
                        DataGridViewCellStyle2.Alignment = DataGridViewContentAlignment.MiddleLeft
                        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
                        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
                        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(248, Byte), Integer))
                        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
                        DataGridViewCellStyle2.WrapMode = DataGridViewTriState.[False]
                        .DefaultCellStyle = DataGridViewCellStyle2
                        .Dock = System.Windows.Forms.DockStyle.Fill
                        .Location = New System.Drawing.Point(4, 38)
                        .MultiSelect = False
                        .ReadOnly = True
                        .RowHeadersVisible = False
                        .SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
                        .Size = New System.Drawing.Size(700, 135)
                        .TabIndex = 41
                    End With
                End If
            Next

            ' Rows are matched by title, so every row whose title equals the selected one is
            ' processed.
            For Each dr As DataRow In _dt.Rows
                If dr("ReportTitle").ToString = CType(comboReports.SelectedValue, DataRowView)("ReportTitle").ToString Then
                    If dr("View").ToString = "0" Then
                        ' The current view's binding source is pointed at the gage view's data
                        ' before its grid is copied.
                        Dim bs As DataSet = frmMain.GageView1.GetViewDataSource
                        frmMain.CurrentView().ParentBindingSource.DataSource = bs
                        Dim brem As New DataGridView
                        brem = frmMain.GageView1.GridViewGages
                        Dim a As Integer = 0
                        Dim b As Integer = 0
                        ' Columns are cloned only while copying the first row (b = 0), and a row
                        ' clone is added at the first column (a = 0) of each pass, so every cell
                        ' exists before its value is set. For example, a source with 3 rows and 4
                        ' columns adds 4 columns and 3 rows and copies 12 values by index.
                        For Each dgr As DataGridViewRow In brem.Rows
                            a = 0
                            For Each dgc As DataGridViewColumn In brem.Columns
                                If b = 0 Then
                                    dg.Columns.Add(dgc.Clone)
                                End If
                                If a = 0 Then
                                    dg.Rows.Add(dgr.Clone)
                                End If
                                dg.Rows(b).Cells(a).Value = brem.Rows(b).Cells(a).Value

                                a += 1
                            Next
                            b += 1
                        Next
                        ' The gage options panel is shown and the RIN one hidden, to match the
                        ' data now displayed.
                        GageViewOptions1.Visible = True
                        RINViewOptions1.Visible = False
                    End If
                    ' This is the same copy as above, taken from the RIN view's grid. A View value
                    ' other than "0" or "1" leaves dg with no columns or rows.
                    If dr("View").ToString = "1" Then
                        Dim bs As DataSet = frmMain.RinView1.GetViewDataSource
                        frmMain.CurrentView().ParentBindingSource.DataSource = bs
                        Dim brem As New DataGridView
                        brem = frmMain.RinView1.gridViewRins
                        Dim a As Integer = 0
                        Dim b As Integer = 0
                        For Each dgr As DataGridViewRow In brem.Rows
                            a = 0
                            For Each dgc As DataGridViewColumn In brem.Columns
                                If b = 0 Then
                                    dg.Columns.Add(dgc.Clone)
                                End If
                                If a = 0 Then
                                    dg.Rows.Add(dgr.Clone)
                                End If
                                dg.Rows(b).Cells(a).Value = brem.Rows(b).Cells(a).Value

                                a += 1
                            Next
                            b += 1
                        Next
                        GageViewOptions1.Visible = False
                        RINViewOptions1.Visible = True
                    End If

                    ' dg takes the slot at column 0, row 1 that was cleared above.
                    layoutPanel.Controls.Add(dg, 0, 1)
                    ' The localized heading text is formatted with the selected report's title as
                    ' its first argument.
                    frmMain.ReportsView1.ReportsDetailsInfoPanel1.InfoPanelHeadingControl1.HeadingText = String.Format(LanguageSupport.GetText("t000477"), dr("ReportTitle"))
                End If
            Next

        End If

    End Sub
End Class
