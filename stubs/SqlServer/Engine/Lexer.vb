' Part of the SQL Server stand-in: splits T-SQL text into tokens.
Imports System.Text

Namespace Engine

    Friend Enum TokKind
        Ident       ' plain name or keyword (also #temp)
        Quoted      ' [name] or "name"
        Variable    ' @name
        GlobalVar   ' @@name
        Number
        Str         ' 'text' or N'text'
        Binary      ' 0x...
        Op
        EOF
    End Enum

    Friend Class Token
        Public Kind As TokKind
        Public Text As String      ' identifier / operator / literal text (unquoted for strings)
        Public IsUnicode As Boolean
        Public Pos As Integer
        Public EndPos As Integer
        Public Line As Integer

        Public Function Is_(word As String) As Boolean
            Return Kind = TokKind.Ident AndAlso String.Equals(Text, word, StringComparison.OrdinalIgnoreCase)
        End Function

        Public Function IsOp(op As String) As Boolean
            Return Kind = TokKind.Op AndAlso Text = op
        End Function

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    Friend Class Lexer
        Public Shared Function Tokenize(sql As String) As List(Of Token)
            Dim list As New List(Of Token)
            Dim i As Integer = 0, n As Integer = sql.Length, line As Integer = 1
            While True
                ' whitespace and comments
                While i < n
                    Dim c = sql(i)
                    If c = vbLf Then
                        line += 1 : i += 1
                    ElseIf Char.IsWhiteSpace(c) Then
                        i += 1
                    ElseIf c = "-"c AndAlso i + 1 < n AndAlso sql(i + 1) = "-"c Then
                        While i < n AndAlso sql(i) <> vbLf : i += 1 : End While
                    ElseIf c = "/"c AndAlso i + 1 < n AndAlso sql(i + 1) = "*"c Then
                        Dim depth = 1 : i += 2
                        While i < n AndAlso depth > 0
                            If sql(i) = "/"c AndAlso i + 1 < n AndAlso sql(i + 1) = "*"c Then
                                depth += 1 : i += 2
                            ElseIf sql(i) = "*"c AndAlso i + 1 < n AndAlso sql(i + 1) = "/"c Then
                                depth -= 1 : i += 2
                            Else
                                If sql(i) = vbLf Then line += 1
                                i += 1
                            End If
                        End While
                    Else
                        Exit While
                    End If
                End While
                Dim t As New Token With {.Pos = i, .Line = line}
                If i >= n Then
                    t.Kind = TokKind.EOF : t.Text = "" : t.EndPos = n
                    list.Add(t)
                    Exit While
                End If
                Dim ch = sql(i)
                If (ch = "N"c OrElse ch = "n"c) AndAlso i + 1 < n AndAlso sql(i + 1) = "'"c Then
                    i += 1
                    t.IsUnicode = True
                    ch = "'"c
                End If
                If ch = "'"c Then
                    Dim sb As New StringBuilder
                    i += 1
                    While True
                        If i >= n Then Throw New TsqlError(105, "Unclosed quotation mark after the character string '" & sb.ToString() & "'.")
                        If sql(i) = "'"c Then
                            If i + 1 < n AndAlso sql(i + 1) = "'"c Then
                                sb.Append("'"c) : i += 2
                            Else
                                i += 1 : Exit While
                            End If
                        Else
                            If sql(i) = vbLf Then line += 1
                            sb.Append(sql(i)) : i += 1
                        End If
                    End While
                    t.Kind = TokKind.Str : t.Text = sb.ToString()
                ElseIf ch = "["c Then
                    Dim sb As New StringBuilder
                    i += 1
                    While True
                        If i >= n Then Throw New TsqlError(105, "Unclosed quotation mark after the character string '" & sb.ToString() & "'.")
                        If sql(i) = "]"c Then
                            If i + 1 < n AndAlso sql(i + 1) = "]"c Then
                                sb.Append("]"c) : i += 2
                            Else
                                i += 1 : Exit While
                            End If
                        Else
                            sb.Append(sql(i)) : i += 1
                        End If
                    End While
                    t.Kind = TokKind.Quoted : t.Text = sb.ToString()
                ElseIf ch = """"c Then
                    Dim sb As New StringBuilder
                    i += 1
                    While i < n AndAlso sql(i) <> """"c
                        sb.Append(sql(i)) : i += 1
                    End While
                    i += 1
                    t.Kind = TokKind.Quoted : t.Text = sb.ToString()
                ElseIf ch = "0"c AndAlso i + 1 < n AndAlso (sql(i + 1) = "x"c OrElse sql(i + 1) = "X"c) Then
                    Dim s = i
                    i += 2
                    While i < n AndAlso Uri.IsHexDigit(sql(i)) : i += 1 : End While
                    t.Kind = TokKind.Binary : t.Text = sql.Substring(s + 2, i - s - 2)
                ElseIf Char.IsDigit(ch) OrElse (ch = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(sql(i + 1))) Then
                    Dim s = i
                    While i < n AndAlso (Char.IsDigit(sql(i)) OrElse sql(i) = "."c) : i += 1 : End While
                    If i < n AndAlso (sql(i) = "e"c OrElse sql(i) = "E"c) AndAlso i + 1 < n AndAlso (Char.IsDigit(sql(i + 1)) OrElse ((sql(i + 1) = "-"c OrElse sql(i + 1) = "+"c) AndAlso i + 2 < n AndAlso Char.IsDigit(sql(i + 2)))) Then
                        i += 2
                        While i < n AndAlso Char.IsDigit(sql(i)) : i += 1 : End While
                    End If
                    t.Kind = TokKind.Number : t.Text = sql.Substring(s, i - s)
                ElseIf ch = "@"c Then
                    Dim s = i
                    i += 1
                    Dim isGlobal = i < n AndAlso sql(i) = "@"c
                    If isGlobal Then i += 1
                    While i < n AndAlso IsIdentChar(sql(i)) : i += 1 : End While
                    t.Kind = If(isGlobal, TokKind.GlobalVar, TokKind.Variable) : t.Text = sql.Substring(s, i - s)
                ElseIf Char.IsLetter(ch) OrElse ch = "_"c OrElse ch = "#"c Then
                    Dim s = i
                    i += 1
                    While i < n AndAlso IsIdentChar(sql(i)) : i += 1 : End While
                    t.Kind = TokKind.Ident : t.Text = sql.Substring(s, i - s)
                Else
                    Dim two = If(i + 1 < n, sql.Substring(i, 2), "")
                    Select Case two
                        Case "<=", ">=", "<>", "!=", "!<", "!>", "+=", "-=", "*=", "/=", "::"
                            t.Text = two : i += 2
                        Case Else
                            t.Text = ch.ToString() : i += 1
                    End Select
                    t.Kind = TokKind.Op
                End If
                t.EndPos = i
                list.Add(t)
            End While
            Return list
        End Function

        Private Shared Function IsIdentChar(c As Char) As Boolean
            Return Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "#"c OrElse c = "$"c OrElse c = "@"c
        End Function
    End Class

End Namespace
