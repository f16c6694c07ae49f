' Stand-in for the licence web service (web reference CalibrationRecall4.activationServer).
' A licence server is not rebuilt here: every call refuses, and nothing goes on the network.
Imports System.Web.Services

Namespace CalibrationRecall4.activationServer

    Public Class VerificationResponse
        Public Property Result As String
        Public Property Version As String
    End Class

    ''' <summary>
    ''' Every method returns a fixed refusal or an "Invalid" result and sends nothing, where a web
    ''' reference proxy would call the service.
    ''' </summary>
    <WebServiceBinding(Name:="ActivationServiceSoap", [Namespace]:="http://tempuri.org/")>
    Public Class ActivationService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        Private Const Refused As String = "The activation service refused the request."

        Public Function Activate(ByVal productKey As String, ByVal email As String, ByVal product As String, ByVal version As String, ByVal machine As String) As String
            Return Refused
        End Function

        Public Function Deactivate(ByVal productKey As String, ByVal email As String, ByVal product As String, ByVal version As String, ByVal machine As String) As String
            Return Refused
        End Function

        Public Function SubmitDemoResetCode(ByVal a As String, ByVal b As String, ByVal c As String, ByVal d As String) As String
            Return Refused
        End Function

        Public Function VerifyActivation(ByVal productKey As String, ByVal product As String, ByVal machine As String) As VerificationResponse
            Return New VerificationResponse With {.Result = "Invalid", .Version = ""}
        End Function
    End Class

End Namespace
