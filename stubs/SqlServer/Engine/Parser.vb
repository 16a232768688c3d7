' Part of the SQL Server stand-in: parses a T-SQL batch into statements.
Imports System.Globalization

Namespace Engine

    Friend Class Parser
        Private ReadOnly toks As List(Of Token)
        Private ReadOnly src As String
        Private p As Integer

        Private Shared ReadOnly Reserved As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            "select", "from", "where", "group", "order", "having", "union", "all", "inner", "left", "right", "full",
            "outer", "cross", "join", "on", "and", "or", "not", "in", "is", "null", "like", "between", "exists",
            "case", "when", "then", "else", "end", "as", "into", "values", "insert", "update", "delete", "set",
            "begin", "commit", "rollback", "declare", "if", "while", "return", "exec", "execute", "print",
            "raiserror", "create", "drop", "alter", "truncate", "use", "with", "option", "for", "unpivot", "pivot",
            "by", "distinct", "top", "except", "intersect", "save", "kill", "dbcc", "backup", "restore", "break",
            "continue", "goto", "waitfor", "grant", "open", "close", "fetch", "deallocate", "go", "collate", "escape"}

        Private Shared ReadOnly StatementStart As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            "select", "insert", "update", "delete", "set", "begin", "commit", "rollback", "declare", "if", "while",
            "return", "exec", "execute", "print", "raiserror", "create", "drop", "alter", "truncate", "use", "save",
            "kill", "dbcc", "backup", "restore", "break", "continue", "end", "else", "go", "with", "grant"}

        Public Sub New(sql As String)
            src = sql
            toks = Lexer.Tokenize(sql)
        End Sub

        Public Shared Function ParseBatch(sql As String) As List(Of Stmt)
            Dim ps As New Parser(sql)
            Dim list As New List(Of Stmt)
            While True
                ps.SkipSemis()
                If ps.Cur.Kind = TokKind.EOF Then Exit While
                list.Add(ps.ParseStatement())
            End While
            Return list
        End Function

        ' ---------- token helpers ----------
        Private ReadOnly Property Cur As Token
            Get
                Return toks(p)
            End Get
        End Property

        Private Function Peek(Optional k As Integer = 1) As Token
            Return toks(Math.Min(p + k, toks.Count - 1))
        End Function

        Private Function Advance() As Token
            Dim t = toks(p)
            If p < toks.Count - 1 Then p += 1
            Return t
        End Function

        Private Function IsKw(word As String) As Boolean
            Return Cur.Is_(word)
        End Function

        Private Function AcceptKw(word As String) As Boolean
            If Cur.Is_(word) Then Advance() : Return True
            Return False
        End Function

        Private Function AcceptOp(op As String) As Boolean
            If Cur.IsOp(op) Then Advance() : Return True
            Return False
        End Function

        Private Sub ExpectKw(word As String)
            If Not AcceptKw(word) Then Throw SyntaxError()
        End Sub

        Private Sub ExpectOp(op As String)
            If Not AcceptOp(op) Then Throw SyntaxError()
        End Sub

        Private Function SyntaxError() As TsqlError
            Dim t = Cur
            If t.Kind = TokKind.EOF Then Return New TsqlError(102, "Incorrect syntax near the end of the batch.") With {.LineNumber = t.Line}
            Return New TsqlError(102, "Incorrect syntax near '" & t.Text & "'.") With {.LineNumber = t.Line}
        End Function

        Private Sub SkipSemis()
            While Cur.IsOp(";") : Advance() : End While
        End Sub

        Private Function IsName(t As Token) As Boolean
            Return t.Kind = TokKind.Quoted OrElse (t.Kind = TokKind.Ident AndAlso Not Reserved.Contains(t.Text))
        End Function

        Private Function ParseName() As String
            Dim t = Cur
            If t.Kind = TokKind.Quoted OrElse t.Kind = TokKind.Ident Then Advance() : Return t.Text
            Throw SyntaxError()
        End Function

        ' a.b.c, db..t, [x].[y]
        Private Function ParseObjName() As ObjName
            Dim o As New ObjName
            If Cur.IsOp(".") Then
                o.Parts.Add("")
            Else
                o.Parts.Add(ParseName())
            End If
            While Cur.IsOp(".")
                Advance()
                If Cur.IsOp(".") Then
                    o.Parts.Add("")
                Else
                    o.Parts.Add(ParseName())
                End If
            End While
            Return o
        End Function

        ' ---------- statements ----------
        Private Function ParseStatement() As Stmt
            Dim line = Cur.Line
            Dim s = ParseStatementInner()
            s.Line = line
            Return s
        End Function

        Private Function ParseStatementInner() As Stmt
            Dim t = Cur
            If t.IsOp("(") Then Return ParseSelect()
            If t.Kind <> TokKind.Ident Then
                ' label "x:" is not supported; anything else is a syntax error
                Throw SyntaxError()
            End If
            Select Case t.Text.ToLowerInvariant()
                Case "select" : Return ParseSelect()
                Case "insert" : Return ParseInsert()
                Case "update" : Return ParseUpdate()
                Case "delete" : Return ParseDelete()
                Case "declare" : Return ParseDeclare()
                Case "set" : Return ParseSet()
                Case "if"
                    Advance()
                    Dim st As New IfStmt With {.Cond = ParseExpr()}
                    st.ThenStmt = ParseStatement()
                    SkipSemis()
                    If AcceptKw("else") Then st.ElseStmt = ParseStatement()
                    Return st
                Case "while"
                    Advance()
                    Dim st As New WhileStmt With {.Cond = ParseExpr()}
                    st.Body = ParseStatement()
                    Return st
                Case "begin"
                    If Peek().Is_("tran") OrElse Peek().Is_("transaction") Then
                        Advance() : Advance()
                        Return New TranStmt With {.Kind = "BEGIN", .Name = ParseTranName()}
                    End If
                    Advance()
                    Dim b As New BlockStmt
                    While True
                        SkipSemis()
                        If AcceptKw("end") Then Exit While
                        If Cur.Kind = TokKind.EOF Then Throw SyntaxError()
                        b.Body.Add(ParseStatement())
                    End While
                    Return b
                Case "commit", "rollback"
                    Advance()
                    If Not (AcceptKw("tran") OrElse AcceptKw("transaction")) Then AcceptKw("work")
                    Return New TranStmt With {.Kind = t.Text.ToUpperInvariant(), .Name = ParseTranName()}
                Case "save"
                    Advance()
                    If Not AcceptKw("tran") Then ExpectKw("transaction")
                    Return New TranStmt With {.Kind = "SAVE", .Name = ParseTranName()}
                Case "return"
                    Advance()
                    Dim r As New ReturnStmt
                    If StartsExpression() Then r.Value = ParseExpr()
                    Return r
                Case "break" : Advance() : Return New SimpleStmt With {.Kind = "BREAK"}
                Case "continue" : Advance() : Return New SimpleStmt With {.Kind = "CONTINUE"}
                Case "print" : Advance() : Return New PrintStmt With {.Value = ParseExpr()}
                Case "raiserror"
                    Advance()
                    Dim r As New RaiserrorStmt
                    ExpectOp("(")
                    Do
                        r.Args.Add(ParseExpr())
                    Loop While AcceptOp(",")
                    ExpectOp(")")
                    If AcceptKw("with") Then
                        Do : ParseName() : Loop While AcceptOp(",")
                    End If
                    Return r
                Case "exec", "execute" : Return ParseExec()
                Case "create" : Return ParseCreate()
                Case "alter" : Return ParseAlter()
                Case "drop" : Return ParseDrop()
                Case "truncate"
                    Advance() : ExpectKw("table")
                    Return New TruncateStmt With {.Name = ParseObjName()}
                Case "use"
                    Advance()
                    Return New UseStmt With {.Database = ParseName()}
                Case "kill"
                    Advance()
                    Return New KillStmt With {.Spid = ParsePrimary()}
                Case "dbcc"
                    Advance() : ParseName()
                    If Cur.IsOp("(") Then SkipParens()
                    If AcceptKw("with") Then
                        Do : ParseName() : Loop While AcceptOp(",")
                    End If
                    Return New SimpleStmt With {.Kind = "NOOP"}
                Case "backup", "restore"
                    Return ParseBackupRestore()
                Case "grant"
                    ' GRANT ... ON ... TO ...: permissions do not exist here
                    While Cur.Kind <> TokKind.EOF AndAlso Not Cur.IsOp(";") AndAlso Not (Cur.Kind = TokKind.Ident AndAlso StatementStart.Contains(Cur.Text) AndAlso Not Cur.Is_("grant"))
                        Advance()
                    End While
                    Return New SimpleStmt With {.Kind = "NOOP"}
                Case "go"
                    Advance()
                    Return New SimpleStmt With {.Kind = "NOOP"}
            End Select
            ' bare procedure name as the first statement of a batch: "proc arg, arg"
            If p = 0 Then
                Return ParseExecBody(New ExecStmt)
            End If
            Throw SyntaxError()
        End Function

        Private Function ParseTranName() As String
            If Cur.Kind = TokKind.Variable Then Return Advance().Text
            If (Cur.Kind = TokKind.Ident AndAlso Not StatementStart.Contains(Cur.Text) AndAlso Not Reserved.Contains(Cur.Text)) OrElse Cur.Kind = TokKind.Quoted Then
                Return Advance().Text
            End If
            Return Nothing
        End Function

        Private Function StartsExpression() As Boolean
            Dim t = Cur
            Select Case t.Kind
                Case TokKind.Number, TokKind.Str, TokKind.Variable, TokKind.GlobalVar, TokKind.Binary : Return True
                Case TokKind.Op : Return t.Text = "(" OrElse t.Text = "-" OrElse t.Text = "+"
                Case TokKind.Ident
                    If t.Is_("null") OrElse t.Is_("case") Then Return True
                    Return Not Reserved.Contains(t.Text) AndAlso Not StatementStart.Contains(t.Text) AndAlso Peek().IsOp("(")
            End Select
            Return False
        End Function

        Private Sub SkipParens()
            ExpectOp("(")
            Dim depth = 1
            While depth > 0
                If Cur.Kind = TokKind.EOF Then Throw SyntaxError()
                If Cur.IsOp("(") Then depth += 1
                If Cur.IsOp(")") Then depth -= 1
                Advance()
            End While
        End Sub

        Private Function ParseDeclare() As Stmt
            Advance()
            Dim d As New DeclareStmt
            Do
                If Cur.Kind <> TokKind.Variable Then Throw SyntaxError()
                Dim v As New DeclareVar With {.Name = Advance().Text}
                AcceptKw("as")
                If IsKw("table") Then
                    Advance()
                    Dim ct As New CreateTableStmt
                    ParseTableBody(ct)
                    v.Table = ct
                ElseIf IsKw("cursor") Then
                    Throw New TsqlError(102, "Cursors are not supported by this server.")
                Else
                    v.Type = ParseType(True)
                    If AcceptOp("=") Then v.Init = ParseExpr()
                End If
                d.Vars.Add(v)
            Loop While AcceptOp(",")
            Return d
        End Function

        Private Function ParseSet() As Stmt
            Advance()
            If Cur.Kind = TokKind.Variable Then
                Dim s As New SetVarStmt With {.Name = Advance().Text}
                Select Case Cur.Text
                    Case "=", "+=", "-=", "*=", "/="
                        s.Op = Advance().Text
                    Case Else
                        Throw SyntaxError()
                End Select
                s.Value = ParseExpr()
                Return s
            End If
            Dim o As New SetOptionStmt
            If IsKw("transaction") Then
                Advance() : ExpectKw("isolation") : ExpectKw("level")
                o.Options.Add("TRANSACTION ISOLATION LEVEL")
                While Cur.Kind = TokKind.Ident AndAlso (IsKw("read") OrElse IsKw("committed") OrElse IsKw("uncommitted") OrElse IsKw("repeatable") OrElse IsKw("serializable") OrElse IsKw("snapshot"))
                    Advance()
                End While
                Return o
            End If
            If IsKw("identity_insert") Then
                Advance()
                o.Options.Add("IDENTITY_INSERT")
                o.Target = ParseObjName()
                o.Value = ParseName().ToUpperInvariant()
                Return o
            End If
            Do
                o.Options.Add(ParseName().ToUpperInvariant())
            Loop While AcceptOp(",")
            Dim v = Advance()
            o.Value = v.Text.ToUpperInvariant()
            If v.Kind = TokKind.Op AndAlso v.Text = "-" Then o.Value = "-" & Advance().Text
            Return o
        End Function

        Private Function ParseExec() As Stmt
            Advance()
            Dim e As New ExecStmt
            If Cur.IsOp("(") Then
                Advance()
                e.Dynamic = ParseExpr()
                ExpectOp(")")
                Return e
            End If
            If Cur.Kind = TokKind.Variable AndAlso Peek().IsOp("=") Then
                e.ReturnVar = Advance().Text
                Advance()
            End If
            Return ParseExecBody(e)
        End Function

        Private Function ParseExecBody(e As ExecStmt) As ExecStmt
            If Cur.Kind = TokKind.Variable Then
                e.ProcVar = Advance().Text
            Else
                e.Proc = ParseObjName()
            End If
            ' arguments: [@p =] value [OUTPUT], ...
            If ArgStarts() Then
                Do
                    Dim a As New ExecArg
                    If Cur.Kind = TokKind.Variable AndAlso Peek().IsOp("=") Then
                        a.Name = Advance().Text
                        Advance()
                    End If
                    If IsKw("default") Then
                        Advance() : a.Value = New DefaultExpr
                    ElseIf Cur.Kind = TokKind.Ident AndAlso Not IsKw("null") Then
                        a.Value = New LiteralExpr With {.Value = Advance().Text, .Type = TType.NVarChar}
                    Else
                        a.Value = ParseUnary()
                    End If
                    If AcceptKw("output") OrElse AcceptKw("out") Then a.IsOutput = True
                    e.Args.Add(a)
                Loop While AcceptOp(",")
            End If
            Return e
        End Function

        Private Function ArgStarts() As Boolean
            Dim t = Cur
            Select Case t.Kind
                Case TokKind.Number, TokKind.Str, TokKind.Variable, TokKind.Binary : Return True
                Case TokKind.Op : Return t.Text = "-" OrElse t.Text = "+"
                Case TokKind.Ident
                    If t.Is_("null") OrElse t.Is_("default") Then Return True
                    Return Not Reserved.Contains(t.Text) AndAlso Not StatementStart.Contains(t.Text)
            End Select
            Return False
        End Function

        Private Function ParseBackupRestore() As Stmt
            Dim kind = Advance().Text.ToUpperInvariant()
            Dim st As New DatabaseStmt With {.Kind = kind}
            If AcceptKw("log") Then
                st.Kind = "BACKUPLOG"
            Else
                ExpectKw("database")
            End If
            st.Database = ParseName()
            If AcceptKw("to") OrElse AcceptKw("from") Then
                ExpectKw("disk")
                ExpectOp("=")
                st.Disk = ParsePrimary()
            End If
            If AcceptKw("with") Then
                Do
                    ParseName()
                    If AcceptOp("=") Then ParsePrimary()
                Loop While AcceptOp(",")
            End If
            Return st
        End Function

        Private Function ParseCreate() As Stmt
            Dim startPos = Cur.Pos
            Advance()
            If AcceptKw("table") Then
                Dim ct As New CreateTableStmt With {.Name = ParseObjName()}
                ParseTableBody(ct)
                SkipTableOptions()
                Return ct
            End If
            If IsKw("proc") OrElse IsKw("procedure") Then
                Advance()
                Return ParseProcRest(startPos, False)
            End If
            If AcceptKw("view") Then Return ParseViewRest(startPos, False)
            If AcceptKw("type") Then
                Dim ct As New CreateTypeStmt With {.Name = ParseObjName()}
                ExpectKw("as")
                ExpectKw("table")
                ct.Table = New CreateTableStmt With {.Name = ct.Name}
                ParseTableBody(ct.Table)
                ct.Text = src.Substring(startPos, Cur.Pos - startPos)
                Return ct
            End If
            If AcceptKw("database") Then
                Dim d As New DatabaseStmt With {.Kind = "CREATE", .Database = ParseName()}
                ' ON PRIMARY (...) LOG ON (...) COLLATE x: storage options are ignored
                While Cur.Kind <> TokKind.EOF AndAlso Not Cur.IsOp(";") AndAlso Not (Cur.Kind = TokKind.Ident AndAlso StatementStart.Contains(Cur.Text))
                    If Cur.IsOp("(") Then SkipParens() Else Advance()
                End While
                Return d
            End If
            Dim ci As New CreateIndexStmt
            If AcceptKw("unique") Then ci.Unique = True
            If Not AcceptKw("clustered") Then AcceptKw("nonclustered")
            If AcceptKw("index") Then
                ci.Name = ParseName()
                ExpectKw("on")
                ci.Table = ParseObjName()
                ExpectOp("(")
                Do
                    ci.Columns.Add(ParseName())
                    If Not AcceptKw("asc") Then AcceptKw("desc")
                Loop While AcceptOp(",")
                ExpectOp(")")
                If AcceptKw("include") Then SkipParens()
                If IsKw("where") Then Throw SyntaxError()
                SkipTableOptions()
                Return ci
            End If
            Throw SyntaxError()
        End Function

        Private Function ParseAlter() As Stmt
            Dim startPos = Cur.Pos
            Advance()
            If IsKw("proc") OrElse IsKw("procedure") Then
                Advance()
                Return ParseProcRest(startPos, True)
            End If
            If AcceptKw("view") Then Return ParseViewRest(startPos, True)
            If AcceptKw("database") Then
                Dim d As New DatabaseStmt With {.Kind = "ALTER", .Database = ParseName()}
                While Cur.Kind <> TokKind.EOF AndAlso Not Cur.IsOp(";") AndAlso Not (Cur.Kind = TokKind.Ident AndAlso StatementStart.Contains(Cur.Text) AndAlso Not IsKw("set") AndAlso Not IsKw("with") AndAlso Not IsKw("rollback"))
                    Advance()
                End While
                Return d
            End If
            ExpectKw("table")
            Dim a As New AlterTableStmt With {.Name = ParseObjName()}
            If AcceptKw("add") Then
                If IsKw("constraint") OrElse IsKw("primary") OrElse IsKw("unique") OrElse IsKw("foreign") OrElse IsKw("check") OrElse IsKw("default") Then
                    ParseAddConstraint(a)
                Else
                    a.Action = "ADD"
                    Do
                        If IsKw("constraint") OrElse IsKw("primary") OrElse IsKw("foreign") OrElse IsKw("check") OrElse IsKw("unique") Then
                            ParseAddConstraint(a)
                        Else
                            a.Columns.Add(ParseColumnDef())
                        End If
                    Loop While AcceptOp(",")
                End If
            ElseIf AcceptKw("drop") Then
                If AcceptKw("column") Then
                    a.Action = "DROPCOLUMN"
                    Do : a.Names.Add(ParseName()) : Loop While AcceptOp(",")
                Else
                    AcceptKw("constraint")
                    a.Action = "IGNORE"
                    ParseName()
                End If
            ElseIf AcceptKw("alter") Then
                ExpectKw("column")
                a.Action = "ALTERCOLUMN"
                a.Columns.Add(ParseColumnDef())
            ElseIf AcceptKw("with") OrElse AcceptKw("check") OrElse AcceptKw("nocheck") Then
                a.Action = "IGNORE"
                While Cur.Kind <> TokKind.EOF AndAlso Not Cur.IsOp(";") AndAlso Not (Cur.Kind = TokKind.Ident AndAlso StatementStart.Contains(Cur.Text))
                    If Cur.IsOp("(") Then SkipParens() Else Advance()
                End While
            Else
                Throw SyntaxError()
            End If
            Return a
        End Function

        Private Sub ParseAddConstraint(a As AlterTableStmt)
            Dim name As String = Nothing
            If AcceptKw("constraint") Then name = ParseName()
            If AcceptKw("default") Then
                a.Action = "ADDDEFAULT"
                a.DefaultValue = ParseUnary()
                ExpectKw("for")
                a.DefaultColumn = ParseName()
                Return
            End If
            Dim c = ParseTableConstraint(name)
            If c Is Nothing Then
                a.Action = If(a.Action, "IGNORE")
            Else
                a.Action = If(a.Action, "ADDCONSTRAINT")
                a.Constraint = c
            End If
        End Sub

        Private Function ParseProcRest(startPos As Integer, isAlter As Boolean) As Stmt
            Dim cp As New CreateProcStmt With {.Name = ParseObjName(), .IsAlter = isAlter}
            If Cur.IsOp(";") AndAlso Peek().Kind = TokKind.Number Then Advance() : Advance()
            Dim paren = AcceptOp("(")
            While Cur.Kind = TokKind.Variable
                Dim pd As New ParamDef With {.Name = Advance().Text}
                AcceptKw("as")
                pd.Type = ParseType(True)
                AcceptKw("varying")
                If AcceptOp("=") Then pd.DefaultValue = ParseUnary()
                If AcceptKw("output") OrElse AcceptKw("out") Then pd.IsOutput = True
                AcceptKw("readonly")
                cp.Params.Add(pd)
                If Not AcceptOp(",") Then Exit While
            End While
            If paren Then ExpectOp(")")
            If AcceptKw("with") Then
                Do : ParseName() : Loop While AcceptOp(",")
            End If
            ExpectKw("as")
            cp.Body = New List(Of Stmt)
            While True
                SkipSemis()
                If Cur.Kind = TokKind.EOF Then Exit While
                cp.Body.Add(ParseStatement())
            End While
            cp.Text = src.Substring(startPos)
            Return cp
        End Function

        Private Function ParseViewRest(startPos As Integer, isAlter As Boolean) As Stmt
            Dim cv As New CreateViewStmt With {.Name = ParseObjName(), .IsAlter = isAlter}
            If AcceptKw("with") Then
                Do : ParseName() : Loop While AcceptOp(",")
            End If
            ExpectKw("as")
            cv.Query = ParseSelect()
            SkipSemis()
            If Cur.Kind <> TokKind.EOF Then Throw SyntaxError()
            cv.Text = src.Substring(startPos)
            Return cv
        End Function

        Private Function ParseDrop() As Stmt
            Advance()
            Dim d As New DropStmt
            Dim k = ParseName().ToUpperInvariant()
            If k = "PROC" Then k = "PROCEDURE"
            d.Kind = k
            If IsKw("if") AndAlso Peek().Is_("exists") Then Advance() : Advance() : d.IfExists = True
            Do
                d.Names.Add(ParseObjName())
                If k = "INDEX" AndAlso AcceptKw("on") Then
                    Dim tbl = ParseObjName()
                    d.Names(d.Names.Count - 1) = New ObjName With {.Parts = New List(Of String) From {tbl.Name, d.Names(d.Names.Count - 1).Name}}
                End If
            Loop While AcceptOp(",")
            Return d
        End Function

        ' ---------- types and table definitions ----------
        ' declared lengths default to 1 (declarations) or 30 (CAST/CONVERT) as in SQL Server
        Private Function ParseType(Optional declaration As Boolean = False) As TType
            Dim o = ParseObjName()
            Dim name = o.Name.ToLowerInvariant()
            If name = "double" AndAlso IsKw("precision") Then Advance() : name = "float"
            Dim decl = name
            If Cur.IsOp("(") Then
                Advance()
                Dim args As New List(Of String)
                Do
                    If IsKw("max") Then Advance() : args.Add("max") Else args.Add(Advance().Text)
                Loop While AcceptOp(",")
                ExpectOp(")")
                If name = "float" Then
                    decl = If(CInt(args(0)) <= 24, "real", "float")
                ElseIf name <> "datetime2" AndAlso name <> "time" AndAlso name <> "datetimeoffset" Then
                    decl = name & "(" & String.Join(",", args) & ")"
                End If
            End If
            Dim t = TType.Parse(decl)
            If declaration AndAlso decl = name AndAlso (t.Name = "varchar" OrElse t.Name = "nvarchar" OrElse t.Name = "varbinary") Then t.Length = 1
            If t.Name = "datetimeoffset" Then t.Name = "datetime2"
            If t.Rank = 0 AndAlso t.Name <> "sql_variant" Then
                ' user-defined table type (READONLY parameter) keeps its name
                t = New TType With {.Name = "table:" & o.Name}
            End If
            Return t
        End Function

        Private Sub ParseTableBody(ct As CreateTableStmt)
            ExpectOp("(")
            Do
                If Cur.IsOp(")") Then Exit Do
                If IsKw("constraint") OrElse IsKw("primary") OrElse IsKw("unique") OrElse IsKw("foreign") OrElse IsKw("check") OrElse IsKw("index") Then
                    Dim name As String = Nothing
                    If AcceptKw("constraint") Then name = ParseName()
                    Dim c = ParseTableConstraint(name)
                    If c IsNot Nothing Then ct.Constraints.Add(c)
                Else
                    ct.Columns.Add(ParseColumnDef())
                End If
            Loop While AcceptOp(",")
            ExpectOp(")")
        End Sub

        ' PRIMARY KEY / UNIQUE give a constraint; FOREIGN KEY / CHECK / INDEX are read and dropped
        Private Function ParseTableConstraint(name As String) As TableConstraint
            If AcceptKw("primary") OrElse AcceptKw("unique") Then
                Dim isPk = toks(p - 1).Is_("primary")
                If isPk Then ExpectKw("key")
                If Not AcceptKw("clustered") Then AcceptKw("nonclustered")
                Dim c As New TableConstraint With {.Kind = If(isPk, "PRIMARY", "UNIQUE"), .Name = name}
                ExpectOp("(")
                Do
                    c.Columns.Add(ParseName())
                    If Not AcceptKw("asc") Then AcceptKw("desc")
                Loop While AcceptOp(",")
                ExpectOp(")")
                SkipTableOptions()
                Return c
            End If
            If AcceptKw("foreign") Then
                ExpectKw("key") : SkipParens()
                ExpectKw("references") : ParseObjName()
                If Cur.IsOp("(") Then SkipParens()
                While AcceptKw("on")
                    ParseName()
                    If Not AcceptKw("cascade") Then
                        If AcceptKw("no") Then ExpectKw("action") Else If AcceptKw("set") Then ParseName()
                    End If
                End While
                Return Nothing
            End If
            If AcceptKw("check") Then
                SkipParens()
                Return Nothing
            End If
            If AcceptKw("index") Then
                ParseName()
                If Not AcceptKw("clustered") Then AcceptKw("nonclustered")
                SkipParens()
                Return Nothing
            End If
            Throw SyntaxError()
        End Function

        Private Sub SkipTableOptions()
            While True
                If IsKw("with") AndAlso Peek().IsOp("(") Then
                    Advance() : SkipParens()
                ElseIf IsKw("on") AndAlso (Peek().Kind = TokKind.Quoted OrElse Peek().Is_("primary")) Then
                    Advance() : Advance()
                    If Cur.IsOp("(") Then SkipParens()
                ElseIf IsKw("textimage_on") Then
                    Advance() : Advance()
                Else
                    Exit While
                End If
            End While
        End Sub

        Private Function ParseColumnDef() As ColumnDef
            Dim c As New ColumnDef With {.Name = ParseName()}
            c.Type = ParseType(True)
            While True
                If AcceptKw("not") Then
                    ExpectKw("null") : c.NotNull = True
                ElseIf AcceptKw("null") Then
                ElseIf AcceptKw("identity") Then
                    c.IdentitySeed = 1
                    If AcceptOp("(") Then
                        c.IdentitySeed = CLng(ParseSignedNumber())
                        ExpectOp(",")
                        c.IdentityIncr = CLng(ParseSignedNumber())
                        ExpectOp(")")
                    End If
                ElseIf AcceptKw("constraint") Then
                    ParseName()
                ElseIf AcceptKw("default") Then
                    c.DefaultValue = ParseUnary()
                ElseIf AcceptKw("primary") Then
                    ExpectKw("key") : c.PrimaryKey = True
                    If Not AcceptKw("clustered") Then AcceptKw("nonclustered")
                    SkipTableOptions()
                ElseIf AcceptKw("unique") Then
                    c.Unique = True
                    If Not AcceptKw("clustered") Then AcceptKw("nonclustered")
                ElseIf AcceptKw("collate") Then
                    ParseName()
                ElseIf AcceptKw("references") Then
                    ParseObjName()
                    If Cur.IsOp("(") Then SkipParens()
                ElseIf AcceptKw("check") Then
                    SkipParens()
                ElseIf AcceptKw("rowguidcol") OrElse AcceptKw("sparse") Then
                ElseIf IsKw("foreign") Then
                    Advance() : ExpectKw("key") : ExpectKw("references") : ParseObjName()
                    If Cur.IsOp("(") Then SkipParens()
                Else
                    Exit While
                End If
            End While
            Return c
        End Function

        Private Function ParseSignedNumber() As Decimal
            Dim neg = AcceptOp("-")
            Dim t = Advance()
            If t.Kind <> TokKind.Number Then Throw SyntaxError()
            Dim v = Decimal.Parse(t.Text, NumberStyles.Float, CultureInfo.InvariantCulture)
            Return If(neg, -v, v)
        End Function

        ' ---------- DML ----------
        Private Function ParseInsert() As Stmt
            Advance()
            AcceptKw("into")
            Dim ins As New InsertStmt With {.Target = ParseTarget()}
            If Cur.IsOp("(") AndAlso Not Peek().Is_("select") Then
                Advance()
                ins.Columns = New List(Of String)
                Do
                    Dim o = ParseObjName()
                    ins.Columns.Add(o.Name)
                Loop While AcceptOp(",")
                ExpectOp(")")
            End If
            If AcceptKw("values") Then
                ins.Rows = New List(Of List(Of Expr))
                Do
                    ExpectOp("(")
                    Dim row As New List(Of Expr)
                    Do
                        If AcceptKw("default") Then row.Add(New DefaultExpr) Else row.Add(ParseExpr())
                    Loop While AcceptOp(",")
                    ExpectOp(")")
                    ins.Rows.Add(row)
                Loop While AcceptOp(",")
            ElseIf IsKw("select") OrElse Cur.IsOp("(") Then
                ins.Query = ParseSelect()
            ElseIf IsKw("exec") OrElse IsKw("execute") Then
                ins.ExecSource = CType(ParseExec(), ExecStmt)
            ElseIf AcceptKw("default") Then
                ExpectKw("values")
                ins.DefaultValues = True
            Else
                Throw SyntaxError()
            End If
            Return ins
        End Function

        Private Function ParseTarget() As ObjName
            If Cur.Kind = TokKind.Variable Then
                Return New ObjName With {.Parts = New List(Of String) From {Advance().Text}}
            End If
            Dim o = ParseObjName()
            If IsKw("with") AndAlso Peek().IsOp("(") Then Advance() : SkipParens()
            Return o
        End Function

        Private Function ParseTop() As Expr
            If Not AcceptKw("top") Then Return Nothing
            If AcceptOp("(") Then
                Dim e = ParseExpr()
                ExpectOp(")")
                Return e
            End If
            Return ParsePrimary()
        End Function

        Private Function ParseUpdate() As Stmt
            Advance()
            Dim u As New UpdateStmt
            u.Top = ParseTop()
            u.Target = ParseTarget()
            ExpectKw("set")
            Do
                Dim sc As New SetClause
                If Cur.Kind = TokKind.Variable Then
                    sc.Var = Advance().Text
                    ExpectOp("=")
                    If (Cur.Kind = TokKind.Ident OrElse Cur.Kind = TokKind.Quoted) AndAlso Peek().IsOp("=") Then
                        sc.Column = Advance().Text : Advance()
                    End If
                Else
                    Dim o = ParseObjName()
                    sc.Column = o.Name
                    Dim op = Advance()
                    If Not (op.IsOp("=") OrElse op.IsOp("+=") OrElse op.IsOp("-=")) Then Throw SyntaxError()
                    If op.Text <> "=" Then
                        sc.Value = New BinaryExpr With {.Op = op.Text.Substring(0, 1), .Left = New ColumnExpr With {.Parts = o.Parts}, .Right = ParseExpr()}
                        u.Sets.Add(sc)
                        Continue Do
                    End If
                End If
                sc.Value = ParseExpr()
                u.Sets.Add(sc)
            Loop While AcceptOp(",")
            If AcceptKw("from") Then u.From = ParseFromList()
            If AcceptKw("where") Then u.Where = ParseExpr()
            Return u
        End Function

        Private Function ParseDelete() As Stmt
            Advance()
            Dim d As New DeleteStmt
            d.Top = ParseTop()
            AcceptKw("from")
            d.Target = ParseTarget()
            If AcceptKw("from") Then d.From = ParseFromList()
            If AcceptKw("where") Then d.Where = ParseExpr()
            Return d
        End Function

        ' ---------- SELECT ----------
        Public Function ParseSelect() As SelectStmt
            Dim s As New SelectStmt
            s.Cores.Add(ParseQueryTerm(s))
            While True
                Dim op As String = Nothing
                If IsKw("union") Then
                    Advance()
                    op = If(AcceptKw("all"), "UNION ALL", "UNION")
                ElseIf IsKw("except") Then
                    Advance() : op = "EXCEPT"
                ElseIf IsKw("intersect") Then
                    Advance() : op = "INTERSECT"
                Else
                    Exit While
                End If
                s.SetOps.Add(op)
                s.Cores.Add(ParseQueryTerm(s))
            End While
            If IsKw("order") Then
                Advance() : ExpectKw("by")
                s.OrderBy = ParseOrderList()
            End If
            If IsKw("option") AndAlso Peek().IsOp("(") Then Advance() : SkipParens()
            Return s
        End Function

        Private Function ParseQueryTerm(owner As SelectStmt) As SelectCore
            If Cur.IsOp("(") Then
                ' parenthesized query: only a single core (with its own ORDER BY dropped) is kept
                Advance()
                Dim inner = ParseSelect()
                ExpectOp(")")
                If inner.Cores.Count = 1 Then Return inner.First
                ' (a union b) as one term: wrap as derived table
                Dim c As New SelectCore
                c.Items.Add(New SelectItem With {.IsStar = True, .StarQualifier = ""})
                c.From.Add(New DerivedSource With {.Query = inner, .Alias_ = "__u" & p})
                Return c
            End If
            ExpectKw("select")
            Dim core As New SelectCore
            If AcceptKw("distinct") Then core.Distinct = True Else AcceptKw("all")
            core.Top = ParseTop()
            If core.Top IsNot Nothing Then
                If AcceptKw("percent") Then core.TopPercent = True
                If AcceptKw("with") Then ExpectKw("ties")
            End If
            Do
                core.Items.Add(ParseSelectItem())
            Loop While AcceptOp(",")
            If AcceptKw("into") Then core.Into = ParseObjName()
            If AcceptKw("from") Then core.From = ParseFromList()
            If AcceptKw("where") Then core.Where = ParseExpr()
            If IsKw("group") Then
                Advance() : ExpectKw("by")
                Do : core.GroupBy.Add(ParseExpr()) : Loop While AcceptOp(",")
            End If
            If AcceptKw("having") Then core.Having = ParseExpr()
            Return core
        End Function

        Private Function ParseSelectItem() As SelectItem
            Dim it As New SelectItem
            If Cur.IsOp("*") Then
                Advance()
                it.IsStar = True : it.StarQualifier = ""
                Return it
            End If
            ' t.* / a.b.*
            If IsName(Cur) Then
                Dim k = 0
                While (toks(p + k).Kind = TokKind.Ident OrElse toks(p + k).Kind = TokKind.Quoted) AndAlso toks(p + k + 1).IsOp(".")
                    If toks(p + k + 2).IsOp("*") Then
                        Dim q = toks(p + k).Text
                        p += k + 3
                        it.IsStar = True : it.StarQualifier = q
                        Return it
                    End If
                    k += 2
                End While
            End If
            If Cur.Kind = TokKind.Variable AndAlso (Peek().IsOp("=") OrElse Peek().IsOp("+=")) Then
                it.AssignVar = Advance().Text
                Dim op = Advance().Text
                it.Expr = ParseExpr()
                If op = "+=" Then it.Expr = New BinaryExpr With {.Op = "+", .Left = New VarExpr With {.Name = it.AssignVar}, .Right = it.Expr}
                Return it
            End If
            ' alias = expr
            If (IsName(Cur) OrElse Cur.Kind = TokKind.Str) AndAlso Peek().IsOp("=") Then
                it.Alias_ = Advance().Text
                Advance()
                it.Expr = ParseExpr()
                Return it
            End If
            it.Expr = ParseExpr()
            If AcceptKw("as") Then
                it.Alias_ = Advance().Text
            ElseIf IsName(Cur) OrElse Cur.Kind = TokKind.Str Then
                it.Alias_ = Advance().Text
            End If
            Return it
        End Function

        Private Function ParseOrderList() As List(Of OrderItem)
            Dim list As New List(Of OrderItem)
            Do
                Dim o As New OrderItem With {.Expr = ParseExpr()}
                If AcceptKw("desc") Then o.Desc = True Else AcceptKw("asc")
                list.Add(o)
            Loop While AcceptOp(",")
            Return list
        End Function

        Private Function ParseFromList() As List(Of TableSource)
            Dim list As New List(Of TableSource)
            Do
                list.Add(ParseJoined())
            Loop While AcceptOp(",")
            Return list
        End Function

        Private Function ParseJoined() As TableSource
            Dim left = ParseTablePrimary()
            While True
                Dim jt As String = Nothing
                If IsKw("join") Then
                    jt = "INNER"
                ElseIf IsKw("inner") Then
                    Advance() : jt = "INNER"
                ElseIf IsKw("left") OrElse IsKw("right") OrElse IsKw("full") Then
                    jt = Advance().Text.ToUpperInvariant()
                    AcceptKw("outer")
                ElseIf IsKw("cross") Then
                    Advance() : jt = "CROSS"
                Else
                    Exit While
                End If
                ExpectKw("join")
                Dim j As New JoinSource With {.Left = left, .JoinType = jt, .Right = ParseTablePrimary()}
                If jt <> "CROSS" Then
                    ExpectKw("on")
                    j.OnExpr = ParseExpr()
                End If
                left = j
            End While
            Return left
        End Function

        Private Function ParseTablePrimary() As TableSource
            Dim ts As TableSource
            If Cur.IsOp("(") Then
                Dim k = 1
                While Peek(k).IsOp("(") : k += 1 : End While
                If Peek(k).Is_("select") Then
                    Advance()
                    Dim q = ParseSelect()
                    ExpectOp(")")
                    ts = New DerivedSource With {.Query = q}
                Else
                    Advance()
                    ts = ParseJoined()
                    ExpectOp(")")
                    Return ts
                End If
            ElseIf Cur.Kind = TokKind.Variable Then
                ts = New NamedSource With {.Name = New ObjName With {.Parts = New List(Of String) From {Advance().Text}}}
            Else
                ts = New NamedSource With {.Name = ParseObjName()}
            End If
            ParseAlias(ts)
            If IsKw("with") AndAlso Peek().IsOp("(") Then Advance() : SkipParens()
            If IsKw("unpivot") Then
                Advance()
                Dim u As New UnpivotSource With {.Source = ts}
                ExpectOp("(")
                u.ValueColumn = ParseName()
                ExpectKw("for")
                u.NameColumn = ParseName()
                ExpectKw("in")
                ExpectOp("(")
                Do : u.Columns.Add(ParseName()) : Loop While AcceptOp(",")
                ExpectOp(")")
                ExpectOp(")")
                ParseAlias(u)
                Return u
            End If
            Return ts
        End Function

        Private Sub ParseAlias(ts As TableSource)
            If AcceptKw("as") Then
                ts.Alias_ = ParseName()
            ElseIf IsName(Cur) Then
                ts.Alias_ = Advance().Text
            End If
        End Sub

        ' ---------- expressions ----------
        Public Function ParseExpr() As Expr
            Dim e = ParseAnd()
            While AcceptKw("or")
                e = New BinaryExpr With {.Op = "OR", .Left = e, .Right = ParseAnd()}
            End While
            Return e
        End Function

        Private Function ParseAnd() As Expr
            Dim e = ParseNot()
            While AcceptKw("and")
                e = New BinaryExpr With {.Op = "AND", .Left = e, .Right = ParseNot()}
            End While
            Return e
        End Function

        Private Function ParseNot() As Expr
            If AcceptKw("not") Then Return New UnaryExpr With {.Op = "NOT", .Operand = ParseNot()}
            Return ParsePredicate()
        End Function

        Private Function ParsePredicate() As Expr
            If IsKw("exists") Then
                Advance() : ExpectOp("(")
                Dim q = ParseSelect()
                ExpectOp(")")
                Return New ExistsExpr With {.Query = q}
            End If
            Dim left = ParseAdditive()
            While True
                Dim neg = False
                If IsKw("is") Then
                    Advance()
                    neg = AcceptKw("not")
                    ExpectKw("null")
                    left = New IsNullExpr With {.Operand = left, .Negated = neg}
                    Continue While
                End If
                If IsKw("not") AndAlso (Peek().Is_("between") OrElse Peek().Is_("in") OrElse Peek().Is_("like")) Then
                    Advance() : neg = True
                End If
                If AcceptKw("between") Then
                    Dim lo = ParseAdditive()
                    ExpectKw("and")
                    Dim hi = ParseAdditive()
                    left = New BetweenExpr With {.Operand = left, .Low = lo, .High = hi, .Negated = neg}
                ElseIf AcceptKw("in") Then
                    ExpectOp("(")
                    Dim ie As New InExpr With {.Operand = left, .Negated = neg}
                    If IsKw("select") Then
                        ie.Query = ParseSelect()
                    Else
                        ie.Items = New List(Of Expr)
                        Do : ie.Items.Add(ParseExpr()) : Loop While AcceptOp(",")
                    End If
                    ExpectOp(")")
                    left = ie
                ElseIf AcceptKw("like") Then
                    Dim r = ParseAdditive()
                    If AcceptKw("escape") Then ParsePrimary()
                    left = New BinaryExpr With {.Op = "LIKE", .Left = left, .Right = r, .Negated = neg}
                ElseIf Cur.Kind = TokKind.Op AndAlso IsComparison(Cur.Text) Then
                    Dim op = Advance().Text
                    If op = "!=" Then op = "<>"
                    If op = "!<" Then op = ">="
                    If op = "!>" Then op = "<="
                    If IsKw("all") OrElse IsKw("any") OrElse IsKw("some") Then
                        Dim quant = Advance().Text.ToUpperInvariant()
                        ExpectOp("(")
                        Dim q = ParseSelect()
                        ExpectOp(")")
                        left = New FuncExpr With {.Name = "__quant", .Args = New List(Of Expr) From {left, New LiteralExpr With {.Value = op & " " & quant}, New SubqueryExpr With {.Query = q}}}
                    Else
                        left = New BinaryExpr With {.Op = op, .Left = left, .Right = ParseAdditive()}
                    End If
                Else
                    Exit While
                End If
            End While
            Return left
        End Function

        Private Shared Function IsComparison(op As String) As Boolean
            Select Case op
                Case "=", "<>", "!=", "<", ">", "<=", ">=", "!<", "!>" : Return True
            End Select
            Return False
        End Function

        Private Function ParseAdditive() As Expr
            Dim e = ParseMul()
            While Cur.Kind = TokKind.Op AndAlso (Cur.Text = "+" OrElse Cur.Text = "-" OrElse Cur.Text = "&" OrElse Cur.Text = "|" OrElse Cur.Text = "^")
                Dim op = Advance().Text
                e = New BinaryExpr With {.Op = op, .Left = e, .Right = ParseMul()}
            End While
            Return e
        End Function

        Private Function ParseMul() As Expr
            Dim e = ParseUnary()
            While Cur.Kind = TokKind.Op AndAlso (Cur.Text = "*" OrElse Cur.Text = "/" OrElse Cur.Text = "%")
                Dim op = Advance().Text
                e = New BinaryExpr With {.Op = op, .Left = e, .Right = ParseUnary()}
            End While
            Return e
        End Function

        Private Function ParseUnary() As Expr
            If Cur.IsOp("-") OrElse Cur.IsOp("+") OrElse Cur.IsOp("~") Then
                Dim op = Advance().Text
                Dim operand = ParseUnary()
                If op = "-" AndAlso TypeOf operand Is LiteralExpr Then
                    Dim l = DirectCast(operand, LiteralExpr)
                    If TypeOf l.Value Is Long Then l.Value = -CLng(l.Value) : Return l
                    If TypeOf l.Value Is Decimal Then l.Value = -CDec(l.Value) : Return l
                    If TypeOf l.Value Is Double Then l.Value = -CDbl(l.Value) : Return l
                End If
                If op = "+" Then Return operand
                Return New UnaryExpr With {.Op = op, .Operand = operand}
            End If
            Dim e = ParsePrimary()
            If IsKw("collate") Then Advance() : ParseName()
            Return e
        End Function

        Private Function ParsePrimary() As Expr
            Dim t = Cur
            Select Case t.Kind
                Case TokKind.Number
                    Advance()
                    Return NumberLiteral(t.Text)
                Case TokKind.Str
                    Advance()
                    Return New LiteralExpr With {.Value = t.Text, .Type = TType.Str(Math.Max(1, t.Text.Length), t.IsUnicode)}
                Case TokKind.Binary
                    Advance()
                    Dim hex = t.Text
                    If hex.Length Mod 2 = 1 Then hex = "0" & hex
                    Dim b(hex.Length \ 2 - 1) As Byte
                    For i = 0 To b.Length - 1
                        b(i) = Convert.ToByte(hex.Substring(i * 2, 2), 16)
                    Next
                    Return New LiteralExpr With {.Value = b, .Type = New TType With {.Name = "varbinary", .Length = Math.Max(1, b.Length)}}
                Case TokKind.Variable, TokKind.GlobalVar
                    Advance()
                    Return New VarExpr With {.Name = t.Text}
                Case TokKind.Op
                    If t.Text = "(" Then
                        Advance()
                        If IsKw("select") Then
                            Dim q = ParseSelect()
                            ExpectOp(")")
                            Return New SubqueryExpr With {.Query = q}
                        End If
                        Dim e = ParseExpr()
                        ExpectOp(")")
                        Return e
                    End If
                    If t.Text = "*" Then
                        Advance()
                        Return New ColumnExpr With {.Parts = New List(Of String) From {"*"}}
                    End If
                    Throw SyntaxError()
                Case TokKind.Ident, TokKind.Quoted
                    If t.Kind = TokKind.Ident Then
                        Dim w = t.Text.ToLowerInvariant()
                        Select Case w
                            Case "null" : Advance() : Return New LiteralExpr With {.Value = Nothing, .Type = TType.Unknown}
                            Case "case" : Return ParseCase()
                            Case "cast"
                                If Peek().IsOp("(") Then
                                    Advance() : Advance()
                                    Dim c As New CastExpr With {.Operand = ParseExpr()}
                                    ExpectKw("as")
                                    c.Type = ParseType()
                                    ExpectOp(")")
                                    Return c
                                End If
                            Case "convert", "try_convert"
                                If Peek().IsOp("(") Then
                                    Advance() : Advance()
                                    Dim c As New CastExpr With {.Type = ParseType()}
                                    ExpectOp(",")
                                    c.Operand = ParseExpr()
                                    If AcceptOp(",") Then c.Style = ParseExpr()
                                    ExpectOp(")")
                                    Return c
                                End If
                        End Select
                        If Reserved.Contains(w) AndAlso Not (Peek().IsOp("(") AndAlso (w = "left" OrElse w = "right")) Then Throw SyntaxError()
                    End If
                    ' multi-part name, maybe a function call
                    Dim parts As New List(Of String) From {Advance().Text}
                    While Cur.IsOp(".")
                        Advance()
                        If Cur.IsOp("*") Then
                            Advance() : parts.Add("*")
                            Exit While
                        End If
                        If Cur.IsOp(".") Then parts.Add("") : Continue While
                        parts.Add(ParseName())
                    End While
                    If Cur.IsOp("(") AndAlso t.Kind = TokKind.Ident Then
                        Return ParseFunction(parts(parts.Count - 1))
                    End If
                    Return New ColumnExpr With {.Parts = parts}
            End Select
            Throw SyntaxError()
        End Function

        Private Shared Function NumberLiteral(text As String) As LiteralExpr
            Dim inv = CultureInfo.InvariantCulture
            If text.Contains("e") OrElse text.Contains("E") Then
                Return New LiteralExpr With {.Value = Double.Parse(text, NumberStyles.Float, inv), .Type = TType.Float}
            End If
            If text.Contains(".") Then
                Dim dv = Decimal.Parse(text, NumberStyles.Float, inv)
                Dim dot = text.IndexOf("."c)
                Dim scale = text.Length - dot - 1
                Dim prec = Math.Max(1, text.Replace(".", "").TrimStart("0"c).Length)
                Return New LiteralExpr With {.Value = dv, .Type = TType.Dec(Math.Max(prec, scale), scale)}
            End If
            Dim lv As Long
            If Long.TryParse(text, NumberStyles.Integer, inv, lv) Then
                Return New LiteralExpr With {.Value = lv, .Type = If(lv > Integer.MaxValue, TType.Dec(text.Length, 0), TType.Int)}
            End If
            Return New LiteralExpr With {.Value = Decimal.Parse(text, inv), .Type = TType.Dec(text.Length, 0)}
        End Function

        Private Function ParseCase() As Expr
            Advance()
            Dim c As New CaseExpr
            If Not IsKw("when") Then c.Operand = ParseExpr()
            While AcceptKw("when")
                c.Whens.Add(ParseExpr())
                ExpectKw("then")
                c.Thens.Add(ParseExpr())
            End While
            If AcceptKw("else") Then c.ElseExpr = ParseExpr()
            ExpectKw("end")
            Return c
        End Function

        Private Function ParseFunction(name As String) As Expr
            ExpectOp("(")
            Dim f As New FuncExpr With {.Name = name.ToLowerInvariant()}
            If Cur.IsOp("*") Then
                Advance() : f.Star = True
            ElseIf Not Cur.IsOp(")") Then
                If AcceptKw("distinct") Then f.Distinct = True Else AcceptKw("all")
                Do
                    f.Args.Add(ParseExpr())
                Loop While AcceptOp(",")
            End If
            ExpectOp(")")
            If IsKw("over") Then
                Advance() : ExpectOp("(")
                f.Over = New OverClause
                If AcceptKw("partition") Then
                    ExpectKw("by")
                    Do : f.Over.PartitionBy.Add(ParseExpr()) : Loop While AcceptOp(",")
                End If
                If IsKw("order") Then
                    Advance() : ExpectKw("by")
                    f.Over.OrderBy = ParseOrderList()
                End If
                ExpectOp(")")
            End If
            Return f
        End Function
    End Class

End Namespace
