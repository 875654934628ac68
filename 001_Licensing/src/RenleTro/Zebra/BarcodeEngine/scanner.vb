Imports System.Xml.Serialization

Namespace RenleTro.Zebra.BarcodeEngine

''' <summary>
''' One scanner as the scanner service lists it (GetScanners, device topology and plug-and-play
''' events): &lt;scanner type="SNAPI"&gt;&lt;scannerID&gt;1&lt;/scannerID&gt;...&lt;/scanner&gt;.
''' </summary>
<Serializable(), XmlRoot("scanner")> Public Class scanner
    <XmlAttribute("type")> Public type As String
    Public scannerID As Integer
    Public serialnumber As String
    Public GUID As String
    Public VID As String
    Public PID As String
    Public modelnumber As String
    Public DoM As String
    Public firmware As String
End Class   'Class

''' <summary>
''' Symbology codes the scanner reports in scandata/datatype.
''' </summary>
Public Enum BarcodeDataType As Integer
    Unknown = 0
    Code39 = 1
    Codabar = 2
    Code128 = 3
    Interleaved2of5 = 6
    Code93 = 7
    UPCA = 8
    UPCE0 = 9
    EAN8 = 10
    EAN13 = 11
    PDF417 = 17
    DataMatrix = 27
    QRCode = 28
    Aztec = 45
End Enum   'Enum

''' <summary>
''' Beeper and LED codes of the set-action command; the scanner takes them as they are.
''' </summary>
Public Enum ActionCommand As Integer
    OneShortHighBeep = 0
    TwoShortHighBeeps = 1
    OneShortLowBeep = 5
    OneLongHighBeep = 10
    OneLongLowBeep = 15
    HighLowBeep = 22
    LowHighBeep = 23
    GreenLedOff = 42
    GreenLedOn = 43
    YellowLedOn = 45
    YellowLedOff = 46
    RedLedOn = 47
    RedLedOff = 48
End Enum   'Enum

''' <summary>
''' USB host modes of CMDDeviceSwitchHostMode, numbered as the last part of their mode strings.
''' </summary>
Public Enum USBHostMode As Integer
    USB_IBMHID = 1
    USB_IBMTT = 2
    USB_HIDKB = 3
    USB_OPOS = 8
    USB_SNAPIwImaging = 9
    USB_SNAPINoImaging = 10
    USB_CDCSerialEmulation = 11
End Enum   'Enum

End Namespace
