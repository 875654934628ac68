' Declares two value types shaped for native marshaling. The first holds a handle, a process id,
' fixed-size text fields, style and flag values, an eight-byte array and several embedded
' rectangles. The second is the rectangle type those fields use.
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports Licensing.HardwareLicenseProvider

Namespace Licensing
    Partial Friend Class HardwareLicenseProvider
        Inherits LicenseProvider

#Region "P/Invoke Structures"

        Friend Structure RawSmbiosData
            Public Handle As IntPtr
            Public ProcessId As Integer
            ''' <summary>
            ''' ByValTStr embeds a fixed 260-character buffer inline, so the structure's native size
            ''' never depends on the string, and longer text is cut to fit.
            ''' </summary>
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)> _
            Public Title As String
            <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=132)> _
            Public ClassName As String
            Public Style As UInteger
            ''' <summary>
            ''' ByValArray inlines exactly eight bytes rather than a pointer to an array.
            ''' </summary>
            <MarshalAs(UnmanagedType.ByValArray, SizeConst:=8)> _
            Public Data As Byte()
            Public Index As Integer
            Public ExtendedStyle As UInteger
            Public Flags As UInteger
            Public Parent As IntPtr
            ''' <summary>
            ''' Each WindowBounds is laid out inline as four integers, 16 bytes.
            ''' </summary>
            Public Outer As WindowBounds
            Public Inner As WindowBounds
            Public Border As WindowBounds
            ''' <summary>
            ''' With no MarshalAs attribute, a Boolean field marshals as a four-byte Win32 BOOL.
            ''' </summary>
            Public IsVisible As Boolean
            Public Minimized As WindowBounds
            Public Maximized As WindowBounds
            Public Depth As Integer
            Public Level As Integer
        End Structure

        ''' <summary>
        ''' A native rectangle: left, top, right and bottom edges.
        ''' </summary>
        Friend Structure WindowBounds
            Public Left As Integer
            Public Top As Integer
            Public Right As Integer
            Public Bottom As Integer
        End Structure

#End Region

    End Class

End Namespace
