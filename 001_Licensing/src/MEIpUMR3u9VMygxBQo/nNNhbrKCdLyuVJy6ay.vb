' Finds, ranks and stores a license record of type sA3gFJ6lBhPTWg9DYK in several places: per-user
' registry keys, a file beside a component's assembly, lettered folders under the user's documents
' folder and on selected drives, and a file under the common application data folder. Each loader
' builds a candidate from stored text with Dv5qlI2o7s and replaces the ByRef license only when it
' is Nothing or the candidate's xIuqIHiY2C is strictly greater, so calling loaders in turn keeps
' the highest-ranked record. The saver writes the text from daYqu0I0wG to the same places.
' XZMLM25tjT separately checks a 29-character code of six 4-character blocks against up to four
' generated codes, allowing some blocks to differ. The four shared fields are read by every load
' and save path, so they must be set first.
Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports Microsoft.Win32

Namespace MEIpUMR3u9VMygxBQo
Partial Friend Class nNNhbrKCdLyuVJy6ay
    Inherits LicenseProvider

#Region "Fields"
    ''' <summary>
    ''' Default product name for the registry subkey, stored file names and folder search; a
    ''' non-empty productOverride replaces it where a method takes one.
    ''' </summary>
    Friend Shared e3Tbl8mw70 As String
    ''' <summary>
    ''' Second name, loaded or saved only when includeShared or saveShared is True.
    ''' </summary>
    Friend Shared NgobShuZoX As String
    ''' <summary>
    ''' Every read and every write passes y36jwGZFaY and then twHjOtEKuo, in that order, to the
    ''' record's Dv5qlI2o7s or daYqu0I0wG.
    ''' </summary>
    Friend Shared twHjOtEKuo() As Byte
    Friend Shared y36jwGZFaY() As Byte
#End Region

#Region "Methods"
    ''' <summary>
    ''' Each keyInfo flag decides whether one block counts as a mismatch: jLCq0vUABM block 1 (chars
    ''' 0-3), LSxqOp9YhD block 2 (5-8), pjeqe6vLn7 block 3 (10-13), kjRELIgguW block 4 (15-18),
    ''' crBqwxGlEe block 5 (20-23) and KA7qDEyHQ7 block 6 (25-28). The ByRef flags report equality
    ''' with the first generated code whatever the keyInfo flags are. keyInfo.r5SEYoG1dk needs at
    ''' least 29 characters, or Substring throws.
    ''' </summary>
    Friend Shared Function XZMLM25tjT(ByVal allowedMismatches As Integer, ByVal keyInfo As Qy7Gn1HmGt9WrbU8wt, ByRef secondBlockMatches As Boolean, ByRef thirdBlockMatches As Boolean, ByRef fourthBlockMatches As Boolean, ByRef fifthBlockMatches As Boolean, ByRef firstBlockMatches As Boolean, ByRef sixthBlockMatches As Boolean) As Boolean
        secondBlockMatches = False
        thirdBlockMatches = False
        fourthBlockMatches = False
        fifthBlockMatches = False
        firstBlockMatches = False
        sixthBlockMatches = False
        ' A generated code that is not exactly 29 characters makes the method return False at
        ' once, before any block is compared.
        Dim expectedCode As String = bRuLnI6Znf(keyInfo.LSxqOp9YhD, keyInfo.pjeqe6vLn7, keyInfo.kjRELIgguW, keyInfo.crBqwxGlEe, keyInfo.jLCq0vUABM, keyInfo.KA7qDEyHQ7, True)
        If expectedCode.Length = 29 Then
            Dim mismatchCount As Integer = 0
            If keyInfo.jLCq0vUABM AndAlso keyInfo.r5SEYoG1dk.Substring(0, 4) <> expectedCode.Substring(0, 4) Then mismatchCount += 1
            If keyInfo.r5SEYoG1dk.Substring(0, 4) = expectedCode.Substring(0, 4) Then firstBlockMatches = True
            If keyInfo.LSxqOp9YhD AndAlso keyInfo.r5SEYoG1dk.Substring(5, 4) <> expectedCode.Substring(5, 4) Then mismatchCount += 1
            If keyInfo.r5SEYoG1dk.Substring(5, 4) = expectedCode.Substring(5, 4) Then secondBlockMatches = True
            ' A differing third block is not counted when p6SjAFxq9H accepts it, and that same
            ' acceptance also sets thirdBlockMatches.
            If keyInfo.pjeqe6vLn7 AndAlso keyInfo.r5SEYoG1dk.Substring(10, 4) <> expectedCode.Substring(10, 4) Then
                If Not p6SjAFxq9H(keyInfo.r5SEYoG1dk.Substring(10, 4)) Then mismatchCount += 1
            End If
            If keyInfo.r5SEYoG1dk.Substring(10, 4) = expectedCode.Substring(10, 4) Then
                thirdBlockMatches = True
            Else
                If p6SjAFxq9H(keyInfo.r5SEYoG1dk.Substring(10, 4)) Then thirdBlockMatches = True
            End If
            If keyInfo.kjRELIgguW AndAlso keyInfo.r5SEYoG1dk.Substring(15, 4) <> expectedCode.Substring(15, 4) Then mismatchCount += 1
            If keyInfo.r5SEYoG1dk.Substring(15, 4) = expectedCode.Substring(15, 4) Then fourthBlockMatches = True
            ' The fifth block gets the same exemption through gMgj5BDSBe.
            If keyInfo.crBqwxGlEe AndAlso keyInfo.r5SEYoG1dk.Substring(20, 4) <> expectedCode.Substring(20, 4) Then
                If Not gMgj5BDSBe(keyInfo.r5SEYoG1dk.Substring(20, 4)) Then mismatchCount += 1
            End If
            If keyInfo.r5SEYoG1dk.Substring(20, 4) = expectedCode.Substring(20, 4) Then
                fifthBlockMatches = True
            Else
                If gMgj5BDSBe(keyInfo.r5SEYoG1dk.Substring(20, 4)) Then fifthBlockMatches = True
            End If
            If keyInfo.KA7qDEyHQ7 AndAlso keyInfo.r5SEYoG1dk.Substring(25, 4) <> expectedCode.Substring(25, 4) Then mismatchCount += 1
            If keyInfo.r5SEYoG1dk.Substring(25, 4) = expectedCode.Substring(25, 4) Then sixthBlockMatches = True
            ' y1ZEAuacNZ only decides whether to try the next generator. Example: y1ZEAuacNZ = 1
            ' and two counted blocks differ, so 1 - 2 = -1 and gIJLcXGKhW is tried. This pass has
            ' no exemptions and leaves the block flags alone. If its code is not 29 characters,
            ' the earlier count stays.
            If keyInfo.y1ZEAuacNZ - mismatchCount < 0 Then
                expectedCode = gIJLcXGKhW(keyInfo.LSxqOp9YhD, keyInfo.pjeqe6vLn7, keyInfo.kjRELIgguW, keyInfo.crBqwxGlEe, keyInfo.jLCq0vUABM, keyInfo.KA7qDEyHQ7, True)
                If expectedCode.Length = 29 Then
                    mismatchCount = 0
                    If keyInfo.jLCq0vUABM AndAlso keyInfo.r5SEYoG1dk.Substring(0, 4) <> expectedCode.Substring(0, 4) Then mismatchCount += 1
                    If keyInfo.LSxqOp9YhD AndAlso keyInfo.r5SEYoG1dk.Substring(5, 4) <> expectedCode.Substring(5, 4) Then mismatchCount += 1
                    If keyInfo.pjeqe6vLn7 AndAlso keyInfo.r5SEYoG1dk.Substring(10, 4) <> expectedCode.Substring(10, 4) Then mismatchCount += 1
                    If keyInfo.kjRELIgguW AndAlso keyInfo.r5SEYoG1dk.Substring(15, 4) <> expectedCode.Substring(15, 4) Then mismatchCount += 1
                    If keyInfo.crBqwxGlEe AndAlso keyInfo.r5SEYoG1dk.Substring(20, 4) <> expectedCode.Substring(20, 4) Then mismatchCount += 1
                    If keyInfo.KA7qDEyHQ7 AndAlso keyInfo.r5SEYoG1dk.Substring(25, 4) <> expectedCode.Substring(25, 4) Then mismatchCount += 1
                End If
                If keyInfo.y1ZEAuacNZ - mismatchCount < 0 Then
                    ' The third generator, lvrLi4OveW, is tried in the same way, only when the
                    ' recount still exceeds y1ZEAuacNZ.
                    expectedCode = lvrLi4OveW(keyInfo.LSxqOp9YhD, keyInfo.pjeqe6vLn7, keyInfo.kjRELIgguW, keyInfo.crBqwxGlEe, keyInfo.jLCq0vUABM, keyInfo.KA7qDEyHQ7, True)
                    If expectedCode.Length = 29 Then
                        mismatchCount = 0
                        If keyInfo.jLCq0vUABM AndAlso keyInfo.r5SEYoG1dk.Substring(0, 4) <> expectedCode.Substring(0, 4) Then mismatchCount += 1
                        If keyInfo.LSxqOp9YhD AndAlso keyInfo.r5SEYoG1dk.Substring(5, 4) <> expectedCode.Substring(5, 4) Then mismatchCount += 1
                        If keyInfo.pjeqe6vLn7 AndAlso keyInfo.r5SEYoG1dk.Substring(10, 4) <> expectedCode.Substring(10, 4) Then mismatchCount += 1
                        If keyInfo.kjRELIgguW AndAlso keyInfo.r5SEYoG1dk.Substring(15, 4) <> expectedCode.Substring(15, 4) Then mismatchCount += 1
                        If keyInfo.crBqwxGlEe AndAlso keyInfo.r5SEYoG1dk.Substring(20, 4) <> expectedCode.Substring(20, 4) Then mismatchCount += 1
                        If keyInfo.KA7qDEyHQ7 AndAlso keyInfo.r5SEYoG1dk.Substring(25, 4) <> expectedCode.Substring(25, 4) Then mismatchCount += 1
                    End If
                    If keyInfo.y1ZEAuacNZ - mismatchCount < 0 Then
                        ' Last step: the whole key must equal the YaZLaWnNsu result, and that
                        ' result must differ from one fixed string, for the count to drop to zero.
                        expectedCode = YaZLaWnNsu()
                        If (keyInfo.r5SEYoG1dk = expectedCode AndAlso expectedCode <> I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(2402)) Then mismatchCount = 0
                    End If
                End If
            End If
            ' The final verdict uses allowedMismatches, not y1ZEAuacNZ. Example: allowedMismatches
            ' = 0 and one block still counted, so 0 - 1 < 0 and the result is False.
            If allowedMismatches - mismatchCount < 0 Then Return False
        Else
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The shared name is loaded before e3Tbl8mw70. Replacement needs a strictly greater
    ''' xIuqIHiY2C, so on a tie the shared record is kept.
    ''' </summary>
    Friend Shared Sub cJ0LISUA8K(ByRef license As sA3gFJ6lBhPTWg9DYK, ByVal registryPath As String, ByVal includeShared As Boolean)
        If (includeShared = True) Then I3cLhgCMr1(license, registryPath, NgobShuZoX)
        I3cLhgCMr1(license, registryPath, e3Tbl8mw70)
    End Sub
    ''' <summary>
    ''' Looks under HKEY_CURRENT_USER for productName plus a fixed suffix. With no registryPath it
    ''' tries WPNbPqeyq3 and falls back to fsQbJVEA3e only when that key is absent; a given
    ''' registryPath is the only place tried. Keys are opened read-only, and any exception leaves
    ''' license unchanged.
    ''' </summary>
    Friend Shared Sub I3cLhgCMr1(ByRef license As sA3gFJ6lBhPTWg9DYK, ByVal registryPath As String, ByVal productName As String)
        Try
            Dim primaryPath As String = iFH3n3WicsMUunalKF.WPNbPqeyq3
            Dim secondaryPath As String = iFH3n3WicsMUunalKF.fsQbJVEA3e
            Dim subKeyName As String = productName & I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(2456)
            Dim currentUser As RegistryKey = Nothing
            currentUser = Registry.CurrentUser
            Dim licenseKey As RegistryKey = Nothing
            If (registryPath Is Nothing) Then
                licenseKey = currentUser.OpenSubKey(primaryPath & subKeyName, False)
                If (licenseKey Is Nothing) Then licenseKey = currentUser.OpenSubKey(secondaryPath & subKeyName, False)
            Else
                licenseKey = currentUser.OpenSubKey(registryPath & subKeyName, False)
            End If
            If (Not licenseKey Is Nothing) Then
                Dim candidate As sA3gFJ6lBhPTWg9DYK = New sA3gFJ6lBhPTWg9DYK
                ' The value name here matches the one the saver writes in EMlLN1XctP.
                Call candidate.Dv5qlI2o7s(DirectCast(licenseKey.GetValue(I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(2462)), String), y36jwGZFaY, twHjOtEKuo)
                ' A Nothing license simply takes the candidate; the next comparison is then
                ' against itself and changes nothing.
                If (license Is Nothing) Then license = candidate
                If (candidate.xIuqIHiY2C > license.xIuqIHiY2C) Then license = candidate
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Three sources are tried in order, each able to replace license by the same rule: the file
    ''' FHQLwpo8oH reads from the directory of the assembly path given by shJXuVKie7, then the
    ''' lettered folder search in the documents folder, then the same search on each qualifying
    ''' drive.
    ''' </summary>
    Friend Shared Sub iF6LT3wLZF(ByRef license As sA3gFJ6lBhPTWg9DYK, ByVal componentType As System.Type, ByVal productOverride As String)
        Dim productName As String = e3Tbl8mw70
        If (Not productOverride Is Nothing) AndAlso (productOverride.Length > 0) Then productName = productOverride
        Try
            If (I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.shJXuVKie7(componentType.Assembly).ToString.Length > 0) Then
                If (File.Exists(I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.shJXuVKie7(componentType.Assembly).ToString)) Then
                    Dim candidate As sA3gFJ6lBhPTWg9DYK = New sA3gFJ6lBhPTWg9DYK
                    Dim licenseText As String = FHQLwpo8oH(Path.GetDirectoryName(I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.shJXuVKie7(componentType.Assembly).ToString), productName)
                    If (Not licenseText Is Nothing) AndAlso (licenseText.Length > 0) Then
                        Call candidate.Dv5qlI2o7s(licenseText, y36jwGZFaY, twHjOtEKuo)
                        If (license Is Nothing) Then license = candidate
                        If (candidate.xIuqIHiY2C > license.xIuqIHiY2C) Then license = candidate
                    End If
                End If
            End If
        Catch
        End Try
        Try
            ' Turns the first UTF-8 byte of productName into a letter code from 64 to 90. Bytes
            ' above 26 keep only their low four bits. Example: "A" is byte 65, 65 And 15 = 1, plus
            ' 64 gives 65. An empty productName throws here and skips both folder searches.
            Dim startLetter As Int32 = Encoding.UTF8.GetBytes(productName)(0)
            startLetter = startLetter And &HFF
            If (startLetter > 26) Then startLetter = startLetter And &HF
            startLetter = startLetter + 64
            Call LoadFromMatchingFolder(Environment.GetFolderPath(Environment.SpecialFolder.Personal), productName, startLetter, license)
            Dim drives() As DriveInfo = DriveInfo.GetDrives
            Dim drive As DriveInfo
            For Each drive In drives
                Try
                    ' Only drives that are ready and whose DriveFormat and upper-cased DriveType
                    ' name equal two fixed strings are searched. The inner Try keeps one failing
                    ' drive from ending the loop.
                    If (drive.IsReady = True) AndAlso (drive.DriveFormat = I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(2468)) AndAlso (drive.DriveType.ToString.ToUpper = I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(2480)) Then
                        Call LoadFromMatchingFolder(drive.Name, productName, startLetter, license)
                    End If
                Catch
                End Try
            Next drive
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Tries up to 26 letters, each one past the last, wrapping from 90 back to 65. Example:
    ''' startLetter 65 tries "B" first; 90 tries "A" first. The first letter whose pattern matches
    ''' any directory ends the search, and only folders(0) is read, whether or not it yields a
    ''' license.
    ''' </summary>
    Private Shared Sub LoadFromMatchingFolder(ByVal rootFolder As String, ByVal productName As String, ByVal startLetter As Int32, ByRef license As sA3gFJ6lBhPTWg9DYK)
        Try
            Dim letter As Byte = CType(startLetter, Byte)
            For i As Integer = 0 To 25
                letter = letter + 1
                If (letter > 90) Then letter = 65
                Dim folders() As String = Directory.GetDirectories(rootFolder, Encoding.ASCII.GetString(New Byte() {letter}) & I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(2494))
                If Not (folders Is Nothing) AndAlso (folders.Length > 0) Then
                    Try
                        Dim candidate As sA3gFJ6lBhPTWg9DYK = New sA3gFJ6lBhPTWg9DYK
                        Dim licenseText As String = FHQLwpo8oH(folders(0), productName)
                        If (Not licenseText Is Nothing) AndAlso (licenseText.Length > 0) Then
                            Call candidate.Dv5qlI2o7s(licenseText, y36jwGZFaY, twHjOtEKuo)
                            If (license Is Nothing) Then license = candidate
                            If (candidate.xIuqIHiY2C > license.xIuqIHiY2C) Then license = candidate
                        End If
                        Exit For
                    Catch
                        Exit For
                    End Try
                End If
            Next i
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Here e3Tbl8mw70 is loaded first, so on a tie it is kept over the shared name, the reverse of
    ''' the registry order.
    ''' </summary>
    Friend Shared Sub pXqLtS8veW(ByRef license As sA3gFJ6lBhPTWg9DYK, ByVal dataFolder As String, ByVal includeShared As Boolean)
        lQVLrHf0CP(license, dataFolder, e3Tbl8mw70)
        If (includeShared = True) Then lQVLrHf0CP(license, dataFolder, NgobShuZoX)
    End Sub
    ''' <summary>
    ''' The path is joined without separators, so yQEbFOklMZ or dataFolder must supply them. The
    ''' bytes from lqvL0chYif are decoded as UTF-16, matching how the saver writes the file.
    ''' </summary>
    Friend Shared Sub lQVLrHf0CP(ByRef license As sA3gFJ6lBhPTWg9DYK, ByVal dataFolder As String, ByVal fileName As String)
        Try
            Dim folder As String = iFH3n3WicsMUunalKF.yQEbFOklMZ
            If (Not dataFolder Is Nothing) Then folder = dataFolder
            If (File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & folder & fileName)) Then
                Dim candidate As sA3gFJ6lBhPTWg9DYK = New sA3gFJ6lBhPTWg9DYK
                Call candidate.Dv5qlI2o7s(Encoding.Unicode.GetString(lqvL0chYif(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & folder & fileName)), y36jwGZFaY, twHjOtEKuo)
                If (license Is Nothing) Then license = candidate
                If (candidate.xIuqIHiY2C > license.xIuqIHiY2C) Then license = candidate
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Writes the daYqu0I0wG text to the registry (shared name first when saveShared is True),
    ''' beside the assembly, in the lettered folders and under common application data. Each step
    ''' has its own Try, so one failure does not stop the later steps.
    ''' </summary>
    Friend Shared Sub EMlLN1XctP(ByRef license As sA3gFJ6lBhPTWg9DYK, ByVal componentType As System.Type, ByVal saveShared As Boolean, ByVal productOverride As String)
        Dim productName As String = e3Tbl8mw70
        If (Not productOverride Is Nothing) AndAlso (productOverride.Length > 0) Then
            productName = productOverride
        End If
        If (saveShared = True) Then
            Try
                Dim basePath As String = iFH3n3WicsMUunalKF.WPNbPqeyq3
                Dim subKeyName As String = NgobShuZoX & I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(2456)
                Dim currentUser As RegistryKey = Registry.CurrentUser
                ' The key is opened read-only to test whether it exists, created if it does not,
                ' and then reopened writable for SetValue. Saves always go under WPNbPqeyq3 and
                ' never under fsQbJVEA3e.
                Dim licenseKey As RegistryKey = currentUser.OpenSubKey(basePath & subKeyName, False)
                If (licenseKey Is Nothing) Then
                    currentUser = Registry.CurrentUser
                    licenseKey = currentUser.CreateSubKey(basePath & subKeyName)
                End If
                currentUser = Registry.CurrentUser
                licenseKey = currentUser.OpenSubKey(basePath & subKeyName, True)
                If (Not licenseKey Is Nothing) Then
                    Dim licenseText As String = license.daYqu0I0wG(y36jwGZFaY, twHjOtEKuo)
                    Call licenseKey.SetValue(I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(2462), licenseText)
                    Call licenseKey.Close()
                End If
            Catch
            End Try
        End If
        Try
            Dim basePath As String = iFH3n3WicsMUunalKF.WPNbPqeyq3
            ' The per-product key is always written, whether or not the shared key was.
            Dim subKeyName As String = productName & I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(2456)
            Dim currentUser As RegistryKey = Registry.CurrentUser
            Dim licenseKey As RegistryKey = currentUser.OpenSubKey(basePath & subKeyName, False)
            If (licenseKey Is Nothing) Then
                currentUser = Registry.CurrentUser
                licenseKey = currentUser.CreateSubKey(basePath & subKeyName)
            End If
            currentUser = Registry.CurrentUser
            licenseKey = currentUser.OpenSubKey(basePath & subKeyName, True)
            If (Not licenseKey Is Nothing) Then
                Dim licenseText As String = license.daYqu0I0wG(y36jwGZFaY, twHjOtEKuo)
                Call licenseKey.SetValue(I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(2462), licenseText)
                Call licenseKey.Close()
            End If
        Catch
        End Try
        Try
            If (I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.shJXuVKie7(componentType.Assembly).ToString.Length > 0) Then
                ' Uses the same assembly directory and product name that iF6LT3wLZF reads back
                ' through FHQLwpo8oH.
                If (File.Exists(I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.shJXuVKie7(componentType.Assembly).ToString)) Then MRlLGsRZsl(Path.GetDirectoryName(I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.shJXuVKie7(componentType.Assembly).ToString), productName, license.daYqu0I0wG(y36jwGZFaY, twHjOtEKuo))
            End If
        Catch
        End Try
        Try
            ' The letter is derived exactly as in iF6LT3wLZF, so saving and loading search the
            ' same folders.
            Dim startLetter As Int32 = Encoding.UTF8.GetBytes(productName)(0)
            startLetter = startLetter And &HFF
            If (startLetter > 26) Then startLetter = startLetter And &HF
            startLetter = startLetter + 64
            Dim licenseText As String = license.daYqu0I0wG(y36jwGZFaY, twHjOtEKuo)
            Call SaveToMatchingFolder(Environment.GetFolderPath(Environment.SpecialFolder.Personal), productName, licenseText, startLetter)
            Dim drives() As DriveInfo = DriveInfo.GetDrives
            Dim drive As DriveInfo
            For Each drive In drives
                Try
                    If (drive.IsReady = True) AndAlso (drive.DriveFormat = I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(2468)) AndAlso (drive.DriveType.ToString.ToUpper = I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(2480)) Then
                        Call SaveToMatchingFolder(drive.Name, productName, licenseText, startLetter)
                    End If
                Catch
                End Try
            Next drive
        Catch
        End Try
        Try
            ' FileMode.Create overwrites any existing file. The name is productName under
            ' yQEbFOklMZ, while lQVLrHf0CP reads e3Tbl8mw70 or NgobShuZoX under yQEbFOklMZ or a
            ' given dataFolder.
            Dim licenseFile As FileStream = New FileStream(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & iFH3n3WicsMUunalKF.yQEbFOklMZ & productName, FileMode.Create, FileAccess.ReadWrite)
            ' Encoded as UTF-16 to match the Encoding.Unicode decode in lQVLrHf0CP.
            Dim licenseBytes() As Byte = Encoding.Unicode.GetBytes(license.daYqu0I0wG(y36jwGZFaY, twHjOtEKuo))
            licenseFile.Write(licenseBytes, 0, licenseBytes.Length)
            Call licenseFile.Close()
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same letter walk as LoadFromMatchingFolder and writes to folders(0) of the first
    ''' letter that matches. Unlike the loader, a failed write moves on to the next letter, and only
    ''' a successful write stops the loop.
    ''' </summary>
    Private Shared Sub SaveToMatchingFolder(ByVal rootFolder As String, ByVal productName As String, ByVal licenseText As String, ByVal startLetter As Int32)
        Try
            Dim letter As Byte = CType(startLetter, Byte)
            For i As Integer = 0 To 25
                letter = letter + 1
                If (letter > 90) Then letter = 65
                Dim folders() As String = Directory.GetDirectories(rootFolder, Encoding.ASCII.GetString(New Byte() {letter}) & I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(2494))
                If Not (folders Is Nothing) AndAlso (folders.Length > 0) Then
                    Try
                        Call MRlLGsRZsl(folders(0), productName, licenseText)
                        Exit For
                    Catch
                    End Try
                End If
            Next i
        Catch
        End Try
    End Sub
#End Region

End Class
End Namespace
