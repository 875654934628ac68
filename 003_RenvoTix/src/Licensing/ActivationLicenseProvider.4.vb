Imports RenvoTix
Imports Resources2
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports System.ComponentModel
Imports System.Runtime.CompilerServices

Namespace Global.Licensing

	Partial Friend Class ActivationLicenseProvider
		Inherits LicenseProvider

#Region " Variables "

		''' <summary>
		''' Derives license fingerprints and formatted key strings, and wraps the license
		''' verification calls. BuildFingerprint appends two hashed bytes per status flag, taken
		''' either from a machine identifier or from the string built so far, so each later group
		''' depends on the earlier ones. BuildLicenseKey and RefreshCurrentCode both encrypt a text
		''' through EncryptToBase64, format the first sixteen bytes of the Base64 text and insert
		''' separators. Called with True, BuildLicenseKey first runs RefreshCurrentCode, which fills
		''' AlternateStoreName, and then stores its own result in DefaultStoreName. KeyPrefix must
		''' be set before those calls, since its Length is read without a Nothing check.
		''' </summary>
		Friend Shared KeyPrefix As String

#End Region

#Region " License Functions - make sure these functions are not optimized away. "
		''' <summary>
		''' The following functions are used for license evaluation
		''' </summary>
		''' <param name="bScloseToExpiration">
		''' Evaluate if license is close to expiration
		''' </param>
		Friend Shared Function BuildFingerprint( _
		ByVal bScloseToExpiration As Boolean, _
		ByVal bSexpired As Boolean, _
		ByVal bSnotActivatedInAnyWay As Boolean, _
		ByVal bSemergencyKey As Boolean, _
		ByVal bSnotActivatedAndDemoMode As Boolean, _
		ByVal bSterminalId As Boolean, _
		ByVal bSupdateLeftDays As Boolean) As String
			' The optional AssembleKey call and the whole fingerprint build run under the shared
			' lock, so they do not interleave with other code holding the same lock.
			SyncLock [SyncLock]
				If (bSupdateLeftDays AndAlso Not _cachedLicenseKey Is Nothing) Then
					' AssembleKey is reached only when the caller asks for the day update and the
					' cached key has at least 29 characters; a missing or shorter key is skipped
					' without any error.
					If (_cachedLicenseKey.Length >= 29) Then
						AssembleKey(_cachedLicenseKey, bScloseToExpiration, bSexpired, bSnotActivatedInAnyWay, bSemergencyKey, bSnotActivatedAndDemoMode, bSterminalId)
					End If
				End If

				Dim sMessageID As String = ""
				' In demo mode the first group is bytes 3 and 11 of the hashed demo machine
				' identifier, each formatted with the same format string and followed by the
				' separator; otherwise a fixed string starts the result.
				If (bSnotActivatedAndDemoMode) Then
					Dim bytesMId() As Byte = StringTable.HashBytes(System.Text.Encoding.Unicode.GetBytes(GetDemoMachineId()))
					sMessageID = bytesMId(3).ToString(StringTable.GetString(96254))
					sMessageID &= bytesMId(11).ToString(StringTable.GetString(96254))
					sMessageID &= StringTable.GetString(14290)
				Else
					sMessageID = StringTable.GetString(157990)
				End If

				' Each following block uses one pattern. When its flag is set, bytes 3 and 11 of
				' the hash of one machine identifier are appended. When it is clear, two other
				' bytes of the hash of the text built so far are used, so the result still changes
				' with every earlier choice. HashBytes must return at least 16 bytes, since index
				' 15 is read.
				If (bScloseToExpiration) Then 'license is close to the expiration
					Dim bytesMId() As Byte = StringTable.HashBytes(System.Text.Encoding.Unicode.GetBytes(GetFallbackMachineId()))
					sMessageID &= bytesMId(3).ToString(StringTable.GetString(96254))
					sMessageID &= bytesMId(11).ToString(StringTable.GetString(96254))
					sMessageID &= StringTable.GetString(14290)
				Else
					Dim bytesMId() As Byte = StringTable.HashBytes(System.Text.Encoding.Unicode.GetBytes(sMessageID))
					sMessageID &= bytesMId(6).ToString(StringTable.GetString(96254))
					sMessageID &= bytesMId(7).ToString(StringTable.GetString(96254))
					sMessageID &= StringTable.GetString(14290)
				End If

				If (bSexpired) Then 'license has expired
					Dim bytesMId() As Byte = StringTable.HashBytes(System.Text.Encoding.Unicode.GetBytes(GetExpiryMachineId()))
					sMessageID &= bytesMId(3).ToString(StringTable.GetString(96254))
					sMessageID &= bytesMId(11).ToString(StringTable.GetString(96254))
					sMessageID &= StringTable.GetString(14290)
				Else
					Dim bytesMId() As Byte = StringTable.HashBytes(System.Text.Encoding.Unicode.GetBytes(sMessageID))
					sMessageID &= bytesMId(15).ToString(StringTable.GetString(96254))
					sMessageID &= bytesMId(7).ToString(StringTable.GetString(96254))
					sMessageID &= StringTable.GetString(14290)
				End If

				If (bSnotActivatedInAnyWay) Then

					' No exception from the identifier getters is caught here, unlike in
					' RefreshCurrentCode, so a failing getter aborts the whole fingerprint.
					Dim bytesMId() As Byte = StringTable.HashBytes(System.Text.Encoding.Unicode.GetBytes(GetPrimaryMachineId()))
					sMessageID &= bytesMId(3).ToString(StringTable.GetString(96254))
					sMessageID &= bytesMId(11).ToString(StringTable.GetString(96254))
					sMessageID &= StringTable.GetString(14290)

				Else
					Dim bytesMId() As Byte = StringTable.HashBytes(System.Text.Encoding.Unicode.GetBytes(sMessageID))
					sMessageID &= bytesMId(2).ToString(StringTable.GetString(96254))
					sMessageID &= bytesMId(14).ToString(StringTable.GetString(96254))
					sMessageID &= StringTable.GetString(14290)
				End If


				If (bSemergencyKey) Then
					Dim bytesMId() As Byte = StringTable.HashBytes(System.Text.Encoding.Unicode.GetBytes(GetEmergencyMachineId()))
					sMessageID &= bytesMId(3).ToString(StringTable.GetString(96254))
					sMessageID &= bytesMId(11).ToString(StringTable.GetString(96254))
					sMessageID &= StringTable.GetString(14290)
				Else
					Dim bytesMId() As Byte = StringTable.HashBytes(System.Text.Encoding.Unicode.GetBytes(sMessageID))
					sMessageID &= bytesMId(1).ToString(StringTable.GetString(96254))
					sMessageID &= bytesMId(9).ToString(StringTable.GetString(96254))
					sMessageID &= StringTable.GetString(14290)
				End If

				' The final block adds no trailing separator, unlike every block before it.
				If bSterminalId Then
					Dim bytesMId() As Byte = StringTable.HashBytes(System.Text.Encoding.Unicode.GetBytes(GetTerminalId()))
					sMessageID &= bytesMId(3).ToString(StringTable.GetString(96254))
					sMessageID &= bytesMId(11).ToString(StringTable.GetString(96254))
				Else
					Dim bytesMId() As Byte = StringTable.HashBytes(System.Text.Encoding.Unicode.GetBytes(sMessageID))
					sMessageID &= bytesMId(6).ToString(StringTable.GetString(96254))
					sMessageID &= bytesMId(8).ToString(StringTable.GetString(96254))
				End If

				Return sMessageID
			End SyncLock
		End Function


		''' <summary>
		''' Encrypts the given text and returns the result as a Base64 string.
		''' </summary>
		''' <param name="sKeyTwo"></param>
		''' <remarks>
		''' NoInlining makes sure this function is not inlined into other functions.
		''' </remarks>
		<MethodImpl(MethodImplOptions.NoInlining)>
		Friend Shared Function EncryptToBase64(ByVal sKeyTwo As String) As String

			' The key is the ASCII bytes of this literal and the IV is fixed, so equal input text
			' always gives equal Base64 output.
			Dim EncryptionKey() As Byte = Encoding.ASCII.GetBytes("ENCRYPTION_KEY_PLACEHOLDER_32BYT")
			Dim encryptor As ICryptoTransform
			Dim ms As MemoryStream
			Dim cs As CryptoStream
			Dim encryptedText As Byte()
			Dim clearBytes2 As Byte()
			Dim aes As SymmetricAlgorithm

			Dim IV() As Byte = {152, 244, 213, 131, 204, 81, 155, 122, 217, 27, 138, 224, 5, 236, 178, 31}

			' CreateCipher supplies the algorithm object. Only the mode is set here, so padding
			' and block size come from that object, and the key and IV lengths must suit it.
			aes = StringTable.CreateCipher()
			aes.Mode = CipherMode.CBC
			encryptor = aes.CreateEncryptor(EncryptionKey, IV)

			ms = New MemoryStream()
			cs = New CryptoStream(ms, encryptor, CryptoStreamMode.Write)

			' Text is encoded as UTF-16 before encryption, so each character adds two bytes.
			' FlushFinalBlock must run before ToArray, or the last block would be missing from the
			' output.
			clearBytes2 = Encoding.Unicode.GetBytes(sKeyTwo)
			cs.Write(clearBytes2, 0, clearBytes2.Length)
			cs.FlushFinalBlock()

			encryptedText = ms.ToArray()

			ms.Close()
			cs.Close()

			Return Convert.ToBase64String(encryptedText)
		End Function


		''' <summary>
		''' Builds the license key from the stored key text
		''' </summary>
		''' <param name="iValue"></param>
		''' <returns>
		''' The formatted license key
		''' </returns>
		Friend Shared Function BuildLicenseKey(ByVal iValue As Boolean) As String
			If (iValue) Then
				' RefreshCurrentCode is called only for its effect on AlternateStoreName; its
				' return value is not used here.
				RefreshCurrentCode()
			End If
			Dim tempKey As String = StringTable.GetString(158012)
			' The prefix is applied only when iValue is True and KeyPrefix is not empty, so False
			' always builds the key from the bare stored text.
			If iValue AndAlso KeyPrefix.Length > 0 Then
				tempKey = KeyPrefix & tempKey
			End If
			tempKey = EncryptToBase64(tempKey)
			' Base64 characters are ASCII, so in UTF-16 little-endian every odd byte is zero.
			' Bytes 0 to 15 therefore cover only the first eight Base64 characters, and the
			' encrypted text must yield at least eight.
			Dim byValue() As Byte = Encoding.Unicode.GetBytes(tempKey)
			tempKey = ""
			For i As Integer = 0 To 15
				tempKey = tempKey & byValue(i).ToString(StringTable.GetString(96254))
			Next
			tempKey = StringTable.GetString(158096) & tempKey & StringTable.GetString(158102)
			' Inserts run in order on the growing string, so each later index already counts the
			' earlier separators. With a one-character separator, the positions 9, 14, 19 and 24
			' leave four characters between consecutive separators.
			tempKey = tempKey.Insert(9, StringTable.GetString(14290))
			tempKey = tempKey.Insert(14, StringTable.GetString(14290))
			tempKey = tempKey.Insert(19, StringTable.GetString(14290))
			tempKey = tempKey.Insert(24, StringTable.GetString(14290))
			' Only the True path stores the result in DefaultStoreName; False just returns it.
			If (iValue) Then
				DefaultStoreName = tempKey
			End If
			Return tempKey
		End Function

		Friend Shared Function RefreshCurrentCode() As String
			AlternateStoreName = ""

			' A cached serial of at least 29 characters is used as it is. Otherwise the primary,
			' secondary and fallback identifiers are tried in that order. If all three throw, the
			' base text becomes empty and a formatted code is still returned.
			If _cachedSerial IsNot Nothing AndAlso _cachedSerial.Length >= 29 Then
				AlternateStoreName = _cachedSerial
			Else
				Try
					AlternateStoreName = GetPrimaryMachineId()
				Catch
					Try
						AlternateStoreName = GetSecondaryMachineId()
					Catch
						Try
							AlternateStoreName = GetFallbackMachineId()
						Catch
							AlternateStoreName = ""
						End Try
					End Try
				End Try

			End If

			' A fixed suffix is appended before the prefix, and the prefix is applied whenever it
			' is not empty. The encryption and formatting steps below match BuildLicenseKey, so
			' both methods produce strings of the same shape.
			AlternateStoreName = AlternateStoreName & StringTable.GetString(158108)
			If KeyPrefix.Length > 0 Then
				AlternateStoreName = KeyPrefix & AlternateStoreName
			End If

			AlternateStoreName = EncryptToBase64(AlternateStoreName)
			Dim cc As Byte() = Encoding.Unicode.GetBytes(AlternateStoreName)
			AlternateStoreName = ""

			For i As Integer = 0 To 15
				AlternateStoreName = AlternateStoreName & cc(i).ToString(StringTable.GetString(96254))
			Next

			AlternateStoreName = StringTable.GetString(158096) & AlternateStoreName & StringTable.GetString(158102)

			AlternateStoreName = AlternateStoreName.Insert(9, StringTable.GetString(14290))
			AlternateStoreName = AlternateStoreName.Insert(14, StringTable.GetString(14290))
			AlternateStoreName = AlternateStoreName.Insert(19, StringTable.GetString(14290))
			AlternateStoreName = AlternateStoreName.Insert(24, StringTable.GetString(14290))

			Return AlternateStoreName
		End Function

