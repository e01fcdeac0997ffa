' Stand-in for SQL Server, which can't be had here: turns a MariaDB result set into TDS column
' metadata and rows with SQL Server types (int, bigint, bit, decimal, float, datetime, nvarchar),
' so that SqlDataAdapter.Fill gives typed DataTable columns.
Imports System.Data.Common
Imports System.Globalization
Imports System.Numerics
Imports System.Text
Imports MySqlConnector

Namespace SqlServerStandIn

    Public Enum SqlKind
        IntN        ' INTN of Size bytes
        Bit         ' BITN
        Dec         ' DECIMALN (Precision, Scale)
        Float       ' FLTN 8
        DateTime    ' DATETIMN 8
        NVarChar    ' NVARCHAR(4000)
        NVarCharMax ' NVARCHAR(MAX), sent as PLP
        VarBinMax   ' VARBINARY(MAX), sent as PLP
    End Enum

    Public Class ResultColumn
        Public Name As String
        Public Kind As SqlKind
        Public Size As Integer
        Public Precision As Integer
        Public Scale As Integer

        ''' <summary>Chooses the SQL Server type for a MariaDB column.</summary>
        Public Shared Function Describe(col As DbColumn) As ResultColumn
            Dim c As New ResultColumn With {.Name = col.ColumnName}
            Dim t = col.DataType
            Dim size = If(col.ColumnSize, 0)
            If t Is GetType(Boolean) OrElse (String.Equals(col.DataTypeName, "BIT", StringComparison.OrdinalIgnoreCase) AndAlso size = 1) Then
                c.Kind = SqlKind.Bit
            ElseIf t Is GetType(Byte) Then
                c.Kind = SqlKind.IntN : c.Size = 1
            ElseIf t Is GetType(SByte) OrElse t Is GetType(Short) Then
                c.Kind = SqlKind.IntN : c.Size = 2
            ElseIf t Is GetType(UShort) OrElse t Is GetType(Integer) Then
                c.Kind = SqlKind.IntN : c.Size = 4
            ElseIf t Is GetType(UInteger) OrElse t Is GetType(Long) Then
                c.Kind = SqlKind.IntN : c.Size = 8
            ElseIf t Is GetType(ULong) Then
                c.Kind = SqlKind.Dec : c.Precision = 20 : c.Scale = 0
            ElseIf t Is GetType(Decimal) Then
                c.Kind = SqlKind.Dec
                c.Precision = Math.Clamp(If(col.NumericPrecision, 38), 1, 38)
                c.Scale = Math.Min(If(col.NumericScale, 0), c.Precision)
            ElseIf t Is GetType(Single) OrElse t Is GetType(Double) Then
                c.Kind = SqlKind.Float
            ElseIf t Is GetType(Date) OrElse t Is GetType(DateTimeOffset) OrElse t Is GetType(DateOnly) Then
                ' Dates, dates with offset and plain dates all become datetime here, so a date
                ' column comes back as a DateTime, the offset is dropped and times are rounded to
                ' 1/300 second; SQL Server keeps date and datetimeoffset as their own types.
                c.Kind = SqlKind.DateTime
            ElseIf t Is GetType(Byte()) Then
                c.Kind = SqlKind.VarBinMax
            ElseIf size > 0 AndAlso size <= 4000 Then
                c.Kind = SqlKind.NVarChar
            Else
                c.Kind = SqlKind.NVarCharMax
            End If
            Return c
        End Function

        Private ReadOnly Property DecimalLength As Integer
            Get
                Return If(Precision <= 9, 5, If(Precision <= 19, 9, If(Precision <= 28, 13, 17)))
            End Get
        End Property

        ''' <summary>The column's entry in COLMETADATA.</summary>
        Public Sub WriteMetadata(w As TdsWriter)
            w.I32(0)                ' user type
            ' Every column is declared nullable here, whether or not the MariaDB column allows
            ' NULL, while SQL Server sends each column's real nullability.
            w.U16(&H9)              ' nullable, updatable unknown
            Select Case Kind
                Case SqlKind.IntN : w.U8(&H26) : w.U8(Size)
                Case SqlKind.Bit : w.U8(&H68) : w.U8(1)
                Case SqlKind.Dec : w.U8(&H6A) : w.U8(DecimalLength) : w.U8(Precision) : w.U8(Scale)
                Case SqlKind.Float : w.U8(&H6D) : w.U8(8)
                Case SqlKind.DateTime : w.U8(&H6F) : w.U8(8)
                ' Every short text column is declared with the full 8000-byte length of
                ' nvarchar(4000), not with its source column's length as SQL Server reports it.
                Case SqlKind.NVarChar : w.U8(&HE7) : w.U16(8000) : w.Raw(TdsWriter.Collation)
                Case SqlKind.NVarCharMax : w.U8(&HE7) : w.U16(&HFFFF) : w.Raw(TdsWriter.Collation)
                ' Every byte-array column becomes varbinary(max) whatever its declared size, where
                ' SQL Server describes a short binary column as varbinary(n).
                Case SqlKind.VarBinMax : w.U8(&HA5) : w.U16(&HFFFF)
            End Select
            w.BVarChar(Name)
        End Sub

        ''' <summary>The column's value in a ROW token.</summary>
        Public Sub WriteValue(w As TdsWriter, v As Object)
            If v Is Nothing OrElse TypeOf v Is DBNull Then
                Select Case Kind
                    Case SqlKind.NVarChar : w.U16(&HFFFF)
                    Case SqlKind.NVarCharMax, SqlKind.VarBinMax : w.I64(-1)
                    Case Else : w.U8(0)
                End Select
                Return
            End If
            Select Case Kind
                Case SqlKind.IntN
                    Dim n = Convert.ToInt64(v, CultureInfo.InvariantCulture)
                    w.U8(Size)
                    w.Raw(BitConverter.GetBytes(n).Take(Size).ToArray())
                Case SqlKind.Bit
                    w.U8(1) : w.U8(If(Convert.ToBoolean(v, CultureInfo.InvariantCulture), 1, 0))
                Case SqlKind.Dec
                    Dim d = Convert.ToDecimal(v, CultureInfo.InvariantCulture)
                    Dim bits = Decimal.GetBits(d)
                    Dim mantissa = (New BigInteger(CUInt(bits(2))) << 64) + (New BigInteger(CUInt(bits(1))) << 32) + New BigInteger(CUInt(bits(0)))
                    Dim valueScale = (bits(3) >> 16) And &HFF
                    If valueScale < Scale Then
                        mantissa *= BigInteger.Pow(10, Scale - valueScale)
                    ElseIf valueScale > Scale Then
                        mantissa = BigInteger.Divide(mantissa + BigInteger.Pow(10, valueScale - Scale) / 2, BigInteger.Pow(10, valueScale - Scale))
                    End If
                    Dim mb(DecimalLength - 2) As Byte
                    Dim raw = mantissa.ToByteArray()
                    Array.Copy(raw, mb, Math.Min(raw.Length, mb.Length))
                    w.U8(DecimalLength) : w.U8(If(d < 0, 0, 1)) : w.Raw(mb)
                Case SqlKind.Float
                    w.U8(8) : w.Raw(BitConverter.GetBytes(Convert.ToDouble(v, CultureInfo.InvariantCulture)))
                Case SqlKind.DateTime
                    Dim dt As Date
                    If TypeOf v Is DateTimeOffset Then
                        dt = DirectCast(v, DateTimeOffset).DateTime
                    ElseIf TypeOf v Is DateOnly Then
                        dt = DirectCast(v, DateOnly).ToDateTime(TimeOnly.MinValue)
                    Else
                        dt = Convert.ToDateTime(v, CultureInfo.InvariantCulture)
                    End If
                    If dt.Year < 1753 Then w.U8(0) : Return              ' outside SQL Server's datetime
                    Dim days = (dt.Date - New Date(1900, 1, 1)).Days
                    Dim ticks = CLng(Math.Round((dt - dt.Date).Ticks * 300.0 / TimeSpan.TicksPerSecond))
                    If ticks >= 300L * 86400 Then days += 1 : ticks = 0
                    w.U8(8) : w.I32(days) : w.I32(CInt(CUInt(ticks)))
                Case SqlKind.NVarChar
                    Dim b = Encoding.Unicode.GetBytes(ToText(v))
                    If b.Length > 8000 Then Array.Resize(b, 8000)
                    w.U16(b.Length) : w.Raw(b)
                Case SqlKind.NVarCharMax, SqlKind.VarBinMax
                    Dim b = If(TypeOf v Is Byte(), DirectCast(v, Byte()), Encoding.Unicode.GetBytes(ToText(v)))
                    w.I64(b.Length)
                    If b.Length > 0 Then w.I32(b.Length) : w.Raw(b)
                    w.I32(0)                                              ' PLP terminator
            End Select
        End Sub

        Private Shared Function ToText(v As Object) As String
            If TypeOf v Is Byte() Then Return Encoding.UTF8.GetString(DirectCast(v, Byte()))
            Return Convert.ToString(v, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>Writes COLMETADATA and one ROW per record of the reader's current result; returns the row count.</summary>
        Public Shared Function WriteResult(w As TdsWriter, reader As MySqlDataReader) As Long
            Dim schema = reader.GetColumnSchema()
            Dim cols = schema.Select(Function(c) Describe(c)).ToList()
            Dim rows As New List(Of Object())
            While reader.Read()
                Dim values(cols.Count - 1) As Object
                For i = 0 To cols.Count - 1
                    values(i) = If(reader.IsDBNull(i), Nothing, reader.GetValue(i))
                Next
                rows.Add(values)
            End While
            For i = 0 To cols.Count - 1
                Dim index = i
                cols(i).FitToValues(rows.Select(Function(r) r(index)).Where(Function(v) v IsNot Nothing).ToList(), String.IsNullOrEmpty(schema(i).BaseColumnName))
            Next
            w.U8(&H81) : w.U16(cols.Count)
            For Each c In cols : c.WriteMetadata(w) : Next
            For Each values In rows
                w.U8(&HD1)
                For i = 0 To cols.Count - 1 : cols(i).WriteValue(w, values(i)) : Next
            Next
            Return rows.Count
        End Function

        ''' <summary>MariaDB types some expressions wider than SQL Server would: COUNT(*) is BIGINT and a
        ''' SUM of integers DECIMAL(n,0) (SQL Server: int); user variables are DECIMAL(65,30), more than
        ''' .NET's decimal holds. Such columns get the type that their values need.</summary>
        Private Sub FitToValues(values As List(Of Object), computed As Boolean)
            ' The type chosen here comes from the returned values, so one query can give int for
            ' some data and bigint or decimal for other data; SQL Server derives a column's type
            ' from the expression alone.
            If Kind = SqlKind.Dec AndAlso (Precision > 28 OrElse Scale > 18) AndAlso (computed OrElse Scale > 18) Then
                Dim decs = values.Select(Function(v) Convert.ToDecimal(v, CultureInfo.InvariantCulture) / 1.0000000000000000000000000000D).ToList()
                Scale = decs.Select(Function(d) (Decimal.GetBits(d)(3) >> 16) And &HFF).DefaultIfEmpty(0).Max()
                Dim digits = decs.Select(Function(d) Decimal.Truncate(Math.Abs(d)).ToString(CultureInfo.InvariantCulture).Length).DefaultIfEmpty(1).Max()
                Precision = Math.Clamp(digits + Scale, 1, 28)
            End If
            If computed AndAlso ((Kind = SqlKind.IntN AndAlso Size = 8) OrElse (Kind = SqlKind.Dec AndAlso Scale = 0)) AndAlso
               values.All(Function(v) Math.Abs(Convert.ToDecimal(v, CultureInfo.InvariantCulture)) <= Integer.MaxValue) Then
                Kind = SqlKind.IntN : Size = 4
            End If
        End Sub
    End Class

End Namespace
