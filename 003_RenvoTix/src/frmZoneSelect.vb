''' <summary>
''' Fills the list from the shared AllZones and lets the user pick one zone. OK stores the pick in
''' the global CurrentZone and closes. Cancel closes without touching CurrentZone, so callers still
''' see its earlier value.
''' </summary>
Public Class frmZoneSelect

    Private Sub frmZoneSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For Each Zone As String In AllZones
            lstZones.Items.Add(Zone)
        Next Zone
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' With none selected the form stays open. With one selected it is stored and the form
        ' closes. With several, the selection is cleared and the user must pick again.
        Dim i As Integer = lstZones.SelectedItems.Count
        If i = 0 Then
            MsgBox("No Zone Selected.")
            Exit Sub
        ElseIf i = 1 Then
            CurrentZone = lstZones.SelectedItems(0).ToString
            Me.Close()
        ElseIf i > 1 Then
            MsgBox("Please select only one zone at a time.")
            lstZones.SelectedItems.Clear()
            Exit Sub
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub lstZones_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstZones.SelectedIndexChanged

    End Sub

    Private Sub lstZones_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstZones.DoubleClick
        ' The OK handler ignores its arguments, so passing Nothing is enough here.
        btnOK_Click(Nothing, Nothing)
    End Sub
End Class
