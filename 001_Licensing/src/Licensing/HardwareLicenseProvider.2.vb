' Finds, checks and stores the hardware-bound license for HardwareLicenseProvider.
' ValidateLicenseKey compares a product key segment by segment against a machine code. When too
' many enabled segments differ, it retries with a fallback builder, then a legacy builder, and
' finally a fixed code. The Read methods gather encrypted license copies from the current user's
' registry, the assembly directory, lettered folders under the Personal folder and on qualifying
' drives, and a file under common application data. Each keeps whichever copy has the highest
' HardwareId in the shared ByRef license. SaveLicense writes one encrypted serialization to those
' same places, using the same key, IV and name-derived letter order so the readers can find it
' again.
Imports System.Web
Imports System.IO
Imports System.Text

Imports System.Reflection
Imports Microsoft.Win32
Imports System.Management
Imports System.Security.Cryptography
Imports System.ComponentModel

Namespace Licensing

    Partial Class HardwareLicenseProvider
        Inherits LicenseProvider

#Region "Register / Validate"

#Region "Validate"

        ''' <summary>
        ''' Returns False when the first machine code is not 29 characters, or when more segments
        ''' differ after all fallbacks than maxMismatches allows. The ByRef flags report plain
        ''' equality of each 4-character segment with the first machine code, whether or not that
        ''' segment is enabled, and later fallback codes never change them. ProductKeyName is read
        ''' at offsets up to 25 with length 4, so a key shorter than 29 characters makes Substring
        ''' throw, and nothing here catches it.
        ''' </summary>
        Friend Shared Function ValidateLicenseKey(ByVal maxMismatches As Integer, ByVal input As LicenseCheckInput, ByRef segment2Match As Boolean, ByRef segment3Match As Boolean, ByRef segment4Match As Boolean, ByRef segment5Match As Boolean, ByRef segment1Match As Boolean, ByRef segment6Match As Boolean) As Boolean

            ' All six flags are cleared first, so a False return for a bad machine-code length
            ' leaves every flag False.
            segment2Match = False
            segment3Match = False
            segment4Match = False
            segment5Match = False
            segment1Match = False
            segment6Match = False

            ' get hw serials
            Dim machineCode As String = BuildMachineCode(input.AllowUpdates, input.EnableTelemetry, input.AllowTrial, input.AllowReporting, input.AllowPrinting, input.AllowSharing, True)

            ' 29 characters means six 4-character segments starting at 0, 5, 10, 15, 20 and 25,
            ' with one character between each (6 × 4 + 5 = 29).
            If machineCode.Length = 29 Then
                Dim mismatches As Integer = 0


                ' Only segments whose input flag is enabled count toward mismatches. For segments
                ' one to six the flags are printing, updates, telemetry, trial, reporting and
                ' sharing.
                If input.AllowPrinting AndAlso input.ProductKeyName.Substring(0, 4) <> machineCode.Substring(0, 4) Then
                    mismatches += 1
                End If
                If input.ProductKeyName.Substring(0, 4) = machineCode.Substring(0, 4) Then segment1Match = True

                If input.AllowUpdates AndAlso input.ProductKeyName.Substring(5, 4) <> machineCode.Substring(5, 4) Then
                    mismatches += 1
                End If
                If input.ProductKeyName.Substring(5, 4) = machineCode.Substring(5, 4) Then segment2Match = True

                ' The third segment is not counted when ContainsMacHash accepts the key's segment,
                ' even if it differs from this machine's code. The fifth segment gets the same
                ' treatment from ContainsDriveHash below. Only this first pass uses those helpers.
                If input.EnableTelemetry AndAlso input.ProductKeyName.Substring(10, 4) <> machineCode.Substring(10, 4) AndAlso Not ContainsMacHash(input.ProductKeyName.Substring(10, 4)) Then
                    mismatches += 1
                End If
                If input.ProductKeyName.Substring(10, 4) = machineCode.Substring(10, 4) Then
                    segment3Match = True
                Else
                    If ContainsMacHash(input.ProductKeyName.Substring(10, 4)) Then
                        segment3Match = True
                    End If
                End If


                If input.AllowTrial AndAlso input.ProductKeyName.Substring(15, 4) <> machineCode.Substring(15, 4) Then
                    mismatches += 1
                End If
                If input.ProductKeyName.Substring(15, 4) = machineCode.Substring(15, 4) Then segment4Match = True

                If input.AllowReporting AndAlso input.ProductKeyName.Substring(20, 4) <> machineCode.Substring(20, 4) AndAlso Not ContainsDriveHash(input.ProductKeyName.Substring(20, 4)) Then
                    mismatches += 1
                End If
                If input.ProductKeyName.Substring(20, 4) = machineCode.Substring(20, 4) Then
                    segment5Match = True
                Else
                    If ContainsDriveHash(input.ProductKeyName.Substring(20, 4)) Then
                        segment5Match = True
                    End If
                End If

                If input.AllowSharing AndAlso input.ProductKeyName.Substring(25, 4) <> machineCode.Substring(25, 4) Then
                    mismatches += 1
                End If
                If input.ProductKeyName.Substring(25, 4) = machineCode.Substring(25, 4) Then segment6Match = True

                ' AllowedMismatches from the input decides whether to try other machine codes,
                ' while maxMismatches decides the final result. Example: AllowedMismatches 1 with
                ' two differing enabled segments gives 1 - 2 = -1, so the fallback code is built
                ' and counted from zero.
                If input.AllowedMismatches - mismatches < 0 Then
                    machineCode = BuildMachineCodeFallback(input.AllowUpdates, input.EnableTelemetry, input.AllowTrial, input.AllowReporting, input.AllowPrinting, input.AllowSharing, True)

                    ' If the fallback code is not 29 characters, the count from the previous pass
                    ' is kept and tested again below.
                    If machineCode.Length = 29 Then
                        mismatches = 0

                        If input.AllowPrinting AndAlso input.ProductKeyName.Substring(0, 4) <> machineCode.Substring(0, 4) Then
                            mismatches += 1
                        End If
                        If input.AllowUpdates AndAlso input.ProductKeyName.Substring(5, 4) <> machineCode.Substring(5, 4) Then
                            mismatches += 1
                        End If
                        If input.EnableTelemetry AndAlso input.ProductKeyName.Substring(10, 4) <> machineCode.Substring(10, 4) Then
                            mismatches += 1
                        End If
                        If input.AllowTrial AndAlso input.ProductKeyName.Substring(15, 4) <> machineCode.Substring(15, 4) Then
                            mismatches += 1
                        End If
                        If input.AllowReporting AndAlso input.ProductKeyName.Substring(20, 4) <> machineCode.Substring(20, 4) Then
                            mismatches += 1
                        End If
                        If input.AllowSharing AndAlso input.ProductKeyName.Substring(25, 4) <> machineCode.Substring(25, 4) Then
                            mismatches += 1
                        End If
                    End If

                    ' The same recount runs with the legacy builder, reached only when the
                    ' fallback pass still exceeds AllowedMismatches.
                    If input.AllowedMismatches - mismatches < 0 Then
                        machineCode = BuildMachineCodeLegacy(input.AllowUpdates, input.EnableTelemetry, input.AllowTrial, input.AllowReporting, input.AllowPrinting, input.AllowSharing, True)

                        If machineCode.Length = 29 Then
                            mismatches = 0

                            If input.AllowPrinting AndAlso input.ProductKeyName.Substring(0, 4) <> machineCode.Substring(0, 4) Then
                                mismatches += 1
                            End If
                            If input.AllowUpdates AndAlso input.ProductKeyName.Substring(5, 4) <> machineCode.Substring(5, 4) Then
                                mismatches += 1
                            End If
                            If input.EnableTelemetry AndAlso input.ProductKeyName.Substring(10, 4) <> machineCode.Substring(10, 4) Then
                                mismatches += 1
                            End If
                            If input.AllowTrial AndAlso input.ProductKeyName.Substring(15, 4) <> machineCode.Substring(15, 4) Then
                                mismatches += 1
                            End If
                            If input.AllowReporting AndAlso input.ProductKeyName.Substring(20, 4) <> machineCode.Substring(20, 4) Then
                                mismatches += 1
                            End If
                            If input.AllowSharing AndAlso input.ProductKeyName.Substring(25, 4) <> machineCode.Substring(25, 4) Then
                                mismatches += 1
                            End If
                        End If

                        If input.AllowedMismatches - mismatches < 0 Then

                            ' As a last resort, the whole key must equal the fixed machine code
                            ' exactly, and that code must differ from string-table entry 1700, for
                            ' the count to reset to zero. Otherwise the earlier count stands.
                            machineCode = ReadFixedMachineCode()

                            If input.ProductKeyName = machineCode AndAlso machineCode <> ResourceStrings.StringTable.GetString(1700) Then
                                mismatches = 0
                            End If
                        End If
                    End If
                End If


                ' Example: maxMismatches 1 and a final count of 2 gives -1, so the key is
                ' rejected; a count of 1 or less passes.
                If maxMismatches - mismatches < 0 Then
                    Return False
                End If

            Else
                Return False
            End If

            Return True

        End Function

        ''' <summary>
        ''' The alternate store is read before the default one. ReadLicenseFromRegistry replaces the
        ''' license only on a strictly higher HardwareId, so the alternate copy wins a tie.
        ''' </summary>
        Friend Shared Sub ReadLicenseFromStores(ByRef license As LicenseData2, ByVal registryPath As String, ByVal includeAlternate As Boolean)

            If includeAlternate Then
                ReadLicenseFromRegistry(license, registryPath, AlternateStorageName)
            End If

            ReadLicenseFromRegistry(license, registryPath, DefaultStorageName)

        End Sub

        ''' <summary>
        ''' Reads one encrypted license from the current user's registry. It keeps that license when
        ''' license is Nothing or the loaded HardwareId is higher. Any exception, such as a missing
        ''' value or denied access, is swallowed and leaves license unchanged.
        ''' </summary>
        Friend Shared Sub ReadLicenseFromRegistry(ByRef license As LicenseData2, ByVal registryPath As String, ByVal storageName As String)

            Try

                Dim primaryPath As String = LicenseKeys.SettingKey01
                Dim secondaryPath As String = LicenseKeys.SettingKey03
                ' The key path is the base path plus storageName plus string-table entry 1754.
                ' SaveLicense builds the same suffix, so both sides agree.
                Dim keySuffix As String = storageName & ResourceStrings.StringTable.GetString(1754)

                Dim localKey As Microsoft.Win32.RegistryKey = Nothing
                localKey = Registry.CurrentUser

                Dim regKey As RegistryKey = Nothing

                ' With no explicit path, SettingKey01 is tried first and SettingKey03 only if that
                ' key is absent. SaveLicense writes only under SettingKey01.
                If registryPath Is Nothing Then

                    regKey = localKey.OpenSubKey(primaryPath & keySuffix, False)
                    If regKey Is Nothing Then
                        regKey = localKey.OpenSubKey(secondaryPath & keySuffix, False)
                    End If

                Else
                    regKey = localKey.OpenSubKey(registryPath & keySuffix, False)

                End If

                If regKey IsNot Nothing Then

                    Dim load As New LicenseData2()
                    load.TryLoadLicense(DirectCast(regKey.GetValue(ResourceStrings.StringTable.GetString(1760)), String), EncryptionKey, EncryptionIV)

                    ' When license is Nothing the loaded copy is taken. The following comparison
                    ' then compares it with itself and changes nothing.
                    If license Is Nothing Then
                        license = load
                    End If

                    If load.HardwareId > license.HardwareId Then
                        license = load
                    End If

                End If

            Catch

            End Try

        End Sub

        ''' <summary>
        ''' Searches three kinds of location in order: the directory of t's assembly, lettered
        ''' folders under the Personal folder, then lettered folders at the root of each ready drive
        ''' whose format and type match string-table entries 1766 and 1778. The highest HardwareId
        ''' found so far is kept in license. A non-empty custom name replaces DefaultStorageName for
        ''' every lookup.
        ''' </summary>
        Friend Shared Sub ReadLicenseFromAllLocations(ByRef license As LicenseData2, ByVal t As Type, ByVal customName As String)

            Dim storageName As String = DefaultStorageName

            If customName IsNot Nothing AndAlso customName.Length > 0 Then
                storageName = customName
            End If

            ' This block and the next are separate, so a failure reading next to the assembly,
            ' including a Nothing path, still lets the folder scan run.
            Try
                If ResourceStrings.StringTable.GetAssemblyPath(t.Assembly).ToString().Length > 0 Then
                    If System.IO.File.Exists(ResourceStrings.StringTable.GetAssemblyPath(t.Assembly).ToString()) Then

                        Dim load As New LicenseData2

                        Dim storedValue As String = ReadStreamValue(System.IO.Path.GetDirectoryName(ResourceStrings.StringTable.GetAssemblyPath(t.Assembly).ToString()), storageName)
                        If storedValue IsNot Nothing AndAlso storedValue.Length > 0 Then
                            load.TryLoadLicense(storedValue, EncryptionKey, EncryptionIV)

                            If license Is Nothing Then
                                license = load
                            End If

                            If load.HardwareId > license.HardwareId Then
                                license = load
                            End If
                        End If
                    End If
                End If

            Catch

            End Try

            Try

                ' The letter the folder scan starts after comes from the first byte of
                ' storageName; an empty name throws here and skips the scan. Example: "L" is byte
                ' 76, which is above 26, so 76 And 15 = 12, and 12 + 64 = 76, making "M" the first
                ' folder letter tried. Bytes 0 to 26 are kept as they are, so the result always
                ' falls between 64 and 90.
                Dim startLetter As Integer = System.Text.Encoding.UTF8.GetBytes(storageName)(0)
                startLetter = startLetter And &HFF
                If startLetter > 26 Then
                    startLetter = startLetter And &HF
                End If
                startLetter = startLetter + &H40

                ReadLicenseFromDriveFolders(System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal), storageName, startLetter, license)

                Dim drives As DriveInfo() = DriveInfo.GetDrives()

                For Each drive As DriveInfo In drives
                    ' Each drive has its own Try, so one unreadable drive does not stop the loop.
                    Try
                        If drive.IsReady AndAlso drive.DriveFormat = ResourceStrings.StringTable.GetString(1766) AndAlso drive.DriveType.ToString().ToUpper() = ResourceStrings.StringTable.GetString(1778) Then
                            ReadLicenseFromDriveFolders(drive.Name, storageName, startLetter, license)
                        End If

                    Catch

                    End Try
                Next

            Catch

            End Try

        End Sub

        ''' <summary>
        ''' Tries folder patterns made of one letter plus string-table entry 1792 inside path. It
        ''' walks all 26 letters A to Z once, starting after startLetter and wrapping from Z to A.
        ''' The first letter with any matching folder ends the scan, and only the first matching
        ''' folder is read.
        ''' </summary>
        Private Shared Sub ReadLicenseFromDriveFolders(ByVal path As String, ByVal storageName As String, ByVal startLetter As Integer, ByRef license As LicenseData2)

            Try

                Dim letter As Byte = startLetter

                For m As Integer = 0 To 25
                    ' letter is incremented before use, so startLetter itself is tried last. After
                    ' 90 ("Z") it wraps to 65 ("A"); for example, startLetter 90 tries 65 first
                    ' and 90 at the end.
                    letter = letter + 1
                    If letter > 90 Then
                        letter = &H41
                    End If

                    Dim folders = System.IO.Directory.GetDirectories(path, System.Text.Encoding.ASCII.GetString(New Byte() {letter}) & ResourceStrings.StringTable.GetString(1792))
                    If folders IsNot Nothing AndAlso folders.Length > 0 Then
                        Try

                            Dim load As New LicenseData2
                            Dim storedValue As String = ReadStreamValue(folders(0), storageName)
                            If storedValue IsNot Nothing AndAlso storedValue.Length > 0 Then
                                load.TryLoadLicense(storedValue, EncryptionKey, EncryptionIV)

                                If license Is Nothing Then
                                    license = load
                                End If

                                If load.HardwareId > license.HardwareId Then
                                    license = load
                                End If
                            End If

                            ' The loop stops after success and after failure alike, so no later
                            ' letter is searched once a folder has matched.
                            Exit For
                        Catch

                            Exit For
                        End Try
                    End If
                Next m
            Catch

            End Try

        End Sub

