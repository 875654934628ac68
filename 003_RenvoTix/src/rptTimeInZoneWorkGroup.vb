''' <summary>
''' Constructing an instance calls InitializeComponent to set up its components before use.
''' </summary>
Public Class rptTimeInZoneWorkGroup
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
