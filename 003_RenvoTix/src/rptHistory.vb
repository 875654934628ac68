''' <summary>
''' Activity log: one detail row per ActivityLog record, grouped by zone, laid out in the designer file.
''' </summary>
Public Class rptHistory

End Class
