' Classes for exchanging XML with a barcode scanner engine. BarcodeScanData, ScannerPNPEvent and
' ScannerPNPArguments are shaped by XmlSerializer attributes so that incoming scan and
' plug-and-play payloads can be read into them. The CMD classes describe "inArgs" request
' documents. Those that have GetXml build the request text by hand with String.Format, so the
' element order lives in the format string and not in the field attributes. Helper methods turn
' raw fields into usable values, such as decoding the hex label or mapping integer codes to enums.
Imports System.Xml.Serialization

Namespace RenleTro.Zebra.BarcodeEngine
<Serializable(), XmlRoot("scandata")> Public Class BarcodeScanData
    Public modelnumber As String
    Public serialnumber As String
    Public GUID As String
    Public datatype As Integer
    Public datalabel As String
    Public rawdata As String
    ''' <summary>
    ''' Decodes datalabel, which holds space-separated hexadecimal code units, into text with one
    ''' ChrW per token. For example, "41 42" gives "AB". The first empty token stops decoding, so a
    ''' doubled or trailing space ends the result there. A token that is not hex makes
    ''' Convert.ToInt32 throw a FormatException.
    ''' </summary>
    Public Function BarcodeData() As String
        Dim RtnBux As String = ""
        Dim Blobs() As String = datalabel.Split(" "c)
        For Each Blob As String In Blobs
            If String.IsNullOrEmpty(Blob) Then Exit For
            RtnBux &= ChrW(Convert.ToInt32(Blob, 16))
        Next
        Return RtnBux
    End Function
    ''' <summary>
    ''' Any datatype integer that is not a defined BarcodeDataType member maps to Unknown instead of
    ''' producing an undefined enum value.
    ''' </summary>
    Public Function BarcodeType() As BarcodeDataType
        If [Enum].IsDefined(GetType(BarcodeDataType), datatype) Then
            Return CType(datatype, BarcodeDataType)
        Else
            Return BarcodeDataType.Unknown
        End If
    End Function   'Function
End Class   'Class
<XmlRoot("scanners")> Public Class ScannersList
    Inherits List(Of scanner)
End Class   'Class
<Serializable(), XmlRoot("outArgs")> Public Class ScannerPNPEvent
    <XmlElement("arg-xml")> Public EventData As ScannerPNPArguments
End Class   'Class
''' <summary>
''' Payload of a plug-and-play event: the scanners involved plus a status code.
''' </summary>
<Serializable(), XmlRoot("arg-xml")> Public Class ScannerPNPArguments
    <XmlArray("scanners"), XmlArrayItem("scanner")> Public scanners As List(Of scanner)
    Public status As Integer
    ''' <summary>
    ''' Only status 1 counts as connected, and every other value reads as not connected. XmlIgnore
    ''' keeps this derived property out of serialization.
    ''' </summary>
    <XmlIgnore> Public ReadOnly Property IsConnected As Boolean
        Get
            Return status = 1
        End Get
    End Property    'Property
End Class   'Class
<XmlRoot("inArgs")> Public Class CMDGetDeviceTopology
    ''' <summary>
    ''' No arguments are needed, so the request is always the same empty inArgs element.
    ''' </summary>
    Public Function GetXml() As String
        Return "<inArgs></inArgs>"
    End Function   'Function
End Class   'Class
<XmlRoot("inArgs")> Public Class CMDRegisterForEvents
    <XmlArray("cmdArgs"), XmlArrayItem("arg-int")> Public cmdArgs As List(Of String)
End Class   'Class
<XmlRoot("inArgs")> Public Class CMDScannerID
    <XmlElement("scannerID")> Public scannerID As Integer
    Public Sub New()
    End Sub
    Public Sub New(ScannerID As Integer)
        Me.scannerID = ScannerID
    End Sub    'New
