' Collects machine identifiers through WMI queries, network interface enumeration and native
' calls, and also reads or writes short ASCII values in named streams attached to files, checks
' RSA signatures and does whole-file byte I/O. Each identifier reader caches its string in a
' shared field behind a shared loaded flag: the first call queries, and later calls return the
' cache. Failures collapse to an empty string. ReadMacAddress and ReadDriveSerial also add short
' hashes to _licenseFeatures and _driveHashes, so they must run before ContainsMacHash or
' ContainsDriveHash can answer true. ReadDiskId uses WMI only when ReadSmbiosData yields nothing.
Imports System.IO
Imports System.Management
Imports ResourceStrings

Namespace Licensing

Partial Friend Class HardwareLicenseProvider
	Inherits System.ComponentModel.LicenseProvider

	''' <summary>
	''' 2^30 and 2^31; WriteStreamValue passes the first and ReadStreamContent the second as the
	''' access argument to CreateFile.
	''' </summary>
	Private Const BitFlag30 As UInteger = 1073741824UI
	Private Const BitFlag31 As UInteger = 2147483648UI
	''' <summary>
	''' Hash set keyed and valued by the same string, filled by ReadDriveSerial; Hashtable.Add
	''' throws on a duplicate key, which ends that reader's scan through its outer Catch.
	''' </summary>
	Private Shared _driveHashes As Hashtable

	''' <summary>
	''' Any exception becomes 0; otherwise the result is the byte count written, or 33 when the
	''' write fails. Note the argument order differs from WriteStreamValue, which takes content
	''' first.
	''' </summary>
	Friend Shared Function TryWriteStreamValue(ByVal path As String, ByVal streamName As String, ByVal content As String) As UInteger
		Try
			Dim res As UInteger = WriteStreamValue(content, path, streamName)
			Return res
		Catch
			Return 0
		End Try
	End Function

	''' <summary>
	''' Returns an empty string whenever ReadStreamContent throws, including when the stream cannot
	''' be opened.
	''' </summary>
	Friend Shared Function ReadStreamValue(ByVal path As String, ByVal streamName As String) As String
		Try
			Dim res As String = ReadStreamContent(path, streamName)
			Return res
		Catch
			Return ""
		End Try
	End Function

	''' <summary>
	''' Loads the key from XML into a ProductLicense of the given size; FromXmlString errors reach
	''' the caller because nothing here catches them.
	''' </summary>
	Friend Shared Function CreateRsaVerifier(ByVal xml As String, ByVal keySize As Integer) As ProductLicense
		Dim rsaProvider As ProductLicense = New ProductLicense(keySize)
		rsaProvider.FromXmlString(xml)
		Return rsaProvider
	End Function

	Friend Shared Function VerifyRsaSignature(ByVal verifier As ProductLicense, ByVal data As Byte(), ByVal signature As Byte()) As Boolean
		Return verifier.PNXvfGmmRY(data, signature)
	End Function

	''' <summary>
	''' Loops because Read may return fewer bytes than asked; each pass advances the offset and
	''' shrinks the remaining count. An empty file gives an empty array. A length above
	''' Integer.MaxValue makes CInt throw OverflowException.
	''' </summary>
	Friend Shared Function ReadAllBytes(ByVal path As String) As Byte()
		Dim array As Byte()
		Using fileStream As FileStream = New FileStream(path, FileMode.Open, FileAccess.Read, FileShare.Read)
			Dim num As Integer = 0
			Dim length As Long = fileStream.Length
			Dim num2 As Integer = CInt(length)
			array = New Byte(num2 - 1) {}

			While num2 > 0
				Dim num3 As Integer = fileStream.Read(array, num, num2)
				num += num3
				num2 -= num3
			End While
		End Using

		Return array
	End Function

	''' <summary>
	''' FileMode.Create truncates an existing file or creates it; FileShare.Read lets others read it
	''' while it is open.
	''' </summary>
	Public Shared Sub WriteAllBytes(ByVal path As String, ByVal data As Byte())
		Using fileStream As FileStream = New FileStream(path, FileMode.Create, FileAccess.Write, FileShare.Read)
			fileStream.Write(data, 0, data.Length)
		End Using
	End Sub

	''' <summary>
	''' Opens the path joined to streamName by a table string, sizes the buffer from GetFileSize,
	''' reads it in one ReadFile call and decodes it as ASCII. A handle of UInteger.MaxValue counts
	''' as failure and is raised with the path, which ReadStreamValue turns into an empty string.
	''' </summary>
	Private Shared Function ReadStreamContent(ByVal path As String, ByVal streamName As String) As String
		Dim num As UInteger = CreateFile(path & StringTable.lORG8aJPA0(3406) & streamName, BitFlag31, 1, IntPtr.Zero, 3, 0, IntPtr.Zero)

		If num <> UInteger.MaxValue Then
			Dim size As UInteger = GetFileSize(num, IntPtr.Zero)
			' A zero-size stream gives an empty array and so an empty string.
			Dim array As Byte() = New Byte(CLng(size) - 1) {}
			Dim p As UInteger = 0

			ReadFile(num, array, size, p, IntPtr.Zero)
			CloseHandle(num)
			Return System.Text.Encoding.ASCII.GetString(array, 0, array.Length)
		End If

		Throw New Exception(path)
	End Function

	''' <summary>
	''' ASCII encoding turns non-ASCII characters into single replacement bytes. The result is the
	''' count WriteFile reports through p, or 33 when WriteFile returns False. The handle is closed
	''' before the result is checked.
	''' </summary>
	Private Shared Function WriteStreamValue(ByVal content As String, ByVal path As String, ByVal streamName As String) As UInteger
		Dim p As UInteger = 0
		Dim bytes As Byte() = System.Text.Encoding.ASCII.GetBytes(content)
		Dim handle As UInteger = CreateFile(path & StringTable.lORG8aJPA0(3406) & streamName, BitFlag30, 2, IntPtr.Zero, 2, 0, IntPtr.Zero)

		Dim flag As Boolean = WriteFile(handle, bytes, CUInt(bytes.Length), p, IntPtr.Zero)

		CloseHandle(handle)

		If Not flag Then
			Return 33
		End If

		Return p
	End Function

	''' <summary>
	''' Takes the first non-empty value of one property across all instances of a WMI class.
	''' Per-instance exceptions are ignored so one bad instance does not stop the scan. _hasSeats is
	''' set even when the query throws, so a failed query is never retried.
	''' </summary>
	Private Shared Function ReadSerialNumber() As String
		If Not _hasSeats Then
			Try
				Dim text As String = String.Empty

				Dim managementClass As ManagementClass = New ManagementClass(StringTable.lORG8aJPA0(3412))

				Dim instances As ManagementObjectCollection = managementClass.GetInstances()

				For Each item As ManagementObject In instances

					If text = String.Empty Then

						Try
							text = item.Properties(StringTable.lORG8aJPA0(3446)).Value.ToString()

							If text.Length = 0 Then
								text = String.Empty
							Else
								Exit For
							End If
						Catch
						End Try
					End If
				Next

				_cachedSerialNumber = text
			Catch

			End Try

			_hasSeats = True
		End If

		' In VB a Nothing string compares equal to String.Empty, so this turns a never-assigned
		' cache into an empty string.
		If _cachedSerialNumber = String.Empty Then
			_cachedSerialNumber = ""
		End If

		Return _cachedSerialNumber
	End Function

	''' <summary>
	''' Fetches one WMI class once and concatenates the first value of three properties. Any
	''' property that fails contributes an empty string, so the result can be partial. The flag is
	''' set before the query, so a throw leaves the value empty for good.
	''' </summary>
	Private Shared Function ReadBoardId() As String
		If Not _boardIdLoaded Then
			_boardIdLoaded = True

			Try
				Dim managementObjectCollection As ManagementObjectCollection = QueryManagementClass(StringTable.lORG8aJPA0(3472))

				_cachedBoardId = ReadFirstPropertyValue(managementObjectCollection, StringTable.lORG8aJPA0(3506)) & ReadFirstPropertyValue(managementObjectCollection, StringTable.lORG8aJPA0(3524)) & ReadFirstPropertyValue(managementObjectCollection, StringTable.lORG8aJPA0(3552))
			Catch

			End Try

			If _cachedBoardId = String.Empty Then
				_cachedBoardId = ""
			End If
		End If

		Return _cachedBoardId
	End Function

	''' <summary>
	''' Prefers the hex string from ReadSmbiosData. Only when that is empty does it scan WMI for the
	''' first instance whose boolean property is True and whose second property is non-empty. That
	''' value is upper-cased and has the table string that ReadStreamContent places between path and
	''' stream name removed.
	''' </summary>
	Private Shared Function ReadDiskId() As String
		If Not _diskIdLoaded Then
			Try
				Dim text As String = ReadSmbiosData()

				If text.Length = 0 Then
					text = String.Empty

					Dim managementClass As ManagementClass = New ManagementClass(StringTable.lORG8aJPA0(3580))

					Dim instances As ManagementObjectCollection = managementClass.GetInstances()

					For Each item As ManagementObject In instances
						If Not (text = String.Empty) Then Exit For

						Try
							' DirectCast requires the property to box a Boolean; any other type
							' throws and the inner Catch skips that instance.
							If item.Item(StringTable.lORG8aJPA0(3650)) IsNot Nothing AndAlso DirectCast(item.Item(StringTable.lORG8aJPA0(3650)), Boolean) AndAlso item.Item(StringTable.lORG8aJPA0(3672)) IsNot Nothing AndAlso Not item.Item(StringTable.lORG8aJPA0(3672)).ToString().Length <= 0 Then
								text = item.Item(StringTable.lORG8aJPA0(3672)).ToString().ToUpper()
								text = text.Replace(StringTable.lORG8aJPA0(3406), "")
							End If
						Catch
						End Try
					Next
				End If

				_cachedDiskId = text
			Catch

			End Try

			_diskIdLoaded = True
		End If

		If _cachedDiskId = String.Empty Then
			_cachedDiskId = ""
		End If

		Return _cachedDiskId
	End Function

	''' <summary>
	''' ReadMacAddress adds to _licenseFeatures, so this returns False for every hash until that
	''' reader has run.
	''' </summary>
	Friend Shared Function ContainsMacHash(ByVal hash As String) As Boolean
		If _licenseFeatures.Contains(hash) Then
			Return True
		Else
			Return False
		End If
	End Function

	''' <summary>
	''' Walks Ethernet-type interfaces that support IPv4. Each one with an address adds a two-byte
	''' hash to _licenseFeatures. Among those whose address also appears in the WMI list, the one
	''' with the lowest IPv4 interface index wins. The winner is returned as separated hex pairs and
	''' cached under _isRevoked.
	''' </summary>
	Private Shared Function ReadMacAddress() As String
		If Not _isRevoked Then
			Try
				Dim list As List(Of String) = New List(Of String)()

				Dim managementObjectSearcher As ManagementObjectSearcher = New ManagementObjectSearcher(StringTable.lORG8aJPA0(3696))

				For Each item As ManagementObject In managementObjectSearcher.Get()
					If item(StringTable.lORG8aJPA0(3924)).ToString().Contains(StringTable.lORG8aJPA0(3950)) Then
						' Entries are later compared with PhysicalAddress.ToString output by exact
						' string equality, so only entries in that same form can match.
						Dim text As String = item(StringTable.lORG8aJPA0(3962)).ToString().Replace(StringTable.lORG8aJPA0(3406), "")
						list.Add(text)
					End If
				Next

				Dim empty As [String] = String.Empty

				Dim text2 As [String] = ""

				Dim num As Integer = Integer.MaxValue

				For Each item2 As System.Net.NetworkInformation.NetworkInterface In System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
					If item2.NetworkInterfaceType = System.Net.NetworkInformation.NetworkInterfaceType.Ethernet OrElse item2.NetworkInterfaceType = System.Net.NetworkInformation.NetworkInterfaceType.FastEthernetFx OrElse item2.NetworkInterfaceType = System.Net.NetworkInformation.NetworkInterfaceType.FastEthernetT Then
						If item2.Supports(System.Net.NetworkInformation.NetworkInterfaceComponent.IPv4) Then
							Dim text3 As [String] = item2.GetPhysicalAddress().ToString()

							If text3 IsNot Nothing AndAlso text3.Length > 0 Then
								empty = ""

								If text3.Length > 0 Then
									' Splits the digits into pairs joined by a table string; for
									' example, twelve digits give six pairs and five separators.
									' An odd trailing digit is dropped by the integer division.
									For i As Integer = 0 To text3.Length \ 2 - 1
										If i > 0 Then empty &= StringTable.lORG8aJPA0(1530)
										empty &= text3.Substring(i * 2, 2)
									Next

									' The hash is byte 3 followed by byte 11 of the table
									' function's output over the UTF-16 bytes of the formatted
									' address, each formatted with a table format string. Indexing
									' byte 11 needs at least twelve output bytes.
									Dim array As Byte() = StringTable.S9rGEhErtV(System.Text.Encoding.Unicode.GetBytes(empty))

									Dim text4 As [String] = array(3).ToString(StringTable.lORG8aJPA0(3196))
									text4 &= array(11).ToString(StringTable.lORG8aJPA0(3196))
									' A second interface producing the same hash makes Add throw,
									' which jumps to the outer Catch and leaves the cached address
									' empty.
									_licenseFeatures.Add(text4, text4)
								End If
							End If

							If list.Contains(text3) Then
								Dim iPv4Properties As System.Net.NetworkInformation.IPv4InterfaceProperties = item2.GetIPProperties().GetIPv4Properties()

								' Strict less-than keeps the earlier interface when two indexes
								' tie.
								If iPv4Properties IsNot Nothing AndAlso iPv4Properties.Index < num Then
									num = iPv4Properties.Index
									text2 = text3
								End If
							End If
						End If
					End If
				Next

				' Same pair formatting as above, now applied to the chosen address.
				empty = ""
				If text2.Length > 0 Then
					For j As Integer = 0 To text2.Length \ 2 - 1
						If j > 0 Then empty &= StringTable.lORG8aJPA0(1530)
						empty &= text2.Substring(j * 2, 2)
					Next
					_cachedMacAddress = empty
				Else
					_cachedMacAddress = ""
				End If

			Catch
				_cachedMacAddress = ""
			End Try

			' Set after the Try, so both a result and a failure are cached.
			_isRevoked = True

			If _cachedMacAddress = String.Empty Then
				_cachedMacAddress = ""
			End If
		End If

		Return _cachedMacAddress
	End Function

	''' <summary>
	''' ToString on a null property throws and the Catch moves on to the next instance. The first
	''' instance with a non-null value therefore wins, even if that value is empty. A failure of the
	''' query itself yields an empty string.
	''' </summary>
	Friend Shared Function QueryFirstProperty(ByVal className As String, ByVal propertyName As String) As String
		Dim text As New String("".ToCharArray())

		Try
			Dim managementClass As ManagementClass = New ManagementClass(className)

			Dim instances As ManagementObjectCollection = managementClass.GetInstances()

			For Each item As ManagementObject In instances
				If text = "" Then
					Try
						text = item(propertyName).ToString()
						Exit For
					Catch
						text = ""
					End Try
				End If
			Next
		Catch
			text = ""
		End Try

		Return text
	End Function

	''' <summary>
	''' Same first-value rule as QueryFirstProperty, but over an already fetched collection, so one
	''' query can feed several property reads.
	''' </summary>
	Friend Shared Function ReadFirstPropertyValue(ByVal collection As ManagementObjectCollection, ByVal propertyName As String) As String
		Dim text As New String("".ToCharArray())

		Try
			For Each item As ManagementObject In collection

				If text = "" Then
					Try
						text = item(propertyName).ToString()
						Exit For
					Catch
						text = ""
					End Try
				End If
			Next
		Catch
			text = ""
		End Try

		Return text
	End Function

	''' <summary>
	''' WMI exceptions propagate; the readers that call this wrap it in Try.
	''' </summary>
	Friend Shared Function QueryManagementClass(ByVal className As String) As ManagementObjectCollection
		Dim managementClass As ManagementClass = New ManagementClass(className)
		Dim instances As ManagementObjectCollection = managementClass.GetInstances()
		Return instances
	End Function

	''' <summary>
	''' Concatenates four properties of one WMI class; the first shares its table index with a
	''' ReadBoardId property. The flag is set first, so a throw caches an empty string.
	''' </summary>
	Private Shared Function ReadUuid() As String
		If Not _hasFeatures Then
			Try
				_hasFeatures = True

				Dim managementObjectCollection As ManagementObjectCollection = QueryManagementClass(StringTable.lORG8aJPA0(3986))

				_cachedUuid = ReadFirstPropertyValue(managementObjectCollection, StringTable.lORG8aJPA0(3524)) & ReadFirstPropertyValue(managementObjectCollection, StringTable.lORG8aJPA0(4010)) & ReadFirstPropertyValue(managementObjectCollection, StringTable.lORG8aJPA0(4048)) & ReadFirstPropertyValue(managementObjectCollection, StringTable.lORG8aJPA0(4074))
			Catch
				_cachedUuid = ""
			End Try
		End If

		Return _cachedUuid
	End Function

	Private Shared Function ReadMotherboardName() As String
		If Not _isEvaluation Then
			Try
				_isEvaluation = True

				_cachedMotherboardName = QueryFirstProperty(StringTable.lORG8aJPA0(4092), StringTable.lORG8aJPA0(3552))
			Catch
				_cachedMotherboardName = ""
			End Try
		End If

		Return _cachedMotherboardName
	End Function

	''' <summary>
	''' Collects a key property from instances of a first WMI search whose type property is neither
	''' of two excluded table values. It then returns the trimmed value of the first instance in a
	''' second search whose matching property equals a key. A match that is empty or starts with
	''' character 31 ends that pass, and the next key is tried. Only a hit is cached. Otherwise the
	''' flag is already set, so later calls return the empty string.
	''' </summary>
	Private Shared Function ReadDeviceSerial() As String
		If _deviceSerialLoaded Then
			Return _cachedDeviceSerial
		End If
		_deviceSerialLoaded = True
		_cachedDeviceSerial = ""

		Try
			Dim arrayList As ArrayList = New ArrayList()

			Dim managementObjectSearcher As ManagementObjectSearcher = New ManagementObjectSearcher(StringTable.lORG8aJPA0(4138))

			For Each item As ManagementObject In managementObjectSearcher.Get()

				If item(StringTable.lORG8aJPA0(4200)) IsNot Nothing AndAlso item(StringTable.lORG8aJPA0(4220)) IsNot Nothing AndAlso item(StringTable.lORG8aJPA0(4220)).ToString() <> StringTable.lORG8aJPA0(4250) AndAlso item(StringTable.lORG8aJPA0(4220)).ToString() <> StringTable.lORG8aJPA0(4260) Then arrayList.Add(item(StringTable.lORG8aJPA0(4200)).ToString())
			Next
			managementObjectSearcher = New ManagementObjectSearcher(StringTable.lORG8aJPA0(4272))

			Dim managementObjectCollection As ManagementObjectCollection = managementObjectSearcher.Get()

			For Each item2 As [String] In arrayList

				For Each item3 As ManagementObject In managementObjectCollection

					If item3(StringTable.lORG8aJPA0(4342)) IsNot Nothing Then
						Dim text As [String] = item3(StringTable.lORG8aJPA0(4342)).ToString()
						If text = item2 AndAlso item3(StringTable.lORG8aJPA0(3552)) IsNot Nothing Then
							Dim obj As Object = item3(StringTable.lORG8aJPA0(3552))
							If obj Is Nothing OrElse obj.ToString() = [String].Empty OrElse obj.ToString()(0) = System.Convert.ToChar(31) Then
								Exit For
							End If

							_cachedDeviceSerial = obj.ToString().Trim()

							Return _cachedDeviceSerial
						End If
					End If
				Next
			Next
		Catch
			_cachedDeviceSerial = ""
		End Try

		Return ""
	End Function

	Friend Shared Function ContainsDriveHash(ByVal hash As String) As Boolean
		If _driveHashes.Contains(hash) Then
			Return True
		Else
			Return False
		End If
	End Function

	''' <summary>
	''' Same two-search join as ReadDeviceSerial, but trimmed non-empty values are first stored per
	''' key in a dictionary, where a repeated key overwrites the earlier entry. Every matched value
	''' adds a two-byte hash to _driveHashes, computed as in ReadMacAddress, and the first matched
	''' value becomes the result in _activationCode.
	''' </summary>
	Private Shared Function ReadDriveSerial() As String
		If _driveSerialLoaded Then Return _activationCode

		_driveSerialLoaded = True
		_activationCode = ""
		' Records that the first match has been taken; later matches only contribute hashes.
		Dim flag As Boolean = False

		Try
			Dim arrayList As ArrayList = New ArrayList()

			Dim dictionary As Dictionary(Of [String], [String]) = New Dictionary(Of [String], [String])()

			Dim managementObjectSearcher As ManagementObjectSearcher = New ManagementObjectSearcher(StringTable.lORG8aJPA0(4138))

			For Each item As ManagementObject In managementObjectSearcher.Get()

				If item(StringTable.lORG8aJPA0(4200)) IsNot Nothing AndAlso item(StringTable.lORG8aJPA0(4220)) IsNot Nothing AndAlso item(StringTable.lORG8aJPA0(4220)).ToString() <> StringTable.lORG8aJPA0(4250) AndAlso item(StringTable.lORG8aJPA0(4220)).ToString() <> StringTable.lORG8aJPA0(4260) Then
					arrayList.Add(item(StringTable.lORG8aJPA0(4200)).ToString())

					If item(StringTable.lORG8aJPA0(3552)) IsNot Nothing AndAlso item(StringTable.lORG8aJPA0(3552)).ToString().Trim().Length > 0 Then dictionary(item(StringTable.lORG8aJPA0(4200)).ToString()) = item(StringTable.lORG8aJPA0(3552)).ToString().Trim()
				End If
			Next
			managementObjectSearcher = New ManagementObjectSearcher(StringTable.lORG8aJPA0(4272))

			Dim managementObjectCollection As ManagementObjectCollection = managementObjectSearcher.Get()

			For Each item2 As [String] In arrayList

				For Each item3 As ManagementObject In managementObjectCollection

					If item3(StringTable.lORG8aJPA0(4342)) IsNot Nothing Then
						Dim text As [String] = item3(StringTable.lORG8aJPA0(4342)).ToString()
						If (text = item2) AndAlso dictionary.ContainsKey(text) Then
							Dim array As Byte() = StringTable.S9rGEhErtV(System.Text.Encoding.Unicode.GetBytes(dictionary(text)))

							Dim text2 As [String] = array(3).ToString(StringTable.lORG8aJPA0(3196))
							text2 &= array(11).ToString(StringTable.lORG8aJPA0(3196))
							_driveHashes.Add(text2, text2)

							If Not flag Then
								flag = True
								_activationCode = dictionary(text)
							End If
						End If
					End If
				Next
			Next
		Catch

		End Try

		' A throw after the first match still returns that match, because flag and _activationCode
		' were set before it.
		If flag Then Return _activationCode
		Return ""
	End Function

	''' <summary>
	''' Picks the first instance whose name property is non-null, does not contain a table substring
	''' and whose type property is neither excluded value. A cleared candidate lets the scan
	''' continue. The result keeps only the text after the last backslash, so "A\B\C" becomes "C".
	''' </summary>
	Private Shared Function ReadDeviceName() As String
		If Not _deviceNameLoaded Then
			_deviceNameLoaded = True

			Try
				Dim text As String = String.Empty

				Dim managementClass As ManagementClass = New ManagementClass(StringTable.lORG8aJPA0(4352))

				Dim instances As ManagementObjectCollection = managementClass.GetInstances()

				For Each item As ManagementObject In instances

					Try

						If (text = String.Empty) AndAlso (item.Properties(StringTable.lORG8aJPA0(4386)) IsNot Nothing) AndAlso (item.Properties(StringTable.lORG8aJPA0(4386)).Value IsNot Nothing) Then
							text = item.Properties(StringTable.lORG8aJPA0(4386)).Value.ToString()

							If text.Length > 0 AndAlso text.IndexOf(StringTable.lORG8aJPA0(4412)) >= 0 Then text = ""

							If (item.Properties(StringTable.lORG8aJPA0(4220)) IsNot Nothing) AndAlso item.Properties(StringTable.lORG8aJPA0(4220)).Value IsNot Nothing Then
								If item.Properties(StringTable.lORG8aJPA0(4220)).Value.ToString() = StringTable.lORG8aJPA0(4250) Then
									text = ""
								End If

								If item.Properties(StringTable.lORG8aJPA0(4220)).Value.ToString() = StringTable.lORG8aJPA0(4260) Then
									text = ""
								End If
							End If

							If text.Length = 0 Then
								text = String.Empty
							Else
								Exit For
							End If
						End If
					Catch
					End Try
				Next

				If text = String.Empty Then text = ""
				_cachedDeviceName = text

				If _cachedDeviceName.Length > 0 Then
					' Split returns at least one element, so the last index exists even when there
					' is no backslash.
					Dim array As String() = _cachedDeviceName.Split("\"c)
					_cachedDeviceName = array(array.Length - 1)
				End If
			Catch

				_cachedDeviceName = ""
			End Try
		End If

		Return _cachedDeviceName
	End Function

	''' <summary>
	''' Allocates unmanaged memory the size of RawSmbiosData and calls GetAdaptersInfo. On result
	''' 111 it reallocates to size as it stands and calls again. On 0 it marshals the buffer into
	''' RawSmbiosData and hex-formats Data bytes. Any exception yields an empty string.
	''' </summary>
	Friend Shared Function ReadSmbiosData() As String
		Dim text As String = String.Empty

		Try
			Dim size As Long = System.Runtime.InteropServices.Marshal.SizeOf(GetType(RawSmbiosData))

			Dim ptr As IntPtr = System.Runtime.InteropServices.Marshal.AllocHGlobal(New IntPtr(size))

			Dim num As Integer = GetAdaptersInfo(ptr, size)

			If num = 111 Then
				ptr = System.Runtime.InteropServices.Marshal.ReAllocHGlobal(ptr, New IntPtr(size))
				num = GetAdaptersInfo(ptr, size)
			End If

			If num = 0 Then
				Dim intPtr As IntPtr = ptr
				Dim info As RawSmbiosData = CType(System.Runtime.InteropServices.Marshal.PtrToStructure(intPtr, GetType(RawSmbiosData)), RawSmbiosData)

				' Style sets how many Data bytes are formatted; a Style of 0 gives an empty
				' string, which makes ReadDiskId fall back to WMI.
				For i As Integer = 0 To CLng(info.Style) - 1
					text &= info.Data(i).ToString(StringTable.lORG8aJPA0(3196))
				Next

				System.Runtime.InteropServices.Marshal.FreeHGlobal(ptr)
			Else
				System.Runtime.InteropServices.Marshal.FreeHGlobal(ptr)
			End If
		Catch
		End Try

		If text = String.Empty Then
			text = ""
		End If

		Return text
	End Function

	Private _revision As UInteger = 1UI

	Public Sub New()
	End Sub

	Friend Shared Function AlwaysAllowOne() As Boolean
		Return True
	End Function

	Friend Shared Function NeverAllowOne() As Boolean
		Return False
	End Function

	Friend Shared Function AlwaysAllowTwo() As Boolean
		Return True
	End Function

	Friend Shared Function NeverAllowTwo() As Boolean
		Return False
	End Function

	Friend Shared Function AlwaysAllowThree() As Boolean
		Return True
	End Function

	Friend Shared Function NeverAllowThree() As Boolean
		Return False
	End Function

End Class

End Namespace
