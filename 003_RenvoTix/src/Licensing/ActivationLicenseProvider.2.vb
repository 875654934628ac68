' Reads, checks and saves an encrypted license record across several stores: per-user registry
' keys, a file under the common application data folder, a file beside the licensed assembly, and
' directories found in the documents folder and on matching drives. Each loader takes a ByRef
' LicenseRecord and replaces it only when it is Nothing or when the newly decoded record has a
' strictly later Timestamp, so running several loaders leaves the newest record found. SaveLicense
' writes one encoded record to all of these stores. ValidateSegments checks a segmented key
' against up to three computed keys and reports through ByRef flags which segments matched. The
' shared cipher key, vector and store names must be set before any load or save.
Imports RenvoTix
Imports Microsoft.Win32
Imports System.IO

Namespace Global.Licensing
Partial Friend Class ActivationLicenseProvider
    Inherits System.ComponentModel.LicenseProvider

#Region " Private members "

    ''' <summary>
    ''' Passed to every LicenseRecord.Decode and Encode in this class, so the key and vector must
    ''' match the ones used when the stored text was written, or decoding of every store fails.
    ''' </summary>
    Friend Shared CipherKey() As Byte
    Friend Shared CipherVector() As Byte

    ''' <summary>
    ''' Used as the registry subkey base and file name, and as the fallback name when no store name
    ''' override is given.
    ''' </summary>
    Friend Shared DefaultStoreName As String
    ''' <summary>
    ''' Read or written only when a caller passes includeAlternate or saveAlternate as True.
    ''' </summary>
    Friend Shared AlternateStoreName As String

#End Region

#Region " Friend members "

    ''' <summary>
    ''' Returns True when the key passes, False otherwise. The key is read as six 4-character
    ''' segments at offsets 0, 5, 10, 15, 20 and 25, and the characters between them are never
    ''' compared. LicenseKey must be at least 29 characters, since Substring(25, 4) is taken with no
    ''' length check and throws on a shorter string.
    ''' </summary>
    Friend Shared Function ValidateSegments(ByVal _PasswordLength As Integer, ByVal _PasswordStyle As LicenseRequest, ByRef bSkipRegistry As Boolean, ByRef bSkipFile As Boolean, ByRef bSkipEmbed As Boolean, ByRef bSkipDrives As Boolean, ByRef bSkipAppFile As Boolean, ByRef bSkipLocalEmbed As Boolean) As Boolean

        ' Reset first so a caller's earlier values never carry over; only a segment match in the
        ' first pass below sets a flag.
        bSkipRegistry = False
        bSkipFile = False
        bSkipEmbed = False
        bSkipDrives = False
        bSkipAppFile = False
        bSkipLocalEmbed = False

        ' First candidate key. A result that is not exactly 29 characters sends control to the
        ' Else branch, which returns False without any further candidate.
        Dim expectedKey As String = BuildFingerprint(_PasswordStyle.UseRegistry, _PasswordStyle.UseFile, _PasswordStyle.UseEmbedded, _PasswordStyle.UseDrives, _PasswordStyle.UseAppFile, _PasswordStyle.UseLocalEmbedded, True)
        If expectedKey.Length = 29 Then

            Dim mismatchCount As Integer = 0

            ' A mismatch counts only for sources the request enables, while the skip flag after
            ' each check is set on a match whether or not that source is enabled.
            If (_PasswordStyle.UseAppFile = True) Then
                If _PasswordStyle.LicenseKey.Substring(0, 4) <> expectedKey.Substring(0, 4) Then
                    mismatchCount += 1
                End If
            End If
            If _PasswordStyle.LicenseKey.Substring(0, 4) = expectedKey.Substring(0, 4) Then
                bSkipAppFile = True
            End If

            If (_PasswordStyle.UseRegistry = True) Then
                If _PasswordStyle.LicenseKey.Substring(5, 4) <> expectedKey.Substring(5, 4) Then
                    mismatchCount += 1
                End If
            End If
            If _PasswordStyle.LicenseKey.Substring(5, 4) = expectedKey.Substring(5, 4) Then
                bSkipRegistry = True
            End If

            If (_PasswordStyle.UseFile = True) Then
                If _PasswordStyle.LicenseKey.Substring(10, 4) <> expectedKey.Substring(10, 4) Then
                    ' In the first pass a file segment that differs from the candidate is still
                    ' forgiven when IsAcceptedFileSegment accepts it, and it then sets bSkipFile
                    ' too.
                    If Not IsAcceptedFileSegment(_PasswordStyle.LicenseKey.Substring(10, 4)) Then
                        mismatchCount += 1
                    End If
                End If
            End If
            If _PasswordStyle.LicenseKey.Substring(10, 4) = expectedKey.Substring(10, 4) Then
                bSkipFile = True
            ElseIf IsAcceptedFileSegment(_PasswordStyle.LicenseKey.Substring(10, 4)) Then
                bSkipFile = True
            End If

            If (_PasswordStyle.UseEmbedded = True) Then
                If _PasswordStyle.LicenseKey.Substring(15, 4) <> expectedKey.Substring(15, 4) Then
                    mismatchCount += 1
                End If
            End If
            If _PasswordStyle.LicenseKey.Substring(15, 4) = expectedKey.Substring(15, 4) Then
                bSkipEmbed = True
            End If

            If (_PasswordStyle.UseDrives = True) Then
                If _PasswordStyle.LicenseKey.Substring(20, 4) <> expectedKey.Substring(20, 4) Then
                    ' Drive segments get the same forgiveness through IsAcceptedDriveSegment, in
                    ' the first pass only.
                    If Not IsAcceptedDriveSegment(_PasswordStyle.LicenseKey.Substring(20, 4)) Then
                        mismatchCount += 1
                    End If
                End If
            End If
            If _PasswordStyle.LicenseKey.Substring(20, 4) = expectedKey.Substring(20, 4) Then
                bSkipDrives = True
            ElseIf IsAcceptedDriveSegment(_PasswordStyle.LicenseKey.Substring(20, 4)) Then
                bSkipDrives = True
            End If

            If (_PasswordStyle.UseLocalEmbedded = True) Then
                If _PasswordStyle.LicenseKey.Substring(25, 4) <> expectedKey.Substring(25, 4) Then
                    mismatchCount += 1
                End If
            End If
            If _PasswordStyle.LicenseKey.Substring(25, 4) = expectedKey.Substring(25, 4) Then
                bSkipLocalEmbed = True
            End If

            ' Negative means more mismatches than allowed; with AllowedMismatches 1 and two
            ' mismatches, 1 - 2 = -1, so the second candidate is tried. The retries below recount
            ' from zero, check each enabled segment strictly with no accepted-segment exceptions,
            ' and leave the skip flags as the first pass set them.
            If _PasswordStyle.AllowedMismatches - mismatchCount < 0 Then
                expectedKey = ComposeKeyUnsynchronized(_PasswordStyle.UseRegistry, _PasswordStyle.UseFile, _PasswordStyle.UseEmbedded, _PasswordStyle.UseDrives, _PasswordStyle.UseAppFile, _PasswordStyle.UseLocalEmbedded, True)
                ' When this candidate is not 29 characters, mismatchCount keeps its first-pass
                ' value and the next check decides whether the third candidate is tried.
                If expectedKey.Length = 29 Then

                    mismatchCount = 0

                    If (_PasswordStyle.UseAppFile = True) Then
                        If _PasswordStyle.LicenseKey.Substring(0, 4) <> expectedKey.Substring(0, 4) Then
                            mismatchCount += 1
                        End If
                    End If

                    If (_PasswordStyle.UseRegistry = True) Then
                        If _PasswordStyle.LicenseKey.Substring(5, 4) <> expectedKey.Substring(5, 4) Then
                            mismatchCount += 1
                        End If
                    End If

                    If (_PasswordStyle.UseFile = True) Then
                        If _PasswordStyle.LicenseKey.Substring(10, 4) <> expectedKey.Substring(10, 4) Then
                            mismatchCount += 1
                        End If
                    End If

                    If (_PasswordStyle.UseEmbedded = True) Then
                        If _PasswordStyle.LicenseKey.Substring(15, 4) <> expectedKey.Substring(15, 4) Then
                            mismatchCount += 1
                        End If
                    End If

                    If (_PasswordStyle.UseDrives = True) Then
                        If _PasswordStyle.LicenseKey.Substring(20, 4) <> expectedKey.Substring(20, 4) Then
                            mismatchCount += 1
                        End If
                    End If

                    If (_PasswordStyle.UseLocalEmbedded = True) Then
                        If _PasswordStyle.LicenseKey.Substring(25, 4) <> expectedKey.Substring(25, 4) Then
                            mismatchCount += 1
                        End If
                    End If

                End If

                If _PasswordStyle.AllowedMismatches - mismatchCount < 0 Then
                    ' Third candidate, checked by the same strict recount.
                    expectedKey = BuildLicenseKey(_PasswordStyle.UseRegistry, _PasswordStyle.UseFile, _PasswordStyle.UseEmbedded, _PasswordStyle.UseDrives, _PasswordStyle.UseAppFile, _PasswordStyle.UseLocalEmbedded, True)
                    If expectedKey.Length = 29 Then

                        mismatchCount = 0

                        If (_PasswordStyle.UseAppFile = True) Then
                            If _PasswordStyle.LicenseKey.Substring(0, 4) <> expectedKey.Substring(0, 4) Then
                                mismatchCount += 1
                            End If
                        End If

                        If (_PasswordStyle.UseRegistry = True) Then
                            If _PasswordStyle.LicenseKey.Substring(5, 4) <> expectedKey.Substring(5, 4) Then
                                mismatchCount += 1
                            End If
                        End If

                        If (_PasswordStyle.UseFile = True) Then
                            If _PasswordStyle.LicenseKey.Substring(10, 4) <> expectedKey.Substring(10, 4) Then
                                mismatchCount += 1
                            End If
                        End If

                        If (_PasswordStyle.UseEmbedded = True) Then
                            If _PasswordStyle.LicenseKey.Substring(15, 4) <> expectedKey.Substring(15, 4) Then
                                mismatchCount += 1
                            End If
                        End If

                        If (_PasswordStyle.UseDrives = True) Then
                            If _PasswordStyle.LicenseKey.Substring(20, 4) <> expectedKey.Substring(20, 4) Then
                                mismatchCount += 1
                            End If
                        End If

                        If (_PasswordStyle.UseLocalEmbedded = True) Then
                            If _PasswordStyle.LicenseKey.Substring(25, 4) <> expectedKey.Substring(25, 4) Then
                                mismatchCount += 1
                            End If
                        End If

                    End If

                    If _PasswordStyle.AllowedMismatches - mismatchCount < 0 Then

                        ' Last resort: the whole key must equal GetKeyPrefix, and that prefix must
                        ' differ from a string-table entry, for the count to drop to zero.
                        expectedKey = GetKeyPrefix()
                        If _PasswordStyle.LicenseKey = expectedKey AndAlso expectedKey <> Resources2.StringTable.GetString(156506) Then
                            mismatchCount = 0
                        End If

                    End If

                End If
            End If

            ' The final verdict compares against _PasswordLength, not AllowedMismatches, which
            ' only decides whether more candidates are tried. With _PasswordLength 2, a count of 2
            ' gives 0 and passes, while 3 gives -1 and fails.
            If _PasswordLength - mismatchCount < 0 Then
                Return False
            End If

        Else
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Reads the alternate store first. Because ReadRegistryLicense replaces only on a strictly
    ''' newer Timestamp, the alternate record wins when both timestamps are equal.
    ''' </summary>
    Friend Shared Sub LoadFromRegistry(ByRef license As LicenseRecord, ByVal presetPath As String, ByVal includeAlternate As Boolean)

        If (includeAlternate = True) Then
            ReadRegistryLicense(license, presetPath, AlternateStoreName)
        End If

        ReadRegistryLicense(license, presetPath, DefaultStoreName)

    End Sub

#End Region


    ''' <summary>
    ''' Looks under HKEY_CURRENT_USER for a subkey named storeName plus a string-table suffix, then
    ''' decodes one named value. Every exception is swallowed, so a missing key, a failed cast or a
    ''' failed decode leaves license as it was.
    ''' </summary>
    Friend Shared Sub ReadRegistryLicense(ByRef license As LicenseRecord, ByVal presetPath As String, ByVal storeName As String)

        Try
            Dim __registrable_prefix As String = StorePaths.RegistryPrefix
            Dim __string_prefix As String = StorePaths.AlternateRegistryPrefix

            Dim __string_licensee As String = storeName & Resources2.StringTable.GetString(3256)
            Dim __registry_root As RegistryKey = Nothing
            __registry_root = Registry.CurrentUser

            Dim __registry_key As RegistryKey = Nothing
            ' With no preset path the primary prefix is tried, then the alternate prefix. A preset
            ' path replaces both prefixes.
            If (presetPath Is Nothing) Then
                __registry_key = __registry_root.OpenSubKey(__registrable_prefix & __string_licensee, False)
                If (__registry_key Is Nothing) Then
                    __registry_key = __registry_root.OpenSubKey(__string_prefix & __string_licensee, False)
                End If
            Else ' from preset
                __registry_key = __registry_root.OpenSubKey(presetPath & __string_licensee, False)
            End If

            If Not (__registry_key Is Nothing) Then
                Dim __serial_number As New LicenseRecord
                __serial_number.Decode(DirectCast(__registry_key.GetValue(Resources2.StringTable.GetString(16898)), String), CipherKey, CipherVector)
                ' When no record is held yet, the decoded one is taken, and the comparison below
                ' then compares it with itself and changes nothing.
                If (license Is Nothing) Then
                    license = __serial_number
                End If
                ' Strictly greater, so on a tie the record loaded earlier is kept.
                If (__serial_number.Timestamp > license.Timestamp) Then
                    license = __serial_number
                End If
            End If

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Two independent phases, each with its own Try: a file beside the licensed assembly, then
    ''' per-letter directories in the documents folder and on matching drives. A non-empty override
    ''' replaces DefaultStoreName in both phases.
    ''' </summary>
    Friend Shared Sub LoadFromAllLocations(ByRef license As LicenseRecord, ByVal licensedType As System.Type, ByVal storeNameOverride As String)

        Dim string_licensee As String = DefaultStoreName
        If Not (storeNameOverride Is Nothing) AndAlso (storeNameOverride.Length > 0) Then
            string_licensee = storeNameOverride
        End If

        Try
            ' The assembly location must be non-empty and an existing file; its directory and the
            ' store name go to ComputeTokenSafe, which yields the encoded license text.
            If (Resources2.StringTable.GetAssemblyLocation(licensedType.Assembly).ToString().Length > 0) AndAlso (System.IO.File.Exists(Resources2.StringTable.GetAssemblyLocation(licensedType.Assembly).ToString())) Then

                Dim serial_number As New LicenseRecord
                Dim licenseText As String = ComputeTokenSafe(System.IO.Path.GetDirectoryName(Resources2.StringTable.GetAssemblyLocation(licensedType.Assembly).ToString()), string_licensee)

                ' A null or empty result is not decoded, so license stays as it was.
                If Not (licenseText Is Nothing) AndAlso (licenseText.Length > 0) Then

                    serial_number.Decode(licenseText, CipherKey, CipherVector)
                    If (license Is Nothing) Then
                        license = serial_number
                    End If
                    If (serial_number.Timestamp > license.Timestamp) Then
                        license = serial_number
                    End If
                End If

            End If

        Catch
        End Try

        Try

            ' has to be an easy way to get this letter
            Dim cC As Integer = System.Text.Encoding.UTF8.GetBytes(string_licensee)(0)
            ' The start letter comes from the first UTF-8 byte of the store name: above 26 it
            ' keeps only its low four bits, then 64 is added. A name starting with R gives 82,
            ' then 82 And 15 = 2, then 66; the search then increments first, so C (67) is probed
            ' first. An empty name makes the index throw, the outer Catch takes it, and no
            ' directory search runs.
            cC = cC And &HFF
            If (cC > 26) Then cC = cC And &HF
            cC = cC + 64

            ' The documents folder is searched before any drive.
            SearchDriveForLicense(Environment.GetFolderPath(Environment.SpecialFolder.Personal), string_licensee, cC, license)

            Dim drives() As DriveInfo = DriveInfo.GetDrives()
            Dim drive_info As DriveInfo
            For Each drive_info In drives
                Try
                    ' The Try inside the loop lets one failing drive be skipped without ending the
                    ' loop over the rest.
                    If Not (drive_info.IsReady) Then Continue For

                    ' Only drives whose format and upper-cased DriveType name equal two
                    ' string-table entries are searched.
                    If ((drive_info.DriveFormat = Resources2.StringTable.GetString(156560)) AndAlso (drive_info.DriveType.ToString.ToUpper = Resources2.StringTable.GetString(156572))) Then
                        SearchDriveForLicense(drive_info.Name, string_licensee, cC, license)
                    End If
                Catch
                End Try
            Next

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Walks up to 26 letters starting just after startLetter and wraps from Z (90) to A (65). For
    ''' each letter it asks for directories named by that letter plus a string-table suffix. It
    ''' stops at the first letter with any match, whether reading from it works or not.
    ''' </summary>
    Private Shared Sub SearchDriveForLicense(ByVal rootPath As String, ByVal storeName As String, ByVal startLetter As Integer, ByRef license As LicenseRecord)

        Try


            Dim cio As Byte = CType(startLetter, Byte)

            ' Twenty-six passes probe each letter once. With startLetter 89 the order is Z, A, B,
            ' and so on up to Y.
            For x As Integer = 0 To 25
                cio += 1
                If (cio > 90) Then cio = 65

                ' If rootPath does not exist this throws, and the outer Catch ends the whole
                ' search.
                Dim directories As String() = System.IO.Directory.GetDirectories(rootPath, System.Text.ASCIIEncoding.ASCII.GetString(New Byte() {cio}) & Resources2.StringTable.GetString(156586))
                If Not (directories Is Nothing) AndAlso (directories.Length > 0) Then

                    Try

                        Dim serial_number As New LicenseRecord

                        Dim licenseText As String = ComputeTokenSafe(directories(0), storeName)
                        If Not (licenseText Is Nothing) AndAlso (licenseText.Length > 0) Then
                            serial_number.Decode(licenseText, CipherKey, CipherVector)
                            If (license Is Nothing) Then
                                license = serial_number
                            End If
                            If (serial_number.Timestamp > license.Timestamp) Then
                                license = serial_number
                            End If
                        End If

                        ' Only the first matching directory is read; a later match is never tried.
                        Exit For

                    Catch
                        Exit For
                    End Try
                End If
            Next

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Reads the default file before the alternate one, the reverse of the registry order, so on
    ''' equal timestamps the default file's record is kept.
    ''' </summary>
    Friend Shared Sub LoadFromFiles(ByRef license As LicenseRecord, ByVal presetPath As String, ByVal includeAlternate As Boolean)
        ReadLicenseFile(license, presetPath, DefaultStoreName)

        If (includeAlternate = True) Then
            ReadLicenseFile(license, presetPath, AlternateStoreName)
        End If

    End Sub

    ''' <summary>
    ''' The path is CommonApplicationData, folder and storeName joined with no separator added, so
    ''' folder must carry its own separators. The bytes are turned into a string with UTF-16
    ''' (Encoding.Unicode), matching how SaveLicense writes the file.
    ''' </summary>
    Friend Shared Sub ReadLicenseFile(ByRef license As LicenseRecord, ByVal presetPath As String, ByVal storeName As String)

        Try

            Dim folder As String = StorePaths.DataFolder
            ' A preset path replaces StorePaths.DataFolder completely.
            If (presetPath IsNot Nothing) Then folder = presetPath

            If System.IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & folder & storeName) Then
                Dim __serial_number As New LicenseRecord
                __serial_number.Decode(System.Text.Encoding.Unicode.GetString(ReadFileBytes(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & folder & storeName)), CipherKey, CipherVector)
                If (license Is Nothing) Then
                    license = __serial_number
                End If
                If (__serial_number.Timestamp > license.Timestamp) Then
                    license = __serial_number
                End If
            End If

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Writes the record in this order: alternate registry key when asked, the default or override
    ''' registry key, the assembly folder, per-letter directories, then the common application data
    ''' file. Each step has its own Try, so a failure in one still lets the later ones run. Registry
    ''' writes always use RegistryPrefix, and the file always uses DataFolder.
    ''' </summary>
    Friend Shared Sub SaveLicense(ByRef license As LicenseRecord, ByVal licensedType As System.Type, ByVal saveAlternate As Boolean, ByVal storeNameOverride As String)

        Dim string_licensee As String = DefaultStoreName
        If Not (storeNameOverride Is Nothing) AndAlso (storeNameOverride.Length > 0) Then
            string_licensee = storeNameOverride
        End If

        If (saveAlternate) Then
            ' save to registry
            Try
                Dim __registrable_prefix As String = StorePaths.RegistryPrefix

                Dim __string_licensee As String = AlternateStoreName & Resources2.StringTable.GetString(3256)
                Dim __registry_root As RegistryKey = Registry.CurrentUser

                ' Opened read-only only to test whether it exists. A missing key is created, then
                ' reopened writable below, because the read-only handle cannot take SetValue.
                Dim __registry_key As RegistryKey = __registry_root.OpenSubKey(__registrable_prefix & __string_licensee, False)
                If (__registry_key Is Nothing) Then

                    ' May be a limited user
                    __registry_root = Registry.CurrentUser
                    __registry_key = __registry_root.CreateSubKey(__registrable_prefix & __string_licensee)
                End If

                __registry_root = Registry.CurrentUser
                __registry_key = __registry_root.OpenSubKey(__registrable_prefix & __string_licensee, True)
                If Not (__registry_key Is Nothing) Then
                    Dim __serial_number As String = license.Encode(CipherKey, CipherVector)
                    ' Same value name that ReadRegistryLicense reads back.
                    __registry_key.SetValue(Resources2.StringTable.GetString(16898), __serial_number)
                    __registry_key.Close()
                End If

            Catch
            End Try
        End If

        Try

            Dim __registrable_prefix As String = StorePaths.RegistryPrefix

            Dim __string_licensee As String = string_licensee & Resources2.StringTable.GetString(3256)
            Dim __registry_root As RegistryKey = Registry.CurrentUser

            Dim __registry_key As RegistryKey = __registry_root.OpenSubKey(__registrable_prefix & __string_licensee, False)
            If (__registry_key Is Nothing) Then

                ' May be a limited user
                __registry_root = Registry.CurrentUser
                __registry_key = __registry_root.CreateSubKey(__registrable_prefix & __string_licensee)
            End If

            __registry_root = Registry.CurrentUser
            __registry_key = __registry_root.OpenSubKey(__registrable_prefix & __string_licensee, True)
            If Not (__registry_key Is Nothing) Then
                Dim __serial_number As String = license.Encode(CipherKey, CipherVector)
                __registry_key.SetValue(Resources2.StringTable.GetString(16898), __serial_number)
                __registry_key.Close()
            End If

        Catch
        End Try

        Try

            If (Resources2.StringTable.GetAssemblyLocation(licensedType.Assembly).ToString().Length > 0) AndAlso (System.IO.File.Exists(Resources2.StringTable.GetAssemblyLocation(licensedType.Assembly).ToString())) Then

                ' Writes the encoded text beside the assembly; LoadFromAllLocations reads it back
                ' through ComputeTokenSafe using the same directory and store name.
                ComputeNumericCode(System.IO.Path.GetDirectoryName(Resources2.StringTable.GetAssemblyLocation(licensedType.Assembly).ToString()), string_licensee, license.Encode(CipherKey, CipherVector))
            End If

        Catch
        End Try

        Try

            ' has to be an easy way to get this letter
            Dim letterCode As Integer = System.Text.Encoding.UTF8.GetBytes(string_licensee)(0)
            ' Must stay the same as the letter derivation in LoadFromAllLocations, or records
            ' saved here land in directories the loader never probes.
            letterCode = letterCode And &HFF
            If (letterCode > 26) Then letterCode = letterCode And &HF
            letterCode = letterCode + 64

            ' Encoded once and reused for the documents folder and every matching drive.
            Dim encodedLicense As String = license.Encode(CipherKey, CipherVector)
            SaveToDriveDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Personal), string_licensee, encodedLicense, letterCode)

            Dim drives() As DriveInfo = DriveInfo.GetDrives()
            Dim drive_info As DriveInfo
            For Each drive_info In drives
                Try
                    If Not (drive_info.IsReady) Then Continue For

                    If ((drive_info.DriveFormat = Resources2.StringTable.GetString(156560)) AndAlso (drive_info.DriveType.ToString.ToUpper = Resources2.StringTable.GetString(156572))) Then
                        SaveToDriveDirectory(drive_info.Name, string_licensee, encodedLicense, letterCode)
                    End If
                Catch
                End Try
            Next

        Catch
        End Try

        Try
            ' save to disk
            Dim stream As New System.IO.FileStream(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & StorePaths.DataFolder & string_licensee, System.IO.FileMode.Create, System.IO.FileAccess.ReadWrite)
            Dim data As Byte() = System.Text.Encoding.Unicode.GetBytes(license.Encode(CipherKey, CipherVector))
            stream.Write(data, 0, data.Length)
            stream.Close()

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Uses the same letter walk as SearchDriveForLicense but writes into the first matching
    ''' directory found. Unlike the search, a failed write moves on to the next letter rather than
    ''' stopping. When no letter matches, nothing is written, because no directory is created.
    ''' </summary>
    Private Shared Sub SaveToDriveDirectory(ByVal rootPath As String, ByVal storeName As String, ByVal licenseText As String, ByVal startLetter As Integer)

        Try

            Dim cio As Byte = CType(startLetter, Byte)

            For x As Integer = 0 To 25
                cio += 1
                If (cio > 90) Then cio = 65

                Dim directories As String() = System.IO.Directory.GetDirectories(rootPath, System.Text.ASCIIEncoding.ASCII.GetString(New Byte() {cio}) & Resources2.StringTable.GetString(156586))
                If (directories IsNot Nothing) AndAlso (directories.Length > 0) Then
                    Try
                        ComputeNumericCode(directories(0), storeName, licenseText)
                        Exit For

                    Catch
                    End Try
                End If
            Next

        Catch
        End Try

    End Sub

End Class

End Namespace
