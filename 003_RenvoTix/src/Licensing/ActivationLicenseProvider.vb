' Provides a license provider that combines a xorshift random generator, a lookup of the
' assembly's folder, local and remote floating-license acquisition, and the refreshing of cached
' license key parts. Floating acquisition builds a packet from a random nonce, a machine
' fingerprint and optional data, and sends it over a transport or a net.tcp WCF channel. It then
' checks the signed reply, matches the echoed nonce and starts a keep-alive timer on a session
' object. Failures set a status and, unless silent, go through handlers that may show a message,
' disable the main window and end the process. Shared fields carry cached keys and one-time flags
' across calls, while the generator state belongs to each instance.
Imports RenvoTix
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Namespace Global.Licensing
    Partial Friend Class ActivationLicenseProvider
        Inherits System.ComponentModel.LicenseProvider

#Region "License Key Revalidation"
        ''' <summary>
        ''' RefreshLicense compares ComputeKeyHash against this value; a match discards the stored
        ''' record and forces the key parts to be rebuilt and saved.
        ''' </summary>
        Private Const BlockedKeyHash As Integer = 1718264361
        ''' <summary>
        ''' Equals 2^-31, so a 31-bit value times this lies in [0, 1); for example 2^30 gives 0.5.
        ''' </summary>
        Private Const ReciprocalIntRange As Double = 4.656612873077393E-10
        ''' <summary>
        ''' Equals 2^-32 and scales a full 32-bit UInteger into [0, 1); it is used only in the
        ''' wide-range branch of ComputeIntInRange.
        ''' </summary>
        Private Const ReciprocalUIntRange As Double = 2.3283064365386963E-10
        ''' <summary>
        ''' SeedA, SeedB and SeedC are fixed start values for states B, C and D, so only state A
        ''' depends on the caller's seed.
        ''' </summary>
        Private Const SeedA As UInteger = 842502087UI
        Private Const SeedB As UInteger = 3579807591UI
        Private Const SeedC As UInteger = 273326509UI
        ''' <summary>
        ''' Holds 0x80000000, the first bit NextBoolean reads from each freshly drawn word.
        ''' </summary>
        Private Const TopBitMask As UInteger = 2147483648UI

        ' internal state of PRNG
        Private _stateA As UInteger
        Private _stateB As UInteger
        Private _stateC As UInteger
        Private _stateD As UInteger
        ''' <summary>
        ''' _bitBuffer keeps the last drawn word, and NextBoolean consumes it one bit at a time;
        ''' _bitMask marks the bit being read, and a new word is drawn only when the mask equals 1.
        ''' </summary>
        Private _bitBuffer As UInteger
        Private _bitMask As UInteger

        ''' <summary>
        ''' Records when CheckClockRollback last ran; the next call compares against it.
        ''' </summary>
        Private Shared _lastCheckTime As DateTime
        ''' <summary>
        ''' Ensures the ProcessExit handler is added only once, no matter how often
        ''' TryAcquireLicenseRemote runs.
        ''' </summary>
        Private Shared _exitHandlerRegistered As Boolean
#End Region ' License Key Revalidation

#Region "Encryption"
        ''' <summary>
        ''' The three cached key parts come either from a stored record split on backslashes or from
        ''' fresh values built in RefreshLicense.
        ''' </summary>
        Private Shared _cachedKeyPrimary As String
        Private Shared _cachedKeySecondary As String
        Private Shared _cachedKeyTertiary As String
        ''' <summary>
        ''' The serial is kept as plain text here; the record stores it as Base64 of its UTF-16
        ''' bytes.
        ''' </summary>
        Private Shared _cachedSerial As String
        ''' <summary>
        ''' Once set, non-forced calls to RefreshLicense do nothing, so a non-forced load runs only
        ''' once.
        ''' </summary>
        Private Shared _isInitialized As Boolean
        ''' <summary>
        ''' Stops RefreshLicense from creating a second refresh timer.
        ''' </summary>
        Private Shared _refreshTimerStarted As Boolean
        Private Shared _syncLock As Object
        Private Shared _unhookedFromEvent As Boolean
        ''' <summary>
        ''' When a failure handler is about to end the process, these decide whether a
        ''' KeepAliveMonitor timer starts first and its due time in milliseconds.
        ''' </summary>
        Friend Shared _keepAliveEnabled As Boolean
        Friend Shared _keepAliveDelay As Integer
        ''' <summary>
        ''' Candidate serial sources, tried in RefreshLicense in the order override, stored, cached;
        ''' empty strings are skipped.
        ''' </summary>
        Private Shared _cachedLicenseKey As String
        Private Shared _overrideLicenseKey As String
        Private Shared _storedLicenseKey As String

        ''' <summary>
        ''' The design-time type resolution service is preferred because it reports where the
        ''' assembly really lives; the code base and module path are the fallbacks.
        ''' </summary>
        Friend Shared Function GetAssemblyDirectory(ByVal context As System.ComponentModel.LicenseContext) As String
            Dim installFolder As String = Nothing

            If (Not context Is Nothing) Then
                Dim resolver As ITypeResolutionService = context.GetService(GetType(ITypeResolutionService))
                If (Not resolver Is Nothing) Then
                    ' GetPathOfAssembly may return Nothing, in which case the code falls through
                    ' to the fallbacks below.
                    installFolder = Path.GetDirectoryName(resolver.GetPathOfAssembly(GetType(ActivationLicenseProvider).Assembly.GetName()))
                End If
            End If
            If (Not installFolder Is Nothing) Then
                Return installFolder
            End If

            ' If the code base begins with the string-table prefix, that prefix is stripped to
            ' leave a path; otherwise the module's file path is used instead.
            installFolder = GetType(ActivationLicenseProvider).Assembly.CodeBase
            If (installFolder.StartsWith(Resources2.StringTable.GetString(156342))) Then
                installFolder = installFolder.Replace(Resources2.StringTable.GetString(156342), "")
            Else
                installFolder = GetType(ActivationLicenseProvider).Module.FullyQualifiedName
            End If

            ' Both fallbacks yield a file path, so only its directory is returned.
            Return Path.GetDirectoryName(installFolder)
        End Function
