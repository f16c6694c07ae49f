' Sets up a fixed, centered dialog with no control box when it loads, and binds its OK and Cancel
' buttons to Enter and Escape by matching control names.
Imports System.Drawing
Imports System.Windows.Forms

Public Class AddDialog

    Sub New()
        InitializeComponent()
    End Sub
    Public Overridable Sub AddDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ControlBox = False
        Me.ShowInTaskbar = False
        Me.Text = " "
        Me.Size = New Size(426, 365)

        ' Only direct child controls are checked, so buttons nested in a panel are not bound, and
        ' a non-Button control named btnOK or btnCancel makes CType throw.
        For Each c As Control In Me.Controls
            If c.Name = "btnOK" Then
                Me.AcceptButton = CType(c, Button)
            ElseIf c.Name = "btnCancel" Then
                Me.CancelButton = CType(c, Button)
            End If
        Next
    End Sub
End Class
