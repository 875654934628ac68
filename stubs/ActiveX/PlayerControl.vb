' Stand-in for the ActiveX player host (no COM here): the plain control both player stand-ins
' build on. It takes the designer's calls (BeginInit/EndInit, OcxState) and shows the name of
' the file it holds and whether it is playing.
Namespace ActiveXStandIn

    Public MustInherit Class PlayerControl
        Inherits Control
        Implements ComponentModel.ISupportInitialize

        Private mFile As String = ""
        Private mPlaying As Boolean

        Protected Sub New()
            BackColor = Color.Black
            ForeColor = Color.White
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        ' The saved ActiveX state the designer restores; nothing here reads it.
        <ComponentModel.Browsable(False), ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)>
        Public Property OcxState As AxHost.State

        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
        End Sub

        Protected Property MediaFile As String
            Get
                Return mFile
            End Get
            Set(value As String)
                mFile = If(value, "")
                Invalidate()
            End Set
        End Property

        Protected Property Playing As Boolean
            Get
                Return mPlaying
            End Get
            Set(value As Boolean)
                mPlaying = value AndAlso mFile <> ""
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If mFile = "" Then Return
            Dim name As String = mFile.Substring(mFile.LastIndexOfAny({"\"c, "/"c}) + 1)
            TextRenderer.DrawText(e.Graphics, name & If(mPlaying, " - playing", " - stopped"), Font, ClientRectangle, ForeColor,
                                  TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.WordBreak)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            mPlaying = False
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
