' Stand-in for Microsoft SQL Server (speaks TDS to the program, hands the work to MariaDB):
' the TDS data types of parameters, result columns and output values, and their values on the wire.
Friend Class TdsType
    Public Const INTN As Byte = &H26, BITN As Byte = &H68, DECN As Byte = &H6A, NUMN As Byte = &H6C, FLTN As Byte = &H6D,
        MONEYN As Byte = &H6E, DTN As Byte = &H6F, GUID As Byte = &H24, DATEN As Byte = &H28, TIMEN As Byte = &H29,
        DT2N As Byte = &H2A, DTON As Byte = &H2B, NVARCHAR As Byte = &HE7, NCHAR As Byte = &HEF, VARCHAR As Byte = &HA7,
        CHR As Byte = &HAF, VARBIN As Byte = &HA5, BIN As Byte = &HAD, TEXT As Byte = &H23, NTEXT As Byte = &H63, IMAGE As Byte = &H22,
        SSVARIANT As Byte = &H62
    ''' <summary>The collation the server announces and string columns carry: Latin1, code page 1252.</summary>
    Public Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}
    Private Shared ReadOnly Ansi As Encoding = Encoding.GetEncoding(1252)
    Private Shared ReadOnly Day0 As New DateTime(1900, 1, 1)
    Public Const MAX As Integer = &HFFFF

    Public Id As Byte, Len As Integer, Prec As Byte, Scale As Byte
    ''' <summary>A column sent as NOT NULL: the client reads int, bit, float and datetime values
    ''' without their length byte then.</summary>
    Public NotNull As Boolean

    Public Sub New(id As Byte, Optional len As Integer = 0, Optional prec As Integer = 0, Optional scale As Integer = 0)
        Me.Id = id : Me.Len = len : Me.Prec = CByte(prec) : Me.Scale = CByte(scale)
    End Sub

    Public Shared Function Read(r As TdsReader) As TdsType
        Dim t As New TdsType(r.U8())
        Select Case t.Id
            Case INTN, BITN, FLTN, MONEYN, DTN, GUID : t.Len = r.U8()
            Case DECN, NUMN : t.Len = r.U8() : t.Prec = r.U8() : t.Scale = r.U8()
            Case DATEN : t.Len = 3
            Case TIMEN, DT2N, DTON : t.Scale = r.U8()
            Case NVARCHAR, NCHAR, VARCHAR, CHR : t.Len = r.U16() : r.Pos += 5
            Case VARBIN, BIN : t.Len = r.U16()
            Case TEXT, NTEXT : t.Len = r.I32() : r.Pos += 5
            Case IMAGE, SSVARIANT : t.Len = r.I32()
            ' Any other type byte, such as the fixed-length int, xml or table-valued types that
            ' SQL Server accepts as RPC parameters, ends the read with NotSupportedException in
            ' this stub.
            Case Else : Throw New NotSupportedException("TDS type 0x" & t.Id.ToString("X2"))
        End Select
        Return t
    End Function

    Public Function ReadValue(r As TdsReader) As Object
        If Id = SSVARIANT Then Return ReadVariant(r)
        Select Case Id
            Case NVARCHAR, NCHAR, VARCHAR, CHR, VARBIN, BIN, TEXT, NTEXT, IMAGE
                Dim b As Byte()
                If Len = MAX Then
                    b = r.Plp()
                Else
                    Dim n = If(Id = TEXT OrElse Id = NTEXT OrElse Id = IMAGE, r.I32(), r.U16())
                    b = If(n = -1 OrElse n = MAX, Nothing, r.Bytes(n))
                End If
                If b Is Nothing Then Return DBNull.Value
                If Id = NVARCHAR OrElse Id = NCHAR OrElse Id = NTEXT Then Return Encoding.Unicode.GetString(b)
                If Id = VARCHAR OrElse Id = CHR OrElse Id = TEXT Then Return Ansi.GetString(b)
                Return b
        End Select
        Dim l = CInt(r.U8())
        If l = 0 Then Return DBNull.Value
        Dim p = r.Pos
        r.Pos += l
        Select Case Id
            Case INTN : Return If(l = 1, CObj(r.B(p)), If(l = 2, BitConverter.ToInt16(r.B, p), If(l = 4, CObj(BitConverter.ToInt32(r.B, p)), BitConverter.ToInt64(r.B, p))))
            Case BITN : Return r.B(p) <> 0
            Case FLTN : Return If(l = 4, CObj(BitConverter.ToSingle(r.B, p)), BitConverter.ToDouble(r.B, p))
            Case MONEYN : Return If(l = 4, BitConverter.ToInt32(r.B, p), (CLng(BitConverter.ToInt32(r.B, p)) << 32) Or BitConverter.ToUInt32(r.B, p + 4)) / 10000D
            Case DTN
                If l = 4 Then Return Day0.AddDays(BitConverter.ToUInt16(r.B, p)).AddMinutes(BitConverter.ToUInt16(r.B, p + 2))
                Return Day0.AddDays(BitConverter.ToInt32(r.B, p)).AddTicks(CLng(BitConverter.ToUInt32(r.B, p + 4) * 100000L / 3))
            Case DECN, NUMN
                Dim m(15) As Byte
                Array.Copy(r.B, p + 1, m, 0, l - 1)
                Return New Decimal(BitConverter.ToInt32(m, 0), BitConverter.ToInt32(m, 4), BitConverter.ToInt32(m, 8), r.B(p) = 0, Scale)
            Case GUID
                Dim g(15) As Byte
                Array.Copy(r.B, p, g, 0, 16)
                Return New Guid(g)
            Case DATEN : Return DateOf(r.B, p)
            Case TIMEN : Return TimeSpan.FromTicks(TimeOf(r.B, p, l))
            Case Else ' DT2N, DTON
                Dim tl = If(Id = DTON, l - 5, l - 3)
                Return DateOf(r.B, p + tl).AddTicks(TimeOf(r.B, p, tl))
        End Select
    End Function

    ''' <summary>A sql_variant parameter (SqlDbType.Variant): its base type, properties and value, read as the matching
    ''' nullable type reads it.</summary>
    Private Shared Function ReadVariant(r As TdsReader) As Object
        Dim n = r.I32()
        If n = 0 Then Return DBNull.Value
        Dim base = r.U8(), props = r.U8(), p = r.Pos, l = n - 2 - props
        Dim t As TdsType
        Select Case base
            Case &H30, &H34, &H38, &H7F : t = New TdsType(INTN)
            Case &H32 : t = New TdsType(BITN)
            Case &H3B, &H3E : t = New TdsType(FLTN)
            Case &H3C, &H7A : t = New TdsType(MONEYN)
            Case &H3A, &H3D : t = New TdsType(DTN)
            Case GUID : t = New TdsType(GUID)
            Case DECN, NUMN : t = New TdsType(DECN, 0, r.B(p), r.B(p + 1))
            Case VARCHAR, CHR : t = New TdsType(VARCHAR, l)
            Case NVARCHAR, NCHAR : t = New TdsType(NVARCHAR, l)
            ' A sql_variant whose base type is date, time, datetime2 or datetimeoffset falls into
            ' this branch and comes back as raw bytes in this stub, whereas SQL Server reads it as
            ' that date or time value.
            Case Else : t = New TdsType(VARBIN, l)
        End Select
        r.Pos = p + props + l
        Dim kopf = If(t.Len > 0, BitConverter.GetBytes(CUShort(l)), {CByte(l)})
        Return t.ReadValue(New TdsReader(kopf.Concat(r.B.Skip(p + props).Take(l)).ToArray()))
    End Function

    Private Shared Function DateOf(b As Byte(), p As Integer) As DateTime
        Return New DateTime(1, 1, 1).AddDays(b(p) Or (CInt(b(p + 1)) << 8) Or (CInt(b(p + 2)) << 16))
    End Function

    Private Function TimeOf(b As Byte(), p As Integer, l As Integer) As Long
        Dim v = 0L
        For i = l - 1 To 0 Step -1
            v = (v << 8) Or b(p + i)
        Next
        Return v * CLng(Math.Pow(10, 7 - Scale))
    End Function

    ''' <summary>The type a result column of MariaDB goes out as.</summary>
    Public Shared Function [Of](c As Common.DbColumn) As TdsType
        Dim t = If(c.DataType, GetType(String)), size = If(c.ColumnSize, 0)
        ' Computed columns: COUNT and whole-number arithmetic are int in T-SQL, BIGINT(21)/DECIMAL(p,0) in MariaDB
        If String.IsNullOrEmpty(c.BaseTableName) Then
            If t Is GetType(Long) AndAlso size = 21 Then Return New TdsType(INTN, 4)
            If t Is GetType(Decimal) AndAlso If(c.NumericScale, 0) = 0 Then Return New TdsType(INTN, If(If(c.NumericPrecision, 99) <= 9, 4, 8))
        End If
        If t Is GetType(Boolean) Then Return New TdsType(BITN, 1)
        If t Is GetType(Byte) Then Return New TdsType(INTN, 1)
        If t Is GetType(SByte) OrElse t Is GetType(Short) Then Return New TdsType(INTN, 2)
        If t Is GetType(UShort) OrElse t Is GetType(Integer) Then Return New TdsType(INTN, 4)
        If t Is GetType(UInteger) OrElse t Is GetType(Long) OrElse t Is GetType(ULong) Then Return New TdsType(INTN, 8)
        If t Is GetType(Double) Then Return New TdsType(FLTN, 8)
        If t Is GetType(Single) Then Return New TdsType(FLTN, 4)
        If t Is GetType(Guid) Then Return New TdsType(GUID, 16)
        If t Is GetType(Decimal) Then
            Dim p = Math.Max(1, Math.Min(38, If(c.NumericPrecision, 38)))
            Return Dec(p, Math.Min(Math.Min(If(c.NumericScale, 0), p), 28))
        End If
        If t Is GetType(DateTime) Then Return If(If(c.NumericScale, 0) > 0, New TdsType(DT2N, 0, 0, Math.Min(7, c.NumericScale.Value)), New TdsType(DTN, 8))
        If t Is GetType(Byte()) Then Return New TdsType(VARBIN, If(size > 0 AndAlso size <= 8000, size, MAX))
        Return New TdsType(NVARCHAR, If(size > 0 AndAlso size <= 4000, size * 2, MAX))
    End Function

    Private Shared Function Dec(p As Integer, s As Integer) As TdsType
        Return New TdsType(DECN, If(p <= 9, 5, If(p <= 19, 9, If(p <= 28, 13, 17))), p, s)
    End Function

    ''' <summary>The type an output parameter goes back as: the one the client sent, in a form written here.</summary>
    Public Function ForOutput() As TdsType
        ' SQL Server returns an output parameter with the type it was declared with; this stub
        ' turns nchar, ntext, char, text, binary, image, money, smallmoney, numeric,
        ' smalldatetime, date, time and datetimeoffset into the forms below, for example money
        ' into decimal(19,4) and date into datetime.
        Select Case Id
            Case NCHAR, NTEXT : Return New TdsType(NVARCHAR, If(Id = NTEXT, MAX, Len))
            Case CHR, TEXT : Return New TdsType(VARCHAR, If(Id = TEXT, MAX, Len))
            Case BIN, IMAGE : Return New TdsType(VARBIN, If(Id = IMAGE, MAX, Len))
            Case MONEYN : Return Dec(19, 4)
            Case NUMN : Return Dec(Prec, Scale)
            Case DTN, DATEN : Return New TdsType(DTN, 8)
            Case DTON, TIMEN : Return New TdsType(DT2N, 0, 0, Scale)
        End Select
        Return Me
    End Function

    Public Sub WriteInfo(w As BinaryWriter)
        w.Write(Id)
        Select Case Id
            Case INTN, BITN, FLTN, DTN, GUID : w.Write(CByte(Len))
            Case DECN : w.Write(CByte(Len)) : w.Write(Prec) : w.Write(Scale)
            Case DT2N : w.Write(Scale)
            Case NVARCHAR, VARCHAR : w.Write(CUShort(Len)) : w.Write(Collation)
            Case VARBIN : w.Write(CUShort(Len))
        End Select
    End Sub

    Public Sub WriteValue(w As BinaryWriter, v As Object)
        If TypeOf v Is Byte() AndAlso Id <> VARBIN Then v = Encoding.UTF8.GetString(CType(v, Byte()))
        If TypeOf v Is String AndAlso Id <> NVARCHAR AndAlso Id <> VARCHAR AndAlso Id <> VARBIN Then v = Parse(CStr(v))
        Dim fixedLen = NotNull AndAlso (Id = INTN OrElse Id = BITN OrElse Id = FLTN OrElse Id = DTN)
        ' This stub sends DateTime.MinValue as NULL, while SQL Server's datetime2 holds 0001-01-01
        ' as a value.
        If v Is Nothing OrElse IsDBNull(v) OrElse (TypeOf v Is DateTime AndAlso CDate(v) = DateTime.MinValue) Then
            If fixedLen Then
                w.Write(New Byte(Len - 1) {})
            ElseIf Id = NVARCHAR OrElse Id = VARCHAR OrElse Id = VARBIN Then
                If Len = MAX Then w.Write(-1L) Else w.Write(CUShort(MAX))
            Else
                w.Write(CByte(0))
            End If
            Return
        End If
        Dim ic = CultureInfo.InvariantCulture
        Select Case Id
            Case INTN
                If Not fixedLen Then w.Write(CByte(Len))
                Dim n = Convert.ToInt64(v, ic)
                If Len = 1 Then w.Write(CByte(n)) Else If Len = 2 Then w.Write(CShort(n)) Else If Len = 4 Then w.Write(CInt(n)) Else w.Write(n)
            Case BITN
                If Not fixedLen Then w.Write(CByte(1))
                w.Write(CByte(If(Convert.ToBoolean(v, ic), 1, 0)))
            Case FLTN
                If Not fixedLen Then w.Write(CByte(Len))
                If Len = 4 Then w.Write(Convert.ToSingle(v, ic)) Else w.Write(Convert.ToDouble(v, ic))
            Case DECN
                Dim d = Math.Round(Convert.ToDecimal(v, ic), Scale)
                Dim bits = Decimal.GetBits(Decimal.Truncate(d * CDec(Math.Pow(10, Scale))))
                w.Write(CByte(Len))
                w.Write(CByte(If(d < 0, 0, 1)))
                For i = 0 To (Len - 1) \ 4 - 1
                    w.Write(If(i < 3, bits(i), 0))
                Next
            Case DTN
                Dim d = Convert.ToDateTime(v, ic)
                If Not fixedLen Then w.Write(CByte(8))
                w.Write(CInt((d.Date - Day0).TotalDays))
                w.Write(CUInt(Math.Round(d.TimeOfDay.Ticks * 3 / 100000.0)))
            Case DT2N
                Dim d = Convert.ToDateTime(v, ic), tl = If(Scale <= 2, 3, If(Scale <= 4, 4, 5))
                Dim t = BitConverter.GetBytes(d.TimeOfDay.Ticks \ CLng(Math.Pow(10, 7 - Scale)))
                Dim days = BitConverter.GetBytes(CInt((d.Date - New DateTime(1, 1, 1)).TotalDays))
                w.Write(CByte(tl + 3))
                w.Write(t, 0, tl)
                w.Write(days, 0, 3)
            Case GUID
                w.Write(CByte(16))
                w.Write(If(TypeOf v Is Guid, CType(v, Guid), New Guid(v.ToString())).ToByteArray())
            Case Else
                Dim b = If(TypeOf v Is Byte(), CType(v, Byte()),
                    If(Id = VARCHAR, Ansi, Encoding.Unicode).GetBytes(If(TypeOf v Is DateTime, CDate(v).ToString("yyyy-MM-dd HH:mm:ss.FFF", ic), Convert.ToString(v, ic))))
                If Len <> MAX Then
                    w.Write(CUShort(b.Length))
                    w.Write(b)
                Else
                    w.Write(CLng(b.Length))
                    If b.Length > 0 Then w.Write(b.Length) : w.Write(b)
                    w.Write(0)
                End If
        End Select
    End Sub

    ''' <summary>A value that MariaDB handed back as text (a user variable), in this type's form.</summary>
    Private Function Parse(s As String) As Object
        Dim ic = CultureInfo.InvariantCulture
        Select Case Id
            Case DTN, DT2N : Return DateTime.Parse(s, ic)
            Case GUID : Return New Guid(s)
            Case BITN : Return Decimal.Parse(s, ic) <> 0
            Case Else : Return Decimal.Parse(s, NumberStyles.Float, ic)
        End Select
    End Function
End Class
