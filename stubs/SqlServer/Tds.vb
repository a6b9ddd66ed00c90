' The TDS side of the SQL Server stand-in: one session per client connection. It answers PRELOGIN
' (encryption not supported, so no TLS), LOGIN7 (any login), SQL batches, RPC calls of sp_executesql
' and attentions, reading and writing messages of any number of packets.

Public Class TdsSession
    Private ReadOnly Client As TcpClient
    Private ReadOnly Net As NetworkStream
    Private ReadOnly Db As Database
    Private PacketSize As Integer = 4096
    Private Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}   ' SQL_Latin1_General_CP1_CI_AS

    Public Sub New(client As TcpClient, db As Database)
        Me.Client = client
        Net = client.GetStream()
        Me.Db = db
    End Sub

    Public Sub Run()
        Try
            Do
                Dim type As Byte
                Dim body = ReadMessage(type)
                If body Is Nothing Then Exit Do
                Select Case type
                    Case &H12 : Send(Prelogin())
                    Case &H10 : Send(Login(body))
                    Case &H1, &H3
                        Dim w As TdsWriter
                        Try
                            w = If(type = 1, Batch(body), Rpc(body))
                        Catch ex As Exception
                            w = New TdsWriter
                            w.ErrorToken(50000, ex.Message)
                            w.Done(&HFD, &H2, 0, 0)
                        End Try
                        Send(w)
                    Case &H6
                        Dim w As New TdsWriter
                        w.Done(&HFD, &H20, 0, 0)
                        Send(w)
                    Case Else
                        Dim w As New TdsWriter
                        w.ErrorToken(50000, "Request type " & type & " is not supported.")
                        w.Done(&HFD, &H2, 0, 0)
                        Send(w)
                End Select
            Loop
        Catch ex As IOException
        Catch ex As Exception
            Console.Error.WriteLine("connection closed: " & ex.Message)
        Finally
            Client.Close()
        End Try
    End Sub

    ' One message: the payloads of its packets up to the one marked end-of-message.
    Private Function ReadMessage(ByRef type As Byte) As Byte()
        Dim ms As New MemoryStream
        Dim header(7) As Byte
        Do
            If Not ReadFully(header, 8) Then Return Nothing
            type = header(0)
            Dim length = (CInt(header(2)) << 8) Or header(3)
            Dim data(length - 9) As Byte
            If length > 8 AndAlso Not ReadFully(data, length - 8) Then Return Nothing
            ms.Write(data, 0, data.Length)
            If (header(1) And 1) <> 0 Then Return ms.ToArray
        Loop
    End Function

    Private Function ReadFully(buf As Byte(), count As Integer) As Boolean
        Dim got = 0
        While got < count
            Dim n = Net.Read(buf, got, count - got)
            If n <= 0 Then Return False
            got += n
        End While
        Return True
    End Function

    ' Writes a reply as packets of at most the negotiated size.
    Private Sub Send(w As TdsWriter)
        Dim data = w.ToArray
        Dim room = PacketSize - 8
        Dim pos = 0
        Dim id = 1
        Do
            Dim n = Math.Min(room, data.Length - pos)
            Dim last = pos + n >= data.Length
            Dim packet(n + 7) As Byte
            packet(0) = 4
            packet(1) = If(last, CByte(1), CByte(0))
            ' Bytes 4 and 5 (SPID) and byte 7 (window) are left at zero, whereas SQL Server puts
            ' the session's SPID in every packet header.
            packet(2) = CByte((n + 8) >> 8)
            packet(3) = CByte((n + 8) And &HFF)
            packet(6) = CByte(id And &HFF)
            Array.Copy(data, pos, packet, 8, n)
            Net.Write(packet, 0, packet.Length)
            pos += n
            id += 1
            If last Then Exit Do
        Loop
    End Sub

    Private Function Prelogin() As TdsWriter
        ' Options VERSION, ENCRYPTION (2 = not supported), INSTOPT, MARS; then their data.
        Dim w As New TdsWriter
        Dim options = {(0, 6), (1, 1), (2, 1), (4, 1)}
        Dim offset = options.Length * 5 + 1
        For Each o In options
            w.U8(o.Item1) : w.U8(offset >> 8) : w.U8(offset And &HFF) : w.U8(0) : w.U8(o.Item2)
            offset += o.Item2
        Next
        w.U8(&HFF)
        w.Bytes({11, 0, 8, 52, 0, 0})
        w.Bytes({2, 0, 0})
        Return w
    End Function

    Private Function Login(body As Byte()) As TdsWriter
        Dim requested = BitConverter.ToInt32(body, 8)
        Dim dbOffset = BitConverter.ToUInt16(body, 68), dbLength = BitConverter.ToUInt16(body, 70)
        ' The database named in LOGIN7 is echoed back in the ENVCHANGE without any check that it
        ' exists, while SQL Server refuses a login to a database it does not have.
        Dim database = If(dbLength > 0, Encoding.Unicode.GetString(body, dbOffset, dbLength * 2), "master")
        Dim w As New TdsWriter
        w.EnvChange(1, database, "master")
        Dim env As New TdsWriter
        env.U8(7) : env.U8(5) : env.Bytes(Collation) : env.U8(0)
        w.U8(&HE3) : w.U16(env.Length) : w.Bytes(env.ToArray)
        Dim ack As New TdsWriter
        ack.U8(1) : ack.Bytes({&H74, 0, 0, 4}) : ack.BVarChar("Microsoft SQL Server") : ack.Bytes({11, 0, 8, 52})
        w.U8(&HAD) : w.U16(ack.Length) : w.Bytes(ack.ToArray)
        Dim size = If(requested >= 512 AndAlso requested <= 32767, requested, 4096)
        w.EnvChange(4, size.ToString, PacketSize.ToString)
        w.Done(&HFD, 0, 0, 0)
        PacketSize = size
        Return w
    End Function

    ' ALL_HEADERS (transaction descriptor etc.) in front of a batch or an RPC request.
    Private Shared Function SkipHeaders(body As Byte()) As Integer
        If body.Length < 4 Then Return 0
        Dim total = BitConverter.ToInt32(body, 0)
        If total >= 4 AndAlso total <= body.Length AndAlso (total = 4 OrElse (body.Length >= 10 AndAlso BitConverter.ToUInt16(body, 8) <= 3)) Then Return total
        Return 0
    End Function

    Private Function Batch(body As Byte()) As TdsWriter
        Dim start = SkipHeaders(body)
        Dim sql = Encoding.Unicode.GetString(body, start, body.Length - start)
        Dim w As New TdsWriter
        WriteResults(w, Db.Execute(sql, New List(Of KeyValuePair(Of String, Object))), False)
        Return w
    End Function

    Private Function Rpc(body As Byte()) As TdsWriter
        Dim r As New TdsReader(body, SkipHeaders(body))
        Dim w As New TdsWriter
        Dim nameLength = r.U16
        ' Of the procedure ids sent in place of a name, only 10 is taken as sp_executesql; any
        ' other id or named procedure ends in error 2812 below, whereas SQL Server also runs
        ' sp_prepare, sp_execute and its other system procedures.
        Dim proc = If(nameLength = &HFFFF, If(r.U16 = 10, "sp_executesql", "?"), r.Str(nameLength))
        r.U16()   ' option flags
        Dim values As New List(Of KeyValuePair(Of String, Object))
        While r.Pos < body.Length AndAlso body(r.Pos) < &H80
            Dim name = r.Str(r.U8)
            r.U8()   ' status flags
            values.Add(New KeyValuePair(Of String, Object)(name, r.Value()))
        End While
        If Not proc.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) OrElse values.Count = 0 Then
            w.ErrorToken(2812, "Could not find stored procedure '" & proc & "'.")
            w.Done(&HFE, &H2, 0, 0)
            Return w
        End If
        WriteResults(w, Db.Execute(CStr(values(0).Value), values.Skip(2).ToList), True)
        Return w
    End Function

    ' Result sets, row counts and an error of a batch (DONE) or of sp_executesql (DONEINPROC + DONEPROC).
    Private Shared Sub WriteResults(w As TdsWriter, results As List(Of Result), inProc As Boolean)
        Dim failed = False
        For i = 0 To results.Count - 1
            Dim res = results(i)
            Dim more = inProc OrElse i < results.Count - 1
            If res.ErrorText IsNot Nothing Then
                w.ErrorToken(res.ErrorNumber, res.ErrorText)
                failed = True
                If Not inProc Then w.Done(&HFD, &H2, res.CurCmd, 0)
                Continue For
            End If
            If res.Columns IsNot Nothing Then
                w.ColMetadata(res.Columns)
                For Each row In res.Rows : w.Row(res.Columns, row) : Next
            End If
            w.Done(If(inProc, &HFF, &HFD), If(more, 1, 0) Or If(res.HasCount, &H10, 0), res.CurCmd, res.Count)
        Next
        If inProc Then
            w.U8(&H79) : w.U32(If(failed, 1UI, 0UI))
            w.Done(&HFE, If(failed, &H2, 0), &HE0, 0)
        ElseIf results.Count = 0 Then
            w.Done(&HFD, 0, 0, 0)
        End If
    End Sub
