' Builds this report only after the license validator passes, and ends the whole process when it
' fails.
Imports DevExpress.XtraReports.UI


Public Class rptException

    Public Sub New()
#If CONFIG = "Debug" Then
        If LicenseGuard.Validator.IsValid() = True Then
        Else
            Environment.Exit(0)
        End If

#Else
        If LicenseGuard.Validator.IsValid() = True Then
        Else
            Environment.Exit(0)
        End If
#End If
        InitializeComponent()

    End Sub

End Class
