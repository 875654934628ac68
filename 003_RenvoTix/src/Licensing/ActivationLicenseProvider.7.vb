' Computes modular inverses with the extended Euclidean algorithm. ExtendedGcd works on
' KeySegmentReader values and hands the case where the modulus's UbMLOpmT5S is 1 to InverseMod,
' which works in UInteger arithmetic. Both return or throw when the gcd is not 1. The structures
' that follow define sequential marshalled layouts with fixed-length inline strings and arrays, so
' their field order and SizeConst values fix their unmanaged size.
Option Strict On
Option Explicit On

Imports RenvoTix
Imports System.ComponentModel
Imports System.Runtime.InteropServices

Namespace Global.Licensing
Partial Friend Class ActivationLicenseProvider
    Inherits LicenseProvider

    Partial Friend Class KeySegmentReader

        Partial Private NotInheritable Class ModularArithmetic

            ''' <summary>
            ''' Returns the inverse of value modulo modulus, or 0 when none is found. For value 3
            ''' and modulus 7, the first pass adds 7\3*1 = 2 to previousCoefficient and leaves
            ''' previousRemainder at 1, so it returns 7-2 = 5, and 3*5 = 15 ≡ 1.
            ''' </summary>
            Public Shared Function InverseMod(value As KeySegmentReader, modulus As UInteger) As UInteger
                Dim previousRemainder As UInteger
                Dim currentRemainder As UInteger
                Dim previousCoefficient As UInteger
                Dim currentCoefficient As UInteger
                previousRemainder = modulus
                currentRemainder = value Mod modulus
                previousCoefficient = 0UI
                currentCoefficient = 1UI
                ' The loop keeps currentCoefficient*value ≡ currentRemainder and
                ' previousCoefficient*value ≡ -previousRemainder (mod modulus). Both coefficients
                ' only grow, so unsigned arithmetic works.
                Do While currentRemainder <> 0UI
                    If currentRemainder = 1UI Then
                        Return currentCoefficient
                    End If
                    previousCoefficient += previousRemainder \ currentRemainder * currentCoefficient
                    previousRemainder = previousRemainder Mod currentRemainder
                    If previousRemainder = 0UI Then
                        Exit Do
                    End If
                    If previousRemainder = 1UI Then
                        ' previousCoefficient stands for a negated multiple, which is why it is
                        ' subtracted from modulus.
                        Return modulus - previousCoefficient
                    End If
                    currentCoefficient += currentRemainder \ previousRemainder * previousCoefficient
                    currentRemainder = currentRemainder Mod previousRemainder
                Loop
                ' This is reached when a remainder hits 0 before reaching 1, meaning the gcd
                ' exceeds 1 or value is a multiple of modulus.
                Return 0UI
            End Function

            ''' <summary>
            ''' Keeps only the last two quotients, remainders and coefficients. The coefficient
            ''' update lags the division by two steps, and the call after the loop makes up the
            ''' final update.
            ''' </summary>
            Public Shared Function ExtendedGcd(value As KeySegmentReader, modulus As KeySegmentReader) As KeySegmentReader
                Dim coefficients As KeySegmentReader()
                Dim quotients As KeySegmentReader()
                Dim remainders As KeySegmentReader()
                Dim stepCount As Integer
                Dim dividend As KeySegmentReader
                Dim divisor As KeySegmentReader
                Dim modHelper As ModulusHelper
                Dim nextCoefficient As KeySegmentReader
                Dim quotientAndRemainder As KeySegmentReader()

                If modulus.UbMLOpmT5S = 1UI Then
                    Return CType(InverseMod(value, modulus.BCiLqda0Ze(0)), KeySegmentReader)
                End If

                ' These start as the Euclidean coefficients 0 and 1 for modulus and value.
                coefficients = New KeySegmentReader() {CType(0, KeySegmentReader), CType(1, KeySegmentReader)}
                quotients = New KeySegmentReader(1) {}
                remainders = New KeySegmentReader() {CType(0, KeySegmentReader), CType(0, KeySegmentReader)}
                stepCount = 0
                dividend = modulus
                divisor = value
                modHelper = New ModulusHelper(modulus)

                Do While divisor <> 0UI
                    ' Skipped on the first two passes because quotients(0) holds no real quotient
                    ' yet.
                    If stepCount > 1 Then
                        nextCoefficient = modHelper.qffLcPDeFb(coefficients(0), coefficients(1) * quotients(0))
                        coefficients(0) = coefficients(1)
                        coefficients(1) = nextCoefficient
                    End If
                    ' mvnLWZIQUi's element 0 is kept as the quotient and element 1 becomes the
                    ' next divisor.
                    quotientAndRemainder = mvnLWZIQUi(dividend, divisor)
                    quotients(0) = quotients(1)
                    quotients(1) = quotientAndRemainder(0)
                    remainders(0) = remainders(1)
                    remainders(1) = quotientAndRemainder(1)
                    dividend = divisor
                    divisor = quotientAndRemainder(1)
                    stepCount += 1
                Loop

                ' When the loop ends, remainders(1) is 0 and remainders(0) is the last nonzero
                ' remainder, the gcd. For value 3 and modulus 7, quotients 2 then 3 leave
                ' remainders(0) = 1.
                If remainders(0) <> 1UI Then
                    Throw New ArithmeticException(Global.Resources2.StringTable.Vtdrae8iVq(165714))
                End If
                ' In that example this receives 0 and 1*2.
                Return modHelper.qffLcPDeFb(coefficients(0), coefficients(1) * quotients(0))
            End Function

        End Class

    End Class

    ''' <summary>
    ''' The field order here is the unmanaged layout, so reordering or resizing a field changes
    ''' every offset after it.
    ''' </summary>
    Friend Structure PathRecord
        Public Handle As IntPtr
        Public Status As Integer
        <MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=260)>
        Public Path As String
        <MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=132)>
        Public TypeName As String
        Public Attributes As UInteger
        ''' <summary>
        ''' Marshalling expects exactly 8 bytes here.
        ''' </summary>
        <MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=8)>
        Public Signature() As Byte
        Public Offset As Integer
        Public Size As UInteger
        Public Generation As UInteger
        Public Parent As IntPtr
        Public CreationTime As NameSlotRecord
        Public AccessTime As NameSlotRecord
        Public WriteTime As NameSlotRecord
        Public IsValid As Boolean
        Public ChangeTime As NameSlotRecord
        Public LastUseTime As NameSlotRecord
        Public Major As Integer
        Public Minor As Integer
    End Structure

    <System.CodeDom.Compiler.GeneratedCode("wsdl", "2.0.50727.42")>
    Friend Delegate Sub ResultCompletedEventHandler(sender As Object, e As ResultEventArgs)

    Friend Structure FixedNameBuffer
        ''' <summary>
        ''' The string is stored inline as 16 characters, and longer values are truncated when
        ''' marshalled.
        ''' </summary>
        <MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=16)>
        Public Value As String
    End Structure

    ''' <summary>
    ''' Both name buffers are embedded inline, not referenced by pointer.
    ''' </summary>
    Friend Structure NameSlotRecord
        Public Address As IntPtr
        Public Primary As FixedNameBuffer
        Public Secondary As FixedNameBuffer
        Public Index As Integer
    End Structure

End Class
End Namespace
