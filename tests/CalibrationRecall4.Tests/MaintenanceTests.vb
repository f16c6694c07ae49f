Imports System.Globalization

''' <summary>
''' The maintenance lists (custodians, locations, keywords), saved queries and custom fields, run
''' from the program's start on a database made from the template; and the rules they rest on.
''' </summary>
Public Class MaintenanceTests

    ''' <summary>The program started as a user starts it: the trial prompt, the database, the login.</summary>
    Private Shared Function StartMain(ByVal database As String) As frmMain
        ' These shared settings live on from one test to the next, so login and activation are
        ' reset. The first-use date is set to today before the form starts.
        AppSettings.DatabasePath = database
        AppSettings.LoggedIn = False
        AppSettings.Activated = False
        AppSettings.FirstDate = Today
        Dim loggedIn = False
        ' Both handlers are registered before Show: the activation prompt is cancelled, and the
        ' login is answered as admin with an empty password. The last argument sets loggedIn once
        ' the login is done.
        OnDialog(Of frmActivationRequired)(Sub(f) f.btnCancel.PerformClick())
        AnswerLogin("admin", "", Sub() loggedIn = True)
        ' The default frmMain instance from My.Forms is used, the one the program's own code
        ' reaches.
        Dim main As frmMain = CalibrationRecall4.My.MyProject.Forms.frmMain
        main.Show()
        Dim started = Now
        ' Messages are pumped until the login callback has run or 30 seconds have passed. The
        ' dialogs opened by Show only run while messages are pumped. The extra DoEvents after the
        ' loop lets work queued after the login finish.
        While Not loggedIn AndAlso (Now - started).TotalSeconds < 30
            Application.DoEvents()
        End While
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>A link label clicked as a user clicks it.</summary>
    Private Shared Sub ClickLink(ByVal link As LinkLabel)
        ' OnClick is protected, so it is invoked through reflection with empty event arguments.
        GetType(LinkLabel).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(link, {EventArgs.Empty})
    End Sub

    ''' <summary>Types text into the next input box and presses its first button.</summary>
    Private Shared Sub AnswerInputBox(ByVal text As String)
        ' A 50 ms timer polls for the first visible form other than frmMain that holds a text box.
        ' It must be started before the click that opens the input box, because that click blocks
        ' in a modal loop while the timer keeps ticking.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Visible AndAlso TypeOf x IsNot frmMain AndAlso AllControls(x).OfType(Of TextBox)().Any())
                                   If box Is Nothing Then Return
                                   ' The timer is disposed on the first match, so it answers only
                                   ' one box. Single then requires that box to hold exactly one
                                   ' TextBox.
                                   timer.Dispose()
                                   AllControls(box).OfType(Of TextBox)().Single().Text = text
                                   AllControls(box).OfType(Of Button)().First().PerformClick()
                               End Sub
        timer.Start()
    End Sub

    Private Shared Function Column(ByVal db As DataHelper, ByVal sql As String) As String()
        ' Returns the first column of every row as text. A DBNull becomes an empty string.
        Return db.ExecuteDatatable(sql).Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString()).ToArray()
    End Function

    <Fact>
    Public Sub CustodianRenamedInMaintenanceIsCarriedIntoTheGages()
        Using main = StartMain(NewDatabase())
            main.Gage.Custodian.InsertCustodian("Bob", "bob@example.org")
            main.Gage.DataHelper.ExecuteNonQuery("INSERT INTO tblGages (ToolID, Custodian) VALUES ('T1', 'Bob')")
            main.GageView1.RefreshData()
            ' The handler is registered before the menu click opens the dialog. It adds Carl,
            ' renames Bob to Robert and cancels, so the rename must already be stored when Modify
            ' is clicked, not only when the dialog closes.
            OnDialog(Of frmCustodianMaintenance)(Sub(f)
                                                     f.txtNewCustodian.Text = "Carl"
                                                     f.txtEmailID.Text = "carl@example.org"
                                                     f.btnAdd.PerformClick()
                                                     f.ListBoxCustodians.SelectedIndex = f.ListBoxCustodians.FindStringExact("Bob")
                                                     f.txtModifyDelete.Text = "Robert"
                                                     f.btnModify.PerformClick()
                                                     f.btnCancel.PerformClick()
                                                 End Sub)
            main.mnuCustMaintenance.PerformClick()
            ' The rename must reach tblGages too, not only the custodian list.
            Assert.Equal({"Robert"}, Column(main.Gage.DataHelper, "SELECT Custodian FROM tblGages"))
            Assert.Equal({"Carl", "Robert"}, Column(main.Gage.DataHelper, "SELECT Custodian FROM tblCustodians ORDER BY Custodian"))
            ' The Gages view shows the stored name, and its record, unedited, is not written back.
            Assert.Equal("Robert", CType(main.GageView1.ParentBindingSource.Current, DataRowView)("Custodian"))
            ' Switching the view to all gages reloads it. The stored name must still be Robert, so
            ' the unedited record was not written back with the old name.
            CType(main.GageView1.ViewOptions, GageViewOptions).optionAll.PerformClick()
            Assert.Equal({"Robert"}, Column(main.Gage.DataHelper, "SELECT Custodian FROM tblGages"))
        End Using
    End Sub

    <Fact>
    Public Sub LocationAddedRenamedAndDeletedFromTheFieldsButton()
        Using main = StartMain(NewDatabase())
            main.Gage.DataHelper.ExecuteNonQuery("INSERT INTO tblGages (ToolID) VALUES ('T1')")
            main.GageView1.RefreshData()
            ' First reaches the first location combo in the details panel. Its edit button opens
            ' the location dialog.
            Dim combo = AllControls(main.GageView1.GageDetailsInfoPanel1).OfType(Of hgLocationComboBox)().First()
            ' Store is added and renamed Store B. Shed is added and then deleted, with its
            ' confirmation answered. Exactly one row is expected, so the new database brings no
            ' other locations.
            OnDialog(Of frmLocationMaintenance)(Sub(f)
                                                    f.txtNewLocation.Text = "Store"
                                                    f.btnAdd.PerformClick()
                                                    f.ListBoxLocations.SelectedIndex = f.ListBoxLocations.FindStringExact("Store")
                                                    f.txtModifyDelete.Text = "Store B"
                                                    f.btnModify.PerformClick()
                                                    f.txtNewLocation.Text = "Shed"
                                                    f.btnAdd.PerformClick()
                                                    f.ListBoxLocations.SelectedIndex = f.ListBoxLocations.FindStringExact("Shed")
                                                    AnswerMessageBoxes(Sub() f.btnDelete.PerformClick())
                                                    f.btnCancel.PerformClick()
                                                End Sub)
            combo.btnEditItems.PerformClick()
            Assert.Equal({"Store B"}, Column(main.Gage.DataHelper, "SELECT Location FROM tblLocation"))
        End Using
    End Sub

    <Fact>
    Public Sub KeywordAddedToAComboFieldIsOfferedByItsList()
        Using main = StartMain(NewDatabase())
            ' The new combo field only appears in the details panel after LoadCustomLayout. Single
            ' then needs exactly one hgComboBox there.
            main.Gage.AddCustomField("Colour", Customization.FieldType.ComboBox)
            main.Gage.DataHelper.ExecuteNonQuery("INSERT INTO tblGages (ToolID) VALUES ('T1')")
            main.GageView1.LoadCustomLayout()
            main.GageView1.RefreshData()
            Dim combo = AllControls(main.GageView1.GageDetailsInfoPanel1).OfType(Of hgComboBox)().Single()
            Dim modifyBox As String = Nothing
            OnDialog(Of frmKeywordMaintenance)(Sub(f)
                                                   For Each keyword In {"Red", "Blue", "Grey"}
                                                       f.txtNewKeyword.Text = keyword
                                                       f.btnAdd.PerformClick()
                                                   Next
                                                   ' Selecting Blue must copy its text into the modify
                                                   ' box; that value is checked below. Blue is then
                                                   ' renamed Green and Grey is deleted, which leaves
                                                   ' Green and Red.
                                                   f.ListBoxKeywords.SelectedIndex = f.ListBoxKeywords.FindStringExact("Blue")
                                                   modifyBox = f.txtModifyDelete.Text
                                                   f.txtModifyDelete.Text = "Green"
                                                   f.btnModify.PerformClick()
                                                   f.ListBoxKeywords.SelectedIndex = f.ListBoxKeywords.FindStringExact("Grey")
                                                   AnswerMessageBoxes(Sub() f.btnDelete.PerformClick())
                                                   f.btnCancel.PerformClick()
                                               End Sub)
            combo.btnEditItems.PerformClick()
            ' Opening and closing the drop-down must bring the combo's items up to date with the
            ' keyword changes.
            combo.ComboBox1.DroppedDown = True
            combo.ComboBox1.DroppedDown = False
            Assert.Equal("Blue", modifyBox)
            Assert.Equal({"Green", "Red"}, combo.ComboBox1.Items.Cast(Of String)().ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub SavedQueryCreatedEditedAndDeletedNarrowsTheView()
        Using main = StartMain(NewDatabase())
            main.Gage.AddCustomField("Torque", Customization.FieldType.Numeric)
            ' T1 (150.5) has a quoted word in its description. T2 (250) and T3 (50) do not start
            ' with Caliper "b. Of the three, only T1 passes both items of the first query.
            main.Gage.DataHelper.ExecuteNonQuery("INSERT INTO tblGages (ToolID, Description, Torque) VALUES ('T1', 'Caliper ""big""', 150.5)")
            main.Gage.DataHelper.ExecuteNonQuery("INSERT INTO tblGages (ToolID, Description, Torque) VALUES ('T2', 'Caliper', 250)")
            main.Gage.DataHelper.ExecuteNonQuery("INSERT INTO tblGages (ToolID, Description, Torque) VALUES ('T3', 'Micrometer', 50)")
            main.GageView1.RefreshData()
            Dim options = CType(main.GageView1.ViewOptions, GageViewOptions)
            Dim listed = Function() main.GageView1.GetGridView().Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells("ToolID").Value.ToString()).ToArray()
            ' Saved queries are switched on in the view options before any query exists.
            options.chkCustomQueries.Checked = True

            OnDialog(Of frmQueryDetails)(Sub(f)
                                             f.txtQueryName.Text = "Heavy calipers"
                                             Dim torque = AllControls(f).OfType(Of QueryItemControl)().Single()
                                             torque.comboFields.SelectedItem = torque.comboFields.Items.Cast(Of FieldInfo)().Single(Function(x) x.ColumnName = "Torque")
                                             ' The operator at index 1, with 120.25, lets T1 and
                                             ' T2 through. The description item then narrows the
                                             ' result to T1.
                                             torque.comboOperators.SelectedIndex = 1
                                             torque.numericValue.Value = 120.25D
                                             ' Filling the first item leaves exactly one item
                                             ' marked Unused, and that one takes the description
                                             ' condition.
                                             Dim description = AllControls(f).OfType(Of QueryItemControl)().Single(Function(x) x.Unused)
                                             description.comboFields.SelectedItem = description.comboFields.Items.Cast(Of FieldInfo)().Single(Function(x) x.ColumnName = "Description")
                                             description.txtValue.Text = "Caliper ""b"
                                             f.btnSave.PerformClick()
                                         End Sub)
            ClickLink(options.QueryMaintenanceControl1.linkLabelNew)
            Assert.Equal("Heavy calipers", options.comboQueries.Text)
            Assert.Equal({"T1"}, listed())

            Dim loaded As Decimal
            ' The edit must load the stored 120.25 exactly. Raising the limit to 200 and deleting
            ' the description item leaves only T2 (250).
            OnDialog(Of frmQueryDetails)(Sub(f)
                                             Dim torque = AllControls(f).OfType(Of QueryItemControl)().Single(Function(x) x.FieldName = "Torque")
                                             loaded = torque.numericValue.Value
                                             torque.numericValue.Value = 200
                                             AllControls(f).OfType(Of QueryItemControl)().Single(Function(x) x.FieldName = "Description").btnDelete.PerformClick()
                                             f.txtQueryName.Text = "Heavy"
                                             f.btnSave.PerformClick()
                                         End Sub)
            ClickLink(options.QueryMaintenanceControl1.linkLabelEdit)
            Assert.Equal(120.25D, loaded)
            Assert.Equal("Heavy", options.comboQueries.Text)
            Assert.Equal({"T2"}, listed())

            ' Deleting the query, with its confirmation answered, must clear the list, show all
            ' three gages again and remove every item row from tblQueryItems.
            AnswerMessageBoxes(Sub() ClickLink(options.QueryMaintenanceControl1.linkLabelDelete))
            Assert.Equal(0, options.comboQueries.Items.Count)
            Assert.Equal(3, listed().Length)
            Assert.Empty(Column(main.Gage.DataHelper, "SELECT QueryItemID FROM tblQueryItems"))
        End Using
    End Sub

    <Fact>
    Public Sub CustomFieldsOfEachTypeAreShownMovedRenamedAndDeleted()
        Using main = StartMain(NewDatabase())
            main.Gage.DataHelper.ExecuteNonQuery("INSERT INTO tblGages (ToolID) VALUES ('T1')")
            Dim types = {"Text", "Date", "ComboBox", "Numeric", "Memo"}
            OnDialog(Of frmCustomization)(Sub(f)
                                              ' Each pass registers the new-field dialog's handler
                                              ' before clicking New Field. It names the field "My
                                              ' " plus the type and checks the radio button called
                                              ' "option" plus the type.
                                              For Each type In types
                                                  Dim name = type
                                                  OnDialog(Of frmNewCustomColumn)(Sub(n)
                                                                                      n.txtFieldName.Text = "My " & name
                                                                                      CType(n.Controls.Find("option" & name, True).Single(), RadioButton).Checked = True
                                                                                      n.btnOK.PerformClick()
                                                                                  End Sub)
                                                  f.btnNewField.PerformClick()
                                              Next
                                              ' My Memo, the last added, moves up one place, so
                                              ' the expected order is Text, Date, ComboBox, Memo,
                                              ' Numeric.
                                              f.listBoxFields.SelectedIndex = f.listBoxFields.FindStringExact("My Memo")
                                              f.btnMoveFieldUp.PerformClick()
                                              f.btnOK.PerformClick()
                                          End Sub)
            main.mnuCustomize.PerformClick()
            Dim details = AllControls(main.GageView1.GageDetailsInfoPanel1).ToList()
            ' The column name drops the space from the label: "My Text" becomes MyText.
            Assert.IsType(Of TextBox)(details.Single(Function(c) c.Name = "MyText"))
            Assert.IsType(Of DBDateTimePicker)(details.Single(Function(c) c.Name = "MyDate"))
            Assert.IsType(Of hgComboBox)(details.Single(Function(c) c.Name = "MyComboBox"))
            Assert.IsType(Of DBNumberText)(details.Single(Function(c) c.Name = "MyNumeric"))
            Assert.True(CType(details.Single(Function(c) c.Name = "MyMemo"), TextBox).Multiline)
            Assert.Equal("My Numeric", main.GageView1.GetGridView().Columns("MyNumeric").HeaderText)
            ' layout reads back the names of the column elements in the stored layout settings.
            Dim layout = Function() CType(Settings.GetXMLSettings(1, AppSettings.DatabasePath), XElement).Descendants("column").Select(Function(c) c.@name).ToList()
            Assert.Contains("MyMemo", layout())
            Dim fields = main.Gage.GetVisibleViewFields()
            Assert.Equal({"My Text", "My Date", "My ComboBox", "My Memo", "My Numeric"}, fields.Skip(fields.Count - 5).Select(Function(x) x.FieldLabel))
            ' After the move, no two visible fields may share a display index.
            Assert.Equal(fields.Count, fields.Select(Function(x) x.DisplayIndex).Distinct().Count())

            ' A second visit, through the menu again: rename the memo and delete the text field.
            OnDialog(Of frmCustomization)(Sub(f)
                                              f.listBoxFields.SelectedIndex = f.listBoxFields.FindStringExact("My Memo")
                                              ' The answer is armed before Rename is clicked,
                                              ' because Rename blocks in the input box until it is
                                              ' answered.
                                              AnswerInputBox("Remarks")
                                              f.btnRenameField.PerformClick()
                                              f.listBoxFields.SelectedIndex = f.listBoxFields.FindStringExact("My Text")
                                              AnswerMessageBoxes(Sub() f.btnDeleteField.PerformClick())
                                              f.btnOK.PerformClick()
                                          End Sub)
            main.mnuCustomize.PerformClick()
            ' Renaming changes only the label; the column keeps the name MyMemo.
            Assert.Equal("Remarks", main.Gage.GetAllFields()("MyMemo").FieldLabel)
            Assert.DoesNotContain("MyText", Column(main.Gage.DataHelper, "SELECT ColumnName FROM tblFields"))
            ' Deleting the field must drop its column from tblGages, its row from tblFields, its
            ' layout entry and its control.
            Assert.False(main.Gage.DataHelper.GetSchemaTable("tblGages").Rows.Cast(Of DataRow)().Any(Function(r) r("ColumnName").ToString() = "MyText"))
            Assert.DoesNotContain("MyText", layout())
            Assert.Empty(AllControls(main.GageView1.GageDetailsInfoPanel1).Where(Function(c) c.Name = "MyText"))
            Assert.Equal("Remarks", main.GageView1.GetGridView().Columns("MyMemo").HeaderText)
        End Using
    End Sub

    <Fact>
    Public Sub SavedQueryWhereClauseJoinsTheItemsOfTheViewsFields()
        Dim db As New DataHelper(NewDatabase())
        db.ExecuteNonQuery("ALTER TABLE tblGages ADD COLUMN Torque Number")
        Dim query As New CustomQuery(db, 0)
        query.UpdateQueryName("Mixed", ViewDataBase.ViewTypes.Gage)
        ' Of these items, Gone has no field in the dictionary below. Lots and soon are not numbers
        ' or dates. All three are expected to be left out of the clause.
        query.UpdateQueryItem(0, 0, "Description", CustomQuery.OperatorTypes.StringContains, "5% ""off""")
        query.UpdateQueryItem(0, 0, "Torque", CustomQuery.OperatorTypes.NumGreater, "150.5")
        query.UpdateQueryItem(0, 0, "Torque", CustomQuery.OperatorTypes.NumLessEquals, "lots")
        query.UpdateQueryItem(0, 0, "Gone", CustomQuery.OperatorTypes.StringEquals, "x")
        query.UpdateQueryItem(0, 0, "Notes", CustomQuery.OperatorTypes.StringIsBlank, "")
        ' A date typed in a day-first culture goes into the literal month first, as Jet reads it;
        ' a stored date that is no date is left out, as a number that is no number is.
        query.UpdateQueryItem(0, 0, "CalibrationDue", CustomQuery.OperatorTypes.DateGreater, "02/01/2027")
        query.UpdateQueryItem(0, 0, "CalibrationDue", CustomQuery.OperatorTypes.DateLess, "soon")
        Dim fields = {"Description", "Torque", "Notes", "CalibrationDue"}.ToDictionary(Function(n) n, Function(n) New FieldInfo(ViewDataBase.ViewTypes.Gage, False, 0, n, n, False, True))
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        ' French culture uses a comma as decimal separator and day-first dates. Finally puts the
        ' thread's culture back for whatever runs next on it.
        Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("fr-FR")
        Try
            ' Under French culture, 5% "off" becomes LIKE "%5 ""off""%": the % in the value is
            ' dropped and each quote doubled. 150.5 stays in invariant form. Date Greater is
            ' written as >=. The day-first text is turned around into a month-first literal.
            Assert.Equal(" WHERE Description LIKE ""%5 """"off""""%""  AND Torque > 150.5  AND Notes IS NULL AND CalibrationDue >= #01/02/2027# ", New CustomQuery(db, query.QueryID).GetWhereClause(fields))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub QueryItemKeepsNumbersInvariantAndTakesAnyStoredNumber()
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("fr-FR")
        Try
            Dim torque As New FieldInfo(ViewDataBase.ViewTypes.Gage, False, 0, "Torque", "Torque", False, True) With {.FieldType = Customization.FieldType.Numeric}
            Using item As New QueryItemControl
                ' Stored numbers are invariant text. Under French culture, "1234.5" must still
                ' load as 1234.5 and be returned by Value with a point. The second number passed
                ' in comes back as ItemGroup.
                item.Initialize(New List(Of FieldInfo) From {torque}, 7, 2, "Torque", CustomQuery.OperatorTypes.NumGreater, "1234.5", CustomQuery.GetQueryOperators())
                Assert.Equal(1234.5D, item.numericValue.Value)
                Assert.Equal("1234.5", item.Value)
                Assert.Equal(2, item.ItemGroup)
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub CustomizationMakesTheColumnNameFromTheLabel()
        Dim db = NewDatabase()
        Using main = OpenMain(db)
            ' Characters that are not letters or digits are dropped ("Due Date!" gives DueDate). A
            ' name already taken gets 1 added ("Due-Date" gives DueDate1). A label with nothing
            ' left gives "Column". "date" is expected as date1.
            Assert.Equal("DueDate", main.Gage.AddCustomField("Due Date!", Customization.FieldType.DateTime))
            Assert.Equal("DueDate1", main.Gage.AddCustomField("Due-Date", Customization.FieldType.Text))
            Assert.Equal("Column", main.Gage.AddCustomField("#@", Customization.FieldType.Memo))
            Assert.Equal("date1", main.Gage.AddCustomField("date", Customization.FieldType.Numeric))
            ' A built-in column, and a field's name in other letter case, are taken too.
            Assert.Equal("GageID1", main.Gage.AddCustomField("Gage ID", Customization.FieldType.Text))
            Assert.Equal("notes1", main.Gage.AddCustomField("notes", Customization.FieldType.Text))
            ' The label keeps its original text even though the column name was changed.
            Assert.Equal("Due-Date", main.Gage.GetAllFields()("DueDate1").FieldLabel)
            Assert.True(main.Gage.GetAllFields().ContainsKey("date1"))
        End Using
    End Sub

End Class
