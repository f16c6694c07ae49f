' Lets the user choose between two actions, Open and Create, exposing the pick through Choice and
' closing with OK, while Escape closes with Cancel. Because Choice defaults to Open, the first
' enum member, callers must check for an OK result before trusting it.
Imports System.Windows.Forms

Public Class frmNoDatabase

    Private Sub frmNoDatabase_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Ensure correct language is displayed
        LanguageSupport.LoadLanguageElements(Me)
    End Sub

    Public Enum Choices
        Open
        Create
    End Enum

    ''' <summary>
    ''' Read-only to callers; the button handlers assign it through its generated backing field
    ''' _Choice.
    ''' </summary>
    Public ReadOnly Property Choice As Choices

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        _Choice = Choices.Open
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreate.Click
        _Choice = Choices.Create
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub frmNoDatabase_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape key
        If e.KeyValue = Keys.Escape Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If
    End Sub
End Class
