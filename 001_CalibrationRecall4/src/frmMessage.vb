''' <summary>
''' Declares the frmMessage class; this part adds no members or behavior.
''' </summary>
Public Class frmMessage

End Class
