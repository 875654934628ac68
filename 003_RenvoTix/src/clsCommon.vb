' Holds photo records, each with its raw image bytes, and a wrapper that groups several records.
Imports System.Data.SqlClient
Imports System.Runtime
Imports RenleTro


Public Class PhotoInfo
    Public PhotoID As Integer
    Public ToolID As String
    Public PhotoLocation As String
    Public FileName As String
    Public PhotoBLOB() As Byte
End Class

Public Class PhotoInfoList
    ''' <summary>
    ''' Created with each instance, so callers can add records without creating the list first.
    ''' </summary>
    Public PhotoList As New List(Of PhotoInfo)
End Class
