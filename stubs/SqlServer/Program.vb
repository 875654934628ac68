' Stand-in for SQL Server: a TDS 7.4 listener on 127.0.0.1 for System.Data.SqlClient (PRELOGIN
' without encryption, LOGIN7 checked against one user and password, SQL batches, sp_executesql
' RPCs). The SQL itself runs on SQLite (see Engine.vb).
' Usage: SqlServerStandIn.exe [--port 1433] [--user sa] [--password pw] [--data dir] [--schema file.sql]
Module Program
    Sub Main(args As String())
        Dim port = 1433
        For i = 0 To args.Length - 2 Step 2
            Select Case args(i).ToLowerInvariant()
                Case "--port" : port = CInt(args(i + 1))
                Case "--user" : Engine.User = args(i + 1)
                Case "--password" : Engine.Password = args(i + 1)
                Case "--data" : Engine.DataDir = args(i + 1)
                Case "--schema" : Engine.Schema = args(i + 1)
            End Select
        Next
        Directory.CreateDirectory(Engine.DataDir)
        ' The listener binds to the loopback address only, so clients on other machines cannot
        ' connect. SQL Server can listen on every interface.
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("SqlServerStandIn listening on 127.0.0.1:" & port)
        Do
            Dim client = listener.AcceptTcpClient()
            Dim th As New Threading.Thread(AddressOf New Session(client).Run) With {.IsBackground = True}
            th.Start()
        Loop
    End Sub
End Module

''' <summary>Token stream writer (little-endian, as TDS tokens are).</summary>
Class Tokens
    Inherits MemoryStream
    Public Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34} ' SQL_Latin1_General_CP1_CI_AS

    Sub B(v As Integer)
        WriteByte(CByte(v And &HFF))
    End Sub
    Sub Raw(b As Byte())
        Write(b, 0, b.Length)
    End Sub
    Sub U16(v As Integer)
        Raw(BitConverter.GetBytes(CUShort(v And &HFFFF)))
    End Sub
    Sub I32(v As Integer)
        Raw(BitConverter.GetBytes(v))
    End Sub
    Sub I64(v As Long)
        Raw(BitConverter.GetBytes(v))
    End Sub
    Sub BVar(s As String)
        B(s.Length) : Raw(Encoding.Unicode.GetBytes(s))
    End Sub
    Sub Done(tok As Integer, status As Integer, curCmd As Integer, count As Long)
        B(tok) : U16(status) : U16(curCmd) : I64(count)
    End Sub
    ''' <summary>ERROR (&HAA) or INFO (&HAB) token.</summary>
    Sub Msg(tok As Integer, number As Integer, cls As Integer, text As String)
        Dim m As New Tokens
        m.I32(number) : m.B(1) : m.B(cls) : m.U16(text.Length) : m.Raw(Encoding.Unicode.GetBytes(text))
        m.BVar("SqlServerStandIn") : m.BVar("") : m.I32(1)
        Token(tok, m)
    End Sub
    Sub Token(tok As Integer, body As MemoryStream)
        B(tok) : U16(CInt(body.Length)) : Raw(body.ToArray())
    End Sub
    Sub EnvStr(type As Integer, newValue As String, oldValue As String)
        Dim m As New Tokens
        m.B(type) : m.BVar(newValue) : m.BVar(oldValue)
        Token(&HE3, m)
    End Sub
End Class

