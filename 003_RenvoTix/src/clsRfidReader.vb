''' <summary>
''' The station's RFID reader, as the settings name it: ReaderType "Impinj" is reached over TCP at
''' ReaderAddress ("host" or "host:port", port 5084 when none is given); "RG900" is the ComPort
''' path read as a stream (a serial device or pseudo-terminal). The reader sends one tag ID per
''' line; each is handed to the form's tag handler on the UI thread, and the reader's state shows
''' in the status label. Start connects again, closing any earlier connection.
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

    Public Sub [Stop]()
        Threading.Interlocked.Increment(mGeneration)
        Dim s As IO.Stream = mStream
        mStream = Nothing
        Try
            If s IsNot Nothing Then s.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Run(gen As Integer)
        Try
            If App.Configuration.ReaderType.ToUpper = "IMPINJ" Then
                Dim addr As String() = App.Configuration.ReaderAddress.Split(":"c)
                mStream = New Net.Sockets.TcpClient(addr(0), If(addr.Length > 1, CInt(addr(1)), 5084)).GetStream()
            Else
                mStream = New IO.FileStream(App.Configuration.ComPort, IO.FileMode.Open, IO.FileAccess.Read)
            End If
            ShowState(gen, "Connected", Color.LimeGreen)
            Dim reader As New IO.StreamReader(mStream, Text.Encoding.ASCII)
            Do
                Dim line As String = reader.ReadLine()
                If line Is Nothing Then Exit Do
                ' A device file cannot be closed under a blocked read, so after a restart the old
                ' reader may still take one line; it is handed on while a reader is running.
                If line.Trim <> "" AndAlso mStream IsNot Nothing Then mForm.BeginInvoke(mOnTag, New List(Of String) From {line.Trim})
            Loop While gen = mGeneration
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