#End Region ' Encryption

#Region "Xor-Shift Pseudo Random Number Generator (PRNG) using XOR and Bitshift operations"
        ' for seeding with deterministic sequence
        Friend Sub SeedGenerator(ByVal seed As Integer)
            ' The same seed always restarts the same sequence. Under VB's default overflow
            ' checking, CUInt raises OverflowException for a negative seed.
            _stateA = CUInt(seed)
            _stateB = SeedA
            _stateC = SeedB
            _stateD = SeedC
        End Sub

        ' returns integers between 0 and max value of 0x7fffffff
        Friend Function NextInt() As Integer
            ' One xorshift step: t = a ^ (a << 11), the states shift down by one, and d becomes d
            ' ^ (d >> 19) ^ t ^ (t >> 8); each generator method repeats this step inline.
            Dim e As UInteger = _stateA Xor (_stateA << 11)
            _stateA = _stateB
            _stateB = _stateC
            _stateC = _stateD
            _stateD = _stateD Xor (_stateD >> 19) Xor (e Xor (e >> 8))
            ' Keeping the low 31 bits gives 0 to 2147483647; the top value is rejected by drawing
            ' again, so results run from 0 to 2147483646.
            Dim t As UInteger = _stateD And &H7FFFFFFFUI
            If t = &H7FFFFFFFUI Then
                ' drop integers whose value is exactly 2147483647
                Return NextInt()
            End If
            Return CInt(t)
        End Function

        ' returns integers between 0 and maxValue - 1
        Friend Function NextIntBounded(ByVal maxValue As Integer) As Integer
            ' A negative bound throws; a bound of 0 always returns 0.
            If maxValue < 0 Then
                Throw New Exception(Resources2.StringTable.GetString(156362) & maxValue.ToString() & Resources2.StringTable.GetString(156388))
            End If
            Dim e As UInteger = _stateA Xor (_stateA << 11)
            _stateA = _stateB
            _stateB = _stateC
            _stateC = _stateD
            _stateD = _stateD Xor (_stateD >> 19) Xor (e Xor (e >> 8))
            ' The 31-bit value is scaled to [0, 1) and multiplied by maxValue, so the result never
            ' reaches maxValue; for example 2^30 with maxValue 10 gives Fix(0.5 * 10) = 5.
            Return CInt(Fix(ReciprocalIntRange * CInt(_stateD And &H7FFFFFFFUI) * maxValue))
        End Function

        ' return integer between minValue and maxValue
        Friend Function NextIntWithin(ByVal minValue As Integer, ByVal maxValue As Integer) As Integer
            ' ComputeIntInRange yields at most maxValue - 1 when the range is at least 1, so the
            ' clamp to maxValue only applies to out-of-range results.
            Dim t As Integer = ComputeIntInRange(minValue, maxValue)
            If t < minValue OrElse t > maxValue Then
                ' discard result out of range
                Return maxValue
            End If
            Return t
        End Function

        Private Function ComputeIntInRange(ByVal minValue As Integer, ByVal maxValue As Integer) As Integer
            ' Equal bounds are allowed and return minValue.
            If minValue > maxValue Then
                Throw New Exception(Resources2.StringTable.GetString(156440))
            End If
            Dim e As UInteger = _stateA Xor (_stateA << 11)
            _stateA = _stateB
            _stateB = _stateC
            _stateC = _stateD
            ' The state is shifted before the range is known; both branches finish the same step,
            ' so exactly one word is consumed per call.
            Dim range As Integer = maxValue - minValue
            ' A negative range can only come from a subtraction that wrapped past Integer's limit;
            ' this branch scales the full 32-bit word by 2^-32 over a Long span.
            If range < 0 Then
                _stateD = _stateD Xor (_stateD >> 19) Xor (e Xor (e >> 8))
                Return minValue + CInt(Fix(ReciprocalUIntRange * _stateD * (CLng(maxValue) - CLng(minValue))))
            End If
            _stateD = _stateD Xor (_stateD >> 19) Xor (e Xor (e >> 8))
            ' Example: minValue 5, maxValue 15 and a masked word of 2^30 give 5 + Fix(0.5 * 10) =
            ' 10.
            Return minValue + CInt(Fix(ReciprocalIntRange * CInt(_stateD And &H7FFFFFFFUI) * range))
        End Function

        ' return real number uniformly between 0 and 1
        Friend Function NextDouble() As Double
            ' Unlike NextInt, the value 0x7FFFFFFF is not rejected here; it maps to just under 1.
            Dim e As UInteger = _stateA Xor (_stateA << 11)
            _stateA = _stateB
            _stateB = _stateC
            _stateC = _stateD
            _stateD = _stateD Xor (_stateD >> 19) Xor (e Xor (e >> 8))
            Return ReciprocalIntRange * CInt(_stateD And &H7FFFFFFFUI)
        End Function

        ' fill buffer with rng bytes
        Friend Sub FillRandomBytes(ByVal buffer() As Byte)
            ' Working on local copies keeps the hot loop off the fields; the final state is
            ' written back at the end.
            Dim a As UInteger = _stateA
            Dim b As UInteger = _stateB
            Dim c As UInteger = _stateC
            Dim d As UInteger = _stateD
            Dim index As Integer = 0
            Dim h As UInteger
            ' The limit lets the loop run only while four or more bytes remain. For a length of
            ' 10, bytes 0 to 3 and 4 to 7 are filled, and the tail writes bytes 8 and 9 from one
            ' more word. An empty buffer consumes no words.
            Dim limit As Integer = buffer.Length - 3
            While index < limit
                h = a Xor (a << 11)
                a = b
                b = c
                c = d
                d = d Xor (d >> 19) Xor (h Xor (h >> 8))
                ' Each word is stored little-endian, low byte first.
                buffer(index) = CByte(d And &HFFUI)
                buffer(index + 1) = CByte((d >> 8) And &HFFUI)
                buffer(index + 2) = CByte((d >> 16) And &HFFUI)
                buffer(index + 3) = CByte(d >> 24)
                index += 4
            End While

            ' fill the remaining 0 to 3 bytes
            If index < buffer.Length Then
                h = a Xor (a << 11)
                a = b
                b = c
                c = d
                d = d Xor (d >> 19) Xor (h Xor (h >> 8))
                ' The tail draws one extra word and keeps only as many of its low bytes as the
                ' buffer still needs; the rest are discarded.
                buffer(index) = CByte(d And &HFFUI)
                index += 1
                If index < buffer.Length Then
                    buffer(index) = CByte((d >> 8) And &HFFUI)
                    index += 1
                    If index < buffer.Length Then
                        buffer(index) = CByte((d >> 16) And &HFFUI)
                        index += 1
                        If index < buffer.Length Then
                            buffer(index) = CByte(d >> 24)
                        End If
                    End If
                End If
            End If

            ' save back to object
            _stateA = a
            ' Saving the advanced state lets later calls continue the sequence instead of
            ' repeating these bytes.
            _stateB = b
            _stateC = c
            _stateD = d
        End Sub

        ' full unsigned range
        Friend Function NextUInt() As UInteger
            ' Returns the raw 32-bit state word, covering the full UInteger range.
            Dim e As UInteger = _stateA Xor (_stateA << 11)
            _stateA = _stateB
            _stateB = _stateC
            _stateC = _stateD
            _stateD = _stateD Xor (_stateD >> 19) Xor (e Xor (e >> 8))
            Return _stateD
        End Function

        ' positive integer range
        Friend Function NextNonNegativeInt() As Integer
            ' Unlike NextInt, this keeps 0x7FFFFFFF, so the range is 0 to 2147483647 inclusive.
            Dim e As UInteger = _stateA Xor (_stateA << 11)
            _stateA = _stateB
            _stateB = _stateC
            _stateC = _stateD
            _stateD = _stateD Xor (_stateD >> 19) Xor (e Xor (e >> 8))
            Return CInt(_stateD And &H7FFFFFFFUI)
        End Function

        ' one bit at a time from a buffered value
        Friend Function NextBoolean() As Boolean
            ' A mask of 1 means the lowest bit was used last, so a new word is drawn and reading
            ' restarts at the top bit. A zero bit yields True.
            If _bitMask = 1UI Then
                Dim e As UInteger = _stateA Xor (_stateA << 11)
                _stateA = _stateB
                _stateB = _stateC
                _stateC = _stateD
                _stateD = _stateD Xor (_stateD >> 19) Xor (e Xor (e >> 8))
                _bitBuffer = _stateD
                _bitMask = TopBitMask
                Return (_bitBuffer And _bitMask) = 0UI
            End If
            ' Otherwise the next lower bit of the same word is read, giving 32 results per word
            ' drawn.
            _bitMask = _bitMask >> 1
            Return (_bitBuffer And _bitMask) = 0UI
        End Function

        Private Sub DoNothing()
        End Sub