End Class   'Class
Public Class CMDSetAction
    Public scannerID As Integer
    <XmlElement("arg-int")> Public Action As ActionCommand
    Public Sub New()
    End Sub   'New
    Public Sub New(ScannerId As Integer, Action As ActionCommand)
        Me.scannerID = ScannerId
        Me.Action = Action
    End Sub    'New
    ''' <summary>
    ''' The action is written as its integer value after the scanner ID. For example, scanner 2 with
    ''' an action of value 6 gives
    ''' "&lt;inArgs&gt;&lt;scannerID&gt;2&lt;/scannerID&gt;&lt;arg-int&gt;6&lt;/arg-int&gt;&lt;/inArgs&gt;".
    ''' </summary>
    Public Function GetXml() As String
        Return String.Format("<inArgs><scannerID>{0:D}</scannerID><arg-int>{1}</arg-int></inArgs>", scannerID, CInt(Action))
    End Function    'Function
End Class   'Class
Public Class CMDGetPairingBarcode
    Const cSNAPI_SCANNER_PAIRING_MODE As Integer = 3

    Public prot As Protocol
    Public dOption As DefaultOption
    Public size As ImageSize
    Public Sub New()
    End Sub   'New

    Public Sub New(prot As Protocol, dOption As DefaultOption, size As ImageSize)
        Me.prot = prot
        Me.dOption = dOption
        Me.size = size
    End Sub    'New

    ''' <summary>
    ''' Emits four arg-int values by position: the pairing mode constant 3, then the protocol, the
    ''' default option and the image size. For example, SSI_BT_LE, NotApplicaple and Medium give 3,
    ''' 23, 0, 2.
    ''' </summary>
    Public Function GetXml() As String
        Return String.Format("<inArgs><arg-int>{0}</arg-int><arg-int>{1}</arg-int><arg-int>{2}</arg-int><arg-int>{3}</arg-int></inArgs>", cSNAPI_SCANNER_PAIRING_MODE, CInt(prot), CInt(dOption), CInt(size))
    End Function    'Function

    Public Enum DefaultOption As Integer
        NotApplicaple = 0
        SetFactoryDefaults = 1
        RestoreFactoryDefaults = 2
    End Enum   'Enum

    Public Enum ImageSize As Integer
        Small = 1
        Medium = 2
        Large = 3
    End Enum   'Enum

    Public Enum Protocol As Integer
        Legacy = 1
        SerialPortProfile_SPP = 14
        HumanInterfaceDevice_HID = 17
        SSIBTClassic_NonDiscoverable = 22
        SSI_BT_LE = 23
        SSI_BT_wMFi_iOS_Support = 19
    End Enum   'Enum
End Class   'Class
Public Class CMDDeviceSwitchHostMode
    Public Const USB_IBMHID As String = "XUA-45001-1"
    Public Const USB_IBMTT As String = "XUA-45001-2"
    Public Const USB_HIDKB As String = "XUA-45001-3"
    Public Const USB_OPOS As String = "XUA-45001-8"
    Public Const USB_SNAPIwImaging As String = "XUA-45001-9"
    Public Const USB_SNAPINoImaging As String = "XUA-45001-10"
    Public Const USB_CDCSerialEmulation As String = "XUA-45001-11"

    Public scannerID As Integer
    <XmlElement("arg-string")> Public HostMode As String
    <XmlElement("arg-bool")> Public SilentSwitch As Boolean
    ''' <summary>
    ''' Both flags share the element name arg-bool, so only their order tells them apart. GetXml
    ''' writes SilentSwitch first, then PermChange.
    ''' </summary>
    <XmlElement("arg-bool")> Public PermChange As Boolean
    Public Sub New()
    End Sub   'New
    Public Sub New(ScannerId As Integer, newHostMode As USBHostMode, Silent As Boolean, Permanent As Boolean)
        Me.scannerID = ScannerId
        Me.HostMode = GetHostModeString(newHostMode)
        Me.SilentSwitch = Silent
        Me.PermChange = Permanent
    End Sub    'New

    ''' <summary>
    ''' Any USBHostMode value not listed falls through to the SNAPI-without-imaging string.
    ''' </summary>
    Private Function GetHostModeString(e As USBHostMode) As String
        Select Case e
            Case USBHostMode.USB_IBMHID : Return USB_IBMHID
            Case USBHostMode.USB_IBMTT : Return USB_IBMTT
            Case USBHostMode.USB_HIDKB : Return USB_HIDKB
            Case USBHostMode.USB_OPOS : Return USB_OPOS
            Case USBHostMode.USB_SNAPIwImaging : Return USB_SNAPIwImaging
            Case USBHostMode.USB_SNAPINoImaging : Return USB_SNAPINoImaging
            Case USBHostMode.USB_CDCSerialEmulation : Return USB_CDCSerialEmulation
        End Select
        Return USB_SNAPINoImaging
    End Function

    Public Function GetXml() As String
        ' String.Format renders the Boolean flags as "True" or "False" with a capital letter.
        Return String.Format("<inArgs><scannerID>{0:D}</scannerID><arg-string>{1}</arg-string><arg-bool>{2}</arg-bool><arg-bool>{3}</arg-bool></inArgs>", scannerID, HostMode, SilentSwitch, PermChange)
    End Function    'Function
End Class   'Class
End Namespace
