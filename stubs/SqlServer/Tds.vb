' Stand-in for SQL Server for this project's programs (runs here because SQL Server can't be had).
' The TDS wire format: TdsReader decodes requests (RPC parameter values), TdsWriter builds response
' tokens and sends them as packets, ColType maps a result column onto a TDS type.

''' <summary>An error reported to the client as an ERROR token (so SqlClient throws SqlException).</summary>
Friend Class TdsError
    Inherits Exception
    Public ReadOnly Number As Integer, Severity As Byte, State As Byte

    Public Sub New(number As Integer, severity As Byte, message As String, Optional state As Byte = 1)
        MyBase.New(message)
        Me.Number = number : Me.Severity = severity : Me.State = state
    End Sub
End Class

Friend Class TdsReader
    Public ReadOnly Data As Byte()
    Public Pos As Integer

    Public Sub New(data As Byte())
        Me.Data = data
    End Sub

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
    Public Function U32() As UInteger
        Pos += 4
        Return BitConverter.ToUInt32(Data, Pos - 4)
    End Function
    Public Function I64() As Long
        Pos += 8
        Return BitConverter.ToInt64(Data, Pos - 8)
    End Function
    Public Function Bytes(n As Integer) As Byte()
        Dim b(n - 1) As Byte
        Array.Copy(Data, Pos, b, 0, n)
        Pos += n
        Return b
    End Function
    Public Function Chars(n As Integer) As String
        Pos += n * 2
        Return Encoding.Unicode.GetString(Data, Pos - n * 2, n * 2)
    End Function

    ''' <summary>ALL_HEADERS (transaction descriptor etc.) comes first in batches, RPCs and transaction requests.</summary>
    Public Sub SkipAllHeaders()
        Pos += BitConverter.ToInt32(Data, Pos)
    End Sub

    ''' <summary>Partially length-prefixed value (MAX types): total length, then chunks up to a zero-length one.</summary>
    Public Function Plp() As Byte()
        If I64() = -1 Then Return Nothing
        Dim ms As New MemoryStream
        Do
            Dim n = I32()
            If n = 0 Then Return ms.ToArray()
            ms.Write(Data, Pos, n)
            Pos += n
        Loop
    End Function

    ''' <summary>An RPC parameter's TYPE_INFO and value, as the .NET value to bind (DBNull for NULL).</summary>
    Public Function Value() As Object
        Dim t = U8()
        Select Case t
            Case &H1F : Return DBNull.Value                                ' NULLTYPE
            Case &H30, &H32 : Return Fixed(t, 1)                           ' INT1, BIT
            Case &H34 : Return Fixed(t, 2)                                 ' INT2
            Case &H38, &H3B, &H3A, &H7A : Return Fixed(t, 4)               ' INT4, FLT4, DATETIM4, MONEY4
            Case &H7F, &H3E, &H3C, &H3D : Return Fixed(t, 8)               ' INT8, FLT8, MONEY, DATETIME
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24                        ' INTN, BITN, FLTN, MONEYN, DATETIMN, GUID
                U8()
                Dim len = U8()
                Return If(len = 0, DBNull.Value, Fixed(t, len))
            Case &H6A, &H6C                                                ' DECIMALN, NUMERICN
                U8() : U8()
                Dim scale = U8(), len = U8()
                If len = 0 Then Return DBNull.Value
                Dim negative = U8() = 0
                Dim m(15) As Byte
                Array.Copy(Data, Pos, m, 0, len - 1)
                Pos += len - 1
                Return New Decimal(BitConverter.ToInt32(m, 0), BitConverter.ToInt32(m, 4), BitConverter.ToInt32(m, 8), negative, scale)
            Case &HA5, &HAD, &HA7, &HAF, &HE7, &HEF                        ' BIGVARBIN, BIGBINARY, BIGVARCHR, BIGCHAR, NVARCHAR, NCHAR
                Dim max = U16()
                Dim coll = If(t = &HA5 OrElse t = &HAD, Nothing, Bytes(5))
                If max = &HFFFF Then Return Decode(t, Plp(), coll)
                Dim n = U16()
                Return Decode(t, If(n = &HFFFF, Nothing, Bytes(n)), coll)
            Case &H22, &H23, &H63                                          ' IMAGE, TEXT, NTEXT
                I32()
                Dim coll = If(t = &H22, Nothing, Bytes(5))
                Dim n = I32()
                Return Decode(t, If(n = -1, Nothing, Bytes(n)), coll)
            Case Else
                ' Parameters of type date, time, datetime2, datetimeoffset, xml, UDT or
                ' table-valued all end here as error 8016, whereas SQL Server accepts them under
                ' the TDS 7.4 that LoginAck announces.
                Throw New TdsError(8016, 16, $"The parameter's TDS data type 0x{t:X2} is not supported by this stand-in.")
        End Select
    End Function

    Private Function Fixed(t As Byte, len As Integer) As Object
        Select Case t
            Case &H26, &H30, &H34, &H38, &H7F
                Select Case len
                    Case 1 : Return CLng(U8())
                    Case 2 : Return CLng(BitConverter.ToInt16(Bytes(2), 0))
                    Case 4 : Return CLng(I32())
                    Case Else : Return I64()
                End Select
            Case &H68, &H32 : Return U8() <> 0
            Case &H6D, &H3B, &H3E : Return If(len = 4, CDbl(BitConverter.ToSingle(Bytes(4), 0)), BitConverter.ToDouble(Bytes(8), 0))
            Case &H6E, &H3C, &H7A
                If len = 4 Then Return CDec(I32()) / 10000D
                Dim hi = CLng(I32())
                Return CDec((hi << 32) Or CLng(U32())) / 10000D
            Case &H6F, &H3D, &H3A
                If len = 4 Then
                    Dim days = U16(), minutes = U16()
                    Return New Date(1900, 1, 1).AddDays(days).AddMinutes(minutes)
                End If
                Dim d = I32(), ticks = U32()
                Return New Date(1900, 1, 1).AddDays(d).AddTicks(CLng(Math.Round(ticks * 100000.0 / 3)))
            Case Else ' &H24 uniqueidentifier
                Return New Guid(Bytes(16)).ToString().ToUpperInvariant()
        End Select
    End Function

    Private Shared Function Decode(t As Byte, b As Byte(), collation As Byte()) As Object
        If b Is Nothing Then Return DBNull.Value
        Select Case t
            Case &HE7, &HEF, &H63 : Return Encoding.Unicode.GetString(b)
            Case &HA7, &HAF, &H23 : Return CodePage(collation).GetString(b)
            Case Else : Return b
        End Select
    End Function

    ''' <summary>The code page of a collation, for varchar values (as SqlClient encodes them).</summary>
    Private Shared Function CodePage(c As Byte()) As Encoding
        Try
            ' Any nonzero sort ID is read as code page 1252, whereas SQL Server takes the code
            ' page from the sort order, which for some SQL collations is another one, such as 850.
            If c(4) <> 0 Then Return Encoding.GetEncoding(1252) ' SQL_* collations: only the Latin ones are expected
            Dim lcid = CInt(c(0)) Or (CInt(c(1)) << 8) Or ((CInt(c(2)) And &HF) << 16)
            Return Encoding.GetEncoding(CultureInfo.GetCultureInfo(lcid).TextInfo.ANSICodePage)
        Catch ex As Exception
            Return Encoding.GetEncoding(1252)
        End Try
    End Function
End Class

Friend Class TdsWriter
    Public Const DONE As Byte = &HFD, DONEPROC As Byte = &HFE, DONEINPROC As Byte = &HFF
    Public Const DONE_MORE = &H1, DONE_ERROR = &H2, DONE_COUNT = &H10, DONE_ATTN = &H20
    Public Const CMD_SELECT = &HC1, CMD_INSERT = &HC3, CMD_DELETE = &HC4, CMD_UPDATE = &HC5, CMD_EXEC = &HE0
    ''' <summary>Chinese_Taiwan_Stroke_CI_AS (LCID 0x0404, code page 950): the programs' text is Traditional Chinese.</summary>
    Public Shared ReadOnly Collation As Byte() = {&H4, &H4, &HD0, &H0, &H0}

    Private ReadOnly ms As New MemoryStream
    Private lastDone As Integer = -1

    Public Sub U8(v As Integer)
        ms.WriteByte(CByte(v And &HFF))
    End Sub
    Public Sub U16(v As Integer)
        U8(v) : U8(v >> 8)
    End Sub
    Public Sub I32(v As Integer)
        Bytes(BitConverter.GetBytes(v))
    End Sub
    Public Sub I64(v As Long)
        Bytes(BitConverter.GetBytes(v))
    End Sub
    Public Sub Bytes(b As Byte())
        ms.Write(b, 0, b.Length)
    End Sub
    Public Sub BVarChar(s As String)
        U8(s.Length) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub
    Public Sub UsVarChar(s As String)
        U16(s.Length) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub
    Public Sub Plp(b As Byte())
        I64(b.Length)
        If b.Length > 0 Then I32(b.Length) : Bytes(b)
        I32(0)
    End Sub

    ''' <summary>Datetime as SQL Server sends it: days since 1900-01-01 and 1/300 seconds since midnight.</summary>
    Public Sub DateTimeValue(d As Date)
        Dim days = (d.Date - New Date(1900, 1, 1)).Days
        Dim ticks = CLng(Math.Round(d.TimeOfDay.Ticks * 3 / 100000.0))
        If ticks >= 25920000 Then days += 1 : ticks = 0
        I32(days) : I32(CInt(ticks))
    End Sub

    ''' <summary>The text form datetimes are kept in (so SQLite compares and sorts them); GETDATE() makes the same.</summary>
    Public Shared Function Canonical(d As Date) As String
        Return d.ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture)
    End Function

    ' ---- tokens ----

    ''' <summary>DONE, DONEPROC or DONEINPROC. Each is written with MORE; Finish clears it on the last one.</summary>
    Public Sub WriteDone(token As Byte, status As Integer, curCmd As Integer, count As Long)
        U8(token)
        lastDone = CInt(ms.Position)
        U16(status Or DONE_MORE) : U16(curCmd) : I64(count)
    End Sub

    Public Sub ErrorToken(number As Integer, state As Byte, severity As Byte, message As String, Optional proc As String = "")
        Dim body As New TdsWriter
        body.I32(number) : body.U8(state) : body.U8(severity)
        body.UsVarChar(message) : body.BVarChar("127.0.0.1") : body.BVarChar(If(proc, "")) : body.I32(1)
        Dim b = body.ToArray()
        U8(&HAA) : U16(b.Length) : Bytes(b)
    End Sub

    Public Sub EnvChange(type As Integer, newValue As Byte(), oldValue As Byte())
        U8(&HE3) : U16(3 + newValue.Length + oldValue.Length) : U8(type)
        U8(newValue.Length) : Bytes(newValue) : U8(oldValue.Length) : Bytes(oldValue)
    End Sub
    Public Sub EnvChange(type As Integer, newValue As String, oldValue As String)
        U8(&HE3) : U16(3 + 2 * (newValue.Length + oldValue.Length)) : U8(type)
        BVarChar(newValue) : BVarChar(oldValue)
    End Sub

    Public Sub LoginAck()
        Const prog = "SQL Server stand-in"
        U8(&HAD) : U16(10 + prog.Length * 2)
        U8(1) : Bytes({&H74, 0, 0, 4}) : BVarChar(prog) : Bytes({11, 0, &HC, &H38}) ' TDS 7.4, version 11.0.3128
    End Sub

    Public Sub ReturnStatus(value As Integer)
        U8(&H79) : I32(value)
    End Sub

    Public Sub ColMetadata(cols As ColType(), names As String())
        U8(&H81) : U16(cols.Length)
        For i = 0 To cols.Length - 1
            ' Every column is flagged nullable, whereas SQL Server reports each column's real
            ' nullability and updatability here.
            I32(0) : U16(&H9) ' user type; flags: nullable, updatability unknown
            cols(i).WriteTypeInfo(Me)
            BVarChar(If(names(i).Length > 128, names(i).Substring(0, 128), names(i)))
        Next
    End Sub

    Public Sub Row(cols As ColType(), values As Object())
        U8(&HD1)
        For i = 0 To cols.Length - 1
            cols(i).WriteValue(Me, values(i))
        Next
    End Sub

    ''' <summary>Ends the response: the last DONE loses its MORE bit (a DONE is added if there was none).</summary>
    Public Sub Finish()
        If lastDone < 0 Then WriteDone(DONE, 0, 0, 0)
        ms.GetBuffer()(lastDone) = CByte(ms.GetBuffer()(lastDone) And Not DONE_MORE)
    End Sub

    Public Function ToArray() As Byte()
        Return ms.ToArray()
    End Function

    ''' <summary>Sends the response as tabular-result packets (type 4) of at most packetSize bytes.</summary>
    Public Sub Send(s As Stream, packetSize As Integer)
        Dim data = ms.ToArray(), pos = 0, id = 1
        Do
            Dim n = Math.Min(packetSize - 8, data.Length - pos)
            Dim last = pos + n >= data.Length
            ' Every packet carries SPID 51 in bytes 4 and 5, whereas SQL Server puts the session's
            ' own SPID there.
            s.Write({4, CByte(If(last, 1, 0)), CByte((n + 8) >> 8), CByte((n + 8) And &HFF), 0, &H33, CByte(id And &HFF), 0}, 0, 8)
            s.Write(data, pos, n)
            pos += n : id += 1
            If last Then Exit Do
        Loop
        s.Flush()
    End Sub
End Class

Friend Enum ColKind
    Int
    Bit
    Float
    DateTime
    Money
    [Decimal]
    Text
    Binary
End Enum

''' <summary>The TDS type of a result column, chosen from the declared SQLite column type, else from the values.</summary>
Friend Class ColType
    Public Kind As ColKind
    Public Size As Integer            ' bytes for Int/Float; characters for Text (-1 = MAX)
    Public Precision As Byte = 18, Scale As Byte = 0

    Public Sub New(kind As ColKind, Optional size As Integer = 0)
        Me.Kind = kind : Me.Size = size
    End Sub

    Public Shared Function Choose(declared As String, values As List(Of Object)) As ColType
        Dim m = Regex.Match(If(declared, "").ToLowerInvariant(), "^\s*([a-z][a-z ]*?)\s*(?:\(\s*(\w+)\s*(?:,\s*(\d+)\s*)?\))?\s*$")
        Dim name = m.Groups(1).Value, arg1 = m.Groups(2).Value, arg2 = m.Groups(3).Value
        Select Case name
            Case "int", "integer" : Return New ColType(ColKind.Int, 4)
            Case "bigint" : Return New ColType(ColKind.Int, 8)
            Case "smallint" : Return New ColType(ColKind.Int, 2)
            Case "tinyint" : Return New ColType(ColKind.Int, 1)
            Case "bit" : Return New ColType(ColKind.Bit, 1)
            ' smalldatetime goes out as an 8-byte datetime, whereas SQL Server sends it as
            ' DATETIMN with length 4.
            Case "datetime", "smalldatetime" : Return New ColType(ColKind.DateTime, 8)
            Case "float" : Return New ColType(ColKind.Float, 8)
            Case "real" : Return New ColType(ColKind.Float, 4)
            ' smallmoney goes out as 8-byte money, whereas SQL Server sends it as MONEYN with
            ' length 4.
            Case "money", "smallmoney" : Return New ColType(ColKind.Money, 8)
            Case "decimal", "numeric"
                Return New ColType(ColKind.Decimal, 17) With {.Precision = CByte(If(arg1 = "", 18, CInt(arg1))), .Scale = CByte(If(arg2 = "", 0, CInt(arg2)))}
            ' A declared length is dropped, so binary(n) and varbinary(n) reach the client as
            ' varbinary(max), unlike SQL Server, which reports the declared length and sends such
            ' values without PLP chunks.
            Case "image", "varbinary", "binary" : Return New ColType(ColKind.Binary)
        End Select
        Dim longest = values.Select(Function(v) If(IsDBNull(v), 0, Convert.ToString(v, CultureInfo.InvariantCulture).Length)).DefaultIfEmpty(0).Max()
        If name.Contains("char") OrElse name.Contains("text") Then
            Dim size = If(name.Contains("text") OrElse arg1 = "max", -1, If(arg1 = "", 4000, CInt(arg1)))
            If size <> -1 AndAlso longest > size Then size = If(longest <= 4000, 4000, -1)
            Return New ColType(ColKind.Text, size)
        End If
        ' An expression (or a type not listed above): the values decide.
        Dim present = values.Where(Function(v) Not IsDBNull(v)).ToList()
        Dim first = present.FirstOrDefault()
        If TypeOf first Is Long OrElse TypeOf first Is Integer Then
            Return New ColType(ColKind.Int, If(present.All(Function(v) Math.Abs(Convert.ToInt64(v)) <= Integer.MaxValue), 4, 8))
        ElseIf TypeOf first Is Double Then : Return New ColType(ColKind.Float, 8)
        ElseIf TypeOf first Is Boolean Then : Return New ColType(ColKind.Bit, 1)
        ElseIf TypeOf first Is Date Then : Return New ColType(ColKind.DateTime, 8)
        ElseIf TypeOf first Is Decimal Then : Return New ColType(ColKind.Money, 8)
        ElseIf TypeOf first Is Byte() Then : Return New ColType(ColKind.Binary)
        ElseIf present.Count > 0 AndAlso present.All(Function(v) TypeOf v Is String AndAlso
                       Regex.IsMatch(CStr(v), "^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d\.\d{3}$")) Then
            Return New ColType(ColKind.DateTime, 8) ' text in the form datetimes are kept in: GETDATE(), MAX(datetime column)
        End If
        Return New ColType(ColKind.Text, If(longest <= 4000, 4000, -1))
    End Function

    ''' <summary>The value as the .NET type the column sends; DBNull when SQLite holds something that does not convert.</summary>
    Public Function Normalize(v As Object) As Object
        If v Is Nothing OrElse IsDBNull(v) Then Return DBNull.Value
        Dim inv = CultureInfo.InvariantCulture
        Try
            Select Case Kind
                Case ColKind.Int : Return Convert.ToInt64(v, inv)
                Case ColKind.Bit : Return Convert.ToBoolean(v, inv)
                Case ColKind.Float : Return Convert.ToDouble(v, inv)
                Case ColKind.Money, ColKind.Decimal : Return Convert.ToDecimal(v, inv)
                Case ColKind.DateTime
                    If TypeOf v Is Date Then Return v
                    ' SQL Server turns '' into 1900-01-01 when it is stored in a datetime column.
                    Return If(v.ToString().Trim() = "", New Date(1900, 1, 1), Date.Parse(v.ToString(), inv))
                Case ColKind.Binary : Return If(TypeOf v Is Byte(), v, Encoding.UTF8.GetBytes(Convert.ToString(v, inv)))
                Case Else
                    If TypeOf v Is Date Then Return TdsWriter.Canonical(CDate(v))
                    Return Convert.ToString(v, inv)
            End Select
        Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
            Return DBNull.Value
        End Try
    End Function

    Public Sub WriteTypeInfo(w As TdsWriter)
        Select Case Kind
            Case ColKind.Int : w.U8(&H26) : w.U8(Size)
            Case ColKind.Bit : w.U8(&H68) : w.U8(1)
            Case ColKind.Float : w.U8(&H6D) : w.U8(Size)
            Case ColKind.DateTime : w.U8(&H6F) : w.U8(8)
            Case ColKind.Money : w.U8(&H6E) : w.U8(8)
            ' The length is always 17, whereas SQL Server sizes both this TYPE_INFO length and
            ' each value from the precision: 5, 9, 13 or 17 bytes.
            Case ColKind.Decimal : w.U8(&H6A) : w.U8(17) : w.U8(Precision) : w.U8(Scale)
            Case ColKind.Text : w.U8(&HE7) : w.U16(If(Size = -1, &HFFFF, Size * 2)) : w.Bytes(TdsWriter.Collation)
            Case ColKind.Binary : w.U8(&HA5) : w.U16(&HFFFF)
        End Select
    End Sub

    ''' <summary>Writes a value already passed through Normalize.</summary>
    Public Sub WriteValue(w As TdsWriter, v As Object)
        If IsDBNull(v) Then
            If Kind = ColKind.Binary OrElse (Kind = ColKind.Text AndAlso Size = -1) Then
                w.I64(-1)
            ElseIf Kind = ColKind.Text Then
                w.U16(&HFFFF)
            Else
                w.U8(0)
            End If
            Return
        End If
        Select Case Kind
            Case ColKind.Int
                w.U8(Size)
                Dim b = BitConverter.GetBytes(CLng(v))
                w.Bytes(b.Take(Size).ToArray())
            Case ColKind.Bit : w.U8(1) : w.U8(If(CBool(v), 1, 0))
            Case ColKind.Float
                w.U8(Size)
                w.Bytes(If(Size = 4, BitConverter.GetBytes(CSng(v)), BitConverter.GetBytes(CDbl(v))))
            Case ColKind.DateTime : w.U8(8) : w.DateTimeValue(CDate(v))
            Case ColKind.Money
                Dim n = CLng(Math.Round(CDec(v) * 10000D))
                w.U8(8) : w.I32(CInt(n >> 32)) : w.Bytes(BitConverter.GetBytes(CUInt(n And &HFFFFFFFFL)))
            Case ColKind.Decimal
                Dim d = Math.Round(CDec(v), Scale)
                Dim bits = Decimal.GetBits(Decimal.Truncate(Math.Abs(d) * CDec(Math.Pow(10, Scale))))
                w.U8(17) : w.U8(If(d < 0, 0, 1)) : w.I32(bits(0)) : w.I32(bits(1)) : w.I32(bits(2)) : w.I32(0)
            Case ColKind.Text
                Dim b = Encoding.Unicode.GetBytes(CStr(v))
                If Size = -1 Then w.Plp(b) Else w.U16(b.Length) : w.Bytes(b)
            Case ColKind.Binary : w.Plp(CType(v, Byte()))
        End Select
    End Sub
End Class
