' Opens Manual.chm from the application's startup folder with the desktop handler; a missing file
' shows a localized warning, and any other failure shows its own message.
Imports System.Windows.Forms
Public Class HelpManager
    Friend Shared Sub HelpContents()
        Dim strHelpPath As String
        strHelpPath = IO.Path.Combine(Application.StartupPath, "Manual.chm")

        Try
            If Not System.IO.File.Exists(strHelpPath) Then
                Throw New Exception(LanguageSupport.GetText("t000130"))
            End If

            Web.OpenWithDesktop(strHelpPath)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub


End Class
