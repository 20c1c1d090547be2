' Stands in for the DigitalPersona fingerprint SDK operations library (DPSDKOPSLib): FPGetTemplate.
' No reader is attached here; the code only creates it.
Namespace DPSDKOPSLib
    Public Class FPGetTemplate
    End Class
End Namespace
