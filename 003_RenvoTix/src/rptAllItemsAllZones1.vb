''' <summary>
''' Every tool in every zone, one detail row per Tools record, laid out in the designer file.
''' </summary>
Public Class rptAllItemsAllZones1

End Class
