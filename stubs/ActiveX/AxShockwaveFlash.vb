' Stand-in for the Shockwave Flash ActiveX control (AxShockwaveFlashObjects, no COM here):
' Movie loads a file or address, Play and StopPlay start and stop it.
Namespace AxShockwaveFlashObjects

    Public Class AxShockwaveFlash
        Inherits ActiveXStandIn.PlayerControl

        Public Property Movie As String
            Get
                Return MediaFile
            End Get
            Set(value As String)
                Playing = False
                MediaFile = value
            End Set
        End Property

        Public ReadOnly Property IsPlaying As Boolean
            Get
                Return Playing
            End Get
        End Property

        Public Sub Play()
            Playing = True
        End Sub

        Public Sub StopPlay()
            Playing = False
        End Sub

    End Class

End Namespace
