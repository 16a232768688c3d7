' Part of the SQL Server stand-in: T-SQL data types and the conversions between them.
' Values are kept as SQLite keeps them: Long, Double, String, Byte() or DBNull; a datetime is
' the text "yyyy-MM-dd HH:mm:ss.fff", a bit is 0 or 1.
Imports System.Text.RegularExpressions
Imports System.Globalization
Imports System.Text

Namespace Engine

    Friend Class TsqlError : Inherits Exception
        Public Number As Integer
        Public Severity As Byte = 16
        Public State As Byte = 1
        Public AbortsBatch As Boolean = True
        Public Procedure As String
        Public LineNumber As Integer

        Public Sub New(number As Integer, message As String, Optional abortsBatch As Boolean = True)
            MyBase.New(message)
            Me.Number = number
            Me.AbortsBatch = abortsBatch
        End Sub
    End Class

    Friend Class TType
        Public Name As String           ' lower case T-SQL name; "" when unknown
        Public Length As Integer        ' (n)(var)char/binary; -1 = max
        Public Precision As Integer
        Public Scale As Integer

        Public Shared ReadOnly Unknown As New TType With {.Name = ""}
        Public Shared ReadOnly Int As New TType With {.Name = "int"}
        Public Shared ReadOnly BigInt As New TType With {.Name = "bigint"}
        Public Shared ReadOnly Bit As New TType With {.Name = "bit"}
        Public Shared ReadOnly Float As New TType With {.Name = "float"}
        Public Shared ReadOnly DateTime As New TType With {.Name = "datetime"}
        Public Shared ReadOnly NVarChar As New TType With {.Name = "nvarchar", .Length = 4000}
        Public Shared ReadOnly VarChar As New TType With {.Name = "varchar", .Length = 8000}
        Public Shared ReadOnly SysName As New TType With {.Name = "nvarchar", .Length = 128}

        Public Shared Function Str(len As Integer, Optional unicode As Boolean = True) As TType
            Return New TType With {.Name = If(unicode, "nvarchar", "varchar"), .Length = len}
        End Function

        Public Shared Function Dec(p As Integer, s As Integer) As TType
            Return New TType With {.Name = "decimal", .Precision = Math.Min(38, Math.Max(1, p)), .Scale = Math.Max(0, Math.Min(s, 38))}
        End Function

        Public ReadOnly Property IsUnknown As Boolean
            Get
                Return Name = ""
            End Get
        End Property
        Public ReadOnly Property IsString As Boolean
            Get
                Select Case Name
                    Case "nvarchar", "varchar", "nchar", "char", "ntext", "text", "xml", "sysname" : Return True
                End Select
                Return False
            End Get
        End Property
        Public ReadOnly Property IsDate As Boolean
            Get
                Select Case Name
                    Case "datetime", "smalldatetime", "date", "datetime2", "time" : Return True
                End Select
                Return False
            End Get
        End Property
        Public ReadOnly Property IsInteger As Boolean
            Get
                Select Case Name
                    Case "int", "bigint", "smallint", "tinyint", "bit" : Return True
                End Select
                Return False
            End Get
        End Property
        Public ReadOnly Property IsExact As Boolean
            Get
                Select Case Name
                    Case "decimal", "numeric", "money", "smallmoney" : Return True
                End Select
                Return False
            End Get
        End Property
        Public ReadOnly Property IsNumeric As Boolean
            Get
                Return IsInteger OrElse IsExact OrElse Name = "float" OrElse Name = "real"
            End Get
        End Property
        Public ReadOnly Property IsBinary As Boolean
            Get
                Return Name = "varbinary" OrElse Name = "binary" OrElse Name = "image" OrElse Name = "timestamp" OrElse Name = "rowversion"
            End Get
        End Property

        ' SQL Server's data type precedence (higher wins in an expression).
        Public ReadOnly Property Rank As Integer
            Get
                Select Case Name
                    Case "datetime2" : Return 30
                    Case "datetime" : Return 29
                    Case "smalldatetime" : Return 28
                    Case "date" : Return 27
                    Case "time" : Return 26
                    Case "float" : Return 25
                    Case "real" : Return 24
                    Case "decimal", "numeric" : Return 23
                    Case "money" : Return 22
                    Case "smallmoney" : Return 21
                    Case "bigint" : Return 20
                    Case "int" : Return 19
                    Case "smallint" : Return 18
                    Case "tinyint" : Return 17
                    Case "bit" : Return 16
                    Case "ntext" : Return 15
                    Case "text" : Return 14
                    Case "image" : Return 13
                    Case "uniqueidentifier" : Return 12
                    Case "nvarchar", "sysname", "xml" : Return 11
                    Case "nchar" : Return 10
                    Case "varchar" : Return 9
                    Case "char" : Return 8
                    Case "varbinary" : Return 7
                    Case "binary" : Return 6
                End Select
                Return 0
            End Get
        End Property

        Public Shared Function Higher(a As TType, b As TType) As TType
            If a.IsUnknown Then Return b
            If b.IsUnknown Then Return a
            If a.IsString AndAlso b.IsString Then
                Dim uni = a.Name.StartsWith("n") OrElse b.Name.StartsWith("n")
                Dim len = If(a.Length < 0 OrElse b.Length < 0, -1, Math.Max(a.Length, b.Length))
                Return Str(len, uni)
            End If
            If a.IsExact AndAlso b.IsExact Then Return Dec(Math.Max(a.Precision, b.Precision), Math.Max(a.Scale, b.Scale))
            Return If(b.Rank > a.Rank, b, a)
        End Function

        ' The type as written in a SQLite column declaration (kept there so it can be read back).
        Public Function Decl() As String
            Select Case Name
                Case "nvarchar", "varchar", "nchar", "char", "varbinary", "binary"
                    Return Name & "(" & If(Length < 0, "-1", CStr(Length)) & ")"
                Case "decimal", "numeric"
                    Return Name & "(" & Precision & "," & Scale & ")"
                Case "" : Return "nvarchar(max)"
            End Select
            Return Name
        End Function

        Public Overrides Function ToString() As String
            Return Decl()
        End Function

        ' Parses a declared type back ("nvarchar(50)", "decimal(10,2)", "INTEGER"...).
        Public Shared Function Parse(decl As String) As TType
            If String.IsNullOrEmpty(decl) Then Return Unknown
            Dim s = decl.Trim().ToLowerInvariant()
            Dim t As New TType
            Dim p = s.IndexOf("("c)
            Dim args As String() = {}
            If p >= 0 Then
                args = s.Substring(p + 1).TrimEnd(")"c).Split(","c)
                s = s.Substring(0, p).Trim()
            End If
            Select Case s
                Case "integer" : s = "int"
                Case "sysname" : s = "nvarchar" : t.Length = 128
                Case "double precision", "double" : s = "float"
                Case "timestamp", "rowversion" : s = "varbinary" : t.Length = 8
            End Select
            t.Name = s
            Select Case s
                Case "nvarchar", "varchar", "nchar", "char", "varbinary", "binary"
                    If args.Length > 0 Then
                        t.Length = If(args(0).Trim() = "max", -1, CInt(args(0).Trim()))
                    ElseIf t.Length = 0 Then
                        t.Length = If(s.EndsWith("char") AndAlso Not s.StartsWith("var") AndAlso Not s.StartsWith("nvar"), 1, 30)
                    End If
                Case "decimal", "numeric"
                    t.Precision = If(args.Length > 0, CInt(args(0).Trim()), 18)
                    t.Scale = If(args.Length > 1, CInt(args(1).Trim()), 0)
                Case "money", "smallmoney"
                    t.Precision = 19 : t.Scale = 4
                Case "ntext", "text", "xml", "image"
                    t.Length = -1
            End Select
            Return t
        End Function
    End Class

    ' Conversions between the SQLite storage form, T-SQL types and CLR values.
    Friend Class Conv
        <ThreadStatic> Public Shared DateFormatSetting As String
        Public Shared ReadOnly Property DateFormat As String
            Get
                Return If(DateFormatSetting, "mdy")
            End Get
        End Property
        Private Shared ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
        Private Shared ReadOnly Months As String() = {"jan", "feb", "mar", "apr", "may", "jun", "jul", "aug", "sep", "oct", "nov", "dec"}
        Public Shared ReadOnly BaseDate As New Date(1900, 1, 1)

        Public Shared Function FormatDate(d As Date) As String
            Return d.ToString("yyyy-MM-dd HH:mm:ss.fff", Inv)
        End Function

        Public Shared Function IsNull(v As Object) As Boolean
            Return v Is Nothing OrElse TypeOf v Is DBNull
        End Function

        ' A value from the SQLite side as a date (text in any form SQL Server reads, or days since 1900).
        Public Shared Function ToDate(v As Object, Optional style As Integer = 0, Optional dateFmt As String = Nothing) As Date
            If TypeOf v Is Date Then Return CDate(v)
            If TypeOf v Is Long OrElse TypeOf v Is Integer OrElse TypeOf v Is Double OrElse TypeOf v Is Decimal Then
                Return BaseDate.AddDays(Convert.ToDouble(v))
            End If
            If TypeOf v Is Byte() Then
                Dim b = DirectCast(v, Byte())
                If b.Length = 8 Then
                    Dim days = (CInt(b(0)) << 24) Or (CInt(b(1)) << 16) Or (CInt(b(2)) << 8) Or b(3)
                    Dim ticks = (CLng(b(4)) << 24) Or (CLng(b(5)) << 16) Or (CLng(b(6)) << 8) Or b(7)
                    Return BaseDate.AddDays(days).AddMilliseconds(Math.Round(ticks * 10 / 3.0))
                End If
            End If
            Dim s = CStr(v)
            Dim d As Date
            If Not TryParseDate(s, style, If(dateFmt, DateFormat), d) Then
                Throw New TsqlError(241, "Conversion failed when converting date and/or time from character string.")
            End If
            Return d
        End Function

        Public Shared Function TryParseDate(text As String, style As Integer, dateFmt As String, ByRef result As Date) As Boolean
            Dim s = text.Trim()
            If s = "" Then result = BaseDate : Return True
            ' canonical form (fast path)
            If s.Length = 23 AndAlso s(4) = "-"c AndAlso s(10) = " "c AndAlso Date.TryParseExact(s, "yyyy-MM-dd HH:mm:ss.fff", Inv, DateTimeStyles.None, result) Then Return True
            Dim datePart As String = s, timePart As String = ""
            ' split off the time: ISO "T" or the first space followed by something with ":" or AM/PM
            Dim tpos = s.IndexOf("T"c)
            If tpos = 10 AndAlso s.Length > 11 AndAlso Char.IsDigit(s(11)) Then
                datePart = s.Substring(0, 10) : timePart = s.Substring(11)
            Else
                Dim m = Regex.Match(s, "^(.*?)\s*(\d{1,2}:\d{1,2}(:\d{1,2}([.:]\d{1,7})?)?\s*([AaPp][Mm])?|\d{1,2}\s*[AaPp][Mm])$")
                If m.Success Then
                    datePart = m.Groups(1).Value.Trim() : timePart = m.Groups(2).Value.Trim()
                End If
            End If
            Dim y, mo, dd As Integer
            If datePart = "" Then
                y = 1900 : mo = 1 : dd = 1
            ElseIf Not ParseDatePart(datePart, style, dateFmt, y, mo, dd) Then
                Return False
            End If
            Dim h, mi, sec, ms As Integer
            If timePart <> "" AndAlso Not ParseTimePart(timePart, h, mi, sec, ms) Then Return False
            Try
                result = New Date(y, mo, dd, h, mi, sec).AddMilliseconds(ms)
                Return True
            Catch
                Return False
            End Try
        End Function

        Private Shared Function ParseDatePart(s As String, style As Integer, dateFmt As String, ByRef y As Integer, ByRef m As Integer, ByRef d As Integer) As Boolean
            ' yyyyMMdd
            If s.Length = 8 AndAlso s.All(AddressOf Char.IsDigit) Then
                y = CInt(s.Substring(0, 4)) : m = CInt(s.Substring(4, 2)) : d = CInt(s.Substring(6, 2))
                Return True
            End If
            Dim parts = s.Split(New Char() {"/"c, "-"c, "."c, " "c, ","c}, StringSplitOptions.RemoveEmptyEntries)
            If parts.Length <> 3 Then Return False
            Dim mon = -1
            For i = 0 To 2
                If Not parts(i).All(AddressOf Char.IsDigit) Then
                    Dim p = parts(i).ToLowerInvariant()
                    mon = Array.FindIndex(Months, Function(x) p.StartsWith(x))
                    If mon < 0 Then Return False
                    ' "Jan 15 2024", "15 Jan 2024"
                    Dim nums = Enumerable.Range(0, 3).Where(Function(k) k <> i).ToList()
                    m = mon + 1
                    If i < 2 Then
                        d = CInt(parts(nums(0))) : y = FixYear(CInt(parts(nums(1))), parts(nums(1)).Length)
                    Else
                        y = FixYear(CInt(parts(nums(0))), parts(nums(0)).Length) : d = CInt(parts(nums(1)))
                    End If
                    Return True
                End If
            Next
            Dim a = CInt(parts(0)), b = CInt(parts(1)), c = CInt(parts(2))
            If parts(0).Length = 4 Then
                ' yyyy-mm-dd (ydm only under dateformat ydm)
                y = a
                If dateFmt = "ydm" Then d = b : m = c Else m = b : d = c
                Return True
            End If
            Dim fmt = dateFmt
            Select Case style
                Case 103, 3, 104, 4, 105, 5 : fmt = "dmy"
                Case 101, 1, 110, 10 : fmt = "mdy"
                Case 102, 2, 111, 11 : fmt = "ymd"
            End Select
            Select Case fmt
                Case "dmy" : d = a : m = b : y = FixYear(c, parts(2).Length)
                Case "ymd" : y = FixYear(a, parts(0).Length) : m = b : d = c
                Case "ydm" : y = FixYear(a, parts(0).Length) : d = b : m = c
                Case "myd" : m = a : y = FixYear(b, parts(1).Length) : d = c
                Case "dym" : d = a : y = FixYear(b, parts(1).Length) : m = c
                Case Else : m = a : d = b : y = FixYear(c, parts(2).Length)
            End Select
            Return True
        End Function

        Private Shared Function FixYear(y As Integer, digits As Integer) As Integer
            If digits <= 2 Then Return If(y < 50, 2000 + y, 1900 + y)
            Return y
        End Function

        Private Shared Function ParseTimePart(s As String, ByRef h As Integer, ByRef mi As Integer, ByRef sec As Integer, ByRef ms As Integer) As Boolean
            Dim t = s.Trim().ToUpperInvariant()
            Dim pm = False, am = False
            If t.EndsWith("PM") Then pm = True : t = t.Substring(0, t.Length - 2).Trim()
            If t.EndsWith("AM") Then am = True : t = t.Substring(0, t.Length - 2).Trim()
            Dim fracText = ""
            Dim dot = t.IndexOf("."c)
            If dot >= 0 Then fracText = t.Substring(dot + 1) : t = t.Substring(0, dot)
            Dim p = t.Split(":"c)
            If p.Length > 4 Then Return False
            Try
                h = CInt(p(0))
                mi = If(p.Length > 1, CInt(p(1)), 0)
                sec = If(p.Length > 2, CInt(p(2)), 0)
                If p.Length > 3 Then ms = CInt(p(3))
                If fracText <> "" Then ms = CInt(Math.Round(Double.Parse("0." & fracText, Inv) * 1000))
            Catch
                Return False
            End Try
            If pm AndAlso h < 12 Then h += 12
            If am AndAlso h = 12 Then h = 0
            Return h < 24 AndAlso mi < 60 AndAlso sec < 60
        End Function

        Private Shared ReadOnly MonShort As String() = {"Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec"}

        ' datetime -> text with a CONVERT style
        Public Shared Function DateToString(d As Date, style As Integer) As String
            Dim hh12 = If(d.Hour Mod 12 = 0, 12, d.Hour Mod 12)
            Dim ampm = If(d.Hour < 12, "AM", "PM")
            Select Case style
                Case 1 : Return d.ToString("MM/dd/yy", Inv)
                Case 101 : Return d.ToString("MM/dd/yyyy", Inv)
                Case 2 : Return d.ToString("yy.MM.dd", Inv)
                Case 102 : Return d.ToString("yyyy.MM.dd", Inv)
                Case 3 : Return d.ToString("dd/MM/yy", Inv)
                Case 103 : Return d.ToString("dd/MM/yyyy", Inv)
                Case 4 : Return d.ToString("dd.MM.yy", Inv)
                Case 104 : Return d.ToString("dd.MM.yyyy", Inv)
                Case 5 : Return d.ToString("dd-MM-yy", Inv)
                Case 105 : Return d.ToString("dd-MM-yyyy", Inv)
                Case 6 : Return d.ToString("dd ", Inv) & MonShort(d.Month - 1) & d.ToString(" yy", Inv)
                Case 106 : Return d.ToString("dd ", Inv) & MonShort(d.Month - 1) & d.ToString(" yyyy", Inv)
                Case 7 : Return MonShort(d.Month - 1) & d.ToString(" dd, yy", Inv)
                Case 107 : Return MonShort(d.Month - 1) & d.ToString(" dd, yyyy", Inv)
                Case 8, 108 : Return d.ToString("HH:mm:ss", Inv)
                Case 10 : Return d.ToString("MM-dd-yy", Inv)
                Case 110 : Return d.ToString("MM-dd-yyyy", Inv)
                Case 11 : Return d.ToString("yy/MM/dd", Inv)
                Case 111 : Return d.ToString("yyyy/MM/dd", Inv)
                Case 12 : Return d.ToString("yyMMdd", Inv)
                Case 112 : Return d.ToString("yyyyMMdd", Inv)
                Case 13, 113 : Return d.ToString("dd ", Inv) & MonShort(d.Month - 1) & d.ToString(" yyyy HH:mm:ss:fff", Inv)
                Case 14, 114 : Return d.ToString("HH:mm:ss:fff", Inv)
                Case 20, 120 : Return d.ToString("yyyy-MM-dd HH:mm:ss", Inv)
                Case 21, 121, 25 : Return d.ToString("yyyy-MM-dd HH:mm:ss.fff", Inv)
                Case 126, 127 : Return d.ToString("yyyy-MM-ddTHH:mm:ss" & If(d.Millisecond <> 0, ".fff", ""), Inv)
                Case 9, 109
                    Return MonShort(d.Month - 1) & " " & d.Day.ToString().PadLeft(2) & " " & d.Year & " " & hh12.ToString().PadLeft(2) & d.ToString(":mm:ss:fff", Inv) & ampm
                Case Else
                    Return MonShort(d.Month - 1) & " " & d.Day.ToString().PadLeft(2) & " " & d.Year & " " & hh12.ToString().PadLeft(2) & d.ToString(":mm", Inv) & ampm
            End Select
        End Function

        ' Converts a stored value (whose T-SQL type is src, may be unknown) to type t; the result is
        ' again in storage form.
        Public Shared Function ToType(v As Object, t As TType, src As TType, Optional style As Integer = -1) As Object
            If IsNull(v) Then Return DBNull.Value
            If t Is Nothing OrElse t.IsUnknown Then Return v
            If src Is Nothing Then src = TType.Unknown
            Select Case t.Name
                Case "int", "bigint", "smallint", "tinyint"
                    Dim r As Long
                    If TypeOf v Is Long Then
                        r = CLng(v)
                    ElseIf TypeOf v Is Double Then
                        r = CLng(Math.Truncate(CDbl(v)))
                    ElseIf TypeOf v Is String Then
                        If src.IsDate Then Return CLng(Math.Floor((ToDate(v) - BaseDate).TotalDays + 0.5 / 86400000))
                        Dim s = CStr(v).Trim()
                        Dim dv As Decimal
                        If Long.TryParse(s, NumberStyles.Integer, Inv, r) Then
                        ElseIf (src.IsExact OrElse src.Name = "float") AndAlso Decimal.TryParse(s, NumberStyles.Float, Inv, dv) Then
                            r = CLng(Math.Truncate(dv))
                        Else
                            Throw New TsqlError(245, "Conversion failed when converting the " & SrcName(src, "varchar") & " value '" & s & "' to data type " & t.Name & ".")
                        End If
                    ElseIf TypeOf v Is Byte() Then
                        Dim b = DirectCast(v, Byte())
                        For Each x In b : r = (r << 8) Or x : Next
                    Else
                        r = Convert.ToInt64(v)
                    End If
                    Select Case t.Name
                        Case "int" : If r > Integer.MaxValue OrElse r < Integer.MinValue Then Throw New TsqlError(8115, "Arithmetic overflow error converting expression to data type int.")
                        Case "smallint" : If r > Short.MaxValue OrElse r < Short.MinValue Then Throw New TsqlError(8115, "Arithmetic overflow error converting expression to data type smallint.")
                        Case "tinyint" : If r > 255 OrElse r < 0 Then Throw New TsqlError(8115, "Arithmetic overflow error converting expression to data type tinyint.")
                    End Select
                    Return r
                Case "bit"
                    If TypeOf v Is String Then
                        Dim s = CStr(v).Trim()
                        If s.Equals("true", StringComparison.OrdinalIgnoreCase) Then Return 1L
                        If s.Equals("false", StringComparison.OrdinalIgnoreCase) Then Return 0L
                        Dim dv As Double
                        If Double.TryParse(s, NumberStyles.Float, Inv, dv) Then Return If(dv <> 0, 1L, 0L)
                        Throw New TsqlError(245, "Conversion failed when converting the varchar value '" & s & "' to data type bit.")
                    End If
                    Return If(Convert.ToDouble(v) <> 0, 1L, 0L)
                Case "decimal", "numeric", "money", "smallmoney", "float", "real"
                    Dim dv As Double
                    If TypeOf v Is String Then
                        If src.IsDate Then
                            dv = (ToDate(v) - BaseDate).TotalDays
                        Else
                            Dim s = CStr(v).Trim()
                            If Not Double.TryParse(s, NumberStyles.Float, Inv, dv) Then
                                Throw New TsqlError(8114, "Error converting data type " & SrcName(src, "varchar") & " to " & t.Name & ".")
                            End If
                        End If
                    ElseIf TypeOf v Is Byte() Then
                        Return v
                    Else
                        dv = Convert.ToDouble(v)
                    End If
                    If t.IsExact Then
                        dv = Math.Round(dv, t.Scale, MidpointRounding.AwayFromZero)
                        If t.Scale = 0 AndAlso Math.Abs(dv) < 9.0E+18 Then Return CLng(dv)
                    End If
                    Return dv
                Case "datetime", "smalldatetime", "datetime2", "date", "time"
                    Dim d As Date
                    If TypeOf v Is String AndAlso src.IsDate Then
                        d = ToDate(v)
                    Else
                        d = ToDate(v, style)
                    End If
                    Select Case t.Name
                        Case "date" : d = d.Date
                        Case "time" : d = BaseDate.Add(d.TimeOfDay)
                        Case "smalldatetime"
                            d = New Date(d.Year, d.Month, d.Day, d.Hour, d.Minute, 0).AddMinutes(If(d.Second >= 30, 1, 0))
                        Case "datetime"
                            ' datetime keeps 1/300 s
                            Dim ms = d.Millisecond
                            Dim r = CInt(Math.Round(ms * 0.3)) / 0.3
                            d = d.AddMilliseconds(Math.Round(r) - ms)
                    End Select
                    Return FormatDate(d)
                Case "nvarchar", "varchar", "nchar", "char", "ntext", "text", "xml", "sysname"
                    Dim s As String
                    If src.IsDate AndAlso TypeOf v Is String Then
                        s = DateToString(ToDate(v), If(style < 0, 0, style))
                    ElseIf TypeOf v Is Double Then
                        If src.IsExact Then
                            s = CDbl(v).ToString("F" & src.Scale, Inv)
                        Else
                            s = FloatToString(CDbl(v), style)
                        End If
                    ElseIf TypeOf v Is Long AndAlso src.IsExact AndAlso src.Scale > 0 Then
                        s = CDbl(v).ToString("F" & src.Scale, Inv)
                    ElseIf TypeOf v Is Byte() Then
                        s = Encoding.Default.GetString(DirectCast(v, Byte()))
                    ElseIf src.Name = "bit" Then
                        s = CStr(v)
                    Else
                        s = Convert.ToString(v, Inv)
                    End If
                    If t.Length > 0 Then
                        If s.Length > t.Length Then
                            s = s.Substring(0, t.Length)
                        ElseIf (t.Name = "char" OrElse t.Name = "nchar") AndAlso s.Length < t.Length Then
                            s = s.PadRight(t.Length)
                        End If
                    End If
                    Return s
                Case "varbinary", "binary", "image"
                    If TypeOf v Is Byte() Then Return v
                    If TypeOf v Is String Then Return Encoding.Default.GetBytes(CStr(v))
                    Dim l = Convert.ToInt64(v)
                    Dim b = BitConverter.GetBytes(CInt(l))
                    Array.Reverse(b)
                    Return b
                Case "uniqueidentifier"
                    Return CStr(v).ToUpperInvariant()
            End Select
            Return v
        End Function

        Private Shared Function SrcName(src As TType, dflt As String) As String
            Return If(src.IsUnknown, dflt, src.Name)
        End Function

        Private Shared Function FloatToString(d As Double, style As Integer) As String
            If d = Math.Floor(d) AndAlso Math.Abs(d) < 1000000.0 Then Return CLng(d).ToString(Inv)
            If Math.Abs(d) >= 1000000.0 OrElse (Math.Abs(d) < 0.0001 AndAlso d <> 0) Then
                Return d.ToString("0.#####e+000", Inv)
            End If
            Return d.ToString("G6", Inv)
        End Function

        ' A stored value as the CLR value SqlClient expects for type t.
        Public Shared Function ToClr(v As Object, t As TType) As Object
            If IsNull(v) Then Return DBNull.Value
            Select Case t.Name
                Case "int" : Return CInt(Convert.ToInt64(If(TypeOf v Is Double, Math.Truncate(CDbl(v)), v)))
                Case "bigint" : Return Convert.ToInt64(If(TypeOf v Is Double, Math.Truncate(CDbl(v)), v))
                Case "smallint" : Return CShort(Convert.ToInt64(v))
                Case "tinyint" : Return CByte(Convert.ToInt64(v))
                Case "bit"
                    If TypeOf v Is String Then Return CLng(ToType(v, TType.Bit, TType.Unknown)) <> 0
                    Return Convert.ToDouble(v) <> 0
                Case "decimal", "numeric", "money", "smallmoney"
                    Dim dv As Decimal
                    If TypeOf v Is String Then dv = Decimal.Parse(CStr(v), NumberStyles.Float, Inv) Else dv = Convert.ToDecimal(v)
                    Return Math.Round(dv, t.Scale, MidpointRounding.AwayFromZero)
                Case "float"
                    If TypeOf v Is String Then Return Double.Parse(CStr(v), NumberStyles.Float, Inv)
                    Return Convert.ToDouble(v)
                Case "real"
                    If TypeOf v Is String Then Return Single.Parse(CStr(v), NumberStyles.Float, Inv)
                    Return Convert.ToSingle(v)
                Case "datetime", "smalldatetime", "datetime2", "date", "time"
                    Return ToDate(v)
                Case "varbinary", "binary", "image"
                    If TypeOf v Is Byte() Then Return v
                    Return ToType(v, t, TType.Unknown)
                Case "uniqueidentifier"
                    If TypeOf v Is Byte() Then Return New Guid(DirectCast(v, Byte()))
                    Return New Guid(CStr(v))
                Case "nvarchar", "varchar", "nchar", "char", "ntext", "text", "xml", "sysname", ""
                    If TypeOf v Is Byte() Then Return Encoding.Default.GetString(DirectCast(v, Byte()))
                    If TypeOf v Is Double Then Return FloatToString(CDbl(v), 0)
                    Return Convert.ToString(v, Inv)
            End Select
            Return v
        End Function

        ' A CLR value (parameter, bulk row) in storage form, for a column or variable of type t.
        Public Shared Function FromClr(v As Object, t As TType) As Object
            If IsNull(v) Then Return DBNull.Value
            Dim stored As Object
            Dim src As TType = TType.Unknown
            If TypeOf v Is Date Then
                stored = FormatDate(CDate(v)) : src = TType.DateTime
            ElseIf TypeOf v Is DateTimeOffset Then
                stored = FormatDate(DirectCast(v, DateTimeOffset).DateTime) : src = TType.DateTime
            ElseIf TypeOf v Is TimeSpan Then
                stored = FormatDate(BaseDate.Add(DirectCast(v, TimeSpan))) : src = TType.DateTime
            ElseIf TypeOf v Is Boolean Then
                stored = If(CBool(v), 1L, 0L) : src = TType.Bit
            ElseIf TypeOf v Is Integer OrElse TypeOf v Is Long OrElse TypeOf v Is Short OrElse TypeOf v Is Byte OrElse TypeOf v Is SByte OrElse TypeOf v Is UShort OrElse TypeOf v Is UInteger Then
                stored = Convert.ToInt64(v) : src = TType.BigInt
            ElseIf TypeOf v Is Decimal Then
                Dim dv = CDec(v)
                If dv = Math.Truncate(dv) AndAlso Math.Abs(dv) < 9.0E+18D Then stored = CLng(dv) Else stored = CDbl(dv)
                src = TType.Dec(38, 10)
            ElseIf TypeOf v Is Double OrElse TypeOf v Is Single Then
                stored = Convert.ToDouble(v) : src = TType.Float
            ElseIf TypeOf v Is Guid Then
                stored = v.ToString().ToUpperInvariant()
            ElseIf TypeOf v Is Byte() Then
                stored = v
            ElseIf TypeOf v Is Char() Then
                stored = New String(DirectCast(v, Char()))
            Else
                stored = Convert.ToString(v, Inv)
            End If
            If t Is Nothing OrElse t.IsUnknown Then Return stored
            If t.IsString AndAlso TypeOf stored Is String AndAlso src.IsUnknown Then Return stored
            Return ToType(stored, t, src)
        End Function

        ' The T-SQL type a CLR value would have as a parameter without a declared type.
        Public Shared Function TypeOfClr(v As Object) As TType
            If TypeOf v Is Date Then Return TType.DateTime
            If TypeOf v Is Boolean Then Return TType.Bit
            If TypeOf v Is Integer OrElse TypeOf v Is Short OrElse TypeOf v Is Byte Then Return TType.Int
            If TypeOf v Is Long Then Return TType.BigInt
            If TypeOf v Is Decimal Then Return TType.Dec(38, 10)
            If TypeOf v Is Double OrElse TypeOf v Is Single Then Return TType.Float
            If TypeOf v Is Byte() Then Return New TType With {.Name = "varbinary", .Length = -1}
            If TypeOf v Is Guid Then Return New TType With {.Name = "uniqueidentifier"}
            Return TType.NVarChar
        End Function

        ' T-SQL truthiness of a condition value computed by SQLite.
        Public Shared Function IsTrue(v As Object) As Boolean
            If IsNull(v) Then Return False
            Return Convert.ToDouble(v, Inv) <> 0
        End Function
    End Class

End Namespace
