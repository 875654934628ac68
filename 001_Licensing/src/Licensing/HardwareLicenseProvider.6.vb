Imports System.ComponentModel
Imports System.Security.Cryptography

Namespace Licensing

Partial Friend Class HardwareLicenseProvider
    Inherits LicenseProvider

    ''' <summary>
    ''' The check behind GetLicense. The newest stored licence (registry, program folder and
    ''' drives, common application data) must be active, unexpired and carry this machine's key.
    ''' When any part fails it returns Nothing, and LicenseManager refuses the type with a
    ''' LicenseException. The six Booleans take the block matches of ValidateLicenseKey.
    ''' </summary>
    Friend Function ValidateLicense(ByVal context As LicenseContext, ByVal licenseType As Type, ByVal instance As Object, ByVal allowExceptions As Boolean, ByVal segment2Match As Boolean, ByVal segment3Match As Boolean, ByVal segment4Match As Boolean, ByVal customName As String, ByVal folderPath As String, ByVal registryPath As String, ByVal segment5Match As Boolean, ByVal segment1Match As Boolean, ByVal segment6Match As Boolean) As License
        Dim input As New LicenseCheckInput()
        CurrentSession = input
        Dim stored As LicenseData2 = Nothing
        ReadLicenseFromStores(stored, registryPath, True)
        ReadLicenseFromAllLocations(stored, licenseType, customName)
        ReadLicenseFromAppData(stored, folderPath, True)

        IsLicensed = False
        Try
            IsLicensed = stored IsNot Nothing AndAlso stored.IsActive AndAlso stored.ExpiryDate >= DateTime.Today AndAlso ValidateLicenseKey(input.AllowedMismatches, input, segment2Match, segment3Match, segment4Match, segment5Match, segment1Match, segment6Match)
        Catch ex As ArgumentException
            ' A key shorter than 29 characters fails.
        End Try
        _licenseValid = IsLicensed
        If Not IsLicensed Then Return Nothing
        Return New PendingLicense(Me, input.ProductKeyName)
    End Function

    ''' <summary>
    ''' The machine code from the management (WMI) readers: six blocks of 4 hex digits joined by
    ''' "-" (29 characters). Block 3 is the network adapter and block 5 the drive, the two that
    ''' ValidateLicenseKey also matches against ContainsMacHash and ContainsDriveHash. The
    ''' argument order is the callers': blocks 2, 3, 4, 5, 1, 6.
    ''' </summary>
    Friend Shared Function BuildMachineCode(ByVal block2 As Boolean, ByVal block3 As Boolean, ByVal block4 As Boolean, ByVal block5 As Boolean, ByVal block1 As Boolean, ByVal block6 As Boolean, ByVal checkStored As Boolean) As String
        Return ComposeMachineCode({block1, block2, block3, block4, block5, block6}, AddressOf ReadSerialNumber, AddressOf ReadBoardId, AddressOf ReadMacAddress, AddressOf ReadUuid, AddressOf ReadDriveSerial, AddressOf ReadDeviceName)
    End Function

    ''' <summary>
    ''' Same layout from the second set of management readers.
    ''' </summary>
    Friend Shared Function BuildMachineCodeFallback(ByVal block2 As Boolean, ByVal block3 As Boolean, ByVal block4 As Boolean, ByVal block5 As Boolean, ByVal block1 As Boolean, ByVal block6 As Boolean, ByVal checkStored As Boolean) As String
        Return ComposeMachineCode({block1, block2, block3, block4, block5, block6}, AddressOf ReadSerialNumber, AddressOf ReadMotherboardName, AddressOf ReadDiskId, AddressOf ReadUuid, AddressOf ReadDeviceSerial, AddressOf ReadDeviceName)
    End Function

    ''' <summary>
    ''' Same layout from facts the runtime gives without management queries: machine name,
    ''' processor count, first network adapter address, platform, system drive size, domain.
    ''' </summary>
    Friend Shared Function BuildMachineCodeLegacy(ByVal block2 As Boolean, ByVal block3 As Boolean, ByVal block4 As Boolean, ByVal block5 As Boolean, ByVal block1 As Boolean, ByVal block6 As Boolean, ByVal checkStored As Boolean) As String
        Return ComposeMachineCode({block1, block2, block3, block4, block5, block6},
            Function() Environment.MachineName,
            Function() Environment.ProcessorCount.ToString(),
            Function() System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces().Where(Function(n) n.NetworkInterfaceType <> System.Net.NetworkInformation.NetworkInterfaceType.Loopback).Select(Function(n) n.GetPhysicalAddress().ToString()).FirstOrDefault(),
            Function() Environment.OSVersion.Platform.ToString(),
            Function() New IO.DriveInfo(IO.Path.GetPathRoot(Environment.SystemDirectory & IO.Path.DirectorySeparatorChar)).TotalSize.ToString(),
            Function() Environment.UserDomainName)
    End Function

    ''' <summary>
    ''' An enabled block is bytes 3 and 11 of the hash of its fact; a disabled one comes from the
    ''' hash of the code so far, so it depends on every block before it. A fact that cannot be
    ''' read counts as "".
    ''' </summary>
    Private Shared Function ComposeMachineCode(ByVal enabled As Boolean(), ParamArray facts As Func(Of String)()) As String
        Dim picks As Integer()() = {New Integer() {6, 7}, New Integer() {6, 7}, New Integer() {15, 7}, New Integer() {2, 14}, New Integer() {1, 9}, New Integer() {6, 8}}
        Dim code As String = ""
        For i As Integer = 0 To 5
            Dim source As String = code
            Dim pick As Integer() = picks(i)
            If enabled(i) Then
                pick = New Integer() {3, 11}
                Try
                    source = If(facts(i)(), "")
                Catch
                    source = ""
                End Try
            End If
            Dim hash As Byte() = ResourceStrings.StringTable.S9rGEhErtV(System.Text.Encoding.Unicode.GetBytes(source))
            code &= hash(pick(0)).ToString("X2") & hash(pick(1)).ToString("X2") & If(i < 5, "-", "")
        Next
        Return code
    End Function

    ''' <summary>
    ''' The fixed code is kept as the default storage name where it is made; it is empty until
    ''' then, and an empty code never matches a key.
    ''' </summary>
    Friend Shared Function ReadFixedMachineCode() As String
        Return DefaultStorageName
    End Function

    Friend Shared Function GetContextName(ByVal context As LicenseContext) As String
        If context Is Nothing Then Return ""
        Return context.UsageMode.ToString()
    End Function

    Partial Friend Class LicenseCheckInput
        ''' <summary>
        ''' Enabled blocks that may differ before the next machine code is tried.
        ''' </summary>
        Friend AllowedMismatches As Integer
    End Class

    ''' <summary>
    ''' Marks a licence request as made (IsRequested) until the check answers it (Complete).
    ''' </summary>
    Friend Class LicenseTracker
        Friend Shared ReadOnly Instance As New LicenseTracker()
        Friend IsRequested As Boolean

        Friend Sub Complete()
            IsRequested = False
        End Sub
    End Class

    ''' <summary>
    ''' The licence this provider hands out, holding its key.
    ''' </summary>
    Friend Class PendingLicense
        Inherits License
        Private ReadOnly _key As String

        Friend Sub New(ByVal provider As LicenseProvider, ByVal key As String)
            _key = key
        End Sub

        Public Overrides ReadOnly Property LicenseKey As String
            Get
                Return _key
            End Get
        End Property

        Public Overrides Sub Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' The RSA key that signed licence blocks are checked with.
    ''' </summary>
    Friend Class ProductLicense
        Private ReadOnly _rsa As RSACryptoServiceProvider

        Friend Sub New(ByVal keySize As Integer)
            _rsa = New RSACryptoServiceProvider(keySize)
        End Sub

        Friend Sub FromXmlString(ByVal xml As String)
            _rsa.FromXmlString(xml)
        End Sub

        Friend Function PNXvfGmmRY(ByVal data As Byte(), ByVal signature As Byte()) As Boolean
            Return _rsa.VerifyData(data, "SHA1", signature)
        End Function
    End Class

End Class

''' <summary>
''' Resolves a type token of this assembly's metadata.
''' </summary>
Friend Class TypeHandles
    Friend Class TypeTokenResolver
        Friend Shared Function ResolveTypeHandle(ByVal token As Integer) As RuntimeTypeHandle
            Return GetType(TypeTokenResolver).Module.ResolveType(token).TypeHandle
        End Function
    End Class
End Class

End Namespace

Namespace ResourceStrings

''' <summary>
''' The library's own text table. The table is not in the source: its numbered strings are
''' hidden text and read as "" (GAPS.md); nothing in it is decoded. S9rGEhErtV is the hash the
''' machine-code blocks are cut from (16 bytes: the blocks read up to byte 15).
''' </summary>
Friend NotInheritable Class StringTable
    Friend Shared Function GetString(ByVal id As Integer) As String
        Return ""
    End Function

    Friend Shared Function lORG8aJPA0(ByVal id As Integer) As String
        Return ""
    End Function

    Friend Shared Function GetAssemblyPath(ByVal asm As Reflection.Assembly) As Object
        Return Nothing
    End Function

    Friend Shared Function CreateCipher() As SymmetricAlgorithm
        Return Nothing
    End Function

    Friend Shared Function S9rGEhErtV(ByVal data As Byte()) As Byte()
        Using md5 As MD5 = MD5.Create()
            Return md5.ComputeHash(data)
        End Using
    End Function
End Class

End Namespace
