' Stand-in for the RFID reader device: it "reads" the tag IDs it is given (the arguments after
' the options, else the lines typed on stdin) and sends each as one line (ASCII, LF-terminated),
'   --tcp PORT     as the Impinj network reader: listens on 127.0.0.1:PORT, waits for the station
'                  to connect and writes the lines to it (a new connection replaces the old one);
'   --device PATH  as the RG900 on a serial port: writes the lines to PATH, e.g. one end of a
'                  socat pty pair whose other end is the station's ComPort setting.
' Usage: mono RfidReader.exe (--tcp PORT | --device PATH) [TAG ...]
Module RfidReader

    Function Main(args As String()) As Integer
        If args.Length < 2 OrElse (args(0) <> "--tcp" AndAlso args(0) <> "--device") Then
            Console.Error.WriteLine("usage: RfidReader (--tcp PORT | --device PATH) [TAG ...]")
            Return 2
        End If
        Dim tags As IEnumerable(Of String) = If(args.Length > 2, args.Skip(2), StdinLines())
        If args(0) = "--device" Then
            Using port As New IO.StreamWriter(New IO.FileStream(args(1), IO.FileMode.Open, IO.FileAccess.Write), Text.Encoding.ASCII)
                For Each tag As String In tags
                    port.Write(tag.Trim() & vbLf)
                    port.Flush()
                    Console.WriteLine("sent " & tag.Trim())
                Next
            End Using
            Return 0
        End If

        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, CInt(args(1)))
        listener.Start()
        Console.WriteLine("listening on 127.0.0.1:" & args(1))
        Dim client As Net.Sockets.TcpClient = Nothing
        For Each tag As String In tags
            ' A station that has connected since the last tag takes over the stream.
            If client Is Nothing OrElse listener.Pending() Then
                If client IsNot Nothing Then client.Close()
                client = listener.AcceptTcpClient()
                Console.WriteLine("connected")
            End If
            Dim line As Byte() = Text.Encoding.ASCII.GetBytes(tag.Trim() & vbLf)
            client.GetStream().Write(line, 0, line.Length)
            Console.WriteLine("sent " & tag.Trim())
        Next
        If client IsNot Nothing Then client.Close()
        listener.Stop()
        Return 0
    End Function

    Private Iterator Function StdinLines() As IEnumerable(Of String)
        Dim line As String = Console.ReadLine()
        While line IsNot Nothing
            If line.Trim() <> "" Then Yield line
            line = Console.ReadLine()
        End While
    End Function

End Module