#End Region

#Region "Floating License Revalidation"
        ''' <summary>
        ''' Has the Elapsed signature of System.Timers.Timer. File times count 100 ns ticks, so
        ''' 10000000 is one second.
        ''' </summary>
        Private Shared Sub CheckClockRollback(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs)
            ' If the absolute gap since the previous call is under one second, the process ends
            ' with exit code 1; otherwise the current time is stored for the next check.
            If Math.Abs(DateTime.Now.ToFileTimeUtc() - _lastCheckTime.ToFileTimeUtc()) < 10000000L Then
                TerminateProcess(GetCurrentProcess(), 1)
            End If
            _lastCheckTime = DateTime.Now
        End Sub

        ''' <summary>
        ''' An out-of-bounds range returns False instead of throwing, and a count of 0 returns True.
        ''' Both acquire paths use it to match the nonce echoed at body offset 1.
        ''' </summary>
        Private Shared Function BytesEqualAt(ByVal first() As Byte, ByVal second() As Byte, ByVal firstOffset As Integer, ByVal secondOffset As Integer, ByVal count As Integer) As Boolean
            If firstOffset + count > first.Length OrElse secondOffset + count > second.Length Then Return False
            For index As Integer = 0 To count - 1
                If first(firstOffset + index) <> second(secondOffset + index) Then Return False
            Next
            Return True
        End Function

        ''' <summary>
        ''' The message is shown only when the request asks for it. Termination depends only on
        ''' TerminateOnFailure, so a silent end is possible.
        ''' </summary>
        Private Shared Sub HandleLicenseFailure(ByVal request As LicenseRequest)
            If request.ShowServerErrorMessage Then
                Dim message As String = request.ServerErrorMessage

                If request.TerminateOnFailure Then
                    ' The keep-alive timer first fires after _keepAliveDelay ms and then every
                    ' 30000 ms; it is started before the message box, which blocks this thread.
                    If _keepAliveEnabled Then
                        KeepAliveMonitor.ShutdownTimer = New System.Threading.Timer(AddressOf New KeepAliveMonitor().OnTimer, Nothing, _keepAliveDelay, 30000)
                    End If
                    Try
                        ' Disabling the main window keeps the user from working in the app while
                        ' the message is up and the process is about to end.
                        EnableWindow(Process.GetCurrentProcess().MainWindowHandle, False)
                    Catch
                        ' if system calls not allowed, just show the message
                    End Try
                End If

                ShowMessage(message)
            End If

            If request.TerminateOnFailure Then
                Try
                    TerminateProcess(GetCurrentProcess(), 1)
                Catch
                End Try
            End If
        End Sub

        ''' <summary>
        ''' Follows the same order as HandleLicenseFailure but uses the user-limit flag and message.
        ''' </summary>
        Private Shared Sub HandleUserLimitFailure(ByVal request As LicenseRequest)
            If request.ShowUserLimitMessage Then
                Dim message As String = request.UserLimitMessage

                If request.TerminateOnFailure Then
                    If _keepAliveEnabled Then
                        KeepAliveMonitor.ShutdownTimer = New System.Threading.Timer(AddressOf New KeepAliveMonitor().OnTimer, Nothing, _keepAliveDelay, 30000)
                    End If
                    Try
                        EnableWindow(Process.GetCurrentProcess().MainWindowHandle, False)
                    Catch
                        ' if system calls not allowed, just show the message
                    End Try
                End If

                ShowMessage(message)
            End If

            If request.TerminateOnFailure Then
                Try
                    TerminateProcess(GetCurrentProcess(), 1)
                Catch
                End Try
            End If
        End Sub

        ''' <summary>
        ''' Sends a floating-license request over LicenseTransport, then decrypts and verifies the
        ''' reply. On success it replaces LocalLicenseSession.Current and returns True. Every
        ''' failure sets status, and unless silent is set, it calls one of the failure handlers.
        ''' </summary>
        Friend Shared Function TryAcquireLicenseLocal(ByVal key As Byte(), ByVal iv As Byte(), ByVal payload As Byte(), ByVal serverRequest As LicenseRequest, ByVal failureRequest As LicenseRequest, ByRef status As IntelliLock.Licensing.LicenseStatus, ByVal silent As Boolean) As Boolean
            Try
                ' The nonce comes from a cryptographic RNG. It is echoed back by the server to tie
                ' the reply to this request, and it is reused as the session token.
                Dim nonce(7) As Byte
                Using generator As RandomNumberGenerator = RandomNumberGenerator.Create()
                    generator.GetBytes(nonce)
                End Using
                Dim sessionToken As ULong = BitConverter.ToUInt64(nonce, 0)

                ' A non-empty key prefix that differs from the string-table value replaces the
                ' built fingerprint.
                Dim fingerprint() As Byte = Encoding.Unicode.GetBytes(BuildFingerprint(True, True, True, True, True, True, True))
                Dim prefix As String = GetKeyPrefix()
                If prefix IsNot Nothing AndAlso prefix.Length > 0 AndAlso prefix <> Resources2.StringTable.GetString(156506) Then
                    fingerprint = Encoding.Unicode.GetBytes(prefix)
                End If

                ' Packet layout: byte 0 is 0, bytes 1 to 8 hold the nonce, byte 9 the fingerprint
                ' length, bytes 10 to 13 the payload length, then the fingerprint and the payload.
                ' For a 20-byte fingerprint and a 100-byte payload the packet is 134 bytes and the
                ' payload starts at 34.
                Dim payloadLength() As Byte = BitConverter.GetBytes(payload.Length)
                Dim packet(13 + fingerprint.Length + payload.Length) As Byte
                packet(0) = 0
                Array.Copy(nonce, 0, packet, 1, 8)
                ' Convert.ToByte throws for a fingerprint over 255 bytes; the Catch then reports a
                ' server error.
                packet(9) = Convert.ToByte(fingerprint.Length)
                Array.Copy(payloadLength, 0, packet, 10, 4)
                Array.Copy(fingerprint, 0, packet, 14, fingerprint.Length)
                Array.Copy(payload, 0, packet, 14 + fingerprint.Length, payload.Length)

                Dim transport As New LicenseTransport(serverRequest.ServerUrl)
                Dim response() As Byte = transport.SendRequest(packet)

                ' The raw reply is checked for the user-limit marker before decryption is
                ' attempted.
                If response IsNot Nothing AndAlso response.Length > 0 AndAlso response(0) = 1 Then
                    status = IntelliLock.Licensing.LicenseStatus.FloatingLicenseUserExceeded
                    If Not silent Then HandleUserLimitFailure(failureRequest)
                    Return False
                End If

                If response Is Nothing OrElse response.Length = 0 Then
                    status = IntelliLock.Licensing.LicenseStatus.FloatingLicenseServerError
                    If Not silent Then HandleLicenseFailure(failureRequest)
                    Return False
                End If

                ' decrypt the reply
                Dim decrypted() As Byte = New Byte() {}
                Dim cipher As SymmetricAlgorithm = Resources2.StringTable.CreateCipher()
                ' Decryption uses CBC with the caller's key and IV. A wrong key or bad padding
                ' makes FlushFinalBlock throw, which ends in the server-error path.
                cipher.Mode = CipherMode.CBC
                Dim decryptor As ICryptoTransform = cipher.CreateDecryptor(key, iv)
                Dim memory As New MemoryStream()
                Dim crypto As New CryptoStream(memory, decryptor, CryptoStreamMode.Write)
                crypto.Write(response, 0, response.Length)
                crypto.FlushFinalBlock()
                decrypted = memory.ToArray()
                memory.Close()
                crypto.Close()

                ' A verified reply holds an Int32 signature length, the signature, and then the
                ' body, which is the rest of the stream.
                If failureRequest.VerifyResponse(decrypted) Then
                    Dim stream As New MemoryStream(decrypted)
                    Dim reader As New BinaryReader(stream)
                    stream.Position = 0
                    Dim signature() As Byte = reader.ReadBytes(reader.ReadInt32())
                    Dim body() As Byte = reader.ReadBytes(CInt(stream.Length - 4L - signature.Length))
                    reader.Close()

                    ' A body type of 0 means a grant; any other type is treated as the user limit
                    ' being reached.
                    If body.Length > 0 AndAlso body(0) = 0 Then
                        ' A nonce mismatch is reported as a server error, not as a user-limit
                        ' failure.
                        If BytesEqualAt(nonce, body, 0, 1, 8) Then
                            ' expected data was returned, parse it
                            Dim idBytes(15) As Byte
                            ' The body holds the session GUID at bytes 9 to 24, the lease id at 25
                            ' to 28 and the interval in seconds at 29 to 32. A body shorter than
                            ' 33 bytes throws and lands in the Catch.
                            Array.Copy(body, 9, idBytes, 0, 16)
                            Dim sessionId As New Guid(idBytes)
                            Dim leaseId As Integer = BitConverter.ToInt32(body, 25)
                            Dim interval As Integer = BitConverter.ToInt32(body, 29)

                            ' Releasing the earlier session first keeps a single current local
                            ' session.
                            If LocalLicenseSession.Current IsNot Nothing Then
                                LocalLicenseSession.Current.Release()
                            End If

                            ' create new client
                            LocalLicenseSession.Current = New LocalLicenseSession(sessionToken, fingerprint, sessionId, leaseId, serverRequest.ServerUrl, interval, failureRequest)
                            ' The interval is in seconds, so 60 gives a 60000 ms due time and
                            ' period.
                            LocalLicenseSession.Current.KeepAliveTimer = New System.Threading.Timer(AddressOf LocalLicenseSession.Current.OnKeepAlive, Nothing, interval * 1000, interval * 1000)

                            ' success
                            Return True
                        End If

                        status = IntelliLock.Licensing.LicenseStatus.FloatingLicenseServerError
                        If Not silent Then HandleLicenseFailure(failureRequest)
                        Return False
                    End If

                    status = IntelliLock.Licensing.LicenseStatus.FloatingLicenseUserExceeded
                    If Not silent Then HandleUserLimitFailure(failureRequest)
                    Return False
                End If

                status = IntelliLock.Licensing.LicenseStatus.FloatingLicenseServerError
                If Not silent Then HandleLicenseFailure(failureRequest)
                Return False
            Catch
                status = IntelliLock.Licensing.LicenseStatus.FloatingLicenseServerError
                If Not silent Then HandleLicenseFailure(failureRequest)
                Return False
            End Try
        End Function
