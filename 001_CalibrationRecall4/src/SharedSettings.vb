' Keeps application settings in one shared XML document with a "settings" root, loaded on first
' access from app_data\Settings.xml beside the executable, or built in memory with lang set to
' en-US when that file is absent. Each key is a child element of the root. Writing a key creates
' or updates its element and then saves.
Imports System.IO
Imports System.Windows.Forms
Imports System.Xml

Public Class SharedSettings
    ''' <summary>
    ''' Stays Nothing until the first Value read or write calls LoadSettings.
    ''' </summary>
    Private Shared _Settings As XmlDocument

    ''' <summary>The key of the language setting.</summary>
    Public Const LANGUAGE_ID As String = "lang"

    ''' <summary>The shared "font" setting (as FontConverter writes it), or the default font.</summary>
    Public Shared ReadOnly Property Font() As Font
        Get
            Dim s As String = Value("font")
            If String.IsNullOrEmpty(s) Then Return Control.DefaultFont
            ' Parsing uses the invariant culture, so the stored text must be in the invariant
            ' format that FontConverter writes.
            Return CType(New FontConverter().ConvertFromInvariantString(s), Font)
        End Get
    End Property

    Public Shared Property Value(ByVal key As String) As String
        Get
            If _Settings Is Nothing Then LoadSettings()

            ' The key is spliced into an XPath, so it must be a plain element name; for example
            ' "lang" selects settings/lang.
            Dim node As XmlNode = _Settings.SelectSingleNode("settings/" + key)

            If node Is Nothing Then
                Return String.Empty
            End If

            Return node.InnerText
        End Get
        Set(ByVal value As String)
            If _Settings Is Nothing Then LoadSettings()

            Dim node As XmlNode = _Settings.SelectSingleNode("settings/" + key)

            If node Is Nothing Then
                node = _Settings.CreateNode(XmlNodeType.Element, key, String.Empty)
                node.InnerText = value

                ' This relies on the loaded document having a "settings" root.
                _Settings.SelectSingleNode("settings").AppendChild(node)
            Else
                node.InnerText = value
            End If

            SaveSettings()
        End Set
    End Property

    ''' <summary>
    ''' An empty stored value counts as missing, so "" also returns defaultValue.
    ''' </summary>
    Public Shared ReadOnly Property Value(ByVal key As String, ByVal defaultValue As String) As String
        Get
            Dim s As String = Value(key)

            If String.IsNullOrEmpty(s) Then
                Return defaultValue
            End If

            Return s
        End Get
    End Property

    Private Shared Function FilePath() As String
        Return Path.Combine( _
            Path.GetDirectoryName(Application.ExecutablePath), "app_data\Settings.xml")
    End Function

    Private Shared Sub LoadSettings()
        _Settings = New XmlDocument()

        If File.Exists(FilePath) Then
            _Settings.Load((FilePath))
        Else
            'use default settings in memory
            _Settings.LoadXml( _
              "<?xml version=""1.0"" encoding=""utf-8""?>" + _
              "<settings>" + _
              "<lang>en-US</lang>" + _
              "</settings>")
        End If
    End Sub

    Private Shared Sub SaveSettings()
        Try
            ' Only an existing file is overwritten, so in-memory defaults are never written, and
            ' any save error is ignored.
            If File.Exists(FilePath) Then
                _Settings.Save(FilePath)
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
