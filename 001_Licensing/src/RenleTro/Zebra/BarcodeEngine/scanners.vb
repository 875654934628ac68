' Holds scanner items as an XML-serializable list, and checks the type's license once before any
' use.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace RenleTro.Zebra.BarcodeEngine
<LicenseProvider(GetType(Licensing.HardwareLicenseProvider))> _
<XmlRoot("scanners")> _
Public Class scanners
    Inherits List(Of scanner)

    Shared Sub New()
        ' A failed check throws here, which blocks every later use of this type.
        LicenseManager.Validate(GetType(scanners))
    End Sub

    Sub New()
    End Sub

End Class
End Namespace
