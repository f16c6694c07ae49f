Option Explicit On 'Requires variables to be declared before they can be used.
Option Infer Off 'Requires variables to be declared with a type.

Public Class DetailsInfoPanelBase
    Inherits InfoPanelBase

    Private _wgItemsList As List(Of String) = New List(Of String)

    ''' <summary>
    ''' These shared properties read the same frmMain members, so every detail panel works on one
    ''' shared Gage, Rin, User and Workgroup object.
    ''' </summary>
    Friend Shared ReadOnly Property Gage() As Gage
        Get
            Return frmMain.Gage
        End Get
    End Property

    Friend Shared ReadOnly Property Rin() As Rin
        Get
            Return frmMain.Rin
        End Get
    End Property

    Friend Shared ReadOnly Property User() As User
        Get
            Return frmMain.User
        End Get
    End Property

    Friend Shared ReadOnly Property Workgroup() As Workgroup
        Get
            Return frmMain.Workgroup
        End Get
    End Property

    Private Property wgItemsList() As List(Of String)
        Get
            Return _wgItemsList
        End Get
        Set(ByVal value As List(Of String))
            _wgItemsList = value
        End Set
    End Property

    Protected Overridable Sub ParentBindingSource_PositionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_parentBindingSource.PositionChanged
        ' Don't try to save data if the parent BindingSource is not updated.
        If IsNothing(m_parentBindingSource.DataSource) Then Exit Sub

        ' Save pending changes before changing current record if data takes more than 1 connection
        If CType(m_parentBindingSource.DataSource, DataSet).HasChanges Then
            SaveChanges()
        End If
    End Sub

    Protected Friend Overrides Sub RefreshContents()
        Try
            Me.InitializeRecord(Me.ParentRecordID)

            Dim infoPanels As List(Of InfoPanelBase)
            Dim view As ViewBase = Me.GetView

            infoPanels = New List(Of InfoPanelBase)

            ' Each record type's panels are shown only when the parent key matches and a current
            ' row exists. Otherwise they are hidden, so only one type's panels stay visible. The
            ' load call runs before the panels are made visible.
            If (Me.ParentKeyFieldName = "GageID") _
            AndAlso Me.HaveCurrentRecord AndAlso Not Me.ParentBindingSource.Current Is Nothing Then
                Call LoadGageData(CType(Me.ParentBindingSource.Current, DataRowView).Row)
                infoPanels = view.GetGageInfoPanels()
                For Each infoPanel As InfoPanelBase In infoPanels
                    infoPanel.Visible = True
                Next
            Else
                infoPanels = view.GetGageInfoPanels()
                For Each infoPanel As InfoPanelBase In infoPanels
                    ' Errors while hiding a single panel are ignored so the remaining panels are
                    ' still processed.
                    Try
                        infoPanel.Visible = False
                    Catch ex As Exception
                    End Try
                Next
            End If

            If (Me.ParentKeyFieldName = "RinID") _
            AndAlso Me.HaveCurrentRecord AndAlso Not Me.ParentBindingSource.Current Is Nothing Then
                infoPanels = view.GetRINInfoPanels()
                For Each infoPanel As InfoPanelBase In infoPanels
                    infoPanel.Visible = True
                Next
            Else
                infoPanels = view.GetRINInfoPanels()
                For Each infoPanel As InfoPanelBase In infoPanels
                    Try
                        infoPanel.Visible = False
                    Catch ex As Exception
                    End Try
                Next
            End If

            If (Me.ParentKeyFieldName = "UserID") _
            AndAlso Me.HaveCurrentRecord AndAlso Not Me.ParentBindingSource.Current Is Nothing Then
                Call LoadUserData(CType(Me.ParentBindingSource.Current, DataRowView).Row)
                infoPanels = view.GetUserInfoPanels()
                For Each infoPanel As InfoPanelBase In infoPanels
                    infoPanel.Visible = True
                Next
            Else
                infoPanels = view.GetUserInfoPanels()
                For Each infoPanel As InfoPanelBase In infoPanels
                    Try
                        infoPanel.Visible = False
                    Catch ex As Exception
                    End Try
                Next
            End If

            If (Me.ParentKeyFieldName = "GroupID") _
            AndAlso Me.HaveCurrentRecord AndAlso Not Me.ParentBindingSource.Current Is Nothing Then
                Call LoadWorkgroupData(CType(Me.ParentBindingSource.Current, DataRowView).Row)
                infoPanels = view.GetWorkgroupInfoPanels()
                For Each infoPanel As InfoPanelBase In infoPanels
                    infoPanel.Visible = True
                Next
            Else
                infoPanels = view.GetWorkgroupInfoPanels()
                For Each infoPanel As InfoPanelBase In infoPanels
                    Try
                        infoPanel.Visible = False
                    Catch ex As Exception
                    End Try
                Next
            End If

            Me.SetTitleText(Me.ParentDisplayName)

            If Me.ParentRecordID Then
                Me.Enabled = Me.HaveCurrentRecord
            End If

        Catch ex As Exception
        End Try
    End Sub

    Protected Friend Sub LoadUserData(ByVal dr As DataRow)

        Dim view As ViewBase = Me.GetView
        Dim infoPanels As List(Of InfoPanelBase)
        infoPanels = New List(Of InfoPanelBase)

        infoPanels = view.GetUserInfoPanels()

        Dim infoPanelDetail As InfoPanelBase = New InfoPanelBase


        ' If no panel has this name, the placeholder InfoPanelBase created above is passed on
        ' instead.
        For Each infoPanel As InfoPanelBase In infoPanels
            If infoPanel.Name = "UserDetailsInfoPanel1" Then
                infoPanelDetail = infoPanel
            End If
        Next

        Call Me.LoadUserDetailInfo(infoPanelDetail, dr)

    End Sub

    Protected Friend Sub LoadWorkgroupData(ByVal dr As DataRow)

        Dim view As ViewBase = Me.GetView
        Dim infoPanels As List(Of InfoPanelBase)
        infoPanels = New List(Of InfoPanelBase)

        infoPanels = view.GetWorkgroupInfoPanels()

        Dim infoPanelDetail As InfoPanelBase = New InfoPanelBase
        Dim infoPanelAccessDetail As InfoPanelBase = New InfoPanelBase

        ' If WGAccessDetailsInfoPanel1 is not found, the placeholder is passed on. The cast in
        ' LoadWorkgroupDetailInfo then throws, and RefreshContents ignores that error.
        For Each infoPanel As InfoPanelBase In infoPanels
            If infoPanel.Name = "WGDetailsInfoPanel1" Then
                infoPanelDetail = infoPanel
            ElseIf infoPanel.Name = "WGAccessDetailsInfoPanel1" Then
                infoPanelAccessDetail = infoPanel
            End If
        Next

        Call Me.LoadWorkgroupDetailInfo(infoPanelAccessDetail, dr)

    End Sub

    Protected Friend Sub LoadGageData(ByVal dr As DataRow)

        Dim view As ViewBase = Me.GetView
        Dim infoPanels As List(Of InfoPanelBase)
        infoPanels = New List(Of InfoPanelBase)

        infoPanels = view.GetGageInfoPanels()

        Dim infoPanelDetail As InfoPanelBase = New InfoPanelBase
        Dim infoPanelCertificateDetail As InfoPanelBase = New InfoPanelBase
        Dim infoPanelStatusDetail As InfoPanelBase = New InfoPanelBase
        Dim infoPanelHistoryDetail As InfoPanelBase = New InfoPanelBase
        Dim infoPanelRINDetail As InfoPanelBase = New InfoPanelBase


        For Each infoPanel As InfoPanelBase In infoPanels
            If infoPanel.Name = "GageDetailsInfoPanel1" Then
                infoPanelDetail = infoPanel
            ElseIf infoPanel.Name = "GageICertificateDetailsInfoPanel1" Then
                infoPanelCertificateDetail = infoPanel
            ElseIf infoPanel.Name = "GageIStatusDetailsInfoPanel1" Then
                infoPanelStatusDetail = infoPanel
            ElseIf infoPanel.Name = "GageHistoryInfoPanel1" Then
                infoPanelHistoryDetail = infoPanel
            ElseIf infoPanel.Name = "GageRINsInfoPanel1" Then
                infoPanelRINDetail = infoPanel
            End If
        Next

        Call Me.LoadIGageCertificateData(infoPanelCertificateDetail, dr)
        Call Me.LoadIGageStatusInfoPanel(infoPanelStatusDetail, dr)

    End Sub

    ''' <summary>
    ''' Populates Workgroup Details based on selected data in Top layer binding navigator.
    ''' </summary>
    ''' <param name="infoPanel"></param>
    ''' <param name="dataRow"></param>
    ''' <remarks></remarks>
    Protected Friend Sub LoadWorkgroupDetailInfo(ByVal infoPanel As InfoPanelBase, ByVal dataRow As DataRow)

        Dim groupBox1 As GroupBox = CType(infoPanel, WGAccessDetailsInfoPanel).GroupBox1
        Dim accessString As String = dataRow.Item("Access").ToString
        Dim binderNav As PlainBindingNavigator

        'Set Bindingsource for binding navigator in current infopanel layer
        If Me.GetView.GetCurrentInfoPanel.Name = "WGAccessDetailsInfoPanel1" Then
            binderNav = GetBindingNavigator(infoPanel.Controls)
            If Not IsNothing(binderNav) Then
                binderNav.BindingSource = Me.ParentBindingSource
            End If
        End If

        If Not Authentication.Rights(Authentication.Role.ManageWorkgroup) Then
            groupBox1.Enabled = True
            For Each btn As Control In infoPanel.Controls
                If TypeOf btn Is CheckBox Then
                    btn.Enabled = True
                End If
            Next
        End If

        'Find checkboxes in workgroup item list on infopanel
        Dim wgItemsList As List(Of CheckBox) = New List(Of CheckBox)
        For Each control As Control In CType(infoPanel, WGAccessDetailsInfoPanel).Panel1.Controls
            If TypeOf control Is CheckBox Then
                wgItemsList.Add(CType(control, CheckBox))
            End If
        Next

        'Initialize checkboxes based on workgroup access data 

        If Not String.IsNullOrEmpty(accessString) Then
            Dim eachWorkgroupRight As List(Of String) = New List(Of String)

            ' The string is split into one-character strings so each one can be matched by
            ' position against the checkbox order.
            For i As Integer = 0 To accessString.Length - 1
                eachWorkgroupRight.Add(accessString.Substring(i, 1))
            Next
            If Not eachWorkgroupRight.Contains("0") Then
                CType(groupBox1.Controls.Item("radioSuperUser"), RadioButton).Checked = True
                For Each checkBox As CheckBox In wgItemsList
                    checkBox.Enabled = False
                    checkBox.Checked = True
                Next
            ElseIf Not eachWorkgroupRight.Contains("1") Then
                CType(groupBox1.Controls.Item("radioSpecific"), RadioButton).Checked = True
                For Each checkBox As CheckBox In wgItemsList
                    checkBox.Checked = False
                Next
            Else
                ' In the mixed case the nth checkbox in Panel1.Controls order takes the nth
                ' character. The Access string must therefore be at least as long as the checkbox
                ' count, or the lookup throws.
                CType(groupBox1.Controls.Item("radioSpecific"), RadioButton).Checked = True
                Dim loopCheckBoxes As Integer = 0
                For Each checkBox As CheckBox In wgItemsList
                    If eachWorkgroupRight(loopCheckBoxes).ToString() = "1" Then
                        checkBox.Checked = True
                    Else
                        checkBox.Checked = False
                    End If
                    loopCheckBoxes += 1
                Next
            End If
        Else
            CType(groupBox1.Controls.Item("radioSpecific"), RadioButton).Checked = True
            Dim counter As Integer = 7
            For Each checkBox As CheckBox In wgItemsList
                checkBox.Checked = False
                counter -= 1
            Next
            Dim newAccessString As String = String.Empty
            ' An empty or null Access value is replaced on the row with 255 "0" characters. This
            ' marks the record as changed, so moving off it will save the new value.
            For index As Integer = 0 To 254
                newAccessString &= "0"
            Next
            dataRow.Item("Access") = newAccessString
        End If


        ' This runs after the boxes are set, so it has the final say on what is editable. With
        ' ManageWorkgroup, boxes are unlocked only when radioSpecific is checked, so a super
        ' user's boxes stay locked from the loop above.
        If Not Authentication.Rights(Authentication.Role.ManageWorkgroup) Then
            groupBox1.Enabled = False
            For Each c As Control In CType(infoPanel, WGAccessDetailsInfoPanel).Panel1.Controls
                If TypeOf c Is CheckBox Then
                    c.Enabled = False
                End If
            Next
        Else
            groupBox1.Enabled = True
            For Each c As Control In CType(infoPanel, WGAccessDetailsInfoPanel).Panel1.Controls
                If TypeOf c Is CheckBox Then
                    If CType(groupBox1.Controls.Item("radioSpecific"), RadioButton).Checked Then
                        c.Enabled = True
                    End If
                End If
            Next
        End If

    End Sub

    Protected Friend Sub LoadUserDetailInfo(ByVal infoPanel As InfoPanelBase, ByVal dataRow As DataRow)

    End Sub

    Protected Friend Sub LoadIGageCertificateData(ByVal infoPanel As InfoPanelBase, ByVal dataRow As DataRow)

        'Set Bindingsource for binding navigator in current infopanel layer
        If Me.GetView.GetCurrentInfoPanel.Name = "GageICertificateDetailsInfoPanel1" Then
            Dim binderNav As PlainBindingNavigator = GetBindingNavigator(infoPanel.Controls)
            If Not IsNothing(binderNav) Then
                binderNav.BindingSource = Me.ParentBindingSource
            End If
        End If

    End Sub


    Protected Friend Sub LoadGageHistoryData(ByVal infoPanel As InfoPanelBase, ByVal dataRow As DataRow)

        'Set Bindingsource for binding navigator in current infopanel layer
        Dim binderNav As PlainBindingNavigator = GetBindingNavigator(infoPanel.Controls)
        If Not IsNothing(binderNav) Then
            binderNav.BindingSource = Me.ParentBindingSource
        End If

    End Sub

    ''' <summary>
    ''' Populates Gage RINs Details based on selected data in Top layer binding navigator.
    ''' </summary>
    ''' <param name="infoPanel"></param>
    ''' <param name="dataRow"></param>
    ''' <remarks></remarks>
    Protected Friend Sub LoadGageRINsData(ByVal infoPanel As InfoPanelBase, ByVal dataRow As DataRow)

        'Set Bindingsource for binding navigator in current infopanel layer
        Dim binderNav As PlainBindingNavigator = GetBindingNavigator(infoPanel.Controls)
        If Not IsNothing(binderNav) Then
            binderNav.BindingSource = Me.ParentBindingSource
        End If

    End Sub

    Protected Friend Sub LoadIGageStatusInfoPanel(ByVal infoPanel As InfoPanelBase, ByVal dataRow As DataRow)
        'Set Bindingsource for binding navigator in current infopanel layer
        If Me.GetView.GetCurrentInfoPanel.Name = "GageIStatusDetailsInfoPanel1" Then
            Dim binderNav As PlainBindingNavigator = GetBindingNavigator(infoPanel.Controls)
            If Not IsNothing(binderNav) Then
                binderNav.BindingSource = Me.ParentBindingSource
            End If
        End If

    End Sub

    Protected Friend Overrides Function SavePendingChanges() As Boolean

        Try
            ' End edit of current record to ensure there are no pending changes
            If Me.HaveCurrentRecord() Then
                ' Under Mono EndEdit does not write the field being typed in, as it does under .NET
                ' (a button that saves takes no focus): it is written here. Not in a record change,
                ' where the record it was typed into is no longer current.
                For Each b As Binding In Me.ParentBindingSource.CurrencyManager.Bindings
                    If Not Me.GetView.InRecordChange AndAlso CType(b.Control, Control).Focused Then b.WriteValue()
                Next
                ' An ArgumentException from EndEdit is ignored so that the change check still
                ' runs. Any other exception shows a message and returns False, which stops
                ' AddRecord.
                Try
                    Me.ParentBindingSource.EndEdit()
                Catch ex As ArgumentException
                    ' Current record is invalid
                End Try
                AcceptUnchangedRows(CType(Me.ParentBindingSource.DataSource, DataSet).Tables(0))

                ' The DataSource must be a DataSet. HasChanges covers every table in it, while
                ' Persist updates only Tables(0).
                If CType(Me.ParentBindingSource.DataSource, DataSet).HasChanges Then
                    Return Me.SaveChanges()
                Else
                    Return True
                End If
            Else
                ' With no current record there is nothing to save, and this counts as success.
                Return True
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Creates a new record in the current view with a temporary display name.
    ''' An existing display field can be passed to ensure it remains editable.
    ''' </summary>
    ''' <remarks>
    ''' There is a possibility that the temporary display name may not be
    ''' unique. If saving fails due to a duplicate key error, it should be
    ''' handled accordingly.
    ''' </remarks>
    Friend Overridable Sub AddRecord()
        Call AddRecord(0)
    End Sub

    Friend Overridable Sub AddRecord(ByVal id As Integer)
        ' No row is added if pending edits cannot be saved, so a failed save never leaves an extra
        ' blank row behind.
        If Me.SavePendingChanges() Then
            Try
                Dim dr As DataRow
                ' AddNew must come before InitializeDefaultData, because that method writes to
                ' ParentBindingSource.Current, which is the new row only once it is made current (Mono's
                ' AddNew leaves the position where it was).
                Dim drView As DataRowView = CType(Me.ParentBindingSource.AddNew(), DataRowView)
                Me.ParentBindingSource.Position = Me.ParentBindingSource.IndexOf(drView)
                dr = drView.Row
                'Initialize data on infopanel
                If IsNothing(id) Then
                    InitializeDefaultData()
                Else
                    Call InitializeDefaultData(id)
                End If
                'select default text so user can just type in it
                Me.HighlightDefaultTextBox()
            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
            End Try
        End If
    End Sub

    Friend Sub InitializeDefaultData()
        Call InitializeDefaultData(0)
    End Sub

    Friend Sub InitializeDefaultData(ByVal id As Integer)
        Dim dfltValue As String = ""
        Dim gageID As String
        Dim ds As DataSet

        Dim description As String
        Dim partNo As String

        Dim num As String

        Select Case Me.GetViewData.ViewName
            Case "User" 'etc...
                dfltValue = GetUniqueNumber("{New User Name}")
            Case "Workgroup" 'etc...
                dfltValue = GetUniqueNumber("{New Workgroup Name}")
            Case Else
                'Get default value for InfoPanel
                dfltValue = GetRecordNumber(Me.GetViewData.ViewName)
        End Select


        'set the view without invoking PositionChanged event.
        CType(Me.ParentBindingSource.Current, DataRowView).Item(Me.GetViewData.ViewTitleFieldName) = dfltValue

        'set title bar
        Me.SetTitleText(dfltValue)

        'set default TextBox content
        num = dfltValue
        Dim ctrl As Control = Me.GetTitleTextControl()
        If Not IsNothing(ctrl) Then
            ctrl.Text = num
        End If
        'set other default values
        If Not IsNothing(id) Then

            ' For the Rin view the gage record with this id is read, and its ToolID, PartNo and
            ' Description are copied into the new row and into the matching controls.
            If Me.GetView.ViewType = ViewDataBase.ViewTypes.Rin Then 'Rin deatils
                ds = MyGlobals.Gage.GetRecord(id)
                ' If no gage row is found, the new record keeps only its default name and the RIN
                ' fields stay empty.
                If ds.Tables(0).Rows.Count = 0 Then
                    'Accept parameter if no data found in the database yet.
                    'Gage record had not been inserted into the database yet.
                    Exit Sub
                End If

                Dim dr As DataRow = ds.Tables(0).Rows(0)
                gageID = dr.Item("ToolID").ToString
                partNo = dr.Item("PartNo").ToString
                description = dr.Item("Description").ToString

                Dim drv As DataRowView

                drv = CType(Me.ParentBindingSource.Current, DataRowView)
                drv.Item("RINToolID") = gageID
                drv.Item("RINPartNo") = partNo
                drv.Item("RINDescription") = description

                For Each childCtrl As Control In Me.GetLayoutPanel.Controls
                    If TypeOf childCtrl Is hgToolLookUp Then
                        CType(childCtrl, hgToolLookUp).TextBox1.Text = gageID
                    End If
                    If childCtrl.Name = "RINDescription" AndAlso TypeOf childCtrl Is TextBox Then
                        CType(childCtrl, TextBox).Text = description
                    End If
                    If childCtrl.Name = "RINPartNo" AndAlso TypeOf childCtrl Is TextBox Then
                        CType(childCtrl, TextBox).Text = partNo
                    End If
                Next

            End If
        End If
    End Sub

    ''' <summary>
    ''' Gets a unique temporary display name for a view's display field.
    ''' </summary>
    ''' <param name="Number"></param>
    Protected Function GetUniqueNumber(ByVal Number As String) As String

        Dim i As Integer
        Dim helper As DataHelper = New DataHelper(MyGlobals.ConnectionString)
        Dim result As String
        Dim sql As String
        Dim parameters As List(Of OleDb.OleDbParameter)

        ' Candidates are tried in order: the bare name, then the name followed by 1, 2 and so on
        ' up to 998. For example, "{New User Name}" is tried first, then "{New User Name}1". The
        ' first candidate that returns no key from the table is used.
        For i = 0 To 998 'try 999 times before giving up.
            sql = String.Format("Select {0} from {2} Where {1} = ?" _
                     , Me.ParentKeyFieldName _
                     , Me.ParentDisplayFieldName _
                     , Me.GetViewData.ViewTableName)

            parameters = New List(Of OleDb.OleDbParameter)
            ' The suffix is added only when i is above 0, so the first try is the plain name with
            ' no "0" appended.
            parameters.Add(DataHelper.GetParameter(Me.ParentDisplayFieldName, CStr(Number & IIf(i > 0, i, String.Empty)), False))

            result = helper.ExecuteScalar(sql, parameters.ToArray())
            If String.IsNullOrEmpty(result) Then
                ' Number does not exist, so we can create it.
                Exit For
            End If
        Next

        If i < 999 Then ' the loop succeeds else fails
            Return CStr(Number & IIf(i > 0, i, String.Empty))
        End If

        Return GetRecordNumber(String.Empty)

    End Function

    ''' <summary>
    ''' Gets a temporary display name for a view's display field.
    ''' </summary>
    ''' <param name="view">The view name to get a unique number.</param>
    ''' <returns>A unique number not already contained in name field.</returns>
    Protected Function GetRecordNumber(ByVal view As String) As String
        Dim ctlDisp As String
        Dim helper As DataHelper = New DataHelper(MyGlobals.ConnectionString)
        Dim maxValue As String
        Dim parameters As List(Of System.Data.OleDb.OleDbParameter)
        Dim sql As String

        ' Any failure reading the maximum key falls back to "000001" as the key to look up.
        Try
            sql = String.Format("Select max({0}) From {1}" _
                , Me.ParentKeyFieldName _
                , Me.GetViewData.ViewTableName)
            maxValue = CType(helper.ExecuteScalar(sql), String)
        Catch ex As Exception
            maxValue = "000001"
        End Try


        parameters = New List(Of OleDb.OleDbParameter)
        ' The display value of the row holding the highest key is incremented to form the new
        ' name.
        parameters.Add(DataHelper.GetParameter("GageID", maxValue, False))
        sql = String.Format("Select {0} from {1} Where {2} = ?" _
                 , Me.ParentDisplayFieldName _
                 , Me.GetViewData.ViewTableName _
                 , Me.ParentKeyFieldName)


        ctlDisp = CType(helper.ExecuteScalar(sql, parameters.ToArray()), String)

        Return Helpers.IncrementString(ctlDisp, 40)

    End Function

    ''' <summary>
    ''' If a record had been added by AddRecord() the display field is set to
    ''' a default value that is highlighted when the record is added.
    ''' </summary>
    ''' <remarks>
    ''' If the user selects existing information before the temporary default
    ''' name is overwritten this method may not yeild any result depending on
    ''' the view.
    ''' There are no members that perform the same function as this.
    ''' </remarks>
    Protected Sub HighlightDefaultTextBox()
        Dim textBox As Control = Me.GetTitleTextControl()

        If Not IsNothing(textBox) Then
            ' The bound title control must be a TextBox, or this cast throws.
            CType(textBox, TextBox).SelectAll()
            ' Focus is set after SelectAll so the user's typing replaces the default name.
            textBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Check each control in the infoPanel and find the control that is bonded to 
    ''' Display field of the infopanel layer, if nothing found return null
    ''' </summary>
    ''' <returns>A Control object or null</returns>
    Private Function GetTitleTextControl() As Control

        If Not GetLayoutPanel.Controls Is Nothing Then

            For Each ctrl As Control In GetLayoutPanel.Controls
                ' Only the first binding of each control is compared with the title field. The
                ' comparison ignores case.
                If ctrl.DataBindings.Count > 0 Then
                    If String.Equals(ctrl.DataBindings(0).BindingMemberInfo.BindingField, Me.GetViewData.ViewTitleFieldName, StringComparison.CurrentCultureIgnoreCase) Then
                        Return ctrl
                    End If
                End If
            Next
        End If

        'Return nothing if not found
        Return Nothing

    End Function

    Protected Function SaveChanges() As Boolean

        ' Nothing is written when validation fails. The result is False so callers can keep the
        ' user on the record.
        ' Under Mono neither the bindings nor Validate() start an edit of the current row, so each
        ' field written back would commit, and move the row in a sorted list, by itself.
        If TypeOf Me.ParentBindingSource.Current Is DataRowView Then CType(Me.ParentBindingSource.Current, DataRowView).BeginEdit()
        ' A record change saves the record left while Mono's fields still show it: they are not
        ' validated, and so not written back, into the record now current.
        If Me.GetView.InRecordChange OrElse Me.ValidateChildren() Then
            Dim result As Boolean
            ' Mono's currency manager loses the current row when the save moves it in a sorted
            ' list: the list is quiet while it is written, and the row is made current again.
            Dim current As Object = Me.ParentBindingSource.Current
            Me.ParentBindingSource.RaiseListChangedEvents = False
            result = Me.Persist()
            Me.ParentBindingSource.RaiseListChangedEvents = True
            Me.ParentBindingSource.Position = Me.ParentBindingSource.IndexOf(current)
            ' The currency manager is refreshed after the update so bound controls show the saved
            ' values. Not during a record change: the refresh rebuilds the rows of Mono's grid while
            ' it is moving to a row, and the new record's values are shown next.
            If Not Me.GetView.InRecordChange Then CType(Me.ParentBindingSource, BindingSource).CurrencyManager.Refresh()
            Return result
        Else
            Return False

        End If

    End Function

    ''' <summary>
    ''' Mono's bindings write each field back when it is validated, unchanged ones too (a null as
    ''' ""). A row whose values all read as they were loaded holds no change, and is not saved.
    ''' </summary>
    Private Shared Sub AcceptUnchangedRows(ByVal table As DataTable)
        For Each row As DataRow In table.Rows
            If row.RowState = DataRowState.Modified AndAlso table.Columns.Cast(Of DataColumn).All(Function(c) row(c, DataRowVersion.Original).ToString = row(c).ToString) Then row.AcceptChanges()
        Next
    End Sub

    Private Function Persist() As Boolean
        Try
            Dim result As Boolean
            Dim table As DataTable

            ' EndEdit is called again so edits made after the caller's check are included in the
            ' update.
            Me.ParentBindingSource.EndEdit()
            table = CType(Me.ParentBindingSource.DataSource, DataSet).Tables(0)
            AcceptUnchangedRows(table)
            result = Me.GetViewData.Update(table)

            Return result
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try

    End Function

    Protected Friend Overridable Sub LoadCustomLayout()
        ' Grid settings are not saved while the layout is rebuilt, so the partly built layout is
        ' never stored. Saving is turned back on only after LoadGridSettings.
        Me.GetView.SaveGridSettingsEnabled = False
        Dim layoutPanel As TableLayoutPanel = Me.GetLayoutPanel

        If Not IsNothing(layoutPanel) Then
            Dim oldControls As List(Of Control) = New List(Of Control)
            For Each ctrl As Control In layoutPanel.Controls
                oldControls.Add(ctrl)
                ' Bindings are cleared before the controls are removed so the old controls stop
                ' tracking the binding source.
                ctrl.DataBindings.Clear()
                If TypeOf ctrl Is hgComboBox Then
                    CType(ctrl, hgComboBox).ClearBindings()
                End If
            Next
            layoutPanel.Controls.Clear()
            For Each oldCtrl As Control In oldControls
                oldCtrl.Dispose()
            Next

            Try
                If Not IsNothing(Me.ParentBindingSource) Then
                    Dim ds As DataSet

                    ds = Me.GetView.GetViewDataSource()

                    If Not ds Is Nothing Then
                        ' The view's binding source is reset before the new DataSet and first
                        ' table are assigned.
                        Call Me.GetView.ResetBindingSource()
                        Dim currentInfoPanel As InfoPanelBase = Me.GetView.GetCurrentInfoPanel()

                        Me.ParentBindingSource.DataSource = ds
                        Me.ParentBindingSource.DataMember = ds.Tables(0).TableName

                        ' The custom layout is built from the view data and bound to
                        ' ParentBindingSource. CustomControlsAddComplete runs last so overrides
                        ' can change the generated controls.
                        Call Customization.LoadCustomLayout(layoutPanel, Me.GetViewData, Me.ParentBindingSource)

                        'load any custom controls -- these can override the table definitions
                        Call Me.CustomControlsAddComplete()
                    End If
                End If
            Catch ex As Exception
                MsgBox("Unable to set binding: " + ex.Message)
            End Try
        End If

        ' The navigator is rebound even when loading failed, so it always points at
        ' ParentBindingSource.
        Dim bindingNav As PlainBindingNavigator = Me.GetBindingNavigator
        If Not IsNothing(bindingNav) Then
            bindingNav.BindingSource = Me.ParentBindingSource
        End If
        Me.GetView.LoadGridSettings()
        Me.GetView.SaveGridSettingsEnabled = True
    End Sub

    ''' <summary>
    ''' This does nothing here. Derived panels override it to adjust controls after the layout is
    ''' built.
    ''' </summary>
    Public Overridable Sub CustomControlsAddComplete()
        'Override to get control added and do whatever you must
    End Sub

    Private Function GetLayoutPanel() As TableLayoutPanel

        'Find controls inside the Container control that holds the infopanel. 
        'It could be a tablelayoutpanel or flowlayoutpanel
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is FlowLayoutPanel Then
                Dim layout As FlowLayoutPanel = CType(ctrl, FlowLayoutPanel)
                For Each ctrl1 As Control In layout.Controls
                    If TypeOf ctrl1 Is TableLayoutPanel Then
                        Return CType(ctrl1, TableLayoutPanel)
                    End If
                Next
            ElseIf TypeOf ctrl Is TableLayoutPanel Then
                Return CType(ctrl, TableLayoutPanel)
            End If
        Next

        Return Nothing

    End Function

    ''' <summary>
    ''' Check each control in the infoPanel and find the binding navigator,
    ''' if nothing found return null
    ''' </summary>
    ''' <returns>A PlainBindingNavigator object or null</returns>
    Private Function GetBindingNavigator() As PlainBindingNavigator

        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is PlainBindingNavigator Then
                Return CType(ctrl, PlainBindingNavigator)
            End If
        Next

        'Return nothing if not found
        Return Nothing

    End Function

    Private Function GetBindingNavigator(ByVal controlCol As Control.ControlCollection) As PlainBindingNavigator
        For Each ctrl As Control In controlCol
            If TypeOf ctrl Is PlainBindingNavigator Then
                Return CType(ctrl, PlainBindingNavigator)
            End If
        Next
        'Return nothing if not found
        Return Nothing
    End Function

End Class
