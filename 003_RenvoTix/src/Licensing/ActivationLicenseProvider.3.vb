' Builds and caches activation license keys, and gives helpers for assembly metadata, the
' application path and user messages. BuildLicenseKey and ComposeKeyUnsynchronized assemble a key
' of six groups: an optional prefix group, then one group per seed. Each group comes either from a
' seed or from the key text built so far. When a cached key of at least 29 characters exists, both
' hand it to AssembleKey, which copies fixed slices of it instead of recomputing seeds. Both key
' builders lock the shared [SyncLock] object, so key construction and cache reads are serialized
' across threads. GetLicenseKey chooses the builder from GetKeyMode.
Imports RenvoTix
Imports System.ComponentModel
Imports System.Reflection
Imports System.IO
Imports System.Text

Namespace Global.Licensing
	Partial Friend Class ActivationLicenseProvider
		Inherits LicenseProvider

		''' <summary>
		''' Lock object shared by BuildLicenseKey and ComposeKeyUnsynchronized, so only one key is
		''' built at a time per process.
		''' </summary>
		Friend Shared [SyncLock] As Object
		''' <summary>
		''' Lazily filled by GetApplicationPath; stays Nothing after a failed lookup, so the next
		''' call tries again.
		''' </summary>
		Private Shared _applicationPath As String

		''' <summary>
		''' Maps the requested attribute type to the matching string on asm. Version returns the
		''' assembly version with two table strings removed, String returns the simple assembly
		''' name, and any other type returns "".
		''' </summary>
		Private Function GetAssemblyAttribute(ByVal asm As Assembly, ByVal attributeType As Type) As String
			Dim companyAttr As AssemblyCompanyAttribute
			Dim copyrightAttr As AssemblyCopyrightAttribute
			Dim descriptionAttr As AssemblyDescriptionAttribute
			Dim productAttr As AssemblyProductAttribute
			Dim titleAttr As AssemblyTitleAttribute
			Dim trademarkAttr As AssemblyTrademarkAttribute
			Dim asmVersion As Version

			Try
				If attributeType Is GetType(AssemblyCompanyAttribute) Then
					' Indexing (0) throws when the assembly lacks the attribute; the Catch below
					' turns that into "" for every branch.
					companyAttr = CType(asm.GetCustomAttributes(attributeType, False)(0), AssemblyCompanyAttribute)
					Return companyAttr.Company.ToString
				ElseIf attributeType Is GetType(AssemblyCopyrightAttribute) Then
					copyrightAttr = CType(asm.GetCustomAttributes(attributeType, False)(0), AssemblyCopyrightAttribute)
					Return copyrightAttr.Copyright.ToString
				ElseIf attributeType Is GetType(AssemblyDescriptionAttribute) Then
					descriptionAttr = CType(asm.GetCustomAttributes(attributeType, False)(0), AssemblyDescriptionAttribute)
					Return descriptionAttr.Description.ToString
				ElseIf attributeType Is GetType(AssemblyProductAttribute) Then
					productAttr = CType(asm.GetCustomAttributes(attributeType, False)(0), AssemblyProductAttribute)
					Return productAttr.Product.ToString
				ElseIf attributeType Is GetType(AssemblyTitleAttribute) Then
					titleAttr = CType(asm.GetCustomAttributes(attributeType, False)(0), AssemblyTitleAttribute)
					Return titleAttr.Title.ToString
				ElseIf attributeType Is GetType(AssemblyTrademarkAttribute) Then
					trademarkAttr = CType(asm.GetCustomAttributes(attributeType, False)(0), AssemblyTrademarkAttribute)
					Return trademarkAttr.Trademark.ToString
				ElseIf attributeType Is GetType(Version) Then
					asmVersion = asm.GetName.Version
					Return asmVersion.ToString.Replace(Resources2.StringTable.GetString(157828), "").Replace(Resources2.StringTable.GetString(157836), "")
				ElseIf attributeType Is GetType(String) Then
					Return asm.GetName.Name
				End If
			Catch
				Return ""
			End Try
			Return ""
		End Function

		''' <summary>
		''' Shows a message to the user without ever throwing: a reflected handler first, then a
		''' message box, then ReportFailure.
		''' </summary>
		Friend Shared Sub ShowMessage(ByVal message As String)
			Try
				Try
					' Scans every type in this assembly for one tagged with the given attribute
					' name. GetTypes can throw on load errors, and the inner Catch then drops to
					' the message box.
					Dim types As Type() = GetType(ActivationLicenseProvider).Assembly.GetTypes()
					For i As Integer = 0 To types.Length - 1
						For Each attr As Object In types(i).GetCustomAttributes(False)
							If attr.GetType().FullName = "tvgRYAlte3ilLnRmN7.O3FgHqFvfEw0Pj185a" Then
								' Target Nothing means a shared method on the tagged type is
								' invoked with the message as its single argument. Return on the
								' first match keeps the message box from showing as well.
								types(i).InvokeMember(Resources2.StringTable.GetString(157842), BindingFlags.InvokeMethod, Nothing, Nothing, New Object() {message})
								Return
							End If
						Next
					Next
				Catch
				End Try
				Try
					MessageBox.Show(message)
				Catch
					' Reached only when MessageBox.Show itself throws, for example with no
					' interactive desktop. The message is wrapped between two table strings.
					ReportFailure(Resources2.StringTable.GetString(157868) & message & Resources2.StringTable.GetString(157948))
				End Try
			Catch
			End Try
		End Sub

		Friend Shared Sub ReportFailure(ByVal message As String)
		End Sub

		''' <summary>
		''' Resolves the running executable's path once and caches it. Any exception returns ""
		''' without caching.
		''' </summary>
		Private Shared Function GetApplicationPath() As String
			Try
				If _applicationPath Is Nothing Then
					Dim asm As Assembly = Assembly.GetEntryAssembly()
					' GetEntryAssembly returns Nothing when the process was started by unmanaged
					' code, so the path is read from the OS instead.
					If asm Is Nothing Then
						Try
							' We need to use the Windows API's here to find the application file path.
							Dim sb As StringBuilder = New StringBuilder(260)
							' A null module handle asks for the path of the process's own
							' executable. 260 matches the classic Windows MAX_PATH buffer size.
							GetModuleFileName(IntPtr.Zero, sb, sb.Capacity)
							_applicationPath = Path.GetFullPath(sb.ToString())
						Catch
							Dim sFname As String = asm.EscapedCodeBase
							Dim u As Uri = New Uri(sFname)
							If u.Scheme = Resources2.StringTable.GetString(157978) Then
								_applicationPath = UriToLocalPath(sFname)
							Else
								_applicationPath = u.ToString()
							End If
						End Try
					Else
						' EscapedCodeBase is a URI. Only the scheme matching the table string is
						' turned into a local file path; any other scheme keeps the URI text.
						Dim sFname As String = asm.EscapedCodeBase
						Dim u As Uri = New Uri(sFname)
						If u.Scheme = Resources2.StringTable.GetString(157978) Then
							_applicationPath = UriToLocalPath(sFname)
						Else
							_applicationPath = u.ToString()
						End If
					End If
				End If
				Return _applicationPath

			Catch
				Return ""
			End Try
		End Function

		''' <summary>
		''' Adds Fragment back after LocalPath because Uri treats a '#' in a file name as the start
		''' of a fragment. For example, a file named "a#b.exe" would otherwise lose "#b.exe".
		''' </summary>
		Friend Shared Function UriToLocalPath(ByVal uriString As String) As String
			Dim uri As Uri = New Uri(uriString)
			Return uri.LocalPath + uri.Fragment
		End Function

		''' <summary>
		''' Builds the primary key, or rebuilds it from _cachedKeyPrimary when useCache is set. Each
		''' flag selects whether its group comes from a seed or from the key so far. The fallback
		''' groups are derived from all earlier groups, so changing any earlier group or the group
		''' order changes every later fallback group.
		''' </summary>
		Friend Shared Function BuildLicenseKey(ByVal useSeed1 As Boolean, ByVal useSeed2 As Boolean, ByVal useSeed3 As Boolean, ByVal useSeed4 As Boolean, ByVal usePrefix As Boolean, ByVal useSeed5 As Boolean, ByVal useCache As Boolean) As String
			SyncLock [SyncLock]
				Dim key As String
				Dim prefixBytes() As Byte
				Dim timebombdate As DateTime
				Dim e1() As Byte, e2() As Byte, e3() As Byte, e4() As Byte, e5() As Byte, e6() As Byte, e7() As Byte, e8() As Byte, e9() As Byte, e10() As Byte
				Dim bTimebombsEnabled As Boolean = False

				' 29 is the minimum length AssembleKey needs: its last slice is Substring(25, 4),
				' which reads up to index 28.
				If (useCache AndAlso _cachedKeyPrimary IsNot Nothing) AndAlso (_cachedKeyPrimary.Length >= 29) Then
					Return AssembleKey(_cachedKeyPrimary, useSeed1, useSeed2, useSeed3, useSeed4, usePrefix, useSeed5)
				End If
				key = ""

				If (usePrefix) Then
					' The prefix group is two bytes of the transformed prefix seed, at indices 3
					' and 11, each formatted with the same table format string and followed by the
					' group separator.
					prefixBytes = Resources2.StringTable.TransformBytes(System.Text.Encoding.Unicode.GetBytes(GetSeedPrefix()))
					key = prefixBytes(3).ToString(Resources2.StringTable.GetString(96254))
					key = key & prefixBytes(11).ToString(Resources2.StringTable.GetString(96254)) & Resources2.StringTable.GetString(14290)
				Else
					' Without a prefix, the key starts from a fixed table string, which is also
					' the input for the first fallback group.
					key = Resources2.StringTable.GetString(157990)
				End If

				If useSeed1 Then
					' timebombdate is set to DateTime.Now and compared with a fresh DateTime.Now,
					' and bTimebombsEnabled is not read later in this method.
					timebombdate = DateTime.Now
					bTimebombsEnabled = (DateTime.Now > timebombdate)
					e1 = Resources2.StringTable.TransformBytes(System.Text.Encoding.Unicode.GetBytes(GetSeed1()))
					key = key & e1(3).ToString(Resources2.StringTable.GetString(96254))
					key = key & e1(11).ToString(Resources2.StringTable.GetString(96254)) & Resources2.StringTable.GetString(14290)
				Else
					' Fallback group: encodes the key built so far as UTF-16 and transforms it.
					' The byte indices used here (6 and 7) must exist in the result, or an
					' uncaught IndexOutOfRangeException escapes the lock.
					e2 = Resources2.StringTable.TransformBytes(System.Text.Encoding.Unicode.GetBytes(key))
					key = key & e2(6).ToString(Resources2.StringTable.GetString(96254))
					key = key & e2(7).ToString(Resources2.StringTable.GetString(96254)) & Resources2.StringTable.GetString(14290)
				End If

				If useSeed2 Then
					e3 = Resources2.StringTable.TransformBytes(System.Text.Encoding.Unicode.GetBytes(GetSeed2()))
					key = key & e3(3).ToString(Resources2.StringTable.GetString(96254))
					key = key & e3(11).ToString(Resources2.StringTable.GetString(96254)) & Resources2.StringTable.GetString(14290)
				Else
					' Uses indices 15 and 7. The key so far must therefore transform to at least
					' 16 bytes.
					e4 = Resources2.StringTable.TransformBytes(System.Text.Encoding.Unicode.GetBytes(key))
					key = key & e4(15).ToString(Resources2.StringTable.GetString(96254))
					key = key & e4(7).ToString(Resources2.StringTable.GetString(96254)) & Resources2.StringTable.GetString(14290)
				End If

				If useSeed3 Then
					e5 = Resources2.StringTable.TransformBytes(System.Text.Encoding.Unicode.GetBytes(GetSeed3()))
					key = key & e5(3).ToString(Resources2.StringTable.GetString(96254))
					key = key & e5(11).ToString(Resources2.StringTable.GetString(96254)) & Resources2.StringTable.GetString(14290)
				Else
					e6 = Resources2.StringTable.TransformBytes(System.Text.Encoding.Unicode.GetBytes(key))
					key = key & e6(2).ToString(Resources2.StringTable.GetString(96254))
					key = key & e6(14).ToString(Resources2.StringTable.GetString(96254)) & Resources2.StringTable.GetString(14290)
				End If

				If useSeed4 Then
					e7 = Resources2.StringTable.TransformBytes(System.Text.Encoding.Unicode.GetBytes(GetSeed4()))
					key = key & e7(3).ToString(Resources2.StringTable.GetString(96254))
					key = key & e7(11).ToString(Resources2.StringTable.GetString(96254)) & Resources2.StringTable.GetString(14290)
				Else
					e8 = Resources2.StringTable.TransformBytes(System.Text.Encoding.Unicode.GetBytes(key))
					key = key & e8(1).ToString(Resources2.StringTable.GetString(96254))
					key = key & e8(9).ToString(Resources2.StringTable.GetString(96254)) & Resources2.StringTable.GetString(14290)
				End If

				' The last group has no trailing separator, which gives a layout of six groups
				' with five separators.
				If useSeed5 Then
					e9 = Resources2.StringTable.TransformBytes(System.Text.Encoding.Unicode.GetBytes(GetSeed5()))
					key = key & e9(3).ToString(Resources2.StringTable.GetString(96254))
					key = key & e9(11).ToString(Resources2.StringTable.GetString(96254))
				Else
					e10 = Resources2.StringTable.TransformBytes(System.Text.Encoding.Unicode.GetBytes(key))
					key = key & e10(6).ToString(Resources2.StringTable.GetString(96254))
					key = key & e10(8).ToString(Resources2.StringTable.GetString(96254))
				End If

				Return key
			End SyncLock
		End Function

		''' <summary>
		''' Returns a fixed table entry. Nothing in this file calls it.
		''' </summary>
		Friend Shared Function GetKeyPrefix() As String
			Return Resources2.StringTable.GetString(156506)
		End Function

		''' <summary>
		''' The value returned here is the same table entry GetLicenseKey compares against.
		''' </summary>
		Friend Shared Function GetKeyMode() As String
			Return Resources2.StringTable.GetString(158004)
		End Function

		''' <summary>
		''' Always passes useCache = True, so a cached key of at least 29 characters takes
		''' precedence over recomputing seeds.
		''' </summary>
		Friend Shared Function GetLicenseKey(ByVal useSeed1 As Boolean, ByVal useSeed2 As Boolean, ByVal useSeed3 As Boolean, ByVal useSeed4 As Boolean, ByVal usePrefix As Boolean, ByVal useSeed5 As Boolean) As String
			If GetKeyMode() = Resources2.StringTable.GetString(158004) Then
				Return ComposeKeyUnsynchronized(useSeed1, useSeed2, useSeed3, useSeed4, usePrefix, useSeed5, True)
			Else
				Return BuildFingerprint(useSeed1, useSeed2, useSeed3, useSeed4, usePrefix, useSeed5, True)
			End If
		End Function

		''' <summary>
		''' Same algorithm as BuildLicenseKey, but it reads _cachedKeySecondary and takes the fourth
		''' seed from GetSeed4Alternate. The two builders therefore differ only in that group and in
		''' which cache they consult. It holds the same [SyncLock] as BuildLicenseKey.
		''' </summary>
		Friend Shared Function ComposeKeyUnsynchronized(ByVal useSeed1 As Boolean, ByVal useSeed2 As Boolean, ByVal useSeed3 As Boolean, ByVal useSeed4 As Boolean, ByVal usePrefix As Boolean, ByVal useSeed5 As Boolean, ByVal useCache As Boolean) As String
			SyncLock [SyncLock]
				Dim key As String
				Dim prefixBytes() As Byte
				Dim e1() As Byte, e2() As Byte, e3() As Byte, e4() As Byte, e5() As Byte, e6() As Byte, e7() As Byte, e8() As Byte, e9() As Byte, e10() As Byte

				If (useCache AndAlso _cachedKeySecondary IsNot Nothing) AndAlso (_cachedKeySecondary.Length >= 29) Then
					Return AssembleKey(_cachedKeySecondary, useSeed1, useSeed2, useSeed3, useSeed4, usePrefix, useSeed5)
				End If
				key = ""

				If (usePrefix) Then
					prefixBytes = Resources2.StringTable.TransformBytes(System.Text.Encoding.Unicode.GetBytes(GetSeedPrefix()))
					key = prefixBytes(3).ToString(Resources2.StringTable.GetString(96254))
					key = key & prefixBytes(11).ToString(Resources2.StringTable.GetString(96254)) & Resources2.StringTable.GetString(14290)
				Else
					key = Resources2.StringTable.GetString(157990)
				End If

				If useSeed1 Then
					e1 = Resources2.StringTable.TransformBytes(System.Text.Encoding.Unicode.GetBytes(GetSeed1()))
					key = key & e1(3).ToString(Resources2.StringTable.GetString(96254))
					key = key & e1(11).ToString(Resources2.StringTable.GetString(96254)) & Resources2.StringTable.GetString(14290)
				Else
					e2 = Resources2.StringTable.TransformBytes(System.Text.Encoding.Unicode.GetBytes(key))
					key = key & e2(6).ToString(Resources2.StringTable.GetString(96254))
					key = key & e2(7).ToString(Resources2.StringTable.GetString(96254)) & Resources2.StringTable.GetString(14290)
				End If

				If useSeed2 Then
					e3 = Resources2.StringTable.TransformBytes(System.Text.Encoding.Unicode.GetBytes(GetSeed2()))
					key = key & e3(3).ToString(Resources2.StringTable.GetString(96254))
					key = key & e3(11).ToString(Resources2.StringTable.GetString(96254)) & Resources2.StringTable.GetString(14290)
				Else
					e4 = Resources2.StringTable.TransformBytes(System.Text.Encoding.Unicode.GetBytes(key))
					key = key & e4(15).ToString(Resources2.StringTable.GetString(96254))
					key = key & e4(7).ToString(Resources2.StringTable.GetString(96254)) & Resources2.StringTable.GetString(14290)
				End If

				If useSeed3 Then
					e5 = Resources2.StringTable.TransformBytes(System.Text.Encoding.Unicode.GetBytes(GetSeed3()))
					key = key & e5(3).ToString(Resources2.StringTable.GetString(96254))
					key = key & e5(11).ToString(Resources2.StringTable.GetString(96254)) & Resources2.StringTable.GetString(14290)
				Else
					e6 = Resources2.StringTable.TransformBytes(System.Text.Encoding.Unicode.GetBytes(key))
					key = key & e6(2).ToString(Resources2.StringTable.GetString(96254))
					key = key & e6(14).ToString(Resources2.StringTable.GetString(96254)) & Resources2.StringTable.GetString(14290)
				End If

				If useSeed4 Then
					' The only group computed differently from BuildLicenseKey. Keys from the two
					' builders can differ here even with identical flags.
					e7 = Resources2.StringTable.TransformBytes(System.Text.Encoding.Unicode.GetBytes(GetSeed4Alternate()))
					key = key & e7(3).ToString(Resources2.StringTable.GetString(96254))
					key = key & e7(11).ToString(Resources2.StringTable.GetString(96254)) & Resources2.StringTable.GetString(14290)
				Else
					e8 = Resources2.StringTable.TransformBytes(System.Text.Encoding.Unicode.GetBytes(key))
					key = key & e8(1).ToString(Resources2.StringTable.GetString(96254))
					key = key & e8(9).ToString(Resources2.StringTable.GetString(96254)) & Resources2.StringTable.GetString(14290)
				End If

				If useSeed5 Then
					e9 = Resources2.StringTable.TransformBytes(System.Text.Encoding.Unicode.GetBytes(GetSeed5()))
					key = key & e9(3).ToString(Resources2.StringTable.GetString(96254))
					key = key & e9(11).ToString(Resources2.StringTable.GetString(96254))
				Else
					e10 = Resources2.StringTable.TransformBytes(System.Text.Encoding.Unicode.GetBytes(key))
					key = key & e10(6).ToString(Resources2.StringTable.GetString(96254))
					key = key & e10(8).ToString(Resources2.StringTable.GetString(96254))
				End If

				Return key
			End SyncLock
		End Function

		''' <summary>
		''' Rebuilds a key from a cached one laid out as six 4-character groups at offsets 0, 5, 10,
		''' 15, 20 and 25, each separated by a single character. A flag set to True copies that
		''' group. A flag set to False recomputes the group from the key so far with the same byte
		''' indices the builders use, so results stay consistent with an uncached build.
		''' </summary>
		Friend Shared Function AssembleKey(ByVal cachedKey As String, ByVal useSeed1 As Boolean, ByVal useSeed2 As Boolean, ByVal useSeed3 As Boolean, ByVal useSeed4 As Boolean, ByVal usePrefix As Boolean, ByVal useSeed5 As Boolean) As String
			Dim key As String = ""
			If (usePrefix) Then
				' The prefix slice is re-terminated with the table separator rather than copying
				' character 4 of cachedKey.
				key = cachedKey.Substring(0, 4) & Resources2.StringTable.GetString(14290)
			Else
				key = Resources2.StringTable.GetString(157990)
			End If

			If useSeed1 Then
				' Example: with usePrefix False and useSeed1 True, the key becomes the fixed start
				' string plus cachedKey characters 5 to 8 plus the separator. Characters 0 to 4 of
				' cachedKey are ignored.
				key = key & cachedKey.Substring(5, 4) & Resources2.StringTable.GetString(14290)
			Else
				Dim e2() As Byte = Resources2.StringTable.TransformBytes(System.Text.Encoding.Unicode.GetBytes(key))
				key = key & e2(6).ToString(Resources2.StringTable.GetString(96254))
				key = key & e2(7).ToString(Resources2.StringTable.GetString(96254)) & Resources2.StringTable.GetString(14290)
			End If

			If useSeed2 Then
				key = key & cachedKey.Substring(10, 4) & Resources2.StringTable.GetString(14290)
			Else
				Dim e6() As Byte = Resources2.StringTable.TransformBytes(System.Text.Encoding.Unicode.GetBytes(key))
				key = key & e6(15).ToString(Resources2.StringTable.GetString(96254))
				key = key & e6(7).ToString(Resources2.StringTable.GetString(96254)) & Resources2.StringTable.GetString(14290)
			End If

			If useSeed3 Then
				key = key & cachedKey.Substring(15, 4) & Resources2.StringTable.GetString(14290)
			Else
				Dim e8() As Byte = Resources2.StringTable.TransformBytes(System.Text.Encoding.Unicode.GetBytes(key))
				key = key & e8(2).ToString(Resources2.StringTable.GetString(96254))
				key = key & e8(14).ToString(Resources2.StringTable.GetString(96254)) & Resources2.StringTable.GetString(14290)
			End If

			If useSeed4 Then
				key = key & cachedKey.Substring(20, 4) & Resources2.StringTable.GetString(14290)
			Else
				Dim e10() As Byte = Resources2.StringTable.TransformBytes(System.Text.Encoding.Unicode.GetBytes(key))
				key = key & e10(1).ToString(Resources2.StringTable.GetString(96254))
				key = key & e10(9).ToString(Resources2.StringTable.GetString(96254)) & Resources2.StringTable.GetString(14290)
			End If

			If useSeed5 Then
				' Reads characters 25 to 28, which is why callers require cachedKey.Length >= 29.
				' A shorter string makes Substring throw ArgumentOutOfRangeException here.
				key = key & cachedKey.Substring(25, 4)
			Else
				Dim e11() As Byte = Resources2.StringTable.TransformBytes(System.Text.Encoding.Unicode.GetBytes(key))
				key = key & e11(6).ToString(Resources2.StringTable.GetString(96254))
				key = key & e11(8).ToString(Resources2.StringTable.GetString(96254))
			End If

			Return key
		End Function

	End Class

End Namespace
