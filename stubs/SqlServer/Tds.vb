' SQL Server stand-in for ixmeLia (stubs/SqlServer): one client connection speaking TDS 7.4 (MS-TDS).
' Requests: PRELOGIN (answered: no encryption), LOGIN7 of a SQL login, SQL batches, RPC calls of sp_executesql with
' typed parameters, transaction manager requests, attention. Answers: ENVCHANGE, LOGINACK, COLMETADATA and ROW
' following the columns' SQL Server types, DONE/DONEPROC with row counts, ERROR tokens.
Imports System.IO
Imports System.Net.Sockets
Imports System.Numerics
Imports System.Text

Public Class TdsSession
    Private ReadOnly client As TcpClient
    Private ReadOnly stream As NetworkStream
    Private ReadOnly store As Store
    Private db As Database
    Private packetSize As Integer = 4096
    Private transaction As Long

    Public Sub New(client As TcpClient, store As Store)
        Me.client = client : Me.store = store
        stream = client.GetStream()
    End Sub

    Public Sub Run()
        Try
            Do
                Dim type As Byte
                Dim message = Receive(type)
                If message Is Nothing Then Exit Do
                Select Case type
                    Case &H12 : Prelogin()
                    Case &H10 : Login(message)
                    Case &H1 : SqlBatch(message)
                    Case &H3 : Rpc(message)
                    Case &HE : TransactionManager(message)
                    Case &H6    ' attention: every request has been answered whole already
                        Dim w As New TokenWriter
                        w.Done(&HFD, &H20, 0, 0)
                        Send(w)
                End Select
            Loop
        Catch ex As IOException
        Catch ex As SocketException
        Finally
            If db IsNot Nothing Then db.Dispose()
            client.Close()
        End Try
    End Sub

    ' --- packets ---

    Private Function Receive(ByRef type As Byte) As Byte()
        Dim body As New MemoryStream
        Do
            Dim header(7) As Byte
            ' Only bit 0 of the status byte is read, so a reset-connection request (bit 0x08)
            ' leaves the session's state as it was, whereas SQL Server resets that state before
            ' running the request.
            If stream.ReadAtLeast(header, 8, False) < 8 Then Return Nothing
            type = header(0)
            Dim data(header(2) * 256 + header(3) - 9) As Byte
            stream.ReadExactly(data)
            body.Write(data, 0, data.Length)
            If (header(1) And 1) = 1 Then Return body.ToArray()
        Loop
    End Function

    Private Sub Send(w As TokenWriter)
        Dim data = w.ToArray()
        Dim offset = 0, id = 1
        Do
            Dim n = Math.Min(packetSize - 8, data.Length - offset)
            Dim last = offset + n >= data.Length
            Dim packet(n + 7) As Byte
            ' Bytes 4 and 5, the session id, stay 0 in every packet, where SQL Server puts the
            ' session's SPID.
            packet(0) = 4
            packet(1) = CByte(If(last, 1, 0))
            packet(2) = CByte((n + 8) >> 8) : packet(3) = CByte((n + 8) And 255)
            packet(6) = CByte(id Mod 256) : id += 1
            Array.Copy(data, offset, packet, 8, n)
            stream.Write(packet, 0, packet.Length)
            offset += n
        Loop Until offset >= data.Length
    End Sub

    ' --- requests ---

    ' PRELOGIN: version 16.0, encryption not supported, instance accepted, no MARS
    Private Sub Prelogin()
        Dim w As New TokenWriter
        ' SQL Server can set up TLS when the client asks for it, but here encryption is always
        ' answered as not supported, so a client that demands encryption cannot connect.
        Dim options = {New Integer() {0, 6}, New Integer() {1, 1}, New Integer() {2, 1}, New Integer() {4, 1}}
        Dim offset = options.Length * 5 + 1
        For Each o In options
            w.Byte(CByte(o(0))) : w.UShortBE(offset) : w.UShortBE(o(1))
            offset += o(1)
        Next
        w.Byte(&HFF)
        w.Bytes({16, 0, 3, &HE8, 0, 0})
        w.Byte(2) : w.Byte(0) : w.Byte(0)
        Send(w)
    End Sub

    ' LOGIN7: any SQL login is accepted; the database it names is opened (made on first use)
    Private Sub Login(m As Byte())
        ' The user name and password in LOGIN7 are never read, whereas SQL Server checks them and
        ' answers error 18456 when they do not match.
        Dim version = BitConverter.ToUInt32(m, 4)
        Dim size = BitConverter.ToInt32(m, 8)
        If size >= 512 AndAlso size <= 32767 Then packetSize = size
        Dim database = LoginText(m, 68)
        Dim w As New TokenWriter
        Try
            db = store.Open(database)
        Catch ex As SqlError
            w.ErrorToken(ex.Number, ex.Message, 11)
            w.Done(&HFD, 2, 0, 0)
            Send(w)
            Return
        End Try
        w.EnvChange(1, db.Name, "master")
        w.EnvChange(7, TokenWriter.Collation, New Byte() {})
        ' The language is always us_english here, not the login's default language as in SQL
        ' Server.
        w.EnvChange(2, "us_english", "")
        w.EnvChange(4, packetSize.ToString(), "4096")
        Dim ack As New TokenWriter
        ack.Byte(1)
        ack.UIntBE(Math.Min(version, &H74000004UI))
        ack.BVarchar("Microsoft SQL Server")
        ack.Bytes({16, 0, 3, &HE8})
        w.Byte(&HAD) : w.WithLength(ack)
        w.Done(&HFD, 0, 0, 0)
        Send(w)
    End Sub

    Private Shared Function LoginText(m As Byte(), at As Integer) As String
        Dim offset = BitConverter.ToUInt16(m, at), length = BitConverter.ToUInt16(m, at + 2)
        Return Encoding.Unicode.GetString(m, offset, length * 2)
    End Function

    Private Sub SqlBatch(m As Byte())
        Dim r As New TdsReader(m)
        r.SkipHeaders()
        Dim sql = Encoding.Unicode.GetString(m, r.Pos, m.Length - r.Pos)
        Dim w As New TokenWriter
        Dim results As New List(Of Result)
        Dim failure As SqlError = Nothing
        Try
            db.Execute(sql, New Dictionary(Of String, Object), results)
        Catch ex As SqlError
            failure = ex
        End Try
        failure = If(WriteResults(w, results, &HFD, failure IsNot Nothing), failure)
        If failure IsNot Nothing Then
            w.ErrorToken(failure.Number, failure.Message, 16)
            w.Done(&HFD, 2, 0, 0)
        Else
            Dim last = results.LastOrDefault()
            w.Done(&HFD, If(last IsNot Nothing AndAlso last.Count >= 0, &H10, 0), CurCmd(last), If(last Is Nothing, 0, Math.Max(last.Count, 0)))
        End If
        Send(w)
    End Sub

    ' RPC: sp_executesql @stmt, @params, @p1, @p2...; several calls may come in one request
    Private Sub Rpc(m As Byte())
        Dim r As New TdsReader(m)
        r.SkipHeaders()
        Dim w As New TokenWriter
        While Not r.AtEnd
            Dim nameLength = r.U16()
            Dim proc = If(nameLength = &HFFFF, If(r.U16() = 10, "sp_executesql", "?"), r.Text(nameLength))
            r.U16()
            Dim args As New List(Of KeyValuePair(Of String, Object))
            While Not r.AtEnd AndAlso r.Peek() <> &HFF AndAlso r.Peek() <> &H80
                Dim name = r.Text(r.Byte())
                ' Each parameter's status byte, which marks an output parameter, is skipped, and
                ' only a return status of 0 follows. SQL Server would send each output parameter
                ' back in a RETURNVALUE token.
                r.Byte()
                args.Add(New KeyValuePair(Of String, Object)(name, r.Value(r.TypeInfo())))
            End While
            If Not r.AtEnd Then r.Byte()
            Dim status = If(r.AtEnd, 0, 1)
            Dim results As New List(Of Result)
            Dim failure As SqlError = Nothing
            Try
                ' Only sp_executesql runs here. SQL Server runs any stored procedure, including
                ' sp_prepare and sp_execute, which clients use for prepared statements.
                If Not proc.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then Throw New SqlError(2812, "Could not find stored procedure '" & proc & "'.")
                Dim parameters As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
                For Each a In args.Skip(2)
                    parameters(a.Key) = a.Value
                Next
                db.Execute(CStr(args(0).Value), parameters, results)
            Catch ex As SqlError
                failure = ex
            End Try
            failure = If(WriteResults(w, results, &HFF, True), failure)
            If failure IsNot Nothing Then
                w.ErrorToken(failure.Number, failure.Message, 16)
                w.Done(&HFE, status Or 2, 0, 0)
            Else
                w.Byte(&H79) : w.Int(0)
                w.Done(&HFE, status, 0, 0)
            End If
        End While
        Send(w)
    End Sub

    ' Transaction manager: begin (5), commit (7), rollback (8), answered with the ENVCHANGE of the transaction
    Private Sub TransactionManager(m As Byte())
        Dim r As New TdsReader(m)
        r.SkipHeaders()
        Dim w As New TokenWriter
        Try
            ' Only begin, commit and rollback are handled, and the isolation level sent with a
            ' begin request is not read. Any other request, such as a save point (9), gets a bare
            ' DONE and changes nothing, where SQL Server acts on it.
            Select Case r.U16()
                Case 5
                    db.Execute("BEGIN TRANSACTION", New Dictionary(Of String, Object))
                    transaction += 1
                    w.EnvChange(8, BitConverter.GetBytes(transaction), New Byte() {})
                Case 7
                    db.Execute("COMMIT", New Dictionary(Of String, Object))
                    w.EnvChange(9, New Byte() {}, BitConverter.GetBytes(transaction))
                Case 8
                    db.Execute("ROLLBACK", New Dictionary(Of String, Object))
                    w.EnvChange(10, New Byte() {}, BitConverter.GetBytes(transaction))
            End Select
            w.Done(&HFD, 0, 0, 0)
        Catch ex As SqlError
            w.ErrorToken(ex.Number, ex.Message, 16)
            w.Done(&HFD, 2, 0, 0)
        End Try
        Send(w)
    End Sub

    ' Each statement's rows and its DONE (with all = False the last DONE is left to the caller);
    ' a value that does not convert to its column's type ends the answer with that error
    Private Function WriteResults(w As TokenWriter, results As List(Of Result), doneToken As Byte, all As Boolean) As SqlError
        For k = 0 To results.Count - 1
            Dim res = results(k)
            Dim part As New TokenWriter
            Try
                If res.HasRows Then
                    part.ColMetadata(res)
                    For Each row In res.Rows
                        part.Row(res, row)
                    Next
                End If
            Catch ex As SqlError
                Return ex
            End Try
            w.Bytes(part.ToArray())
            If all OrElse k < results.Count - 1 Then w.Done(doneToken, 1 Or If(res.Count >= 0, &H10, 0), CurCmd(res), Math.Max(res.Count, 0))
        Next
        Return Nothing
    End Function

    Private Shared Function CurCmd(res As Result) As Integer
        If res Is Nothing Then Return 0
        Select Case res.Verb
            Case "SELECT" : Return &HC1
            Case "INSERT" : Return &HC3
            Case "DELETE" : Return &HC4
            Case "UPDATE" : Return &HC5
        End Select
        Return 0
    End Function
