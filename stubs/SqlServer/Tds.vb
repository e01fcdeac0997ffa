' Stand-in for SQL Server, which can't be had here: the TDS wire format (packets, the tokens the
' server sends, and the parameter values a client sends), as far as System.Data.SqlClient needs it.
Imports System.IO
Imports System.Net.Sockets
Imports System.Numerics
Imports System.Text

Namespace SqlServerStandIn

    ''' <summary>One client message (all packets up to end-of-message joined).</summary>
    Public Class TdsMessage
        Public Type As Byte
        Public Status As Byte      ' status of the first packet: 0x08/0x10 = reset connection
        Public Data As Byte()
    End Class

    ''' <summary>Reads client messages from and writes server messages to one socket.</summary>
    Public Class TdsChannel
        ''' <summary>
        ''' Outgoing messages are always cut into 4096-byte packets here, whereas SQL Server uses
        ''' the packet size agreed at login and announces it with an ENVCHANGE token.
        ''' </summary>
        Public Const PacketSize As Integer = 4096
        Private ReadOnly _stream As NetworkStream
        Private _packetId As Byte = 1

        Public Sub New(stream As NetworkStream)
            _stream = stream
        End Sub

        ''' <summary>Next whole message, or Nothing when the client has gone.</summary>
        Public Function ReadMessage() As TdsMessage
            Dim msg As TdsMessage = Nothing
            Dim body As New MemoryStream()
            Do
                Dim header = ReadExactly(8)
                If header Is Nothing Then Return Nothing
                Dim length = (CInt(header(2)) << 8) Or header(3)
                Dim payload = ReadExactly(length - 8)
                If payload Is Nothing Then Return Nothing
                If msg Is Nothing Then msg = New TdsMessage With {.Type = header(0), .Status = header(1)}
                body.Write(payload, 0, payload.Length)
                If (header(1) And 1) <> 0 Then Exit Do
            Loop
            msg.Data = body.ToArray()
            Return msg
        End Function

        Private Function ReadExactly(count As Integer) As Byte()
            Dim buf(count - 1) As Byte
            Dim done = 0
            While done < count
                Dim n = _stream.Read(buf, done, count - done)
                If n <= 0 Then Return Nothing
                done += n
            End While
            Return buf
        End Function

        ''' <summary>Sends a message as tabular-result packets (type 4) of at most PacketSize bytes.</summary>
        Public Sub Send(payload As Byte(), Optional type As Byte = 4)
            Dim offset = 0
            Do
                Dim chunk = Math.Min(PacketSize - 8, payload.Length - offset)
                Dim last = offset + chunk >= payload.Length
                Dim packet(chunk + 7) As Byte
                packet(0) = type
                packet(1) = If(last, CByte(1), CByte(0))
                packet(2) = CByte((chunk + 8) >> 8)
                packet(3) = CByte((chunk + 8) And &HFF)
                ' Every packet carries session id 51 here, whereas SQL Server puts the id of the
                ' connection's own session there.
                packet(5) = 51                         ' spid
                packet(6) = _packetId
                _packetId = CByte((_packetId + 1) Mod 256)
                Buffer.BlockCopy(payload, offset, packet, 8, chunk)
                _stream.Write(packet, 0, packet.Length)
                offset += chunk
                If last Then Exit Do
            Loop
        End Sub
    End Class

    ''' <summary>Little-endian reader over a message body.</summary>
    Public Class TdsReader
        Public ReadOnly Data As Byte()
        Public Pos As Integer

        Public Sub New(data As Byte(), Optional pos As Integer = 0)
            Me.Data = data
            Me.Pos = pos
        End Sub

        Public ReadOnly Property AtEnd As Boolean
            Get
                Return Pos >= Data.Length
            End Get
        End Property

        Public Function U8() As Byte
            Pos += 1
            Return Data(Pos - 1)
        End Function
        Public Function U16() As Integer
            Pos += 2
            Return BitConverter.ToUInt16(Data, Pos - 2)
        End Function
        Public Function I32() As Integer
            Pos += 4
            Return BitConverter.ToInt32(Data, Pos - 4)
        End Function
        Public Function U64() As ULong
            Pos += 8
            Return BitConverter.ToUInt64(Data, Pos - 8)
        End Function
        Public Function Bytes(count As Integer) As Byte()
            Dim b(count - 1) As Byte
            Buffer.BlockCopy(Data, Pos, b, 0, count)
            Pos += count
            Return b
        End Function
        Public Function Ucs2(chars As Integer) As String
            Pos += chars * 2
            Return Encoding.Unicode.GetString(Data, Pos - chars * 2, chars * 2)
        End Function

        ''' <summary>Skips ALL_HEADERS (TDS 7.2+) at the start of a batch, RPC or transaction request.</summary>
        Public Sub SkipAllHeaders()
            Dim total = BitConverter.ToInt32(Data, Pos)
            If total >= 4 AndAlso Pos + total <= Data.Length Then Pos += total
        End Sub

        ''' <summary>Reads a parameter's TYPE_INFO and value (the types System.Data.SqlClient sends).</summary>
        Public Function ReadTypedValue() As Object
            Dim type = U8()
            Select Case type
                Case &H1F                                                   ' NULLTYPE
                    Return DBNull.Value
                Case &H26, &H68, &H6D, &H6F, &H6E, &H24                     ' INTN BITN FLTN DATETIMN MONEYN GUID
                    U8()
                    Dim len = U8()
                    If len = 0 Then Return DBNull.Value
                    Dim b = Bytes(len)
                    Select Case type
                        Case &H26
                            Select Case len
                                Case 1 : Return CInt(b(0))
                                Case 2 : Return CInt(BitConverter.ToInt16(b, 0))
                                Case 4 : Return BitConverter.ToInt32(b, 0)
                                Case Else : Return BitConverter.ToInt64(b, 0)
                            End Select
                        Case &H68 : Return b(0) <> 0
                        Case &H6D : Return If(len = 4, CDbl(BitConverter.ToSingle(b, 0)), BitConverter.ToDouble(b, 0))
                        Case &H6F
                            If len = 4 Then Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(b, 0)).AddMinutes(BitConverter.ToUInt16(b, 2))
                            Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(b, 0)).AddTicks(CLng(Math.Round(BitConverter.ToUInt32(b, 4) * 100000.0 / 3.0)))
                        Case &H6E
                            Dim cents = If(len = 4, CLng(BitConverter.ToInt32(b, 0)), (CLng(BitConverter.ToInt32(b, 0)) << 32) Or BitConverter.ToUInt32(b, 4))
                            Return CDec(cents) / 10000D
                        Case Else : Return New Guid(b)
                    End Select
                Case &H6A, &H6C                                             ' DECIMALN NUMERICN
                    U8() : U8()
                    Dim scale = U8()
                    Dim len = U8()
                    If len = 0 Then Return DBNull.Value
                    Dim positive = U8() = 1
                    Dim mb = Bytes(len - 1)
                    ReDim Preserve mb(mb.Length)                            ' a zero top byte: unsigned
                    Dim mantissa As New BigInteger(mb)
                    Dim value = CDec(mantissa) / CDec(BigInteger.Pow(10, scale))
                    Return If(positive, value, -value)
                Case &HE7, &HEF, &HA7, &HAF, &HA5, &HAD                     ' N/VARCHAR N/CHAR VARBINARY BINARY
                    Dim maxLen = U16()
                    Dim isText = type <> &HA5 AndAlso type <> &HAD
                    If isText Then Bytes(5)                                 ' collation
                    Dim raw As Byte()
                    If maxLen = &HFFFF Then
                        raw = ReadPlp()
                    Else
                        Dim len = U16()
                        raw = If(len = &HFFFF, Nothing, Bytes(len))
                    End If
                    If raw Is Nothing Then Return DBNull.Value
                    If Not isText Then Return raw
                    If type = &HE7 OrElse type = &HEF Then Return Encoding.Unicode.GetString(raw)
                    ' Non-Unicode text is always decoded as Latin-1 and the collation bytes are
                    ' skipped, whereas SQL Server decodes by the collation's code page, which for
                    ' the default collation is Windows-1252 and differs from Latin-1 in bytes 0x80
                    ' to 0x9F.
                    Return Encoding.Latin1.GetString(raw)
                Case &H63, &H23, &H22                                       ' NTEXT TEXT IMAGE (long statements)
                    I32()
                    If type <> &H22 Then Bytes(5)                           ' collation
                    Dim len = I32()
                    If len = -1 Then Return DBNull.Value
                    Dim raw = Bytes(len)
                    Return If(type = &H63, CObj(Encoding.Unicode.GetString(raw)), If(type = &H23, CObj(Encoding.Latin1.GetString(raw)), raw))
                Case Else
                    ' Parameter types not handled above, such as date, time, datetime2,
                    ' datetimeoffset, xml or table-valued ones, make this stub throw, whereas SQL
                    ' Server accepts them.
                    Throw New NotSupportedException($"The SQL Server stand-in does not take parameters of TDS type 0x{type:X2}.")
            End Select
        End Function

        Private Function ReadPlp() As Byte()
            Dim total = U64()
            If total = ULong.MaxValue Then Return Nothing
            Dim ms As New MemoryStream()
            Do
                Dim chunk = I32()
                If chunk = 0 Then Exit Do
                ms.Write(Data, Pos, chunk)
                Pos += chunk
            Loop
            Return ms.ToArray()
        End Function
    End Class

    ''' <summary>Builds a server message (tokens) in memory.</summary>
    Public Class TdsWriter
        Public ReadOnly Buf As New MemoryStream()
        ' Collation sent with every character column and as the server default: SQL_Latin1_General_CP1_CI_AS.
        Public Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

        Public Sub U8(v As Integer)
            Buf.WriteByte(CByte(v And &HFF))
        End Sub
        Public Sub U16(v As Integer)
            U8(v) : U8(v >> 8)
        End Sub
        Public Sub I32(v As Integer)
            Buf.Write(BitConverter.GetBytes(v), 0, 4)
        End Sub
        Public Sub I64(v As Long)
            Buf.Write(BitConverter.GetBytes(v), 0, 8)
        End Sub
        Public Sub Raw(b As Byte())
            Buf.Write(b, 0, b.Length)
        End Sub
        ''' <summary>B_VARCHAR: one length byte (characters) and UCS-2 text.</summary>
        Public Sub BVarChar(s As String)
            U8(s.Length) : Raw(Encoding.Unicode.GetBytes(s))
        End Sub
        ''' <summary>US_VARCHAR: two length bytes (characters) and UCS-2 text.</summary>
        Public Sub UsVarChar(s As String)
            U16(s.Length) : Raw(Encoding.Unicode.GetBytes(s))
        End Sub

        Public Function ToArray() As Byte()
            Return Buf.ToArray()
        End Function

        ' ---- tokens ----
        Public Sub EnvChange(type As Integer, newValue As String, oldValue As String)
            Dim w As New TdsWriter()
            w.U8(type) : w.BVarChar(newValue) : w.BVarChar(oldValue)
            U8(&HE3) : U16(CInt(w.Buf.Length)) : Raw(w.ToArray())
        End Sub

        Public Sub EnvChangeBytes(type As Integer, newValue As Byte(), oldValue As Byte())
            U8(&HE3) : U16(3 + newValue.Length + oldValue.Length)
            U8(type) : U8(newValue.Length) : Raw(newValue) : U8(oldValue.Length) : Raw(oldValue)
        End Sub

        Public Sub LoginAck()
            Dim w As New TdsWriter()
            w.U8(1)                                     ' interface: SQL
            ' The acknowledgement always names TDS 7.4 and version 14.0, whereas SQL Server
            ' answers with the TDS version agreed with the client and its own version number.
            w.Raw({&H74, 0, 0, 4})                      ' TDS 7.4
            w.BVarChar("Microsoft SQL Server")
            w.Raw({14, 0, 0, 0})                        ' version 14.0
            U8(&HAD) : U16(CInt(w.Buf.Length)) : Raw(w.ToArray())
        End Sub

        Public Sub [Error](number As Integer, severity As Integer, message As String)
            Dim w As New TdsWriter()
            w.I32(number) : w.U8(1) : w.U8(severity)
            w.UsVarChar(If(message.Length > 4000, message.Substring(0, 4000), message))
            w.BVarChar("ZALVOVAN-SQL") : w.BVarChar("") : w.I32(1)
            U8(&HAA) : U16(CInt(w.Buf.Length)) : Raw(w.ToArray())
        End Sub

        Public Const DoneMore As Integer = &H1, DoneError As Integer = &H2, DoneCount As Integer = &H10, DoneAttn As Integer = &H20
        Public Const CmdSelect As Integer = &HC1, CmdInsert As Integer = &HC3, CmdDelete As Integer = &HC4, CmdUpdate As Integer = &HC5

        ''' <summary>DONE (0xFD), DONEPROC (0xFE) or DONEINPROC (0xFF).</summary>
        Public Sub Done(token As Integer, status As Integer, curCmd As Integer, rowCount As Long)
            U8(token) : U16(status) : U16(curCmd) : I64(rowCount)
        End Sub

        Public Sub ReturnStatus(value As Integer)
            U8(&H79) : I32(value)
        End Sub
    End Class

End Namespace
