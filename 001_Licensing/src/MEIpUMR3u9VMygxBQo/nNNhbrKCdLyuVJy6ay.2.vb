' Builds machine-derived code strings for a license provider. bRuLnI6Znf joins two formatted bytes
' for each of six components, each taken either from a transform of that component's text or from
' a transform of the result built so far. IgVL8vSpxu and ubZL3t1uiQ both encrypt a base text with
' vFDLsrcSrM, keep 16 bytes of the Base64 output, wrap them and insert separators at fixed
' positions. ubZL3t1uiQ(True) runs IgVL8vSpxu first and stores its own code in e3Tbl8mw70.
' MRlLGsRZsl and FHQLwpo8oH turn any exception from the calls they wrap into 0 or an empty string.
Imports System.ComponentModel

Namespace MEIpUMR3u9VMygxBQo
Partial Friend Class nNNhbrKCdLyuVJy6ay
    Inherits LicenseProvider

    ''' <summary>
    ''' Lock object for bRuLnI6Znf. SyncLock throws on Nothing, so this must be assigned before the
    ''' first call.
    ''' </summary>
    Friend Shared HCDj1l7Ef6 As Object
    ''' <summary>
    ''' Prefix placed before the plain text ahead of encryption. It must not be Nothing when
    ''' IgVL8vSpxu or ubZL3t1uiQ(True) runs, because both read its Length.
    ''' </summary>
    Friend Shared lBNjeFSUEi As String
    ''' <summary>
    ''' A stored value that bRuLnI6Znf hands to YpmLxZVIoF together with the flags, only when
    ''' checkStored is set and the value has at least 29 characters.
    ''' </summary>
    Private Shared dXObbodESv As String
    ''' <summary>
    ''' When this holds at least 29 characters, IgVL8vSpxu uses it as the base text and skips the
    ''' fallback chain of readers.
    ''' </summary>
    Private Shared XusbqNJOUH As String

    ''' <summary>
    ''' Returns up to six groups in a fixed order: A, B, C, D, E, F. useComponentA is processed
    ''' first even though it is the fifth parameter. The whole build runs under the lock.
    ''' </summary>
    Friend Shared Function bRuLnI6Znf(ByVal useComponentB As Boolean, ByVal useComponentC As Boolean, ByVal useComponentD As Boolean, ByVal useComponentE As Boolean, ByVal useComponentA As Boolean, ByVal useComponentF As Boolean, ByVal checkStored As Boolean) As String
        SyncLock HCDj1l7Ef6
            If checkStored AndAlso dXObbodESv IsNot Nothing AndAlso dXObbodESv.Length >= 29 Then
                YpmLxZVIoF(dXObbodESv, useComponentB, useComponentC, useComponentD, useComponentE, useComponentA, useComponentF)
            End If
            Dim result As String = ""
            ' When A is off, the result starts from the fixed text IpPXSytYMm(3906). Each later
            ' fallback branch hashes the result so far, so a disabled component's group depends on
            ' every earlier group.
            If useComponentA = True Then
                ' Takes bytes 3 and 11 of WCcXpGB3rj's output over the UTF-16 bytes of the
                ' component text. That output must be at least 12 bytes long, or indexing throws.
                Dim componentABytes As Byte() = I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.WCcXpGB3rj(System.Text.Encoding.Unicode.GetBytes(zsCjS88L7I()))
                result = componentABytes(3).ToString(I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(3898))
                result += componentABytes(11).ToString(I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(3898)) & I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(2232)
            Else
                result = I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(3906)
            End If
            If useComponentB = True Then
                Dim componentBBytes As Byte() = I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.WCcXpGB3rj(System.Text.Encoding.Unicode.GetBytes(hQ2j2CW6i2()))
                result += componentBBytes(3).ToString(I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(3898))
                result += componentBBytes(11).ToString(I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(3898)) & I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(2232)
            Else
                ' Fallback groups read different byte pairs for each component: 6/7 here, then
                ' 15/7, 2/14, 1/9 and 6/8. Index 15 in the C branch needs an output of at least 16
                ' bytes.
                Dim fallbackBBytes As Byte() = I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.WCcXpGB3rj(System.Text.Encoding.Unicode.GetBytes(result))
                result += fallbackBBytes(6).ToString(I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(3898))
                result += fallbackBBytes(7).ToString(I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(3898)) & I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(2232)
            End If
            If useComponentC = True Then
                Dim componentCBytes As Byte() = I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.WCcXpGB3rj(System.Text.Encoding.Unicode.GetBytes(myOj7wwsER()))
                result += componentCBytes(3).ToString(I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(3898))
                result += componentCBytes(11).ToString(I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(3898)) & I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(2232)
            Else
                Dim fallbackCBytes As Byte() = I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.WCcXpGB3rj(System.Text.Encoding.Unicode.GetBytes(result))
                result += fallbackCBytes(15).ToString(I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(3898))
                result += fallbackCBytes(7).ToString(I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(3898)) & I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(2232)
            End If
            If useComponentD = True Then
                Dim componentDBytes As Byte() = I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.WCcXpGB3rj(System.Text.Encoding.Unicode.GetBytes(a62jYPnk2N()))
                result += componentDBytes(3).ToString(I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(3898))
                result += componentDBytes(11).ToString(I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(3898)) & I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(2232)
            Else
                Dim fallbackDBytes As Byte() = I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.WCcXpGB3rj(System.Text.Encoding.Unicode.GetBytes(result))
                result += fallbackDBytes(2).ToString(I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(3898))
                result += fallbackDBytes(14).ToString(I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(3898)) & I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(2232)
            End If
            If useComponentE = True Then
                Dim componentEBytes As Byte() = I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.WCcXpGB3rj(System.Text.Encoding.Unicode.GetBytes(xvVjuZnGtr()))
                result += componentEBytes(3).ToString(I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(3898))
                result += componentEBytes(11).ToString(I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(3898)) & I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(2232)
            Else
                Dim fallbackEBytes As Byte() = I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.WCcXpGB3rj(System.Text.Encoding.Unicode.GetBytes(result))
                result += fallbackEBytes(1).ToString(I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(3898))
                result += fallbackEBytes(9).ToString(I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(3898)) & I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(2232)
            End If
            ' The last group gets no trailing separator, so a full result has six groups and five
            ' separators.
            If useComponentF = True Then
                Dim componentFBytes As Byte() = I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.WCcXpGB3rj(System.Text.Encoding.Unicode.GetBytes(o9Mj9bssRh()))
                result += componentFBytes(3).ToString(I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(3898))
                result += componentFBytes(11).ToString(I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(3898))
            Else
                Dim fallbackFBytes As Byte() = I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.WCcXpGB3rj(System.Text.Encoding.Unicode.GetBytes(result))
                result += fallbackFBytes(6).ToString(I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(3898))
                result += fallbackFBytes(8).ToString(I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(3898))
            End If
            Return result
        End SyncLock
    End Function

    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>
    Friend Shared Function vFDLsrcSrM(ByVal plainText As String) As String
        ' Placeholder key.
        Dim keyBytes As Byte() = New Byte(31) {}
        ' Placeholder initialization vector.
        Dim ivBytes As Byte() = New Byte(15) {}

        ' The algorithm comes from MjiX7oQu4Z and is forced to CBC, while padding keeps the
        ' algorithm's default. The key and IV are the same on every call, so equal plain text
        ' always gives equal output, which keeps the codes repeatable.
        Dim algorithm As System.Security.Cryptography.SymmetricAlgorithm = I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.MjiX7oQu4Z()
        algorithm.Mode = System.Security.Cryptography.CipherMode.CBC
        Dim encryptor As System.Security.Cryptography.ICryptoTransform = algorithm.CreateEncryptor(keyBytes, ivBytes)
        Dim memoryStream As System.IO.MemoryStream = New System.IO.MemoryStream
        Dim cryptoStream As System.Security.Cryptography.CryptoStream = New System.Security.Cryptography.CryptoStream(memoryStream, encryptor, System.Security.Cryptography.CryptoStreamMode.Write)
        Dim plainBytes As Byte() = System.Text.Encoding.Unicode.GetBytes(plainText)
        cryptoStream.Write(plainBytes, 0, plainBytes.Length)
        ' FlushFinalBlock writes the padded final block into the memory stream. Without it,
        ' ToArray would miss the last block.
        cryptoStream.FlushFinalBlock()
        Dim cipherBytes As Byte() = memoryStream.ToArray
        memoryStream.Close()
        cryptoStream.Close()
        Return Convert.ToBase64String(cipherBytes)
    End Function

    ''' <summary>
    ''' store selects the stored variant. It refreshes NgobShuZoX, adds the lBNjeFSUEi prefix and
    ''' saves the result to e3Tbl8mw70. Without store, only the fixed text IpPXSytYMm(3928) is
    ''' encoded.
    ''' </summary>
    Friend Shared Function ubZL3t1uiQ(ByVal store As Boolean) As String
        If store Then
            ' Called only for its side effect of rebuilding NgobShuZoX; its return value is
            ' discarded.
            IgVL8vSpxu()
        End If
        Dim code As String = I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(3928)
        If store AndAlso lBNjeFSUEi.Length > 0 Then
            code = lBNjeFSUEi & code
        End If
        code = vFDLsrcSrM(code)
        ' The Base64 text is re-encoded as UTF-16, so each character yields its code followed by a
        ' zero byte. The 16 bytes kept therefore cover the first 8 Base64 characters. For example,
        ' "QUJD" gives 0x51, 0x00, 0x55, 0x00 and so on.
        Dim codeBytes As Byte() = System.Text.Encoding.Unicode.GetBytes(code)
        code = ""
        Dim len As Integer = 16
        For i As Integer = 0 To len - 1
            code &= codeBytes(i).ToString(I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(3898))
        Next
        code = I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(4012) & code & I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(4018)
        ' Each Insert works on the string already lengthened by the earlier inserts. The positions
        ' 14, 19 and 24 therefore count the separators added before them.
        code = code.Insert(9, I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(2232))
        code = code.Insert(14, I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(2232))
        code = code.Insert(19, I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(2232))
        code = code.Insert(24, I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(2232))
        If store Then
            e3Tbl8mw70 = code
        End If
        Return code
    End Function

    ''' <summary>
    ''' Builds into the shared NgobShuZoX and returns it. The base text is XusbqNJOUH when it is
    ''' long enough. Otherwise it falls back in order to a62jYPnk2N, eL8jvXPiFk and hQ2j2CW6i2, and
    ''' ends up empty when all three throw.
    ''' </summary>
    Friend Shared Function IgVL8vSpxu() As String
        NgobShuZoX = ""
        If XusbqNJOUH IsNot Nothing AndAlso XusbqNJOUH.Length >= 29 Then
            NgobShuZoX = XusbqNJOUH
        Else
            Try
                NgobShuZoX = a62jYPnk2N()
            Catch
                Try
                    NgobShuZoX = eL8jvXPiFk()
                Catch
                    Try
                        NgobShuZoX = hQ2j2CW6i2()
                    Catch
                        NgobShuZoX = ""
                    End Try
                End Try
            End Try
        End If
        ' The suffix is added to the base text before the prefix, so the plain text reads prefix,
        ' base, suffix.
        NgobShuZoX &= I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(4024)
        ' Unlike ubZL3t1uiQ, this applies the prefix whenever it is non-empty, with no flag.
        If lBNjeFSUEi.Length > 0 Then
            NgobShuZoX = lBNjeFSUEi & NgobShuZoX
        End If
        NgobShuZoX = vFDLsrcSrM(NgobShuZoX)
        ' Same encrypt, take 16 bytes, wrap and insert pipeline as ubZL3t1uiQ, so both methods
        ' produce codes of the same shape.
        Dim codeBytes As Byte() = System.Text.Encoding.Unicode.GetBytes(NgobShuZoX)
        NgobShuZoX = ""
        Dim len As Integer = 16
        For i As Integer = 0 To len - 1
            NgobShuZoX &= codeBytes(i).ToString(I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(3898))
        Next
        NgobShuZoX = I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(4012) & NgobShuZoX & I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(4018)
        NgobShuZoX = NgobShuZoX.Insert(9, I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(2232))
        NgobShuZoX = NgobShuZoX.Insert(14, I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(2232))
        NgobShuZoX = NgobShuZoX.Insert(19, I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(2232))
        NgobShuZoX = NgobShuZoX.Insert(24, I3cgnbprcVWZGu7JQ9.Ut3S497JWfqarSAI6t.IpPXSytYMm(2232))
        Return NgobShuZoX
    End Function

    ''' <summary>
    ''' Passes text3 as the first argument to VdijECEv3x. Any exception gives 0.
    ''' </summary>
    Friend Shared Function MRlLGsRZsl(ByVal text1 As String, ByVal text2 As String, ByVal text3 As String) As UInteger
        Try
            Return VdijECEv3x(text3, text1, text2)
        Catch
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Any exception from vmLjqbSY4K gives an empty string instead.
    ''' </summary>
    Friend Shared Function FHQLwpo8oH(ByVal text1 As String, ByVal text2 As String) As String
        Try
            Return vmLjqbSY4K(text1, text2)
        Catch
        End Try
        Return ""
    End Function

End Class
End Namespace
