' Part of the SQL Server stand-in (stubs/SqlServer): one client connection. It answers
' PRELOGIN, LOGIN7, SQL batches, sp_executesql RPCs and transaction-manager requests, and runs
' each statement on its own PostgreSQL connection.
Imports System.Net.Sockets
Imports NpgsqlTypes

Public Class Session
    Private ReadOnly client As TcpClient
    Private ReadOnly net As NetworkStream
    Private pg As NpgsqlConnection
    Private packetSize As Integer = 4096
    Private inTran As Boolean
    Private tranId As Long
    Private Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Sub New(c As TcpClient)
        client = c
        net = c.GetStream()
    End Sub

    Public Sub Run()
        Try
            Do
                Dim type As Byte
                Dim data = ReadMessage(type)
                If data Is Nothing Then Exit Do
                Dim w As New TdsWriter
                Select Case type
                    Case &H12 : Prelogin(w) : w.Send(net, packetSize) : Continue Do
                    Case &H10 : Login(New TdsReader(data), w)
                    Case &H1
                        Dim r As New TdsReader(data)
                        r.AllHeaders()
                        Execute(r.Chars((data.Length - r.Pos) \ 2), Nothing, w)
                    Case &H3 : Rpc(New TdsReader(data), w)
                    Case &HE : TransactionRequest(New TdsReader(data), w)
                    Case &H6 : w.Done(TdsWriter.DONE_ATTN, 0, 0)
                    Case Else : w.Error(50000, "Unsupported request " & type) : w.Done(TdsWriter.DONE_ERROR, 0, 0)
                End Select
                w.Send(net, packetSize)
            Loop
        Catch ex As IOException
        Catch ex As SocketException
        Finally
            If pg IsNot Nothing Then pg.Dispose()
            client.Close()
        End Try
    End Sub

    ''' <summary>Reads packets up to the end-of-message flag; Nothing when the client has gone.</summary>
    Private Function ReadMessage(ByRef type As Byte) As Byte()
        Dim body As New MemoryStream
        Dim h(7) As Byte
        Do
            If Not ReadFull(h, 8) Then Return Nothing
            type = h(0)
            Dim len = (CInt(h(2)) << 8) Or h(3)
            Dim p(len - 9) As Byte
            If len > 8 AndAlso Not ReadFull(p, len - 8) Then Return Nothing
            body.Write(p, 0, len - 8)
            If (h(1) And 1) = 1 Then Return body.ToArray()
        Loop
    End Function
    Private Function ReadFull(b As Byte(), n As Integer) As Boolean
        Dim got = 0
        Do While got < n
            Dim k = net.Read(b, got, n - got)
            If k = 0 Then Return False
            got += k
        Loop
        Return True
    End Function

    ''' <summary>Version, and no encryption: the login and everything after go in the clear.</summary>
    Private Sub Prelogin(w As TdsWriter)
        Dim opts = {(0, New Byte() {12, 0, 0, 0, 0, 0}), (1, New Byte() {2}), (2, New Byte() {0}), (3, New Byte() {0, 0, 0, 0}), (4, New Byte() {0})}
        Dim offset = opts.Length * 5 + 1
        For Each o In opts
            w.U8(o.Item1) : w.U8(offset >> 8) : w.U8(offset And &HFF) : w.U8(0) : w.U8(o.Item2.Length)
            offset += o.Item2.Length
        Next
        w.U8(&HFF)
        For Each o In opts
            w.Bytes(o.Item2)
        Next
    End Sub

    ''' <summary>Accepts any login: opens the PostgreSQL session, reports database and packet size.</summary>
    Private Sub Login(r As TdsReader, w As TdsWriter)
        ' The user name and password in the login record are never read, so any credentials are
        ' accepted, unlike SQL Server, which rejects an unknown login.
        r.Pos = 8
        Dim size = r.I32()
        r.Pos = 68
        Dim ib = r.U16(), cch = r.U16()
        r.Pos = ib
        Dim db = r.Chars(cch)
        pg = New NpgsqlConnection(Program.PgConnString)
        pg.Open()
        ' An empty database name gets a fixed name here, whereas SQL Server would use the login's
        ' default database.
        w.EnvChange(1, If(db = "", "velderix", db), "master")
        w.EnvChange(7, Collation, New Byte() {})
        w.LoginAck()
        w.EnvChange(4, size.ToString(), packetSize.ToString())
        w.Done(0, 0, 0)
        packetSize = size
    End Sub

    Private Sub Exec(sql As String)
        Using c As New NpgsqlCommand(sql, pg)
            c.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Begin, commit and roll back a PostgreSQL transaction, with the ENVCHANGE that tells SqlClient
    ''' the transaction descriptor.
    ''' </summary>
    Private Sub TransactionRequest(r As TdsReader, w As TdsWriter)
        r.AllHeaders()
        Dim req = r.U16()
        Select Case req
            Case 5
                ' The isolation level after the request type is not read, so every transaction
                ' runs at PostgreSQL's default level, whereas SQL Server applies the requested
                ' one.
                If Not inTran Then Exec("BEGIN")
                inTran = True
                tranId += 1
                w.EnvChange(8, BitConverter.GetBytes(tranId), New Byte() {})
            Case 7, 8
                If inTran Then Exec(If(req = 7, "COMMIT", "ROLLBACK"))
                inTran = False
                w.EnvChange(If(req = 7, 9, 10), New Byte() {}, BitConverter.GetBytes(tranId))
            ' Requests such as saving or promoting a transaction get an error here, though SQL
            ' Server supports them.
            Case Else
                w.Error(50000, "Unsupported transaction request " & req)
                w.Done(TdsWriter.DONE_ERROR, 0, 0)
                Return
        End Select
        w.Done(0, 0, 0)
    End Sub

    ''' <summary>sp_executesql: the statement, its declarations, then the typed values.</summary>
    Private Sub Rpc(r As TdsReader, w As TdsWriter)
        r.AllHeaders()
        ' The procedure name or id is skipped, so every RPC is run as sp_executesql (first value
        ' the statement, third onward the parameters), whereas SQL Server calls the procedure
        ' named.
        Dim nameLen = r.U16()
        If nameLen = &HFFFF Then r.U16() Else r.Chars(nameLen)
        r.U16()
        Dim values As New List(Of (String, Object))
        Do While r.Pos < r.Data.Length
            Dim name = r.Chars(r.U8())
            ' Parameter status flags are skipped, so output parameters never get a value back,
            ' unlike SQL Server.
            r.U8()
            values.Add((name, ReadValue(r)))
        Loop
        Dim sql = CStr(values(0).Item2)
        Execute(sql, values.Skip(2).ToList(), w)
    End Sub

    Private Shared Function ReadValue(r As TdsReader) As Object
        Dim type = r.U8()
        Select Case type
            Case &H26, &H68, &H6D, &H6F ' INTN, BITN, FLTN, DATETIMN
                r.U8()
                Dim n = r.U8()
                If n = 0 Then Return DBNull.Value
                Dim b = r.Take(n)
                Select Case type
                    Case &H68 : Return b(0) <> 0
                    Case &H6D : Return If(n = 8, BitConverter.ToDouble(b, 0), CDbl(BitConverter.ToSingle(b, 0)))
                    Case &H6F
                        If n = 4 Then Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(b, 0)).AddMinutes(BitConverter.ToUInt16(b, 2))
                        Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(b, 0)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(b, 4) * 10 / 3.0))
                    Case Else
                        Select Case n
                            Case 1 : Return CInt(b(0))
                            Case 2 : Return CInt(BitConverter.ToInt16(b, 0))
                            Case 4 : Return BitConverter.ToInt32(b, 0)
                            Case Else : Return BitConverter.ToInt64(b, 0)
                        End Select
                End Select
            Case &H6A, &H6C ' DECIMALN, NUMERICN
                r.U8() : r.U8()
                Dim scale = r.U8()
                Dim n = r.U8()
                If n = 0 Then Return DBNull.Value
                Dim sign = r.U8()
                Dim mag = New System.Numerics.BigInteger(r.Take(n - 1).Concat({CByte(0)}).ToArray())
                Dim d = CDec(mag) / CDec(Math.Pow(10, scale))
                Return If(sign = 1, d, -d)
            Case &H28 ' DATEN
                Dim n = r.U8()
                If n = 0 Then Return DBNull.Value
                Dim b = r.Take(3)
                Return New DateTime(1, 1, 1).AddDays(b(0) Or (CInt(b(1)) << 8) Or (CInt(b(2)) << 16))
            Case &HE7, &HEF, &HA7, &HAF ' NVARCHAR, NCHAR, VARCHAR, CHAR
                Dim max = r.U16()
                r.Take(5)
                Dim wide = type = &HE7 OrElse type = &HEF
                If max = &HFFFF Then
                    Dim total = r.I64()
                    If total = -1 Then Return DBNull.Value
                    Dim ms As New MemoryStream
                    Do
                        Dim c = r.I32()
                        If c = 0 Then Exit Do
                        Dim part = r.Take(c)
                        ms.Write(part, 0, c)
                    Loop
                    Return If(wide, Encoding.Unicode, Encoding.UTF8).GetString(ms.ToArray())
                End If
                Dim len = r.U16()
                If len = &HFFFF Then Return DBNull.Value
                Return If(wide, Encoding.Unicode, Encoding.UTF8).GetString(r.Take(len))
            Case Else
                Throw New NotSupportedException("parameter type " & type)
        End Select
    End Function

    ''' <summary>
    ''' Runs one statement, under a savepoint inside a transaction so that a failure leaves the
    ''' transaction usable, as SQL Server does, and writes its rows or its count or its error.
    ''' </summary>
    Private Sub Execute(sql As String, values As List(Of (String, Object)), w As TdsWriter)
        Try
            If inTran Then Exec("SAVEPOINT s")
            Using cmd As New NpgsqlCommand(Translator.Translate(sql), pg)
                If values IsNot Nothing Then
                    For Each v In values
                        Dim p = cmd.Parameters.AddWithValue(v.Item1.TrimStart("@"c), v.Item2)
                        If TypeOf v.Item2 Is String OrElse v.Item2 Is DBNull.Value Then p.NpgsqlDbType = NpgsqlDbType.Unknown
                    Next
                End If
                Using rd = cmd.ExecuteReader()
                    ' Only the first result set is read, so a batch with several SELECTs returns
                    ' one, whereas SQL Server returns each.
                    If rd.FieldCount > 0 Then
                        Dim rows As New List(Of Object())
                        Do While rd.Read()
                            Dim vals(rd.FieldCount - 1) As Object
                            rd.GetValues(vals)
                            rows.Add(vals)
                        Loop
                        WriteRows(rd, rows, w)
                        w.Done(TdsWriter.DONE_COUNT, &HC1, rows.Count)
                    ElseIf rd.RecordsAffected >= 0 Then
                        w.Done(TdsWriter.DONE_COUNT, &HC3, rd.RecordsAffected)
                    Else
                        w.Done(0, 0, 0)
                    End If
                End Using
            End Using
            If inTran Then Exec("RELEASE SAVEPOINT s")
        Catch ex As Exception
            w.Buf.SetLength(0)
            If inTran Then Exec("ROLLBACK TO SAVEPOINT s")
            Dim pe = TryCast(ex, PostgresException)
            ' Every failure is reported as error 50000, so code that checks SQL Server error
            ' numbers never sees them.
            w.Error(50000, If(pe IsNot Nothing, pe.MessageText, ex.Message))
            w.Done(TdsWriter.DONE_ERROR, 0, 0)
        End Try
    End Sub

    ''' <summary>COLMETADATA from PostgreSQL's result types, then one ROW token a row.</summary>
    Private Shared Sub WriteRows(rd As NpgsqlDataReader, rows As List(Of Object()), w As TdsWriter)
        Dim n = rd.FieldCount
        Dim kinds(n - 1) As String, scales(n - 1) As Integer, wide(n - 1) As Boolean
        w.U8(&H81) : w.U16(n)
        For i = 0 To n - 1
            Dim t = rd.GetFieldType(i)
            Dim pgType = rd.GetDataTypeName(i)
            w.U32(0) : w.U16(1)
            If t Is GetType(Integer) Then
                kinds(i) = "i4" : w.U8(&H26) : w.U8(4)
            ElseIf t Is GetType(Short) Then
                kinds(i) = "i2" : w.U8(&H26) : w.U8(2)
            ElseIf t Is GetType(Long) Then
                kinds(i) = "i8" : w.U8(&H26) : w.U8(8)
            ElseIf t Is GetType(Boolean) Then
                kinds(i) = "bit" : w.U8(&H68) : w.U8(1)
            ElseIf t Is GetType(Double) OrElse t Is GetType(Single) Then
                kinds(i) = "float" : w.U8(&H6D) : w.U8(8)
            ElseIf t Is GetType(Decimal) Then
                kinds(i) = "dec"
                For Each row In rows
                    If TypeOf row(i) Is Decimal Then scales(i) = Math.Max(scales(i), CDec(row(i)).Scale)
                Next
                ' The scale is the largest among the returned values, capped at 10, rather than
                ' the declared scale SQL Server reports; values 1.5 and 2.125 give scale 3.
                scales(i) = Math.Min(scales(i), 10)
                w.U8(&H6A) : w.U8(17) : w.U8(38) : w.U8(scales(i))
            ElseIf pgType = "date" Then
                kinds(i) = "date" : w.U8(&H28)
            ElseIf t Is GetType(DateTime) Then
                kinds(i) = "datetime" : w.U8(&H6F) : w.U8(8)
            Else
                kinds(i) = "str"
                For Each row In rows
                    If row(i) IsNot DBNull.Value AndAlso row(i).ToString().Length > 4000 Then wide(i) = True
                Next
                w.U8(&HE7) : w.U16(If(wide(i), &HFFFF, 8000)) : w.Bytes(Collation)
            End If
            w.BVarchar(rd.GetName(i))
        Next
        For Each row In rows
            w.U8(&HD1)
            For i = 0 To n - 1
                Dim v = row(i)
                Dim isNull = v Is DBNull.Value OrElse v Is Nothing
                Select Case kinds(i)
                    Case "i2", "i4", "i8"
                        Dim size = If(kinds(i) = "i2", 2, If(kinds(i) = "i4", 4, 8))
                        If isNull Then w.U8(0) : Continue For
                        w.U8(size)
                        Dim b = BitConverter.GetBytes(CLng(v))
                        w.Buf.Write(b, 0, size)
                    Case "bit"
                        If isNull Then w.U8(0) Else w.U8(1) : w.U8(If(CBool(v), 1, 0))
                    Case "float"
                        If isNull Then w.U8(0) Else w.U8(8) : w.Bytes(BitConverter.GetBytes(CDbl(v)))
                    Case "dec"
                        If isNull Then w.U8(0) : Continue For
                        Dim d = Math.Round(CDec(v), scales(i))
                        Dim mag = New System.Numerics.BigInteger(Math.Abs(d) * CDec(Math.Pow(10, scales(i))))
                        Dim b = mag.ToByteArray()
                        Dim m(15) As Byte
                        Array.Copy(b, m, Math.Min(16, b.Length))
                        w.U8(17) : w.U8(If(d < 0, 0, 1)) : w.Bytes(m)
                    Case "date"
                        If isNull Then w.U8(0) : Continue For
                        Dim dt = If(TypeOf v Is DateOnly, CType(v, DateOnly).ToDateTime(TimeOnly.MinValue), CDate(v))
                        Dim days = CInt((dt.Date - New DateTime(1, 1, 1)).TotalDays)
                        w.U8(3) : w.U8(days) : w.U8(days >> 8) : w.U8(days >> 16)
                    Case "datetime"
                        If isNull Then w.U8(0) : Continue For
                        Dim dt = CDate(v)
                        w.U8(8)
                        w.U32(CInt((dt.Date - New DateTime(1900, 1, 1)).TotalDays))
                        w.U32(CLng(Math.Round(dt.TimeOfDay.TotalMilliseconds * 0.3)))
                    Case Else
                        Dim s = If(isNull, Nothing, If(TypeOf v Is DateOnly, CType(v, DateOnly).ToString("yyyy-MM-dd"), Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)))
                        If wide(i) Then
                            If s Is Nothing Then w.U64(-1) : Continue For
                            Dim b = Encoding.Unicode.GetBytes(s)
                            w.U64(b.Length)
                            If b.Length > 0 Then w.U32(b.Length) : w.Bytes(b)
                            w.U32(0)
                        ElseIf s Is Nothing Then
                            w.U16(&HFFFF)
                        Else
                            w.U16(s.Length * 2) : w.Bytes(Encoding.Unicode.GetBytes(s))
                        End If
                End Select
            Next
        Next
    End Sub
End Class
