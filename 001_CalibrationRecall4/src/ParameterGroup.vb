''' <summary>
''' Carries one query selection: a query ID plus a single argument, held either as an integer or as
''' a string depending on which constructor or property is used. The PARAMETERTYPE values reuse the
''' Rin.BuiltInQueries numbers, so a QueryID can be compared or cast directly against either enum.
''' </summary>
Public Class ParameterGroup
    '----------------------------------------------------------------------------
    'Name       :   ParameterGroup
    'Purpose    :   To hold query properties
    '----------------------------------------------------------------------------

    ''' <summary>
    ''' The built-in RIN filters, as Rin.GetQueriedSQL reads them (Rin.BuiltInQueries).
    ''' </summary>
    Public Enum PARAMETERTYPE
        Assignee = Rin.BuiltInQueries.Assignee
        Open = Rin.BuiltInQueries.RINsOpen
        Closed = Rin.BuiltInQueries.RINsClosed
        SearchTextForRIN = Rin.BuiltInQueries.RINsByRinNumber
        SearchTextForToolID = Rin.BuiltInQueries.RINsByToolID
        SearchTextForPartNo = Rin.BuiltInQueries.RINsByPartNo
    End Enum

    ''' <summary>
    ''' A query ID that names no saved query: the view's whole list.
    ''' </summary>
    Public Enum QueryTemplateType
        ''' <summary>
        ''' Zero is also the default value of QueryID, so a group built with the parameterless
        ''' constructor reads as BuiltIn.
        ''' </summary>
        BuiltIn = 0
    End Enum

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Overload resolution picks this form for integer arguments, and StrParameter stays Nothing
    ''' here; the string form below leaves Parameter at 0.
    ''' </summary>
    Public Sub New(ByVal QueryID As Integer, ByVal ParameterValue As Integer)
        _queryID = QueryID
        _parameter = ParameterValue
    End Sub
    Public Sub New(ByVal QueryID As Integer, ByVal ParameterValue As String)
        _queryID = QueryID
        _strparameter = ParameterValue
    End Sub

    Private _queryID As Integer

    Public Property QueryID() As Integer
        Get
            Return _queryID
        End Get
        Set(ByVal value As Integer)
            _queryID = value
        End Set
    End Property
    Private _parameter As Integer

    Public Property Parameter() As Integer
        Get
            Return _parameter
        End Get
        Set(ByVal value As Integer)
            _parameter = value
        End Set
    End Property
    Private _strparameter As String

    Public Property StrParameter() As String
        Get
            Return _strparameter
        End Get
        Set(ByVal value As String)
            _strparameter = value
        End Set
    End Property

End Class
