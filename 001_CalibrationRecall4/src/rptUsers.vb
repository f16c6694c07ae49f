''' <summary>
''' Declares a public class that defines no fields, methods or behavior of its own.
''' </summary>
Public Class rptUsers

End Class
