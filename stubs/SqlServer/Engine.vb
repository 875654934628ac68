' Stand-in for SQL Server: runs T-SQL on SQLite (Microsoft.Data.Sqlite), one file <data>/<name>.db
' per database; a new database is made from the --schema script. Only the T-SQL the program sends is
' rewritten: TOP n, dbo., N'..', en-US date strings (stored as ISO text), DATEDIFF units,
' @@IDENTITY, numeric ToolStatus filters (through tblToolStatus), CREATE TABLE types and
' BACKUP DATABASE (a copy of the database file).
Module Engine
    Public User As String = "sa", Password As String = "", DataDir As String = "data", Schema As String = ""
    Public ReadOnly Base1900 As New DateTime(1900, 1, 1)
    Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Private ReadOnly DateFormats As String() = {"M/d/yyyy", "M/d/yyyy H:mm:ss", "M/d/yyyy h:mm:ss tt", "M/d/yyyy H:mm",
        "M/d/yyyy h:mm tt", "yyyy-M-d", "yyyy-M-d H:mm:ss", "yyyy-M-d H:mm:ss.FFFFFFF", "yyyy-M-dTH:mm:ss", "yyyy-M-dTH:mm:ss.FFFFFFF"}
    Private ReadOnly IsoDate As New Regex("^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d(\.\d+)?$")
    Private ReadOnly CreateLock As New Object
    Private Const RX As RegexOptions = RegexOptions.IgnoreCase

    Function IsoText(d As DateTime) As String
        Return d.ToString("yyyy-MM-dd HH:mm:ss.FFF", Inv)
    End Function

    Function ParseDate(s As String, ByRef d As DateTime) As Boolean
        Return DateTime.TryParseExact(s.Trim(), DateFormats, Inv, DateTimeStyles.None, d)
    End Function

    ''' <summary>An en-US or ISO date string becomes the stored ISO text; anything else is kept.</summary>
    Function DateText(s As String) As String
        Dim d As DateTime
        ' Every string literal that parses as a date is turned into ISO text, even one bound for a
        ' character column, where SQL Server would keep the text as it was written.
        Return If(ParseDate(s, d), IsoText(d), s)
    End Function

    Function Open(name As String) As SqliteConnection
        SyncLock CreateLock
            Dim path = IO.Path.Combine(DataDir, name & ".db"), isNew = Not File.Exists(path)
            Dim c As New SqliteConnection("Data Source=" & path & ";Default Timeout=30")
            c.Open()
            c.CreateFunction("GETDATE", Function() IsoText(Now))
            c.CreateFunction("RIGHT", Function(s As String, n As Long) If(s Is Nothing, Nothing, s.Substring(Math.Max(0, s.Length - CInt(n)))))
            c.CreateFunction("DATEDIFF", Function(unit As String, a As String, b As String) DateDiff(unit, a, b))
            If isNew AndAlso Schema <> "" Then
                Try
                    For Each chunk In Regex.Split(File.ReadAllText(Schema), "^\s*GO\s*$", RegexOptions.Multiline Or RX)
                        For Each st In Statements(chunk)
                            If Regex.IsMatch(st, "^\s*(SET|USE)\s", RX) Then Continue For
                            Using cmd = c.CreateCommand()
                                cmd.CommandText = st
                                cmd.ExecuteNonQuery()
                            End Using
                        Next
                    Next
                Catch
                    c.Dispose() : SqliteConnection.ClearAllPools() : File.Delete(path)
                    Throw
                End Try
            End If
            Return c
        End SyncLock
    End Function

    ''' <summary>T-SQL DATEDIFF: the number of unit boundaries crossed from a to b.</summary>
    Private Function DateDiff(unit As String, a As String, b As String) As Long?
        Dim da, db As DateTime
        If a Is Nothing OrElse b Is Nothing OrElse Not ParseDate(a, da) OrElse Not ParseDate(b, db) Then Return Nothing
        Select Case unit.ToLowerInvariant()
            Case "day", "dd", "d" : Return CLng((db.Date - da.Date).TotalDays)
            Case "hour", "hh" : Return db.Ticks \ TimeSpan.TicksPerHour - da.Ticks \ TimeSpan.TicksPerHour
            Case "second", "ss", "s" : Return db.Ticks \ TimeSpan.TicksPerSecond - da.Ticks \ TimeSpan.TicksPerSecond
            ' Any unit not listed above, such as month or year, is counted in minutes here,
            ' whereas SQL Server counts the boundaries of the unit asked for.
            Case Else : Return db.Ticks \ TimeSpan.TicksPerMinute - da.Ticks \ TimeSpan.TicksPerMinute
        End Select
    End Function

    ''' <summary>Splits a batch into statements and rewrites each for SQLite. String literals are
    ''' masked first, so that no rewrite touches their text; date literals come back as ISO text.</summary>
    Function Statements(sql As String) As List(Of String)
        Dim lits As New List(Of String)
        Dim masked = Regex.Replace(sql, "'(?:[^']|'')*'|--[^\r\n]*", Function(m)
                                                                          If m.Value.StartsWith("-") Then Return ""
                                                                          lits.Add(m.Value.Substring(1, m.Length - 2).Replace("''", "'"))
                                                                          Return ChrW(1) & (lits.Count - 1) & ChrW(1)
                                                                      End Function)
        Dim result As New List(Of String)
        For Each piece In masked.Split(";"c)
            If piece.Trim() = "" Then Continue For
            Dim st = Rewrite(piece.Trim())
            result.Add(Regex.Replace(st, ChrW(1) & "(\d+)" & ChrW(1),
                                     Function(m) "'" & DateText(lits(CInt(m.Groups(1).Value))).Replace("'", "''") & "'"))
        Next
        Return result
    End Function

    Private Function Rewrite(st As String) As String
        st = Regex.Replace(st, "(?<![\w@$#])N(?=" & ChrW(1) & ")", "")
        st = Regex.Replace(st, "(\[dbo\]|\bdbo)\s*\.\s*", "", RX)
        st = Regex.Replace(st, "@@IDENTITY|\bSCOPE_IDENTITY\s*\(\s*\)", "last_insert_rowid()", RX)
        st = Regex.Replace(st, "@\w+", Function(m) m.Value.ToLowerInvariant()) ' parameter names are case-insensitive
        st = Regex.Replace(st, "\bDATEDIFF\s*\(\s*(\w+)\s*,", "DATEDIFF('$1',", RX)
        Dim top = Regex.Match(st, "^SELECT\s+TOP\s*\(?\s*(\d+)\s*\)?", RX)
        If top.Success Then st = "SELECT " & st.Substring(top.Length) & " LIMIT " & top.Groups(1).Value
        ' ToolStatus is written as the enum name and filtered by number: tblToolStatus maps the two.
        Dim where = Regex.Match(st, "\bWHERE\b", RX)
        If where.Success Then
            st = st.Substring(0, where.Index) & Regex.Replace(st.Substring(where.Index), "\b(\w+\.)?ToolStatus\s*=\s*(\d+)\b",
                "$1ToolStatus IN (SELECT StatusName FROM tblToolStatus WHERE StatusCode = $2 UNION ALL SELECT '$2')", RX)
        End If
        If Regex.IsMatch(st, "^CREATE\s+TABLE", RX) Then
            Dim identity = Regex.IsMatch(st, "\bINT\s+IDENTITY\b", RX)
            st = Regex.Replace(st, "\b(BIG|SMALL|TINY)?INT\s+IDENTITY\s*(\(\s*\d+\s*,\s*\d+\s*\))?(\s+NOT\s+NULL)?(\s+PRIMARY\s+KEY(\s+(NON)?CLUSTERED)?)?",
                               "INTEGER PRIMARY KEY AUTOINCREMENT NOT NULL", RX)
            If identity Then st = Regex.Replace(st, ",\s*(CONSTRAINT\s+\S+\s+)?PRIMARY\s+KEY\s*((NON)?CLUSTERED)?\s*\([^)]*\)", "", RX)
            st = Regex.Replace(st, "\b(NON)?CLUSTERED\b|\b(TEXTIMAGE_)?ON\s+\[?PRIMARY\]?", "", RX)
            ' SQL Server compares text case-insensitively (its default collation).
            st = Regex.Replace(st, "\b(N?VARCHAR|N?CHAR|N?TEXT)\b(\s*\(\s*(\d+|MAX)\s*\))?", "$0 COLLATE NOCASE", RX)
        End If
        Return Regex.Replace(st, "\(\s*MAX\s*\)", "", RX)
    End Function

    ''' <summary>Runs a batch (or the statement of an sp_executesql RPC) and writes its tokens.</summary>
    Sub Run(c As SqliteConnection, sql As String, pars As List(Of KeyValuePair(Of String, Object)), t As Tokens, inProc As Boolean)
        Dim doneTok = If(inProc, &HFF, &HFD)
        Dim sts As List(Of String)
        Try
            sts = Statements(sql)
            For k = 0 To sts.Count - 1
                Dim more = If(inProc OrElse k < sts.Count - 1, 1, 0)
                Dim st = sts(k)
                If Regex.IsMatch(st, "^(SET|USE)\s", RX) Then t.Done(doneTok, more, 0, 0) : Continue For
                Dim bk = Regex.Match(st, "^BACKUP\s+DATABASE\s+\[?([^\]\s]+)\]?\s+TO\s+DISK\s*=\s*'(.*)'$", RX Or RegexOptions.Singleline)
                If bk.Success Then
                    Dim target = bk.Groups(2).Value.Replace("''", "'")
                    If Path.DirectorySeparatorChar = "/"c Then target = target.Replace("\"c, "/"c)
                    ' The backup is a plain copy of the SQLite file, not a SQL Server backup set,
                    ' so a real server cannot restore it.
                    File.Copy(Path.Combine(DataDir, bk.Groups(1).Value & ".db"), target, True)
                    t.Msg(&HAB, 3014, 0, "BACKUP DATABASE successfully processed.")
                    t.Done(doneTok, more, 0, 0)
                    Continue For
                End If
                Using cmd = c.CreateCommand()
                    cmd.CommandText = st
                    If pars IsNot Nothing Then
                        For Each p In pars
                            cmd.Parameters.AddWithValue(p.Key.ToLowerInvariant(), p.Value)
                        Next
                    End If
                    Using r = cmd.ExecuteReader()
                        If r.FieldCount > 0 Then
                            t.Done(doneTok, more Or &H10, &HC1, WriteResult(r, t))
                        Else
                            Dim verb = Regex.Match(st, "^(INSERT|DELETE|UPDATE)\b", RX).Value.ToUpperInvariant()
                            Dim curCmd = Array.IndexOf({"INSERT", "DELETE", "UPDATE"}, verb)
                            If curCmd < 0 Then t.Done(doneTok, more, 0, 0) Else t.Done(doneTok, more Or &H10, &HC3 + curCmd, r.RecordsAffected)
                        End If
                    End Using
                End Using
            Next
            If inProc Then
                t.B(&H79) : t.I32(0) : t.Done(&HFE, 0, 0, 0)
            ElseIf sts.Count = 0 Then
                t.Done(&HFD, 0, 0, 0)
            End If
        Catch ex As Exception
            ' Errors other than the three mapped below keep SQLite's message under number 50000,
            ' not the number SQL Server itself would raise.
            Dim m = ex.Message, number = 50000, text = m
            Dim found = Regex.Match(m, "no such (table|column): ([\w.]+)")
            If found.Success Then
                number = If(found.Groups(1).Value = "table", 208, 207)
                text = "Invalid " & If(number = 208, "object", "column") & " name '" & found.Groups(2).Value & "'."
            ElseIf m.Contains("UNIQUE constraint failed") Then
                number = 2627 : text = "Violation of PRIMARY KEY or UNIQUE KEY constraint. Cannot insert duplicate key. (" & m & ")"
            ElseIf m.Contains("syntax error") Then
                number = 102 : text = "Incorrect syntax. (" & m & ")"
            End If
            t.Msg(&HAA, number, 16, text)
            t.Done(If(inProc, &HFE, &HFD), 2, 0, 0)
        End Try
    End Sub

    ''' <summary>Writes COLMETADATA and ROW tokens. Column types follow the declared SQLite types of
    ''' the schema; expression columns take theirs from the values. Returns the row count.</summary>
    Private Function WriteResult(r As SqliteDataReader, t As Tokens) As Integer
        Dim n = r.FieldCount
        Dim decl(n - 1) As String, kinds(n - 1) As String
        For i = 0 To n - 1
            Try
                decl(i) = r.GetDataTypeName(i).ToUpperInvariant()
            Catch
                decl(i) = ""
            End Try
        Next
        Dim rows As New List(Of Object())
        While r.Read()
            Dim v(n - 1) As Object
            r.GetValues(v)
            rows.Add(v)
        End While
        t.B(&H81) : t.U16(n)
        For i = 0 To n - 1
            kinds(i) = Kind(decl(i), rows, i)
            t.I32(0) : t.U16(1)
            Select Case kinds(i)(0)
                Case "1"c, "2"c, "4"c, "8"c : t.B(&H26) : t.B(AscW(kinds(i)(0)) - 48)
                Case "B"c : t.B(&H68) : t.B(1)
                Case "F"c : t.B(&H6D) : t.B(8)
                Case "D"c : t.B(&H6F) : t.B(8)
                Case "S"c : t.B(&HE7) : t.U16(If(kinds(i).Length > 1, &HFFFF, 8000)) : t.Raw(Tokens.Collation)
                Case Else : t.B(&HA5) : t.U16(If(kinds(i).Length > 1, &HFFFF, 8000))
            End Select
            t.BVar(r.GetName(i))
        Next
        For Each row In rows
            t.B(&HD1)
            For i = 0 To n - 1
                WriteValue(t, kinds(i), row(i))
            Next
        Next
        Return rows.Count
    End Function

    ''' <summary>"1","2","4","8" integers, "B" bit, "F" float, "D" datetime, "S"/"X" nvarchar/varbinary
    ''' ("SM"/"XM" when a value needs the MAX form).</summary>
    Private Function Kind(decl As String, rows As List(Of Object()), i As Integer) As String
        Dim vals = rows.Select(Function(rw) rw(i)).Where(Function(v) Not IsDBNull(v)).ToList()
        Dim big = If(vals.Any(Function(v) If(TypeOf v Is Byte(), DirectCast(v, Byte()).Length, Convert.ToString(v, Inv).Length * 2) > 8000), "M", "")
        If decl = "" OrElse decl = "TEXT" OrElse decl = "REAL" OrElse decl = "BLOB" Then
            If vals.Count = 0 Then Return "S"
            If vals.All(Function(v) TypeOf v Is Long) Then decl = "INT"
            If vals.All(Function(v) TypeOf v Is Long OrElse TypeOf v Is Double) AndAlso decl <> "INT" Then Return "F"
            If vals.All(Function(v) TypeOf v Is String AndAlso IsoDate.IsMatch(CStr(v))) Then Return "D"
            If vals.All(Function(v) TypeOf v Is Byte()) Then Return "X" & big
        End If
        Select Case decl
            Case "BIT" : Return "B"
            Case "TINYINT" : Return "1"
            Case "SMALLINT" : Return "2"
            Case "BIGINT" : Return "8"
        End Select
        If decl.Contains("DATE") OrElse decl.Contains("TIME") Then Return "D"
        If decl.Contains("INT") Then Return If(vals.All(Function(v) TypeOf v IsNot Long OrElse Math.Abs(CLng(v)) <= Integer.MaxValue), "4", "8")
        ' Decimal, numeric and money columns are sent as 8-byte floats, not as SQL Server's exact
        ' decimal or money types, so their values can lose precision.
        If {"FLOA", "REAL", "DOUB", "DEC", "NUM", "MONEY"}.Any(Function(k) decl.Contains(k)) Then Return "F"
        If decl.Contains("BIN") OrElse decl.Contains("BLOB") OrElse decl.Contains("IMAGE") Then Return "X" & big
        Return "S" & big
    End Function

    Private Sub WriteValue(t As Tokens, kind As String, v As Object)
        Dim d As DateTime, num As Double, whole As Long
        If TypeOf v Is Byte() AndAlso kind(0) <> "X"c AndAlso kind(0) <> "S"c Then v = DBNull.Value
        If Not IsDBNull(v) Then
            Select Case kind(0)
                Case "1"c, "2"c, "4"c, "8"c, "B"c, "F"c
                    If TypeOf v Is Long Then
                        whole = CLng(v) : num = whole
                    ElseIf Double.TryParse(Convert.ToString(v, Inv), NumberStyles.Float, Inv, num) Then
                        whole = CLng(Math.Round(num))
                    ElseIf String.Equals(CStr(v), "true", StringComparison.OrdinalIgnoreCase) Then
                        whole = 1 : num = 1
                    ElseIf Not String.Equals(CStr(v), "false", StringComparison.OrdinalIgnoreCase) Then
                        v = DBNull.Value ' text that is no number: SQL Server would not hold it here
                    End If
                Case "D"c
                    If Not ParseDate(Convert.ToString(v, Inv), d) OrElse d.Year < 1753 Then v = DBNull.Value ' out of DATETIME's range
            End Select
        End If
        Dim isNull = IsDBNull(v)
        Select Case kind(0)
            Case "1"c, "2"c, "4"c, "8"c
                Dim size = AscW(kind(0)) - 48
                t.B(If(isNull, 0, size))
                If Not isNull Then t.Raw(BitConverter.GetBytes(whole).Take(size).ToArray())
            Case "B"c : t.B(If(isNull, 0, 1)) : If Not isNull Then t.B(If(whole <> 0, 1, 0))
            Case "F"c : t.B(If(isNull, 0, 8)) : If Not isNull Then t.Raw(BitConverter.GetBytes(num))
            Case "D"c
                t.B(If(isNull, 0, 8))
                If Not isNull Then
                    Dim ticks = CLng(Math.Round((d - d.Date).TotalMilliseconds * 0.3)), days = (d.Date - Base1900).Days
                    If ticks >= 25920000 Then ticks = 0 : days += 1
                    t.I32(days) : t.Raw(BitConverter.GetBytes(CUInt(ticks)))
                End If
            Case Else
                Dim bytes = If(isNull, Nothing, If(TypeOf v Is Byte(), DirectCast(v, Byte()), If(kind(0) = "S"c,
                               Encoding.Unicode.GetBytes(Convert.ToString(v, Inv)), Encoding.UTF8.GetBytes(Convert.ToString(v, Inv)))))
                If kind.Length = 1 Then
                    t.U16(If(isNull, &HFFFF, bytes.Length))
                    If Not isNull Then t.Raw(bytes)
                ElseIf isNull Then
                    t.I64(-1)
                Else
                    t.I64(bytes.Length)
                    If bytes.Length > 0 Then t.I32(bytes.Length) : t.Raw(bytes)
                    t.I32(0)
                End If
        End Select
    End Sub
End Module
