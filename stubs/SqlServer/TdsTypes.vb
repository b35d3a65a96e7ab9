' Stand-in for Microsoft SQL Server (stubs/SqlServer), which hands every statement on to MariaDB.
' This file converts values both ways: TDS-typed RPC parameters from SqlClient into .NET values for
' MySqlConnector, and MariaDB result sets into TDS COLMETADATA and ROW tokens.
'   int bigint smallint tinyint: INTN   bit: BITN   decimal/numeric: DECIMALN   money: MONEYN
'   float/real: FLTN   datetime/smalldatetime: DATETIMN   date: DATEN
'   char varchar nchar nvarchar (max too), text ntext: strings   binary varbinary (max too), image: bytes
Public Module TdsTypes
    Private ReadOnly Epoch1900 As New DateTime(1900, 1, 1)
    ' SQL_Latin1_General_CP1_CI_AS: code page 1252 for varchar
    Public ReadOnly Collation() As Byte = {&H9, &H4, &HD0, &H0, &H34}
    Private ReadOnly Latin As Encoding = Encoding.GetEncoding(1252)

    ''' <summary>Reads one RPC parameter's TYPE_INFO and value; NULL comes back as DBNull.</summary>
    Public Function ReadValue(ByVal r As BinaryReader) As Object
        Dim t As Byte = r.ReadByte()
        Select Case t
            Case &H26, &H68, &H6D, &H6E, &H6F ' INTN BITN FLTN MONEYN DATETIMN
                r.ReadByte()
                Dim len As Integer = r.ReadByte()
                If len = 0 Then Return DBNull.Value
                Select Case t
                    Case &H26
                        Select Case len
                            Case 1 : Return r.ReadByte()
                            Case 2 : Return r.ReadInt16()
                            Case 4 : Return r.ReadInt32()
                            Case Else : Return r.ReadInt64()
                        End Select
                    Case &H68 : Return r.ReadByte() <> 0
                    Case &H6D : Return If(len = 4, CDbl(r.ReadSingle()), r.ReadDouble())
                    Case &H6E
                        If len = 4 Then Return r.ReadInt32() / 10000D
                        Dim hi As Long = r.ReadInt32()
                        Return CDec((hi << 32) Or r.ReadUInt32()) / 10000D
                    Case Else
                        If len = 4 Then Return Epoch1900.AddDays(r.ReadUInt16()).AddMinutes(r.ReadUInt16())
                        Return Epoch1900.AddDays(r.ReadInt32()).AddMilliseconds(Math.Round(r.ReadInt32() * 10 / 3.0))
                End Select
            Case &H6A, &H6C ' DECIMALN NUMERICN
                r.ReadByte() : r.ReadByte()
                Dim scale As Byte = r.ReadByte()
                Dim len As Integer = r.ReadByte()
                If len = 0 Then Return DBNull.Value
                Dim positive As Boolean = r.ReadByte() = 1
                Dim b(15) As Byte
                r.Read(b, 0, len - 1)
                Return New Decimal(BitConverter.ToInt32(b, 0), BitConverter.ToInt32(b, 4), BitConverter.ToInt32(b, 8), Not positive, scale)
            Case &H28 ' DATEN
                If r.ReadByte() = 0 Then Return DBNull.Value
                Dim b() As Byte = r.ReadBytes(3)
                Return DateTime.MinValue.AddDays(b(0) Or (CInt(b(1)) << 8) Or (CInt(b(2)) << 16))
            Case &HA7, &HAF, &HE7, &HEF, &HA5, &HAD ' varchar char nvarchar nchar varbinary binary
                Dim max As Integer = r.ReadUInt16()
                If t <> &HA5 AndAlso t <> &HAD Then r.ReadBytes(5)
                If max = &HFFFF Then Return Decode(t, ReadPlp(r))
                Dim len As Integer = r.ReadUInt16()
                Return Decode(t, If(len = &HFFFF, Nothing, r.ReadBytes(len)))
            Case &H23, &H63, &H22 ' text ntext image
                r.ReadInt32()
                If t <> &H22 Then r.ReadBytes(5)
                Dim len As Integer = r.ReadInt32()
                Return Decode(t, If(len = -1, Nothing, r.ReadBytes(len)))
        End Select
        ' Parameter types outside the cases above, such as uniqueidentifier or datetime2, end in
        ' NotSupportedException here, whereas SQL Server accepts them.
        Throw New NotSupportedException("TDS parameter type 0x" & t.ToString("X2") & " is not supported")
    End Function

    Private Function ReadPlp(ByVal r As BinaryReader) As Byte()
        If r.ReadUInt64() = ULong.MaxValue Then Return Nothing
        Dim data As New MemoryStream()
        Do
            Dim chunk As Integer = r.ReadInt32()
            If chunk = 0 Then Return data.ToArray()
            data.Write(r.ReadBytes(chunk), 0, chunk)
        Loop
    End Function

    Private Function Decode(ByVal t As Byte, ByVal data() As Byte) As Object
        If data Is Nothing Then Return DBNull.Value
        Select Case t
            Case &HE7, &HEF, &H63 : Return Encoding.Unicode.GetString(data)
            Case &HA7, &HAF, &H23 : Return Latin.GetString(data)
            Case Else : Return data
        End Select
    End Function

    ''' <summary>Writes the reader's current result set as COLMETADATA and ROW tokens; returns the row count.</summary>
    Public Function WriteResult(ByVal w As BinaryWriter, ByVal r As MySqlDataReader) As Long
        Dim n As Integer = r.FieldCount
        Dim kind(n - 1) As Byte, size(n - 1) As Integer, scale(n - 1) As Integer
        Dim schema As DataTable = r.GetSchemaTable()
        w.Write(CByte(&H81)) : w.Write(CUShort(n))
        For i As Integer = 0 To n - 1
            Dim col As DataRow = schema.Rows(i)
            Dim colSize As Integer = If(IsDBNull(col("ColumnSize")), 0, CInt(col("ColumnSize")))
            ' Every column is announced with user type 0 and the nullable flag, whatever the
            ' reader's schema says, whereas SQL Server sends each column's own nullability.
            w.Write(0) : w.Write(CUShort(1)) ' user type, flags: nullable
            Select Case Type.GetTypeCode(r.GetFieldType(i))
                Case TypeCode.Boolean : kind(i) = &H68 : size(i) = 1
                Case TypeCode.Byte : kind(i) = &H26 : size(i) = 1
                Case TypeCode.SByte, TypeCode.Int16 : kind(i) = &H26 : size(i) = 2
                Case TypeCode.UInt16, TypeCode.Int32 : kind(i) = &H26 : size(i) = 4
                Case TypeCode.UInt32, TypeCode.Int64, TypeCode.UInt64
                    ' a signed one of an INT's width (CAST(int AS SIGNED), i.e. CONVERT(INT, x)) is an int, as in T-SQL
                    kind(i) = &H26 : size(i) = If(r.GetFieldType(i) Is GetType(Long) AndAlso colSize > 0 AndAlso colSize <= 11, 4, 8)
                ' Single columns are announced as 8-byte float, whereas SQL Server describes a
                ' real column with length 4.
                Case TypeCode.Single, TypeCode.Double : kind(i) = &H6D : size(i) = 8
                ' Decimal columns are always announced with length 17, whereas SQL Server sends 5,
                ' 9, 13 or 17 according to the column's precision.
                Case TypeCode.Decimal : kind(i) = &H6A : size(i) = 17
                Case TypeCode.DateTime
                    kind(i) = If(r.GetDataTypeName(i).ToUpperInvariant() = "DATE", &H28, &H6F) : size(i) = 8
                Case Else
                    If r.GetFieldType(i) Is GetType(Byte()) Then
                        kind(i) = &HA5 : size(i) = If(colSize > 0 AndAlso colSize <= 8000, colSize, &HFFFF)
                    Else
                        ' Any other column, char, varchar and text ones included, goes out as
                        ' nvarchar in the one fixed collation, whereas SQL Server keeps each
                        ' column's own type and collation.
                        kind(i) = &HE7 : size(i) = If(colSize > 0 AndAlso colSize <= 4000, colSize * 2, &HFFFF)
                    End If
            End Select
            w.Write(kind(i))
            Select Case kind(i)
                Case &H6A
                    Dim p As Integer = If(IsDBNull(col("NumericPrecision")), 38, Math.Min(38, Math.Max(1, CInt(col("NumericPrecision")))))
                    scale(i) = If(IsDBNull(col("NumericScale")), 0, Math.Min(p, CInt(col("NumericScale"))))
                    w.Write(CByte(17)) : w.Write(CByte(p)) : w.Write(CByte(scale(i)))
                Case &HA5 : w.Write(CUShort(size(i)))
                Case &HE7 : w.Write(CUShort(size(i))) : w.Write(Collation)
                Case &H28
                Case Else : w.Write(CByte(size(i)))
            End Select
            Dim name As String = r.GetName(i)
            w.Write(CByte(Math.Min(name.Length, 255))) : w.Write(Encoding.Unicode.GetBytes(Left(name, 255)))
        Next

        Dim count As Long = 0
        Dim values(n - 1) As Object
        While r.Read()
            r.GetValues(values)
            w.Write(CByte(&HD1))
            For i As Integer = 0 To n - 1
                WriteValue(w, kind(i), size(i), scale(i), values(i))
            Next
            count += 1
        End While
        Return count
    End Function

    Private Sub WriteValue(ByVal w As BinaryWriter, ByVal kind As Byte, ByVal size As Integer, ByVal scale As Integer, ByVal v As Object)
        Dim isNull As Boolean = v Is Nothing OrElse IsDBNull(v)
        If kind = &HA5 OrElse kind = &HE7 Then
            Dim data() As Byte = Nothing
            If Not isNull Then data = If(kind = &HA5, DirectCast(v, Byte()), Encoding.Unicode.GetBytes(Convert.ToString(v, CultureInfo.InvariantCulture)))
            If size <> &HFFFF Then
                w.Write(CUShort(If(isNull, &HFFFF, data.Length)))
                If Not isNull Then w.Write(data)
            ElseIf isNull Then
                w.Write(ULong.MaxValue)
            Else
                w.Write(CULng(data.Length))
                If data.Length > 0 Then w.Write(data.Length) : w.Write(data)
                w.Write(0)
            End If
            Return
        End If
        If isNull Then w.Write(CByte(0)) : Return
        Select Case kind
            Case &H68 : w.Write(CByte(1)) : w.Write(CByte(If(CBool(v), 1, 0)))
            Case &H26
                w.Write(CByte(size))
                Select Case size
                    Case 1 : w.Write(CByte(v))
                    Case 2 : w.Write(CShort(v))
                    Case 4 : w.Write(CInt(v))
                    Case Else : w.Write(CLng(v))
                End Select
            Case &H6D : w.Write(CByte(8)) : w.Write(CDbl(v))
            Case &H6A
                Dim d As Decimal = CDec(v)
                Dim m As Decimal = Decimal.Truncate(Math.Abs(Decimal.Round(d, scale)) * CDec(10 ^ scale))
                Dim bits() As Integer = Decimal.GetBits(m)
                w.Write(CByte(17)) : w.Write(CByte(If(d < 0, 0, 1)))
                w.Write(bits(0)) : w.Write(bits(1)) : w.Write(bits(2)) : w.Write(0)
            Case &H28
                Dim days As Integer = CDate(v).Subtract(DateTime.MinValue).Days
                w.Write(CByte(3)) : w.Write(CByte(days And 255)) : w.Write(CByte((days >> 8) And 255)) : w.Write(CByte(days >> 16))
            Case &H6F
                Dim dt As DateTime = CDate(v)
                Dim days As Integer = (dt.Date - Epoch1900).Days
                Dim ticks As Integer = CInt(Math.Round(dt.TimeOfDay.TotalMilliseconds * 0.3))
                If ticks >= 25920000 Then days += 1 : ticks = 0
                w.Write(CByte(8)) : w.Write(days) : w.Write(ticks)
        End Select
    End Sub
End Module
