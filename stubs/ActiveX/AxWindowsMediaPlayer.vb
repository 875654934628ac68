' Stand-in for the Windows Media Player ActiveX control (AxWMPLib, no COM here): setting URL
' opens the file and plays it, an empty URL stops; a double-click raises DoubleClickEvent.
Namespace AxWMPLib

    Public Class _WMPOCXEvents_DoubleClickEvent
        Inherits EventArgs
    End Class

    Public Class AxWindowsMediaPlayer
        Inherits ActiveXStandIn.PlayerControl

        Public Event DoubleClickEvent(sender As Object, e As _WMPOCXEvents_DoubleClickEvent)

        Public Property URL As String
            Get
                Return MediaFile
            End Get
            Set(value As String)
                MediaFile = value
                Playing = True
            End Set
        End Property

        ' Only the shown name is drawn, so there is no picture to stretch.
        Public Property stretchToFit As Boolean

        Protected Overrides Sub OnDoubleClick(e As EventArgs)
            MyBase.OnDoubleClick(e)
            RaiseEvent DoubleClickEvent(Me, New _WMPOCXEvents_DoubleClickEvent())
        End Sub

    End Class

End Namespace
