' A Windows Forms dialog that lists media files from a connected camera and from a PC storage
' folder, previews the one selected, copies checked camera files into the PC folder under numbered
' names built from the tool ID, and deletes checked files from either side. The caller sets DCam,
' ToolID and ToolID_Desc before the form loads; Load then fills the camera list first and the PC
' list second. Each list item's Tag holds the FileInfo it was built from, and the preview, import
' and delete handlers read it back from there. Both fill methods append to their list, so after
' every import or delete the list is cleared and then refilled, and UpdateStatusText recounts both
' lists. Every handler catches and logs its exceptions instead of raising them.
Imports System.IO
Imports RenleTro

Public Class frmMediaMgr
    ''' <summary>
    ''' Camera wrapper supplied by the caller. If it is Nothing when the form loads,
    ''' PopulateCameraMediaFiles throws, logs the exception and leaves the camera list empty.
    ''' </summary>
    Private _dcam As clsDigitalCamera
    ''' <summary>
    ''' An empty value disables import at load. This value is also the prefix of imported file names
    ''' and of the PC folder filter, so with an empty value that filter becomes "*.*" and lists
    ''' every file in the folder.
    ''' </summary>
    Private _toolID As String = ""
    Private _toolIDdesc As String = " "
    Private _cameraMediaFiles As FileInfo()
    Private _pcMediaFiles As FileInfo()
    ''' <summary>
    ''' Scratch item shared by both fill methods; after a fill it holds only the last item added.
    ''' </summary>
    Private _mediaItem As ListViewItem

    Property DCam() As clsDigitalCamera
        Get
            Return _dcam
        End Get
        Set(ByVal value As clsDigitalCamera)
            _dcam = value
        End Set
    End Property

    Property ToolID_Desc() As String
        Get
            Return _toolIDdesc
        End Get
        Set(ByVal value As String)
            _toolIDdesc = value
        End Set
    End Property

    Property ToolID() As String
        Get
            Return _toolID
        End Get
        Set(ByVal value As String)
            _toolID = value
        End Set
    End Property


    ''' <summary>
    ''' The description label and the import button reflect the properties as they stand at load, so
    ''' changing ToolID later does not re-enable the button or refilter the PC list.
    ''' </summary>
    Private Sub frmMediaMgr_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            lblToolID_DescValue.Text = _toolIDdesc
            If _toolID = "" Then
                btnImportSave.Enabled = False
            Else
                btnImportSave.Enabled = True
            End If

            ' Populate Lists
            PopulateCameraMediaFiles()
            PopulatePCMediaFiles()
        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.EXCEPTIONS, "frmMediaMngr_Load() exceptions = {0}", ex.ToString())
        End Try

    End Sub

