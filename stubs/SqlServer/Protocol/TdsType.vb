' SQL Server stand-in: the TDS data types (TYPE_INFO) and values that Mono's SqlClient sends and
' reads: nullable fixed types, DECIMALN, DATETIMN, strings with collation, binary, PLP for max,
' and table-valued parameters.
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports SqlServer.Engine

Namespace Protocol
    Friend Class TdsType
        Public Code As Byte
        Public Size As Integer              ' bytes in TYPE_INFO; -1 = PLP (a max type)
        Public Precision As Byte
        Public Scale As Byte
        Public Name As String               ' T-SQL type name; a table-valued parameter's type name
        Public Columns As List(Of TdsType)  ' columns of a table-valued parameter

        ' SQL_Latin1_General_CP1_CI_AS, the server's collation; varchar travels in its code page 1252.
        Public Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}
        Private Shared ReadOnly Latin1 As Encoding = Encoding.GetEncoding(1252)
        Private Shared ReadOnly BaseDate As New DateTime(1900, 1, 1)

        Private ReadOnly Property IsText As Boolean
            Get
                Return Code = &HA7 OrElse Code = &HAF OrElse Code = &HE7 OrElse Code = &HEF OrElse Code = &H63 OrElse Code = &H23
            End Get
        End Property

        Private ReadOnly Property IsUnicode As Boolean
            Get
                Return Code = &HE7 OrElse Code = &HEF OrElse Code = &H63 OrElse Code = &HF1
            End Get
        End Property

        Private ReadOnly Property HasUShortLength As Boolean
            Get
                Return IsText AndAlso Code <> &H63 AndAlso Code <> &H23 OrElse Code = &HA5 OrElse Code = &HAD
            End Get
        End Property

        ' Length as a ColumnInfo gives it: characters for strings, bytes for binary, -1 for max.
        Public ReadOnly Property Length As Integer
            Get
                Return If(Size < 0, -1, If(IsUnicode, Size \ 2, Size))
            End Get
        End Property

        ' The T-SQL type with its length, precision and scale, as a parameter is declared.
        Public ReadOnly Property Declaration As String
            Get
                If Code = &H6A OrElse Code = &H6C Then Return Name & "(" & Precision & "," & Scale & ")"
                If HasUShortLength Then Return Name & "(" & If(Size < 0, "max", CStr(Length)) & ")"
                Return Name
            End Get
        End Property

        ' The type a result column (or an output parameter) is sent as.
        Public Shared Function ForColumn(c As ColumnInfo, values As IEnumerable(Of Object)) As TdsType
            Dim t As New TdsType With {.Name = LCase(c.TypeName), .Precision = c.Precision, .Scale = c.Scale}
            Dim present = values.Where(Function(v) v IsNot Nothing AndAlso Not IsDBNull(v)).ToList()
            Select Case t.Name
                Case "int" : t.Code = &H26 : t.Size = 4
                Case "bigint" : t.Code = &H26 : t.Size = 8
                Case "smallint" : t.Code = &H26 : t.Size = 2
                Case "tinyint" : t.Code = &H26 : t.Size = 1
                Case "bit" : t.Code = &H68 : t.Size = 1
                Case "float" : t.Code = &H6D : t.Size = 8
                Case "real" : t.Code = &H6D : t.Size = 4
                Case "money", "smallmoney" : t.Code = &H6E : t.Size = 8
                Case "datetime", "datetime2" : t.Code = &H6F : t.Size = 8
                Case "smalldatetime" : t.Code = &H6F : t.Size = 4
                Case "date" : t.Code = &H28 : t.Size = 3
                Case "uniqueidentifier" : t.Code = &H24 : t.Size = 16
                Case "decimal", "numeric"
                    t.Code = &H6A
                    If t.Precision = 0 Then
                        t.Precision = 38
                        t.Scale = CByte(present.Select(Function(v) (Decimal.GetBits(CDec(v))(3) >> 16) And &HFF).DefaultIfEmpty(0).Max())
                    End If
                    ' Always 17 bytes, as SqlBulkCopy writes every decimal value with 16 bytes of magnitude.
                    t.Scale = Math.Min(t.Scale, CByte(28))
                    t.Size = 17
                Case "nvarchar", "nchar", "ntext", "xml", "sysname"
                    t.Code = If(t.Name = "nchar", &HEF, &HE7)
                    t.SetLength(If(t.Name = "ntext" OrElse t.Name = "xml", -1, c.MaxLength), 2, present)
                Case "varchar", "char", "text"
                    t.Code = If(t.Name = "char", &HAF, &HA7)
                    t.SetLength(If(t.Name = "text", -1, c.MaxLength), 1, present)
                Case "varbinary", "binary", "image", "timestamp", "rowversion"
                    t.Code = If(t.Name = "binary", &HAD, &HA5)
                    t.SetLength(If(t.Name = "image", -1, c.MaxLength), 1, present)
                Case Else
                    Return ForColumn(New ColumnInfo With {.TypeName = SqlTypeOf(present.FirstOrDefault()), .MaxLength = -1}, present)
            End Select
            Return t
        End Function

        Private Shared Function SqlTypeOf(v As Object) As String
            If TypeOf v Is Integer Then Return "int"
            If TypeOf v Is Long Then Return "bigint"
            If TypeOf v Is Short Then Return "smallint"
            If TypeOf v Is Byte Then Return "tinyint"
            If TypeOf v Is Boolean Then Return "bit"
            If TypeOf v Is Decimal Then Return "decimal"
            If TypeOf v Is Double Then Return "float"
            If TypeOf v Is Single Then Return "real"
            If TypeOf v Is DateTime Then Return "datetime"
            If TypeOf v Is Guid Then Return "uniqueidentifier"
            If TypeOf v Is Byte() Then Return "varbinary"
            Return "nvarchar"
        End Function

        ' A declared length, or max (PLP) when it is unknown, over the limit or shorter than a value.
        Private Sub SetLength(maxLength As Integer, bytesPerChar As Integer, present As List(Of Object))
            Size = maxLength * bytesPerChar
            Dim longest = present.Select(Function(v) ToBytes(v).Length).DefaultIfEmpty(0).Max()
            If maxLength <= 0 OrElse Size > 8000 OrElse longest > Size Then
                Size = -1
                Code = If(Code = &HEF, CByte(&HE7), If(Code = &HAF, CByte(&HA7), If(Code = &HAD, CByte(&HA5), Code)))
            End If
        End Sub

        Public Sub WriteInfo(w As TdsWriter)
            w.Write(Code)
            Select Case Code
                Case &H26, &H68, &H6D, &H6E, &H6F, &H24
                    w.Write(CByte(Size))
                Case &H6A
                    w.Write(CByte(Size))
                    w.Write(Precision)
                    w.Write(Scale)
                Case &H28
                Case Else
                    w.Write(CUShort(If(Size < 0, &HFFFF, Size)))
                    If IsText Then w.Write(Collation)
            End Select
        End Sub

        Private Function ToBytes(v As Object) As Byte()
            If TypeOf v Is Byte() Then Return DirectCast(v, Byte())
            Dim s = Convert.ToString(v, CultureInfo.InvariantCulture)
            Return If(IsUnicode, Encoding.Unicode.GetBytes(s), Latin1.GetBytes(s))
        End Function

        Public Sub WriteValue(w As TdsWriter, v As Object)
            Dim isNull = v Is Nothing OrElse IsDBNull(v)
            If Size < 0 Then
                If isNull Then w.Write(ULong.MaxValue) : Return
                Dim b = ToBytes(v)
                w.Write(CLng(b.Length))
                If b.Length > 0 Then w.Write(b.Length) : w.Write(b)
                w.Write(0)
                Return
            End If
            If HasUShortLength Then
                If isNull Then w.Write(UShort.MaxValue) : Return
                Dim b = ToBytes(v)
                w.Write(CUShort(b.Length))
                w.Write(b)
                Return
            End If
            If isNull Then w.Write(CByte(0)) : Return
            w.Write(CByte(Size))
            Select Case Code
                Case &H26
                    Select Case Size
                        Case 1 : w.Write(Convert.ToByte(v))
                        Case 2 : w.Write(Convert.ToInt16(v))
                        Case 4 : w.Write(Convert.ToInt32(v))
                        Case Else : w.Write(Convert.ToInt64(v))
                    End Select
                Case &H68 : w.Write(Convert.ToBoolean(v))
                Case &H6D
                    If Size = 4 Then w.Write(Convert.ToSingle(v)) Else w.Write(Convert.ToDouble(v))
                Case &H6E
                    Dim m = Decimal.ToInt64(Decimal.Round(Convert.ToDecimal(v) * 10000D))
                    w.Write(CInt(m >> 32))
                    w.Write(CUInt(m And &HFFFFFFFFL))
                Case &H6F
                    Dim d = Convert.ToDateTime(v, CultureInfo.InvariantCulture)
                    Dim days = (d.Date - BaseDate).Days
                    If Size = 4 Then
                        Dim minutes = CInt(Math.Round(d.TimeOfDay.TotalMinutes))
                        If minutes = 1440 Then days += 1 : minutes = 0
                        w.Write(CUShort(days))
                        w.Write(CUShort(minutes))
                    Else
                        Dim ticks = CLng(Math.Round(d.TimeOfDay.Ticks * 300.0 / TimeSpan.TicksPerSecond))
                        If ticks = 300L * 86400 Then days += 1 : ticks = 0
                        w.Write(days)
                        w.Write(CUInt(ticks))
                    End If
                Case &H28
                    Dim days = (Convert.ToDateTime(v, CultureInfo.InvariantCulture).Date - DateTime.MinValue).Days
                    w.Write(BitConverter.GetBytes(days), 0, 3)
                Case &H24
                    w.Write(If(TypeOf v Is Guid, DirectCast(v, Guid), New Guid(CStr(v))).ToByteArray())
                Case &H6A
                    ' Rounded to the column's scale, then brought to exactly that scale.
                    Dim d = Decimal.Round(Convert.ToDecimal(v), Scale) + New Decimal(0, 0, 0, False, Scale)
                    Dim bits = Decimal.GetBits(d)
                    Dim magnitude(15) As Byte
                    For i = 0 To 2
                        BitConverter.GetBytes(bits(i)).CopyTo(magnitude, i * 4)
                    Next
                    w.Write(CByte(If(d < 0, 0, 1)))
                    w.Write(magnitude, 0, Size - 1)
            End Select
        End Sub

        Public Shared Function ReadInfo(r As TdsReader) As TdsType
            Dim t As New TdsType With {.Code = r.ReadByte()}
            Select Case t.Code
                Case &H26, &H68, &H6D, &H6E, &H6F, &H24
                    t.Size = r.ReadByte()
                Case &H6A, &H6C
                    t.Size = r.ReadByte()
                    t.Precision = r.ReadByte()
                    t.Scale = r.ReadByte()
                Case &H28
                    t.Size = 3
                Case &H2A
                    t.Scale = r.ReadByte()
                Case &HA7, &HAF, &HE7, &HEF, &HA5, &HAD
                    t.Size = r.ReadUInt16()
                    If t.Size = &HFFFF Then t.Size = -1
                    If t.IsText Then r.ReadBytes(5)
                Case &H63, &H23, &H22
                    t.Size = r.ReadInt32()
                    If t.IsText Then r.ReadBytes(5)
                Case &HF1
                    t.Size = -1
                    If r.ReadByte() = 1 Then r.ReadBVarChar() : r.ReadBVarChar() : r.ReadUsVarChar()
                Case &HF3
                    r.ReadBVarChar()
                    r.ReadBVarChar()
                    t.Name = r.ReadBVarChar()
                    t.Columns = New List(Of TdsType)
                    Dim count = r.ReadUInt16()
                    If count = &HFFFF Then count = 0
                    For i = 1 To count
                        r.ReadInt32()
                        r.ReadUInt16()
                        t.Columns.Add(ReadInfo(r))
                        r.ReadBVarChar()
                    Next
                    ' Optional ordering tokens, up to the end token.
                    Do
                        Select Case r.ReadByte()
                            Case 0 : Exit Do
                            Case &H10 : r.ReadBytes(r.ReadUInt16() * 3)
                            Case &H11 : r.ReadBytes(r.ReadUInt16() * 2)
                        End Select
                    Loop
                    Return t
                Case Else
                    Throw New NotSupportedException("TDS type 0x" & Hex(t.Code) & " is not supported.")
            End Select
            t.Name = TypeName(t)
            Return t
        End Function

        Private Shared Function TypeName(t As TdsType) As String
            Select Case t.Code
                Case &H26 : Return If(t.Size = 1, "tinyint", If(t.Size = 2, "smallint", If(t.Size = 4, "int", "bigint")))
                Case &H68 : Return "bit"
                Case &H6A : Return "decimal"
                Case &H6C : Return "numeric"
                Case &H6D : Return If(t.Size = 4, "real", "float")
                Case &H6E : Return If(t.Size = 4, "smallmoney", "money")
                Case &H6F : Return If(t.Size = 4, "smalldatetime", "datetime")
                Case &H28 : Return "date"
                Case &H2A : Return "datetime2"
                Case &H24 : Return "uniqueidentifier"
                Case &HA7 : Return "varchar"
                Case &HAF : Return "char"
                Case &HE7 : Return "nvarchar"
                Case &HEF : Return "nchar"
                Case &HA5 : Return "varbinary"
                Case &HAD : Return "binary"
                Case &H63 : Return "ntext"
                Case &H23 : Return "text"
                Case &H22 : Return "image"
                Case Else : Return "xml"
            End Select
        End Function

        Public Function ReadValue(r As TdsReader) As Object
            Dim b As Byte()
            If Code = &HF3 Then
                Dim table As New DataTable(Name)
                For Each c In Columns
                    table.Columns.Add("", GetType(Object))
                Next
                Do While r.ReadByte() = 1
                    table.Rows.Add(Columns.Select(Function(c) c.ReadValue(r)).ToArray())
                Loop
                Return table
            ElseIf Size < 0 Then
                If r.ReadInt64() = -1 Then Return DBNull.Value
                Dim all As New MemoryStream
                Do
                    Dim chunk = r.ReadInt32()
                    If chunk = 0 Then Exit Do
                    all.Write(r.ReadBytes(chunk), 0, chunk)
                Loop
                b = all.ToArray()
            ElseIf HasUShortLength Then
                Dim n = r.ReadUInt16()
                If n = &HFFFF Then Return DBNull.Value
                b = r.ReadBytes(n)
            ElseIf Code = &H63 OrElse Code = &H23 OrElse Code = &H22 Then
                Dim n = r.ReadInt32()
                If n < 0 Then Return DBNull.Value
                b = r.ReadBytes(n)
            Else
                Dim n = r.ReadByte()
                If n = 0 Then Return DBNull.Value
                b = r.ReadBytes(n)
                Select Case Code
                    Case &H26
                        Select Case n
                            Case 1 : Return b(0)
                            Case 2 : Return BitConverter.ToInt16(b, 0)
                            Case 4 : Return BitConverter.ToInt32(b, 0)
                            Case Else : Return BitConverter.ToInt64(b, 0)
                        End Select
                    Case &H68 : Return b(0) <> 0
                    Case &H6D
                        If n = 4 Then Return BitConverter.ToSingle(b, 0)
                        Return BitConverter.ToDouble(b, 0)
                    Case &H6E
                        If n = 4 Then Return BitConverter.ToInt32(b, 0) / 10000D
                        Return ((CLng(BitConverter.ToInt32(b, 0)) << 32) Or BitConverter.ToUInt32(b, 4)) / 10000D
                    Case &H6F
                        If n = 4 Then Return BaseDate.AddDays(BitConverter.ToUInt16(b, 0)).AddMinutes(BitConverter.ToUInt16(b, 2))
                        Return BaseDate.AddDays(BitConverter.ToInt32(b, 0)).AddTicks(CLng(Math.Round(BitConverter.ToUInt32(b, 4) * CDbl(TimeSpan.TicksPerSecond) / 300)))
                    Case &H28, &H2A
                        Dim days = b(n - 3) Or (CInt(b(n - 2)) << 8) Or (CInt(b(n - 1)) << 16)
                        Dim time As Long = 0
                        For i = n - 4 To 0 Step -1
                            time = (time << 8) Or b(i)
                        Next
                        Return DateTime.MinValue.AddDays(days).AddTicks(time * CLng(10 ^ (7 - Scale)))
                    Case &H24 : Return New Guid(b)
                    Case Else
                        ' DECIMALN/NUMERICN: sign, then the magnitude (at most 96 bits here).
                        Dim magnitude(15) As Byte
                        Array.Copy(b, 1, magnitude, 0, n - 1)
                        Return New Decimal(BitConverter.ToInt32(magnitude, 0), BitConverter.ToInt32(magnitude, 4), BitConverter.ToInt32(magnitude, 8), b(0) = 0, Scale)
                End Select
            End If
            If Code = &HA5 OrElse Code = &HAD OrElse Code = &H22 Then Return b
            Return If(IsUnicode, Encoding.Unicode.GetString(b), Latin1.GetString(b)).TrimStart(ChrW(&HFEFF))
        End Function
    End Class
End Namespace
