''' <summary>
''' Shows the about dialog modally, filled with the licence validation code, and disposes it once
''' closed.
''' </summary>
Public NotInheritable Class illAboutBox

    Public Shared Sub Show()
        Using TempAbout As New frmIntelliLockAbout()
            TempAbout.txtValicationCode.Text = clsIntelliLockLicense.ValidationCode
            TempAbout.ShowDialog()
        End Using
    End Sub
End Class