#Region "Class Methods Fill the listviews with files and perform storage duties"
    ''' <summary>
    ''' Adds items without clearing the list, so any caller other than Load must clear lvMediaFiles
    ''' first. A disconnected camera gives an empty array, and the status label then reads "No ...".
    ''' </summary>
    Private Sub PopulateCameraMediaFiles()
        Try
            If _dcam.CameraIsConnedted Then
                ' The camera's media drive and both configured camera paths, for stills and for
                ' video, are passed through to GetMediaFiles.
                _cameraMediaFiles = _dcam.GetMediaFiles(_dcam.MediaDrv, App.Configuration.CameraMediaStoragePath, App.Configuration.CameraVideoStoragePath)
            Else
                _cameraMediaFiles = New FileInfo() {}
            End If
            For Each f As FileInfo In _cameraMediaFiles
                _mediaItem = New ListViewItem(f.Name)
                _mediaItem.Tag = f
                lvMediaFiles.Items.Add(_mediaItem)
            Next
            UpdateStatusText()
        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.EXCEPTIONS, "PopulateCameraMediaFiles() exceptions = {0}", ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Creates the storage folder when it is missing, since the folder is then empty and there is
    ''' nothing to list. Otherwise it lists files whose names start with the tool ID: for "T100" the
    ''' pattern "T100*.*" matches "T100_1.jpg" and also "T1000_1.jpg". It appends, so callers clear
    ''' lvPCFiles first.
    ''' </summary>
    Private Sub PopulatePCMediaFiles()
        Try
            Dim _dir As DirectoryInfo = New DirectoryInfo(App.Configuration.PCMediaStoragePath)
            If Not _dir.Exists Then
                _dir.Create()
                _pcMediaFiles = New FileInfo() {}
            Else
                _pcMediaFiles = _dir.GetFiles(_toolID + "*.*")
            End If
            If _pcMediaFiles.Count > 0 Then
                For Each f As FileInfo In _pcMediaFiles
                    _mediaItem = New ListViewItem(f.Name)
                    _mediaItem.Tag = f
                    lvPCFiles.Items.Add(_mediaItem)
                Next
            End If
            UpdateStatusText()
        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.EXCEPTIONS, "PopulatePCMediaFiles() exceptions = {0}", ex.ToString())
        End Try

    End Sub

   
    ''' <summary>
    ''' Each label's Tag holds the noun used in its text, for example 3 items with Tag "Camera
    ''' Files" gives "3 Camera Files" and zero gives "No Camera Files". A label whose Tag is Nothing
    ''' throws here, and the exception is logged.
    ''' </summary>
    Private Sub UpdateStatusText()
        Try
            If lvMediaFiles.Items.Count > 0 Then
                lblMediaFileList.Text = lvMediaFiles.Items.Count.ToString & " " & lblMediaFileList.Tag.ToString
            Else
                lblMediaFileList.Text = "No " & lblMediaFileList.Tag.ToString
            End If

            If lvPCFiles.Items.Count > 0 Then
                lblToolFiles.Text = lvPCFiles.Items.Count.ToString & " " & lblToolFiles.Tag.ToString
            Else
                lblToolFiles.Text = "No " & lblToolFiles.Tag.ToString
            End If

        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.EXCEPTIONS, "UpdateStatusText() exceptions = {0}", ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Clears the preview before loading the new selection, so a multiple selection or an empty one
    ''' leaves nothing shown.
    ''' </summary>
    Private Sub lvMediaFiles_Click(sender As Object, e As EventArgs) Handles lvMediaFiles.Click

        Try
            ' Clear any active selections on other list view
            lvPCFiles.SelectedItems.Clear()

            'Hide controls
            pbxImage1.Visible = False
            mMediaPlyr.Visible = False

            'Clear controls
            mMediaPlyr.URL = ""
            pbxImage1.ImageLocation = ""

            ' Only select one item at a time.  Don't go crazy
            If lvMediaFiles.SelectedItems.Count = 1 Then
                Dim strCurrFile As String = ""
                ' Only a ".mp4" name, in any case, is read from the movie folder. Every other name is
                ' read from the media folder.
                If lvMediaFiles.SelectedItems(0).Text.ToUpper.EndsWith(".MP4") Then
                    strCurrFile = Path.Combine(DCam.MoviePathFQ, lvMediaFiles.SelectedItems(0).Text)
                Else
                    strCurrFile = Path.Combine(DCam.MediaPathFQ, lvMediaFiles.SelectedItems(0).Text)
                End If

                ' The path is rebuilt from the item text and a camera folder rather than taken
                ' from the FileInfo in the Tag. Only ".jpg" names, in any case, go to the picture
                ' box; every other name, ".mp4" included, goes to the media player.
                lblNowShowing.Text = lblNowShowing.Tag.ToString & lvMediaFiles.SelectedItems(0).Text
                ' Determine if it is an photo file or movie file
                If lvMediaFiles.SelectedItems(0).Text.ToUpper.EndsWith(".JPG") Then

                    pbxImage1.Visible = True
                    mMediaPlyr.Visible = False
                    ' Whichever control is shown is moved to the same left position, so the two
                    ' previews share one spot.
                    pbxImage1.Left = 142
                    pbxImage1.ImageLocation = strCurrFile
                Else
                    mMediaPlyr.Visible = True
                    mMediaPlyr.Left = 142
                    pbxImage1.Visible = False
                    mMediaPlyr.URL = strCurrFile
                End If
            End If
        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.EXCEPTIONS, "lvMediaFiles_Click() exceptions = {0}", ex.ToString())
        End Try


    End Sub
    ''' <summary>
    ''' Bound to SelectedIndexChanged rather than Click, so it also runs when the selection is
    ''' cleared in code; with no single selection it only resets the preview.
    ''' </summary>
    Private Sub lvPCFiles_Click(sender As Object, e As EventArgs) Handles lvPCFiles.SelectedIndexChanged

        Try
            ' Clear any active selections on other list view
            lvMediaFiles.SelectedItems.Clear()

            'Hide controls
            pbxImage1.Visible = False
            mMediaPlyr.Visible = False

            'Clear controls
            mMediaPlyr.URL = ""
            pbxImage1.ImageLocation = ""
            ' Only select one item at a time.  Don't go crazy
            If lvPCFiles.SelectedItems.Count = 1 Then
                Dim listItem As ListViewItem = lvPCFiles.SelectedItems(0)
                ' The file path comes from the FileInfo that PopulatePCMediaFiles stored in the
                ' Tag.
                Dim fi As FileInfo = listItem.Tag
                lblNowShowing.Text = lblNowShowing.Tag.ToString & fi.Name
                ' Determine if it is an photo file or movie file
                If fi.FullName.ToUpper.EndsWith(".JPG") Then
                    pbxImage1.Visible = True
                    mMediaPlyr.Visible = False
                    pbxImage1.Left = 142
                    pbxImage1.ImageLocation = fi.FullName
                Else
                    mMediaPlyr.Visible = True
                    pbxImage1.Visible = False
                    mMediaPlyr.Left = 142
                    mMediaPlyr.URL = fi.FullName
                End If
            End If
        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.EXCEPTIONS, "lvPCFiles_Click() exceptions = {0}", ex.ToString())
        End Try

    End Sub

    Private Sub btnImportSave_Click(sender As Object, e As EventArgs) Handles btnImportSave.Click
        Dim strDestFile As String = ""
        Dim strPattern As String = ""

        Try
            ' The suffix is not reset for each file, so numbering carries on across the whole
            ' batch. For example, with T100_1.jpg and T100_2.mp4 already saved, a first checked
            ' file goes to T100_3 and the next to T100_4.
            Dim idx As Integer = 1 ' Sets the iteration suffix for matching files
            Dim continueLoop As Boolean = True
            For Each fi As ListViewItem In lvMediaFiles.CheckedItems
                Dim mediaFile As FileInfo = fi.Tag
                strDestFile = Path.Combine(App.Configuration.PCMediaStoragePath, _toolID + "_" + idx.ToString + mediaFile.Extension)
                continueLoop = True
                While (continueLoop)
                    ' Check for existing files of same name
                    Dim di As New DirectoryInfo(App.Configuration.PCMediaStoragePath)
                    ' The pattern ignores the extension, so a number used by any file type counts
                    ' as taken. It also matches longer numbers, so an existing T100_10.jpg makes
                    ' suffix 1 look taken.
                    strPattern = _toolID + "_" + idx.ToString + "*.*"
                    Dim files() As FileInfo = di.GetFiles(strPattern)
                    If files.Count > 0 Then
                        ' Because the file already exist, increment the idx, build a new filename and check again
                        idx = idx + 1
                        strDestFile = Path.Combine(App.Configuration.PCMediaStoragePath, _toolID + "_" + idx.ToString + mediaFile.Extension)
                    Else
                        continueLoop = False
                        ' File.Copy is called without overwrite, and the existence check above is
                        ' what keeps the target name free. If a copy throws, the outer Catch skips
                        ' the remaining files and the refresh below.
                        File.Copy(mediaFile.FullName, strDestFile)
                        'Store in the DataBase
                        Dim result As Boolean = Globals.DBMgr.InsertPhotoForTool(_toolID, strDestFile)
                        ' Unchecking marks this camera file as imported.
                        fi.Checked = False
                    End If
                End While
            Next
            ' Cleared first because PopulatePCMediaFiles appends to the list.
            lvPCFiles.Items.Clear()
            PopulatePCMediaFiles()
        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.EXCEPTIONS, "btnImportSave_Click exceptions = {0}", ex.ToString())
        End Try


    End Sub

    ''' <summary>
    ''' Deletes with no confirmation prompt. A checked item whose file is already gone is skipped
    ''' and left checked, but the list is rebuilt afterwards anyway.
    ''' </summary>
    Private Sub llRemovePCMediaFiles_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llRemovePCMediaFiles.LinkClicked

        Try
            For Each li As ListViewItem In lvPCFiles.CheckedItems
                Dim lit As FileInfo = li.Tag
                If File.Exists(lit.FullName) Then
                    File.Delete(lit.FullName)
                    ' The database record is looked up by file name only, while import stores the
                    ' full destination path.
                    If Not Globals.DBMgr.DeletePhoto(lit.Name) Then 'Leave the Tool in the DB if DB Connection is not good.  This is a project requirement.
                        Logger.AppLogger.LogMsg(Logger.LogLevel.EXCEPTIONS, "llRemovePCMediaFiles_LinkClicked:Database Exceptions on delete the Database record = {0}", lit.FullName)
                    End If
                    li.Checked = False
                End If
            Next
            lvPCFiles.Items.Clear()
            PopulatePCMediaFiles()
        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.EXCEPTIONS, "llRemovePCMediaFiles_LinkClicked exceptions = {0}", ex.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Opens whatever the player's URL currently holds in the large viewer; after a selection is
    ''' cleared the URL is empty.
    ''' </summary>
    Private Sub mMediaPlyr_DoubleClick(sender As Object, e As AxWMPLib._WMPOCXEvents_DoubleClickEvent) Handles mMediaPlyr.DoubleClickEvent
        Try
            ' Show Full Sized Image
            Dim imageURL As String = ""
            imageURL = mMediaPlyr.URL
            Globals.ShowLargeView(imageURL, "Large Media Viewer")

        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.EXCEPTIONS, "mMediaPlyr_DoubleClick(): The following exception occured: {0}", ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same as the player double-click, but it uses the picture box's current ImageLocation.
    ''' </summary>
    Private Sub pbxImage1_DoubleClick(sender As Object, e As EventArgs) Handles pbxImage1.DoubleClick
        Try
            ' Show Full Sized Image
            Dim imageURL As String = ""
            imageURL = pbxImage1.ImageLocation
            Globals.ShowLargeView(imageURL, "Large Media Viewer")
        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.EXCEPTIONS, "pbxImage1_DoubleClick): The following exception occured: {0}", ex.ToString)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Try
            Close()

        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.EXCEPTIONS, "btnClose_Click(): The following exception occured: {0}", ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The button text doubles as the toggle state, so it must start as exactly "Check All" for the
    ''' first click to check every item.
    ''' </summary>
    Private Sub btnCheckAllCamera_Click(sender As Object, e As EventArgs) Handles btnCheckAllCamera.Click

        Try
            For Each MediaFiles As ListViewItem In lvMediaFiles.Items
                ' Each item is set to match the button text, and the button text then flips.
                MediaFiles.Checked = (btnCheckAllCamera.Text = "Check All")
            Next
            ' Flip Text
            If btnCheckAllCamera.Text = "Check All" Then
                btnCheckAllCamera.Text = "Uncheck All"
            Else
                btnCheckAllCamera.Text = "Check All"
            End If
        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.EXCEPTIONS, "btnCheckAllCamera_Click(): The following exception occured: {0}", ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Files are removed only after a Yes answer, but the list is cleared and re-read from the
    ''' camera either way. Each path comes from the FileInfo stored in the item's Tag.
    ''' </summary>
    Private Sub llDeleteCameraFiles_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llDeleteCameraFiles.LinkClicked
        Try
            If MsgBox("Are you sure you want to Delete the selected Camera file(s)?", vbYesNo, "Warning") = vbYes Then
                For Each MediaFiles As ListViewItem In lvMediaFiles.CheckedItems
                    Dim MItem As FileInfo = MediaFiles.Tag
                    If File.Exists(MItem.FullName) Then
                        File.Delete(MItem.FullName)
                        MediaFiles.Checked = False
                    End If
                Next
            End If
            lvMediaFiles.Items.Clear()
            PopulateCameraMediaFiles()
        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.EXCEPTIONS, "llRemovePCMediaFiles_LinkClicked exceptions = {0}", ex.ToString())
        End Try
    End Sub
#End Region
End Class
