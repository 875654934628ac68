' Encrypts and decrypts license records and checks signed license data. LicenseKeys fills its
' shared key names from the string table in a static constructor. LicenseData2 uses those names in
' two places: SerializeEncrypted writes each field as a key/value pair, and TryLoadLicense matches
' the pairs when reading. A record therefore reads back only when both sides use the same names,
' key, IV and cipher. LicenseCheckInput holds default settings for a license check and splits a
' length-prefixed blob into signature and payload, which it hands to the provider's verification
' helpers.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Namespace Licensing

Partial Friend Class HardwareLicenseProvider
    Inherits System.ComponentModel.LicenseProvider

    Partial Friend Class LicenseKeys

        ''' <summary>
        ''' Runs once, before the first use of any shared member of LicenseKeys. Creating a
        ''' LicenseCheckInput reads ProductNameKey, which also triggers it. The names must stay
        ''' distinct because TryLoadLicense tests them in an ElseIf chain, and the first match wins.
        ''' </summary>
        Shared Sub New()
            SettingKey01 = ResourceStrings.StringTable.GetString(4430)
            SettingKey02 = ResourceStrings.StringTable.GetString(4476)
            SettingKey03 = ResourceStrings.StringTable.GetString(4492)
            SettingKey04 = ResourceStrings.StringTable.GetString(4542)
            SettingKey05 = ResourceStrings.StringTable.GetString(4582)
            SettingKey06 = ResourceStrings.StringTable.GetString(4620)
            SettingKey07 = ResourceStrings.StringTable.GetString(4652)
            SettingKey08 = ResourceStrings.StringTable.GetString(4690)
            SettingKey09 = ResourceStrings.StringTable.GetString(4732)
            SettingKey10 = ResourceStrings.StringTable.GetString(4774)
            SettingKey11 = ResourceStrings.StringTable.GetString(4812)
            SettingKey12 = ResourceStrings.StringTable.GetString(4850)
            SettingKey13 = ResourceStrings.StringTable.GetString(4896)
            ProductNameKey = ResourceStrings.StringTable.GetString(4930)
            SettingKey14 = ResourceStrings.StringTable.GetString(4992)
            SettingKey15 = ResourceStrings.StringTable.GetString(5024)
            SettingKey16 = ResourceStrings.StringTable.GetString(5050)
            SettingKey17 = ResourceStrings.StringTable.GetString(5080)
            SettingKey18 = ResourceStrings.StringTable.GetString(5104)
            SettingKey19 = ResourceStrings.StringTable.GetString(5142)
            SettingKey20 = ResourceStrings.StringTable.GetString(5174)
            SettingKey21 = ResourceStrings.StringTable.GetString(5216)
            SettingKey22 = ResourceStrings.StringTable.GetString(5252)
            SettingKey23 = ResourceStrings.StringTable.GetString(5290)
            SettingKey24 = ResourceStrings.StringTable.GetString(5324)
            SettingKey25 = ResourceStrings.StringTable.GetString(5360)
            ProductIdKey = ResourceStrings.StringTable.GetString(5388)
            EditionKey = ResourceStrings.StringTable.GetString(5394)
            LicenseCountKey = ResourceStrings.StringTable.GetString(5400)
            SettingKey30 = ResourceStrings.StringTable.GetString(5406)
            HardwareIdKey = ResourceStrings.StringTable.GetString(5412)
            CreatedDateKey = ResourceStrings.StringTable.GetString(5418)
            ExpiryDateKey = ResourceStrings.StringTable.GetString(5424)
            CustomerNameKey = ResourceStrings.StringTable.GetString(5430)
            LastVerifiedDateKey = ResourceStrings.StringTable.GetString(5436)
            IsActiveKey = ResourceStrings.StringTable.GetString(5442)
            CompanyNameKey = ResourceStrings.StringTable.GetString(5448)
            EmailKey = ResourceStrings.StringTable.GetString(5454)
            SettingKey26 = ResourceStrings.StringTable.GetString(5460)
            SettingKey27 = ResourceStrings.StringTable.GetString(5468)
        End Sub
    End Class

    ''' <summary>
    ''' Holds one license record in memory. A field that is missing from loaded text keeps the
    ''' default set here, so a partial record still gives a usable object.
    ''' </summary>
    Friend Class LicenseData2
        ''' <summary>
        ''' Each instance starts with today's date at midnight. The time of day is dropped so that
        ''' serializing and parsing, which keep only year, month and day, give back the same value.
        ''' </summary>
        Friend CreatedDate As DateTime = New DateTime(DateTime.Now.Year, DateTime.Now.Month, DateTime.Now.Day)
        Friend ExpiryDate As DateTime = New DateTime(DateTime.Now.Year, DateTime.Now.Month, DateTime.Now.Day)
        ''' <summary>
        ''' Defaults to a date far in the past, so any real verification date loaded later compares
        ''' as newer.
        ''' </summary>
        Friend LastVerifiedDate As DateTime = New DateTime(1700, 1, 1)
        Friend ProductId As Integer
        Friend Edition As Integer
        Friend LicenseCount As Integer = 1
        Friend HardwareId As ULong
        Friend TrialDays As Integer
        Friend CustomerName As String = ""
        Friend IsActive As Boolean = True
        Friend CompanyName As String = ""
        Friend Email As String = ""
        ''' <summary>
        ''' Working buffer for SerializeEncrypted. AppendKey and AppendValue build the plain text in
        ''' it, and it ends up holding the Base64 result.
        ''' </summary>
        Private _serializedData As String = ""

        ''' <summary>
        ''' Decryption runs outside the Try. Bad Base64 or a wrong key, IV or padding throws to the
        ''' caller instead of returning False. Only errors while parsing fields give False, and
        ''' fields set before the failure keep their new values.
        ''' </summary>
        Friend Function TryLoadLicense(ByVal licenseText As String, ByVal key As Byte(), ByVal iv As Byte()) As Boolean
            ' The text must be Base64, as produced by SerializeEncrypted.
            Dim encrypted As Byte() = Convert.FromBase64String(licenseText)
            Dim cipher As SymmetricAlgorithm = ResourceStrings.StringTable.CreateCipher()
            ' The cipher must use CBC mode, matching SerializeEncrypted.
            cipher.Mode = CipherMode.CBC
            Dim decryptor As ICryptoTransform = cipher.CreateDecryptor(key, iv)
            Dim memory As New MemoryStream()
            Dim crypto As New CryptoStream(memory, decryptor, CryptoStreamMode.Write)
            crypto.Write(encrypted, 0, encrypted.Length)
            ' Flushing the final block is needed before reading memory, or the last block would be
            ' missing from the decrypted bytes.
            crypto.FlushFinalBlock()
            Dim decrypted As Byte() = memory.ToArray()
            memory.Close()
            crypto.Close()
            ' Decodes the plain text as UTF-16, the same encoding SerializeEncrypted used.
            licenseText = Encoding.Unicode.GetString(decrypted, 0, decrypted.Length)
            Dim parts As String()
            Dim index As Integer
            Try
                ' Splits on the '|' character. CustomerName, CompanyName and Email are written
                ' verbatim, so any '|' inside them would create extra parts and shift the
                ' key/value pairing that follows.
                parts = licenseText.Split("|"c)
                ' Walks the parts as pairs: even index is the key, the next odd index is the
                ' value. With 5 parts, the loop runs index 0 and 1 over pairs (0,1) and (2,3), and
                ' the unpaired part 4 is ignored. Unknown keys are skipped, and a repeated key
                ' keeps its last value.
                For index = 0 To parts.Length \ 2 - 1
                    If parts(index * 2) = LicenseKeys.ProductIdKey Then
                        ' Convert.ToInt32 throws on non-numeric text, which the Catch turns into
                        ' False.
                        ProductId = ParseInt(parts(index * 2 + 1))
                    ElseIf parts(index * 2) = LicenseKeys.EditionKey Then
                        Edition = ParseInt(parts(index * 2 + 1))
                    ElseIf parts(index * 2) = LicenseKeys.LicenseCountKey Then
                        LicenseCount = ParseInt(parts(index * 2 + 1))
                    ElseIf parts(index * 2) = LicenseKeys.SettingKey30 Then
                        TrialDays = ParseInt(parts(index * 2 + 1))
                    ElseIf parts(index * 2) = LicenseKeys.HardwareIdKey Then
                        ' The hardware id is read as an unsigned 64-bit number, so a negative or
                        ' over-range value throws and the load fails.
                        HardwareId = ParseUInt64(parts(index * 2 + 1))
                    ElseIf parts(index * 2) = LicenseKeys.CreatedDateKey Then
                        CreatedDate = ParseDate(parts(index * 2 + 1))
                    ElseIf parts(index * 2) = LicenseKeys.ExpiryDateKey Then
                        ExpiryDate = ParseDate(parts(index * 2 + 1))
                    ElseIf parts(index * 2) = LicenseKeys.LastVerifiedDateKey Then
                        LastVerifiedDate = ParseDate(parts(index * 2 + 1))
                    ElseIf parts(index * 2) = LicenseKeys.IsActiveKey Then
                        ' Only the exact text written for True gives True. Any other value,
                        ' including the one written for False, gives False.
                        IsActive = ParseBool(parts(index * 2 + 1))
                    ElseIf parts(index * 2) = LicenseKeys.CustomerNameKey Then
                        CustomerName = parts(index * 2 + 1)
                    ElseIf parts(index * 2) = LicenseKeys.CompanyNameKey Then
                        CompanyName = parts(index * 2 + 1)
                    ElseIf parts(index * 2) = LicenseKeys.EmailKey Then
                        Email = parts(index * 2 + 1)
                    End If
                Next
            Catch
                ' Any parse failure gives False, but fields assigned earlier in the loop are not
                ' rolled back.
                Return False
            End Try
            Return True
        End Function

        ''' <summary>
        ''' Mirrors AppendValue. It compares against the same string-table entry that AppendValue
        ''' writes for True, so a stored True reads back as True.
        ''' </summary>
        Friend Function ParseBool(ByVal value As String) As Boolean
            If value = ResourceStrings.StringTable.GetString(1760) Then
                Return True
            End If
            Return False
        End Function

        Friend Function ParseInt(ByVal value As String) As Integer
            Return Convert.ToInt32(value)
        End Function

        Friend Function ParseUInt64(ByVal value As String) As ULong
            Return Convert.ToUInt64(value)
        End Function

        ''' <summary>
        ''' Reads fixed positions: characters 0–3 are the year, 4–5 the month and 6–7 the day. A
        ''' ten-character value uses only its first eight. A value shorter than eight characters, or
        ''' with an invalid month or day, throws.
        ''' </summary>
        Friend Function ParseDate(ByVal value As String) As DateTime
            Dim yearText As String = value.Substring(0, 4)
            Dim monthText As String = value.Substring(4, 2)
            Dim dayText As String = value.Substring(6, 2)
            Return New DateTime(Convert.ToInt32(yearText), Convert.ToInt32(monthText), Convert.ToInt32(dayText))
        End Function

        ''' <summary>
        ''' Writes all twelve fields in a fixed order as alternating keys and values. The result is
        ''' UTF-16 encoded, encrypted in CBC mode and returned as Base64. Output from this method is
        ''' the only format TryLoadLicense is built to read back.
        ''' </summary>
        Friend Function SerializeEncrypted(ByVal key As Byte(), ByVal iv As Byte()) As String
            ' Clears the buffer so that AppendKey's first call adds no leading separator.
            _serializedData = ""
            AppendKey(LicenseKeys.ProductIdKey)
            AppendValue(ProductId)
            AppendKey(LicenseKeys.EditionKey)
            AppendValue(Edition)
            AppendKey(LicenseKeys.LicenseCountKey)
            AppendValue(LicenseCount)
            AppendKey(LicenseKeys.SettingKey30)
            AppendValue(TrialDays)
            AppendKey(LicenseKeys.HardwareIdKey)
            AppendValue(HardwareId)
            AppendKey(LicenseKeys.CreatedDateKey)
            AppendValue(CreatedDate)
            AppendKey(LicenseKeys.ExpiryDateKey)
            AppendValue(ExpiryDate)
            AppendKey(LicenseKeys.LastVerifiedDateKey)
            AppendValue(LastVerifiedDate)
            AppendKey(LicenseKeys.IsActiveKey)
            AppendValue(IsActive)
            AppendKey(LicenseKeys.CustomerNameKey)
            AppendValue(CustomerName)
            AppendKey(LicenseKeys.CompanyNameKey)
            AppendValue(CompanyName)
            AppendKey(LicenseKeys.EmailKey)
            AppendValue(Email)
            Dim plain As Byte() = Encoding.Unicode.GetBytes(_serializedData)
            Dim cipher As SymmetricAlgorithm = ResourceStrings.StringTable.CreateCipher()
            cipher.Mode = CipherMode.CBC
            Dim encryptor As ICryptoTransform = cipher.CreateEncryptor(key, iv)
            Dim memory As New MemoryStream()
            Dim crypto As New CryptoStream(memory, encryptor, CryptoStreamMode.Write)
            crypto.Write(plain, 0, plain.Length)
            ' Flushing writes the final block, which holds the cipher's padding, before the bytes
            ' are copied out.
            crypto.FlushFinalBlock()
            Dim encrypted As Byte() = memory.ToArray()
            memory.Close()
            crypto.Close()
            ' Keeps the Base64 text in the buffer as well as returning it.
            _serializedData = Convert.ToBase64String(encrypted)
            Return _serializedData
        End Function

        ''' <summary>
        ''' Adds a separator before every key except the first. Together with AppendValue, which
        ''' always adds one, the text becomes key, separator, value, separator, key, and so on.
        ''' </summary>
        Friend Sub AppendKey(ByVal key As String)
            If _serializedData.Length > 0 Then
                _serializedData &= ResourceStrings.StringTable.GetString(5474)
            End If
            _serializedData &= key
        End Sub

        ''' <summary>
        ''' Chooses the format from the runtime type of the boxed value. Integer and ULong use
        ''' ToString, DateTime uses year, month and day with format strings from the table, String
        ''' is copied as is, and Boolean uses one of two table strings. Any other type throws.
        ''' </summary>
        Friend Sub AppendValue(ByVal value As Object)
            _serializedData &= ResourceStrings.StringTable.GetString(5474)
            If TypeOf value Is Integer Then
                _serializedData &= DirectCast(value, Integer).ToString()
                Return
            End If
            If TypeOf value Is DateTime Then
                ' Writes only the date part. The formats must yield four year digits and two
                ' digits each for month and day, or ParseDate's fixed positions would misread the
                ' value.
                _serializedData = _serializedData & DirectCast(value, DateTime).Year.ToString(ResourceStrings.StringTable.GetString(5480)) & DirectCast(value, DateTime).Month.ToString(ResourceStrings.StringTable.GetString(5488)) & DirectCast(value, DateTime).Day.ToString(ResourceStrings.StringTable.GetString(5488))
                Return
            End If
            If TypeOf value Is ULong Then
                _serializedData &= DirectCast(value, ULong).ToString()
                Return
            End If
            If TypeOf value Is String Then
                _serializedData &= value.ToString()
                Return
            End If
            If TypeOf value Is Boolean Then
                If DirectCast(value, Boolean) Then
                    _serializedData &= ResourceStrings.StringTable.GetString(1760)
                    Return
                End If
                _serializedData &= ResourceStrings.StringTable.GetString(5496)
                Return
            End If
            ' Reached only for types with no branch above, so adding a new field type to
            ' SerializeEncrypted needs a matching branch here.
            Throw New Exception(ResourceStrings.StringTable.GetString(5502))
        End Sub
    End Class

    Partial Friend Class LicenseCheckInput
        Friend RegistrationKey As String = ""
        ''' <summary>
        ''' Each instance gets its own empty list.
        ''' </summary>
        Friend FeatureList As New System.Collections.ArrayList
        Friend AllowOffline As Boolean = True
        Friend AllowNetworkCheck As Boolean = True
        Friend RequireActivation As Boolean
        Friend AllowRemoteLogin As Boolean
        Friend ShowWarnings As Boolean

        Friend SupportUrl As String = ""
        Friend WebsiteUrl As String = ""
        Friend AllowImport As Boolean
        Friend AllowExport As Boolean
        Friend AllowReporting As Boolean = True
        Friend AllowUpdates As Boolean
        Friend EnableTelemetry As Boolean
        Friend AllowPrinting As Boolean = True
        Friend AllowSharing As Boolean
        Friend DebugMode As Boolean
        Friend StrictMode As Boolean
        Friend ProductCode As String = ""

        Friend AllowTrial As Boolean = True
        Friend RequireSignature As Boolean
        Friend ShowSplash As Boolean

        Friend ApiEndpoint As String = ResourceStrings.StringTable.GetString(5538)
        Friend UseProxy As Boolean
        Friend GracePeriodDays As Integer = 28
        Friend ProductKeyName As String = LicenseKeys.ProductNameKey
        Friend MaxRetries As Integer = 5
        Friend OfflineDays As Integer
        Friend AllowOfflineGrace As Boolean
        Friend UseLocalCache As Boolean
        Friend CacheDays As Integer = 31
        Friend AllowDebugger As Boolean
        ''' <summary>
        ''' Set when the object is created to the current time plus one day, including the time of
        ''' day.
        ''' </summary>
        Friend NextCheckTime As DateTime = DateTime.Now.AddDays(1)
        Friend CheckOnStartup As Boolean
        Friend WarningDays As Integer = 20
        Friend ShowExpiryWarning As Boolean
        Friend ReminderIntervalDays As Integer = 10
        Friend AutoRenew As Boolean
        Friend TimeoutSeconds As Integer = 60
        Friend AllowRoaming As Boolean
        Friend MinimumVersion As Integer = 1
        Friend ValidateChecksum As Boolean
        Friend AllowAnonymous As Boolean = True
        Friend AllowAliases As Boolean = True
        Friend AllowClockSkew As Boolean = True
        Friend AllowVirtualMachine As Boolean = True
        Friend AllowTrialExtension As Boolean = True
        Friend IsLocked As Boolean = True
        Friend AllowMultipleSeats As Boolean = True
        Friend AllowSeatTransfer As Boolean = True
        Friend RequireHttps As Boolean = True
        Friend AllowProxyAuth As Boolean = True
        Friend CheckRevocation As Boolean = True
        Friend AllowBackup As Boolean = True
        Friend AllowRestore As Boolean
        Friend LogEvents As Boolean = True
        Friend AllowDeactivation As Boolean = True
        Friend AllowExpiredGrace As Boolean = True

        Friend ServerUrl As String = ResourceStrings.StringTable.GetString(5556)
        Friend ServerPublicKey As String = ResourceStrings.StringTable.GetString(5868)
        Friend ActivationUrl As String = ResourceStrings.StringTable.GetString(6090)
        Friend DeactivationUrl As String = ResourceStrings.StringTable.GetString(6518)
        Friend SupportPhone As String = ResourceStrings.StringTable.GetString(6788)
        Friend ErrorMessage As String = ResourceStrings.StringTable.GetString(6962)
        Friend WarningMessage As String = ResourceStrings.StringTable.GetString(7296)
        Friend ExpiredMessage As String = ResourceStrings.StringTable.GetString(7350)
        Friend TrialMessage As String = ResourceStrings.StringTable.GetString(7512)
        Friend RenewMessage As String = ResourceStrings.StringTable.GetString(7704)
        Friend BlockedMessage As String = ResourceStrings.StringTable.GetString(7890)
        Friend AllowCaching As Boolean = True
        Friend RefreshDays As Integer = 90
        Friend SessionToken As String = ""
        Friend LicenseFilePath As String = ResourceStrings.StringTable.GetString(8000)
        ''' <summary>
        ''' Each instance gets its own empty table.
        ''' </summary>
        Friend ValidationCache As New System.Collections.Hashtable
        ''' <summary>
        ''' Shared across all instances of LicenseCheckInput rather than stored per object.
        ''' </summary>
        Friend Shared CurrentLicense As HardwareLicenseProvider.ProductLicense

        ''' <summary>
        ''' Expects a 4-byte little-endian Int32 length, then that many signature bytes, then the
        ''' payload in the remaining bytes. For example, 300 bytes with a prefix of 256 give a
        ''' 256-byte signature and a payload of 300-4-256=44 bytes.
        ''' </summary>
        Friend Function VerifySignature(ByVal data As Byte()) As Boolean
            Try
                Dim stream As New MemoryStream(data)
                Dim reader As New BinaryReader(stream)
                stream.Position = 0
                ' A negative length makes ReadBytes throw, which ends in False. A length past the
                ' end returns fewer bytes, leaving an empty payload.
                Dim signature As Byte() = reader.ReadBytes(reader.ReadInt32())
                Dim payload As Byte() = reader.ReadBytes(CInt(stream.Length - 4 - signature.Length))
                reader.Close()
                ' Creates the verifier from a string-table entry with 2048 as its size argument,
                ' then checks the signature against the payload.
                If HardwareLicenseProvider.VerifyRsaSignature(HardwareLicenseProvider.CreateRsaVerifier(ResourceStrings.StringTable.GetString(2200), 2048), payload, signature) Then
                    Return True
                End If
                Return False
            Catch
                ' Any exception while reading or verifying counts as a failed check instead of
                ' propagating.
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Reads one length byte, so the length is 0–255, then copies that many following bytes and
        ''' moves offset past both. For example, offset 10 with buffer(10)=3 copies bytes 11–13 and
        ''' leaves offset at 14.
        ''' </summary>
        Private Shared Function ReadLengthPrefixed(ByRef offset As Integer, ByVal buffer As Byte()) As Byte()
            Dim result As Byte() = New Byte(CInt(buffer(offset)) - 1) {}
            Array.Copy(buffer, offset + 1, result, 0, result.Length)
            offset = offset + 1 + result.Length
            Return result
        End Function
    End Class

End Class
End Namespace
