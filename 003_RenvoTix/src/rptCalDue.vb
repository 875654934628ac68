''' <summary>
''' Tools whose calibration is due by a date, one detail row per Tools record, laid out in the designer file.
''' </summary>
Public Class rptCalDue

End Class
