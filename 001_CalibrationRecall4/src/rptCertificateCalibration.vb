''' <summary>
''' Creates an instance whose setup is done entirely by InitializeComponent.
''' </summary>
Public Class rptCertificateCalibration

  Public Sub New()
    InitializeComponent()
  End Sub

End Class
