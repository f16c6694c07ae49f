''' <summary>
''' Edits one condition of a custom query using a field combo, an operator combo filtered by the
''' field's type, and three stacked value editors, of which only the one matching the field type is
''' brought to the front. Initialize must run first. It loads the fields, puts the stored value into
''' the editor for its operator's category, selects the stored field, loads that field's operators
''' and selects the stored operator. After that, choosing another field reloads the operators and
''' the visible editor. The read-only properties report the current field, operator and value, the
''' value being text in the formats Initialize parses.
''' </summary>
Public Class QueryItemControl
    Private _fields As List(Of FieldInfo)
    Private _operators As List(Of CustomQuery.QueryOperator)
    Private _queryItemID As Integer
    Private _queryItemGroup As Integer

    Friend Event UnusedChanged()

    ''' <summary>
    ''' The fields list is kept by reference, so removing the NoCalibrationReq entry below also
    ''' removes it from the list the caller passed in.
    ''' </summary>
    Friend Sub Initialize(ByVal fields As List(Of FieldInfo), ByVal itemID As Integer, ByVal itemGroup As Integer, ByVal fieldName As String, ByVal operatorType As Integer, ByVal value As String, ByVal operators As List(Of CustomQuery.QueryOperator))
        _fields = fields
        _operators = operators
        _queryItemID = itemID
        _queryItemGroup = itemGroup
        'remove the NoCalibrationReq field
        Dim removeSamples As FieldInfo = Nothing
        For Each fi As FieldInfo In _fields
            If fi.ColumnName = "NoCalibrationReq" Then
                removeSamples = fi
            End If
        Next
        If Not IsNothing(removeSamples) Then _fields.Remove(removeSamples)
        'load the combobox with fields
        comboFields.DataSource = _fields

        ' The operator's category decides which editor receives the stored value. CDate and
        ' Decimal.Parse throw on text they cannot parse; numbers are stored in the invariant culture.
        If String.IsNullOrEmpty(value) = False Then
            ' Each operator whose type equals the stored operatorType writes the value into the
            ' editor for its category. For example, a numeric operator with "12.5" sets
            ' numericValue to 12.5.
            For Each qo As CustomQuery.QueryOperator In operators
                If qo.OperatorType = operatorType Then
                    Select Case qo.Category
                        Case CustomQuery.QueryOperator.Categories.dateTime
                            ' CDate reads the text by the current culture, which matches how the
                            ' Value property writes dates with CStr.
                            Me.dateValue.Value = CDate(value)
                        Case CustomQuery.QueryOperator.Categories.numeric
                            Me.numericValue.Value = Decimal.Parse(value, Globalization.CultureInfo.InvariantCulture)
                        Case Else
                            Me.txtValue.Text = value
                    End Select
                End If
            Next

        Else
            'set defaults for empty query values
            Me.dateValue.Value = Now
            Me.numericValue.Value = 0
            Me.txtValue.Text = String.Empty
        End If

        'set the combo fields value
        SetComboFieldsValue(fieldName)
        ' The operators must be loaded for the selected field before SetOperatorType can find the
        ' stored operator among them.
        LoadSelectedFieldOptions()
        SetOperatorType(operatorType)

        'add a event handler for field change
        AddHandler comboFields.SelectedIndexChanged, AddressOf handleFieldChange
    End Sub

    Public ReadOnly Property Unused() As Boolean
        Get
            ' A visible item with no field chosen counts as unused. A hidden, deleted item does
            ' not count, whatever its selection.
            Return Me.Visible = True AndAlso comboFields.SelectedIndex = -1
        End Get
    End Property

    Public ReadOnly Property QueryItemID() As Integer
        Get
            Return _queryItemID
        End Get
    End Property

    Public ReadOnly Property FieldName() As String
        Get
            If Not IsNothing(comboFields.SelectedItem) Then
                Return DirectCast(comboFields.SelectedItem, FieldInfo).ColumnName
            Else
                Return String.Empty
            End If
        End Get
    End Property

    Public ReadOnly Property OperatorType() As Integer
        Get
            If Not IsNothing(comboOperators.SelectedItem) Then
                Return DirectCast(comboOperators.SelectedItem, CustomQuery.QueryOperator).OperatorType
            Else
                ' Nothing converts to 0 for an Integer, so 0 is returned when no operator is
                ' selected.
                Return Nothing
            End If
        End Get
    End Property

    Public ReadOnly Property HasChanges() As Boolean
        Get
            ' Any selected field counts as a change; the operator and value are not looked at.
            Return String.IsNullOrEmpty(FieldName) = False
        End Get
    End Property

    Public ReadOnly Property Value() As String
        Get
            Dim fi As FieldInfo = DirectCast(comboFields.SelectedItem, FieldInfo)
            Select Case fi.FieldType
                Case Customization.FieldType.Numeric
                    ' The invariant culture keeps '.' as the decimal point, so 12.5 becomes "12.5"
                    ' and Initialize parses it back under any culture.
                    Return Me.numericValue.Value.ToString(Globalization.CultureInfo.InvariantCulture)
                Case Customization.FieldType.DateTime
                    Return CStr(Me.dateValue.Value)
                Case Else
                    Return Me.txtValue.Text
            End Select
        End Get
    End Property

    Public ReadOnly Property ItemGroup() As Integer
        Get
            Return _queryItemGroup
        End Get
    End Property

    Public ReadOnly Property UpperValue() As String
        Get
            Return Nothing
        End Get
    End Property
#Region "Private Methods"

    Private Sub SetComboFieldsValue(ByVal fieldName As String)
        'ensure the field name is loaded into the fields combobox
        For i As Integer = 0 To comboFields.Items.Count - 1
            If DirectCast(comboFields.Items(i), FieldInfo).ColumnName = fieldName Then
                comboFields.SelectedIndex = i
                Return
            End If

        Next

        'default no select
        comboFields.SelectedIndex = -1
    End Sub

    Private Sub SetOperatorType(ByVal operatorType As Integer)
        'ensure the proper operator type is selected
        Dim i As Integer = 0
        For Each op As CustomQuery.QueryOperator In comboOperators.Items
            If op.OperatorType = operatorType Then
                comboOperators.SelectedIndex = i
                Return
            End If
            i += 1
        Next

        ' With no match, the first operator of the field's category is selected. With an empty
        ' list nothing is selected and OperatorType returns 0.
        If comboOperators.Items.Count > 0 Then
            comboOperators.SelectedIndex = 0
        End If
    End Sub

    Private Sub LoadQueryOperators(ByVal fi As FieldInfo)
        'set the operators for the selected field
        Dim category As CustomQuery.QueryOperator.Categories
        ' DateTime and Numeric fields get their own operator categories. Every other field type
        ' uses the text operators.
        Select Case fi.FieldType
            Case Customization.FieldType.DateTime
                category = CustomQuery.QueryOperator.Categories.dateTime
            Case Customization.FieldType.Numeric
                category = CustomQuery.QueryOperator.Categories.numeric
            Case Else
                category = CustomQuery.QueryOperator.Categories.text
        End Select
        ' Clearing first keeps operators from a previously selected field out of the list.
        comboOperators.Items.Clear()

        For Each qo As CustomQuery.QueryOperator In _operators
            If qo.Category = category Then
                comboOperators.Items.Add(qo)
            End If
        Next
        If comboOperators.Items.Count > 0 Then
            comboOperators.SelectedIndex = 0
        End If
    End Sub

    Private Sub LoadSelectedFieldOptions()
        'load the operators and value placeholder
        Dim fi As FieldInfo = DirectCast(comboFields.SelectedItem, FieldInfo)

        ' Without a field, the operator combo and delete button are hidden and the message label
        ' is brought over the editors.
        Me.comboOperators.Visible = Not IsNothing(fi)
        Me.btnDelete.Visible = Not IsNothing(fi)

        If IsNothing(fi) Then
            Me.lblMessage.BringToFront()
        Else
            Select Case fi.FieldType
                Case Customization.FieldType.Numeric
                    Me.numericValue.BringToFront()
                Case Customization.FieldType.DateTime
                    Me.dateValue.BringToFront()
                Case Else
                    Me.txtValue.BringToFront()
            End Select

            LoadQueryOperators(fi)
            ' UnusedChanged is raised only when a field is chosen, so listeners can react to this
            ' item no longer being unused.
            RaiseEvent UnusedChanged()
        End If
    End Sub

#End Region

#Region "Events"

    Private Sub handleFieldChange(ByVal sender As Object, ByVal e As EventArgs)
        'a new field has been selected
        LoadSelectedFieldOptions()
    End Sub

    Private Sub QueryItemControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' All four children fill the same area, stacked. LoadSelectedFieldOptions chooses the one
        ' shown by calling BringToFront.
        Me.txtValue.Dock = DockStyle.Fill
        Me.numericValue.Dock = DockStyle.Fill
        Me.dateValue.Dock = DockStyle.Fill
        Me.lblMessage.Dock = DockStyle.Fill
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        'just hide this control
        Me.Visible = False
        RaiseEvent UnusedChanged()
    End Sub

#End Region

End Class