End Class

' Little-endian reader of a request, with the values of RPC parameters as SqlClient sends them.
Public Class TdsReader
    Private ReadOnly B As Byte()
    Public Pos As Integer

    Public Sub New(b As Byte(), pos As Integer)
        Me.B = b : Me.Pos = pos
    End Sub

    Public Function U8() As Integer
        Pos += 1 : Return B(Pos - 1)
    End Function
    Public Function U16() As Integer
        Pos += 2 : Return BitConverter.ToUInt16(B, Pos - 2)
    End Function
    Public Function U32() As UInteger
        Pos += 4 : Return BitConverter.ToUInt32(B, Pos - 4)
    End Function
    Public Function Take(n As Integer) As Byte()
        Dim a(n - 1) As Byte
        Array.Copy(B, Pos, a, 0, n)
        Pos += n : Return a
    End Function
    Public Function Str(chars As Integer) As String
        Return Encoding.Unicode.GetString(Take(chars * 2))
    End Function

    ' Partially length-prefixed data (nvarchar(max), varbinary(max)).
    Private Function Plp() As Byte()
        Dim total = BitConverter.ToUInt64(Take(8), 0)
        If total = ULong.MaxValue Then Return Nothing
        Dim ms As New MemoryStream
        Do
            Dim n = CInt(U32())
            If n = 0 Then Exit Do
            ms.Write(Take(n), 0, n)
        Loop
        Return ms.ToArray
    End Function

    ' TYPE_INFO followed by the value; returns the .NET value (Nothing for NULL).
    Public Function Value() As Object
        Dim type = U8()
        Select Case type
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24   ' INTN, BITN, FLTN, MONEYN, DATETIMN, GUID
                U8()
                Dim n = U8()
                If n = 0 Then Return Nothing
                Dim v = Take(n)
                Select Case type
                    Case &H26 : Return If(n = 1, CLng(v(0)), If(n = 2, CLng(BitConverter.ToInt16(v, 0)), If(n = 4, CLng(BitConverter.ToInt32(v, 0)), BitConverter.ToInt64(v, 0))))
                    Case &H68 : Return v(0) <> 0
                    Case &H6D : Return If(n = 4, CDbl(BitConverter.ToSingle(v, 0)), BitConverter.ToDouble(v, 0))
                    Case &H6E
                        If n = 4 Then Return BitConverter.ToInt32(v, 0) / 10000D
                        Return ((CLng(BitConverter.ToInt32(v, 0)) << 32) Or BitConverter.ToUInt32(v, 4)) / 10000D
                    Case &H6F
                        If n = 4 Then Return New Date(1900, 1, 1).AddDays(BitConverter.ToUInt16(v, 0)).AddMinutes(BitConverter.ToUInt16(v, 2))
                        Return New Date(1900, 1, 1).AddDays(BitConverter.ToInt32(v, 0)).AddMilliseconds(BitConverter.ToUInt32(v, 4) * 10 / 3.0)
                    Case Else : Return New Guid(v).ToString
                End Select
            Case &H6A, &H6C   ' DECIMALN, NUMERICN
                U8()
                U8()
                Dim scale = U8()
                Dim n = U8()
                If n = 0 Then Return Nothing
                Dim positive = U8() = 1
                Dim m = Take(n - 1)
                Dim mag(15) As Byte
                Array.Copy(m, mag, Math.Min(m.Length, 12))
                Return New Decimal(BitConverter.ToInt32(mag, 0), BitConverter.ToInt32(mag, 4), BitConverter.ToInt32(mag, 8), Not positive, CByte(scale))
            Case &H28, &H2A   ' DATEN, DATETIME2N
                Dim scale = If(type = &H2A, U8(), 0)
                Dim n = U8()
                If n = 0 Then Return Nothing
                Dim v = Take(n)
                Dim days = v(n - 3) Or (CInt(v(n - 2)) << 8) Or (CInt(v(n - 1)) << 16)
                Dim t As Long = 0
                For i = n - 4 To 0 Step -1 : t = (t << 8) Or v(i) : Next
                Return New Date(1, 1, 1).AddDays(days).AddTicks(t * CLng(10 ^ (7 - scale)))
            Case &HE7, &HEF, &HA7, &HAF, &HA5, &HAD   ' NVARCHAR, NCHAR, VARCHAR, CHAR, VARBINARY, BINARY
                Dim max = U16()
                If type <> &HA5 AndAlso type <> &HAD Then Take(5)
                Dim data As Byte()
                If max = &HFFFF Then
                    data = Plp()
                Else
                    Dim n = U16()
                    data = If(n = &HFFFF, Nothing, Take(n))
                End If
                If data Is Nothing Then Return Nothing
                If type = &HE7 OrElse type = &HEF Then Return Encoding.Unicode.GetString(data)
                If type = &HA7 OrElse type = &HAF Then Return Encoding.Latin1.GetString(data)
                Return data
            Case &H63, &H23, &H22   ' NTEXT, TEXT, IMAGE
                U32()
                If type <> &H22 Then Take(5)
                Dim n = U32()
                If n = UInteger.MaxValue Then Return Nothing
                Dim data = Take(CInt(n))
                If type = &H63 Then Return Encoding.Unicode.GetString(data)
                If type = &H23 Then Return Encoding.Latin1.GetString(data)
                Return data
        End Select
        ' Parameters of types not listed above, such as time, datetimeoffset, sql_variant or
        ' table-valued parameters, fail here with error 8009, while SQL Server accepts them.
        Throw New SqlError(8009, "Parameter type 0x" & type.ToString("X2") & " is not supported.")
    End Function
