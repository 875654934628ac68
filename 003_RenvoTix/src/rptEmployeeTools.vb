''' <summary>
''' Tools an employee last worked with between two dates, one detail row per Tools record, laid out in the designer file.
''' </summary>
Public Class rptEmployeeTools

End Class
