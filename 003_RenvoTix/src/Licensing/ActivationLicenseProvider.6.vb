Imports RenvoTix
Imports System.ComponentModel
Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Security.Cryptography

Namespace Global.Licensing
Partial Friend Class ActivationLicenseProvider
    Inherits LicenseProvider

    Partial Friend Class LicenseRequest
        ''' <summary>
        ''' Shared key table, filled on the first ValidateLicense call and reused by every later
        ''' call, which skips the resource decryption once it is set.
        ''' </summary>
        Friend Shared KeyData As ActivationLicenseProvider.LicenseKeyTable

        <MethodImpl(MethodImplOptions.NoInlining)>
        Friend Shared Function ValidateLicense(ByVal licenseData As Byte()) As Boolean
            Dim resourceReader As BinaryReader
            Dim encryptedKeys As Byte(), keyBytes As Byte(), ivBytes As Byte()
            Dim cipher As SymmetricAlgorithm
            Dim decryptor As ICryptoTransform
            Dim plainStream As MemoryStream
            Dim cryptoStream As CryptoStream
            Dim decryptedKeys As Byte()
            Dim position As Integer
            Dim licenseStream As MemoryStream
            Dim licenseReader As BinaryReader
            Dim signature As Byte(), payload As Byte()
            Try
                Try
                    ' Any exception while loading keys is swallowed by the inner Catch, and
                    ' validation goes on with whatever KeyData holds. If a step fails after the
                    ' table is created, KeyData stays non-Nothing and is not reloaded on later
                    ' calls.
                    If KeyData Is Nothing Then
                        resourceReader = New BinaryReader(Type.GetTypeFromHandle(ResourceLocator.FormResources.GetTypeHandle(33554605)).Assembly.GetManifestResourceStream(Resources2.StringTable.GetString(162678)))
                        resourceReader.BaseStream.Position = 0L
                        ' The whole embedded resource is read as ciphertext, from its start to its
                        ' full length.
                        encryptedKeys = resourceReader.ReadBytes(CInt(resourceReader.BaseStream.Length))
                        ' Placeholder key and initialization vector
                        keyBytes = New Byte(31) {}
                        ivBytes = New Byte(15) {}
                        cipher = Resources2.StringTable.CreateCipher()
                        cipher.Mode = CipherMode.CBC
                        decryptor = cipher.CreateDecryptor(keyBytes, ivBytes)
                        plainStream = New MemoryStream()
                        cryptoStream = New CryptoStream(CType(plainStream, Stream), decryptor, CryptoStreamMode.Write)
                        cryptoStream.Write(encryptedKeys, 0, encryptedKeys.Length)
                        ' FlushFinalBlock processes the last block, so ToArray below returns the
                        ' complete plaintext rather than stopping short of the final block.
                        cryptoStream.FlushFinalBlock()
                        decryptedKeys = plainStream.ToArray()
                        plainStream.Close()
                        cryptoStream.Close()
                        resourceReader.Close()
                        ' The same position variable is passed to each ReadSegment call, so the
                        ' decrypted bytes must hold the segments in this fixed order: modulus,
                        ' exponent, then six private parts.
                        KeyData = New ActivationLicenseProvider.LicenseKeyTable(1024)
                        position = 0
                        KeyData.Modulus = New ActivationLicenseProvider.KeySegmentReader(ReadSegment(position, decryptedKeys))
                        KeyData.Exponent = New ActivationLicenseProvider.KeySegmentReader(ReadSegment(position, decryptedKeys))
                        ' The private parts are read only when at least two bytes remain after the
                        ' exponent. For example, with 300 decrypted bytes and position at 299, the
                        ' test 299 < 299 fails and only the public parts are set.
                        If position < decryptedKeys.Length - 1 Then
                            KeyData.PrivatePart1 = New ActivationLicenseProvider.KeySegmentReader(ReadSegment(position, decryptedKeys))
                            KeyData.PrivatePart2 = New ActivationLicenseProvider.KeySegmentReader(ReadSegment(position, decryptedKeys))
                            KeyData.PrivatePart3 = New ActivationLicenseProvider.KeySegmentReader(ReadSegment(position, decryptedKeys))
                            KeyData.PrivatePart4 = New ActivationLicenseProvider.KeySegmentReader(ReadSegment(position, decryptedKeys))
                            KeyData.PrivatePart5 = New ActivationLicenseProvider.KeySegmentReader(ReadSegment(position, decryptedKeys))
                            KeyData.PrivatePart6 = New ActivationLicenseProvider.KeySegmentReader(ReadSegment(position, decryptedKeys))
                        End If
                    End If
                Catch
                End Try
                If licenseData Is Nothing Then
                    Return False
                End If
                ' The license layout is a 4-byte little-endian Int32 signature length, then the
                ' signature bytes, then a payload filling the rest. For example, 200 bytes with a
                ' prefix of 128 give a payload of 200 - 4 - 128 = 68 bytes.
                licenseStream = New MemoryStream(licenseData)
                licenseReader = New BinaryReader(CType(licenseStream, Stream))
                licenseStream.Position = 0L
                signature = licenseReader.ReadBytes(licenseReader.ReadInt32())
                payload = licenseReader.ReadBytes(CInt(licenseStream.Length - 4L - signature.Length))
                licenseReader.Close()
                ' The outer Catch turns read failures into False. A negative length prefix makes
                ' ReadBytes throw, and a prefix larger than the data gives a short signature and a
                ' negative payload count, which also throws.
                If ActivationLicenseProvider.VerifySignature(KeyData, payload, signature) Then
                    Return True
                End If
                Return False
            Catch
                Return False
            End Try
        End Function
    End Class
End Class

End Namespace
