' Lets the user view, add and remove zone names. On load, and after each successful insert or
' delete, the list box is rebuilt from Globals.AllZones, which GetZones refills from the database.
' A new name is rejected if it is blank or matches one already shown in the list, ignoring case
' and surrounding spaces.
Imports RenleTro.Logger
Imports GardeNix
Public Class frmEditZone

#Region "EventHandlers"

    Private Sub btnSaveZone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveZone.Click
        Try
            Dim rString, qZone As String

            ' Blank or whitespace-only input is ignored without any message.
            If txtNewZone.Text.Trim = "" Then Exit Sub
            For Each qZone In lstZones.Items
                rString = qZone
                ' Both sides are trimmed and upper-cased, so "north " matches an existing "North".
                If rString.ToUpper.Trim = txtNewZone.Text.ToUpper.Trim Then
                    MsgBox("Zone name already exists.", vbExclamation Or vbOKOnly, "Duplicate Entry")
                    txtNewZone.Focus()
                    txtNewZone.SelectAll()
                    Exit Sub
                End If
            Next
            ' The list is rebuilt only when both the insert and the reload succeed; otherwise it
            ' keeps its previous contents.
            If Globals.DBMgr.InsertZone(txtNewZone.Text) Then
                If Globals.DBMgr.GetZones(Globals.AllZones) Then
                    PopulateLists()
                End If
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.ERROR, "Error in btnSaveZone_Click. Msg: {0}", ex.ToString)
            MsgBox(Utilities.getFullErrorMessage(ex))
        End Try
    End Sub

    Private Sub frmEditZone_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Globals.SetLoggingLevel()
        PopulateLists()
    End Sub
#End Region

    Private Sub PopulateLists()
        Try
            lstZones.Items.Clear()
            ' Entries that are empty after trimming are skipped, so blank zones never appear in
            ' the list.
            For Each rString As String In Globals.AllZones
                If rString.Trim <> "" Then
                    lstZones.Items.Add(rString)
                End If
            Next
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.ERROR, "Error in PopulateLists. Msg: {0}", ex.ToString)
            MsgBox(Utilities.getFullErrorMessage(ex))
        End Try
    End Sub

    Private Sub btnDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDone.Click
        Me.Close()
    End Sub

    Private Sub llRemoveZone_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llRemoveZone.LinkClicked
        Try
            If lstZones.SelectedItem Is Nothing Then Exit Sub
            Dim rString As String = lstZones.SelectedItem.ToString
            ' The reload below runs whatever DeleteZone returns, so the list shows what the
            ' database now holds.
            Globals.DBMgr.DeleteZone(rString)
            If Globals.DBMgr.GetZones(Globals.AllZones) Then
                PopulateLists()
            End If
        Catch ex As Exception
            AppLogger.LogMsg(LogLevel.ERROR, "Error in llRemoveZone_LinkClicked. Msg: {0}", ex.ToString)
            MsgBox(Utilities.getFullErrorMessage(ex))
        End Try
    End Sub
End Class
