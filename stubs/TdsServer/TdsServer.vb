' Stand-in for Microsoft SQL Server, for running and testing WebCall where no SQL Server can be had.
' It listens on 127.0.0.1 and speaks the part of TDS 7.4 (the public MS-TDS spec) that
' System.Data.SqlClient uses: PRELOGIN (answering that encryption is not supported), LOGIN7, SQL
' batches, and RPC calls of sp_executesql with NVARCHAR or INT parameters. Each statement goes as
' it is written, its parameters bound by name, to a SQLite database (Mono.Data.Sqlite); a failing
' statement comes back as an ERROR token. The database file is created from WebCall.sql (src/) when
' it is missing. Several connections are served at once; their statements take turns.
' Usage: mono TdsServer.exe [database file, webcall.db] [port, 1433]
Public Module TdsServer
    Private Const PacketSize As Integer = 4096
    Private ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}
    Private db As SqliteConnection

    Sub Main(args As String())
        Dim file As String = If(args.Length > 0, args(0), "webcall.db")
        Dim port As Integer = If(args.Length > 1, CInt(args(1)), 1433)
        Start(file, port)
        Console.WriteLine("TdsServer: " & file & " on 127.0.0.1:" & port)
        Thread.Sleep(Timeout.Infinite)
    End Sub

    ''' <summary>Opens (or creates) the database and accepts connections on a background thread.</summary>
    Public Function Start(file As String, port As Integer) As TcpListener
        Dim schema As String = Nothing
        If Not System.IO.File.Exists(file) Then
            schema = System.IO.File.ReadAllText(Path.Combine(Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location), "WebCall.sql"))
        End If
        db = New SqliteConnection("Data Source=" & file)
        db.Open()
        Using pragma As New SqliteCommand("PRAGMA busy_timeout=5000", db)
            pragma.ExecuteNonQuery()
        End Using
        If schema IsNot Nothing Then
            Using cmd As New SqliteCommand(schema, db)
                cmd.ExecuteNonQuery()
            End Using
        End If
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Dim acceptor As New Thread(Sub() Accept(listener))
        acceptor.IsBackground = True
        acceptor.Start()
        Return listener
    End Function

    Private Sub Accept(listener As TcpListener)
        Try
            Do
                Dim client As TcpClient = listener.AcceptTcpClient()
                Dim worker As New Thread(Sub() Serve(client))
                worker.IsBackground = True
                worker.Start()
            Loop
        Catch ex As SocketException
            ' The listener was stopped.
        Catch ex As ObjectDisposedException
        End Try
    End Sub

    Private Sub Serve(client As TcpClient)
        Using client
            Try
                Dim stream As NetworkStream = client.GetStream()
                Do
                    Dim type As Byte
                    Dim message As Byte() = ReadMessage(stream, type)
                    If message Is Nothing Then Exit Do
                    Dim reply As Byte()
                    Try
                        reply = Answer(type, message)
                    Catch ex As Exception
                        reply = ErrorReply(ex.Message)
                    End Try
                    Send(stream, reply)
                Loop
            Catch ex As IOException
                ' The client went away.
            End Try
        End Using
    End Sub

    Private Function Answer(type As Byte, message As Byte()) As Byte()
        Dim reply As New MemoryStream()
        Dim w As New BinaryWriter(reply)
        Select Case type
            Case &H12 ' PRELOGIN: VERSION, ENCRYPTION (not supported), INSTOPT, MARS
                w.Write(New Byte() {0, 0, 21, 0, 6, 1, 0, 27, 0, 1, 2, 0, 28, 0, 1, 4, 0, 29, 0, 1, &HFF,
                                    16, 0, 0, 0, 0, 0, 2, 0, 0})
            Case &H10 ' LOGIN7
                ' The LOGIN7 record's user name and password are never checked and any database
                ' name is accepted and echoed back, so every login succeeds here, unlike SQL
                ' Server, which refuses unknown logins, wrong passwords and missing databases.
                Dim database As String = Encoding.Unicode.GetString(message, BitConverter.ToUInt16(message, 68), BitConverter.ToUInt16(message, 70) * 2)
                If database = "" Then database = "master"
                w.Write(CByte(&HE3)) : w.Write(CUShort(3 + database.Length * 2)) : w.Write(CByte(1)) : WriteBVarchar(w, database) : WriteBVarchar(w, "")
                w.Write(CByte(&HE3)) : w.Write(CUShort(8)) : w.Write(CByte(7)) : w.Write(CByte(5)) : w.Write(Collation) : w.Write(CByte(0))
                Dim name As String = "TdsServer"
                w.Write(CByte(&HAD)) : w.Write(CUShort(10 + name.Length * 2)) : w.Write(CByte(1))
                w.Write(New Byte() {&H74, 0, 0, 4}) : WriteBVarchar(w, name) : w.Write(New Byte() {16, 0, 0, 0})
                Done(w, &HFD, 0, 0, 0)
            Case &H1 ' SQL batch: ALL_HEADERS, then the text
                Dim skip As Integer = BitConverter.ToInt32(message, 0)
                Execute(w, Encoding.Unicode.GetString(message, skip, message.Length - skip), New List(Of KeyValuePair(Of String, Object)), False)
            Case &H3 ' RPC
                Dim r As New BinaryReader(New MemoryStream(message))
                r.ReadBytes(r.ReadInt32() - 4)
                Dim procName As String
                Dim nameLength As UShort = r.ReadUInt16()
                If nameLength = &HFFFF Then procName = "#" & r.ReadUInt16() Else procName = Encoding.Unicode.GetString(r.ReadBytes(nameLength * 2))
                r.ReadUInt16() ' option flags
                Dim values As New List(Of KeyValuePair(Of String, Object))
                Do While r.BaseStream.Position < r.BaseStream.Length
                    Dim paramName As String = Encoding.Unicode.GetString(r.ReadBytes(r.ReadByte() * 2))
                    r.ReadByte() ' status flags
                    values.Add(New KeyValuePair(Of String, Object)(paramName, ReadValue(r)))
                Loop
                ' Any procedure other than sp_executesql is refused with an error here, where SQL
                ' Server would run the stored or system procedure that was named.
                If procName <> "#10" AndAlso procName.ToLowerInvariant() <> "sp_executesql" Then
                    Throw New NotSupportedException("Only sp_executesql can be called, not " & procName)
                End If
                ' The statement, the declaration of its parameters, then the parameters themselves.
                Execute(w, CStr(values(0).Value), values.GetRange(2, values.Count - 2), True)
            Case &H6 ' ATTENTION
                Done(w, &HFD, &H20, 0, 0)
            Case Else
                Throw New NotSupportedException("TDS message type " & type & " is not supported")
        End Select
        Return reply.ToArray()
    End Function

    Private Function ReadValue(r As BinaryReader) As Object
        Dim type As Byte = r.ReadByte()
        Select Case type
            Case &HE7 ' NVARCHAR
                Dim maxLength As UShort = r.ReadUInt16()
                r.ReadBytes(5) ' collation
                If maxLength = &HFFFF Then
                    If r.ReadUInt64() = UInt64.MaxValue Then Return DBNull.Value
                    Dim text As New MemoryStream()
                    Dim chunk As Integer = r.ReadInt32()
                    Do While chunk > 0
                        text.Write(r.ReadBytes(chunk), 0, chunk)
                        chunk = r.ReadInt32()
                    Loop
                    Return Encoding.Unicode.GetString(text.ToArray())
                End If
                Dim length As UShort = r.ReadUInt16()
                If length = &HFFFF Then Return DBNull.Value
                Return Encoding.Unicode.GetString(r.ReadBytes(length))
            Case &H26 ' INTN
                r.ReadByte()
                Select Case r.ReadByte()
                    Case 0 : Return DBNull.Value
                    Case 1 : Return r.ReadByte()
                    Case 2 : Return r.ReadInt16()
                    Case 4 : Return r.ReadInt32()
                    Case Else : Return r.ReadInt64()
                End Select
            Case Else
                ' Only NVARCHAR and INTN parameters are read; a parameter of any other type makes
                ' the whole call fail with this error, where SQL Server would accept it.
                Throw New NotSupportedException("Parameter type 0x" & type.ToString("X2") & " is not supported")
        End Select
    End Function

    ''' <summary>Runs the statements in SQLite and writes each result as COLMETADATA, ROWs and a DONE
    ''' (DONEINPROC inside an RPC, which then ends with RETURNSTATUS and DONEPROC).</summary>
    Private Sub Execute(w As BinaryWriter, sql As String, parameters As List(Of KeyValuePair(Of String, Object)), rpc As Boolean)
        SyncLock db
            Using cmd As New SqliteCommand(sql, db)
                For Each p As KeyValuePair(Of String, Object) In parameters
                    cmd.Parameters.AddWithValue(p.Key, p.Value)
                Next
                Using reader As SqliteDataReader = cmd.ExecuteReader()
                    Dim more As Boolean = True
                    Do While more
                        Dim count As Long = reader.RecordsAffected
                        Dim curCmd As Integer = 0
                        If reader.FieldCount > 0 Then
                            count = WriteResult(w, reader)
                            curCmd = &HC1
                        End If
                        more = reader.NextResult()
                        Done(w, If(rpc, &HFF, &HFD), &H10 Or If(more Or rpc, 1, 0), curCmd, Math.Max(count, 0))
                    Loop
                End Using
            End Using
        End SyncLock
        If rpc Then
            ' The return status after an RPC is always written as zero, whatever the statement
            ' did.
            w.Write(CByte(&H79)) : w.Write(0)
            Done(w, &HFE, 0, &HE0, 0)
        End If
    End Sub

    Private Function WriteResult(w As BinaryWriter, reader As SqliteDataReader) As Long
        Dim infos(reader.FieldCount - 1)() As Byte
        w.Write(CByte(&H81)) : w.Write(CUShort(reader.FieldCount))
        For i As Integer = 0 To reader.FieldCount - 1
            infos(i) = TypeInfo(reader.GetFieldType(i))
            w.Write(0) ' user type
            w.Write(CUShort(1)) ' nullable
            w.Write(infos(i))
            WriteBVarchar(w, reader.GetName(i))
        Next
        Dim rows As Long = 0
        Do While reader.Read()
            w.Write(CByte(&HD1))
            For i As Integer = 0 To reader.FieldCount - 1
                WriteValue(w, infos(i), reader.GetValue(i))
            Next
            rows += 1
        Loop
        Return rows
    End Function

    ''' <summary>INT, BIGINT, BIT and FLOAT for SQLite's numbers; NVARCHAR(MAX) for all else.</summary>
    Private Function TypeInfo(type As Type) As Byte()
        Select Case Type.GetTypeCode(type)
            Case TypeCode.Byte, TypeCode.Int16, TypeCode.Int32 : Return New Byte() {&H26, 4}
            Case TypeCode.Int64 : Return New Byte() {&H26, 8}
            Case TypeCode.Boolean : Return New Byte() {&H68, 1}
            Case TypeCode.Single, TypeCode.Double : Return New Byte() {&H6D, 8}
            ' Only the numeric types above keep a type of their own; every other column, dates and
            ' blobs included, is described as NVARCHAR(MAX) and sent as its invariant-culture
            ' text, so a reader gets a String where SQL Server would give the column's own type.
            Case Else : Return New Byte() {&HE7, &HFF, &HFF, Collation(0), Collation(1), Collation(2), Collation(3), Collation(4)}
        End Select
    End Function

    Private Sub WriteValue(w As BinaryWriter, info As Byte(), value As Object)
        If info(0) = &HE7 Then
            If IsDBNull(value) Then w.Write(UInt64.MaxValue) : Return
            Dim bytes As Byte() = Encoding.Unicode.GetBytes(Convert.ToString(value, Globalization.CultureInfo.InvariantCulture))
            w.Write(CULng(bytes.Length))
            If bytes.Length > 0 Then w.Write(bytes.Length) : w.Write(bytes)
            w.Write(0)
        ElseIf IsDBNull(value) Then
            w.Write(CByte(0))
        Else
            w.Write(info(1))
            Select Case info(0)
                Case &H68 : w.Write(CByte(If(Convert.ToBoolean(value), 1, 0)))
                Case &H6D : w.Write(Convert.ToDouble(value))
                Case Else : If info(1) = 4 Then w.Write(Convert.ToInt32(value)) Else w.Write(Convert.ToInt64(value))
            End Select
        End If
    End Sub

    Private Function ErrorReply(text As String) As Byte()
        Dim reply As New MemoryStream()
        Dim w As New BinaryWriter(reply)
        Dim server As String = "TdsServer"
        w.Write(CByte(&HAA)) : w.Write(CUShort(14 + text.Length * 2 + server.Length * 2))
        ' Every failure goes out with the same fixed error number, state and class, carrying only
        ' the exception's message, unlike SQL Server, whose number and class depend on the error.
        w.Write(50000) : w.Write(CByte(1)) : w.Write(CByte(16))
        w.Write(CUShort(text.Length)) : w.Write(Encoding.Unicode.GetBytes(text))
        WriteBVarchar(w, server) : WriteBVarchar(w, "") : w.Write(1)
        Done(w, &HFD, 2, 0, 0)
        Return reply.ToArray()
    End Function

    Private Sub Done(w As BinaryWriter, token As Byte, status As Integer, curCmd As Integer, count As Long)
        w.Write(token) : w.Write(CUShort(status)) : w.Write(CUShort(curCmd)) : w.Write(count)
    End Sub

    Private Sub WriteBVarchar(w As BinaryWriter, text As String)
        w.Write(CByte(text.Length)) : w.Write(Encoding.Unicode.GetBytes(text))
    End Sub

    ''' <summary>Reads the packets of one message up to the one marked end-of-message.</summary>
    Private Function ReadMessage(stream As Stream, ByRef type As Byte) As Byte()
        Dim message As New MemoryStream()
        Dim header(7) As Byte
        Do
            If Not ReadExactly(stream, header) Then Return Nothing
            type = header(0)
            Dim body(header(2) * 256 + header(3) - 9) As Byte
            If Not ReadExactly(stream, body) Then Return Nothing
            message.Write(body, 0, body.Length)
        Loop Until (header(1) And 1) = 1
        Return message.ToArray()
    End Function

    Private Function ReadExactly(stream As Stream, buffer As Byte()) As Boolean
        Dim done As Integer = 0
        Do While done < buffer.Length
            Dim n As Integer = stream.Read(buffer, done, buffer.Length - done)
            If n = 0 Then Return False
            done += n
        Loop
        Return True
    End Function

    ''' <summary>Sends a reply as tabular-result packets of at most PacketSize bytes.</summary>
    Private Sub Send(stream As Stream, data As Byte())
        Dim offset As Integer = 0
        Do
            Dim size As Integer = Math.Min(PacketSize - 8, data.Length - offset)
            Dim last As Boolean = offset + size = data.Length
            Dim header As Byte() = {4, CByte(If(last, 1, 0)), CByte((size + 8) >> 8), CByte((size + 8) And 255), 0, 0, 1, 0}
            stream.Write(header, 0, 8)
            stream.Write(data, offset, size)
            offset += size
        Loop Until offset = data.Length
    End Sub
End Module
