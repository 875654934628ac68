''' <summary>
''' The licence dialog: shows this machine's validation code (illAboutBox fills
''' txtValicationCode from clsIntelliLockLicense.ValidationCode) so the user can pass it on.
''' </summary>
Public Class frmIntelliLockAbout

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

End Class
