''' <summary>
''' Declares a public class without adding any fields, methods or other members here.
''' </summary>
Public Class rptInsRecallStatus


End Class