#End Region

#Region "Activate"

        ''' <summary>
        ''' Unlike ReadLicenseFromStores, this reads the default file first, so the default copy
        ''' wins on equal HardwareId.
        ''' </summary>
        Friend Shared Sub ReadLicenseFromAppData(ByRef license As LicenseData2, ByVal folderPath As String, ByVal includeAlternate As Boolean)
            ReadLicenseFileFromAppData(license, folderPath, DefaultStorageName)
            If includeAlternate Then
                ReadLicenseFileFromAppData(license, folderPath, AlternateStorageName)
            End If
        End Sub

        ''' <summary>
        ''' The file path is the common application data folder joined directly to folder and
        ''' fileName with no separator added, so folder must supply its own separators. The bytes
        ''' are decoded as UTF-16, matching how SaveLicense writes them.
        ''' </summary>
        Friend Shared Sub ReadLicenseFileFromAppData(ByRef license As LicenseData2, ByVal folderPath As String, ByVal fileName As String)

            Try

                Dim folder As String = LicenseKeys.SettingKey04

                If folderPath IsNot Nothing Then
                    folder = folderPath
                End If

                If System.IO.File.Exists(System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData) & folder & fileName) = True Then

                    Dim load As New LicenseData2

                    load.TryLoadLicense(System.Text.Encoding.Unicode.GetString(ReadAllBytes(System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData) & folder & fileName)), EncryptionKey, EncryptionIV)

                    If license Is Nothing Then
                        license = load
                    End If

                    If load.HardwareId > license.HardwareId Then
                        license = load
                    End If

                End If

            Catch

            End Try

        End Sub

        ''' <summary>
        ''' Writes the same encrypted license to the stores the readers search: the alternate
        ''' registry key when requested, the registry key for storageName, the assembly directory,
        ''' lettered folders under Personal and on qualifying drives, and a file under common
        ''' application data. Each store has its own Try, so one failing store does not stop the
        ''' rest. A license saved under a custom name is found only by readers given that name;
        ''' ReadLicenseFromStores uses only the default and alternate names.
        ''' </summary>
        Friend Shared Sub SaveLicense(ByRef license As LicenseData2, ByVal t As Type, ByVal includeAlternate As Boolean, ByVal customName As String)

            Dim storageName As String = DefaultStorageName

            If customName IsNot Nothing AndAlso customName.Length > 0 Then
                storageName = customName
            End If

            If includeAlternate Then

                Try

                    Dim basePath As String = LicenseKeys.SettingKey01
                    Dim keySuffix As String = AlternateStorageName & ResourceStrings.StringTable.GetString(1754)

                    Dim localKey As Microsoft.Win32.RegistryKey = Registry.CurrentUser

                    ' The key is first opened read-only to see if it exists and is created if
                    ' absent. It is then reopened writable below, so the write path is the same
                    ' for a new or an existing key.
                    Dim regKey As RegistryKey = localKey.OpenSubKey(basePath & keySuffix, False)

                    If regKey Is Nothing Then

                        localKey = Registry.CurrentUser
                        regKey = localKey.CreateSubKey(basePath & keySuffix)

                    End If

                    localKey = Registry.CurrentUser
                    regKey = localKey.OpenSubKey(basePath & keySuffix, True)

                    If regKey IsNot Nothing Then

                        Dim serialized As String

                        serialized = license.SerializeEncrypted(EncryptionKey, EncryptionIV)

                        ' The value name is string-table entry 1760, the same entry
                        ' ReadLicenseFromRegistry reads.
                        regKey.SetValue(ResourceStrings.StringTable.GetString(1760), serialized)
                        regKey.Close()

                    End If

                Catch

                End Try

            End If

            Try

                Dim basePath As String = LicenseKeys.SettingKey01
                Dim keySuffix As String = storageName & ResourceStrings.StringTable.GetString(1754)

                Dim localKey As Microsoft.Win32.RegistryKey = Registry.CurrentUser

                Dim regKey As RegistryKey = localKey.OpenSubKey(basePath & keySuffix, False)

                If regKey Is Nothing Then

                    localKey = Registry.CurrentUser
                    regKey = localKey.CreateSubKey(basePath & keySuffix)

                End If

                localKey = Registry.CurrentUser
                regKey = localKey.OpenSubKey(basePath & keySuffix, True)

                If regKey IsNot Nothing Then

                    Dim serialized As String

                    serialized = license.SerializeEncrypted(EncryptionKey, EncryptionIV)

                    regKey.SetValue(ResourceStrings.StringTable.GetString(1760), serialized)

                    regKey.Close()

                End If

            Catch

            End Try

            Try

                If ResourceStrings.StringTable.GetAssemblyPath(t.Assembly).ToString().Length > 0 Then
                    If System.IO.File.Exists(ResourceStrings.StringTable.GetAssemblyPath(t.Assembly).ToString()) Then
                        ' Writes beside the assembly only when the path is non-empty and names an
                        ' existing file, the same checks ReadLicenseFromAllLocations makes before
                        ' reading.
                        TryWriteStreamValue(System.IO.Path.GetDirectoryName(ResourceStrings.StringTable.GetAssemblyPath(t.Assembly).ToString()), storageName, license.SerializeEncrypted(EncryptionKey, EncryptionIV))
                    End If
                End If

            Catch

            End Try

            Try


                ' This is the same start-letter formula as in ReadLicenseFromAllLocations. A
                ' change must be made in both places, or saved copies are searched for in a
                ' different letter order.
                Dim startLetter As Integer = System.Text.Encoding.UTF8.GetBytes(storageName)(0)
                startLetter = startLetter And &HFF
                If startLetter > 26 Then
                    startLetter = startLetter And &HF
                End If
                startLetter = startLetter + &H40

                ' Serialized once here and reused for every folder location.
                Dim serialized As String = license.SerializeEncrypted(EncryptionKey, EncryptionIV)

                SaveLicenseToDriveFolders(System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal), storageName, serialized, startLetter)

                Dim drives As DriveInfo() = DriveInfo.GetDrives()

                For Each drive As DriveInfo In drives
                    Try
                        If drive.IsReady AndAlso drive.DriveFormat = ResourceStrings.StringTable.GetString(1766) AndAlso drive.DriveType.ToString().ToUpper() = ResourceStrings.StringTable.GetString(1778) Then
                            SaveLicenseToDriveFolders(drive.Name, storageName, serialized, startLetter)
                        End If
                    Catch
                    End Try
                Next

            Catch

            End Try

            Try
                ' FileMode.Create replaces any existing file. The file name is storageName, so
                ' ReadLicenseFileFromAppData finds it only when given the same name and the
                ' default SettingKey04 folder.
                Dim stream As New System.IO.FileStream(System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData) & LicenseKeys.SettingKey04 & storageName, System.IO.FileMode.Create, System.IO.FileAccess.ReadWrite)
                ' The bytes are UTF-16, which ReadLicenseFileFromAppData decodes with the same
                ' encoding.
                Dim bytes As Byte() = System.Text.Encoding.Unicode.GetBytes(license.SerializeEncrypted(EncryptionKey, EncryptionIV))
                stream.Write(bytes, 0, bytes.Length)
                stream.Close()

            Catch

            End Try

        End Sub

        ''' <summary>
        ''' Walks letters in the same order as ReadLicenseFromDriveFolders and writes into the first
        ''' matching folder. If the write throws, the loop moves on to the next letter instead of
        ''' stopping.
        ''' </summary>
        Private Shared Sub SaveLicenseToDriveFolders(ByVal path As String, ByVal storageName As String, ByVal serialized As String, ByVal startLetter As Integer)

            Try

                Dim letter As Byte = startLetter

                For m As Integer = 0 To 25
                    letter = letter + 1
                    If letter > 90 Then
                        letter = &H41
                    End If

                    Dim folders = System.IO.Directory.GetDirectories(path, System.Text.Encoding.ASCII.GetString(New Byte() {letter}) & ResourceStrings.StringTable.GetString(1792))
                    If folders IsNot Nothing AndAlso folders.Length > 0 Then
                        Try

                            TryWriteStreamValue(folders(0), storageName, serialized)

                            Exit For
                        Catch

                        End Try
                    End If
                Next m
            Catch

            End Try

        End Sub

#End Region

#End Region

    End Class

End Namespace
