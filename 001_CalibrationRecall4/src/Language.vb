' Keeps the application's current culture and resource manager in one lazily created shared
' instance and looks up display strings by key. The first call to GetSingleTonInstace creates the
' instance and runs LoadLanguage. LoadLanguage reads the language code through
' CurrentResourceLanguage, which falls back to the "lang" shared setting, and builds a CultureInfo
' and a ResourceManager over the applang resources from it. GetDisplayText resolves keys against
' that pair. Setting CurrentResourceLanguage stores the code in the shared and user settings, but
' the culture and resources are not rebuilt until LoadLanguage runs again.
Imports System.Globalization
Imports System.Resources
Imports Telerik.WinControls.RichTextBox.Proofing

Public Class Language

#Region " Singleton Implementation "
    Public Sub New()
    End Sub
    Public Shared Function GetSingleTonInstace() As Language
        If singletonInstace Is Nothing Then
            singletonInstace = New Language()
            singletonInstace.LoadLanguage()
        End If
        Return singletonInstace
    End Function
    Private Shared singletonInstace As Language
#End Region

#Region " Language Related Methods "
    Friend Property CurrentCulture() As CultureInfo
        Get
            Return _currentCulture
        End Get
        Set(ByVal value As CultureInfo)
            _currentCulture = value
        End Set
    End Property
    Friend ReadOnly Property CurrentResource() As ResourceManager
        Get
            Return _currentResource
        End Get
    End Property
    Friend ReadOnly Property DateFormat() As String
        Get
            Return CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern.ToString
        End Get
    End Property
    Public Property CurrentResourceLanguage() As String
        Get
            ' The shared setting is read only while the cached code is null or empty, so once a
            ' value is cached, later changes to the setting are not seen here.
            If String.IsNullOrEmpty(_currentLanguage) Then _currentLanguage = SharedSettings.Value("lang")
            Return _currentLanguage
        End Get
        Set(ByVal value As String)
            SharedSettings.Value("lang") = value
            _currentLanguage = value
            My.Settings.LastSelectedLanguage = value
        End Set
    End Property
#End Region


    Dim _currentResource As System.Resources.ResourceManager
    Dim _currentCulture As System.Globalization.CultureInfo
    Dim _currentLanguage As String

    Private Sub InitializeLanguage()
        _currentCulture = New CultureInfo(CurrentResourceLanguage)
        _currentResource = New ResourceManager("CalibrationRecall4.applang", GetType(frmMain).Assembly)
    End Sub
    Public Function GetDisplayText(ByVal resourceKey As String) As String
        ' GetString returns Nothing when the key is not found for this culture or its fallbacks;
        ' LanguageSupport.GetText turns that into a visible placeholder.
        Dim ResourceText As String = _currentResource.GetString(resourceKey, _currentCulture)
        Return ResourceText
    End Function
    Public Sub LoadLanguage()
        InitializeLanguage()
    End Sub
End Class
