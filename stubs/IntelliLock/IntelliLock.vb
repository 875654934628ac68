' Stand-in for IntelliLock.Licensing (not served): the licence status, which always answers that
' no licence is installed (nothing turns it to Licensed), and the hardware ID of this machine.
Namespace IntelliLock.Licensing

    Public Enum LicenseStatus
        NotChecked
        Licensed
        HardwareNotMatched
        LicenseFileNotFound
        FloatingLicenseUserExceeded
        FloatingLicenseServerError
    End Enum

    Public NotInheritable Class LicenseInformation
        ' No licence file is ever installed with this stand-in.
        Public ReadOnly Property LicenseStatus As LicenseStatus
            Get
                Return Licensing.LicenseStatus.LicenseFileNotFound
            End Get
        End Property
    End Class

    Public NotInheritable Class EvaluationMonitor
        Public Shared ReadOnly Property CurrentLicense As New LicenseInformation()
    End Class

    Public NotInheritable Class HardwareID

        ' Hashes this machine's facts chosen by the flags into a readable code (five groups of
        ' four hex digits); the same machine and flags always give the same code.
        Public Shared Function GetHardwareID(cpu As Boolean, hdd As Boolean, board As Boolean, bios As Boolean, mac As Boolean, os As Boolean) As String
            Dim facts As New Text.StringBuilder()
            If cpu Then facts.Append("CPU:").Append(CpuFacts())
            If hdd Then facts.Append("|HDD:").Append(DiskFacts())
            If board Then facts.Append("|BOARD:").Append(Dmi("board_vendor", "board_name", "board_serial", "product_uuid"))
            If bios Then facts.Append("|BIOS:").Append(Dmi("bios_vendor", "bios_version", "bios_date"))
            If mac Then facts.Append("|MAC:").Append(MacFacts())
            If os Then facts.Append("|OS:").Append(ReadText("/etc/machine-id"))
            Dim hash As Byte() = Security.Cryptography.SHA256.Create().ComputeHash(Text.Encoding.UTF8.GetBytes(facts.ToString()))
            Dim hex As String = BitConverter.ToString(hash, 0, 10).Replace("-", "")
            Return String.Join("-", Enumerable.Range(0, 5).Select(Function(i) hex.Substring(i * 4, 4)))
        End Function

        Private Shared Function ReadText(path As String) As String
            Try
                Return If(IO.File.Exists(path), IO.File.ReadAllText(path).Trim(), "")
            Catch ex As Exception
                Return "" ' unreadable without rights (e.g. board_serial): left out
            End Try
        End Function

        ' Vendor, family, model, name and stepping of the first processor.
        Private Shared Function CpuFacts() As String
            If Not IO.File.Exists("/proc/cpuinfo") Then Return Environment.GetEnvironmentVariable("PROCESSOR_IDENTIFIER")
            Dim keys As String() = {"vendor_id", "cpu family", "model", "model name", "stepping"}
            Dim result As New List(Of String)
            For Each line As String In IO.File.ReadLines("/proc/cpuinfo")
                If line.Trim() = "" Then Exit For
                Dim parts As String() = line.Split(":"c)
                If parts.Length > 1 AndAlso keys.Contains(parts(0).Trim()) Then result.Add(line.Trim())
            Next
            Return String.Join(";", result)
        End Function

        Private Shared Function Dmi(ParamArray names As String()) As String
            Return String.Join(";", names.Select(Function(n) ReadText("/sys/class/dmi/id/" & n)))
        End Function

        ' Name, serial and model of each real (not virtual) block device.
        Private Shared Function DiskFacts() As String
            If Not IO.Directory.Exists("/sys/block") Then Return ""
            Return String.Join(";", IO.Directory.GetDirectories("/sys/block").OrderBy(Function(d) d).
                Where(Function(d) IO.Directory.Exists(d & "/device")).
                Select(Function(d) IO.Path.GetFileName(d) & "=" & ReadText(d & "/serial") & ReadText(d & "/device/serial") & "/" & ReadText(d & "/device/model")))
        End Function

        ' Addresses of the network cards; on Linux only those backed by a device (no bridges,
        ' tunnels or other virtual interfaces, which come and go).
        Private Shared Function MacFacts() As String
            Dim linux As Boolean = IO.Directory.Exists("/sys/class/net")
            Return String.Join(";", Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces().
                Where(Function(n) n.NetworkInterfaceType <> Net.NetworkInformation.NetworkInterfaceType.Loopback AndAlso
                    (Not linux OrElse IO.Directory.Exists("/sys/class/net/" & n.Name & "/device"))).
                Select(Function(n) n.GetPhysicalAddress().ToString()).Where(Function(a) a.Trim("0"c) <> "").OrderBy(Function(a) a))
        End Function

    End Class

End Namespace
