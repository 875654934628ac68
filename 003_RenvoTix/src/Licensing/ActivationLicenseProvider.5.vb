' Collects hardware identifiers for licensing from WMI classes, the network interface list, native
' adapter information and named file streams, and caches each result in shared fields. Each getter
' runs its query once, sets its Loaded flag, and then returns the cached string on every later
' call, turning failures and Nothing into empty strings rather than exceptions. Two getters also
' record two-byte hash fragments of adapter or controller values in shared Hashtables, which the
' IsKnown functions later check. So a getter must run before the matching IsKnown check is
' meaningful.
Imports RenvoTix
Imports System.ComponentModel
Imports System.IO
Imports System.Management
Imports System.Net.NetworkInformation
Imports System.Runtime.InteropServices
Imports Resources2

Namespace Global.Licensing
Partial Friend Class ActivationLicenseProvider
    Inherits LicenseProvider

    ''' <summary>
    ''' GenericWriteMask is the desired-access value WriteStreamText passes to CreateFile, and
    ''' TopBitMask, which has only the highest bit set, is the one ReadStreamText passes.
    ''' </summary>
    Private Const GenericWriteMask As UInt32 = 1073741824UI
    Private Const TopBitMask As UInt32 = 2147483648UI

    ''' <summary>
    ''' Each cached value is paired with a Loaded flag, and once the flag is set the getter never
    ''' queries again, even if the first query failed; because the fields are Shared, every provider
    ''' instance sees the same results for the life of the process.
    ''' </summary>
    Private Shared _cachedLicenseKeyLoaded As Boolean
    Private Shared _overrideLicenseKeyLoaded As Boolean
    Private Shared _adapterAddress As String
    Private Shared _adapterAddressLoaded As Boolean
    Private Shared _primaryMacAddress As String
    Private Shared _primaryMacAddressLoaded As Boolean
    ''' <summary>
    ''' Keys and values are the same hash-fragment string; GetPrimaryMacAddress fills the table and
    ''' IsKnownMacHash reads it.
    ''' </summary>
    Private Shared _macAddressHashes As Hashtable
    Private Shared _boardInfo As String
    Private Shared _boardInfoLoaded As Boolean
    Private Shared _systemSerial As String
    Private Shared _systemSerialLoaded As Boolean
    Private Shared _storedLicenseKeyLoaded As Boolean
    ''' <summary>
    ''' Filled by GetControllerMacAddress and read by IsKnownControllerHash, with the same
    ''' key-equals-value layout.
    ''' </summary>
    Private Shared _controllerMacHashes As Hashtable
    Private Shared _controllerMacAddress As String
    Private Shared _controllerMacAddressLoaded As Boolean
    Private Shared _diskSerial As String
    Private Shared _diskSerialLoaded As Boolean

    ''' <summary>
    ''' Reads the whole file into an array sized from the stream length; an empty file yields a
    ''' zero-length array and the loop body never runs.
    ''' </summary>
    Friend Shared Function ReadAllFileBytes(path As String) As Byte()
        Dim data As Byte()
        Using fs = New FileStream(path, FileMode.Open, FileAccess.Read, FileShare.Read)
            Dim index As Integer = 0
            Dim fileLength As Long = fs.Length
            ' With Visual Basic's default overflow checking, a file longer than Integer.MaxValue
            ' bytes makes this conversion throw before any read.
            Dim count As Integer = CType(fileLength, Integer)
            data = New Byte(count - 1) {}
            ' Read may return fewer bytes than requested, so the offset and the remaining count
            ' are advanced until the array is full.
            Do While count > 0
                Dim n As Integer = fs.Read(data, index, count)
                index += n
                count -= n
            Loop
        End Using
        Return data
    End Function

    ''' <summary>
    ''' FileMode.Create replaces any existing file, and FileShare.Read lets other readers open it
    ''' while it is written.
    ''' </summary>
    Public Shared Sub WriteAllFileBytes(path As String, data As Byte())
        Using fs = New FileStream(path, FileMode.Create, FileAccess.Write, FileShare.Read)
            fs.Write(data, 0, data.Length)
        End Using
    End Sub

    ''' <summary>
    ''' Opens the named stream of filePath, built as filePath, a separator from the string table and
    ''' streamName, and decodes its whole content as ASCII.
    ''' </summary>
    Private Shared Function ReadStreamText(filePath As String, streamName As String) As String
        Dim handle As UInteger = CreateFile(filePath + StringTable.GetString(28958) + streamName, TopBitMask, 1UI, IntPtr.Zero, 3UI, 0UI, IntPtr.Zero)
        ' A handle equal to UInteger.MaxValue counts as a failed open, and the function then
        ' throws an exception whose message is the path.
        If handle <> UInteger.MaxValue Then
            Dim fileSize As UInteger = GetFileSize(handle, IntPtr.Zero)
            ' A zero-length stream gives New Byte(-1), an empty array, so the function returns an
            ' empty string.
            Dim buffer As Byte() = New Byte(CLng(fileSize) - 1) {}
            Dim lpNumberOfBytesRead As UInteger = 0
            ReadFile(handle, buffer, fileSize, lpNumberOfBytesRead, IntPtr.Zero)
            CloseHandle(handle)
            ' ASCII decoding turns any byte above 127 into a question mark, so only 7-bit text
            ' round-trips through WriteStreamText and this function.
            Return System.Text.Encoding.ASCII.GetString(buffer, 0, buffer.Length)
        End If

        Throw New Exception(filePath)
    End Function

    ''' <summary>
    ''' Writes text as ASCII into the named stream, built the same way as in ReadStreamText, and
    ''' returns the byte count reported by WriteFile.
    ''' </summary>
    Private Shared Function WriteStreamText(text As String, filePath As String, streamName As String) As UInteger
        Dim lpNumberOfBytesWritten As UInteger = 0
        Dim bytes As Byte() = System.Text.Encoding.ASCII.GetBytes(text)
        Dim handle As UInteger = CreateFile(filePath + StringTable.GetString(28958) + streamName, GenericWriteMask, 2UI, IntPtr.Zero, 2UI, 0UI, IntPtr.Zero)
        Dim success As Boolean = WriteFile(handle, bytes, CUInt(bytes.Length), lpNumberOfBytesWritten, IntPtr.Zero)
        CloseHandle(handle)
        ' When WriteFile reports failure, the fixed value 33 comes back instead of a byte count.
        If success = False Then Return 33UI
        Return lpNumberOfBytesWritten
    End Function

    ''' <summary>
    ''' Returns the first non-empty value of one property across the instances of a WMI class,
    ''' computed once and then served from _cachedLicenseKey.
    ''' </summary>
    Private Shared Function GetPrimaryIdentifier() As String
        If _cachedLicenseKeyLoaded = False Then
            Try
                Dim value As String = String.Empty
                Dim mc As ManagementClass = New ManagementClass(StringTable.GetString(158192))
                Dim mo As ManagementObjectCollection = mc.GetInstances()
                For Each mo2 As ManagementObject In mo
                    If value = String.Empty Then
                        Try
                            ' An instance whose property is Nothing throws here; the inner Catch
                            ' swallows it, and the loop moves to the next instance.
                            value = mo2.Properties(StringTable.GetString(158226)).Value.ToString()

                            If value.Length = 0 Then
                                value = String.Empty
                            Else
                                Exit For
                            End If
                        Catch
                        End Try
                    End If
                Next

                _cachedLicenseKey = value
            Catch
            End Try

            ' The flag is set after the Try, so a failed query is still marked loaded and never
            ' retried.
            _cachedLicenseKeyLoaded = True
        End If

        ' In Visual Basic, a Nothing string compares equal to String.Empty, so this turns a
        ' never-assigned field into "".
        If _cachedLicenseKey = [String].Empty Then
            _cachedLicenseKey = ""
        End If

        Return _cachedLicenseKey
    End Function

    ''' <summary>
    ''' Concatenates three properties of the first instance of one WMI class; a missing property
    ''' contributes "" rather than failing the whole result.
    ''' </summary>
    Private Shared Function GetCombinedIdentifier() As String
        If _overrideLicenseKeyLoaded = False Then
            ' The flag is set before the query, so an exception from GetInstances still leaves the
            ' result fixed at "".
            _overrideLicenseKeyLoaded = True
            Try
                Dim moc As ManagementObjectCollection = GetInstances(StringTable.GetString(158252))
                _overrideLicenseKey = GetFirstCollectionValue(moc, StringTable.GetString(158286)) + GetFirstCollectionValue(moc, StringTable.GetString(1950)) + GetFirstCollectionValue(moc, StringTable.GetString(28508))
            Catch
            End Try

            If _overrideLicenseKey = String.Empty Then
                _overrideLicenseKey = ""
            End If
        End If

        Return _overrideLicenseKey
    End Function

    ''' <summary>
    ''' Prefers the native adapter-info result and falls back to WMI only when that result is empty.
    ''' </summary>
    Private Shared Function GetAdapterAddress() As String
        If _adapterAddressLoaded = False Then
            Try
                Dim address As String = GetAdapterInfoAddress()

                If address.Length = 0 Then
                    address = String.Empty
                    Dim mc As ManagementClass = New ManagementClass(StringTable.GetString(158304))
                    Dim mo As ManagementObjectCollection = mc.GetInstances()

                    For Each mo2 As ManagementObject In mo
                        If Not (address = String.Empty) Then Exit For
                        Try
                            ' Takes the first instance whose boolean property is True and whose
                            ' address property is non-empty, then uppercases it and removes the
                            ' separator string.
                            If mo2(StringTable.GetString(158374)) IsNot Nothing AndAlso CBool(mo2(StringTable.GetString(158374))) = True AndAlso mo2(StringTable.GetString(158396)) IsNot Nothing AndAlso mo2(StringTable.GetString(158396)).ToString().Length > 0 Then
                                address = mo2(StringTable.GetString(158396)).ToString().ToUpper()
                                address = address.Replace(StringTable.GetString(28958), "")
                            End If
                        Catch
                        End Try
                    Next
                End If

                _adapterAddress = address
            Catch
            End Try

            _adapterAddressLoaded = True
        End If

        If _adapterAddress = String.Empty Then
            _adapterAddress = ""
        End If

        Return _adapterAddress
    End Function

    ''' <summary>
    ''' Only meaningful after GetPrimaryMacAddress has filled _macAddressHashes.
    ''' </summary>
    Friend Shared Function IsKnownMacHash(macaddress As String) As Boolean
        If _macAddressHashes.Contains(macaddress) Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Gathers separator-free addresses from a WMI query, then walks Ethernet-type interfaces that
    ''' support IPv4. It records a hash fragment for each such interface and picks, among those also
    ''' found by the query, the one with the lowest IPv4 interface index.
    ''' </summary>
    Private Shared Function GetPrimaryMacAddress() As String
        If _primaryMacAddressLoaded = False Then
            Try
                Dim macAddresses As New List(Of String)
                Dim objMOS As New ManagementObjectSearcher(StringTable.GetString(158420))

                For Each objMO As ManagementObject In objMOS.[Get]()
                    ' Only objects whose first property contains a given substring contribute
                    ' their address, with separators removed so it matches
                    ' PhysicalAddress.ToString.
                    If objMO(StringTable.GetString(158648)).ToString().Contains(StringTable.GetString(158674)) = True Then
                        Dim aOutput As String = objMO(StringTable.GetString(158686)).ToString().Replace(StringTable.GetString(28958), "")
                        macAddresses.Add(aOutput)
                    End If
                Next

                Dim referenceMAC = ""
                Dim referenceIndex = Int32.MaxValue

                For Each n As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                    If n.NetworkInterfaceType = NetworkInterfaceType.Ethernet OrElse n.NetworkInterfaceType = NetworkInterfaceType.FastEthernetFx OrElse n.NetworkInterfaceType = NetworkInterfaceType.FastEthernetT Then
                        If n.Supports(NetworkInterfaceComponent.IPv4) Then
                            Dim nPhysicalAddr As String = n.GetPhysicalAddress().ToString()

                            If nPhysicalAddr IsNot Nothing AndAlso nPhysicalAddr.Length > 0 Then
                                Dim strStart As String = ""

                                If nPhysicalAddr.Length > 0 Then
                                    Dim strFormatted As Int32

                                    ' The address is split into two-character pairs joined by a
                                    ' separator; for example, twelve characters give pairs 0 to 5,
                                    ' and an odd final character is dropped by the integer
                                    ' division.
                                    For strFormatted = 0 To nPhysicalAddr.Length \ 2 - 1
                                        If strFormatted > 0 Then strStart &= StringTable.GetString(14290)
                                        strStart &= nPhysicalAddr.Substring(strFormatted * 2, 2)
                                    Next

                                    ' The fragment is bytes 3 and 11 of the hash, each formatted
                                    ' with the same table format string and appended in that
                                    ' order.
                                    Dim bStart As Byte() = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(strStart))
                                    Dim strHwid As String = bStart(3).ToString(StringTable.GetString(96254))
                                    strHwid &= bStart(11).ToString(StringTable.GetString(96254))
                                    ' Hashtable.Add throws on a key already present, so two
                                    ' interfaces with the same fragment land in the outer Catch
                                    ' and the result becomes "".
                                    _macAddressHashes.Add(strHwid, strHwid)
                                End If
                            End If

                            ' Ties keep the first interface seen, because only a strictly smaller
                            ' index replaces referenceMAC.
                            If macAddresses.Contains(nPhysicalAddr) Then
                                Dim ipInterface As IPv4InterfaceProperties = n.GetIPProperties().GetIPv4Properties()

                                If ipInterface IsNot Nothing AndAlso ipInterface.Index < referenceIndex Then
                                    referenceIndex = ipInterface.Index
                                    referenceMAC = nPhysicalAddr
                                End If
                            End If
                        End If
                    End If
                Next

                Dim stringStart As String = ""

                ' The chosen address is reformatted with the same pair-and-separator rule used for
                ' hashing.
                If referenceMAC.Length > 0 Then
                    Dim strFormatted As Int32

                    For strFormatted = 0 To referenceMAC.Length \ 2 - 1
                        If strFormatted > 0 Then stringStart &= StringTable.GetString(14290)
                        stringStart &= referenceMAC.Substring(strFormatted * 2, 2)
                    Next

                    _primaryMacAddress = stringStart
                Else
                    _primaryMacAddress = ""
                End If
            Catch
                ' Any failure in the whole search yields "", which is cached like a success.
                _primaryMacAddress = ""
            End Try

            _primaryMacAddressLoaded = True

            If _primaryMacAddress = String.Empty Then
                _primaryMacAddress = ""
            End If
        End If

        Return _primaryMacAddress
    End Function

    ''' <summary>
    ''' Returns the first instance's property as text, or "" when the class cannot be queried.
    ''' </summary>
    Friend Shared Function GetFirstInstanceValue(className As String, propertyName As String) As String
        Dim value As String = ""

        Try
            Dim mc As ManagementClass = New ManagementClass(className)
            Dim mo As ManagementObjectCollection = mc.GetInstances()

            For Each mm As ManagementObject In mo
                If value = "" Then
                    Try
                        ' A Nothing property throws, is caught and leaves "", so the loop tries
                        ' the next instance; an instance whose value is an empty string still hits
                        ' Exit For, so the result is "".
                        value = mm(propertyName).ToString()
                        Exit For
                    Catch
                        value = ""
                    End Try
                End If
            Next
        Catch
            value = ""
        End Try

        Return value
    End Function

    ''' <summary>
    ''' Same first-value rule as GetFirstInstanceValue, but over a collection the caller already
    ''' fetched, so several properties can be read from one query.
    ''' </summary>
    Friend Shared Function GetFirstCollectionValue(collection As ManagementObjectCollection, propertyName As String) As String
        Dim value As String = ""

        Try
            For Each m As ManagementObject In collection
                If value = "" Then
                    Try
                        value = m(propertyName).ToString()
                        Exit For
                    Catch
                        value = ""
                    End Try
                End If
            Next
        Catch
            value = ""
        End Try

        Return value
    End Function

    ''' <summary>
    ''' Does no error handling; callers wrap it in Try.
    ''' </summary>
    Friend Shared Function GetInstances(className As String) As ManagementObjectCollection
        Dim mc As ManagementClass = New ManagementClass(className)
        Dim instances As ManagementObjectCollection = mc.GetInstances()
        Return instances
    End Function

    ''' <summary>
    ''' Concatenates four properties of the first instance of one WMI class, in a fixed order.
    ''' </summary>
    Private Shared Function GetBoardInfo() As String
        If _boardInfoLoaded = False Then
            Try
                ' Setting the flag inside the Try before the query still marks the value loaded
                ' when the query throws; the Catch stores "".
                _boardInfoLoaded = True
                Dim moc As ManagementObjectCollection = GetInstances(StringTable.GetString(158710))
                _boardInfo = GetFirstCollectionValue(moc, StringTable.GetString(1950)) + GetFirstCollectionValue(moc, StringTable.GetString(158734)) + GetFirstCollectionValue(moc, StringTable.GetString(158772)) + GetFirstCollectionValue(moc, StringTable.GetString(96564))
            Catch
                _boardInfo = ""
            End Try
        End If

        Return _boardInfo
    End Function

    ''' <summary>
    ''' GetFirstInstanceValue already catches its own errors, so the outer Catch only guards the
    ''' string-table lookups.
    ''' </summary>
    Private Shared Function GetSystemSerial() As String
        If _systemSerialLoaded = False Then
            Try
                _systemSerialLoaded = True
                _systemSerial = GetFirstInstanceValue(StringTable.GetString(158798), StringTable.GetString(28508))
            Catch
                _systemSerial = ""
            End Try
        End If

        Return _systemSerial
    End Function

    ''' <summary>
    ''' Lists device IDs whose status-like property is neither of two excluded values, then looks in
    ''' a second query for the first object linked to one of those IDs that has a usable value, and
    ''' caches it trimmed.
    ''' </summary>
    Private Shared Function GetControllerAddress() As String
        If _storedLicenseKeyLoaded = True Then Return _storedLicenseKey
        _storedLicenseKeyLoaded = True
        _storedLicenseKey = ""

        Try
            Dim ControllerAddresses As ArrayList = New ArrayList()
            Dim objMOS2 As ManagementObjectSearcher = New ManagementObjectSearcher(StringTable.GetString(158844))

            For Each objMO2 As ManagementObject In objMOS2.[Get]()
                ' An object is kept only when its ID property is set and its second property
                ' exists and differs from both excluded strings.
                If objMO2(StringTable.GetString(3236)) IsNot Nothing AndAlso objMO2(StringTable.GetString(158906)) IsNot Nothing AndAlso objMO2(StringTable.GetString(158906)).ToString() <> StringTable.GetString(158936) AndAlso objMO2(StringTable.GetString(158906)).ToString() <> StringTable.GetString(158946) Then ControllerAddresses.Add(objMO2(StringTable.GetString(3236)).ToString())
            Next

            objMOS2 = New ManagementObjectSearcher(StringTable.GetString(158958))
            Dim MainAddresses As ManagementObjectCollection = objMOS2.[Get]()

            ' The order of IDs from the first query decides which match wins.
            For Each Addr As String In ControllerAddresses
                For Each objMO As ManagementObject In MainAddresses
                    If objMO(StringTable.GetString(159028)) IsNot Nothing Then
                        Dim MacAddress As String = objMO(StringTable.GetString(159028)).ToString()

                        If MacAddress = Addr AndAlso objMO(StringTable.GetString(28508)) IsNot Nothing Then
                            Dim objMARESULT As Object = objMO(StringTable.GetString(28508))

                            ' An empty value, or one starting with character code 31, ends the
                            ' inner loop for this ID, and the search moves on to the next ID.
                            If objMARESULT Is Nothing OrElse objMARESULT.ToString() = [String].Empty OrElse objMARESULT.ToString()(0) = Convert.ToChar(31) Then
                                Exit For
                            End If

                            _storedLicenseKey = objMARESULT.ToString().Trim()
                            Return _storedLicenseKey
                        End If
                    End If
                Next
            Next
        Catch
            _storedLicenseKey = ""
        End Try

        ' When no ID matches, "" is returned, and the cache stays at the "" set above.
        Return ""
    End Function

    ''' <summary>
    ''' Only meaningful after GetControllerMacAddress has filled _controllerMacHashes.
    ''' </summary>
    Friend Shared Function IsKnownControllerHash(macaddress As String) As Boolean
        If _controllerMacHashes.Contains(macaddress) Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Builds a map from each qualifying device ID to its trimmed value, then walks the second
    ''' query. It records a hash fragment for every matching ID and returns the value of the first
    ''' match.
    ''' </summary>
    Private Shared Function GetControllerMacAddress() As String
        If _controllerMacAddressLoaded = True Then Return _controllerMacAddress
        _controllerMacAddressLoaded = True
        _controllerMacAddress = ""
        Dim firstSuccess As Boolean = False

        Try
            Dim controllerDeviceIDs As New ArrayList()
            Dim deviceIDToMacAddress As New Dictionary(Of String, String)()
            Dim objSearch As New ManagementObjectSearcher(StringTable.GetString(158844))

            For Each objResult As ManagementObject In objSearch.Get()
                If objResult(StringTable.GetString(3236)) IsNot Nothing AndAlso objResult(StringTable.GetString(158906)) IsNot Nothing AndAlso objResult(StringTable.GetString(158906)).ToString() <> StringTable.GetString(158936) AndAlso objResult(StringTable.GetString(158906)).ToString() <> StringTable.GetString(158946) Then
                    controllerDeviceIDs.Add(objResult(StringTable.GetString(3236)).ToString())

                    ' IDs with a blank value are still listed but have no map entry, so they can
                    ' never match below.
                    If objResult(StringTable.GetString(28508)) IsNot Nothing AndAlso objResult(StringTable.GetString(28508)).ToString().Trim().Length > 0 Then
                        deviceIDToMacAddress(objResult(StringTable.GetString(3236)).ToString()) = objResult(StringTable.GetString(28508)).ToString().Trim()
                    End If
                End If
            Next

            objSearch = New ManagementObjectSearcher(StringTable.GetString(158958))
            Dim objResults As ManagementObjectCollection = objSearch.[Get]()

            For Each controllerDeviceID As String In controllerDeviceIDs
                For Each objResult As ManagementObject In objResults
                    If objResult(StringTable.GetString(159028)) IsNot Nothing Then
                        Dim deviceID As String = objResult(StringTable.GetString(159028)).ToString()

                        ' Every match adds a fragment, not only the first, so the table can hold
                        ' several entries.
                        If deviceID = controllerDeviceID AndAlso deviceIDToMacAddress.ContainsKey(deviceID) Then
                            Dim bMac As Byte() = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(deviceIDToMacAddress(deviceID)))
                            Dim bMainPath As String = bMac(3).ToString(StringTable.GetString(96254))
                            bMainPath &= bMac(11).ToString(StringTable.GetString(96254))
                            _controllerMacHashes.Add(bMainPath, bMainPath)

                            ' Only the first match becomes the cached result; later ones just add
                            ' hash fragments.
                            If firstSuccess = False Then
                                firstSuccess = True
                                _controllerMacAddress = deviceIDToMacAddress(deviceID)
                            End If
                        End If
                    End If
                Next
            Next
        Catch
        End Try

        ' An exception after the first match still returns that match, since firstSuccess is
        ' already True.
        If firstSuccess = True Then Return _controllerMacAddress
        Return ""
    End Function

    ''' <summary>
    ''' Takes the first instance whose path-like property is non-empty, does not contain a rejected
    ''' substring and does not carry either excluded status value, then keeps its last
    ''' backslash-separated segment.
    ''' </summary>
    Private Shared Function GetDiskSerial() As String
        If _diskSerialLoaded = False Then
            _diskSerialLoaded = True
            Try
                Dim tmpPhysical As String = String.Empty
                Dim mc As ManagementClass = New ManagementClass(StringTable.GetString(159038))
                Dim mo As ManagementObjectCollection = mc.GetInstances()

                For Each mo2 As ManagementObject In mo
                    Try
                        If tmpPhysical = String.Empty AndAlso mo2.Properties(StringTable.GetString(159072)) IsNot Nothing AndAlso mo2.Properties(StringTable.GetString(159072)).Value IsNot Nothing Then
                            tmpPhysical = mo2.Properties(StringTable.GetString(159072)).Value.ToString()

                            If tmpPhysical.Length > 0 Then
                                ' A rejected value is blanked, so the loop keeps looking instead
                                ' of exiting.
                                If tmpPhysical.IndexOf(StringTable.GetString(159098)) >= 0 Then
                                    tmpPhysical = ""
                                End If
                            End If

                            ' The status check runs after the substring check, and either one can
                            ' blank the candidate.
                            If mo2.Properties(StringTable.GetString(158906)) IsNot Nothing AndAlso mo2.Properties(StringTable.GetString(158906)).Value IsNot Nothing Then
                                If mo2.Properties(StringTable.GetString(158906)).Value.ToString() = StringTable.GetString(158936) Then tmpPhysical = ""
                                If mo2.Properties(StringTable.GetString(158906)).Value.ToString() = StringTable.GetString(158946) Then tmpPhysical = ""
                            End If

                            If tmpPhysical.Length = 0 Then
                                tmpPhysical = String.Empty
                            Else
                                Exit For
                            End If
                        End If
                    Catch
                    End Try
                Next

                If tmpPhysical = String.Empty Then tmpPhysical = ""
                _diskSerial = tmpPhysical

                If _diskSerial.Length > 0 Then
                    ' For example, "A\B\C" splits into three parts and keeps "C"; a value with no
                    ' backslash is kept whole.
                    Dim split As String() = _diskSerial.Split("\"c)
                    _diskSerial = split(split.Length - 1)
                End If
            Catch
                _diskSerial = ""
            End Try
        End If

        Return _diskSerial
    End Function

    ''' <summary>
    ''' Calls GetAdaptersInfo into an unmanaged buffer, reads only the first record and renders its
    ''' first Attributes bytes of Signature with a format string.
    ''' </summary>
    Friend Shared Function GetAdapterInfoAddress() As String
        Dim result = String.Empty

        Try
            Dim bufferSize As Long = Marshal.SizeOf(GetType(PathRecord))
            Dim buffer = Marshal.AllocHGlobal(New IntPtr(bufferSize))
            Dim errorCode = GetAdaptersInfo(buffer, bufferSize)

            ' When the first call returns 111, the buffer is resized to the current bufferSize and
            ' the call is retried once.
            If errorCode = 111 Then
                buffer = Marshal.ReAllocHGlobal(buffer, New IntPtr(bufferSize))
                errorCode = GetAdaptersInfo(buffer, bufferSize)
            End If

            If errorCode = 0 Then
                Dim p As IntPtr = buffer
                Dim info As PathRecord = CType(Marshal.PtrToStructure(p, GetType(PathRecord)), PathRecord)

                ' Attributes gives the number of Signature bytes to use; zero leaves the result
                ' empty.
                For index As Integer = 0 To info.Attributes - 1
                    result &= info.Signature(index).ToString(StringTable.GetString(96254))
                Next

                Marshal.FreeHGlobal(buffer)
            Else
                Marshal.FreeHGlobal(buffer)
            End If
        Catch
        End Try

        If result = String.Empty Then result = ""
        Return result
    End Function

    Private _state As UInteger = 1UI

    Public Sub New()
    End Sub

    ''' <summary>
    ''' These helpers return fixed values and read no state.
    ''' </summary>
    Friend Shared Function ConstantTrue1() As Boolean
        Return True
    End Function

    Friend Shared Function ConstantFalse1() As Boolean
        Return False
    End Function

    Friend Shared Function ConstantTrue2() As Boolean
        Return True
    End Function

    Friend Shared Function ConstantFalse2() As Boolean
        Return False
    End Function

    Friend Shared Function ConstantTrue3() As Boolean
        Return True
    End Function

    Friend Shared Function ConstantFalse3() As Boolean
        Return False
    End Function

    Partial Friend Class StorePaths
        ''' <summary>
        ''' Creating an instance calls CommonHelpers.Initialize right after the base constructor.
        ''' </summary>
        Sub New()
            MyBase.New()
            Global.[Shared].Utilities.CommonHelpers.Initialize()
        End Sub

        ''' <summary>
        ''' Shared string slots common to all instances; none is assigned in this class.
        ''' </summary>
        Friend Shared Path1 As String
        Friend Shared Path2 As String
        Friend Shared Path3 As String
        Friend Shared Path4 As String
        Friend Shared Path5 As String
        Friend Shared Path6 As String
        Friend Shared Path7 As String
        Friend Shared Path8 As String
        Friend Shared Path9 As String
        Friend Shared Path10 As String
        Friend Shared Path11 As String
        Friend Shared Path12 As String
        Friend Shared Path13 As String
        Friend Shared Path14 As String
        Friend Shared Path15 As String
        Friend Shared Path16 As String
        Friend Shared Path17 As String
        Friend Shared Path18 As String
        Friend Shared Path19 As String
        Friend Shared Path20 As String
        Friend Shared Path21 As String
        Friend Shared Path22 As String
        Friend Shared Path23 As String
        Friend Shared Path24 As String
        Friend Shared Path25 As String
        Friend Shared Path26 As String
        Friend Shared Path27 As String
        Friend Shared Path28 As String
        Friend Shared Path29 As String
        Friend Shared Path30 As String
        Friend Shared Path31 As String
        Friend Shared Path32 As String
        Friend Shared Path33 As String
        Friend Shared Path34 As String
        Friend Shared Path35 As String
        Friend Shared Path36 As String
        Friend Shared Path37 As String
        Friend Shared Path38 As String
        Friend Shared Path39 As String
        Friend Shared Path40 As String
    End Class

End Class
End Namespace
