' Backs up the application's database and media folder into a folder the user picks, remembering
' that folder in the configuration. Loading the form and browsing both start from the saved
' location. The back-up button checks the chosen folder and saves it. It keeps any earlier
' database backup under a "BK_" name, then asks the database manager for a fresh backup. It then
' copies media files that are not already in the folder, updating the status label as it goes.
Imports System.IO
Imports GardeNix

Public Class frmBackUp

    ''' <summary>
    ''' Name of the database backup file in the chosen folder; an existing file with this name is
    ''' kept as "BK_ZoneLog.mdf" before it is replaced.
    ''' </summary>
    Dim DataBaseName As String = "ZoneLog.mdf"
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        If App.Configuration.BackUpLocation <> "" Then
            If Directory.Exists(App.Configuration.BackUpLocation) Then
                ' The saved folder is preselected only if it still exists.
                Me.fbd.SelectedPath = App.Configuration.BackUpLocation
            End If
        End If
        Me.fbd.ShowDialog()
        ' The dialog result is not checked, so the text box changes only when SelectedPath names
        ' an existing folder.
        If Directory.Exists(Me.fbd.SelectedPath) Then
            Me.txtBackUpDir.Text = Me.fbd.SelectedPath
        End If
    End Sub
    Private Sub frmBackUp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If App.Configuration.BackUpLocation <> "" Then
            Me.txtBackUpDir.Text = App.Configuration.BackUpLocation
        End If
    End Sub


    Private Sub btnBackUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackUp.Click
        Dim fle As String = ""
        Dim backuplocation As String = ""
        Dim lstFiles() As String = Nothing

        Dim totFiles As Integer = 0
        Dim totalCopied As Integer = 0
        Try
            If Not Directory.Exists(Me.txtBackUpDir.Text) Then
                MsgBox("Selected directory does not exist, please ensure to select a valid folder before you proceed with back up")
                Return
            End If

            backuplocation = Me.txtBackUpDir.Text
            ' A trailing backslash lets file names be joined by plain concatenation, e.g.
            ' "D:\Backups" becomes "D:\Backups\".
            If Not backuplocation.EndsWith("\") Then backuplocation = Me.txtBackUpDir.Text & "\"

            '2. Make a copy of the database
            App.Configuration.BackUpLocation = backuplocation
            ' The location is saved before any copying starts, so it stays saved even if the
            ' backup later fails.
            App.Configuration.Write()

            Try

                Me.lblStatus.Text = "Backing up database ..."

                If File.Exists(backuplocation & DataBaseName) Then
                    ' Overwrite is True, so only the most recent earlier backup survives as the
                    ' BK_ copy. The original is deleted so the new backup can take its name.
                    File.Copy(backuplocation & DataBaseName, backuplocation & "BK_" & IO.Path.GetFileName(DataBaseName), True)
                    File.Delete(backuplocation & DataBaseName)
                End If
                Globals.DBMgr.BackUpDatabase(backuplocation & DataBaseName)

                Me.lblStatus.Text = "Backing up media files, may take a while depending on the number of files on your drive"
                ' DoEvents lets the label repaint before the long copy loop.
                Application.DoEvents()
                If Not Directory.Exists(App.Configuration.PCMediaStoragePath) Then
                    MsgBox("Storage folder specified does not exist: " & App.Configuration.PCMediaStoragePath)
                    Me.lblStatus.Text = "Please change media storage path in settings then try again"
                    Return
                End If
                'Here we shall move files by copying
                lstFiles = Directory.GetFiles(App.Configuration.PCMediaStoragePath)
                totFiles = lstFiles.Length
                For Each fle In lstFiles
                    ' Files are matched by name only, so a file already in the folder is skipped
                    ' even if its content differs.
                    If Not File.Exists(backuplocation & Path.GetFileName(fle)) Then
                        File.Copy(fle, backuplocation & Path.GetFileName(fle))
                    End If
                    ' Skipped files are counted too, so the progress always reaches totFiles.
                    totalCopied += 1
                    Me.lblStatus.Text = "Backed up files: " & totalCopied.ToString & "/" & totFiles.ToString
                    Application.DoEvents()
                Next
                Me.lblStatus.Text = "Backed up successfully"
                Return

            Catch ex As Exception
                ' This handler catches errors during the database and media copying; the outer one
                ' catches errors from validation and the configuration write.
                MsgBox(Utilities.getFullErrorMessage(ex))
            End Try

        Catch ex As Exception
            MsgBox(Utilities.getFullErrorMessage(ex))
        End Try

    End Sub
End Class