#End Region

#Region " License Verification "

		Friend Shared Function ComputeNumericCode(ByVal sInput As String, ByVal sKey As String, ByVal sSeed As String) As UInteger
			Try
				' Arguments are passed to ComputeNumericCodeCore in seed, input, key order, which
				' differs from this method's parameter order. Any exception yields 0UI.
				Dim code As UInteger = ComputeNumericCodeCore(sSeed, sInput, sKey)
				Return code
			Catch
				Return 0UI
			End Try
		End Function

		Friend Shared Function ComputeTokenSafe(ByVal licenseXml As String, ByVal sKey As String) As String
			Try
				' Any exception from ComputeToken becomes an empty string, so callers see a
				' failure only as an empty result.
				Return ComputeToken(licenseXml, sKey)
			Catch
				Return ""
			End Try
		End Function

		''' <summary>
		''' Creates the key object from its XML form.
		''' </summary>
		''' <param name="licenseXml">The key in XML form.</param>
		''' <param name="keySize">The key size.</param>
		Friend Shared Function CreateRsaFromXml(ByVal licenseXml As String, ByVal keySize As Integer) As LicenseKeyTable
			Dim rsa As LicenseKeyTable = New LicenseKeyTable(keySize)
			rsa.FromXmlString(licenseXml)
			Return rsa
		End Function

		Friend Shared Function VerifySignature(ByVal rsa As LicenseKeyTable, ByVal data As Byte(), ByVal signature As Byte()) As Boolean
			' Unlike the two wrappers above, this call has no exception handling, so anything
			' VerifyData throws reaches the caller.
			Return rsa.VerifyData(data, signature)
		End Function

#End Region

	End Class


End Namespace
