' Installer hooked into setup through RunInstaller. Once installation is committed, it makes the
' installed assembly's folder the current directory and starts CalibrationRecall4.exe from it,
' while Install, Commit and Rollback only call the base implementations.
Imports System.Reflection
Imports System.IO
Imports System.Configuration.Install
Imports System.ComponentModel
Namespace OffLine.Installer
<RunInstaller(True)> Public Class InstallerClass
    Inherits System.Configuration.Install.Installer

    Public Sub New()
        MyBase.New()
    End Sub
    Private Sub MyInstaller_Committing(ByVal sender As Object, ByVal e As System.Configuration.Install.InstallEventArgs) Handles Me.Committing
    End Sub
    ''' <summary>
    ''' Runs after the commit step. Setting the current directory first lets the started program
    ''' resolve relative paths against its install folder, and any failure to start it is caught
    ''' inside the handler.
    ''' </summary>
    Private Sub MyInstaller_Committed(ByVal sender As Object, ByVal e As System.Configuration.Install.InstallEventArgs) Handles Me.Committed
        Try
            System.IO.Directory.SetCurrentDirectory(Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location))
            System.Diagnostics.Process.Start(Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location) & "\CalibrationRecall4.exe")
        Catch ex As Exception

        End Try
    End Sub

    Public Overrides Sub Install(ByVal savedState As IDictionary)
        MyBase.Install(savedState)

    End Sub
    ' Override Commit.
    Public Overrides Sub Commit(ByVal savedState As IDictionary)
        MyBase.Commit(savedState)

    End Sub
    ' Override Rollback.
    Public Overrides Sub Rollback(ByVal savedState As IDictionary)
        MyBase.Rollback(savedState)

    End Sub

End Class
End Namespace
