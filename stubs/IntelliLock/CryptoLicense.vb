' Stand-in for LogicNP.CryptoLicensing (not served): only the type a field of Globals declares.
Namespace LogicNP.CryptoLicensing
    Public Class CryptoLicense
    End Class
End Namespace
