''' <summary>
''' The station's RFID reader, as the settings name it: ReaderType "RG900" is the ComPort path read
''' as a stream (a serial device or pseudo-terminal); any other (Impinj) is reached over TCP at
''' ReaderAddress ("host" or "host:port", port 5084 when none is given). The reader sends one tag
''' ID per line; each is handed to the form's tag handler on the UI thread, and the reader's state
''' shows in the status label. Start connects again, ending any earlier connection.
''' </summary>
Public Class clsRfidReader
    Private ReadOnly mForm As Control
    Private ReadOnly mOnTag As Action(Of List(Of String))
    Private ReadOnly mStatus As ToolStripStatusLabel
    Private mStream As IO.Stream
    Private mGeneration As Integer

    Public Sub New(form As Control, onTag As Action(Of List(Of String)), status As ToolStripStatusLabel)
        mForm = form
        mOnTag = onTag
        mStatus = status
    End Sub

    Public Sub Start()
        [Stop]()
        Dim gen As Integer = mGeneration
        Dim t As New Threading.Thread(Sub() Run(gen)) With {.IsBackground = True}
        t.Start()
    End Sub

    Private Sub [Stop]()
        Threading.Interlocked.Increment(mGeneration)
        Dim s As IO.Stream = mStream
        mStream = Nothing
        ' A socket closes under its blocked read. A device file does not, and closing it would lose
        ' what that read takes, so its reader hands on the next line it reads and closes it then.
        If TypeOf s Is Net.Sockets.NetworkStream Then s.Close()
    End Sub

    Private Sub Run(gen As Integer)
        Try
            Dim s As IO.Stream
            If App.Configuration.ReaderType.ToUpper = "RG900" Then
                s = New IO.FileStream(App.Configuration.ComPort, IO.FileMode.Open, IO.FileAccess.Read)
            Else
                Dim addr As String() = App.Configuration.ReaderAddress.Split(":"c)
                s = New Net.Sockets.TcpClient(addr(0), If(addr.Length > 1, CInt(addr(1)), 5084)).GetStream()
            End If
            Using reader As New IO.StreamReader(s, Text.Encoding.ASCII)
                If gen <> mGeneration Then Exit Sub
                mStream = s
                ShowState(gen, "Connected", Color.LimeGreen)
                Do
                    Dim line As String = reader.ReadLine()
                    If line Is Nothing Then Exit Do
                    If line.Trim <> "" AndAlso mStream IsNot Nothing Then mForm.BeginInvoke(mOnTag, New List(Of String) From {line.Trim})
                Loop While gen = mGeneration OrElse reader.Peek() >= 0
            End Using
        Catch ex As Exception
            RenleTro.Logger.AppLogger.LogMsg(RenleTro.Logger.LogLevel.ERR, "RFID reader ({0}): {1}", App.Configuration.ReaderType, ex.Message)
        End Try
        ShowState(gen, "Disconnected", Color.Red)
    End Sub

    Private Sub ShowState(gen As Integer, text As String, back As Color)
        If gen <> mGeneration Then Exit Sub
        mForm.BeginInvoke(Sub()
                              mStatus.Text = text
                              mStatus.BackColor = back
                              mStatus.Visible = True
                          End Sub)
    End Sub
End Class
