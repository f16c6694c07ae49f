''' <summary>
''' The Gages view's jobs, from the program's start as a user runs them: the list, its layout and
''' filters, adding, editing and deleting gages, and the Status, Certificate, History, RINs and
''' Attachments tabs, the spell check and the field look-ups.
''' </summary>
Public Class GageTests

    ''' <summary>Three gages: T-1 overdue, T-2 due in 5 days, T-3 in 60; custodians Ann and Bob.</summary>
    Private Shared Function GageDatabase() As String
        ' Built on a new database; the three gages and two custodians are the data that the tests
        ' of this class assert against.
        Dim db = NewDatabase()
        Dim dh As New DataHelper(db)
        Dim insert = "INSERT INTO tblGages (ToolID, PartNo, Description, Custodian, CurrentStatus, CalibrationStatus, CalibrationDue) VALUES (?, ?, ?, ?, ?, ?, ?)"
        ' Each array holds the Tool ID, part number, description, custodian, CurrentStatus,
        ' CalibrationStatus and the due date's day offset from today: T-1 was due 3 days ago, T-2
        ' is due in 5 days and T-3 in 60.
        For Each g In {({"T-1", "P-9", "Caliper", "Ann", 0, 0, -3}), ({"T-2", "P-8", "Micrometer", "Bob", 2, 2, 5}), ({"T-3", "P-7", "Gauge block", "Ann", 1, 0, 60})}
            ' The rows go in as T-1, T-2, T-3, so T-1 gets GageID 1, which the history and
            ' attachment tests use. The offset comes out of an Object array, hence the CInt.
            dh.ExecuteNonQuery(insert, {DataHelper.GetParameter("ToolID", g(0), False), DataHelper.GetParameter("PartNo", g(1), False), DataHelper.GetParameter("Description", g(2), False), DataHelper.GetParameter("Custodian", g(3), False), DataHelper.GetParameter("CurrentStatus", g(4)), DataHelper.GetParameter("CalibrationStatus", g(5)), DataHelper.GetParameter("CalibrationDue", Today.AddDays(CInt(g(6))))})
        Next
        dh.ExecuteNonQuery("INSERT INTO tblCustodians (Custodian) VALUES ('Ann')")
        dh.ExecuteNonQuery("INSERT INTO tblCustodians (Custodian) VALUES ('Bob')")
        ' The grid layout and sort are the user's settings, kept between starts: start from none.
        AppSettings.GageColumnOrders = Nothing
        AppSettings.GageColumnVisibility = Nothing
        AppSettings.GageColumnWidth = Nothing
        AppSettings.GageSort = ""
        Return db
    End Function

    ''' <summary>
    ''' The program started as a user starts it, on db: the trial prompt continued, userName logged
    ''' in, the window given the screen (no window manager maximises it under Xvfb).
    ''' </summary>
    Private Shared Function Start(ByVal db As String, Optional ByVal userName As String = "admin") As frmMain
        AppSettings.DatabasePath = db
        ' LoggedIn False makes the start ask for a login, which AnswerLogin then fills in.
        AppSettings.LoggedIn = False
        ' Not activated, with a first date of today, puts the program on its trial, so the
        ' activation-required prompt shows and its Cancel goes on with the trial.
        AppSettings.Activated = False
        AppSettings.FirstDate = Now.Date
        ' Both answers are queued before the form is shown, since the prompts appear while it
        ' starts.
        OnDialog(Of frmActivationRequired)(Sub(f) f.btnCancel.PerformClick())
        AnswerLogin(userName, "")
        Dim main As frmMain = CalibrationRecall4.My.MyProject.Forms.frmMain
        ' Given the screen's working area, so the grid has room for the rows and columns that the
        ' clicks aim at.
        main.Bounds = Screen.PrimaryScreen.WorkingArea
        main.Show()
        ' DoEvents lets the queued start-up work run, prompts included, before the form is handed
        ' back.
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>
    ''' Answers the next file dialog with fileName, once its file list has been filled (closing it
    ''' earlier waits for ever on the thread that fills the list).
    ''' </summary>
    Private Shared Sub PickFile(ByVal fileName As String)
        ' MaxValue marks that the dialog has not been seen yet; the first tick that sees it stores
        ' the time.
        Dim shown As Date = Date.MaxValue
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   ' The open-file dialog's form is found among the open forms by
                                   ' its type name, DialogForm.
                                   Dim f = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.GetType().Name = "DialogForm" AndAlso x.Visible)
                                   If f Is Nothing Then Return
                                   If shown = Date.MaxValue Then shown = Now
                                   ' The answer waits 500 ms after the dialog first shows, so that
                                   ' its file list has filled.
                                   If Now < shown.AddMilliseconds(500) Then Return
                                   ' The timer is disposed before answering, so it answers one
                                   ' dialog only.
                                   timer.Dispose()
                                   ' The file name box is the combo box with the DropDown style;
                                   ' the path is typed into it and Open is pressed.
                                   AllControls(f).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                                   AllControls(f).OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
                               End Sub
        ' Armed before the call that opens the dialog, since that call blocks until the dialog
        ' closes.
        timer.Start()
    End Sub

    Private Shared Function Field(ByVal panel As Control, ByVal name As String) As Control
        Return WinFormHelpers.FindControl(panel, name)
    End Function

    Private Shared Function Scalar(ByVal db As String, ByVal sql As String) As Object
        ' A new DataHelper each time, so the value is what has been written to the database, not
        ' what the form shows.
        Return New DataHelper(db).ExecuteScalar(sql)
    End Function

    Private Shared Function ToolIDs(ByVal view As GageView) As String
        ' The Tool IDs in grid display order, joined with commas, so one string comparison checks
        ' both the contents and the order.
        Return String.Join(",", view.GridViewGages.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("ToolID").Value.ToString))
    End Function

    Private Shared Sub ShowGage(ByVal view As GageView, ByVal toolID As String)
        ' Find gives the index of the row with that Tool ID, and moving the binding source moves
        ' the grid and the details panels to it.
        view.ParentBindingSource.Position = view.ParentBindingSource.Find("ToolID", toolID)
    End Sub

    ''' <summary>Clicks the grid at point with the button, as the mouse would.</summary>
    Private Shared Sub Click(ByVal grid As DataGridView, ByVal button As MouseButtons, ByVal point As Drawing.Point)
        Dim e As New MouseEventArgs(button, 1, point.X, point.Y, 0)
        ' The protected DataGridView handlers are called through reflection in the order a real
        ' click raises them; the point is in grid client coordinates.
        For Each name In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
            GetType(DataGridView).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {e})
        Next
    End Sub

    ''' <summary>
    ''' Right-clicks the header of column and picks the item of the column chooser menu the pick
    ''' function names (the menu runs its own loop, reached through a posted call).
    ''' </summary>
    Private Shared Sub ChooseFromHeaderMenu(ByVal view As ViewBase, ByVal column As DataGridViewColumn, ByVal pick As Func(Of ContextMenu, MenuItem))
        Dim grid = column.DataGridView
        ' The header menu sits in ViewBase's non-public field CM, and is read when the answer
        ' runs, after the right-click has shown it.
        Dim menu = GetType(ViewBase).GetField("CM", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim failure As Exception = Nothing
        ' Runs on the UI thread while the menu is open: it clicks the picked item, keeps any
        ' exception, and hides the menu so that the menu's loop ends.
        Dim answer As Action = Sub()
                                   Dim cm = CType(menu.GetValue(view), ContextMenu)
                                   Try
                                       pick(cm).PerformClick()
                                   Catch ex As Exception
                                       ' The exception is kept so that it can be rethrown on the
                                       ' test's own path once the click has returned.
                                       failure = ex
                                   End Try
                                   GetType(ContextMenu).GetMethod("Hide", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(cm, Nothing)
                               End Sub
        ' A one-shot thread-pool timer fires after 300 ms and posts answer with BeginInvoke, so
        ' the call reaches the UI thread while the right-click below is still inside the menu's
        ' loop.
        Using timer As New Threading.Timer(Sub(o) view.BeginInvoke(answer), Nothing, 300, Threading.Timeout.Infinite)
            Dim header = grid.GetCellDisplayRectangle(column.Index, -1, False)
            ' header is the column's header cell (row -1). The click lands 5 pixels inside its
            ' top-left corner and returns only when the menu has closed.
            Click(grid, MouseButtons.Right, New Drawing.Point(header.X + 5, header.Y + 5))
        End Using
        ' Rethrown here, so that a failed pick, such as no item with the wanted text, fails the
        ' test.
        If failure IsNot Nothing Then Throw failure
    End Sub

    <Fact>
    Public Sub ListShowsTheGagesHighlightedSortedAndNavigated()
        Dim db = GageDatabase()
        AppSettings.HighlightOverdue = True
        AppSettings.HighlightComingDue = True
        AppSettings.OverDueColor = Drawing.Color.Red
        AppSettings.ComingDueColor = Drawing.Color.Blue
        ' With a 10-day window, T-1 (3 days overdue) is to be red, T-2 (due in 5 days) blue, and
        ' T-3 (due in 60) neither.
        AppSettings.ComingDueColorDays = 10
        Using main = Start(db)
            Dim v = main.GageView1
            Dim grid = v.GridViewGages
            ' The split view shows both the grid and the details panel.
            v.btnSplitView.PerformClick()
            Assert.Equal("T-1,T-2,T-3", ToolIDs(v))
            Assert.Equal("Tool ID", grid.Columns("ToolID").HeaderText)
            Assert.False(grid.Columns("GageID").Visible)
            ' Refresh repaints the grid before the row styles are read.
            grid.Refresh()
            Assert.Equal(Drawing.Color.Red, grid.Rows(0).DefaultCellStyle.ForeColor)
            Assert.Equal(Drawing.Color.Blue, grid.Rows(1).DefaultCellStyle.ForeColor)
            ' T-3 is outside both windows, so it stays black.
            Assert.Equal(Drawing.Color.Black, grid.Rows(2).DefaultCellStyle.ForeColor)

            ' A click on the Description header sorts by it, and Refresh keeps the sort.
            Dim header = grid.GetCellDisplayRectangle(grid.Columns("Description").Index, -1, False)
            ' Row -1 is the header row; a click 5 pixels into the Description header sorts by that
            ' column in ascending order.
            Click(grid, MouseButtons.Left, New Drawing.Point(header.X + 5, header.Y + 5))
            ' Sorted by description: Caliper (T-1), Gauge block (T-3), Micrometer (T-2).
            Assert.Equal("T-1,T-3,T-2", ToolIDs(v))
            v.btnRefresh.PerformClick()
            Assert.Equal("T-1,T-3,T-2", ToolIDs(v))

            ' The details panel's navigator steps through the records.
            v.GageDetailsInfoPanel1.BindingNavigatorMoveNextItem1.PerformClick()
            ' In the sorted order the record after T-1 is T-3, not T-2, so the navigator follows
            ' the grid's sort.
            Assert.Equal("T-3", Field(v.GageDetailsInfoPanel1, "ToolID").Text)
        End Using
    End Sub

    <Fact>
    Public Sub ColumnChooserLayoutIsRestoredAtTheNextLogin()
        Dim db = GageDatabase()
        Using main = Start(db)
            Dim grid = main.GageView1.GridViewGages
            ' The first item of the header menu hides the column whose header was right-clicked,
            ' here PartNo.
            ChooseFromHeaderMenu(main.GageView1, grid.Columns("PartNo"), Function(cm) cm.MenuItems(0))
            Assert.False(grid.Columns("PartNo").Visible)
            grid.Columns("Description").Width = 222
            ' The hidden column and the new width are kept through this close.
            main.Close()
        End Using
        ' A second start on the same database and settings must bring back both the hidden column
        ' and the width.
        Using main = Start(db)
            Dim grid = main.GageView1.GridViewGages
            Assert.False(grid.Columns("PartNo").Visible)
            Assert.Equal(222, grid.Columns("Description").Width)
            ' Show column offers the hidden one again.
            ChooseFromHeaderMenu(main.GageView1, grid.Columns("ToolID"), Function(cm) cm.MenuItems(1).MenuItems.Cast(Of MenuItem).Single(Function(m) m.Text = "Part Number"))
            ' The second item's submenu lists the hidden columns by their header text; picking
            ' Part Number shows PartNo again.
            Assert.True(grid.Columns("PartNo").Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ColumnChooserOfAnotherViewUsesItsOwnFields()
        Dim db = GageDatabase()
        ' The users' grid has its own layout settings, cleared here in the same way GageDatabase
        ' clears the gages' ones.
        AppSettings.UserColumnVisibility = Nothing
        AppSettings.UserColumnWidth = Nothing
        AppSettings.UserColumnOrders = Nothing
        Using main = Start(db)
            ' Switches to the Users view, whose grid and header menu are separate from the gages'
            ' ones.
            main.mnuViewUsers.PerformClick()
            Dim grid = main.UserView1.GetGridView()
            ' The hidden GroupID column is one of the users' table only.
            ChooseFromHeaderMenu(main.UserView1, grid.Columns("Email"), Function(cm) cm.MenuItems(0))
            Assert.False(grid.Columns("Email").Visible)
            ' Right-clicking another column's header, the submenu offers Email under the users'
            ' own field name.
            ChooseFromHeaderMenu(main.UserView1, grid.Columns("UserName"), Function(cm) cm.MenuItems(1).MenuItems.Cast(Of MenuItem).Single(Function(m) m.Text = "Email"))
            Assert.True(grid.Columns("Email").Visible)
        End Using
    End Sub

    <Fact>
    Public Sub EachFilterNarrowsTheList()
        Dim db = GageDatabase()
        Dim dh As New DataHelper(db)
        ' A saved query for ViewID 0 whose one item asks for Description with operator 0 and the
        ' value micro; only T-2's Micrometer fits it.
        Dim queryID = dh.ExecuteInsertQuery("INSERT INTO tblQuery (QueryName, ViewID) VALUES ('Micrometers', 0)", Nothing)
        dh.ExecuteNonQuery("INSERT INTO tblQueryItems (QueryID, ItemGroup, FieldName, OperatorType, QueryItemValue) VALUES (" & queryID & ", 0, 'Description', 0, 'micro')")
        Using main = Start(db)
            Dim v = main.GageView1
            Dim o = CType(v.ViewOptions, GageViewOptions)
            ' Sets a box's text, then pumps messages for 600 ms, twice the pause, so the list has
            ' been filtered again before it is read.
            Dim typed = Sub(box As TextBox, text As String)
                            box.Text = text
                            ' The list follows the typing once it has paused (300 ms).
                            Dim until = Now.AddMilliseconds(600)
                            While Now < until
                                Application.DoEvents()
                                Threading.Thread.Sleep(20)
                            End While
                        End Sub
            ' p-8 matches P-8, so the part number filter ignores case.
            typed(o.textboxPartNumber, "p-8")
            Assert.Equal("T-2", ToolIDs(v))
            typed(o.textboxPartNumber, "")
            ' 3 matches T-3 only.
            typed(o.textboxToolID, "3")
            Assert.Equal("T-3", ToolIDs(v))
            typed(o.textboxToolID, "")
            ' cali picks Caliper and none of the other descriptions.
            typed(o.textboxDescription, "cali")
            Assert.Equal("T-1", ToolIDs(v))
            typed(o.textboxDescription, "")
            ' With every box empty again, the full list comes back.
            Assert.Equal("T-1,T-2,T-3", ToolIDs(v))

            o.optGagesOverdue.PerformClick()
            ' Only T-1's due date has passed.
            Assert.Equal("T-1", ToolIDs(v))
            o.optCalDue.PerformClick()
            o.numCalibratonDueDays.Value = 10
            ' Due within 10 days takes T-1 (3 days ago) and T-2 (in 5 days), but not T-3 (in 60).
            Assert.Equal("T-1,T-2", ToolIDs(v))
            o.RadioButton1.PerformClick()

            o.chkWithCustodian.Checked = True
            o.comboCustodians.SelectedIndex = o.comboCustodians.FindStringExact("Bob")
            ' Only T-2 has Bob as its custodian.
            Assert.Equal("T-2", ToolIDs(v))
            o.chkWithCustodian.Checked = False
            o.chkCurStatus.Checked = True
            o.comboStatus.SelectedItem = LanguageSupport.GetText("t000359")
            ' T-3 is the only gage with CurrentStatus 1, so the status text t000359 stands for
            ' that value.
            Assert.Equal("T-3", ToolIDs(v))
            o.chkCurStatus.Checked = False
            o.chkCalRequired.Checked = True
            ' T-1 and T-3 were stored with CalibrationStatus 0 and T-2 with 2; this box keeps the
            ' first two.
            Assert.Equal("T-1,T-3", ToolIDs(v))
            o.chkCalRequired.Checked = False

            o.chkCustomQueries.Checked = True
            o.comboQueries.SelectedValue = queryID
            ' Picking the saved query applies its one item, which leaves T-2.
            Assert.Equal("T-2", ToolIDs(v))
        End Using
    End Sub

    <Fact>
    Public Sub AddAndEditAGageInASortedList()
        Dim db = GageDatabase()
        ' The list starts sorted by Description, with GageSortOrder 1.
        AppSettings.GageSort = "Description"
        AppSettings.GageSortOrder = 1
        Using main = Start(db)
            Dim v = main.GageView1
            Dim p = v.GageDetailsInfoPanel1
            v.btnNew.PerformClick()
            ' The Tool ID offered counts on from the last one, T-3.
            Assert.Equal("T-4", Field(p, "ToolID").Text)
            Field(p, "ToolID").Text = "N-1"
            Field(p, "Description").Text = "Anvil"
            p.SaveToolStripButton.PerformClick()
            Assert.Equal("Anvil", Scalar(db, "SELECT Description FROM tblGages WHERE ToolID = 'N-1'"))
            ' The three T- gages are all still there, so saving N-1 added a row instead of
            ' changing one.
            Assert.Equal(3, CInt(Scalar(db, "SELECT COUNT(*) FROM tblGages WHERE ToolID LIKE 'T-%'")))

            ' An edit that moves the record in the sorted list stays on it.
            ShowGage(v, "T-1")
            ' The new description moves T-1 from second place to last in the Description order:
            ' Anvil, Gauge block, Micrometer, Vernier caliper.
            Field(p, "Description").Text = "Vernier caliper"
            Field(p, "Notes").Text = "Kept in drawer 2"
            CType(Field(p, "Custodian"), hgCustComboBox).ComboBox1.Text = "Bob"
            p.SaveToolStripButton.PerformClick()
            ' || joins the three fields, so one query checks all of them.
            Assert.Equal("Vernier caliper|Kept in drawer 2|Bob", Scalar(db, "SELECT Description || '|' || Notes || '|' || Custodian FROM tblGages WHERE ToolID = 'T-1'"))
            ' After the save the panel still shows T-1, not whichever record took its old place in
            ' the list.
            Assert.Equal("T-1", Field(p, "ToolID").Text)

            ' Edit > New gage adds one too; from the list layout, New opens the details layout.
            main.mnuAddGage.PerformClick()
            p.SaveToolStripButton.PerformClick()
            ' Three seeded gages, N-1 and the one added through the menu make five rows.
            Assert.Equal(5, CInt(Scalar(db, "SELECT COUNT(*) FROM tblGages")))
            v.btnListView.PerformClick()
            v.btnNew.PerformClick()
            ' New, pressed from the list layout, switched the view type to 3.
            Assert.Equal(3, frmMain.ViewType)
            ' The Tool ID offered next counts on from the last one, nines carrying into a new digit.
            Field(p, "ToolID").Text = "99"
            ' 99 is saved as the last Tool ID, so the next one offered carries over to 100.
            p.SaveToolStripButton.PerformClick()
            v.btnNew.PerformClick()
            Assert.Equal("100", Field(p, "ToolID").Text)
        End Using
    End Sub

    <Fact>
    Public Sub AfterASaveEveryGageIsListedAndAnotherRowCanBeClickedOrNavigatedTo()
        Dim db = GageDatabase()
        Using main = Start(db)
            Dim v = main.GageView1
            Dim grid = v.GridViewGages
            Dim p = v.GageDetailsInfoPanel1
            ' Focuses the grid, clicks the row's Tool ID cell, and then lets the click's events
            ' run.
            Dim clickRow = Sub(row As Integer)
                               Dim cell = grid.GetCellDisplayRectangle(grid.Columns("ToolID").Index, row, False)
                               grid.Select()
                               Click(grid, MouseButtons.Left, New Drawing.Point(cell.X + 5, cell.Y + 5))
                               Application.DoEvents()
                           End Sub
            v.btnSplitView.PerformClick()
            ' Row 1 is T-2 in the unsorted list.
            clickRow(1)
            Field(p, "Description").Text = "Outside micrometer"
            p.SaveToolStripButton.PerformClick()
            Application.DoEvents()
            ' The save must neither drop nor repeat rows.
            Assert.Equal("T-1,T-2,T-3", ToolIDs(v))
            clickRow(2)
            Assert.Equal("T-3", Field(p, "ToolID").Text)
            ' An edit left unsaved is saved by the record change.
            Field(p, "Description").Focus()
            Field(p, "Description").Text = "Gage block"
            clickRow(0)
            Assert.Equal("T-1", Field(p, "ToolID").Text)
            Assert.Equal(0, grid.CurrentCell.RowIndex)
            ' The click on row 0 saved T-3's pending description before moving to T-1.
            Assert.Equal("Gage block", Scalar(db, "SELECT Description FROM tblGages WHERE ToolID = 'T-3'"))
            p.BindingNavigatorMoveNextItem1.PerformClick()
            Application.DoEvents()
            Assert.Equal("T-2", Field(p, "ToolID").Text)
            ' The navigator moves the grid's current row along with the record, and T-2 is row 1.
            Assert.Equal(1, grid.CurrentCell.RowIndex)
            Assert.Equal("T-1,T-2,T-3", ToolIDs(v))
        End Using
    End Sub

    <Fact>
    Public Sub NewGagesAreListedOnceAfterATabClickOrARecordChange()
        Dim db = NewDatabase()
        Using main = Start(db)
            Dim v = main.GageView1
            Dim grid = v.GridViewGages
            ' Draws the grid into a bitmap, which forces a paint, so the list is read after the
            ' grid has painted.
            Dim painted = Sub()
                              Using bitmap As New Bitmap(grid.Width, grid.Height)
                                  grid.DrawToBitmap(bitmap, New Rectangle(Point.Empty, grid.Size))
                              End Using
                          End Sub
            ' On an empty database the first Tool ID offered is 000001.
            v.btnNew.PerformClick()
            v.navBtnDetails.PerformClick()
            painted()
            ' After the tab click the new gage is listed once.
            Assert.Equal("000001", ToolIDs(v))
            v.btnNew.PerformClick()
            v.GageDetailsInfoPanel1.BindingNavigatorMoveFirstItem1.PerformClick()
            painted()
            ' The move to the first record saves the second gage and lists it once, beside the
            ' first.
            Assert.Equal("000001,000002", ToolIDs(v))
            Assert.Equal(2, CInt(Scalar(db, "SELECT COUNT(*) FROM tblGages")))
        End Using
    End Sub

    <Fact>
    Public Sub AFilterListsItsGagesWhateverRowWasSelectedAndCurrentListOpens()
        Using main = Start(GageDatabase())
            Dim v = main.GageView1
            v.navBtnDetails.PerformClick()
            ' T-3, which is not overdue, is the current record before the filter is applied.
            ShowGage(v, "T-3")
            CType(v.ViewOptions, GageViewOptions).optGagesOverdue.PerformClick()
            Assert.Equal("T-1", ToolIDs(v))
            ' The details panel moves to the filter's only gage instead of staying on T-3.
            Assert.Equal("T-1", Field(v.GageDetailsInfoPanel1, "ToolID").Text)
            Dim opened = False
            OnDialog(Of frmReport)(Sub(f)
                                       opened = True
                                       f.Close()
                                   End Sub)
            ' Preview list must open the report form for the filtered list.
            v.btnPreviewList.PerformClick()
            Assert.True(opened)
        End Using
    End Sub

    <Fact>
    Public Sub InDetailsViewTheNavigatorMovesAndSaveSaves()
        Dim db = GageDatabase()
        Using main = Start(db)
            Dim p = main.GageView1.GageDetailsInfoPanel1
            main.mnuDetailsView.PerformClick()
            p.BindingNavigatorMoveNextItem1.PerformClick()
            ' From T-1, the first record, Next goes to T-2.
            Assert.Equal("T-2", Field(p, "ToolID").Text)
            Field(p, "Description").Text = "Outside micrometer"
            p.SaveToolStripButton.PerformClick()
            Assert.Equal("Outside micrometer", Scalar(db, "SELECT Description FROM tblGages WHERE ToolID = 'T-2'"))
            p.BindingNavigatorMovePreviousItem1.PerformClick()
            ' After the save, Previous goes back to T-1.
            Assert.Equal("T-1", Field(p, "ToolID").Text)
        End Using
    End Sub

    <Fact>
    Public Sub DuplicateToolIdIsRefused()
        Dim db = GageDatabase()
        Using main = Start(db)
            Dim v = main.GageView1
            ShowGage(v, "T-1")
            ' t-2 differs from the existing T-2 only in case, and the save is still refused.
            Field(v.GageDetailsInfoPanel1, "ToolID").Text = "t-2"
            Dim messages = AnswerMessageBoxes(Sub() v.GageDetailsInfoPanel1.SaveToolStripButton.PerformClick())
            ' Exactly one message is shown: t000557 with the field's caption, Tool ID, in it.
            Assert.Equal({String.Format(LanguageSupport.GetText("t000557"), "Tool ID")}, messages)
            ' T-1 keeps its Tool ID in the database.
            Assert.Equal(1, CInt(Scalar(db, "SELECT COUNT(*) FROM tblGages WHERE ToolID = 'T-1'")))
        End Using
    End Sub

    <Fact>
    Public Sub DeleteTakesTheGageAndItsRinsAfterConfirmation()
        Dim db = GageDatabase()
        ' A RIN linked to T-2 by its Tool ID, which the delete must take along.
        Call New DataHelper(db).ExecuteNonQuery("INSERT INTO tblRiskInstruments (RIN, RINToolID) VALUES ('R-1', 'T-2')")
        Using main = Start(db)
            ShowGage(main.GageView1, "T-2")
            Dim messages = AnswerMessageBoxes(Sub() main.GageView1.btnDelete.PerformClick())
            ' The confirmation is the only message box.
            Assert.Equal(1, messages.Count)
            Assert.Equal(0, CInt(Scalar(db, "SELECT COUNT(*) FROM tblGages WHERE ToolID = 'T-2'")))
            Assert.Equal(0, CInt(Scalar(db, "SELECT COUNT(*) FROM tblRiskInstruments")))
            ' The list drops T-2 as well.
            Assert.Equal("T-1,T-3", ToolIDs(main.GageView1))
        End Using
    End Sub

    <Fact>
    Public Sub DeleteOfAGageWithRinsIsRefusedWithoutTheRinRight()
        Dim db = GageDatabase()
        Dim dh As New DataHelper(db)
        dh.ExecuteNonQuery("INSERT INTO tblRiskInstruments (RIN, RINToolID) VALUES ('R-1', 'T-2')")
        ' Group 2 gets the rights 11110111, unlike the admin's group 1.
        dh.ExecuteNonQuery("INSERT INTO tblGroups (GroupID, GroupName, Access) VALUES (2, 'Inspectors', '11110111')")
        ' Both rows go in through one INSERT with two VALUES lists; clerk is in group 2.
        dh.ExecuteNonQuery("INSERT INTO tblUsers (UserName, GroupID, Password) VALUES ('admin', 1, ''), ('clerk', 2, '')")
        Using main = Start(db, "clerk")
            ShowGage(main.GageView1, "T-2")
            Dim messages = AnswerMessageBoxes(Sub() main.GageView1.btnDelete.PerformClick())
            ' The last message shown is t000131, and the gage stays in the database.
            Assert.Equal(LanguageSupport.GetText("t000131"), messages.Last())
            Assert.Equal(1, CInt(Scalar(db, "SELECT COUNT(*) FROM tblGages WHERE ToolID = 'T-2'")))
        End Using
    End Sub

    <Fact>
    Public Sub ScheduleGivesTheDueDateAndAHistoryEntry()
        Dim db = GageDatabase()
        Using main = Start(db)
            Dim v = main.GageView1
            Dim st = v.GageIStatusDetailsInfoPanel1
            ShowGage(v, "T-1")
            v.navBtnIStatus.PerformClick()
            ' Schedule date is chosen, with 2030-01-01 as the start the days are counted from.
            st.radioScheduleDate.PerformClick()
            st.dateScheduleDate.SetValue(New Date(2030, 1, 1))
            ' A negative number is refused when the box is left, and the stored one comes back.
            st.txtScheduleDays.TextBox1.Focus()
            st.txtScheduleDays.TextBox1.Text = "-5"
            Dim messages = AnswerMessageBoxes(Sub() st.btnApply.Focus())
            Assert.Equal({"Schedule Days can not be less than 0"}, messages)
            ' The refused -5 is replaced by the stored value, 0.
            Assert.Equal("0", st.txtScheduleDays.TextBox1.Text)

            Threading.Thread.Sleep(1100)
            st.txtScheduleDays.TextBox1.Text = "30"
            ' Apply with 30 days: 2030-01-01 plus 30 days gives 2030-01-31 as the due date.
            st.btnApply.PerformClick()
            Assert.Equal(New Date(2030, 1, 31), Scalar(db, "SELECT CalibrationDue FROM tblGages WHERE ToolID = 'T-1'"))
            ' Apply also sets CalibrationStatus to 1.
            Assert.Equal(1, CInt(Scalar(db, "SELECT CalibrationStatus FROM tblGages WHERE ToolID = 'T-1'")))
            ' T-1 has GageID 1, and its history entry names the new date in month/day/year form.
            Assert.Contains("1/31/2030", CStr(Scalar(db, "SELECT Event FROM tblHistory WHERE GageID = 1")))

            ' Browsing replaces no stored date; a gage without one shows today.
            For Each toolID In {"T-2", "T-1", "T-3"}
                ShowGage(v, toolID)
            Next
            ' T-3, shown last, has no specific date stored, so today is shown.
            Assert.Equal(Today, st.dateSpecificDate.Value)
            ShowGage(v, "T-1")
            Assert.Equal(New Date(2030, 1, 1), st.dateScheduleDate.Value)
            ' Going back to T-1 shows its schedule date and leaves the stored one unchanged.
            Assert.Equal(New Date(2030, 1, 1), Scalar(db, "SELECT ScheduleDate FROM tblGages WHERE ToolID = 'T-1'"))

            ' A change of status is written to the history too; no calibration clears the date.
            st.radioInCalibrationLab.PerformClick()
            st.radioNoCalibration.PerformClick()
            st.SaveToolStripButton.PerformClick()
            ' The status choice saves CurrentStatus 2, and the no-calibration choice leaves
            ' CalibrationDue null.
            Assert.Equal(2, CInt(Scalar(db, "SELECT CurrentStatus FROM tblGages WHERE ToolID = 'T-1'")))
            Assert.IsType(Of DBNull)(Scalar(db, "SELECT CalibrationDue FROM tblGages WHERE ToolID = 'T-1'"))
            ' After Apply and this save there are three history entries for T-1 in all.
            Assert.Equal(3, CInt(Scalar(db, "SELECT COUNT(*) FROM tblHistory WHERE GageID = 1")))

            ' A new gage shows today under its chosen Specific date, the date Apply copies.
            v.btnNew.PerformClick()
            v.GageDetailsInfoPanel1.SaveToolStripButton.PerformClick()
            v.navBtnIStatus.PerformClick()
            ' The new gage's status tab starts on Specific date, showing today.
            Assert.True(st.radioSpecificDate.Checked)
            Assert.Equal(Today, st.dateSpecificDate.Value)
        End Using
    End Sub

    <Fact>
    Public Sub CertificateNotesAndProcedureAreSaved()
        Dim db = GageDatabase()
        Using main = Start(db)
            Dim c = main.GageView1.GageICertificateDetailsInfoPanel1
            ShowGage(main.GageView1, "T-3")
            main.GageView1.navBtnICertificate.PerformClick()
            c.txtCertificateNotes.Text = "Checked against block 4"
            c.txtCertificateProcedure.Text = "CP-100"
            c.SaveToolStripButton.PerformClick()
            ' Both texts are saved to T-3's row by the certificate tab's own Save.
            Assert.Equal("Checked against block 4|CP-100", Scalar(db, "SELECT CertificateNotes || '|' || CertificateProcedure FROM tblGages WHERE ToolID = 'T-3'"))
        End Using
    End Sub

    <Fact>
    Public Sub HistoryEntriesAreAddedEditedAndDeleted()
        Dim db = GageDatabase()
        Using main = Start(db)
            Dim h = main.GageView1.GageHistoryInfoPanel1
            ShowGage(main.GageView1, "T-1")
            main.GageView1.navBtnHistory.PerformClick()
            ' Answers the add dialog that the button below opens: event text, date, then OK.
            OnDialog(Of frmAddGageHistory)(Sub(f)
                                               f.txtEvent.Text = "Sent to lab"
                                               f.dateEventDate.SetValue(New Date(2029, 5, 6))
                                               f.btnOK.PerformClick()
                                           End Sub)
            h.btnNewHistory.PerformClick()
            ' The grid shows the new entry at once.
            Assert.Equal(1, h.gridViewGageHistory.Rows.Count)
            Assert.Equal(New Date(2029, 5, 6), Scalar(db, "SELECT EventDate FROM tblHistory WHERE GageID = 1 AND Event = 'Sent to lab'"))

            OnDialog(Of frmEditGageHistory)(Sub(f)
                                                ' The edit dialog opens on the text of the selected
                                                ' entry.
                                                Assert.Equal("Sent to lab", f.memoEvent.Text)
                                                f.memoEvent.Text = "Back from lab"
                                                f.dateEventDate.SetValue(New Date(2029, 6, 7))
                                                f.btnOK.PerformClick()
                                            End Sub)
            h.btnEditHistory.PerformClick()
            Assert.Equal(New Date(2029, 6, 7), Scalar(db, "SELECT EventDate FROM tblHistory WHERE Event = 'Back from lab'"))
            ' The grid row is updated with the edited text as well.
            Assert.Equal("Back from lab", h.gridViewGageHistory.Rows(0).Cells("Event").Value)

            ' The delete confirmation is answered; afterwards the entry is gone from both the
            ' table and the grid.
            AnswerMessageBoxes(Sub() h.btnDeleteHistory.PerformClick())
            Assert.Equal(0, CInt(Scalar(db, "SELECT COUNT(*) FROM tblHistory")))
            Assert.Equal(0, h.gridViewGageHistory.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub NewRinIsFilledFromTheGageListedAndDeleted()
        Dim db = GageDatabase()
        Using main = Start(db)
            Dim r = main.GageView1.GageRINsInfoPanel1
            ShowGage(main.GageView1, "T-1")
            main.GageView1.navBtnRINs.PerformClick()
            ' New RIN switches to the RIN view with a new record.
            r.btnNewRIN.PerformClick()
            Dim rp = main.RinView1.RinDetailsInfoPanel1
            Assert.Same(main.RinView1, main.CurrentView())
            ' The new RIN is filled from T-1: its Tool ID, the part number P-9 and the description
            ' Caliper.
            Assert.Equal("T-1", CType(Field(rp, "RINToolID"), hgToolLookUp).TextBox1.Text)
            Assert.Equal("P-9", Field(rp, "RINPartNo").Text)
            Assert.Equal("Caliper", Field(rp, "RINDescription").Text)
            Field(rp, "RIN").Text = "R-77"
            rp.SaveToolStripButton.PerformClick()
            Assert.Equal("T-1", Scalar(db, "SELECT RINToolID FROM tblRiskInstruments WHERE RIN = 'R-77'"))

            main.mnuViewGages.PerformClick()
            main.GageView1.navBtnRINs.PerformClick()
            ' Back on the gage's RINs tab, R-77 is listed.
            Assert.Equal("R-77", r.gridViewGageRINs.Rows(0).Cells("RIN").Value)
            r.btnEditRIN.PerformClick()
            ' Edit opens R-77 in the RIN view's details panel.
            Assert.Equal("R-77", Field(rp, "RIN").Text)

            main.mnuViewGages.PerformClick()
            main.GageView1.navBtnRINs.PerformClick()
            ' The confirmation is answered, and the RIN row is deleted.
            AnswerMessageBoxes(Sub() r.btnDelete.PerformClick())
            Assert.Equal(0, CInt(Scalar(db, "SELECT COUNT(*) FROM tblRiskInstruments")))
        End Using
    End Sub

    <Fact>
    Public Sub AttachmentIsCopiedIntoTheOptionsFolderListedAndDeleted()
        Dim db = GageDatabase()
        Dim folder = IO.Path.Combine(IO.Path.GetDirectoryName(db), "attachments")
        IO.Directory.CreateDirectory(folder)
        ' The attachments folder is read from tblOptions, set here to a folder beside the
        ' database.
        Call New DataHelper(db).ExecuteNonQuery("UPDATE tblOptions SET AttachmentsPath = ?", {DataHelper.GetParameter("AttachmentsPath", folder, False)})
        Dim source = IO.Path.Combine(IO.Path.GetDirectoryName(db), "cert.txt")
        IO.File.WriteAllText(source, "certificate")
        Using main = Start(db)
            Dim a = main.GageView1.AttachmentsInfoPanel1
            ShowGage(main.GageView1, "T-1")
            main.GageView1.navBtnAttachments.PerformClick()
            ' Armed before Add, whose file dialog blocks until PickFile answers it.
            PickFile(source)
            a.btnAdd.PerformClick()
            ' The copy goes under the options folder, then Gage, then the gage's id (1 for T-1),
            ' and keeps the file name.
            Dim copy = IO.Path.Combine(folder, "Gage", "1", "cert.txt")
            Assert.Equal("certificate", IO.File.ReadAllText(copy))
            Assert.Equal("cert.txt", a.gridViewAttachments.Rows(0).Cells("FileName").Value)
            AnswerMessageBoxes(Sub() a.btnDelete.PerformClick())
            ' Deleting the attachment removes both the copied file and its grid row.
            Assert.False(IO.File.Exists(copy))
            Assert.Equal(0, a.gridViewAttachments.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub SpellCheckReplacesTheWordsNotInTheDictionary()
        Dim db = GageDatabase()
        Dim asked As New List(Of String)
        ' The prompt is replaced: each word asked is recorded, Calibrted is answered with
        ' Calibrated, and the other words get an empty answer, which keeps them as they are.
        Telerik.WinControls.UI.RadSpellChecker.AskReplacement = Function(word)
                                                                    asked.Add(word)
                                                                    Return If(word = "Calibrted", "Calibrated", "")
                                                                End Function
        Using main = Start(db)
            Dim p = main.GageView1.GageDetailsInfoPanel1
            ShowGage(main.GageView1, "T-1")
            Field(p, "Notes").Text = "Calibrted by the lab"
            ' The button is shown for the admin user.
            Assert.True(main.GageView1.btnSpellCheck.Visible)
            Dim messages = AnswerMessageBoxes(Sub() main.GageView1.btnSpellCheck.PerformClick())
            ' The only message box during the check carries the t000555 text.
            Assert.Equal({LanguageSupport.GetText("t000555")}, messages)
            Assert.Contains("Calibrted", asked)
            p.SaveToolStripButton.PerformClick()
            ' The check changed the text of the Notes box, and Save writes the corrected text.
            Assert.Equal("Calibrated by the lab", Scalar(db, "SELECT Notes FROM tblGages WHERE ToolID = 'T-1'"))
        End Using
    End Sub

    <Fact>
    Public Sub LookupsSetTheFieldsTheyServe()
        Dim db = GageDatabase()
        Dim manual = IO.Path.Combine(IO.Path.GetDirectoryName(db), "manual.pdf")
        IO.File.WriteAllText(manual, "x")
        Using main = Start(db)
            Dim p = main.GageView1.GageDetailsInfoPanel1
            ShowGage(main.GageView1, "T-1")
            ' Armed before the file lookup's button opens its dialog.
            PickFile(manual)
            ' The picked file's full path becomes the Path field.
            CType(Field(p, "Path"), hgFileLookUp).btnEditItems.PerformClick()
            ' A custodian typed in the field is offered as a new one by the maintenance dialog.
            Dim custodian = CType(Field(p, "Custodian"), hgCustComboBox)
            custodian.ComboBox1.Text = "Carl"
            ' The maintenance dialog starts with Carl as the new custodian; he is added with an
            ' email, and then Cancel closes the dialog.
            OnDialog(Of frmCustodianMaintenance)(Sub(f)
                                                     Assert.Equal("Carl", f.txtNewCustodian.Text)
                                                     f.txtEmailID.Text = "carl@example.com"
                                                     f.btnAdd.PerformClick()
                                                     f.btnCancel.PerformClick()
                                                 End Sub)
            custodian.btnEditItems.PerformClick()
            p.SaveToolStripButton.PerformClick()
            ' Both look-ups' values are saved with the gage: the manual's path and Carl.
            Assert.Equal(manual & "|Carl", Scalar(db, "SELECT Path || '|' || Custodian FROM tblGages WHERE ToolID = 'T-1'"))
            ' Carl's email was stored by the maintenance dialog.
            Assert.Equal("carl@example.com", Scalar(db, "SELECT EmailID FROM tblCustodians WHERE Custodian = 'Carl'"))
        End Using
    End Sub

End Class
