Public Class frmAddGageRIN

    Public _ToolID As String

#Region " Constructors "
    Public Sub New()

        MyGlobals.ShowLanguage(SharedSettings.Value("lang"))

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
#End Region
    ''' <summary>
    ''' Load Dialog 
    ''' </summary>
    ''' <param name="ToolID"></param>
    ''' <remarks></remarks>
    Friend Sub LoadDialog(ByVal ToolID As String)

        MyGlobals.LoadUserComboMod(userAssignee)

        _ToolID = ToolID

        ' Part number and description are copied from the current gage and locked, so the new risk
        ' instrument always carries the gage's values.
        Dim r As DataRow = MyGlobals.Gage.GetCurrentGage(_ToolID)
        Dim partNum As String = (r("PartNo").ToString())
        Dim description As String = (r("Description").ToString())


        txtRINDescription.Text = (description)
        txtRINDescription.ReadOnly = True
        txtRINPartNumber.Text = (partNum)
        txtRINPartNumber.ReadOnly = True
        ' Today has no time part, so the opened date starts at midnight.
        dateDateOpened.Value = FormatDateTime(Today, DateFormat.GeneralDate)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