End Class

' Reads a request: little-endian numbers, UCS-2 text, parameter types and values
Public Class TdsReader
    ' varchar values come in the code page of the collation, 1252
    Private Shared ReadOnly Ansi As Encoding = CodePagesEncodingProvider.Instance.GetEncoding(1252)
    Private ReadOnly b As Byte()
    Public Pos As Integer

    Public Sub New(b As Byte())
        Me.b = b
    End Sub

    Public ReadOnly Property AtEnd As Boolean
        Get
            Return Pos >= b.Length
        End Get
    End Property

    Public Function Peek() As Byte
        Return b(Pos)
    End Function

    Public Function [Byte]() As Byte
        Pos += 1
        Return b(Pos - 1)
    End Function

    Public Function U16() As Integer
        Pos += 2
        Return BitConverter.ToUInt16(b, Pos - 2)
    End Function

    Public Function Bytes(n As Integer) As Byte()
        Dim r(n - 1) As Byte
        Array.Copy(b, Pos, r, 0, n)
        Pos += n
        Return r
    End Function

    Public Function Text(chars As Integer) As String
        Return Encoding.Unicode.GetString(Bytes(chars * 2))
    End Function

    ' ALL_HEADERS (transaction descriptor...): skipped
    Public Sub SkipHeaders()
        Pos += BitConverter.ToInt32(b, Pos)
    End Sub

    ' TYPE_INFO of a parameter: type, maximum length, precision, scale
    Public Function TypeInfo() As Integer()
        Dim type As Integer = [Byte]()
        Select Case type
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24 : Return {type, [Byte]()}
            Case &H6A, &H6C : Return {type, [Byte](), [Byte](), [Byte]()}
            Case &H29, &H2A, &H2B : Return {type, 0, 0, [Byte]()}
            Case &HA7, &HAF, &HE7, &HEF : Dim n = U16() : Bytes(5) : Return {type, n}
            Case &HA5, &HAD : Return {type, U16()}
            Case &H23, &H63 : Dim n = BitConverter.ToInt32(Bytes(4), 0) : Bytes(5) : Return {type, n}
            Case &H22 : Return {type, BitConverter.ToInt32(Bytes(4), 0)}
        End Select
        Return {type}
    End Function

    ' A parameter's value as SQLite keeps it: Long, Double, String (dates as ISO text), Byte() or Nothing
    Public Function Value(ti As Integer()) As Object
        Dim type = ti(0)
        Dim length As Integer
        Select Case type
            Case &H1F : Return Nothing
            Case &H30, &H32 : length = 1
            Case &H34 : length = 2
            Case &H38, &H3B, &H3A, &H7A : length = 4
            Case &H7F, &H3E, &H3C, &H3D : length = 8
            Case &HA7, &HAF, &HE7, &HEF, &HA5, &HAD
                Dim data As Byte()
                If ti(1) = &HFFFF Then
                    data = Plp()
                Else
                    length = U16()
                    data = If(length = &HFFFF, Nothing, Bytes(length))
                End If
                If data Is Nothing Then Return Nothing
                If type = &HA5 OrElse type = &HAD Then Return data
                Return If(type = &HE7 OrElse type = &HEF, Encoding.Unicode.GetString(data), Ansi.GetString(data))
            Case &H23, &H63, &H22
                length = BitConverter.ToInt32(Bytes(4), 0)
                If length = -1 Then Return Nothing
                Dim data = Bytes(length)
                Return If(type = &H22, CObj(data), If(type = &H63, Encoding.Unicode.GetString(data), Ansi.GetString(data)))
            Case Else
                length = [Byte]()
                If length = 0 Then Return Nothing
        End Select
        Dim v = Bytes(length)
        Select Case type
            Case &H30, &H32, &H34, &H38, &H7F, &H26, &H68
                Dim wide(7) As Byte
                Array.Copy(v, wide, length)
                Dim n = BitConverter.ToInt64(wide, 0)
                If length > 1 AndAlso length < 8 AndAlso (v(length - 1) And &H80) <> 0 Then n -= 1L << (length * 8)   ' tinyint (1 byte) has no sign
                Return If(type = &H68 OrElse type = &H32, If(n <> 0, 1L, 0L), n)
            Case &H3B, &H3E, &H6D
                Return If(length = 4, CDbl(BitConverter.ToSingle(v, 0)), BitConverter.ToDouble(v, 0))
            Case &H3C, &H7A, &H6E
                If length = 4 Then Return BitConverter.ToInt32(v, 0) / 10000.0
                Return CDbl((CLng(BitConverter.ToInt32(v, 0)) << 32 Or BitConverter.ToUInt32(v, 4)) / 10000D)
            Case &H3D, &H3A, &H6F
                If length = 4 Then Return Translate.IsoDate(New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(v, 0)).AddMinutes(BitConverter.ToUInt16(v, 2)))
                Return Translate.IsoDate(New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(v, 0)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(v, 4) * 10 / 3.0)))
            Case &H6A, &H6C
                Dim magnitude = New BigInteger(v.Skip(1).Concat({CByte(0)}).ToArray())
                Dim d = CDec(magnitude) / CDec(Math.Pow(10, ti(3)))
                Return CDbl(If(v(0) = 1, d, -d))
            Case &H28
                Return Translate.IsoDate(New DateTime(1, 1, 1).AddDays(v(0) Or v(1) << 8 Or v(2) << 16))
            Case &H2A
                Dim t(7) As Byte
                Array.Copy(v, t, length - 3)
                Dim days = v(length - 3) Or v(length - 2) << 8 Or v(length - 1) << 16
                Return Translate.IsoDate(New DateTime(1, 1, 1).AddDays(days).AddTicks(BitConverter.ToInt64(t, 0) * CLng(Math.Pow(10, 7 - ti(3)))))
            Case &H24
                Return New Guid(v).ToString()
        End Select
        ' Types whose TYPE_INFO is read above but which have no case here, such as time (0x29) and
        ' datetimeoffset (0x2B), throw error 8016, though SQL Server accepts such parameters.
        Throw New SqlError(8016, "The parameter type &H" & Hex(type) & " is not supported here.")
    End Function

    ' A PLP value: total length, then chunks up to a chunk of length 0
    Private Function Plp() As Byte()
        Dim total = BitConverter.ToUInt64(Bytes(8), 0)
        If total = &HFFFFFFFFFFFFFFFFUL Then Return Nothing
        Dim data As New MemoryStream
        Do
            Dim n = BitConverter.ToInt32(Bytes(4), 0)
            If n = 0 Then Exit Do
            data.Write(Bytes(n), 0, n)
        Loop
        Return data.ToArray()
    End Function
