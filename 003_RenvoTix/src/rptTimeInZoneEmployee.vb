''' <summary>
''' Minutes each employee spent in the zone, one detail row per UserTimeInZone record, laid out in the designer file.
''' </summary>
Public Class rptTimeInZoneEmployee

End Class
