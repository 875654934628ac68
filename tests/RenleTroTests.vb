Imports System.ComponentModel
Imports System.IO
Imports System.Xml.Serialization
Imports Licensing
Imports RenleTro.Logger
Imports RenleTro.Windows.Forms
Imports RenleTro.Zebra.BarcodeEngine
Imports Xunit

Public Class RenleTroTests

    <Fact>
    Public Sub LoggerWritesAtOrAboveItsLevelAndUncondAlways()
        ' A fresh tag marks this test's lines, since the .log files in the base folder may hold
        ' other output too.
        Dim tag As String = Guid.NewGuid().ToString("N")
        ' Removes any loggers already registered, so only the Warn-level file logger below
        ' receives messages.
        AppLogger.Clear()
        AppLogger.Add(New FileLogger(LogLevel.Warn))
        ' Info is below Warn and is not written. The ERR message is, after "{0}: above {1}" is
        ' filled with "frm" and the tag.
        AppLogger.LogMsg(LogLevel.Info, "below", tag)
        AppLogger.LogMsg(LogLevel.ERR, "{0}: above {1}", "frm", tag)
        ' The unconditional call is written despite its Info level, which gives the second of the
        ' two lines.
        AppLogger.LogMsgUncond(LogLevel.Info, "forced", tag)
        AppLogger.Clear()
        ' Every .log file is searched, and only lines carrying the tag are kept, in file order.
        Dim lines As List(Of String) = Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "*.log").SelectMany(AddressOf File.ReadAllLines).Where(Function(l) l.Contains(tag)).ToList()
        Assert.Equal(2, lines.Count)
        ' A line starts with a date and time stamp and ends with the formatted message.
        Assert.Matches("^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d.*frm: above " & tag & "$", lines(0))
        Assert.EndsWith("forced " & tag, lines(1))
    End Sub

    <Fact>
    Public Sub BigMessageBoxReturnsTheButtonPressed()
        ' The answerer clicks No, and Show must return that button's result.
        Using New Dialogs(Dialogs.Click("No"))
            Assert.Equal(DialogResult.No, BigMessageBox.Show("Leave it blank?", "Sure?", MessageBoxButtons.YesNo, MessageBoxIcon.Warning))
        End Using
    End Sub

    <Fact>
    Public Sub ScanDataAndPlugEventsDecode()
        ' The datalabel holds hex byte values, which BarcodeData turns into the text that the next
        ' line expects.
        Dim scan As BarcodeScanData = FromXml(Of BarcodeScanData)("<scandata><modelnumber>M</modelnumber><datatype>3</datatype><datalabel>0x54 0x2D 0x31 0x30</datalabel></scandata>")
        Assert.Equal("T-10", scan.BarcodeData())
        ' A known datatype number maps to its enum value. An unrecognised one, such as 999, maps
        ' to Unknown.
        Assert.Equal(BarcodeDataType.Code128, scan.BarcodeType())
        scan.datatype = 999
        Assert.Equal(BarcodeDataType.Unknown, scan.BarcodeType())
        ' A status of 1 reads as connected. The scanner's type attribute and ID come from the
        ' nested scanner element.
        Dim pnp As ScannerPNPEvent = FromXml(Of ScannerPNPEvent)("<outArgs><arg-xml><scanners><scanner type=""SNAPI""><scannerID>2</scannerID></scanner></scanners><status>1</status></arg-xml></outArgs>")
        Assert.True(pnp.EventData.IsConnected)
        Assert.Equal("SNAPI", pnp.EventData.scanners(0).type)
        Assert.Equal(2, pnp.EventData.scanners(0).scannerID)
    End Sub

    <Fact>
    Public Sub CommandsWriteTheirXml()
        ' Each command writes its arguments as child elements of inArgs, with the scanner ID first
        ' when it has one.
        Assert.Equal("<inArgs><scannerID>1</scannerID><arg-int>43</arg-int></inArgs>", New CMDSetAction(1, ActionCommand.GreenLedOn).GetXml())
        Assert.Equal("<inArgs><arg-int>3</arg-int><arg-int>14</arg-int><arg-int>0</arg-int><arg-int>2</arg-int></inArgs>", New CMDGetPairingBarcode(CMDGetPairingBarcode.Protocol.SerialPortProfile_SPP, CMDGetPairingBarcode.DefaultOption.NotApplicaple, CMDGetPairingBarcode.ImageSize.Medium).GetXml())
        Assert.Equal("<inArgs><scannerID>2</scannerID><arg-string>XUA-45001-3</arg-string><arg-bool>True</arg-bool><arg-bool>False</arg-bool></inArgs>", New CMDDeviceSwitchHostMode(2, USBHostMode.USB_HIDKB, True, False).GetXml())
        ' A command with no arguments writes an empty inArgs.
        Assert.Equal("<inArgs></inArgs>", New CMDGetDeviceTopology().GetXml())
        Assert.Contains("<scannerID>5</scannerID>", ToXml(New CMDScannerID(5)))
        ' XmlSerializer indents its output, so line breaks and spaces are removed before looking
        ' for the cmdArgs run.
        Assert.Contains("<cmdArgs><arg-int>1</arg-int><arg-int>16</arg-int></cmdArgs>", ToXml(New CMDRegisterForEvents With {.cmdArgs = New List(Of String) From {"1", "16"}}).Replace(vbCrLf, "").Replace(vbLf, "").Replace(" ", ""))
    End Sub

    <Fact>
    Public Sub ScannersRefuseWithoutALicence()
        ' The licence check fails while the type initialises, so the runtime wraps the
        ' LicenseException in a TypeInitializationException.
        Dim ex As TypeInitializationException = Assert.Throws(Of TypeInitializationException)(Function() New scanners())
        Assert.IsType(Of LicenseException)(ex.InnerException)
    End Sub

    <Fact>
    Public Sub LicenceKeyNeedsAllItsLengthAndEveryEnabledBlock()
        Dim m1, m2, m3, m4, m5, m6 As Boolean
        Dim input As New HardwareLicenseProvider.LicenseCheckInput With {.ProductKeyName = "ABCD-1234"}
        ' The key "ABCD-1234" is too short for the checks, and validation throws instead of
        ' returning False.
        Assert.Throws(Of ArgumentOutOfRangeException)(Function() HardwareLicenseProvider.ValidateLicenseKey(0, input, m2, m3, m4, m5, m1, m6))
        ' The machine code is six groups of four hex digits, as the next line checks.
        Dim code As String = HardwareLicenseProvider.BuildMachineCode(input.AllowUpdates, input.EnableTelemetry, input.AllowTrial, input.AllowReporting, input.AllowPrinting, input.AllowSharing, True)
        Assert.Matches("^([0-9A-F]{4}-){5}[0-9A-F]{4}$", code)
        ' The first group is replaced by four letters that are not hex digits, so the key keeps
        ' its full length.
        input.ProductKeyName = "ZZZZ" & code.Substring(4)
        Assert.False(HardwareLicenseProvider.ValidateLicenseKey(0, input, m2, m3, m4, m5, m1, m6))
        Assert.False(m1)
        ' Only the flag in the fifth out position comes back False. The flags in the other five
        ' positions all come back True.
        Assert.True(m2 AndAlso m3 AndAlso m4 AndAlso m5 AndAlso m6)
    End Sub

    Private Shared Function FromXml(Of T)(ByVal xml As String) As T
        ' Reads the XML with a serializer built for T and casts the result to T.
        Return DirectCast(New XmlSerializer(GetType(T)).Deserialize(New StringReader(xml)), T)
    End Function

    Private Shared Function ToXml(ByVal value As Object) As String
        Dim w As New StringWriter()
        ' The serializer is built from the value's runtime type, so members of derived command
        ' classes are written too.
        Call New XmlSerializer(value.GetType()).Serialize(w, value)
        Return w.ToString()
    End Function

End Class
