''' <summary>
''' Holds the description of one column shown in a view: its view type, panel, column name, display
''' label, data type, size and flags such as visibility and read-only. The constructors fill most
''' fields, and the rest are set later through the properties. Two getters do not simply return
''' their field. FieldType is derived from the OLE DB data type for date and numeric types.
''' FieldLabel, and also ToString, fall back to the column name when no label is set, so callers
''' always get a usable display text.
''' </summary>
Public Class FieldInfo
    Private _IsReadOnly As Boolean
    ''' <summary>
    ''' FieldID, DisplayIndex and DataLength are not set by any constructor, so they stay zero until
    ''' assigned through their properties.
    ''' </summary>
    Private _FieldID As Integer
    ''' <summary>
    ''' Only returned by FieldType when the data type is neither a date nor a numeric OLE DB type.
    ''' </summary>
    Private _fieldType As Customization.FieldType
    Private _DisplayIndex As Integer
    Private _ViewType As ViewDataBase.ViewTypes
    Private _PanelID As Integer
    Private _FullViewField As Integer
    Private _Visible As Boolean
    Private _FieldLabel As String
    Private _DataLength As Integer
    Private _DataType As System.Data.OleDb.OleDbType
    Private _ColumnName As String
    Private _BuiltInField As Boolean
    Private _fieldSize As Integer

    Public Sub New(ByVal viewType As ViewDataBase.ViewTypes, ByVal FullViewField As Boolean, ByVal PanelID As Integer, ByVal columnName As String, ByVal fieldLabel As String, ByVal builtInField As Boolean, ByVal visible As Boolean)
        ' Chains to the full constructor with data type Empty, not read-only and field size 0.
        Me.New(viewType, FullViewField, PanelID, columnName, fieldLabel, builtInField, visible, System.Data.OleDb.OleDbType.Empty, False, 0)
    End Sub

    Public Sub New(ByVal viewType As ViewDataBase.ViewTypes, ByVal FullViewField As Boolean, ByVal PanelID As Integer, ByVal columnName As String, ByVal fieldLabel As String, ByVal builtInField As Boolean, ByVal visible As Boolean, ByVal datatype As System.Data.OleDb.OleDbType, ByVal isReadOnly As Boolean, ByVal FieldSize As Integer)
        _ViewType = viewType
        _PanelID = PanelID
        ' CInt turns True into -1 and False into 0, so this field holds -1 or 0 unless
        ' FullViewField is later set to another integer.
        _FullViewField = CInt(FullViewField)
        _ColumnName = columnName
        _FieldLabel = fieldLabel
        _BuiltInField = builtInField
        _Visible = visible

        If IsNothing(datatype) Then
            datatype = System.Data.OleDb.OleDbType.VarChar
        End If

        _DataType = datatype
        _IsReadOnly = isReadOnly
        _fieldSize = FieldSize
    End Sub

    Public Overrides Function ToString() As String
        ' Gives the column name when the label is empty or just repeats it. For example, column
        ' "Serial" with label "Serial No" gives "Serial No", while an empty label gives "Serial".
        If String.IsNullOrEmpty(_FieldLabel) OrElse _FieldLabel = _ColumnName Then
            Return _ColumnName
        Else
            Return _FieldLabel
        End If
    End Function

    Public Property IsReadOnly() As Boolean
        Get
            Return _IsReadOnly
        End Get
        Set(ByVal Value As Boolean)
            _IsReadOnly = Value
        End Set
    End Property
    Public Property FieldID() As Integer
        Get
            Return _FieldID
        End Get
        Set(ByVal Value As Integer)
            _FieldID = Value
        End Set
    End Property
    Public Property FieldType() As Customization.FieldType
        Get
            ' Date, DBTime and DBDate map to DateTime, and Decimal, Currency and Integer map to
            ' Numeric. For these types a value set through the setter is stored but not returned,
            ' so setting FieldType on a Currency field still reads back Numeric.
            If _DataType = System.Data.OleDb.OleDbType.Date OrElse _DataType = System.Data.OleDb.OleDbType.DBTime OrElse _DataType = System.Data.OleDb.OleDbType.DBDate Then
                Return Customization.FieldType.DateTime
            ElseIf _DataType = System.Data.OleDb.OleDbType.Decimal OrElse _DataType = System.Data.OleDb.OleDbType.Currency OrElse _DataType = System.Data.OleDb.OleDbType.Integer Then
                Return Customization.FieldType.Numeric
            Else
                ' Other data types, including Empty from the short constructor, return whatever
                ' was last assigned, or the enum's zero value if nothing was.
                Return _fieldType
            End If
        End Get
        Set(ByVal Value As Customization.FieldType)
            _fieldType = Value
        End Set
    End Property
    Public Property DisplayIndex() As Integer
        Get
            Return _DisplayIndex
        End Get
        Set(ByVal Value As Integer)
            _DisplayIndex = Value
        End Set
    End Property
    Public Property ViewType() As ViewDataBase.ViewTypes
        Get
            Return _ViewType
        End Get
        Set(ByVal Value As ViewDataBase.ViewTypes)
            _ViewType = Value
        End Set
    End Property
    Public Property PanelID() As Integer
        Get
            Return _PanelID
        End Get
        Set(ByVal Value As Integer)
            _PanelID = Value
        End Set
    End Property
    Public Property FullViewField() As Integer
        Get
            Return _FullViewField
        End Get
        Set(ByVal Value As Integer)
            _FullViewField = Value
        End Set
    End Property
    Public Property Visible() As Boolean
        Get
            Return _Visible
        End Get
        Set(ByVal Value As Boolean)
            _Visible = Value
        End Set
    End Property
    Public Property FieldLabel() As String
        Get
            ' Falls back to the column name, so the label read here is never empty while a column
            ' name exists.
            If String.IsNullOrEmpty(_FieldLabel) Then
                Return _ColumnName
            Else
                Return _FieldLabel
            End If
        End Get
        Set(ByVal Value As String)
            ' Null or empty values are ignored, so once a label is set it cannot be cleared
            ' through this setter.
            If Not String.IsNullOrEmpty(Value) Then
                _FieldLabel = Value
            End If
        End Set
    End Property
    Public Property DataLength() As Integer
        Get
            Return _DataLength
        End Get
        Set(ByVal Value As Integer)
            _DataLength = Value
        End Set
    End Property
    Public Property DataType() As System.Data.OleDb.OleDbType
        Get
            Return _DataType
        End Get
        Set(ByVal Value As System.Data.OleDb.OleDbType)
            _DataType = Value
        End Set
    End Property
    Public Property ColumnName() As String
        Get
            Return _ColumnName
        End Get
        Set(ByVal Value As String)
            _ColumnName = Value
        End Set
    End Property
    Public Property BuiltInField() As Boolean
        Get
            Return _BuiltInField
        End Get
        Set(ByVal Value As Boolean)
            _BuiltInField = Value
        End Set
    End Property

    Public Property FieldSize As Integer
        Get
            ' Comes from the full constructor's FieldSize argument and is 0 for fields built with
            ' the short constructor.
            Return _fieldSize
        End Get
        Set(value As Integer)
            _fieldSize = value
        End Set
    End Property

End Class
