' Shows and edits where a gage currently is (with custodian, in tool control, in calibration lab,
' out of service) and how its calibration due date is set (specific date, scheduled date plus
' days, or none), working on the DataRow that ParentBindingSource currently points at.
' LoadCustomLayout binds the date pickers and the schedule-days box to columns of that row, and
' InitializeRecord reads the row to set the radios and labels with UserChanged False. Radio clicks
' call SetCurrentStatus or SetCalibrationStatus with UserChanged True, which write to the row,
' switch controls on or off and enable Apply. Apply or the Save toolbar button runs
' SaveApplyChanges, which computes the due date in UpdateCalibrationDueDate before SaveChanges.
' _CurStatus and _CalStatus carry the last applied codes between these calls.
Imports System.ComponentModel
Public Class GageIStatusDetailsInfoPanel

    ''' <summary>
    ''' Location code last applied by SetCurrentStatus: 0 to 3 match the four location radios, and
    ''' any other value (10 when the column is null) clears them.
    ''' </summary>
    Private _CurStatus As Integer
    ''' <summary>
    ''' Calibration mode last applied by SetCalibrationStatus: 0 specific date, 1 scheduled date, 2
    ''' none, 10 unset; UpdateCalibrationDueDate decides the due date from it.
    ''' </summary>
    Private _CalStatus As Integer
    Private _RecordID As Integer
    Private _CurrentSelection As Integer
    Private _cacheCalDate, _cacheCurStatus As String
    Private strCalibrationlab As String

    Private _strGageRecordID As String

    Private _HistoryTextCurrentStatus As String
    Private _HistoryTextCalibrationDue As String
    ''' <summary>
    ''' Time ValidateScheduleDays last ran its check; it starts at DateTime.MinValue, so the first
    ''' validation always runs.
    ''' </summary>
    Private lastval As DateTime

    Protected Friend Overrides Sub LoadCustomLayout()
        MyBase.LoadCustomLayout()
        ' A second Binding on the same control property throws, so each control's bindings are
        ' cleared before being added again below, and its value is reset.
        Me.dateCalibrationDue.DataBindings.Clear()
        Me.dateCalibrationDue.Value = Nothing

        Me.dateSpecificDate.DataBindings.Clear()
        Me.dateSpecificDate.Value = Nothing

        Me.dateScheduleDate.DataBindings.Clear()
        Me.dateScheduleDate.Value = Nothing

        Me.dateWithCustodian.DataBindings.Clear()
        Me.dateWithCustodian.Value = Nothing

        Me.dateInToolControl.DataBindings.Clear()
        Me.dateInToolControl.Value = Nothing

        Me.dateInCalibration.DataBindings.Clear()
        Me.dateInCalibration.Value = Nothing

        Me.dateOutOfService.DataBindings.Clear()
        Me.dateOutOfService.Value = Nothing

        Me.txtScheduleDays.TextBox1.DataBindings.Clear()

        With Me.ParentBindingSource
            ' Each picker binds its Value to the same-named column of the current row, except
            ' dateOutOfService, which binds to "OutofService"; the schedule-days control binds
            ' through its inner TextBox1.
            Me.dateCalibrationDue.DataBindings.Add(New Binding("Value", ParentBindingSource, "CalibrationDue"))
            Me.dateSpecificDate.DataBindings.Add(New Binding("Value", ParentBindingSource, "SpecificDate"))
            Me.dateScheduleDate.DataBindings.Add(New Binding("Value", ParentBindingSource, "ScheduleDate"))
            Me.dateWithCustodian.DataBindings.Add(New Binding("Value", ParentBindingSource, "WithCustodian"))
            Me.dateInToolControl.DataBindings.Add(New Binding("Value", ParentBindingSource, "InToolControl"))
            Me.dateInCalibration.DataBindings.Add(New Binding("Value", ParentBindingSource, "InCalibration"))
            Me.dateOutOfService.DataBindings.Add(New Binding("Value", ParentBindingSource, "OutofService"))
            Me.txtScheduleDays.TextBox1.DataBindings.Add(New Binding("Text", ParentBindingSource, "ScheduleDays"))
        End With

        ' Negative schedule days are rejected through the ValidateMe event of txtScheduleDays.
        AddHandler Me.txtScheduleDays.ValidateMe, AddressOf ValidateScheduleDays
    End Sub

    Friend Function ValidateScheduleDays(sender As Object, e As CancelEventArgs) As Boolean
        ' The check runs at most once a second: a validation at 10:00:00.4 followed by one at
        ' 10:00:00.9 skips the second, because 00.4 plus one second is not yet past.
        If DateAdd(DateInterval.Second, 1, lastval) < Date.Now Then
            Dim tb As TextBox = CType(sender, TextBox)
            ' Only numeric text below zero is rejected; "-3" triggers the message, while
            ' non-numeric text such as "abc" passes through unchanged.
            If IsNumeric(tb.Text) AndAlso CInt(tb.Text) < 0 Then
                MsgBox("Schedule Days can not be less than 0")
                ' Cancelling keeps focus in the box, and the text is put back to the row's stored
                ' value, or "0" when the column is null.
                e.Cancel = True
                If Not IsDBNull(CurrentDataRow()("ScheduleDays")) Then
                    tb.Text = CurrentDataRow()("ScheduleDays")
                Else
                    tb.Text = "0"
                End If

            End If

            tb = Nothing
            lastval = Date.Now
        End If
    End Function

    ''' <summary>
    ''' RecordID 0 only resets the history texts and _RecordID; otherwise the record is read through
    ''' ParentBindingSource.Current, so the source must already be positioned on that record.
    ''' </summary>
    Protected Overrides Sub InitializeRecord(ByVal RecordID As Integer)
        _HistoryTextCalibrationDue = String.Empty
        _HistoryTextCurrentStatus = String.Empty
        _RecordID = RecordID

        If RecordID <> 0 Then
            If CType(ParentBindingSource.Current, DataRowView).Row IsNot Nothing Then
                Dim row As DataRow = CType(ParentBindingSource.Current, DataRowView).Row

                _strGageRecordID = row("toolid")

                ' The due label shows the stored value as text; a null column shows "Not Required"
                ' and clears the cached date.
                If Not row.IsNull("CalibrationDue") Or Not IsDBNull(row("CalibrationDue")) Then
                    _cacheCalDate = row("CalibrationDue")
                    Me.lblCalibrationDue.Text = row("CalibrationDue")
                Else
                    _cacheCalDate = Nothing

                    Me.lblCalibrationDue.Text = "Not Required"
                End If

                ' A null status passes 10, which falls into Case Else and unchecks all location
                ' radios; even with UserChanged False, statuses 1, 2 and 3 still write
                ' NoCalibrationReq to the row.
                If Not row.IsNull("CurrentStatus") Then
                    SetCurrentStatus(row("CurrentStatus"))
                Else
                    SetCurrentStatus(10)
                End If

                ' A null CalibrationStatus passes 10, which unchecks all three calibration radios.
                If Not IsDBNull(row("CalibrationStatus")) Then
                    SetCalibrationStatus(row("CalibrationStatus"), False)
                Else
                    SetCalibrationStatus(10, False)
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' An empty title gives a fixed heading; otherwise the title fills a format string, with
    ''' "&amp;" doubled so WinForms shows it instead of taking it as a mnemonic marker.
    ''' </summary>
    Protected Overrides Sub SetTitleText(ByVal titleText As String)
        If String.IsNullOrEmpty(titleText) Then
            Me.InfoPanelHeadingControl1.HeadingText = LanguageSupport.GetText("t000394")
        Else
            Me.InfoPanelHeadingControl1.HeadingText = String.Format(LanguageSupport.GetText("t000403"), titleText.Replace("&", "&&"))
        End If
    End Sub

    ''' <summary>
    ''' Changes only _CalStatus and the controls; the row's CalibrationDue and CalibrationStatus are
    ''' written later by UpdateCalibrationDueDate. Values other than 0, 1, 2 and 10 only store
    ''' _CalStatus.
    ''' </summary>
    Private Sub SetCalibrationStatus(ByVal Value As Integer, UserChanged As Boolean)
        _CalStatus = Value

        Select Case Value
            Case 0
                ' A radio is checked only when not already checked, so calls from its own Click
                ' handler leave it as is.
                If Me.radioSpecificDate.Checked = False Then Me.radioSpecificDate.Checked = True
                Me.dateSpecificDate.Enabled = True
                Me.lblCalibrationDueText.Visible = False
                Me.dateCalibrationDue.Visible = False
                Me.dateScheduleDate.Enabled = False
                Me.txtScheduleDays.Enabled = False
                ' An empty specific date is filled with today's date, so the picker has a value
                ' when the due date is computed.
                If DBNull.Value.Equals(CurrentDataRow()("SpecificDate")) Then Me.dateSpecificDate.SetValue(Date.Now.ToShortDateString)
            Case 1
                If Me.radioScheduleDate.Checked = False Then Me.radioScheduleDate.Checked = True
                Me.dateScheduleDate.Enabled = True
                Me.txtScheduleDays.Enabled = True
                Me.dateSpecificDate.Enabled = False
                Me.lblCalibrationDueText.Visible = False
                Me.dateCalibrationDue.Visible = False
                If DBNull.Value.Equals(CurrentDataRow()("ScheduleDate")) Then Me.dateScheduleDate.SetValue(Date.Now.ToShortDateString)
            Case 2
                If Me.radioNoCalibration.Checked = False Then Me.radioNoCalibration.Checked = True
                Me.dateScheduleDate.Enabled = False
                Me.txtScheduleDays.Enabled = False
                Me.dateSpecificDate.Enabled = False
                Me.lblCalibrationDueText.Visible = False
                Me.dateCalibrationDue.Visible = False
            ' Unset mode unchecks every calibration radio and leaves the pickers' enabled state as
            ' it was.
            Case 10
                Me.radioNoCalibration.Checked = False
                Me.radioScheduleDate.Checked = False
                Me.radioSpecificDate.Checked = False
                Me.dateCalibrationDue.Visible = False
        End Select

        ' Only user actions enable Apply; loading a record leaves it as it was.
        If UserChanged Then
            Me.btnApply.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Every row read and write in this panel goes through this cast of ParentBindingSource.Current
    ''' to DataRowView.
    ''' </summary>
    Private Function CurrentDataRow() As DataRow
        Return CType(ParentBindingSource.Current, DataRowView).Row
    End Function

    Private Sub SetCurrentStatus(ByVal Value As Integer)
        SetCurrentStatus(Value, False)
    End Sub


    ''' <summary>
    ''' Sets the location radios, enabled date pickers and location label for the given code, and
    ''' keeps the calibration choices consistent with it; with UserChanged True it also writes to
    ''' the row and may prompt.
    ''' </summary>
    Private Sub SetCurrentStatus(ByVal Value As Integer, ByVal UserChanged As Boolean)
        Dim bChanged As Boolean = False
        Dim strLocation As String = String.Empty
        If UserChanged And Value <> _CurStatus Then
            bChanged = True
        End If

        _CurStatus = Value

        ' Only user-chosen codes 0 to 3 reach the CurrentStatus column; a load with 10 never
        ' writes it.
        If UserChanged And Value <= 3 Then
            CurrentDataRow()("CurrentStatus") = Value
        End If


        ' Label and lab link are cleared first, and each case sets them again only when it has
        ' something to show.
        Me.lblLocation.Text = String.Empty
        Me.lnkview.Visible = False

        Select Case Value

            Case 0
                If Me.radioWithCustodian.Checked = False Then Me.radioWithCustodian.Checked = True
                Me.dateWithCustodian.Enabled = True
                Me.dateInCalibration.Enabled = False
                Me.dateInToolControl.Enabled = False
                Me.dateOutOfService.Enabled = False

                With CurrentDataRow()
                    If Not IsDBNull(.Item("Custodian")) Then
                        ' The custodian line is a fixed prefix text followed by the Custodian
                        ' column, shown only when that column is not null.
                        Me.lblLocation.Text = LanguageSupport.GetText("t000474") & " " & .Item("Custodian")
                        strLocation = Me.lblLocation.Text
                    End If
                End With

                If UserChanged Then
                    ' On OK the custodian date becomes today and the other three status dates are
                    ' cleared; on Cancel the dates stay as they were, but the status still
                    ' changes.
                    If MsgBox(LanguageSupport.GetText("t000533"), MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                        'Gage being set as with custodian clear all other date and auto fill todays date with custodian
                        Me.dateWithCustodian.SetValue(Date.Now.ToShortDateString)
                        Me.dateInCalibration.SetValue(Nothing)
                        Me.dateInToolControl.SetValue(Nothing)
                        Me.dateOutOfService.SetValue(Nothing)
                    End If

                    ' While calibration is specific or scheduled (below 2) or not numeric,
                    ' NoCalibrationReq is forced to False; the column is assigned only when it is
                    ' null or True.
                    If Not IsNumeric(CurrentDataRow()("CalibrationStatus")) OrElse CurrentDataRow()("CalibrationStatus") < 2 Then
                        If IsDBNull(CurrentDataRow()("NoCalibrationReq")) OrElse CurrentDataRow()("NoCalibrationReq") <> False Then
                            CurrentDataRow()("NoCalibrationReq") = False
                        End If
                    End If
                End If
                Me.radioNoCalibration.Enabled = True
                Me.radioScheduleDate.Enabled = True
                Me.radioSpecificDate.Enabled = True

            Case 1
                If Me.radioInToolControl.Checked = False Then Me.radioInToolControl.Checked = True
                Me.dateWithCustodian.Enabled = False
                Me.dateInCalibration.Enabled = False
                Me.dateInToolControl.Enabled = True
                ' The tool-control date is filled with today only for a user change when it is
                ' empty, so an existing date is kept.
                If UserChanged AndAlso IsDBNull(dateInToolControl.Value) Then Me.dateInToolControl.SetValue(Date.Now.ToShortDateString)
                Me.dateOutOfService.Enabled = False
                Me.lblLocation.Text = LanguageSupport.GetText("t000359")
                strLocation = Me.lblLocation.Text
                If Not IsNumeric(CurrentDataRow()("CalibrationStatus")) OrElse CurrentDataRow()("CalibrationStatus") < 2 Then
                    If IsDBNull(CurrentDataRow()("NoCalibrationReq")) OrElse CurrentDataRow()("NoCalibrationReq") <> False Then
                        CurrentDataRow()("NoCalibrationReq") = False
                    End If
                End If

                Me.radioNoCalibration.Enabled = True
                Me.radioScheduleDate.Enabled = True
                Me.radioSpecificDate.Enabled = True

            Case 2
                If Me.radioInCalibrationLab.Checked = False Then Me.radioInCalibrationLab.Checked = True
                Me.dateWithCustodian.Enabled = False
                Me.dateInCalibration.Enabled = True
                If UserChanged AndAlso IsDBNull(dateInCalibration.Value) Then Me.dateInCalibration.SetValue(Date.Now.ToShortDateString)
                Me.dateInToolControl.Enabled = False
                Me.dateOutOfService.Enabled = False

                With CurrentDataRow()
                    ' The lab name is shown, and the link that opens it in a popup appears, only
                    ' when the Lab column has a value.
                    If Not IsDBNull(.Item("Lab")) Then
                        Me.lblLocation.Text = .Item("Lab")
                        Me.lnkview.Visible = True
                    End If
                End With

                ' strLocation gets a fixed text, while the label shows the lab name.
                strLocation = LanguageSupport.GetText("t000360")

                If Not IsNumeric(CurrentDataRow()("CalibrationStatus")) OrElse CurrentDataRow()("CalibrationStatus") < 2 Then
                    If IsDBNull(CurrentDataRow()("NoCalibrationReq")) OrElse CurrentDataRow()("NoCalibrationReq") <> False Then
                        CurrentDataRow()("NoCalibrationReq") = False
                    End If
                End If

                Me.radioNoCalibration.Enabled = True
                Me.radioScheduleDate.Enabled = True
                Me.radioSpecificDate.Enabled = True


            Case 3
                If Me.radioOutOfService.Checked = False Then Me.radioOutOfService.Checked = True
                ' Out of service forces calibration to none; on load this only updates the radios,
                ' since UserChanged is False.
                If Me.radioNoCalibration.Checked = False Then SetCalibrationStatus(2, UserChanged)
                Me.dateWithCustodian.Enabled = False
                Me.dateInCalibration.Enabled = False
                Me.dateInToolControl.Enabled = False
                Me.dateOutOfService.Enabled = True
                If UserChanged AndAlso IsDBNull(dateOutOfService.Value) Then Me.dateOutOfService.SetValue(Date.Now.ToShortDateString)

                'Always Save The Calibration Status As No Calibration Required (Give it a Pass)
                If UserChanged Then SetCalibrationStatus(2, True)
                ' For a user change, the none mode is applied and the due date recomputed straight
                ' away, which clears CalibrationDue and writes CalibrationStatus 2 and
                ' NoCalibrationReq True into the row.
                If UserChanged Then UpdateCalibrationDueDate()

                strLocation = LanguageSupport.GetText("t000361")

                ' Out of service always marks NoCalibrationReq True, on load as well as on user
                ' change.
                If IsDBNull(CurrentDataRow()("NoCalibrationReq")) OrElse CurrentDataRow()("NoCalibrationReq") <> True Then
                    CurrentDataRow()("NoCalibrationReq") = True
                End If

                ' Calibration radios are locked while out of service; Apply is turned off last,
                ' overriding the enable done by SetCalibrationStatus(2, True), since the row
                ' already holds the new due date.
                Me.radioNoCalibration.Enabled = False
                Me.radioScheduleDate.Enabled = False
                Me.radioSpecificDate.Enabled = False
                Me.btnApply.Enabled = False


            ' Covers 10 from a null column and any unknown code: no status date is editable, no
            ' location radio is checked, and calibration choices stay open.
            Case Else
                Me.dateWithCustodian.Enabled = False
                Me.dateInCalibration.Enabled = False
                Me.dateInToolControl.Enabled = False
                Me.dateOutOfService.Enabled = False
                Me.radioNoCalibration.Enabled = True
                Me.radioScheduleDate.Enabled = True
                Me.radioSpecificDate.Enabled = True
                Me.radioWithCustodian.Checked = False
                Me.radioInToolControl.Checked = False
                Me.radioInCalibrationLab.Checked = False
                Me.radioOutOfService.Checked = False

        End Select

    End Sub

    ''' <summary>
    ''' Writes CalibrationDue, and for modes 0 to 2 CalibrationStatus, into the current row from the
    ''' picker values according to _CalStatus, and sets NoCalibrationReq and the due label to match.
    ''' </summary>
    Private Sub UpdateCalibrationDueDate()
        Dim dteOldCalDate As DateTime = Nothing
        Dim nummonths As Integer
        Dim dteAppliedCalDate As Date

        If Not IsDBNull(CurrentDataRow()("CalibrationDue")) Then
            dteOldCalDate = CurrentDataRow()("CalibrationDue")
        End If

        Select Case _CalStatus
            Case 0 'Specific Due Date
                Me.dateCalibrationDue.SetValue(Me.dateSpecificDate.Value)
                Me.lblCalibrationDue.Text = Me.dateCalibrationDue.Text
                If IsDBNull(CurrentDataRow()("CurrentStatus")) Then
                    CurrentDataRow()("NoCalibrationReq") = False
                Else
                    ' The flag is True only when the row's status equals 3 (out of service); with
                    ' a numeric status of 3 the late-bound comparison with "3" gives True.
                    CurrentDataRow()("NoCalibrationReq") = (CurrentDataRow()("CurrentStatus") = "3")
                End If

            Case 1 'Scheduled Due Date
                ' The base date is the schedule picker, or the current date and time when it is
                ' empty.
                If Not IsDBNull(Me.dateScheduleDate.Value) Then
                    dteAppliedCalDate = Me.dateScheduleDate.Value
                Else
                    dteAppliedCalDate = Date.Now
                End If

                nummonths = 0

                ' Non-numeric day text leaves the count at 0, so the due date equals the base
                ' date.
                If IsNumeric(Me.txtScheduleDays.TextBox1.Text) Then
                    nummonths = Me.txtScheduleDays.TextBox1.Text
                End If

                ' The count is added as days: a schedule date of 1 March with "90" gives a due
                ' date of 30 May.
                Me.dateCalibrationDue.SetValue(dteAppliedCalDate.AddDays(nummonths))
                Me.lblCalibrationDue.Text = Me.dateCalibrationDue.Text
                If IsDBNull(CurrentDataRow()("CurrentStatus")) Then
                    CurrentDataRow()("NoCalibrationReq") = False
                Else
                    CurrentDataRow()("NoCalibrationReq") = (CurrentDataRow()("CurrentStatus") = "3")
                End If

            ' Covers mode 2 and the unset 10: the due date is cleared and the label shows a fixed
            ' text.
            Case Else 'No Due Date
                Me.dateCalibrationDue.SetValue(Nothing)
                Me.lblCalibrationDue.Text = LanguageSupport.GetText("t000532")
                CurrentDataRow()("NoCalibrationReq") = True

        End Select

        ' The due date picker is never shown, and under Mono a binding of a control never shown
        ' writes nothing back: the row takes the date here.
        CurrentDataRow()("CalibrationDue") = Me.dateCalibrationDue.Value
        ' Mode 10 leaves the CalibrationStatus column untouched.
        If _CalStatus <= 2 Then
            CurrentDataRow()("CalibrationStatus") = _CalStatus
        End If
    End Sub

#Region " Events "
    ''' <summary>
    ''' Each location radio passes its fixed code with UserChanged True: custodian 0, tool control
    ''' 1, calibration lab 2, out of service 3.
    ''' </summary>
    Private Sub radioWithCustodian_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioWithCustodian.Click
        SetCurrentStatus(0, True)
    End Sub

    Private Sub radioInToolControl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioInToolControl.Click
        SetCurrentStatus(1, True)
    End Sub

    Private Sub radioInCalibrationLab_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioInCalibrationLab.Click
        SetCurrentStatus(2, True)
    End Sub

    Private Sub radioOutOfService_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioOutOfService.Click
        SetCurrentStatus(3, True)
    End Sub

    Private Sub lnkview_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkview.LinkClicked
        'SHOW THE POPUP!
        Using f As frmCalibrationLabView = New frmCalibrationLabView()
            With f
                ' The popup shows the lab text read-only, with a heading built from a fixed text
                ' and the row's toolid.
                .TextBox1.Text = lblLocation.Text
                .TextBox1.ReadOnly = True
                .DialogBoxHeadingControl1.HeadingText = LanguageSupport.GetText("t000363") & " " & CurrentDataRow()("toolid")
                .DialogBoxHeadingControl1.SubHeadingText = LanguageSupport.GetText("t000167")
                .ShowDialog()
            End With
        End Using
    End Sub


    ''' <summary>
    ''' Each calibration radio passes its mode with UserChanged True: specific date 0, scheduled 1,
    ''' none 2.
    ''' </summary>
    Private Sub radioSpecificDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioSpecificDate.Click
        SetCalibrationStatus(0, True)
    End Sub

    ''' <summary>
    ''' Any change to the specific date, schedule date or schedule days enables Apply, since the due
    ''' date is only recomputed on save.
    ''' </summary>
    Private Sub dateSpecificDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dateSpecificDate.ValueChanged
        btnApply.Enabled = True
    End Sub

    Private Sub radioScheduleDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioScheduleDate.Click
        SetCalibrationStatus(1, True)
    End Sub

    Private Sub dateScheduleDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dateScheduleDate.ValueChanged
        btnApply.Enabled = True
    End Sub

    Private Sub txtScheduleDays_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtScheduleDays.TextChanged
        btnApply.Enabled = True
    End Sub

    Private Sub radioNoCalibration_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioNoCalibration.Click
        SetCalibrationStatus(2, True)
    End Sub

    Private Sub btnApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnApply.Click
        SaveApplyChanges()
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        SaveApplyChanges()
    End Sub

    ''' <summary>
    ''' The due date is computed first so that SaveChanges, run last, saves a row that already holds
    ''' it; Apply is turned off before saving.
    ''' </summary>
    Private Sub SaveApplyChanges()
        UpdateCalibrationDueDate()
        lblCalibrationDue.Focus() 'Removes the focus from Text Boxes so the Change Event is Fired in Instances of No Change in Dropdowns

        btnApply.Enabled = False
        SaveChanges()
    End Sub
#End Region
End Class
