' Finds one media device whose description matches a configured name and moves a single named file
' between a folder on that device and a desktop folder. The constructor reads both folders and the
' device name from App.Configuration, and callers must set FileName before any file call. The
' found device is cached in dev and shared by every operation, and each operation connects it if
' needed. The two PI file transfers disconnect afterwards; the other calls leave the connection
' open until Close disconnects and disposes it. Each call returns a Boolean and puts a status text
' in its ByRef message.
Imports System.Collections.Generic
Imports System.IO
Imports MediaDevices

Public Class Devices

    ''' <summary>
    ''' Cached device, Nothing until GetDevice finds a match; Close and a failed lookup reset it.
    ''' </summary>
    Dim dev As MediaDevice = Nothing
    Dim devlst As IEnumerable(Of MediaDevice)

    ''' <summary>
    ''' Folder on the device; the file calls join FileName to it, e.g. "Export" and "a.txt" give
    ''' "Export\a.txt".
    ''' </summary>
    Private PD_Folder As String = String.Empty
    ''' <summary>
    ''' Desktop folder used as the local side of the transfers and by DeleteFile_PC.
    ''' </summary>
    Private DT_Folder As String = String.Empty
    ' Set by the caller before the file calls below, which all name this file.
    Public FileName As String = String.Empty
    Private DeviceName As String = String.Empty


    Public Sub New()

        PD_Folder = App.Configuration.PDFolder
        DT_Folder = App.Configuration.DesktopFolder
        DeviceName = App.Configuration.DeviceName


    End Sub

    ''' <summary>
    ''' Takes the first enumerated device whose trimmed Description equals DeviceName exactly
    ''' (ordinal, case-sensitive). If none matches, it returns False and leaves Msg unchanged.
    ''' </summary>
    Public Function GetDevice(ByRef Msg As String) As Boolean
        Dim Result As Boolean = False
        Try
            dev = Nothing
            devlst = MediaDevice.GetDevices

            For Each dv As MediaDevice In devlst
                ' Only the device side is trimmed, so spaces stored in DeviceName stop any match.
                If dv.Description.Trim = DeviceName Then
                    dev = dv
                    Result = True
                    Msg = "Device found."
                    Exit For
                End If
            Next
        Catch ex As Exception
            dev = Nothing
            Msg = "Error Finding Device"
            Result = False
        End Try

        Return Result

    End Function

    ''' <summary>
    ''' Does nothing when no device is held, so it can be called more than once.
    ''' </summary>
    Public Sub Close()
        If IsNothing(dev) = False Then
            If dev.IsConnected = True Then
                dev.Disconnect()
            End If
            dev.Dispose()
            dev = Nothing
        End If

    End Sub

    ''' <summary>
    ''' A cached dev counts as docked without checking that the device is still attached. When
    ''' lookup fails, "Device not found." replaces any message GetDevice set.
    ''' </summary>
    Public Function DeviceDocked(ByRef msg As String) As Boolean
        Dim Result As Boolean = False

        If IsNothing(dev) = False Then
            Result = True
            msg = "Device found."
        Else
            If GetDevice(msg) = False Then
                msg = "Device not found."
            Else
                If IsNothing(dev) = False Then
                    Result = True
                    msg = "Device found."
                End If
            End If
        End If

        Return Result
    End Function

    ''' <summary>
    ''' Unlike the file calls, this path is prefixed with FriendlyName, e.g. "Phone" and "Export"
    ''' give "Phone\Export". Connect is called every time and is not wrapped in a Try.
    ''' </summary>
    Public Function DeviceFolderExists(ByRef Msg As String) As Boolean
        Dim Result As Boolean = False
        Dim dr As String

        If DeviceDocked(Msg) = True Then
            dev.Connect()
            If dev.IsConnected = True Then
                dr = Path.Combine(dev.FriendlyName, PD_Folder)
                If dev.DirectoryExists(dr) Then
                    Result = True
                    Msg = "Export Folder found on device."
                Else
                    Msg = "Export Folder not found on device."
                End If
            Else
                Result = False
                Msg = "Error opening device."
            End If
        End If

        Return Result

    End Function

    ''' <summary>
    ''' Requires dev to be already found and connected, e.g. by DeviceFolderExists. It uses the same
    ''' FriendlyName-prefixed folder.
    ''' </summary>
    Public Function GetFiles(ByRef FileLst As List(Of String)) As Boolean
        Dim flst As New List(Of String)
        Dim dr As String = Path.Combine(dev.FriendlyName, PD_Folder)
        Dim files As String() = dev.GetFiles(dr)

        For Each f In files
            ' Device paths come back with a leading backslash: "\Phone\Export\a.txt" becomes
            ' "Phone\Export\a.txt".
            If f.StartsWith("\") Then f = f.Substring(1)
            flst.Add(f)
        Next

        FileLst = flst

        ' Returns True whenever the listing does not throw, even if the folder is empty.
        Return True
    End Function

    ''' <summary>
    ''' Reads PD_Folder\FileName from the device into Img (the file's bytes), finding and
    ''' connecting the device as DeviceFileExists does.
    ''' </summary>
    Public Function GetFile(ByRef Img As Object, ByRef msg As String) As Boolean
        Try
            If DeviceFileExists(msg) = False Then Return False
            ' ToArray copies the bytes out, so Img is a Byte() that remains valid after the stream
            ' is disposed.
            Using ms As New MemoryStream()
                dev.DownloadFile(Path.Combine(PD_Folder, Me.FileName), ms)
                Img = ms.ToArray()
            End Using
            msg = "File read from device."
            Return True
        Catch ex As Exception
            msg = "Error reading file from device."
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Has no Try. Connection or device errors reach the caller, and GetFile catches them.
    ''' </summary>
    Public Function DeviceFileExists(ByRef msg As String) As Boolean
        Dim Result As Boolean = False
        Dim dr As String

        If DeviceDocked(msg) = False Then
            Return Result
        End If

        dr = Path.Combine(PD_Folder, Me.FileName)
        ' Connects only when not already connected, so a connection left open by an earlier call
        ' is reused.
        If dev.IsConnected = False Then dev.Connect()

        If dev.FileExists(dr) Then
            Result = True
            msg = "File found on device."
        Else
            msg = "File not found on device."
        End If

        Return Result
    End Function

    ''' <summary>
    ''' Deletes PD_Folder\FileName on the device. A missing file still returns True, so True means
    ''' the file is gone afterwards. The connection is left open.
    ''' </summary>
    Public Function DeleteFile_HH(ByRef Msg As String) As Boolean

        Dim Result As Boolean = False
        Dim dr As String = Path.Combine(PD_Folder, Me.FileName)

        Try
            If IsNothing(dev) = True Then
                Result = GetDevice(Msg)
            Else
                Result = True
            End If

            If Result = True Then
                If dev.IsConnected = False Then
                    dev.Connect()
                    If dev.IsConnected = True Then
                        Result = True
                    Else
                        Result = False
                        Msg = "Error opening device."
                    End If
                Else

                    Result = True
                End If
            Else
                ' A lookup failure replaces GetDevice's message with this one.
                Msg = "Error finding device."

            End If

            ' Result now means "file exists", which picks between deleting and reporting nothing
            ' to delete.
            If Result = True Then
                Result = dev.FileExists(dr)
            Else
                Return Result
            End If

            If Result = True Then
                dev.DeleteFile(dr)
                Result = True
                Msg = "File successfully deleted."
            Else
                Result = True
                Msg = "File not found to delete."

            End If
        Catch ex As Exception
            Result = False
            Msg = "Error deleting file."
        End Try

        Return Result

    End Function
    ''' <summary>
    ''' Same semantics on the desktop copy: a missing file returns True with "File not found to
    ''' delete."
    ''' </summary>
    Public Function DeleteFile_PC(ByRef Msg As String) As Boolean

        Dim Result As Boolean = False
        Try
            Dim dr As String = Path.Combine(DT_Folder, Me.FileName)
            Result = File.Exists(dr)

            If Result = True Then
                File.Delete(dr)
                Result = True
                Msg = "File successfully deleted."
            Else
                Result = True
                Msg = "File not found to delete."

            End If
        Catch ex As Exception
            Result = False
            Msg = "Error deleting file."
        End Try

        Return Result

    End Function

    ''' <summary>
    ''' Uploads DT_Folder\FileName to PD_Folder\FileName using the same find-and-connect steps as
    ''' DeleteFile_HH.
    ''' </summary>
    Public Function WritePIFileToHandheld(ByRef Msg As String) As Boolean
        Dim Result As Boolean = False

        Dim dr As String = Path.Combine(PD_Folder, Me.FileName)
        Dim fl As String = Path.Combine(DT_Folder, Me.FileName)

        Try
            If IsNothing(dev) = True Then
                Result = GetDevice(Msg)
            Else
                Result = True
            End If

            If Result = True Then
                If dev.IsConnected = False Then
                    dev.Connect()
                    If dev.IsConnected = True Then
                        Result = True
                    Else
                        Result = False
                        Msg = "Error opening device."
                    End If
                Else

                    Result = True
                End If
            Else
                Msg = "Error finding device."

            End If

            If Result = True Then
                dev.UploadFile(fl, dr)
                Result = True
                Msg = "File successfully transferred to device."
            End If
        Catch ex As Exception
            Result = False
            Msg = "Error uploading File to device."

        End Try

        ' Runs after the Try whatever the outcome. dev stays cached, so the next call reconnects
        ' without a new lookup.
        If IsNothing(dev) = False AndAlso dev.IsConnected = True Then dev.Disconnect()

        ' Overwrites every earlier message, so callers only ever see these two texts.
        If Result = True Then
            Msg = "PI File uploaded successfully."
        Else
            Msg = "Error uploading File to device."
        End If

        Return Result

    End Function

    ''' <summary>
    ''' Downloads PD_Folder\FileName from the device to DT_Folder\FileName. It connects first, then
    ''' always disconnects, like the upload.
    ''' </summary>
    Public Function GetPIFileFromHandheld(ByRef Msg As String) As Boolean
        Dim Result As Boolean = False

        Dim dr As String = Path.Combine(PD_Folder, Me.FileName)
        Dim fl As String = Path.Combine(DT_Folder, Me.FileName)

        Try
            If IsNothing(dev) = True Then
                Result = GetDevice(Msg)
            Else
                Result = True
            End If

            If Result = True Then
                If dev.IsConnected = False Then
                    dev.Connect()
                    If dev.IsConnected = True Then
                        Result = True
                    Else
                        Result = False
                        Msg = "Error opening device."
                    End If
                Else

                    Result = True
                End If
            Else
                Msg = "Error finding device."

            End If

            If Result = True Then
                dev.DownloadFile(dr, fl)
                Result = True
                Msg = "PI File downloaded successfully."
            End If
        Catch ex As Exception
            Result = False
            Msg = "Error transferring PI File to Device"

        End Try

        If IsNothing(dev) = False AndAlso dev.IsConnected = True Then dev.Disconnect()

        ' As in the upload, this final pair of messages replaces any message set inside the Try.
        If Result = True Then
            Msg = "PI File downloaded successfully."
        Else
            Msg = "Error downloading File to device."
        End If

        Return Result

    End Function

End Class
