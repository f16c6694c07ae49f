' Dialog form that applies the stored "lang" setting when it is built; its Cancel button closes
' it.
Imports System.ComponentModel

Public Class frmFontSetup


    Public Sub New()
        ' This runs before InitializeComponent, so the language is set before any control is
        ' created.
        MyGlobals.ShowLanguage(SharedSettings.Value("lang"))
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmFontSetup_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Dim lang As String = ""
        Dim appPath As String = ""
    End Sub
End Class
