'-----------------------------------------------------------------------------------
'Name:          frmMediaViewLarge.frm
'Purpose:       Provides a view to the image/video attached to a zone code.
'-----------------------------------------------------------------------------------

Imports RenleTro

Public Class frmMediaViewLarge

    Private m_sMediaFile As String = String.Empty
    Private m_sMediaType As String = String.Empty

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Holds the path of the media file to show
    ''' </summary>
    Public Property MediaFile() As String
        Get
            Return m_sMediaFile
        End Get
        Set(ByVal Value As String)
            m_sMediaFile = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds the type of the media file
    ''' </summary>
    Public Property MediaType() As String
        Get
            Return m_sMediaType
        End Get
        Set(ByVal Value As String)
            m_sMediaType = Value
        End Set
    End Property


    ''' <summary>
    ''' Handles the form load
    ''' </summary>
    Private Sub frmMediaViewLarge_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' Only an exact match with the image type text shows a picture; any other value,
            ' including the empty default, goes to the media player.
            If Me.m_sMediaType = TheApp.GetMessage(Msgs.MediaType_Image) Then

                Me.MediaPlayer1.Visible = False

                Me.pbxToolImage.ImageLocation = Me.m_sMediaFile
                Me.pbxToolImage.Visible = True

                Me.pbxToolImage.Left = 5
                Me.pbxToolImage.Top = 27
                ' Sizes follow the window at load, e.g. a 1100 x 700 window gives a 1070 x 625
                ' box; the four-side anchor keeps it following later resizes.
                Me.pbxToolImage.Height = Me.Height - 75
                Me.pbxToolImage.Width = Me.Width - 30

            Else

                Me.pbxToolImage.Visible = False

                Me.MediaPlayer1.Visible = True
                Me.MediaPlayer1.URL = Me.m_sMediaFile

                Me.MediaPlayer1.Left = 5
                Me.MediaPlayer1.Top = 27
                Me.MediaPlayer1.Height = Me.Height - 75
                Me.MediaPlayer1.Width = Me.Width - 30

                Me.MediaPlayer1.stretchToFit = True

            End If

        Catch ex As Exception
            ' Failures are only logged, so the window still opens, possibly blank.
            Logger.AppLogger.LogMsg(Logger.LogLevel.Info, "Error in processing form load event. Err details: {0}", ex.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Handles the click event of the Done button on the form
    ''' </summary>
    Private Sub btnDone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDone.Click
        Try
            ' Disposing the player stops playback before closing; nothing afterwards may use
            ' MediaPlayer1.
            Me.MediaPlayer1.Dispose()
            Me.MediaPlayer1 = Nothing
            Me.Close()
        Catch ex As Exception
            Logger.AppLogger.LogMsg(Logger.LogLevel.Info, "Error in processing Done button click processing. Err details: {0}", ex.ToString())
        End Try
    End Sub

End Class
