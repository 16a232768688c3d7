' Part of the SQL Server stand-in: the T-SQL functions and the case-insensitive collation that
' the translated SQL calls inside SQLite.
Imports System.Text.RegularExpressions
Imports System.Globalization
Imports System.Text
Imports Mono.Data.Sqlite

Namespace Engine

    ' Strings compare as SQL Server's default collation does: case-insensitive, trailing spaces ignored.
    <SqliteFunction(Name:="TSQL", FuncType:=FunctionType.Collation)>
    Friend Class TsqlCollation : Inherits SqliteFunction
        Public Overrides Function Compare(a As String, b As String) As Integer
            Return CompareText(a, b)
        End Function

        Public Shared Function CompareText(a As String, b As String) As Integer
            Return String.Compare(a.TrimEnd(" "c), b.TrimEnd(" "c), StringComparison.OrdinalIgnoreCase)
        End Function
    End Class

    ' tsql('name', args...): one entry point for every T-SQL function that SQLite lacks.
    <SqliteFunction(Name:="tsql", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class TsqlFunction : Inherits SqliteFunction
        Private Shared ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
        Private Shared ReadOnly TypeCache As New Concurrent.ConcurrentDictionary(Of String, TType)

        ' an error raised inside SQLite is kept here and thrown by the session after the statement
        <ThreadStatic> Public Shared Pending As TsqlError

        Public Overrides Function Invoke(args() As Object) As Object
            Try
                Return Run(CStr(args(0)), args)
            Catch ex As TsqlError
                If Pending Is Nothing Then Pending = ex
            Catch ex As Exception
                If Pending Is Nothing Then Pending = New TsqlError(8114, ex.Message)
            End Try
            Return DBNull.Value
        End Function

        Private Shared Function DeclaredType(decl As Object) As TType
            If Conv.IsNull(decl) Then Return TType.Unknown
            Return TypeCache.GetOrAdd(CStr(decl), Function(k) TType.Parse(k))
        End Function

        Private Shared Function AsText(v As Object) As String
            If TypeOf v Is String Then Return CStr(v)
            If TypeOf v Is Double Then Return Conv.ToClr(v, TType.NVarChar)
            If TypeOf v Is Byte() Then Return Encoding.Default.GetString(DirectCast(v, Byte()))
            Return Convert.ToString(v, Inv)
        End Function

        Private Shared Function AsLong(v As Object) As Long
            If TypeOf v Is Long Then Return CLng(v)
            Return CLng(Conv.ToType(v, TType.BigInt, TType.Unknown))
        End Function

        Public Shared Function Run(name As String, a() As Object) As Object
            ' a(0) is the name; NULL in any argument gives NULL unless stated otherwise
            Select Case name
                Case "conv"         ' conv(targetDecl, value, srcDecl, style)
                    Dim style = If(a.Length > 4 AndAlso Not Conv.IsNull(a(4)), CInt(AsLong(a(4))), -1)
                    Return Conv.ToType(a(2), DeclaredType(a(1)), DeclaredType(a(3)), style)
                Case "try_conv"
                    Try
                        Dim style = If(a.Length > 4 AndAlso Not Conv.IsNull(a(4)), CInt(AsLong(a(4))), -1)
                        Return Conv.ToType(a(2), DeclaredType(a(1)), DeclaredType(a(3)), style)
                    Catch ex As TsqlError
                        Return DBNull.Value
                    End Try
                Case "getdate"
                    Return Conv.FormatDate(Date.Now)
                Case "getutcdate"
                    Return Conv.FormatDate(Date.UtcNow)
                Case "newid"
                    Return Guid.NewGuid().ToString().ToUpperInvariant()
                Case "objid"
                    If Conv.IsNull(a(1)) Then Return DBNull.Value
                    Return ObjectId(CStr(a(1)))
                Case "add"          ' + with operand types known only at run time
                    If Conv.IsNull(a(1)) OrElse Conv.IsNull(a(2)) Then Return DBNull.Value
                    If TypeOf a(1) Is String AndAlso TypeOf a(2) Is String Then Return CStr(a(1)) & CStr(a(2))
                    Dim x = Num(a(1)), y = Num(a(2))
                    If TypeOf x Is Long AndAlso TypeOf y Is Long Then Return CLng(x) + CLng(y)
                    Return Convert.ToDouble(x) + Convert.ToDouble(y)
            End Select
            For k = 1 To a.Length - 1
                If Conv.IsNull(a(k)) AndAlso Not (name = "datediff" AndAlso k = 1) Then
                    If name = "isnumeric" OrElse name = "isdate" Then Return 0L
                    If name = "replace" AndAlso k = 3 Then Continue For
                    Return DBNull.Value
                End If
            Next
            Select Case name
                Case "dateadd"      ' dateadd(part, n, date)
                    Return Conv.FormatDate(DateAdd(CStr(a(1)), Convert.ToDouble(a(2), Inv), Conv.ToDate(a(3))))
                Case "datediff"
                    Return DateDiff(CStr(a(1)), Conv.ToDate(a(2)), Conv.ToDate(a(3)))
                Case "datepart"
                    Return DatePart(CStr(a(1)), Conv.ToDate(a(2)))
                Case "datename"
                    Dim d = Conv.ToDate(a(2))
                    Select Case PartName(CStr(a(1)))
                        Case "month" : Return d.ToString("MMMM", Inv)
                        Case "weekday" : Return d.ToString("dddd", Inv)
                        Case Else : Return DatePart(CStr(a(1)), d).ToString(Inv)
                    End Select
                Case "len"
                    Return CLng(AsText(a(1)).TrimEnd(" "c).Length)
                Case "datalength"
                    If TypeOf a(1) Is Byte() Then Return CLng(DirectCast(a(1), Byte()).Length)
                    Return CLng(AsText(a(1)).Length * If(a.Length > 2 AndAlso CStr(a(2)).StartsWith("n"), 2, 1))
                Case "replace"
                    Dim find = AsText(a(2))
                    If find = "" Then Return AsText(a(1))
                    If Conv.IsNull(a(3)) Then Return DBNull.Value
                    Return ReplaceCI(AsText(a(1)), find, AsText(a(3)))
                Case "charindex"    ' charindex(find, text [, start])
                    Dim find = AsText(a(1)), text = AsText(a(2))
                    Dim start = If(a.Length > 3, Math.Max(1, CInt(AsLong(a(3)))), 1)
                    If find = "" OrElse start > text.Length Then Return 0L
                    Return CLng(text.IndexOf(find, start - 1, StringComparison.OrdinalIgnoreCase) + 1)
                Case "substring"
                    Dim text = AsText(a(1))
                    Dim st = AsLong(a(2)), ln = AsLong(a(3))
                    If ln < 0 Then Throw New TsqlError(537, "Invalid length parameter passed to the LEFT or SUBSTRING function.")
                    Dim e = st + ln     ' exclusive end, 1-based
                    Dim from = Math.Max(1, st)
                    Dim upto = Math.Min(text.Length + 1, e)
                    If upto <= from Then Return ""
                    Return text.Substring(CInt(from - 1), CInt(upto - from))
                Case "left"
                    Dim text = AsText(a(1)), n = AsLong(a(2))
                    If n < 0 Then Throw New TsqlError(537, "Invalid length parameter passed to the left function.")
                    Return If(n >= text.Length, text, text.Substring(0, CInt(n)))
                Case "right"
                    Dim text = AsText(a(1)), n = AsLong(a(2))
                    If n < 0 Then Throw New TsqlError(537, "Invalid length parameter passed to the right function.")
                    Return If(n >= text.Length, text, text.Substring(text.Length - CInt(n)))
                Case "upper" : Return AsText(a(1)).ToUpperInvariant()
                Case "lower" : Return AsText(a(1)).ToLowerInvariant()
                Case "ltrim" : Return AsText(a(1)).TrimStart(" "c)
                Case "rtrim" : Return AsText(a(1)).TrimEnd(" "c)
                Case "trim" : Return AsText(a(1)).Trim(" "c)
                Case "space" : Return New String(" "c, CInt(Math.Max(0, AsLong(a(1)))))
                Case "replicate"
                    Dim n = AsLong(a(2))
                    If n < 0 Then Return DBNull.Value
                    Return String.Concat(Enumerable.Repeat(AsText(a(1)), CInt(n)))
                Case "reverse" : Return StrReverse(AsText(a(1)))
                Case "char" : Return ChrW(CInt(AsLong(a(1)))).ToString()
                Case "ascii", "unicode"
                    Dim text = AsText(a(1))
                    If text = "" Then Return DBNull.Value
                    Return CLng(AscW(text(0)))
                Case "stuff"        ' stuff(text, start, length, insert)
                    Dim text = AsText(a(1)), st = CInt(AsLong(a(2))), ln = CInt(AsLong(a(3)))
                    If st < 1 OrElse st > text.Length + 1 Then Return DBNull.Value
                    Return text.Substring(0, st - 1) & AsText(a(4)) & text.Substring(Math.Min(text.Length, st - 1 + ln))
                Case "isnumeric"
                    Dim dv As Double
                    If Not TypeOf a(1) Is String Then Return 1L
                    Return If(Double.TryParse(CStr(a(1)).Trim(), NumberStyles.Float Or NumberStyles.AllowThousands Or NumberStyles.AllowCurrencySymbol, Inv, dv), 1L, 0L)
                Case "isdate"
                    Dim d As Date
                    If Not TypeOf a(1) Is String Then Return 0L
                    Return If(Conv.TryParseDate(CStr(a(1)), 0, Conv.DateFormat, d) AndAlso CStr(a(1)).Trim() <> "", 1L, 0L)
                Case "round"        ' round(x, n [, truncate])
                    Dim n = CInt(AsLong(a(2)))
                    Dim trunc = a.Length > 3 AndAlso AsLong(a(3)) <> 0
                    If TypeOf a(1) Is Long AndAlso n >= 0 Then Return a(1)
                    Dim dv = Convert.ToDecimal(Num(a(1)))
                    Dim f = CDec(Math.Pow(10, Math.Abs(n)))
                    Dim r As Decimal
                    If n >= 0 Then
                        r = If(trunc, Math.Truncate(dv * f) / f, Math.Round(dv, n, MidpointRounding.AwayFromZero))
                    Else
                        r = If(trunc, Math.Truncate(dv / f) * f, Math.Round(dv / f, MidpointRounding.AwayFromZero) * f)
                    End If
                    If TypeOf a(1) Is Long Then Return CLng(r)
                    Return CDbl(r)
                Case "floor"
                    Dim x = Num(a(1))
                    If TypeOf x Is Long Then Return x
                    Return Math.Floor(CDbl(x))
                Case "ceiling"
                    Dim x = Num(a(1))
                    If TypeOf x Is Long Then Return x
                    Return Math.Ceiling(CDbl(x))
                Case "power" : Return Math.Pow(Convert.ToDouble(Num(a(1))), Convert.ToDouble(Num(a(2))))
                Case "sqrt" : Return Math.Sqrt(Convert.ToDouble(Num(a(1))))
                Case "str"          ' str(x [, length [, decimals]])
                    Dim ln = If(a.Length > 2, CInt(AsLong(a(2))), 10)
                    Dim dec = If(a.Length > 3, CInt(AsLong(a(3))), 0)
                    Dim text = Convert.ToDouble(Num(a(1))).ToString("F" & dec, Inv)
                    If text.Length > ln Then Return New String("*"c, ln)
                    Return text.PadLeft(ln)
                Case "div"          ' int / int with SQL Server's divide-by-zero error
                    Dim x = Num(a(1)), y = Num(a(2))
                    If Convert.ToDouble(y) = 0 Then Throw New TsqlError(8134, "Divide by zero error encountered.", False)
                    If TypeOf x Is Long AndAlso TypeOf y Is Long Then Return CLng(x) \ CLng(y)
                    Return Convert.ToDouble(x) / Convert.ToDouble(y)
                Case "like"         ' like(text, pattern): T-SQL patterns with [...] classes
                    Return If(LikeMatch(AsText(a(1)), AsText(a(2))), 1L, 0L)
            End Select
            Throw New TsqlError(195, "'" & name & "' is not a recognized built-in function name.")
        End Function

        Private Shared Function Num(v As Object) As Object
            If TypeOf v Is Long OrElse TypeOf v Is Double Then Return v
            If TypeOf v Is String Then
                Dim l As Long, d As Double
                Dim s = CStr(v).Trim()
                If Long.TryParse(s, NumberStyles.Integer, Inv, l) Then Return l
                If Double.TryParse(s, NumberStyles.Float, Inv, d) Then Return d
                Throw New TsqlError(245, "Conversion failed when converting the varchar value '" & s & "' to data type int.")
            End If
            Return Convert.ToDouble(v)
        End Function

        Public Shared Function ObjectId(name As String) As Long
            Dim h As Long = 17
            For Each c In name.ToLowerInvariant()
                h = (h * 31 + AscW(c)) And &H3FFFFFFFL
            Next
            Return h + 1000
        End Function

        Public Shared Function ReplaceCI(text As String, find As String, repl As String) As String
            Dim sb As New StringBuilder
            Dim i = 0
            While True
                Dim j = text.IndexOf(find, i, StringComparison.OrdinalIgnoreCase)
                If j < 0 Then Exit While
                sb.Append(text, i, j - i).Append(repl)
                i = j + find.Length
            End While
            sb.Append(text, i, text.Length - i)
            Return sb.ToString()
        End Function

        Public Shared Function PartName(p As String) As String
            Select Case p.ToLowerInvariant()
                Case "year", "yy", "yyyy" : Return "year"
                Case "quarter", "qq", "q" : Return "quarter"
                Case "month", "mm", "m" : Return "month"
                Case "dayofyear", "dy", "y" : Return "dayofyear"
                Case "day", "dd", "d" : Return "day"
                Case "week", "wk", "ww" : Return "week"
                Case "weekday", "dw", "w" : Return "weekday"
                Case "hour", "hh" : Return "hour"
                Case "minute", "mi", "n" : Return "minute"
                Case "second", "ss", "s" : Return "second"
                Case "millisecond", "ms" : Return "millisecond"
            End Select
            Throw New TsqlError(155, "'" & p & "' is not a recognized datepart option.")
        End Function

        Private Shared Function DateAdd(part As String, n As Double, d As Date) As Date
            Select Case PartName(part)
                Case "year" : Return d.AddYears(CInt(Math.Truncate(n)))
                Case "quarter" : Return d.AddMonths(3 * CInt(Math.Truncate(n)))
                Case "month" : Return d.AddMonths(CInt(Math.Truncate(n)))
                Case "day", "dayofyear", "weekday" : Return d.AddDays(Math.Truncate(n))
                Case "week" : Return d.AddDays(7 * Math.Truncate(n))
                Case "hour" : Return d.AddHours(Math.Truncate(n))
                Case "minute" : Return d.AddMinutes(Math.Truncate(n))
                Case "second" : Return d.AddSeconds(Math.Truncate(n))
                Case Else : Return d.AddMilliseconds(Math.Truncate(n))
            End Select
        End Function

        Private Shared Function DateDiff(part As String, a As Date, b As Date) As Long
            Select Case PartName(part)
                Case "year" : Return b.Year - a.Year
                Case "quarter" : Return (b.Year - a.Year) * 4 + ((b.Month - 1) \ 3 - (a.Month - 1) \ 3)
                Case "month" : Return (b.Year - a.Year) * 12 + b.Month - a.Month
                Case "day", "dayofyear", "weekday" : Return CLng((b.Date - a.Date).TotalDays)
                Case "week"
                    Return CLng((b.Date.AddDays(-CInt(b.DayOfWeek)) - a.Date.AddDays(-CInt(a.DayOfWeek))).TotalDays) \ 7
                Case "hour" : Return CLng((Trunc(b, TimeSpan.TicksPerHour) - Trunc(a, TimeSpan.TicksPerHour)).TotalHours)
                Case "minute" : Return CLng((Trunc(b, TimeSpan.TicksPerMinute) - Trunc(a, TimeSpan.TicksPerMinute)).TotalMinutes)
                Case "second" : Return CLng((Trunc(b, TimeSpan.TicksPerSecond) - Trunc(a, TimeSpan.TicksPerSecond)).TotalSeconds)
                Case Else : Return CLng((b - a).TotalMilliseconds)
            End Select
        End Function

        Private Shared Function Trunc(d As Date, unit As Long) As Date
            Return New Date(d.Ticks - d.Ticks Mod unit)
        End Function

        Private Shared Function DatePart(part As String, d As Date) As Long
            Select Case PartName(part)
                Case "year" : Return d.Year
                Case "quarter" : Return (d.Month - 1) \ 3 + 1
                Case "month" : Return d.Month
                Case "dayofyear" : Return d.DayOfYear
                Case "day" : Return d.Day
                Case "week"
                    Dim jan1 = New Date(d.Year, 1, 1)
                    Return (d.DayOfYear + CInt(jan1.DayOfWeek) - 1) \ 7 + 1
                Case "weekday" : Return CInt(d.DayOfWeek) + 1
                Case "hour" : Return d.Hour
                Case "minute" : Return d.Minute
                Case "second" : Return d.Second
                Case Else : Return d.Millisecond
            End Select
        End Function

        ' T-SQL LIKE: % _ [abc] [a-z] [^a], case-insensitive
        Public Shared Function LikeMatch(text As String, pattern As String) As Boolean
            Dim sb As New StringBuilder("^")
            Dim i = 0
            While i < pattern.Length
                Dim c = pattern(i)
                Select Case c
                    Case "%"c : sb.Append(".*")
                    Case "_"c : sb.Append(".")
                    Case "["c
                        Dim j = pattern.IndexOf("]"c, i + 1)
                        If j < 0 Then
                            sb.Append("\[")
                        Else
                            Dim body = pattern.Substring(i + 1, j - i - 1)
                            Dim neg = body.StartsWith("^")
                            If neg Then body = body.Substring(1)
                            sb.Append("[").Append(If(neg, "^", "")).Append(body.Replace("\", "\\")).Append("]")
                            i = j
                        End If
                    Case Else : sb.Append(Regex.Escape(c.ToString()))
                End Select
                i += 1
            End While
            sb.Append("$")
            Return Regex.IsMatch(text, sb.ToString(), RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        End Function
    End Class

End Namespace
