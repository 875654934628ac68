Namespace LicenseGuard
    ''' <summary>
    ''' The licence check rptException makes before it builds: True only when the program's licence
    ''' (clsIntelliLockLicense) is valid.
    ''' </summary>
    Friend Module Validator
        Friend Function IsValid() As Boolean
            Return New clsIntelliLockLicense().CheckLicense("")
        End Function
    End Module
End Namespace
