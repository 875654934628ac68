' Turns the licensing library's current status into a message and a Boolean result, and reads a
' hardware identifier. Both results are also kept in shared fields, so the last message and code
' can be read without an instance. DisplayHardwareKey refreshes the shared code before showing
' illAboutBox.
Imports IntelliLock.Licensing

Public Class clsIntelliLockLicense
    Public Shared mMessage As String = String.Empty
    Private Shared mValidationCode As String = String.Empty

    Public Shared ReadOnly Property ValidationCode
        Get
            Return mValidationCode
        End Get
    End Property

    Public Function CheckLicense(ByRef Msg As String) As Boolean
        ' The result starts as False, so every path except Licensed returns False, including one
        ' where an exception is caught.
        CheckLicense = 0  'false

        Try

            If EvaluationMonitor.CurrentLicense.LicenseStatus = LicenseStatus.Licensed Then
                Msg = "Licensed."
                mMessage = Msg
                Return True
            ElseIf EvaluationMonitor.CurrentLicense.LicenseStatus = LicenseStatus.NotChecked Then
                Msg = "License Not Checked"
                mMessage = Msg
                ' Exit Function keeps this specific message from being overwritten by the general
                ' message further down.
                Exit Function
            ElseIf EvaluationMonitor.CurrentLicense.LicenseStatus = LicenseStatus.HardwareNotMatched Then
                Msg = "The license is invalid or tampered."
                mMessage = Msg
                Exit Function
            ElseIf EvaluationMonitor.CurrentLicense.LicenseStatus = LicenseStatus.LicenseFileNotFound Then
                Msg = "Your license file is missing."
                mMessage = Msg
                Exit Function
            End If

            ' Reached for any status not tested above.
            Msg = "No license meets the requirements for Fabrikam Labs"
            mMessage = Msg
        Catch ex As Exception

        End Try

    End Function


    Public Sub DisplayHardwareKey()
        ' Runs first so that ValidationCode holds a fresh value before illAboutBox is shown.
        GetValidationCode()
        illAboutBox.Show()
    End Sub

    Public Function GetValidationCode() As String
        ' If the hardware lookup throws, this returns empty and mValidationCode keeps its previous
        ' value.
        GetValidationCode = String.Empty
        Try
            mValidationCode = HardwareID.GetHardwareID(True, False, True, True, True, False)
            GetValidationCode = mValidationCode
        Catch ex As Exception

        End Try
    End Function

End Class
