Imports DevExpress.XtraReports.UI
''' <summary>
''' Landscape report with one detail row per tblToolsLeftInZone record, laid out in the designer file.
''' </summary>
Public Class rptItemsLeftInZone


End Class
