' Part of the SQL Server stand-in: turns parsed T-SQL queries and expressions into SQLite SQL,
' carrying the T-SQL type of every expression. Variables become bound SQLite parameters.
Imports System.Globalization
Imports System.Text

Namespace Engine

    Friend Class TExpr
        Public Sql As String
        Public Type As TType
        Public Sub New(sql As String, t As TType)
            Me.Sql = sql : Type = If(t, TType.Unknown)
        End Sub
    End Class

    Friend Class ColInfo
        Public Name As String
        Public Type As TType
        Public IsIdentity As Boolean
        Public NotNull As Boolean
        Public DefaultSql As String
    End Class

    Friend Class SourceInfo
        Public Alias_ As String                 ' the name that qualifies its columns
        Public Columns As New List(Of ColInfo)
        Public TableName As String              ' SQLite table name for a base table, else Nothing
        Public IsRowScope As Boolean
        Public RowValues As Object()            ' per-row evaluation (SELECT @v = @v + col ...)
    End Class

    Friend Class Scope
        Public Sources As New List(Of SourceInfo)
        Public Parent As Scope
        Public Sub New(parent As Scope)
            Me.Parent = parent
        End Sub
    End Class

    Friend Class QueryOut
        Public Sql As String
        Public Columns As New List(Of ColInfo)
        Public Scope As Scope
    End Class

    Friend Class Translator
        Private ReadOnly ses As Session
        Public Params As New Dictionary(Of String, Object)
        Public SystemTables As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        Private Shared ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

        Public Sub New(s As Session)
            ses = s
        End Sub

        Public Function Param(v As Object) As String
            Dim name = "@p" & Params.Count
            Params(name) = If(v, DBNull.Value)
            Return name
        End Function

        Public Shared Function QuoteName(name As String) As String
            ' Grave accents, not double quotes: SQLite reads a double-quoted name that is no column
            ' as a text literal, where SQL Server says "Invalid column name".
            Return "`" & name.Replace("`", "``") & "`"
        End Function

        Public Shared Function Lit(s As String) As String
            Return "'" & s.Replace("'", "''") & "'"
        End Function

        Public Shared Function ValueSql(v As Object) As String
            If Conv.IsNull(v) Then Return "NULL"
            If TypeOf v Is String Then Return Lit(CStr(v))
            If TypeOf v Is Double Then Return CDbl(v).ToString("R", Inv)
            If TypeOf v Is Decimal Then Return CDec(v).ToString(Inv)
            If TypeOf v Is Byte() Then Return "X'" & BitConverter.ToString(DirectCast(v, Byte())).Replace("-", "") & "'"
            Return Convert.ToString(v, Inv)
        End Function

        ' ---------------- conversions ----------------
        ' value of expression x converted to type t (SQL and type)
        Public Function ConvertTo(x As TExpr, t As TType, Optional style As String = Nothing) As TExpr
            If t Is Nothing OrElse t.IsUnknown Then Return x
            If style Is Nothing AndAlso Not NeedsConv(x.Type, t) Then Return New TExpr(x.Sql, t)
            If x.Sql = "NULL" Then Return New TExpr("NULL", t)
            Return New TExpr("tsql('conv'," & Lit(t.Decl()) & "," & x.Sql & "," & Lit(x.Type.Decl()) & "," & If(style, "NULL") & ")", t)
        End Function

        Private Shared Function NeedsConv(src As TType, t As TType) As Boolean
            If src.IsUnknown Then Return Not t.IsString OrElse t.Length > 0
            If t.IsDate Then Return src.Name <> t.Name
            If t.Name = "bit" Then Return src.Name <> "bit"
            If t.IsString Then
                If Not src.IsString Then Return True
                Return t.Length > 0 AndAlso (src.Length < 0 OrElse src.Length > t.Length OrElse t.Name = "char" OrElse t.Name = "nchar")
            End If
            If t.IsInteger Then Return Not src.IsInteger OrElse (t.Name <> src.Name AndAlso t.Name <> "bigint")
            If t.IsExact Then Return Not (src.IsInteger OrElse (src.IsExact AndAlso src.Scale <= t.Scale))
            If t.Name = "float" OrElse t.Name = "real" Then Return src.IsString OrElse src.IsDate
            If t.IsBinary Then Return Not src.IsBinary
            Return False
        End Function

        ' converts a string-typed operand to a date when compared or combined with a date
        Private Sub Harmonize(ByRef a As TExpr, ByRef b As TExpr)
            If a.Type.IsDate AndAlso Not b.Type.IsDate AndAlso (b.Type.IsString OrElse b.Type.IsNumeric) Then
                b = ConvertTo(b, TType.DateTime)
            ElseIf b.Type.IsDate AndAlso Not a.Type.IsDate AndAlso (a.Type.IsString OrElse a.Type.IsNumeric) Then
                a = ConvertTo(a, TType.DateTime)
            ElseIf a.Type.Name = "bit" AndAlso b.Type.IsString Then
                b = ConvertTo(b, TType.Bit)
            ElseIf b.Type.Name = "bit" AndAlso a.Type.IsString Then
                a = ConvertTo(a, TType.Bit)
            End If
        End Sub

        ' string view of a value for string functions (dates and decimals are formatted as SQL Server does)
        Private Function AsString(x As TExpr) As TExpr
            If x.Type.IsDate OrElse x.Type.IsExact OrElse x.Type.Name = "float" OrElse x.Type.Name = "real" Then Return ConvertTo(x, TType.Str(4000, False))
            Return x
        End Function

        Private Function AsDate(x As TExpr) As TExpr
            If x.Type.IsDate Then Return x
            Return ConvertTo(x, TType.DateTime)
        End Function

        Private Shared Function StrType(x As TExpr, Optional len As Integer = 0) As TType
            If x.Type.IsString Then
                If len <> 0 Then Return TType.Str(len, x.Type.Name.StartsWith("n"))
                Return x.Type
            End If
            Return TType.Str(If(len <> 0, len, 8000), False)
        End Function

        ' ---------------- expressions ----------------
        Public Function Expr(e As Expr, sc As Scope) As TExpr
            Select Case True
                Case TypeOf e Is LiteralExpr
                    Dim l = DirectCast(e, LiteralExpr)
                    If l.Value Is Nothing Then Return New TExpr("NULL", TType.Unknown)
                    Return New TExpr(ValueSql(l.Value), l.Type)
                Case TypeOf e Is VarExpr
                    Return VarRef(DirectCast(e, VarExpr).Name)
                Case TypeOf e Is ColumnExpr
                    Return Column(DirectCast(e, ColumnExpr), sc)
                Case TypeOf e Is UnaryExpr
                    Dim u = DirectCast(e, UnaryExpr)
                    Dim x = Expr(u.Operand, sc)
                    If u.Op = "NOT" Then Return New TExpr("(NOT " & x.Sql & ")", TType.Bit)
                    Return New TExpr("(" & u.Op & x.Sql & ")", x.Type)
                Case TypeOf e Is BinaryExpr
                    Return Binary(DirectCast(e, BinaryExpr), sc)
                Case TypeOf e Is IsNullExpr
                    Dim n = DirectCast(e, IsNullExpr)
                    Return New TExpr("(" & Expr(n.Operand, sc).Sql & If(n.Negated, " IS NOT NULL)", " IS NULL)"), TType.Bit)
                Case TypeOf e Is BetweenExpr
                    Dim b = DirectCast(e, BetweenExpr)
                    Dim x = Expr(b.Operand, sc), lo = Expr(b.Low, sc), hi = Expr(b.High, sc)
                    Harmonize(x, lo) : Harmonize(x, hi)
                    Dim coll = If(x.Type.IsString AndAlso lo.Type.IsString, " COLLATE TSQL", "")
                    Return New TExpr("(" & x.Sql & coll & If(b.Negated, " NOT", "") & " BETWEEN " & lo.Sql & " AND " & hi.Sql & ")", TType.Bit)
                Case TypeOf e Is InExpr
                    Dim ie = DirectCast(e, InExpr)
                    Dim x = Expr(ie.Operand, sc)
                    Dim sb As New StringBuilder("(" & x.Sql & If(x.Type.IsString, " COLLATE TSQL", "") & If(ie.Negated, " NOT IN (", " IN ("))
                    If ie.Query IsNot Nothing Then
                        sb.Append(Query(ie.Query, sc).Sql)
                    Else
                        For i = 0 To ie.Items.Count - 1
                            Dim it = Expr(ie.Items(i), sc)
                            If x.Type.IsDate AndAlso Not it.Type.IsDate Then it = AsDate(it)
                            If i > 0 Then sb.Append(",")
                            sb.Append(it.Sql)
                        Next
                    End If
                    sb.Append("))")
                    Return New TExpr(sb.ToString(), TType.Bit)
                Case TypeOf e Is ExistsExpr
                    Return New TExpr("EXISTS (" & Query(DirectCast(e, ExistsExpr).Query, sc).Sql & ")", TType.Bit)
                Case TypeOf e Is SubqueryExpr
                    Dim qo = Query(DirectCast(e, SubqueryExpr).Query, sc)
                    Return New TExpr("(" & qo.Sql & ")", If(qo.Columns.Count > 0, qo.Columns(0).Type, TType.Unknown))
                Case TypeOf e Is CaseExpr
                    Return CaseX(DirectCast(e, CaseExpr), sc)
                Case TypeOf e Is CastExpr
                    Dim c = DirectCast(e, CastExpr)
                    Dim x = Expr(c.Operand, sc)
                    Dim t = c.Type
                    If t.IsString AndAlso t.Length = 0 Then t = TType.Str(30, t.Name.StartsWith("n"))
                    Dim style As String = Nothing
                    If c.Style IsNot Nothing Then style = Expr(c.Style, sc).Sql
                    Return ConvertTo(x, t, style)
                Case TypeOf e Is FuncExpr
                    Return Func(DirectCast(e, FuncExpr), sc)
                Case TypeOf e Is DefaultExpr
                    Return New TExpr("NULL", TType.Unknown)
            End Select
            Throw New TsqlError(102, "Unsupported expression.")
        End Function

        Private Function VarRef(name As String) As TExpr
            If name.StartsWith("@@") Then
                Dim g = ses.GlobalVar(name)
                Return New TExpr(Param(g.Item1), g.Item2)
            End If
            Dim v = ses.GetVar(name)
            If v.TableName IsNot Nothing Then Throw New TsqlError(137, "Must declare the scalar variable """ & name & """.")
            Return New TExpr(Param(v.Value), v.Type)
        End Function

        Private Function Column(c As ColumnExpr, sc As Scope) As TExpr
            Dim name = c.Name
            If c.Parts.Count = 1 Then
                Select Case name.ToLowerInvariant()
                    Case "current_timestamp" : Return New TExpr("tsql('getdate')", TType.DateTime)
                    Case "current_user", "session_user", "user" : Return New TExpr("'dbo'", TType.SysName)
                    Case "system_user" : Return New TExpr("'sa'", TType.SysName)
                End Select
            End If
            Dim qual = c.Qualifier
            Dim s = sc
            While s IsNot Nothing
                For Each src In s.Sources
                    If qual IsNot Nothing AndAlso Not String.Equals(src.Alias_, qual, StringComparison.OrdinalIgnoreCase) Then Continue For
                    For ci = 0 To src.Columns.Count - 1
                        Dim col = src.Columns(ci)
                        If String.Equals(col.Name, name, StringComparison.OrdinalIgnoreCase) Then
                            If src.IsRowScope Then Return New TExpr(Param(src.RowValues(ci)), col.Type)
                            Return New TExpr(QuoteName(src.Alias_) & "." & QuoteName(col.Name), col.Type)
                        End If
                    Next
                Next
                s = s.Parent
            End While
            If qual IsNot Nothing Then Return New TExpr(QuoteName(qual) & "." & QuoteName(name), TType.Unknown)
            Return New TExpr(QuoteName(name), TType.Unknown)
        End Function

        Private Function Binary(b As BinaryExpr, sc As Scope) As TExpr
            Dim l = Expr(b.Left, sc), r = Expr(b.Right, sc)
            Select Case b.Op
                Case "AND", "OR"
                    Return New TExpr("(" & l.Sql & " " & b.Op & " " & r.Sql & ")", TType.Bit)
                Case "=", "<>", "<", ">", "<=", ">="
                    Harmonize(l, r)
                    Dim coll = If(l.Type.IsString AndAlso (r.Type.IsString OrElse r.Type.IsUnknown) OrElse r.Type.IsString AndAlso l.Type.IsUnknown, " COLLATE TSQL", "")
                    Dim op = If(b.Op = "<>", "<>", b.Op)
                    Return New TExpr("(" & l.Sql & " " & op & " " & r.Sql & coll & ")", TType.Bit)
                Case "LIKE"
                    Dim pat = TryCast(b.Right, LiteralExpr)
                    l = AsString(l)
                    If pat IsNot Nothing AndAlso TypeOf pat.Value Is String AndAlso CStr(pat.Value).Contains("[") Then
                        Return New TExpr("(tsql('like'," & l.Sql & "," & r.Sql & ")" & If(b.Negated, "=0)", "=1)"), TType.Bit)
                    End If
                    Return New TExpr("(" & l.Sql & If(b.Negated, " NOT LIKE ", " LIKE ") & r.Sql & ")", TType.Bit)
                Case "+"
                    If l.Type.IsDate OrElse r.Type.IsDate Then
                        Dim d = If(l.Type.IsDate, l, r), n = If(l.Type.IsDate, r, l)
                        Return New TExpr("tsql('dateadd','ms',(" & ConvertTo(n, TType.Float).Sql & ")*86400000," & d.Sql & ")", d.Type)
                    End If
                    If l.Type.IsString AndAlso r.Type.IsString Then
                        Dim len = If(l.Type.Length < 0 OrElse r.Type.Length < 0 OrElse l.Type.Length + r.Type.Length > 8000, -1, l.Type.Length + r.Type.Length)
                        Return New TExpr("(" & l.Sql & "||" & r.Sql & ")", TType.Str(len, l.Type.Name.StartsWith("n") OrElse r.Type.Name.StartsWith("n")))
                    End If
                    If l.Type.IsUnknown OrElse r.Type.IsUnknown OrElse l.Type.IsBinary OrElse r.Type.IsBinary Then
                        If l.Sql = "NULL" OrElse r.Sql = "NULL" Then Return New TExpr("NULL", If(l.Type.IsUnknown, r.Type, l.Type))
                        Return New TExpr("tsql('add'," & l.Sql & "," & r.Sql & ")", If(l.Type.IsUnknown, r.Type, l.Type))
                    End If
                    Return Arith("+", l, r)
                Case "-"
                    If l.Type.IsDate AndAlso Not r.Type.IsDate Then
                        Return New TExpr("tsql('dateadd','ms',-(" & ConvertTo(r, TType.Float).Sql & ")*86400000," & l.Sql & ")", l.Type)
                    End If
                    If l.Type.IsDate AndAlso r.Type.IsDate Then
                        Return New TExpr("tsql('dateadd','ms',tsql('datediff','ms'," & r.Sql & "," & l.Sql & "),'1900-01-01 00:00:00.000')", TType.DateTime)
                    End If
                    Return Arith("-", l, r)
                Case "*", "%"
                    Return Arith(b.Op, l, r)
                Case "/"
                    Return Arith("/", l, r)
                Case "&", "|"
                    Return New TExpr("(" & l.Sql & b.Op & r.Sql & ")", TType.Higher(l.Type, r.Type))
                Case "^"
                    Return New TExpr("((" & l.Sql & "|" & r.Sql & ")-(" & l.Sql & "&" & r.Sql & "))", TType.Higher(l.Type, r.Type))
            End Select
            Throw New TsqlError(102, "Incorrect syntax near '" & b.Op & "'.")
        End Function

        Private Function Arith(op As String, l As TExpr, r As TExpr) As TExpr
            Dim lt = l.Type, rt = r.Type
            If lt.IsString AndAlso Not rt.IsString Then lt = TType.Unknown
            If rt.IsString AndAlso Not lt.IsString Then rt = TType.Unknown
            Dim t = TType.Higher(lt, rt)
            If t.IsString Then t = TType.Float
            If t.Name = "bit" Then t = TType.Int
            If lt.IsExact OrElse rt.IsExact Then
                Dim ls = If(lt.IsExact, lt.Scale, 0), rs = If(rt.IsExact, rt.Scale, 0)
                Dim lp = If(lt.IsExact, lt.Precision, 10), rp = If(rt.IsExact, rt.Precision, 10)
                If t.IsExact Then
                    Select Case op
                        Case "*" : t = TType.Dec(lp + rp + 1, ls + rs)
                        Case "/" : t = TType.Dec(38, Math.Max(6, ls + rp + 1))
                        Case Else : t = TType.Dec(Math.Max(lp - ls, rp - rs) + Math.Max(ls, rs) + 1, Math.Max(ls, rs))
                    End Select
                End If
            End If
            If op = "/" Then
                If t.IsInteger OrElse t.IsUnknown Then
                    Return New TExpr("tsql('div'," & l.Sql & "," & r.Sql & ")", If(t.IsUnknown, TType.Int, t))
                End If
                Return New TExpr("tsql('div',CAST(" & l.Sql & " AS REAL)," & r.Sql & ")", t)
            End If
            If op = "%" Then Return New TExpr("(" & l.Sql & " % " & r.Sql & ")", t)
            Return New TExpr("(" & l.Sql & op & r.Sql & ")", If(t.IsUnknown, TType.Int, t))
        End Function

        Private Function CaseX(c As CaseExpr, sc As Scope) As TExpr
            Dim thens As New List(Of TExpr)
            Dim t As TType = TType.Unknown
            For Each th In c.Thens
                Dim x = Expr(th, sc)
                thens.Add(x)
                t = TType.Higher(t, x.Type)
            Next
            Dim el As TExpr = Nothing
            If c.ElseExpr IsNot Nothing Then
                el = Expr(c.ElseExpr, sc)
                t = TType.Higher(t, el.Type)
            End If
            Dim sb As New StringBuilder("CASE")
            Dim operand As TExpr = Nothing
            If c.Operand IsNot Nothing Then
                operand = Expr(c.Operand, sc)
                sb.Append(" ").Append(operand.Sql)
                If operand.Type.IsString Then sb.Append(" COLLATE TSQL")
            End If
            For i = 0 To c.Whens.Count - 1
                Dim w = Expr(c.Whens(i), sc)
                If operand IsNot Nothing Then
                    Dim o = operand
                    Harmonize(o, w)
                End If
                sb.Append(" WHEN ").Append(w.Sql).Append(" THEN ").Append(Fit(thens(i), t).Sql)
            Next
            If el IsNot Nothing Then sb.Append(" ELSE ").Append(Fit(el, t).Sql)
            sb.Append(" END")
            Return New TExpr(sb.ToString(), t)
        End Function

        ' a branch value converted to the result type where SQL Server would convert it
        Private Function Fit(x As TExpr, t As TType) As TExpr
            If t.IsDate AndAlso Not x.Type.IsDate AndAlso Not x.Type.IsUnknown Then Return ConvertTo(x, t)
            If t.IsNumeric AndAlso x.Type.IsString Then Return ConvertTo(x, t)
            If t.IsString AndAlso (x.Type.IsDate OrElse x.Type.IsExact) Then Return ConvertTo(x, TType.Str(4000, False))
            Return x
        End Function

        Private Function Tsql(name As String, ParamArray args As TExpr()) As String
            Return "tsql('" & name & "'" & String.Concat(args.Select(Function(a) "," & a.Sql)) & ")"
        End Function

        Private Function DatePartArg(e As Expr) As String
            Dim c = TryCast(e, ColumnExpr)
            If c IsNot Nothing Then Return TsqlFunction.PartName(c.Name)
            Dim l = TryCast(e, LiteralExpr)
            If l IsNot Nothing AndAlso TypeOf l.Value Is String Then Return TsqlFunction.PartName(CStr(l.Value))
            Throw New TsqlError(155, "Invalid datepart.")
        End Function

        ' evaluates an argument that must be known before the query runs (OBJECT_ID's name...)
        Private Function ConstArg(e As Expr) As Object
            If TypeOf e Is LiteralExpr Then Return DirectCast(e, LiteralExpr).Value
            If TypeOf e Is VarExpr Then
                Dim n = DirectCast(e, VarExpr).Name
                If n.StartsWith("@@") Then Return ses.GlobalVar(n).Item1
                Return ses.GetVar(n).Value
            End If
            Throw New NotSupportedException()
        End Function

        Private Function Func(f As FuncExpr, sc As Scope) As TExpr
            Dim n = f.Name
            Dim a As New List(Of TExpr)
            Dim lazyArgs As Boolean
            Select Case n
                Case "dateadd", "datediff", "datepart", "datename", "object_id", "objectproperty", "serverproperty", "type_id", "col_length", "db_id"
                    lazyArgs = True
            End Select
            If Not lazyArgs Then
                For Each x In f.Args : a.Add(Expr(x, sc)) : Next
            End If
            Dim argc = f.Args.Count
            If f.Over IsNot Nothing Then Return Window(f, a, sc)
            Select Case n
                Case "isnull"
                    If argc <> 2 Then Throw New TsqlError(174, "The isnull function requires 2 argument(s).")
                    Dim t = If(a(0).Type.IsUnknown, a(1).Type, a(0).Type)
                    Dim second = a(1)
                    If Not a(0).Type.IsUnknown AndAlso Not second.Type.IsUnknown AndAlso second.Type.Name <> t.Name AndAlso Not (t.IsString AndAlso second.Type.IsString) Then second = ConvertTo(second, t)
                    Return New TExpr("ifnull(" & a(0).Sql & "," & second.Sql & ")", t)
                Case "coalesce"
                    Dim t = TType.Unknown
                    For Each x In a : t = TType.Higher(t, x.Type) : Next
                    Return New TExpr("coalesce(" & String.Join(",", a.Select(Function(x) Fit(x, t).Sql)) & ")", t)
                Case "nullif"
                    Return New TExpr("nullif(" & a(0).Sql & "," & a(1).Sql & ")", a(0).Type)
                Case "iif"
                    Return New TExpr("CASE WHEN " & a(0).Sql & " THEN " & a(1).Sql & " ELSE " & a(2).Sql & " END", TType.Higher(a(1).Type, a(2).Type))
                Case "getdate", "sysdatetime", "current_timestamp"
                    Return New TExpr("tsql('getdate')", TType.DateTime)
                Case "getutcdate", "sysutcdatetime"
                    Return New TExpr("tsql('getutcdate')", TType.DateTime)
                Case "dateadd"
                    Dim d = AsDate(Expr(f.Args(2), sc))
                    Return New TExpr("tsql('dateadd','" & DatePartArg(f.Args(0)) & "'," & Expr(f.Args(1), sc).Sql & "," & d.Sql & ")", d.Type)
                Case "datediff"
                    Return New TExpr("tsql('datediff','" & DatePartArg(f.Args(0)) & "'," & AsDate(Expr(f.Args(1), sc)).Sql & "," & AsDate(Expr(f.Args(2), sc)).Sql & ")", TType.Int)
                Case "datepart"
                    Return New TExpr("tsql('datepart','" & DatePartArg(f.Args(0)) & "'," & AsDate(Expr(f.Args(1), sc)).Sql & ")", TType.Int)
                Case "datename"
                    Return New TExpr("tsql('datename','" & DatePartArg(f.Args(0)) & "'," & AsDate(Expr(f.Args(1), sc)).Sql & ")", TType.Str(30))
                Case "year", "month", "day"
                    Return New TExpr("tsql('datepart','" & n & "'," & AsDate(a(0)).Sql & ")", TType.Int)
                Case "eomonth"
                    Dim d = AsDate(a(0))
                    Return New TExpr("tsql('conv','date',tsql('dateadd','day',-1,tsql('dateadd','month',1,tsql('dateadd','day',1-tsql('datepart','day'," & d.Sql & ")," & d.Sql & "))),'datetime',NULL)", New TType With {.Name = "date"})
                Case "isdate"
                    Return New TExpr(Tsql("isdate", a(0)), TType.Int)
                Case "len"
                    Return New TExpr(Tsql("len", AsString(a(0))), TType.Int)
                Case "datalength"
                    Return New TExpr("tsql('datalength'," & a(0).Sql & "," & Lit(a(0).Type.Decl()) & ")", TType.Int)
                Case "ltrim", "rtrim", "trim", "upper", "lower", "reverse"
                    Dim x = AsString(a(0))
                    Return New TExpr(Tsql(n, x), StrType(x))
                Case "replace"
                    Dim x = AsString(a(0))
                    Return New TExpr(Tsql("replace", x, AsString(a(1)), AsString(a(2))), StrType(x, If(x.Type.IsString AndAlso x.Type.Length > 0, Math.Max(x.Type.Length, 4000), -1)))
                Case "substring", "left", "right"
                    Dim x = AsString(a(0))
                    Return New TExpr(Tsql(n, {x}.Concat(a.Skip(1)).ToArray()), StrType(x))
                Case "charindex"
                    Return New TExpr(Tsql("charindex", {AsString(a(0)), AsString(a(1))}.Concat(a.Skip(2)).ToArray()), TType.Int)
                Case "patindex"
                    Throw New TsqlError(195, "'patindex' is not a recognized built-in function name.")
                Case "char", "nchar"
                    Return New TExpr(Tsql("char", a(0)), New TType With {.Name = If(n = "nchar", "nchar", "char"), .Length = 1})
                Case "space"
                    Return New TExpr(Tsql("space", a(0)), TType.Str(8000, False))
                Case "replicate"
                    Return New TExpr(Tsql("replicate", AsString(a(0)), a(1)), StrType(a(0), -1))
                Case "stuff"
                    Return New TExpr(Tsql("stuff", AsString(a(0)), a(1), a(2), AsString(a(3))), StrType(a(0)))
                Case "ascii", "unicode"
                    Return New TExpr(Tsql("ascii", a(0)), TType.Int)
                Case "str"
                    Return New TExpr(Tsql("str", a.ToArray()), TType.Str(If(argc > 1, 8000, 10), False))
                Case "concat"
                    Return New TExpr("(" & String.Join("||", a.Select(Function(x) "ifnull(" & AsString(x).Sql & ",'')")) & ")", TType.Str(-1))
                Case "quotename"
                    Return New TExpr("('['||" & a(0).Sql & "||']')", TType.Str(258))
                Case "isnumeric"
                    Return New TExpr(Tsql("isnumeric", a(0)), TType.Int)
                Case "abs"
                    Return New TExpr("abs(" & a(0).Sql & ")", a(0).Type)
                Case "round"
                    Return New TExpr(Tsql("round", a.ToArray()), a(0).Type)
                Case "floor", "ceiling"
                    Dim t = a(0).Type
                    If t.IsExact Then t = TType.Dec(t.Precision, 0)
                    Return New TExpr(Tsql(n, a(0)), t)
                Case "power", "sqrt"
                    Return New TExpr(Tsql(n, a.ToArray()), TType.Float)
                Case "sign"
                    Return New TExpr("sign(" & a(0).Sql & ")", a(0).Type)
                Case "count", "count_big"
                    Dim inner = If(f.Star, "*", If(f.Distinct, "DISTINCT ", "") & a(0).Sql & If(f.Distinct AndAlso a(0).Type.IsString, " COLLATE TSQL", ""))
                    Return New TExpr("count(" & inner & ")", If(n = "count", TType.Int, TType.BigInt))
                Case "sum", "avg", "min", "max"
                    Dim x = a(0)
                    Dim t = x.Type
                    Dim inner = If(f.Distinct, "DISTINCT ", "") & x.Sql
                    If n = "sum" Then
                        If t.IsExact Then t = TType.Dec(38, t.Scale)
                        If t.Name = "smallint" OrElse t.Name = "tinyint" OrElse t.Name = "bit" Then t = TType.Int
                        If t.IsString Then t = TType.Float
                    ElseIf n = "avg" Then
                        If t.IsInteger OrElse t.IsUnknown Then Return New TExpr("CAST(avg(" & inner & ") AS INTEGER)", If(t.IsUnknown, TType.Int, t))
                        If t.IsExact Then t = TType.Dec(38, Math.Max(6, t.Scale))
                    ElseIf x.Type.IsString Then
                        Return New TExpr(n & "(" & inner & " COLLATE TSQL)", t)
                    End If
                    Return New TExpr(n & "(" & inner & ")", t)
                Case "newid"
                    Return New TExpr("tsql('newid')", New TType With {.Name = "uniqueidentifier"})
                Case "object_id"
                    Try
                        Dim nm = ConstArg(f.Args(0))
                        If Conv.IsNull(nm) Then Return New TExpr("NULL", TType.Int)
                        Dim id = ses.ObjectIdOf(CStr(nm))
                        Return New TExpr(If(id.HasValue, CStr(id.Value), "NULL"), TType.Int)
                    Catch ex As NotSupportedException
                        Return New TExpr("tsql('objid'," & Expr(f.Args(0), sc).Sql & ")", TType.Int)
                    End Try
                Case "type_id"
                    Dim nm = CStr(ConstArg(f.Args(0)))
                    Return New TExpr(If(ses.TableTypeDef(nm) IsNot Nothing, CStr(TsqlFunction.ObjectId(nm)), "NULL"), TType.Int)
                Case "col_length"
                    Dim tbl = ses.FindTable(ObjNameOf(CStr(ConstArg(f.Args(0)))))
                    Dim cn = CStr(ConstArg(f.Args(1)))
                    Dim col = If(tbl Is Nothing, Nothing, tbl.Columns.FirstOrDefault(Function(x) String.Equals(x.Name, cn, StringComparison.OrdinalIgnoreCase)))
                    Return New TExpr(If(col Is Nothing, "NULL", CStr(Math.Max(col.Type.Length, 4) * If(col.Type.Name.StartsWith("n"), 2, 1))), TType.Int)
                Case "objectproperty"
                    Dim idSql = Expr(f.Args(0), sc).Sql
                    Dim prop = CStr(ConstArg(f.Args(1))).ToLowerInvariant()
                    Dim cond As String
                    Select Case prop
                        Case "isprocedure" : cond = "xtype='P'"
                        Case "isusertable", "istable" : cond = "xtype='U'"
                        Case "isview" : cond = "xtype='V'"
                        Case Else : cond = "1"
                    End Select
                    SystemTables.Add("sysobjects")
                    Return New TExpr("(SELECT CASE WHEN __op." & cond & " THEN 1 ELSE 0 END FROM temp.sysobjects AS __op WHERE __op.id=" & idSql & ")", TType.Int)
                Case "db_name"
                    If argc = 0 Then Return New TExpr(Lit(ses.Database), TType.SysName)
                    SystemTables.Add("sysdatabases")
                    Return New TExpr("(SELECT __db.name FROM temp.sysdatabases AS __db WHERE __db.dbid=" & a(0).Sql & ")", TType.SysName)
                Case "db_id"
                    If argc = 0 Then Return New TExpr(CStr(ses.Srv.DatabaseId(ses.Database)), TType.Int)
                    Dim nm = ConstArg(f.Args(0))
                    Return New TExpr(If(ses.Srv.DatabaseExists(CStr(nm)), CStr(ses.Srv.DatabaseId(CStr(nm))), "NULL"), TType.Int)
                Case "serverproperty"
                    Dim prop = CStr(ConstArg(f.Args(0))).ToLowerInvariant()
                    Dim v As String
                    Select Case prop
                        Case "productversion" : v = "12.0.2000.8"
                        Case "edition" : v = "Express Edition (64-bit)"
                        Case "productlevel" : v = "RTM"
                        Case "servername", "machinename" : v = Environment.MachineName
                        Case "collation" : v = "SQL_Latin1_General_CP1_CI_AS"
                        Case Else : v = Nothing
                    End Select
                    Return New TExpr(If(v Is Nothing, "NULL", Lit(v)), TType.Str(128))
                Case "user_name", "suser_sname", "suser_name", "current_user", "schema_name"
                    Return New TExpr(Lit(If(n.StartsWith("suser"), "sa", "dbo")), TType.SysName)
                Case "host_name"
                    Return New TExpr(Lit(Environment.MachineName), TType.SysName)
                Case "app_name"
                    Return New TExpr("''", TType.SysName)
                Case "scope_identity", "ident_current"
                    Return New TExpr(Param(ses.LastIdentity), TType.Dec(38, 0))
                Case "__quant"
                    Throw New TsqlError(102, "ALL/ANY/SOME comparisons are not supported by this server.")
            End Select
            Throw New TsqlError(195, "'" & n & "' is not a recognized built-in function name.")
        End Function

        Private Function Window(f As FuncExpr, a As List(Of TExpr), sc As Scope) As TExpr
            Dim sb As New StringBuilder
            Dim t As TType
            Select Case f.Name
                Case "row_number", "rank", "dense_rank", "ntile"
                    sb.Append(f.Name).Append("(").Append(String.Join(",", a.Select(Function(x) x.Sql))).Append(")")
                    t = TType.BigInt
                Case "count"
                    sb.Append("count(").Append(If(f.Star, "*", a(0).Sql)).Append(")")
                    t = TType.Int
                Case "sum", "min", "max", "avg"
                    sb.Append(f.Name).Append("(").Append(a(0).Sql).Append(")")
                    t = a(0).Type
                Case Else
                    Throw New TsqlError(195, "'" & f.Name & "' is not a recognized window function.")
            End Select
            sb.Append(" OVER (")
            If f.Over.PartitionBy.Count > 0 Then
                sb.Append("PARTITION BY ").Append(String.Join(",", f.Over.PartitionBy.Select(Function(x) CollateStr(Expr(x, sc)))))
            End If
            If f.Over.OrderBy.Count > 0 Then
                sb.Append(" ORDER BY ").Append(OrderSql(f.Over.OrderBy, sc, Nothing))
            End If
            sb.Append(")")
            Return New TExpr(sb.ToString(), t)
        End Function

        Private Shared Function CollateStr(x As TExpr) As String
            Return x.Sql & If(x.Type.IsString, " COLLATE TSQL", "")
        End Function

        Private Function OrderSql(items As List(Of OrderItem), sc As Scope, outCols As List(Of ColInfo)) As String
            Dim parts As New List(Of String)
            For Each o In items
                Dim sql As String
                Dim lit = TryCast(o.Expr, LiteralExpr)
                Dim col = TryCast(o.Expr, ColumnExpr)
                If lit IsNot Nothing AndAlso TypeOf lit.Value Is Long Then
                    sql = CStr(lit.Value)
                ElseIf outCols IsNot Nothing AndAlso col IsNot Nothing AndAlso col.Parts.Count = 1 AndAlso outCols.Any(Function(c) String.Equals(c.Name, col.Name, StringComparison.OrdinalIgnoreCase)) AndAlso Not ResolvesInScope(col, sc) Then
                    ' an output column alias
                    Dim oc = outCols.First(Function(c) String.Equals(c.Name, col.Name, StringComparison.OrdinalIgnoreCase))
                    sql = QuoteName(oc.Name) & If(oc.Type.IsString, " COLLATE TSQL", "")
                Else
                    sql = CollateStr(Expr(o.Expr, sc))
                End If
                parts.Add(sql & If(o.Desc, " DESC", ""))
            Next
            Return String.Join(",", parts)
        End Function

        Private Shared Function ResolvesInScope(c As ColumnExpr, sc As Scope) As Boolean
            If sc Is Nothing Then Return False
            For Each src In sc.Sources
                If src.Columns.Any(Function(x) String.Equals(x.Name, c.Name, StringComparison.OrdinalIgnoreCase)) Then Return True
            Next
            Return False
        End Function

        Public Shared Function ObjNameOf(text As String) As ObjName
            Dim o As New ObjName
            For Each part In text.Split("."c)
                o.Parts.Add(part.Trim().TrimStart("["c).TrimEnd("]"c))
            Next
            Return o
        End Function

        ' ---------------- queries ----------------
        ' top = the outermost SELECT whose rows go to the client (values read raw: see Session.RunQuery)
        Public Function Query(s As SelectStmt, parent As Scope, Optional top As Boolean = False) As QueryOut
            Dim outs As New List(Of QueryOut)
            Dim limits As New List(Of String)
            For Each c In s.Cores
                Dim lim As String = Nothing
                outs.Add(Core(c, parent, top, lim))
                limits.Add(lim)
            Next
            Dim res As New QueryOut With {.Scope = outs(0).Scope}
            For i = 0 To outs(0).Columns.Count - 1
                Dim c0 = outs(0).Columns(i)
                Dim ci As New ColInfo With {.Name = c0.Name, .Type = c0.Type, .IsIdentity = c0.IsIdentity AndAlso outs.Count = 1}
                For k = 1 To outs.Count - 1
                    If i < outs(k).Columns.Count Then ci.Type = TType.Higher(ci.Type, outs(k).Columns(i).Type)
                Next
                res.Columns.Add(ci)
            Next
            Dim sb As New StringBuilder
            If outs.Count = 1 Then
                sb.Append(outs(0).Sql)
                If s.OrderBy.Count > 0 Then sb.Append(" ORDER BY ").Append(OrderSql(s.OrderBy, outs(0).Scope, res.Columns))
                If limits(0) IsNot Nothing Then sb.Append(" LIMIT ").Append(limits(0))
            Else
                For k = 0 To outs.Count - 1
                    If outs(k).Columns.Count <> res.Columns.Count Then
                        Throw New TsqlError(205, "All queries combined using a UNION, INTERSECT or EXCEPT operator must have an equal number of expressions in their target lists.")
                    End If
                    If k > 0 Then sb.Append(" ").Append(s.SetOps(k - 1)).Append(" ")
                    If limits(k) IsNot Nothing Then
                        sb.Append("SELECT * FROM (").Append(outs(k).Sql).Append(" LIMIT ").Append(limits(k)).Append(")")
                    Else
                        sb.Append(outs(k).Sql)
                    End If
                Next
                If s.OrderBy.Count > 0 Then
                    Dim parts As New List(Of String)
                    For Each o In s.OrderBy
                        Dim idx = -1
                        Dim col = TryCast(o.Expr, ColumnExpr)
                        Dim lit = TryCast(o.Expr, LiteralExpr)
                        If lit IsNot Nothing AndAlso TypeOf lit.Value Is Long Then
                            idx = CInt(lit.Value) - 1
                        ElseIf col IsNot Nothing Then
                            idx = res.Columns.FindIndex(Function(c) String.Equals(c.Name, col.Name, StringComparison.OrdinalIgnoreCase))
                        End If
                        If idx < 0 Then Throw New TsqlError(104, "ORDER BY items must appear in the select list if the statement contains a UNION, INTERSECT or EXCEPT operator.")
                        parts.Add((idx + 1).ToString() & If(res.Columns(idx).Type.IsString, " COLLATE TSQL", "") & If(o.Desc, " DESC", ""))
                    Next
                    sb.Append(" ORDER BY ").Append(String.Join(",", parts))
                End If
            End If
            res.Sql = sb.ToString()
            Return res
        End Function

        Private Function Core(c As SelectCore, parent As Scope, top As Boolean, ByRef limit As String) As QueryOut
            Dim sc As New Scope(parent)
            Dim fromSql As New List(Of String)
            For Each ts In c.From
                fromSql.Add(Source(ts, sc))
            Next
            Dim res As New QueryOut With {.Scope = sc}
            Dim items As New List(Of String)
            Dim aggregated = c.GroupBy.Count > 0
            For Each it In c.Items
                If it.IsStar Then
                    Dim any = False
                    For Each src In sc.Sources
                        If it.StarQualifier <> "" AndAlso Not String.Equals(src.Alias_, it.StarQualifier, StringComparison.OrdinalIgnoreCase) Then Continue For
                        any = True
                        For Each col In src.Columns
                            Dim x = QuoteName(src.Alias_) & "." & QuoteName(col.Name)
                            items.Add(If(top, "+" & x, x) & " AS " & QuoteName(col.Name))
                            res.Columns.Add(New ColInfo With {.Name = col.Name, .Type = col.Type, .IsIdentity = col.IsIdentity AndAlso src.TableName IsNot Nothing, .NotNull = col.NotNull})
                        Next
                    Next
                    If Not any Then
                        If it.StarQualifier = "" Then Throw New TsqlError(263, "Must specify table to select from.")
                        Throw New TsqlError(4104, "The multi-part identifier """ & it.StarQualifier & ".*"" could not be bound.")
                    End If
                    Continue For
                End If
                Dim te = Expr(it.Expr, sc)
                Dim name = it.Alias_
                Dim ce = TryCast(it.Expr, ColumnExpr)
                If name Is Nothing AndAlso it.AssignVar IsNot Nothing Then name = it.AssignVar
                If name Is Nothing AndAlso ce IsNot Nothing Then name = ce.Name
                Dim isIdent = False
                If ce IsNot Nothing AndAlso sc.Sources.Count = 1 AndAlso sc.Sources(0).TableName IsNot Nothing Then
                    Dim col = sc.Sources(0).Columns.FirstOrDefault(Function(x) String.Equals(x.Name, ce.Name, StringComparison.OrdinalIgnoreCase))
                    isIdent = col IsNot Nothing AndAlso col.IsIdentity
                End If
                Dim outName = If(name, "")
                items.Add(If(top, "+(" & te.Sql & ")", te.Sql) & " AS " & QuoteName(If(outName = "", "__c" & items.Count, outName)))
                res.Columns.Add(New ColInfo With {.Name = outName, .Type = te.Type, .IsIdentity = isIdent})
            Next
            Dim sb As New StringBuilder("SELECT ")
            If c.Distinct Then sb.Append("DISTINCT ")
            sb.Append(String.Join(", ", items))
            If fromSql.Count > 0 Then sb.Append(" FROM ").Append(String.Join(", ", fromSql))
            If c.Where IsNot Nothing Then sb.Append(" WHERE ").Append(Expr(c.Where, sc).Sql)
            If c.GroupBy.Count > 0 Then sb.Append(" GROUP BY ").Append(String.Join(",", c.GroupBy.Select(Function(g) CollateStr(Expr(g, sc)))))
            If c.Having IsNot Nothing Then sb.Append(" HAVING ").Append(Expr(c.Having, sc).Sql)
            If c.Top IsNot Nothing Then
                Dim t = Expr(c.Top, sc)
                If c.TopPercent Then
                    If t.Sql <> "100" Then Throw New TsqlError(102, "TOP ... PERCENT is not supported by this server.")
                Else
                    limit = t.Sql
                End If
            End If
            res.Sql = sb.ToString()
            Return res
        End Function

        ' adds the source's columns to the scope; returns its FROM text
        Public Function Source(ts As TableSource, sc As Scope) As String
            Select Case True
                Case TypeOf ts Is NamedSource
                    Dim ns = DirectCast(ts, NamedSource)
                    Dim info = ses.ResolveSource(ns.Name, Me)
                    Dim si As New SourceInfo With {.Alias_ = If(ns.Alias_, info.Alias_), .Columns = info.Columns, .TableName = info.TableName}
                    sc.Sources.Add(si)
                    Return info.Sql & " AS " & QuoteName(si.Alias_)
                Case TypeOf ts Is DerivedSource
                    Dim ds = DirectCast(ts, DerivedSource)
                    Dim qo = Query(ds.Query, sc.Parent)
                    Dim si As New SourceInfo With {.Alias_ = If(ds.Alias_, "__d" & sc.Sources.Count)}
                    For Each c In qo.Columns
                        si.Columns.Add(New ColInfo With {.Name = c.Name, .Type = c.Type})
                    Next
                    sc.Sources.Add(si)
                    Return "(" & qo.Sql & ") AS " & QuoteName(si.Alias_)
                Case TypeOf ts Is JoinSource
                    Dim j = DirectCast(ts, JoinSource)
                    Dim l = Source(j.Left, sc)
                    Dim r = Source(j.Right, sc)
                    Dim jt = If(j.JoinType = "INNER", "JOIN", j.JoinType & " JOIN")
                    If j.OnExpr Is Nothing Then Return l & " " & jt & " " & r
                    Return l & " " & jt & " " & r & " ON " & Expr(j.OnExpr, sc).Sql
                Case TypeOf ts Is UnpivotSource
                    Dim u = DirectCast(ts, UnpivotSource)
                    Dim inner As New Scope(sc.Parent)
                    Dim srcSql = Source(u.Source, inner)
                    Dim cols = inner.Sources(0).Columns
                    Dim inSet As New HashSet(Of String)(u.Columns, StringComparer.OrdinalIgnoreCase)
                    Dim others = cols.Where(Function(c) Not inSet.Contains(c.Name)).ToList()
                    Dim valType = TType.Unknown
                    Dim parts As New List(Of String)
                    For Each uc In u.Columns
                        Dim col = cols.FirstOrDefault(Function(c) String.Equals(c.Name, uc, StringComparison.OrdinalIgnoreCase))
                        If col Is Nothing Then Throw New TsqlError(207, "Invalid column name '" & uc & "'.")
                        valType = TType.Higher(valType, col.Type)
                        Dim sel = String.Join(", ", others.Select(Function(o) QuoteName(o.Name))) & If(others.Count > 0, ", ", "") &
                            Lit(uc) & " AS " & QuoteName(u.NameColumn) & ", " & QuoteName(col.Name) & " AS " & QuoteName(u.ValueColumn)
                        parts.Add("SELECT " & sel & " FROM " & srcSql & " WHERE " & QuoteName(col.Name) & " IS NOT NULL")
                    Next
                    Dim si As New SourceInfo With {.Alias_ = If(u.Alias_, "__unpvt")}
                    For Each o In others : si.Columns.Add(New ColInfo With {.Name = o.Name, .Type = o.Type}) : Next
                    si.Columns.Add(New ColInfo With {.Name = u.NameColumn, .Type = TType.SysName})
                    si.Columns.Add(New ColInfo With {.Name = u.ValueColumn, .Type = valType})
                    sc.Sources.Add(si)
                    Return "(" & String.Join(" UNION ALL ", parts) & ") AS " & QuoteName(si.Alias_)
            End Select
            Throw New TsqlError(102, "Unsupported table source.")
        End Function
    End Class

End Namespace