''' <summary>One client connection: reads TDS messages and answers them.</summary>
Class Session
    Private ReadOnly Client As TcpClient
    Private ReadOnly Net As NetworkStream
    Private PacketSize As Integer = 4096
    Private PacketId As Integer
    Private Db As SqliteConnection

    Sub New(c As TcpClient)
        Client = c : Net = c.GetStream()
    End Sub

    Sub Run()
        Try
            Do
                Dim type As Integer
                Dim msg = ReadMessage(type)
                If msg Is Nothing Then Exit Do
                Dim t As New Tokens
                Select Case type
                    Case &H12 : t.Raw(PreLoginReply())
                    Case &H10
                        Dim size = Login(msg, t)
                        Send(t.ToArray())
                        If size = 0 Then Exit Do
                        PacketSize = size
                        Continue Do
                    ' A SQL batch is run on this connection's SQLite database, so the SQL dialect
                    ' accepted here is SQLite's, not T-SQL as SQL Server parses it.
                    Case &H1 : Engine.Run(Db, Encoding.Unicode.GetString(msg, Header(msg), msg.Length - Header(msg)), Nothing, t, False)
                    Case &H3 : Rpc(msg, t)
                    Case &H6 : t.Done(&HFD, &H20, 0, 0)
                    ' Any other request type, such as bulk load or a transaction manager request,
                    ' gets this error. SQL Server serves those types.
                    Case Else : t.Msg(&HAA, 40000, 16, "Request type " & type & " is not supported by the stand-in.") : t.Done(&HFD, 2, 0, 0)
                End Select
                Send(t.ToArray())
            Loop
        Catch ex As IOException
        Catch ex As ObjectDisposedException
        Finally
            Client.Close()
            If Db IsNot Nothing Then Db.Dispose()
        End Try
    End Sub

    Private Shared Function Header(m As Byte()) As Integer
        Return BitConverter.ToInt32(m, 0) ' ALL_HEADERS total length
    End Function

    Private Function ReadMessage(ByRef type As Integer) As Byte()
        Dim ms As New MemoryStream, h(7) As Byte
        Do
            If Not ReadFull(h) Then Return Nothing
            type = h(0)
            Dim body(((CInt(h(2)) << 8) Or h(3)) - 9) As Byte
            If Not ReadFull(body) Then Return Nothing
            ms.Write(body, 0, body.Length)
            If (h(1) And 1) = 1 Then Return ms.ToArray()
        Loop
    End Function

    Private Function ReadFull(buf As Byte()) As Boolean
        Dim got = 0
        While got < buf.Length
            Dim n = Net.Read(buf, got, buf.Length - got)
            If n <= 0 Then Return False
            got += n
        End While
        Return True
    End Function

    ''' <summary>Sends a tabular result (type 4), split into packets of the agreed size.</summary>
    Private Sub Send(data As Byte())
        Dim pos = 0
        Do
            Dim n = Math.Min(PacketSize - 8, data.Length - pos)
            Dim last = pos + n >= data.Length
            PacketId = (PacketId + 1) And &HFF
            ' Bytes 4 and 5 hold the same fixed SPID in every session's packets. SQL Server gives
            ' each session its own SPID.
            Dim h As Byte() = {4, CByte(If(last, 1, 0)), CByte((n + 8) >> 8), CByte((n + 8) And &HFF), 0, 51, CByte(PacketId), 0}
            Net.Write(h, 0, 8)
            Net.Write(data, pos, n)
            pos += n
            If last Then Exit Do
        Loop
    End Sub

    ''' <summary>PRELOGIN answer: VERSION, ENCRYPTION = not supported, INSTOPT = 0, MARS = off.</summary>
    Private Shared Function PreLoginReply() As Byte()
        Return {0, 0, 21, 0, 6, 1, 0, 27, 0, 1, 2, 0, 28, 0, 1, 4, 0, 29, 0, 1, &HFF,
                16, 0, 7, &HD0, 0, 0, 2, 0, 0}
    End Function

    ''' <summary>Checks LOGIN7 and opens the database; returns the packet size, or 0 when refused.</summary>
    Private Function Login(m As Byte(), t As Tokens) As Integer
        Dim text = Function(o As Integer) Encoding.Unicode.GetString(m, BitConverter.ToUInt16(m, o), BitConverter.ToUInt16(m, o + 2) * 2)
        Dim user = text(40), name = text(68)
        Dim pw(BitConverter.ToUInt16(m, 46) * 2 - 1) As Byte
        For i = 0 To pw.Length - 1
            Dim b = m(BitConverter.ToUInt16(m, 44) + i) Xor &HA5
            pw(i) = CByte(((b And &HF) << 4) Or (b >> 4))
        Next
        If user <> Engine.User OrElse Encoding.Unicode.GetString(pw) <> Engine.Password Then
            t.Msg(&HAA, 18456, 14, "Login failed for user '" & user & "'.")
            t.Done(&HFD, 2, 0, 0)
            Return 0
        End If
        ' An empty database name in LOGIN7 falls back to "master" here. SQL Server uses the
        ' login's default database instead.
        If name = "" Then name = "master"
        Try
            Db = Engine.Open(name)
        Catch ex As Exception
            t.Msg(&HAA, 4060, 11, "Cannot open database """ & name & """ requested by the login. The login failed. " & ex.Message)
            t.Done(&HFD, 2, 0, 0)
            Return 0
        End Try
        Dim size = BitConverter.ToInt32(m, 8)
        If size < 512 OrElse size > 32767 Then size = 4096
        t.EnvStr(1, name, "master")
        Dim coll As New Tokens
        coll.B(7) : coll.B(5) : coll.Raw(Tokens.Collation) : coll.B(0)
        t.Token(&HE3, coll)
        t.EnvStr(2, "us_english", "")
        Dim ack As New Tokens
        ack.B(1) : ack.Raw({&H74, 0, 0, 4}) : ack.BVar("SqlServerStandIn") : ack.Raw({16, 0, 7, &HD0})
        t.Token(&HAD, ack)
        t.EnvStr(4, size.ToString(), "4096")
        t.Done(&HFD, 0, 0, 0)
        Return size
    End Function

    ''' <summary>RPC request: only sp_executesql (proc id 10) is served.</summary>
    Private Sub Rpc(m As Byte(), t As Tokens)
        Dim p = Header(m)
        Dim nameLen = BitConverter.ToUInt16(m, p), procId = 0, procName = ""
        p += 2
        If nameLen = &HFFFF Then
            procId = BitConverter.ToUInt16(m, p) : p += 2
        Else
            procName = Encoding.Unicode.GetString(m, p, nameLen * 2) : p += nameLen * 2
        End If
        p += 2 ' option flags
        Dim pars As New List(Of KeyValuePair(Of String, Object))
        Try
            While p < m.Length AndAlso m(p) < &H80 ' &H80 / &HFF would start a further RPC in the batch
                Dim name = Encoding.Unicode.GetString(m, p + 1, m(p) * 2)
                p += 1 + m(p) * 2 + 1 ' name, status flags
                pars.Add(New KeyValuePair(Of String, Object)(name, ReadValue(m, p)))
            End While
        Catch ex As NotSupportedException
            t.Msg(&HAA, 8016, 16, ex.Message) : t.Done(&HFE, 2, 0, 0)
            Return
        End Try
        If procId <> 10 AndAlso Not procName.EndsWith("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
            t.Msg(&HAA, 2812, 16, "Could not find stored procedure '" & If(procName <> "", procName, "#" & procId) & "'.")
            t.Done(&HFE, 2, 0, 0)
            Return
        End If
        ' The first parameter is the statement and the second is its declaration string. Skipping
        ' both means the declared parameter types are ignored, where SQL Server converts each
        ' value to its declared type.
        Engine.Run(Db, CStr(pars(0).Value), pars.Skip(2).ToList(), t, True)
    End Sub

    ''' <summary>Reads one parameter value (TYPE_INFO then data) as a value SQLite can bind.</summary>
    Private Shared Function ReadValue(m As Byte(), ByRef p As Integer) As Object
        Dim ty = m(p)
        p += 1
        Select Case ty
            Case &H26, &H68, &H6D, &H6F ' INTN, BITN, FLTN, DATETIMN
                Dim n = m(p + 1)
                p += 2
                If n = 0 Then Return DBNull.Value
                Dim v As Object
                Select Case ty
                    Case &H26 : v = If(n = 1, CLng(m(p)), If(n = 2, CLng(BitConverter.ToInt16(m, p)), If(n = 4, CLng(BitConverter.ToInt32(m, p)), BitConverter.ToInt64(m, p))))
                    Case &H68 : v = CLng(If(m(p) = 0, 0, 1))
                    Case &H6D : v = If(n = 4, CDbl(BitConverter.ToSingle(m, p)), BitConverter.ToDouble(m, p))
                    Case Else
                        Dim d = If(n = 4, Engine.Base1900.AddDays(BitConverter.ToUInt16(m, p)).AddMinutes(BitConverter.ToUInt16(m, p + 2)),
                                   Engine.Base1900.AddDays(BitConverter.ToInt32(m, p)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(m, p + 4) * 10 / 3.0)))
                        v = Engine.IsoText(d)
                End Select
                p += n
                Return v
            Case &HA5, &HA7, &HAD, &HAF, &HE7, &HEF ' VARBINARY, VARCHAR, BINARY, CHAR, NVARCHAR, NCHAR
                Dim max = BitConverter.ToUInt16(m, p)
                p += 2
                Dim isText = ty <> &HA5 AndAlso ty <> &HAD
                ' The five collation bytes are skipped. Non-Unicode text is then always decoded as
                ' code page 1252, whatever collation the client sent.
                If isText Then p += 5 ' collation
                Dim ms As New MemoryStream
                If max = &HFFFF Then ' PLP: total length, then chunks ended by a zero length
                    Dim total = BitConverter.ToUInt64(m, p)
                    p += 8
                    If total = UInt64.MaxValue Then Return DBNull.Value
                    Do
                        Dim n = BitConverter.ToInt32(m, p)
                        p += 4
                        If n = 0 Then Exit Do
                        ms.Write(m, p, n) : p += n
                    Loop
                Else
                    Dim n = BitConverter.ToUInt16(m, p)
                    p += 2
                    If n = &HFFFF Then Return DBNull.Value
                    ms.Write(m, p, n) : p += n
                End If
                If Not isText Then Return ms.ToArray()
                Dim s = If(ty >= &HE7, Encoding.Unicode, Encoding.GetEncoding(1252)).GetString(ms.ToArray())
                Return Engine.DateText(s)
            Case Else
                ' Types such as decimal, uniqueidentifier, date and datetime2 reach this branch
                ' and are refused. SQL Server accepts them.
                Throw New NotSupportedException("Parameter type 0x" & Hex(ty) & " is not supported by the stand-in.")
        End Select
    End Function
End Class
