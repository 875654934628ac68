''' <summary>
''' Tools of one zone with a given status (checked in, checked out, lost, long term storage), one detail row per Tools record, laid out in the designer file.
''' </summary>
Public Class rptCheckedIn

End Class
