Imports CalibrationRecall4

''' <summary>
''' The RINs, Users and Workgroups views as a user works them: records added, edited, filtered and
''' deleted; passwords set and changed; workgroup members and rights; the layout commands.
''' </summary>
Public Class RinUserWorkgroupTests

    ''' <summary>Types text into a field of a panel, as a user who clicks it first.</summary>
    Private Shared Sub Type(ByVal panel As Control, ByVal field As String, ByVal text As String)
        ' FindControl looks the box up by name under the panel. Focusing it before setting Text
        ' means that focusing another control later makes this box raise Leave and Validating,
        ' which a bare Text assignment would not do.
        Dim box = WinFormHelpers.FindControl(panel, field)
        box.Focus()
        box.Text = text
    End Sub

    ''' <summary>Clicks a check box as a user does: it toggles and raises Click.</summary>
    Private Shared Sub Click(ByVal box As CheckBox)
        ' OnClick is protected, so it is reached through reflection. For an auto-check box it
        ' toggles Checked and raises Click, so handlers wired to Click run; setting Checked
        ' directly would raise only CheckedChanged.
        GetType(CheckBox).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Runs the message loop for the given time, sleeping 10 ms between passes, so timers and
    ''' posted messages are handled while the test waits. For example, 400 ms gives about 40 passes.
    ''' </summary>
    Private Shared Sub Pump(ByVal milliseconds As Integer)
        Dim sw = Diagnostics.Stopwatch.StartNew()
        While sw.ElapsedMilliseconds < milliseconds
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>
    ''' Each call opens its own DataHelper on the database file, so the assertions read what the
    ''' views actually wrote rather than the views' bound tables.
    ''' </summary>
    Private Shared Function Query(ByVal db As String, ByVal sql As String) As DataTable
        Return New DataHelper(db).ExecuteDatatable(sql)
    End Function

    ''' <summary>
    ''' Call is needed because a statement cannot begin with New. The helper object is discarded
    ''' after the one command.
    ''' </summary>
    Private Shared Sub Exec(ByVal db As String, ByVal sql As String)
        Call New DataHelper(db).ExecuteNonQuery(sql)
    End Sub

    <Fact>
    Public Sub RinIsAddedEditedAndSaved()
        Dim db = NewDatabase()
        Using main = ShowMain(db)
            main.SetView(ViewDataBase.ViewTypes.Rin)
            ' New starts a blank record in the detail panel. The save below must insert exactly
            ' one row, which Single checks by throwing on zero or several.
            main.RinView1.btnNew.PerformClick()
            Dim panel = main.RinView1.RinDetailsInfoPanel1
            Type(panel, "RIN", "R-100")
            Type(panel, "RINDescription", "Worn jaws")
            panel.SaveToolStripButton.PerformClick()
            Dim row = Query(db, "SELECT * FROM tblRiskInstruments").Rows.Cast(Of DataRow).Single()
            Assert.Equal("R-100", row("RIN"))
            Assert.Equal("Worn jaws", row("RINDescription"))

            ' The same record is edited and saved again. This must update the existing row rather
            ' than add one, and the grid must still list a single RIN.
            Type(panel, "RINDescription", "Worn jaws, replaced")
            panel.SaveToolStripButton.PerformClick()
            Assert.Equal("Worn jaws, replaced", Query(db, "SELECT RINDescription FROM tblRiskInstruments").Rows(0)(0))
            Assert.Equal(1, main.RinView1.gridViewRins.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub RinEditIsSavedWhenTheNextRecordIsShown()
        Dim db = NewDatabase()
        ' Both rows exist before the window opens, so the RIN view loads R-1 and R-2 and shows the
        ' first of them.
        Exec(db, "INSERT INTO tblRiskInstruments (RIN) VALUES ('R-1'), ('R-2')")
        Using main = ShowMain(db)
            main.SetView(ViewDataBase.ViewTypes.Rin)
            Dim panel = main.RinView1.RinDetailsInfoPanel1
            ' AnswerMessageBoxes runs the action and returns the texts of the message boxes it
            ' answered. An empty list shows that moving on saved the edit without prompting.
            Dim texts = AnswerMessageBoxes(Sub()
                                               Type(panel, "RINDescription", "Worn jaws")
                                               ' Focus moves to another field first, as a user's
                                               ' click would, so the description box is left before
                                               ' the navigator moves to the next record.
                                               WinFormHelpers.FindControl(panel, "Problem").Focus()
                                               panel.BindingNavigatorMoveNextItem1.PerformClick()
                                           End Sub)
            Assert.Empty(texts)
            Assert.Equal("R-2", WinFormHelpers.FindControl(panel, "RIN").Text)
            ' Ordering by RIN puts R-1 first and R-2 second. ToString turns R-2's null description
            ' into "", so only R-1 carries the edit.
            Assert.Equal({"Worn jaws", ""}, Query(db, "SELECT RINDescription FROM tblRiskInstruments ORDER BY RIN").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString()))
        End Using
    End Sub

    <Fact>
    Public Sub DuplicateRinIsRefused()
        Dim db = NewDatabase()
        Exec(db, "INSERT INTO tblRiskInstruments (RIN) VALUES ('R-1')")
        Using main = ShowMain(db)
            main.SetView(ViewDataBase.ViewTypes.Rin)
            main.RinView1.btnNew.PerformClick()
            Dim panel = main.RinView1.RinDetailsInfoPanel1
            Dim texts = AnswerMessageBoxes(Sub()
                                               ' The lower-case "r-1" must still clash with the
                                               ' stored "R-1", so the duplicate check ignores case.
                                               Type(panel, "RIN", "r-1")
                                               panel.SaveToolStripButton.PerformClick()
                                           End Sub)
            Assert.Contains(texts, Function(t) t.Contains("already in use"))
            ' The refused save writes nothing, and the table still holds only the original row.
            Assert.Equal(1, Query(db, "SELECT * FROM tblRiskInstruments").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub RinIsAddedFromAGageAndLeadsBackToIt()
        Dim db = NewDatabase()
        Exec(db, "INSERT INTO tblGages (ToolID, PartNo, Description) VALUES ('T-7', 'P-7', 'Caliper')")
        Using main = ShowMain(db)
            ' The RINs tab of the gage view offers New RIN, which must switch the window to the
            ' RIN view with a record started from that gage.
            main.GageView1.navBtnRINs.PerformClick()
            main.GageView1.GageRINsInfoPanel1.btnNewRIN.PerformClick()
            Assert.Same(main.RinView1, main.CurrentView)
            Dim panel = main.RinView1.RinDetailsInfoPanel1
            Type(panel, "RIN", "R-7")
            panel.SaveToolStripButton.PerformClick()
            ' The saved RIN takes its tool ID, part number and description from the gage it was
            ' started from: T-7, P-7 and Caliper.
            Dim row = Query(db, "SELECT RIN, RINToolID, RINPartNo, RINDescription FROM tblRiskInstruments").Rows(0)
            Assert.Equal({"R-7", "T-7", "P-7", "Caliper"}, row.ItemArray.Select(Function(v) v.ToString()))

            ' A new RIN after that offers to link it to the same gage.
            Dim texts = AnswerMessageBoxes(Sub() main.RinView1.btnNew.PerformClick())
            ' The prompt names the gage's tool ID. With it answered by AnswerMessageBoxes, the new
            ' current record carries RINToolID T-7.
            Assert.Contains(texts, Function(t) t.Contains("T-7"))
            Assert.Equal("T-7", CType(main.RinView1.ParentBindingSource.Current, DataRowView)("RINToolID"))

            ' After moving to the first row of the list, the associated-gage button must switch to
            ' the gage view with gage T-7 as its current record.
            main.RinView1.ParentBindingSource.Position = 0
            panel.btnAssociatedGage.PerformClick()
            Assert.Same(main.GageView1, main.CurrentView)
            Assert.Equal("T-7", CType(main.GageView1.ParentBindingSource.Current, DataRowView)("ToolID"))
        End Using
    End Sub

    <Fact>
    Public Sub RinListIsFilteredByEachOption()
        Dim db = NewDatabase()
        ' The data has R-1 open and assigned to the logged-in user, R-2 closed and assigned to the
        ' second user, and X-3 open and unassigned. X-3 uses T-13 and P-13 so that partial matches
        ' on "T-1" and "P-1" can be told apart.
        Exec(db, "INSERT INTO tblRiskInstruments (RIN, RINToolID, RINPartNo, Assignee, Closed) VALUES ('R-1', 'T-1', 'P-1', 'admin', NULL), ('R-2', 'T-2', 'P-2', 'bob', '2024-01-05'), ('X-3', 'T-13', 'P-13', NULL, NULL)")
        Using main = ShowMain(db)
            ' The user is added after the window is shown, yet the assignee combo below must list
            ' it.
            Exec(db, "INSERT INTO tblUsers (UserName) VALUES ('bob')")
            main.SetView(ViewDataBase.ViewTypes.Rin)
            Dim options = CType(main.RinView1.ViewOptions, RinViewOptions)
            ' The RIN cells are sorted and comma-joined, so the grid's own order does not matter.
            ' The unfiltered grid gives "R-1,R-2,X-3".
            Dim shown = Function() String.Join(",", main.RinView1.gridViewRins.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("RIN").Value).OrderBy(Function(v) v))
            Assert.Equal("R-1,R-2,X-3", shown())

            ' Each tuple holds a filter box, the text typed into it and the expected list. "r-"
            ' keeps R-1 and R-2, so the match ignores case. "P-1" keeps R-1 and X-3 because P-13
            ' contains it. "T-2" keeps only R-2.
            For Each f In {(options.textboxRINNumber, "r-", "R-1,R-2"), (options.textboxPartNo, "P-1", "R-1,X-3"), (options.textboxToolID, "T-2", "R-2")}
                f.Item1.Text = f.Item2
                ' The grid is read after 400 ms of pumped messages, leaving time for a filter
                ' applied on a timer. Pumping again after clearing lets each case start from the
                ' full list.
                Pump(400)
                Assert.Equal(f.Item3, shown())
                f.Item1.Text = ""
                Pump(400)
            Next

            Dim open = "", closed = ""
            ' Switching between open and closed must not raise any message box.
            Dim texts = AnswerMessageBoxes(Sub()
                                               options.optOpen.Checked = True
                                               open = shown()
                                               options.optClosed.Checked = True
                                               closed = shown()
                                           End Sub)
            Assert.Empty(texts)
            ' Open means no Closed value, which covers R-1 and X-3. Closed leaves only R-2.
            Assert.Equal("R-1,X-3", open)
            Assert.Equal("R-2", closed)
            ' With RadioButton1 checked and the assignee filter on for the second user, only that
            ' user's R-2 is left.
            options.RadioButton1.Checked = True
            options.chkAssignee.Checked = True
            options.comboAssignee.SelectedIndex = options.comboAssignee.FindStringExact("bob")
            Assert.Equal("R-2", shown())
        End Using
    End Sub

    <Fact>
    Public Sub RinIsDeletedAfterConfirmation()
        Dim db = NewDatabase()
        Exec(db, "INSERT INTO tblRiskInstruments (RIN) VALUES ('R-1'), ('R-2')")
        Using main = ShowMain(db)
            main.SetView(ViewDataBase.ViewTypes.Rin)
            ' Find returns the index of the R-2 row, so the delete acts on R-2 rather than on the
            ' first record.
            main.RinView1.ParentBindingSource.Position = main.RinView1.ParentBindingSource.Find("RIN", "R-2")
            Dim texts = AnswerMessageBoxes(Sub() main.RinView1.btnDelete.PerformClick())
            ' Exactly one box is shown, the confirmation. Its answer lets the delete go ahead.
            Assert.Single(texts)
            ' Only R-1 is left, in both the table and the grid.
            Assert.Equal("R-1", Query(db, "SELECT RIN FROM tblRiskInstruments").Rows.Cast(Of DataRow).Single()(0))
            Assert.Equal(1, main.RinView1.gridViewRins.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub RinAttachmentIsAddedAndDeleted()
        Dim db = NewDatabase()
        ' No attachments folder is set: the files go to the one under the user's documents.
        Dim folder = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "CalibrationRecall", "Attachments")
        ' The source file is written next to the database file, outside the attachments folder it
        ' will be copied into.
        Dim file = IO.Path.Combine(IO.Path.GetDirectoryName(db), "report.txt")
        IO.File.WriteAllText(file, "measurements")
        Exec(db, "INSERT INTO tblRiskInstruments (RIN) VALUES ('R-1')")
        Using main = ShowMain(db)
            main.SetView(ViewDataBase.ViewTypes.Rin)
            main.RinView1.navBtnAttachments.PerformClick()
            Dim panel = main.RinView1.AttachmentsInfoPanel1
            ' The dialog answer is queued before the click so the file dialog opened by Add
            ' returns this path.
            AnswerSettledFileDialog(file)
            panel.btnAdd.PerformClick()
            ' The test expects the copy under the record kind "Rin", then "1", then the file's own
            ' name.
            Dim stored = IO.Path.Combine(folder, "Rin", "1", "report.txt")
            Assert.Equal("measurements", IO.File.ReadAllText(stored))
            Assert.Equal(1, panel.gridViewAttachments.Rows.Count)
            ' View hands the stored file to the desktop's opener.
            Dim opened As String = Nothing
            ' OpenedBy returns the path the action handed to the desktop's opener. No message box
            ' may appear on the way.
            Assert.Empty(AnswerMessageBoxes(Sub() opened = DesktopTests.OpenedBy(Sub() panel.btnView.PerformClick())))
            Assert.Equal(stored, opened)

            ' Deleting the attachment removes both the stored copy and its tblAttachments row.
            AnswerMessageBoxes(Sub() panel.btnDelete.PerformClick())
            Assert.False(IO.File.Exists(stored))
            Assert.Equal(0, Query(db, "SELECT * FROM tblAttachments").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub RinTextIsSpellChecked()
        Dim db = NewDatabase()
        Exec(db, "INSERT INTO tblRiskInstruments (RIN) VALUES ('R-1')")
        Dim asked As New List(Of String)
        ' The current AskReplacement hook is kept so Finally can restore it. Otherwise later tests
        ' would run with this stub.
        Dim ask = Telerik.WinControls.UI.RadSpellChecker.AskReplacement
        ' The stub records every word it is asked about and supplies "broken" as the replacement
        ' for "brokn".
        Telerik.WinControls.UI.RadSpellChecker.AskReplacement = Function(word)
                                                                    asked.Add(word)
                                                                    Return If(word = "brokn", "broken", "")
                                                                End Function
        Try
            Using main = ShowMain(db)
                main.SetView(ViewDataBase.ViewTypes.Rin)
                Dim panel = main.RinView1.RinDetailsInfoPanel1
                Type(panel, "Problem", "The jaw is brokn")
                Dim texts = AnswerMessageBoxes(Sub() main.RinView1.btnSpellCheck.PerformClick())
                ' Only "brokn" is queried, so the other words of the sentence pass the checker.
                Assert.Equal({"brokn"}, asked)
                Assert.Contains(texts, Function(t) t.Contains("Spell check complete"))
                ' Saving after the check stores the corrected text, so the replacement reached the
                ' bound field and not just the screen.
                panel.SaveToolStripButton.PerformClick()
                Assert.Equal("The jaw is broken", Query(db, "SELECT Problem FROM tblRiskInstruments").Rows(0)(0))
            End Using
        Finally
            Telerik.WinControls.UI.RadSpellChecker.AskReplacement = ask
        End Try
    End Sub

    <Fact>
    Public Sub UserIsAddedInAWorkgroupAndSaved()
        Dim db = NewDatabase()
        ' The test expects this group to receive GroupID 2, after the database's Administrators
        ' group.
        Exec(db, "INSERT INTO tblGroups (GroupName, Access) VALUES ('Inspectors', '00000000')")
        Using main = ShowMain(db)
            main.SetView(ViewDataBase.ViewTypes.User)
            main.UserView1.btnNew.PerformClick()
            Dim panel = main.UserView1.UserDetailsInfoPanel1
            Type(panel, "UserName", "bob")
            Type(panel, "Email", "bob@example.com")
            ' The combo is focused before its selection changes, the same way Type focuses a text
            ' box before setting it.
            panel.wgComboBox.Focus()
            panel.wgComboBox.SelectedIndex = panel.wgComboBox.FindStringExact("Inspectors")
            panel.SaveToolStripButton.PerformClick()
            Dim row = Query(db, "SELECT * FROM tblUsers WHERE UserName = 'bob'").Rows(0)
            Assert.Equal("bob@example.com", row("Email"))
            Assert.Equal(2, CInt(row("GroupID")))
            ' Saving a new user also creates XML settings for it, found by the new UserID.
            Assert.NotNull(Settings.GetXMLSettings(CInt(row("UserID")), db))
            ' The saved user is offered Set Password.
            Assert.True(panel.btnSetPassword.Visible)

            ' Back on the first user, the combo shows that user's own workgroup.
            main.UserView1.ParentBindingSource.Position = main.UserView1.ParentBindingSource.Find("UserName", "admin")
            ' Moving back to the first user makes the combo show that user's workgroup again, so
            ' it follows the current record rather than keeping the last selection.
            Assert.Equal("Administrators", panel.wgComboBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PasswordIsSetThenChangedAndUsedAtTheNextLogin()
        Dim db = NewDatabase()
        Using main = ShowMain(db)
            main.SetView(ViewDataBase.ViewTypes.User)
            Dim panel = main.UserView1.UserDetailsInfoPanel1
            ' OnDialog is registered before the click because the password dialog is modal. The
            ' handler fills both fields with the same text and confirms.
            OnDialog(Of frmSetPassword)(Sub(f)
                                            f.txtNewPassword.Text = "first"
                                            f.txtVerifyPassword.Text = "first"
                                            f.btnOK.PerformClick()
                                        End Sub)
            panel.btnSetPassword.PerformClick()
            ' Once a password is stored, Change Password takes the place of Set Password.
            Assert.True(panel.btnChangePassword.Visible)
            Assert.False(panel.btnSetPassword.Visible)

            OnDialog(Of frmChangePassword)(Sub(f)
                                               f.txtNewPassword.Text = "second"
                                               f.txtVerifyPassword.Text = "second"
                                               f.btnOK.PerformClick()
                                           End Sub)
            panel.btnChangePassword.PerformClick()
            ' A later save of this user, on leaving the view, keeps the password just stored.
            Type(panel, "Email", "admin@example.com")
            ' Leaving the Users view saves the pending email edit, and this save must leave the
            ' password just changed in place.
            main.SetView(ViewDataBase.ViewTypes.Workgroup)
            Assert.Equal("admin@example.com", Query(db, "SELECT Email FROM tblUsers").Rows(0)(0))
        End Using
        ' HashPassword takes the user ID and the encrypted password. The stored value no longer
        ' matches the hash of "first", so the change replaced it.
        Assert.NotEqual(MyGlobals.HashPassword("1", MyGlobals.EncryptString("first")), Query(db, "SELECT Password FROM tblUsers").Rows(0)(0))
        ' A fresh login with the second password must succeed.
        Using main = ShowMain(db, "admin", "second")
            Assert.True(Authentication.IsAuthenticated())
        End Using
    End Sub

    <Fact>
    Public Sub TheFieldBeingTypedInIsSavedBySetPassword()
        Dim db = NewDatabase()
        Using main = ShowMain(db)
            main.SetView(ViewDataBase.ViewTypes.User)
            Dim panel = main.UserView1.UserDetailsInfoPanel1
            ' Set Password saves the field still being edited even when its dialog is cancelled.
            Type(panel, "Title", "Inspector")
            OnDialog(Of frmSetPassword)(Sub(f) f.btnCancel.PerformClick())
            panel.btnSetPassword.PerformClick()
            Assert.Equal("Inspector", Query(db, "SELECT Title FROM tblUsers").Rows(0)(0))
        End Using
    End Sub

    <Fact>
    Public Sub UserCannotDeleteHimself()
        Dim db = NewDatabase()
        Using main = ShowMain(db)
            main.SetView(ViewDataBase.ViewTypes.User)
            ' The logged-in user is the only user, and deleting him must be refused in the table
            ' and in the grid.
            Dim texts = AnswerMessageBoxes(Sub() main.UserView1.btnDelete.PerformClick())
            Assert.Contains(texts, Function(t) t.Contains("cannot delete"))
            Assert.Equal(1, Query(db, "SELECT * FROM tblUsers").Rows.Count)
            Assert.Equal(1, main.UserView1.gridViewUsers.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub WorkgroupIsAddedGivenAMemberAndRightsThatApplyAtHisNextLogin()
        Dim db = NewDatabase()
        Using main = ShowMain(db)
            ' The second user is added after the window opens, so the add-members dialog must list
            ' it.
            Exec(db, "INSERT INTO tblUsers (UserName) VALUES ('bob')")
            main.SetView(ViewDataBase.ViewTypes.Workgroup)
            Dim view = main.WorkgroupView1
            view.btnNew.PerformClick()
            Type(view.WGDetailsInfoPanel1, "GroupName", "Inspectors")
            view.WGDetailsInfoPanel1.SaveToolStripButton.PerformClick()
            ' The new group's ID is read back to check the membership and access changes against
            ' it.
            Dim groupID = CInt(Query(db, "SELECT GroupID FROM tblGroups WHERE GroupName = 'Inspectors'").Rows(0)(0))

            view.navBtnWGUsers.PerformClick()
            ' In the dialog, Add moves the chosen user to the list being added, and OK returns it.
            OnDialog(Of frmAddRelatedItems)(Sub(f)
                                                f.ListBoxAll.SelectedIndex = f.ListBoxAll.FindStringExact("bob")
                                                f.btnAdd.PerformClick()
                                                f.btnOK.PerformClick()
                                            End Sub)
            view.WGUsersInfoPanel1.btnAddUser.PerformClick()
            ' Adding the member sets the user's GroupID to the new group rather than creating a
            ' link row.
            Assert.Equal(groupID, CInt(Query(db, "SELECT GroupID FROM tblUsers WHERE UserName = 'bob'").Rows(0)(0)))
            Assert.Equal(1, view.WGUsersInfoPanel1.gridViewWGUsers.Rows.Count)

            view.navBtnWGAccess.PerformClick()
            Dim access = view.WGAccessDetailsInfoPanel1
            ' Specific rights must be chosen so the individual boxes apply.
            access.radioSpecific.PerformClick()
            ' The Click helper is used, not Checked, so the Click handlers that update the access
            ' string run.
            Click(access.chkAandDRIN)
            Click(access.chkEditRIN)
            access.SaveToolStripButton.PerformClick()
            ' The two rights set positions 4 and 5, counting from 0, giving "00001100". StartsWith
            ' allows the stored string to be longer than eight characters.
            Assert.StartsWith("00001100", CStr(Query(db, "SELECT Access FROM tblGroups WHERE GroupID = " & groupID).Rows(0)(0)))
        End Using
        ' At the member's next login his group's string becomes CurrentUserAccess. New gage and
        ' new user are disabled, and new RIN is enabled.
        Using main = ShowMain(db, "bob")
            Assert.Equal("00001100", AppSettings.CurrentUserAccess)
            Assert.False(main.GageView1.btnNew.Enabled)
            Assert.True(main.RinView1.btnNew.Enabled)
            Assert.False(main.UserView1.btnNew.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub WorkgroupIsDeletedButNotTheUsersOwn()
        Dim db = NewDatabase()
        Using main = ShowMain(db)
            Exec(db, "INSERT INTO tblGroups (GroupName, Access) VALUES ('Inspectors', '00000000')")
            ' The user is put in the group just added, which the test expects to be GroupID 2.
            Exec(db, "INSERT INTO tblUsers (UserName, GroupID) VALUES ('bob', 2)")
            main.SetView(ViewDataBase.ViewTypes.Workgroup)
            Dim bs = main.WorkgroupView1.ParentBindingSource
            bs.Position = bs.Find("GroupName", "Inspectors")
            ' Once the delete is confirmed, the group is removed and its member stays, with
            ' GroupID set to null.
            AnswerMessageBoxes(Sub() main.WorkgroupView1.btnDelete.PerformClick())
            Assert.Equal(0, Query(db, "SELECT * FROM tblGroups WHERE GroupName = 'Inspectors'").Rows.Count)
            Assert.True(IsDBNull(Query(db, "SELECT GroupID FROM tblUsers WHERE UserName = 'bob'").Rows(0)(0)))

            ' The logged-in user's own group cannot be deleted. The refusal names his membership,
            ' and only that group remains.
            bs.Position = bs.Find("GroupName", "Administrators")
            Dim texts = AnswerMessageBoxes(Sub() main.WorkgroupView1.btnDelete.PerformClick())
            Assert.Contains(texts, Function(t) t.Contains("member of"))
            Assert.Equal(1, Query(db, "SELECT * FROM tblGroups").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub MemberIsRemovedButTheUserCannotRemoveHimself()
        Dim db = NewDatabase()
        Using main = ShowMain(db)
            ' The second user joins group 1, the group of the logged-in user.
            Exec(db, "INSERT INTO tblUsers (UserName, GroupID) VALUES ('bob', 1)")
            main.SetView(ViewDataBase.ViewTypes.Workgroup)
            main.WorkgroupView1.navBtnWGUsers.PerformClick()
            Dim panel = main.WorkgroupView1.WGUsersInfoPanel1
            Dim members = panel.gridViewWGUsers
            ' Setting CurrentCell selects the logged-in user's row, which the Remove button acts
            ' on.
            members.CurrentCell = members.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("UserName").Value) = "admin").Cells("UserName")
            Dim texts = AnswerMessageBoxes(Sub() panel.btnDelete.PerformClick())
            Assert.Contains(texts, Function(t) t.Contains("cannot remove yourself"))

            members.CurrentCell = members.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("UserName").Value) = "bob").Cells("UserName")
            AnswerMessageBoxes(Sub() panel.btnDelete.PerformClick())
            ' The second user leaves group 1 and the logged-in user stays. The grid drops to one
            ' member.
            Assert.Equal({"admin"}, Query(db, "SELECT UserName FROM tblUsers WHERE GroupID = 1").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
            Assert.Equal(1, members.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub MovingTheUserToAnotherWorkgroupAsksAndBringsItsRights()
        Dim db = NewDatabase()
        Using main = ShowMain(db)
            Exec(db, "INSERT INTO tblGroups (GroupName, Access) VALUES ('Inspectors', '00001100')")
            main.SetView(ViewDataBase.ViewTypes.Workgroup)
            Dim bs = main.WorkgroupView1.ParentBindingSource
            bs.Position = bs.Find("GroupName", "Inspectors")
            main.WorkgroupView1.navBtnWGUsers.PerformClick()
            OnDialog(Of frmAddRelatedItems)(Sub(f)
                                                f.ListBoxAll.SelectedIndex = f.ListBoxAll.FindStringExact("admin")
                                                f.btnAdd.PerformClick()
                                                f.btnOK.PerformClick()
                                            End Sub)
            ' Adding the logged-in user asks first, naming his current workgroup. His GroupID then
            ' becomes 2, and his current access takes the new group's string at once, without a
            ' new login.
            Dim texts = AnswerMessageBoxes(Sub() main.WorkgroupView1.WGUsersInfoPanel1.btnAddUser.PerformClick())
            Assert.Contains(texts, Function(t) t.Contains("already a member of the workgroup Administrators"))
            Assert.Equal(2, CInt(Query(db, "SELECT GroupID FROM tblUsers WHERE UserName = 'admin'").Rows(0)(0)))
            Assert.Equal("00001100", AppSettings.CurrentUserAccess)
        End Using
    End Sub

    <Fact>
    Public Sub AccessTabShowsTheRightsOfTheGroupAndSuperUserGrantsAll()
        Dim db = NewDatabase()
        Using main = ShowMain(db)
            ' The SQL builds a 255-character string. printf pads to 255 spaces, replace turns them
            ' into zeros, and substr keeps 247 of them. These follow "10100000", so 8 + 247 = 255.
            Exec(db, "INSERT INTO tblGroups (GroupName, Access) VALUES ('Inspectors', '10100000' || substr(replace(printf('%255s', ''), ' ', '0'), 1, 247))")
            ' This group's string has only eight characters.
            Exec(db, "INSERT INTO tblGroups (GroupName, Access) VALUES ('Upgraded', '10100000')")
            main.SetView(ViewDataBase.ViewTypes.Workgroup)
            Dim bs = main.WorkgroupView1.ParentBindingSource
            bs.Position = bs.Find("GroupName", "Inspectors")
            main.WorkgroupView1.navBtnWGAccess.PerformClick()
            Dim access = main.WorkgroupView1.WGAccessDetailsInfoPanel1
            ' Positions 0 and 2 are 1, so specific rights are shown with the first and third boxes
            ' checked and the others clear.
            Assert.True(access.radioSpecific.Checked)
            Assert.Equal({True, False, True, False}, {access.chkAandDInstruments.Checked, access.chkEditGenInstrument.Checked, access.chkEditInsDateCurStat.Checked, access.chkAEDInsHistory.Checked})

            ' Super user checks every right and locks the users-and-workgroups box. The save then
            ' writes 255 ones.
            access.radioSuperUser.PerformClick()
            Assert.True(access.chkUsersandWG.Checked AndAlso Not access.chkUsersandWG.Enabled)
            access.SaveToolStripButton.PerformClick()
            Assert.Equal(New String("1"c, 255), Query(db, "SELECT Access FROM tblGroups WHERE GroupName = 'Inspectors'").Rows(0)(0))

            ' The eight rights an upgrade copies from an older database are set as well.
            bs.Position = bs.Find("GroupName", "Upgraded")
            ' Setting position 3 on the eight-character string and saving gives "1011" followed by
            ' 251 zeros, so a short string is padded to 255.
            Click(access.chkAEDInsHistory)
            access.SaveToolStripButton.PerformClick()
            Assert.Equal("1011" & New String("0"c, 251), Query(db, "SELECT Access FROM tblGroups WHERE GroupName = 'Upgraded'").Rows(0)(0))
        End Using
    End Sub

    <Fact>
    Public Sub ListDetailsAndSplitLayoutsTakeEffectInTheUsersAndWorkgroupsViews()
        Dim db = NewDatabase()
        Using main = ShowMain(db)
            ' CType makes both elements ViewBase, so the array's element type is ViewBase.
            For Each view As ViewBase In {main.UserView1, CType(main.WorkgroupView1, ViewBase)}
                main.SetView(view.ViewType)
                Dim grid = view.GetGridView()
                ' Each view has exactly one PlainToolStrip, and its layout buttons are found by
                ' name.
                Dim bar = view.Controls.OfType(Of PlainToolStrip)().Single()
                bar.Items("btnListView").PerformClick()
                Dim list = grid.Height
                bar.Items("btnDetailsView").PerformClick()
                Dim details = grid.Height
                bar.Items("btnSplitView").PerformClick()
                ' The split layout must give the grid a height strictly between the details height
                ' and the list height.
                Assert.InRange(grid.Height, details + 1, list - 1)
                ' Details shrinks the grid below 80 pixels, while list gives it more than half the
                ' view. view.Name labels a failure.
                Assert.True(details < 80 AndAlso list > view.Height \ 2, view.Name)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ColumnLayoutIsKeptInTheUsersSettingsWhenTheViewIsLeft()
        Dim db = NewDatabase()
        Using main = ShowMain(db)
            main.SetView(ViewDataBase.ViewTypes.Rin)
            ' Leaving the RIN view for the Users view must write this width into user 1's XML
            ' settings.
            main.RinView1.gridViewRins.Columns("RINPartNo").Width = 222
            main.SetView(ViewDataBase.ViewTypes.User)
            ' The settings hold view elements keyed by type, each with column elements keyed by
            ' name.
            Dim column = CType(Settings.GetXMLSettings(1, db), XElement).<view>.Single(Function(v) v.@type = "Rin").<column>.Single(Function(c) c.@name = "RINPartNo")
            Assert.Equal("222", column.<width>.Value)
        End Using
        ' The in-memory column settings are cleared so the next window must read the width back
        ' from the user's XML settings.
        AppSettings.RinColumnWidth = Nothing
        AppSettings.RinColumnVisibility = Nothing
        AppSettings.RinColumnOrders = Nothing
        Using main = ShowMain(db)
            Assert.Equal(222, main.RinView1.gridViewRins.Columns("RINPartNo").Width)
        End Using
    End Sub

End Class