End Class

' Writes the tokens of an answer
Public Class TokenWriter
    ' SQL_Latin1_General_CP1_CI_AS
    Public Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}
    Private ReadOnly ms As New MemoryStream
    Private ReadOnly w As New BinaryWriter(ms)

    Public Function ToArray() As Byte()
        w.Flush()
        Return ms.ToArray()
    End Function

    Public Sub [Byte](b As Integer)
        w.Write(CByte(b))
    End Sub
    Public Sub Bytes(b As Byte())
        w.Write(b)
    End Sub
    Public Sub U16(n As Integer)
        w.Write(CUShort(n))
    End Sub
    Public Sub UShortBE(n As Integer)
        w.Write(CByte(n >> 8)) : w.Write(CByte(n And 255))
    End Sub
    Public Sub UIntBE(n As UInteger)
        Dim b = BitConverter.GetBytes(n)
        Array.Reverse(b)
        w.Write(b)
    End Sub
    Public Sub Int(n As Integer)
        w.Write(n)
    End Sub
    Public Sub BVarchar(s As String)
        w.Write(CByte(s.Length)) : w.Write(Encoding.Unicode.GetBytes(s))
    End Sub
    Public Sub UsVarchar(s As String)
        w.Write(CUShort(s.Length)) : w.Write(Encoding.Unicode.GetBytes(s))
    End Sub
    Public Sub WithLength(inner As TokenWriter)
        Dim data = inner.ToArray()
        U16(data.Length) : w.Write(data)
    End Sub

    Public Sub EnvChange(type As Integer, newValue As String, oldValue As String)
        Dim e As New TokenWriter
        e.Byte(type) : e.BVarchar(newValue) : e.BVarchar(oldValue)
        [Byte](&HE3) : WithLength(e)
    End Sub
    Public Sub EnvChange(type As Integer, newValue As Byte(), oldValue As Byte())
        Dim e As New TokenWriter
        e.Byte(type) : e.Byte(newValue.Length) : e.Bytes(newValue) : e.Byte(oldValue.Length) : e.Bytes(oldValue)
        [Byte](&HE3) : WithLength(e)
    End Sub

    Public Sub Done(token As Integer, status As Integer, curCmd As Integer, count As Long)
        [Byte](token) : U16(status) : U16(curCmd) : w.Write(count)
    End Sub

    Public Sub ErrorToken(number As Integer, message As String, severity As Integer)
        Dim e As New TokenWriter
        e.Int(number) : e.Byte(1) : e.Byte(severity)
        ' The state is always 1, the procedure name is empty and the line number is 1, while SQL
        ' Server reports the line of the failing statement within the batch.
        e.UsVarchar(message) : e.BVarchar(Environment.MachineName) : e.BVarchar("") : e.Int(1)
        [Byte](&HAA) : WithLength(e)
    End Sub

    Public Sub ColMetadata(res As Result)
        [Byte](&H81) : U16(res.Names.Count)
        For i = 0 To res.Names.Count - 1
            Dim t = res.Types(i)
            ' Every column is sent as nullable with user type 0, where SQL Server clears the
            ' nullable flag for a column declared NOT NULL and sets flags such as identity.
            w.Write(0) : U16(1)
            Select Case t.Name
                Case "int" : [Byte](&H26) : [Byte](4)
                Case "bigint" : [Byte](&H26) : [Byte](8)
                Case "smallint" : [Byte](&H26) : [Byte](2)
                Case "tinyint" : [Byte](&H26) : [Byte](1)
                Case "bit" : [Byte](&H68) : [Byte](1)
                Case "decimal" : [Byte](&H6A) : [Byte](1 + DecimalSize(t)) : [Byte](t.Precision) : [Byte](t.Scale)
                Case "float" : [Byte](&H6D) : [Byte](8)
                Case "real" : [Byte](&H6D) : [Byte](4)
                Case "datetime" : [Byte](&H6F) : [Byte](8)
                Case "smalldatetime" : [Byte](&H6F) : [Byte](4)
                Case "varbinary" : [Byte](&HA5) : U16(If(IsMax(t), &HFFFF, t.Length))
                Case Else : [Byte](&HE7) : U16(If(IsMax(t), &HFFFF, t.Length * 2)) : Bytes(Collation)
            End Select
            BVarchar(res.Names(i))
        Next
    End Sub

    Private Shared Function IsMax(t As SqlType) As Boolean
        Return t.Length <= 0 OrElse (t.Name = "varbinary" AndAlso t.Length > 8000) OrElse (t.Name = "nvarchar" AndAlso t.Length > 4000)
    End Function

    Private Shared Function DecimalSize(t As SqlType) As Integer
        Return If(t.Precision <= 9, 4, If(t.Precision <= 19, 8, If(t.Precision <= 28, 12, 16)))
    End Function

    ' One row: each value converted from what SQLite holds to its column's type
    Public Sub Row(res As Result, values As Object())
        [Byte](&HD1)
        For i = 0 To values.Length - 1
            Dim t = res.Types(i)
            Dim v = values(i)
            Dim isNull = v Is Nothing OrElse v Is DBNull.Value
            Select Case t.Name
                Case "int", "bigint", "smallint", "tinyint"
                    Dim size = If(t.Name = "int", 4, If(t.Name = "bigint", 8, If(t.Name = "smallint", 2, 1)))
                    If isNull Then [Byte](0) : Continue For
                    [Byte](size)
                    Bytes(BitConverter.GetBytes(ToLong(v)).Take(size).ToArray())
                Case "bit"
                    If isNull Then [Byte](0) : Continue For
                    [Byte](1) : [Byte](If(ToBit(v), 1, 0))
                Case "decimal"
                    If isNull Then [Byte](0) : Continue For
                    Dim d = Math.Round(ToDecimal(v), t.Scale, MidpointRounding.AwayFromZero)
                    Dim scaled = BigInteger.Abs(New BigInteger(d * CDec(Math.Pow(10, t.Scale))))
                    Dim size = DecimalSize(t)
                    Dim magnitude(size - 1) As Byte
                    Dim b = scaled.ToByteArray()
                    Array.Copy(b, magnitude, Math.Min(b.Length, size))
                    [Byte](size + 1) : [Byte](If(d >= 0, 1, 0)) : Bytes(magnitude)
                Case "float", "real"
                    If isNull Then [Byte](0) : Continue For
                    Dim x = If(TypeOf v Is String, Double.Parse(CStr(v), Globalization.CultureInfo.InvariantCulture), Convert.ToDouble(v))
                    If t.Name = "real" Then [Byte](4) : w.Write(CSng(x)) Else [Byte](8) : w.Write(x)
                Case "datetime", "smalldatetime"
                    If isNull Then [Byte](0) : Continue For
                    Dim d = Database.ToDate(v)
                    Dim days = (d.Date - New DateTime(1900, 1, 1)).Days
                    If t.Name = "smalldatetime" Then
                        Dim minutes = CInt(Math.Round(d.TimeOfDay.TotalMinutes))
                        [Byte](4) : U16(days) : U16(minutes)
                    Else
                        Dim ticks = CLng(Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3))
                        If ticks >= 300L * 86400 Then days += 1 : ticks = 0
                        [Byte](8) : w.Write(days) : w.Write(CUInt(ticks))
                    End If
                Case Else
                    Dim data As Byte() = Nothing
                    If Not isNull Then
                        If t.Name = "varbinary" Then
                            data = If(TypeOf v Is Byte(), DirectCast(v, Byte()), Encoding.Unicode.GetBytes(v.ToString()))
                        Else
                            data = Encoding.Unicode.GetBytes(ToText(v))
                        End If
                    End If
                    If IsMax(t) Then
                        If data Is Nothing Then w.Write(&HFFFFFFFFFFFFFFFFUL) : Continue For
                        w.Write(CULng(data.Length))
                        If data.Length > 0 Then w.Write(data.Length) : w.Write(data)
                        w.Write(0)
                    Else
                        If data Is Nothing Then U16(&HFFFF) : Continue For
                        U16(data.Length) : w.Write(data)
                    End If
            End Select
        Next
    End Sub

    Private Shared Function ToLong(v As Object) As Long
        If TypeOf v Is Long Then Return CLng(v)
        If TypeOf v Is Double Then Return CLng(Math.Truncate(CDbl(v)))
        Dim n As Decimal
        If Decimal.TryParse(v.ToString().Trim(), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, n) Then Return CLng(Math.Truncate(n))
        Throw New SqlError(245, "Conversion failed when converting the nvarchar value '" & v.ToString() & "' to data type int.")
    End Function

    Private Shared Function ToBit(v As Object) As Boolean
        If TypeOf v Is String Then
            Dim s = CStr(v).Trim()
            If s.Equals("true", StringComparison.OrdinalIgnoreCase) Then Return True
            If s.Equals("false", StringComparison.OrdinalIgnoreCase) Then Return False
        End If
        Return ToLong(v) <> 0
    End Function

    Private Shared Function ToDecimal(v As Object) As Decimal
        If TypeOf v Is Long Then Return CLng(v)
        If TypeOf v Is Double Then Return CDec(CDbl(v))
        Dim n As Decimal
        If Decimal.TryParse(v.ToString().Trim(), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, n) Then Return n
        Throw New SqlError(8114, "Error converting data type nvarchar to numeric.")
    End Function

    Private Shared Function ToText(v As Object) As String
        If TypeOf v Is Double Then Return CDec(CDbl(v)).ToString(Globalization.CultureInfo.InvariantCulture)
        If TypeOf v Is Byte() Then Return Encoding.Unicode.GetString(DirectCast(v, Byte()))
        Return Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)
    End Function
End Class