#End Region ' Floating License Revalidation

#Region " Floating Client"
        ''' <summary>
        ''' Releases every remote session when the process exits; errors are ignored because nothing
        ''' can act on them then.
        ''' </summary>
        Private Shared Sub OnProcessExit(ByVal sender As Object, ByVal e As EventArgs)
            Try
                RemoteLicenseSession.ReleaseAll(True)
            Catch
            End Try
        End Sub

        ''' <summary>
        ''' Works like TryAcquireLicenseLocal but talks over a net.tcp WCF channel and checks the
        ''' reply with LicenseRequest.ValidateLicense without a decryption step. Sessions are added
        ''' to the RemoteLicenseSession registry rather than replacing a single current one.
        ''' </summary>
        Friend Shared Function TryAcquireLicenseRemote(ByVal key As Byte(), ByVal iv As Byte(), ByVal serverRequest As LicenseRequest, ByVal failureRequest As LicenseRequest, ByRef status As IntelliLock.Licensing.LicenseStatus, ByVal silent As Boolean, ByVal resetSessions As Boolean, ByRef sessionId As String, ByVal securityMode As System.ServiceModel.SecurityMode, ByVal credential As System.Net.NetworkCredential) As Boolean
            ' sessionId stays empty on every failure path and is set only just before True is
            ' returned.
            sessionId = ""

            Try
                If Not _exitHandlerRegistered Then
                    _exitHandlerRegistered = True
                    AddHandler AppDomain.CurrentDomain.ProcessExit, AddressOf OnProcessExit
                End If

                Dim nonce(7) As Byte
                Using generator As RandomNumberGenerator = RandomNumberGenerator.Create()
                    generator.GetBytes(nonce)
                End Using
                Dim sessionToken As ULong = BitConverter.ToUInt64(nonce, 0)

                Dim fingerprint() As Byte = Encoding.Unicode.GetBytes(BuildFingerprint(True, True, True, True, True, True, True))
                Dim prefix As String = GetKeyPrefix()
                If prefix IsNot Nothing AndAlso prefix.Length > 0 AndAlso prefix <> Resources2.StringTable.GetString(156506) Then
                    fingerprint = Encoding.Unicode.GetBytes(prefix)
                End If

                ' add the machine name to the request
                Dim machineName() As Byte = Encoding.Unicode.GetBytes(Environment.MachineName)
                ' Layout: byte 0 is 0, bytes 1 to 8 the nonce, byte 9 the fingerprint length, then
                ' the fingerprint, one length byte and the UTF-16 machine name. A 20-byte
                ' fingerprint and "PC01" (8 bytes) give 39 bytes.
                Dim packet(10 + fingerprint.Length + machineName.Length) As Byte
                packet(0) = 0
                Array.Copy(nonce, 0, packet, 1, 8)
                packet(9) = Convert.ToByte(fingerprint.Length)
                Array.Copy(fingerprint, 0, packet, 10, fingerprint.Length)
                packet(10 + fingerprint.Length) = Convert.ToByte(machineName.Length)
                Array.Copy(machineName, 0, packet, 11 + fingerprint.Length, machineName.Length)

                ' connection setup
                Dim address As New System.ServiceModel.EndpointAddress(New Uri(serverRequest.ServiceAddress), New System.ServiceModel.Channels.AddressHeader() {})
                Dim binding As New System.ServiceModel.NetTcpBinding(securityMode)
                binding.MaxConnections = 4500

                Dim factory As New System.ServiceModel.ChannelFactory(Of ILicenseService)(binding, address)
                ' Windows client credentials are set only when given; otherwise the binding's
                ' defaults apply.
                If credential IsNot Nothing Then
                    factory.Credentials.Windows.ClientCredential = credential
                End If

                Dim channel As ILicenseService = factory.CreateChannel()
                Dim response() As Byte = channel.RequestLicense(packet)

                If response IsNot Nothing AndAlso response.Length > 0 AndAlso response(0) = 1 Then
                    status = IntelliLock.Licensing.LicenseStatus.FloatingLicenseUserExceeded
                    If Not silent Then HandleUserLimitFailure(failureRequest)
                    Return False
                End If

                If response Is Nothing OrElse response.Length = 0 Then
                    status = IntelliLock.Licensing.LicenseStatus.FloatingLicenseServerError
                    If Not silent Then HandleLicenseFailure(failureRequest)
                    Return False
                End If

                Dim data() As Byte = response

                ' The remote reply uses the same layout and body offsets as in the local path.
                If LicenseRequest.ValidateLicense(data) Then
                    Dim stream As New MemoryStream(data)
                    Dim reader As New BinaryReader(stream)
                    stream.Position = 0
                    Dim signature() As Byte = reader.ReadBytes(reader.ReadInt32())
                    Dim body() As Byte = reader.ReadBytes(CInt(stream.Length - 4L - signature.Length))
                    reader.Close()

                    If body.Length > 0 AndAlso body(0) = 0 Then
                        If BytesEqualAt(nonce, body, 0, 1, 8) Then
                            ' expected data was returned, parse it
                            Dim idBytes(15) As Byte
                            Array.Copy(body, 9, idBytes, 0, 16)
                            Dim id As New Guid(idBytes)
                            Dim leaseId As Integer = BitConverter.ToInt32(body, 25)
                            Dim interval As Integer = BitConverter.ToInt32(body, 29)

                            ' resetSessions clears the registry before the new session is added.
                            If resetSessions Then
                                RemoteLicenseSession.ClearAll()
                            End If

                            ' create new client
                            Dim session As New RemoteLicenseSession(sessionToken, fingerprint, id, leaseId, serverRequest.ServiceAddress, interval, failureRequest, channel, factory)
                            session.ServiceAddress = serverRequest.ServiceAddress

                            ' store params for future channel initialization
                            session.Binding = New System.ServiceModel.NetTcpBinding(securityMode)
                            session.Binding.MaxConnections = 4500
                            session.Credential = credential

                            ' The session is registered under its own SessionId, the same value
                            ' handed back through the sessionId argument.
                            RemoteLicenseSession.Register(session.SessionId, session)

                            ' start timer
                            session.KeepAliveTimer = New System.Threading.Timer(AddressOf session.OnKeepAlive, Nothing, interval * 1000, interval * 1000)

                            sessionId = session.SessionId

                            ' success
                            Return True
                        End If

                        status = IntelliLock.Licensing.LicenseStatus.FloatingLicenseServerError
                        If Not silent Then HandleLicenseFailure(failureRequest)
                        Return False
                    End If

                    status = IntelliLock.Licensing.LicenseStatus.FloatingLicenseUserExceeded
                    If Not silent Then HandleUserLimitFailure(failureRequest)
                    Return False
                End If

                status = IntelliLock.Licensing.LicenseStatus.FloatingLicenseServerError
                If Not silent Then HandleLicenseFailure(failureRequest)
                Return False
            Catch
                status = IntelliLock.Licensing.LicenseStatus.FloatingLicenseServerError
                If Not silent Then HandleLicenseFailure(failureRequest)
                Return False
            End Try
        End Function
#End Region

#Region "License Refresh"
        ''' <summary>
        ''' Has the BackgroundWorker DoWork signature and always forces a refresh.
        ''' </summary>
        Private Shared Sub OnRefreshWork(ByVal sender As Object, ByVal e As DoWorkEventArgs)
            RefreshLicense(True)
        End Sub

        ''' <summary>
        ''' A non-forced call runs only the first time, while a forced call always runs again. Only
        ''' a non-forced call can reuse the stored record or start the refresh timer.
        ''' </summary>
        Friend Shared Sub RefreshLicense(ByVal force As Boolean)
            If Not _isInitialized OrElse force Then
                _isInitialized = True
                Dim licenseKey As String = ""
                Dim loaded As Boolean = False
                Dim record As LicenseRecord = Nothing

                Try
                    ' The record is passed in turn through the registry, all-locations and
                    ' license-file readers, together with a key built by BuildLicenseKey(False).
                    licenseKey = BuildLicenseKey(False)
                    ReadRegistryLicense(record, Nothing, licenseKey)
                    LoadFromAllLocations(record, Type.GetTypeFromHandle(ResourceLocator.FormResources.ResolveTypeHandle(33554611)), licenseKey)
                    ReadLicenseFile(record, Nothing, licenseKey)

                    ' The stored record is used only when it has key data and the call is not
                    ' forced. A key with fewer than three backslash-separated parts throws,
                    ' leaving loaded False so the parts are rebuilt.
                    If Not force AndAlso record IsNot Nothing AndAlso record.KeyData IsNot Nothing AndAlso record.KeyData.Length > 0 Then
                        Dim parts() As String = record.KeyData.Split(New Char() {"\"c}, StringSplitOptions.RemoveEmptyEntries)
                        _cachedKeyPrimary = parts(0).Trim()
                        _cachedKeySecondary = parts(1).Trim()
                        _cachedKeyTertiary = parts(2).Trim()
                        _cachedSerial = Encoding.Unicode.GetString(Convert.FromBase64String(record.SerialData))
                        loaded = True
                    End If
                Catch
                End Try

                ' The blocked-hash check runs after the Try, so it also applies to values just
                ' loaded from the record.
                If ComputeKeyHash() = BlockedKeyHash Then
                    loaded = False
                End If

                If Not loaded Then
                    ' Fresh key parts are built from the current machine whenever nothing usable
                    ' was loaded.
                    _cachedKeyPrimary = BuildLicenseKey(True, True, True, True, True, True, False)
                    _cachedKeySecondary = ComposeKeyUnsynchronized(True, True, True, True, True, True, False)
                    _cachedKeyTertiary = BuildFingerprint(True, True, True, True, True, True, False)

                    ' If all three serial sources are empty, _cachedSerial keeps whatever value it
                    ' already had.
                    If _overrideLicenseKey IsNot Nothing AndAlso _overrideLicenseKey.Length > 0 Then
                        _cachedSerial = _overrideLicenseKey
                    ElseIf _storedLicenseKey IsNot Nothing AndAlso _storedLicenseKey.Length > 0 Then
                        _cachedSerial = _storedLicenseKey
                    ElseIf _cachedLicenseKey IsNot Nothing AndAlso _cachedLicenseKey.Length > 0 Then
                        _cachedSerial = _cachedLicenseKey
                    End If

                    If record Is Nothing Then
                        record = New LicenseRecord()
                    End If
                    ' The parts are joined with the string-table separator and the serial is
                    ' stored as Base64 of its UTF-16 bytes, matching how the loading branch
                    ' decodes it.
                    record.KeyData = _cachedKeyPrimary & Resources2.StringTable.GetString(3256) & _cachedKeySecondary & Resources2.StringTable.GetString(3256) & _cachedKeyTertiary
                    record.SerialData = Convert.ToBase64String(Encoding.Unicode.GetBytes(_cachedSerial))
                    SaveLicense(record, Type.GetTypeFromHandle(ResourceLocator.FormResources.ResolveTypeHandle(33554611)), False, licenseKey)
                End If

                ' Only a non-forced call that loaded a record starts the 500 ms refresh timer and
                ' subscribes to Triggered, and only once.
                SyncLock _syncLock
                    If Not force Then
                        If loaded AndAlso Not _refreshTimerStarted Then
                            _refreshTimerStarted = True
                            RefreshScheduler.RefreshTimer = New System.Threading.Timer(AddressOf RefreshScheduler.OnTimer, Nothing, 500, 500)
                            AddHandler HostEvents.HostEventSource.Triggered, AddressOf UnhookRefreshHandler
                        End If
                    End If
                End SyncLock
            End If
        End Sub

        ''' <summary>
        ''' Removes its own subscription to HostEventSource.Triggered; the flag keeps it from trying
        ''' to remove it a second time.
        ''' </summary>
        Private Shared Sub UnhookRefreshHandler()
            If Not _unhookedFromEvent Then
                _unhookedFromEvent = True
                Try
                    RemoveHandler HostEvents.HostEventSource.Triggered, AddressOf UnhookRefreshHandler
                Catch
                End Try
            End If
        End Sub
#End Region

    End Class
End Namespace
