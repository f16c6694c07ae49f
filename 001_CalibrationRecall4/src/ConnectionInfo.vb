''' <summary>
''' Wraps a database file path, reports whether a path was given, and builds a display name and a
''' Jet OLEDB connection string from it.
''' </summary>
Public Class ConnectionInfo
    Dim strConnstring As String = ""
    Private _fileName As String
    Public Sub New(ByVal filename As String)
        _fileName = filename
    End Sub
    Private _connectionType As Integer
    Public Property ConnectionType() As Integer
        Get
            Return _connectionType
        End Get
        Set(ByVal value As Integer)
            _connectionType = value
        End Set
    End Property
    Public ReadOnly Property IsValid() As Boolean
        Get
            Return Not String.IsNullOrEmpty(_fileName)
        End Get
    End Property
    Public ReadOnly Property DisplayText() As String
        Get
            If IsValid Then
                ' Shows only the part after the last separator, so C:\data\cal.mdb displays as
                ' cal.mdb. With no separator, LastIndexOf gives -1 and the whole path is shown.
                Return _fileName.Substring(_fileName.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1)
            Else
                ' With no file name, a localized text is shown in its place.
                Return (LanguageSupport.GetText("t000119"))
            End If
        End Get
    End Property
    Public ReadOnly Property DatabasePath() As String
        Get
            Return _fileName
        End Get
    End Property

    Public ReadOnly Property ConnectionString() As String
        Get
            ' The path is inserted into the string unquoted.
            Return String.Format("PROVIDER=Microsoft.Jet.OLEDB.4.0;DATA SOURCE={0}", _fileName)
        End Get
    End Property

End Class
