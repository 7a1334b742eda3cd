' Part of the SQL Server stand-in (stubs/SqlServer): the TDS 7.4 tokens it writes and reads.
' Not SQL Server's code; written from the protocol's published description.

''' <summary>Builds the tokens of one server reply, then sends them as TDS packets.</summary>
Public Class TdsWriter
    Public ReadOnly Buf As New MemoryStream

    Public Sub U8(v As Integer)
        Buf.WriteByte(CByte(v And &HFF))
    End Sub
    Public Sub U16(v As Integer)
        Bytes(BitConverter.GetBytes(CUShort(v And &HFFFF)))
    End Sub
    Public Sub U32(v As Long)
        Bytes(BitConverter.GetBytes(CUInt(v And &HFFFFFFFFL)))
    End Sub
    Public Sub U64(v As Long)
        Bytes(BitConverter.GetBytes(v))
    End Sub
    Public Sub Bytes(b As Byte())
        Buf.Write(b, 0, b.Length)
    End Sub
    ''' <summary>A string with a one-byte character count.</summary>
    Public Sub BVarchar(s As String)
        U8(s.Length) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub
    ''' <summary>A string with a two-byte character count.</summary>
    Public Sub UsVarchar(s As String)
        U16(s.Length) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub

    Public Sub EnvChange(type As Integer, newValue As Byte(), oldValue As Byte())
        U8(&HE3) : U16(3 + newValue.Length + oldValue.Length)
        U8(type)
        U8(newValue.Length) : Bytes(newValue)
        U8(oldValue.Length) : Bytes(oldValue)
    End Sub
    Public Sub EnvChange(type As Integer, newValue As String, oldValue As String)
        Dim n = Encoding.Unicode.GetBytes(newValue), o = Encoding.Unicode.GetBytes(oldValue)
        U8(&HE3) : U16(3 + n.Length + o.Length)
        U8(type)
        U8(newValue.Length) : Bytes(n)
        U8(oldValue.Length) : Bytes(o)
    End Sub

    Public Sub LoginAck()
        Dim name = Encoding.Unicode.GetBytes("Microsoft SQL Server")
        U8(&HAD) : U16(1 + 4 + 1 + name.Length + 4)
        U8(1)
        Bytes({&H74, 0, 0, 4})
        U8(name.Length \ 2) : Bytes(name)
        ' This stub always sends the fixed product name and version 12.0.0.0. A real server
        ' reports its own build here.
        Bytes({12, 0, 0, 0})
    End Sub

    Public Const DONE_MORE = &H1, DONE_ERROR = &H2, DONE_COUNT = &H10, DONE_ATTN = &H20
    Public Sub Done(status As Integer, curCmd As Integer, count As Long)
        U8(&HFD) : U16(status) : U16(curCmd) : U64(count)
    End Sub

    Public Sub [Error](number As Integer, message As String)
        Dim m = Encoding.Unicode.GetBytes(message)
        U8(&HAA) : U16(4 + 1 + 1 + 2 + m.Length + 1 + 1 + 4)
        ' In this stub every error goes out with state 1, class 16, an empty server and procedure
        ' name and line number 1, whatever failed. A real server sets these for each error.
        U32(number) : U8(1) : U8(16)
        U16(message.Length) : Bytes(m)
        U8(0) : U8(0) : U32(1)
    End Sub

    ''' <summary>Sends the reply as packets of type 4 (tabular result) of at most size bytes.</summary>
    Public Sub Send(s As Stream, size As Integer, Optional type As Byte = 4)
        Dim data = Buf.ToArray()
        Dim pos = 0, id = 1
        Do
            Dim n = Math.Min(size - 8, data.Length - pos)
            Dim last = pos + n >= data.Length
            ' The SPID and window bytes of each packet header stay 0 in this stub. A real server
            ' puts the session's id in the SPID bytes.
            Dim h As Byte() = {type, If(last, 1, 0), CByte((n + 8) >> 8), CByte((n + 8) And &HFF), 0, 0, CByte(id And &HFF), 0}
            s.Write(h, 0, 8)
            s.Write(data, pos, n)
            pos += n : id += 1
            If last Then Exit Do
        Loop
        s.Flush()
        Buf.SetLength(0)
    End Sub
End Class

''' <summary>Reads the fields of a client message.</summary>
Public Class TdsReader
    Public ReadOnly Data As Byte()
    Public Pos As Integer
    Sub New(data As Byte())
        Me.Data = data
    End Sub
    Public Function U8() As Integer
        Pos += 1 : Return Data(Pos - 1)
    End Function
    Public Function U16() As Integer
        Pos += 2 : Return BitConverter.ToUInt16(Data, Pos - 2)
    End Function
    Public Function I32() As Integer
        Pos += 4 : Return BitConverter.ToInt32(Data, Pos - 4)
    End Function
    Public Function I64() As Long
        Pos += 8 : Return BitConverter.ToInt64(Data, Pos - 8)
    End Function
    Public Function Take(n As Integer) As Byte()
        Dim b(n - 1) As Byte
        Array.Copy(Data, Pos, b, 0, n)
        Pos += n
        Return b
    End Function
    Public Function Chars(n As Integer) As String
        Pos += n * 2 : Return Encoding.Unicode.GetString(Data, Pos - n * 2, n * 2)
    End Function
    ''' <summary>Skips ALL_HEADERS and returns the transaction descriptor it carries, or 0.</summary>
    Public Function AllHeaders() As Long
        Dim start = Pos, total = I32(), tran As Long = 0
        Do While Pos < start + total
            Dim hStart = Pos, len = I32(), type = U16()
            If type = 2 Then tran = I64()
            Pos = hStart + len
        Loop
        Pos = start + total
        Return tran
    End Function
End Class
