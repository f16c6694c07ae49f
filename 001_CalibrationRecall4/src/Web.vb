Imports System.Windows.Forms
Imports CalibrationRecall4.activationServer
Imports System.Threading.Tasks.Task


Public Class Web

    ''' <summary>
    ''' Addresses for the two help pages and the activation web service; Activating_Product is the
    ''' product name sent with activation and deactivation.
    ''' </summary>
    Private Const Contact_Us As String = "http://www.company.example/contact-us"
    Private Const Tech_Support As String = "http://www.company.example/support"
    Private Const Activation_Url As String = "http://services.company.example/activation/desktop/ActivationService.asmx"
    Private Const Activating_Product As String = "Calibration Recall 4"

    Public Shared Sub OpenContactUsPage()
        OpenWithDesktop(Contact_Us)
    End Sub

    Public Shared Sub OpenTechSupportPage()
        OpenWithDesktop(Tech_Support)
    End Sub

    ''' <summary>
    ''' Opens a URL or a file with the program the desktop has for it. Under Mono, Process.Start of
    ''' a URL or a document finds none, so the desktop's opener (xdg-open) is started with it. A
    ''' failure is shown, as HelpManager shows one.
    ''' </summary>
    Public Shared Sub OpenWithDesktop(ByVal target As String)
        Try
            If Environment.OSVersion.Platform = PlatformID.Unix Then
                ' Quoting the target keeps a path or URL with spaces as one argument, and with
                ' UseShellExecute off xdg-open is started as a program.
                Process.Start(New ProcessStartInfo("xdg-open", """" & target & """") With {.UseShellExecute = False})
            Else
                Process.Start(target)
            End If
        Catch ex As Exception
            ' Any failure to start the opener or program is shown to the user and not thrown to
            ' the caller.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the key, email, product name, program version and machine name to the service and
    ''' returns its reply text; any error is rethrown with a localized message and the original as
    ''' inner exception.
    ''' </summary>
    Public Shared Function ActivateProduct(ProductKey As String, EmailAddress As String) As String
        Dim activate As New ActivationService
        Dim ret As String = String.Empty
        activate.Url = Activation_Url
        ' Lets the service call follow HTTP redirects.
        activate.AllowAutoRedirect = True
        Try
            ret = activate.Activate(ProductKey, EmailAddress, Activating_Product, MyGlobals.Version(), MyGlobals.MachineName())
        Catch ex As Exception
            Throw New Exception(LanguageSupport.GetText("t000132"), ex)
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Same flow as ActivateProduct but calls Deactivate, with its own localized error text.
    ''' </summary>
    Public Shared Function DeactiveProduct(strProdkey As String, strEID As String) As String
        Dim deactivate As New ActivationService
        Dim ret As String = String.Empty
        deactivate.Url = Activation_Url
        deactivate.AllowAutoRedirect = True
        Try
            ret = deactivate.Deactivate(strProdkey, strEID, Activating_Product, MyGlobals.Version(), MyGlobals.MachineName())
        Catch ex As Exception
            Throw New Exception(LanguageSupport.GetText("t000133"), ex)
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Submits the demo reset code, then queries the activation state using the application's
    ''' product name; only the reply to the reset is returned.
    ''' </summary>
    Public Shared Function ResetDemoProduct(strPKey As String, strResetCode As String, strEID As String, strSaleRep As String)
        Dim reset As New ActivationService
        Dim ret As String = String.Empty
        Dim bRet As Object

        reset.Url = Activation_Url
        reset.AllowAutoRedirect = True
        Try
            ret = reset.SubmitDemoResetCode(strPKey, strResetCode, strEID, strSaleRep)
            bRet = reset.VerifyActivation(strPKey, My.Application.Info.ProductName.ToString(), MyGlobals.MachineName())
        Catch ex As Exception
            Throw New Exception(LanguageSupport.GetText("t000134"), ex)
        End Try
        Return ret
    End Function

    Public Shared Function VerifyActivation(strPK As String, strProduct As String, strMachine As String)
        Dim ret As Object
        Dim activate As New ActivationService
        activate.Url = Activation_Url
        activate.AllowAutoRedirect = True
        Try
            ret = activate.VerifyActivation(strPK, strProduct, strMachine)
        Catch ex As Exception
            ' Unlike the other service calls, the error thrown here carries only the localized
            ' message, not the original exception.
            Throw New Exception(LanguageSupport.GetText("t000135"))
        End Try
        Return ret
    End Function

End Class
