' Locates a camera that appears as a storage device through WMI, works out the media folder on it,
' and lists, copies or deletes the files there. SrearchForDeviceByName walks from a matching PnP
' entity to its disk drive, partitions and logical disks. It records the drive whose disk holds
' the configured storage folder. DeviceMediaPath then joins that drive with DevicePath into
' MediaPathFQ; because the search and the DevicePath setter both call it, the two can happen in
' either order. GetMediaFiles overwrites the media path with its own argument, and the copy and
' delete methods use whatever MediaPathFQ holds at that moment.
Imports System.IO
Imports System.Management
Imports RenleTro.Logger

Public Class clsDigitalCamera
    Private mDeviceName As String = ""
    Private mDevicePath As String = ""
    Private mMediaDrv As String = ""
    Private mMediaPathFQ As String = ""
    Private mMediaFiles() As IO.FileInfo
    Private mMoviePathFQ As String = ""
    Private mCameraIsConnedted As Boolean = False
    Private tmpTargetDeviceClass As String = ""
    Private tmpTargetDeviceID As String = ""
    Private tmpLogicalDisk As String = ""
    Private oCollection As ManagementObjectCollection
    ''' <summary>
    ''' Only PnP entities whose Name contains "Media" are candidates; the class test in
    ''' SrearchForDeviceByName narrows them further.
    ''' </summary>
    Private oSearcher As ManagementObjectSearcher = New ManagementObjectSearcher("Select * From Win32_PnPEntity Where Name LIKE '%Media%'")
    Private FolderAssociator As ManagementObjectCollection
    Private LogicalDiskCollection As ManagementObjectCollection
    Private tmpTargetDevicePath As String = ""
    ''' <summary>
    ''' The initializer builds this query while tmpTargetDevicePath is still empty.
    ''' SrearchForDeviceByName replaces the searcher for each disk drive before calling Get.
    ''' </summary>
    Private LogicalDiskSearcher As ManagementObjectSearcher = New ManagementObjectSearcher("Associators Of {Win32_DiskDrive.DeviceID='" & tmpTargetDevicePath & "'} Where AssocClass = Win32_DiskDriveToDiskPartition")


    ''' <summary>
    ''' Returns the DeviceID of the last partition enumerated across all matching entities, or "" if
    ''' none is found or an exception occurs. The return value is set whether or not the storage
    ''' folder exists on that partition, while MediaDrv is set only when it does. CameraIsConnedted
    ''' becomes True on any class match, even one with no drive, and this method never sets it back
    ''' to False.
    ''' </summary>
    Public Function SrearchForDeviceByName(pMediaDeviceName As String) As String
        Dim oPNPEntity As ManagementObject
        SrearchForDeviceByName = ""

        Try
            mDeviceName = pMediaDeviceName
            ' Retrieve the collection
            oCollection = oSearcher.Get()

            ' Let's enumerate
            For Each oPNPEntity In oCollection

                ' CLASS
                tmpTargetDeviceClass = CStr(oPNPEntity.GetPropertyValue("PNPClass"))
                ' DEVICE ID
                tmpTargetDeviceID = CStr(oPNPEntity.GetPropertyValue("DeviceID"))
                ' The Win32_DiskDrive query below compares PNPDeviceID against this copy of the
                ' PnP ID, in which every backslash has been turned into '#'.
                tmpLogicalDisk = Replace(tmpTargetDeviceID, "\", "#", 1, -1, CompareMethod.Text)

                ' This is a case-insensitive substring test on the PnP class, not the name. An
                ' empty pMediaDeviceName matches every entity that has a class.
                If tmpTargetDeviceClass IsNot Nothing AndAlso tmpTargetDeviceClass.ToUpper.Contains(mDeviceName.ToUpper) Then
                    mCameraIsConnedted = True 'Device has been Found
                    Dim DriveSearcher As New ManagementObjectSearcher("Select * From Win32_DiskDrive Where PNPDeviceID = '" & tmpLogicalDisk & "'")
                    FolderAssociator = DriveSearcher.Get

                    ' For each ManagementObject object in Associator
                    For Each oDiskDrive As ManagementObject In FolderAssociator
                        tmpTargetDevicePath = CStr(oDiskDrive.GetPropertyValue("DeviceID"))
                        LogicalDiskSearcher = New ManagementObjectSearcher("Associators Of {Win32_DiskDrive.DeviceID='" & tmpTargetDevicePath & "'} Where AssocClass = Win32_DiskDriveToDiskPartition")
                        LogicalDiskCollection = LogicalDiskSearcher.Get

                        For Each oPartition As ManagementObject In LogicalDiskCollection
                            SrearchForDeviceByName = CStr(oPartition.GetPropertyValue("DeviceID"))
                            Dim PartitionSearcher As New ManagementObjectSearcher("Associators Of {Win32_DiskPartition.DeviceID='" & SrearchForDeviceByName & "'} Where AssocClass = Win32_LogicalDiskToPartition")
                            For Each oLogicalDisk As ManagementObject In PartitionSearcher.Get
                                ' Make sure the path exists (check by using the drive letter at the start of it then the path we get from 'App.Config')
                                Dim tPath As String = CStr(oLogicalDisk.GetPropertyValue("DeviceID")) & App.Configuration.CameraMediaStoragePath

                                ' Only a logical disk holding the configured storage folder becomes
                                ' MediaDrv and updates MediaPathFQ.
                                If IO.Directory.Exists(tPath) Then
                                    mMediaDrv = CStr(oLogicalDisk.GetPropertyValue("DeviceID"))
                                    ' This changes MediaPathFQ only if DevicePath is already set.
                                    ' Otherwise the drive is kept, and the path is formed when
                                    ' DevicePath is assigned.
                                    DeviceMediaPath()
                                End If
                            Next

                        Next
                    Next
                End If
            Next
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "Failed to find the media device in SrearchForDeviceByName {0}", ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Returns every file in the picture folder, followed by the files in the movie folder whose
    ''' extension is exactly ".MP4". The test is case-sensitive, so ".mp4" files are left out. A
    ''' missing folder adds nothing, and if neither folder contributes, the result is Nothing.
    ''' Because the result is stored after the Catch, files gathered before an exception are still
    ''' kept for MediaFiles and returned.
    ''' </summary>
    Public Function GetMediaFiles(ByVal pDrv As String, ByVal pPath As String, pMovPath As String) As IO.FileInfo()
        Dim tmpPictureFiles() As IO.FileInfo = Nothing, tmpMovieFiles() As IO.FileInfo = Nothing

        Try
            mMediaPathFQ = pPath
            Dim diPic As New DirectoryInfo(mMediaPathFQ)

            If diPic.Exists Then
                tmpPictureFiles = diPic.GetFiles()
            End If

            mMoviePathFQ = pMovPath
            Dim diMov As New DirectoryInfo(mMoviePathFQ)

            If diMov.Exists Then
                tmpMovieFiles = diMov.GetFiles()
                Dim s As IO.FileInfo
                Dim lp As Integer

                ' Iterating the files.
                For Each s In tmpMovieFiles
                    ' Get the extension of FileInfo here using.
                    If s.Extension = ".MP4" Then
                        ' The array grows by one slot per movie. With three pictures, lp is 3 and
                        ' ReDim Preserve makes indexes 0 to 3, putting the movie at index 3. With
                        ' no picture array yet, it becomes a single-slot array.
                        If tmpPictureFiles Is Nothing Then
                            lp = 0
                        Else
                            lp = tmpPictureFiles.Count
                        End If
                        ReDim Preserve tmpPictureFiles(lp)
                        tmpPictureFiles(lp) = s
                    End If
                Next s
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "Failed to get List Of Media Files, GetMediaFiles {0}", ex.ToString)
        End Try
        mMediaFiles = tmpPictureFiles
        Return tmpPictureFiles
    End Function

    ''' <summary>
    ''' Sends The Files to the pc for picking up by the Customer
    ''' </summary>
    ''' <param name="pPCPath">Where You Want To Put the Files on the PC</param>
    ''' <param name="pFilesToCopy">The File Object of the Files to Copy</param>
    ''' <param name="Overwrite">Overwrite if File Already Exists at Destination Path, Default to False Meaning that a New file name will be created with date and time</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CopyFilesToPC(pPCPath As String, pFilesToCopy() As IO.FileInfo, Optional Overwrite As Boolean = False) As Boolean
        ' Returns False without copying when the destination folder is missing, MediaPathFQ is
        ' empty or the list is empty. Copies already made stay in place if a later file stops the
        ' loop. An exception leaves the result as last set, so True can come back after a failure.
        CopyFilesToPC = False

        Try
            Dim tDirInfo As New DirectoryInfo(pPCPath)

            If tDirInfo.Exists Then
                If MediaPathFQ <> "" Then
                    Dim tFI As FileInfo
                    Dim tCopyFilePath As String

                    For Each tFI In pFilesToCopy
                        tCopyFilePath = Path.Combine(pPCPath, tFI.Name)

                        If Overwrite OrElse Not File.Exists(tCopyFilePath) Then
                            tFI.CopyTo(tCopyFilePath, Overwrite)
                            CopyFilesToPC = True
                        Else
                            ' The timestamp is appended after the full name, extension included,
                            ' and its parts are not zero-padded: a month of 3 adds the single
                            ' digit 3.
                            tCopyFilePath = tCopyFilePath & Date.Now.Year.ToString & Date.Now.Month.ToString & Date.Now.Day.ToString & Date.Now.Hour.ToString & Date.Now.Minute.ToString & Date.Now.Second.ToString

                            If Not File.Exists(tCopyFilePath) Then
                                tFI.CopyTo(tCopyFilePath)
                                CopyFilesToPC = True
                            Else
                                ' If even the timestamped name exists, the whole copy ends with
                                ' False and the remaining files are skipped.
                                CopyFilesToPC = False

                                Exit Function
                            End If
                        End If
                    Next
                Else
                    CopyFilesToPC = False

                    Exit Function
                End If
            Else
                CopyFilesToPC = False

                Exit Function
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "Failed to Copy Files, CopyFilesToPC {0}", ex.ToString)
        End Try
    End Function

    Public Function DeleteAllDeviceFiles() As Boolean
        DeleteAllDeviceFiles = False

        Try
            ' A drive value containing this literal marker text stops the delete before the user
            ' is asked.
            If mMediaDrv.Contains("FOLDER***@color:red!***") Then Exit Function

            If mMediaPathFQ <> "" Then
                ' Files are deleted only after the user answers Yes. The result is True once
                ' DeleteFiles returns, because DeleteFiles logs its own failures instead of
                ' raising them.
                If MsgBox("Do You Want to Delete ALL " & mDeviceName & " Files ?", MsgBoxStyle.YesNo, "Delete ALL Files?") = MsgBoxResult.Yes Then
                    DeleteFiles()
                    DeleteAllDeviceFiles = True
                End If
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "Failed to delete files from device {0}", ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Removes only the files directly inside mMediaPathFQ, leaving subfolders untouched. The first
    ''' file that cannot be deleted ends the loop, so the files after it remain.
    ''' </summary>
    Protected Sub DeleteFiles()
        Try
            Dim tFL() As IO.FileInfo
            Dim tDirInfo As New DirectoryInfo(mMediaPathFQ)
            tFL = tDirInfo.GetFiles()

            For Each tFI As FileInfo In tFL
                tFI.Delete()
            Next
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "Failed to delete files {0}", ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing until both the device path and the drive are known. The backslash is added to
    ''' mMediaDrv itself and keeps the combined path rooted: "E:" with "DCIM" gives "E:\DCIM",
    ''' whereas Path.Combine on bare "E:" would give the drive-relative "E:DCIM".
    ''' </summary>
    Private Sub DeviceMediaPath()
        Try
            If mDevicePath <> "" AndAlso mMediaDrv <> "" Then
                If Not mMediaDrv.EndsWith("\") Then mMediaDrv = mMediaDrv & "\"
                mMediaPathFQ = Path.Combine(mMediaDrv, mDevicePath)
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.Error, "Failed In DeviceMediaPath {0}", ex.ToString)
        End Try
    End Sub

    Public Property DeviceName() As String
        Get
            Return mDeviceName
        End Get
        Set(ByVal value As String)
            mDeviceName = value
        End Set
    End Property
    Public Property DevicePath() As String
        Get
            Return mDevicePath
        End Get
        Set(ByVal value As String)
            mDevicePath = value
            ' Recomputes MediaPathFQ at once, so setting DevicePath after a successful search
            ' still yields the full path.
            DeviceMediaPath()
        End Set
    End Property

    Public ReadOnly Property MediaDrv() As String
        Get
            Return mMediaDrv
        End Get
    End Property

    Public ReadOnly Property MediaPathFQ() As String
        Get
            Return mMediaPathFQ
        End Get
    End Property

    ''' <summary>
    ''' Returns a single FileInfo: the last element of the array from GetMediaFiles. That is the
    ''' last appended movie when any .MP4 files were added. It returns Nothing when the array is
    ''' missing or empty.
    ''' </summary>
    Public ReadOnly Property MediaFiles() As FileInfo
        Get
            If mMediaFiles Is Nothing OrElse mMediaFiles.Length = 0 Then Return Nothing
            Return mMediaFiles(mMediaFiles.Count - 1)
        End Get
    End Property

    Public ReadOnly Property MoviePathFQ() As String
        Get
            Return mMoviePathFQ
        End Get
    End Property

    Public Property CameraIsConnedted() As Boolean
        Get
            Return mCameraIsConnedted
        End Get
        Set(ByVal value As Boolean)
            mCameraIsConnedted = value
        End Set
    End Property

End Class