End Class

' Builds the tokens of a reply.
Public Class TdsWriter
    Private ReadOnly Ms As New MemoryStream
    Private Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Public ReadOnly Property Length As Integer
        Get
            Return CInt(Ms.Length)
        End Get
    End Property
    Public Function ToArray() As Byte()
        Return Ms.ToArray
    End Function

    Public Sub U8(v As Integer)
        Ms.WriteByte(CByte(v And &HFF))
    End Sub
    Public Sub U16(v As Integer)
        Bytes(BitConverter.GetBytes(CUShort(v And &HFFFF)))
    End Sub
    Public Sub U32(v As UInteger)
        Bytes(BitConverter.GetBytes(v))
    End Sub
    Public Sub Bytes(b As Byte())
        Ms.Write(b, 0, b.Length)
    End Sub
    Public Sub BVarChar(s As String)
        U8(s.Length) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub

    Public Sub EnvChange(type As Integer, newValue As String, oldValue As String)
        U8(&HE3) : U16(3 + 2 * (newValue.Length + oldValue.Length))
        U8(type) : BVarChar(newValue) : BVarChar(oldValue)
    End Sub

    Public Sub Done(token As Integer, status As Integer, curCmd As Integer, count As Long)
        U8(token) : U16(status) : U16(curCmd) : Bytes(BitConverter.GetBytes(count))
    End Sub

    Public Sub ErrorToken(number As Integer, message As String)
        Dim server = "SqlServer"
        U8(&HAA)
        U16(4 + 1 + 1 + 2 + message.Length * 2 + 1 + server.Length * 2 + 1 + 4)
        ' Every error goes out with state 1, class 16 and line number 1, whatever the error; SQL
        ' Server sends each error's own state and severity and the line of the batch it occurred
        ' on.
        Bytes(BitConverter.GetBytes(number)) : U8(1) : U8(16)
        U16(message.Length) : Bytes(Encoding.Unicode.GetBytes(message))
        BVarChar(server) : BVarChar("")
        U32(1)
    End Sub

    Public Sub ColMetadata(cols As List(Of Column))
        U8(&H81) : U16(cols.Count)
        For Each c In cols
            ' Every column is flagged nullable and updatable, unlike SQL Server, which reports
            ' each column's actual nullability and whether it can be updated.
            U32(0) : U16(&H9)   ' user type; flags nullable, updatable
            Select Case c.Kind
                Case Kind.Int, Kind.BigInt : U8(&H26) : U8(If(c.Kind = Kind.Int, 4, 8))
                Case Kind.Bit : U8(&H68) : U8(1)
                Case Kind.Float : U8(&H6D) : U8(8)
                Case Kind.Money : U8(&H6E) : U8(8)
                Case Kind.Bin : U8(&HA5) : U16(&HFFFF)
                Case Else : U8(&HE7) : U16(If(c.IsLong, &HFFFF, 8000)) : Bytes(Collation)
            End Select
            BVarChar(c.Name)
        Next
    End Sub

    Public Sub Row(cols As List(Of Column), values As Object())
        U8(&HD1)
        For i = 0 To cols.Count - 1
            Dim v = values(i)
            Dim c = cols(i)
            Select Case c.Kind
                Case Kind.Int
                    If v Is Nothing Then U8(0) Else U8(4) : Bytes(BitConverter.GetBytes(CInt(v)))
                Case Kind.BigInt
                    If v Is Nothing Then U8(0) Else U8(8) : Bytes(BitConverter.GetBytes(CLng(v)))
                Case Kind.Bit
                    If v Is Nothing Then U8(0) Else U8(1) : U8(If(CBool(v), 1, 0))
                Case Kind.Float
                    If v Is Nothing Then U8(0) Else U8(8) : Bytes(BitConverter.GetBytes(CDbl(v)))
                Case Kind.Money
                    If v Is Nothing Then
                        U8(0)
                    Else
                        Dim m = CLng(Decimal.Round(CDec(v) * 10000D))
                        U8(8) : Bytes(BitConverter.GetBytes(CInt(m >> 32))) : Bytes(BitConverter.GetBytes(CUInt(m And &HFFFFFFFFL)))
                    End If
                Case Else
                    Dim data = If(v Is Nothing, Nothing, If(c.Kind = Kind.Bin, CType(v, Byte()), Encoding.Unicode.GetBytes(CStr(v))))
                    If Not c.IsLong Then
                        If data Is Nothing Then U16(&HFFFF) Else U16(data.Length) : Bytes(data)
                    ElseIf data Is Nothing Then
                        Bytes(BitConverter.GetBytes(ULong.MaxValue))
                    Else
                        Bytes(BitConverter.GetBytes(CLng(data.Length)))
                        If data.Length > 0 Then U32(CUInt(data.Length)) : Bytes(data)
                        U32(0)
                    End If
            End Select
        Next
    End Sub
End Class
