' Part of the SQL Server stand-in: the parsed form of T-SQL statements and expressions.

Namespace Engine

    ' ---- expressions ----
    Friend MustInherit Class Expr
    End Class

    Friend Class LiteralExpr : Inherits Expr
        Public Value As Object          ' Long, Decimal, Double, String, Byte(), Nothing = NULL
        Public Type As TType
    End Class

    Friend Class VarExpr : Inherits Expr
        Public Name As String           ' "@x" or "@@x"
    End Class

    Friend Class ColumnExpr : Inherits Expr
        Public Parts As List(Of String) ' a.b.c: last part is the column ("*" for a star)
        Public ReadOnly Property Name As String
            Get
                Return Parts(Parts.Count - 1)
            End Get
        End Property
        Public ReadOnly Property Qualifier As String
            Get
                Return If(Parts.Count > 1, Parts(Parts.Count - 2), Nothing)
            End Get
        End Property
    End Class

    Friend Class UnaryExpr : Inherits Expr
        Public Op As String             ' "-", "+", "~", "NOT"
        Public Operand As Expr
    End Class

    Friend Class BinaryExpr : Inherits Expr
        Public Op As String             ' + - * / % & | ^ = <> < > <= >= AND OR LIKE
        Public Left As Expr
        Public Right As Expr
        Public Negated As Boolean       ' NOT LIKE
    End Class

    Friend Class IsNullExpr : Inherits Expr
        Public Operand As Expr
        Public Negated As Boolean
    End Class

    Friend Class BetweenExpr : Inherits Expr
        Public Operand As Expr, Low As Expr, High As Expr
        Public Negated As Boolean
    End Class

    Friend Class InExpr : Inherits Expr
        Public Operand As Expr
        Public Items As List(Of Expr)   ' or
        Public Query As SelectStmt
        Public Negated As Boolean
    End Class

    Friend Class ExistsExpr : Inherits Expr
        Public Query As SelectStmt
    End Class

    Friend Class SubqueryExpr : Inherits Expr
        Public Query As SelectStmt
    End Class

    Friend Class FuncExpr : Inherits Expr
        Public Name As String           ' lower case, last part
        Public Args As New List(Of Expr)
        Public Star As Boolean          ' count(*)
        Public Distinct As Boolean
        Public Over As OverClause
    End Class

    Friend Class OverClause
        Public PartitionBy As New List(Of Expr)
        Public OrderBy As New List(Of OrderItem)
    End Class

    Friend Class CastExpr : Inherits Expr
        Public Operand As Expr
        Public Type As TType
        Public Style As Expr            ' CONVERT's style
    End Class

    Friend Class CaseExpr : Inherits Expr
        Public Operand As Expr          ' simple CASE x WHEN ...
        Public Whens As New List(Of Expr)
        Public Thens As New List(Of Expr)
        Public ElseExpr As Expr
    End Class

    Friend Class DefaultExpr : Inherits Expr  ' DEFAULT in VALUES / EXEC
    End Class

    ' ---- queries ----
    Friend Class SelectItem
        Public Expr As Expr
        Public Alias_ As String
        Public AssignVar As String      ' SELECT @v = expr
        Public StarQualifier As String  ' for t.*; "" for plain *
        Public IsStar As Boolean
    End Class

    Friend Class OrderItem
        Public Expr As Expr
        Public Desc As Boolean
    End Class

    Friend MustInherit Class TableSource
        Public Alias_ As String
    End Class

    Friend Class NamedSource : Inherits TableSource
        Public Name As ObjName
    End Class

    Friend Class DerivedSource : Inherits TableSource
        Public Query As SelectStmt
    End Class

    Friend Class JoinSource : Inherits TableSource
        Public Left As TableSource, Right As TableSource
        Public JoinType As String       ' INNER LEFT RIGHT FULL CROSS
        Public OnExpr As Expr
    End Class

    Friend Class UnpivotSource : Inherits TableSource
        Public Source As TableSource
        Public ValueColumn As String, NameColumn As String
        Public Columns As New List(Of String)
    End Class

    Friend Class SelectCore
        Public Distinct As Boolean
        Public Top As Expr
        Public TopPercent As Boolean
        Public Items As New List(Of SelectItem)
        Public Into As ObjName
        Public From As New List(Of TableSource)
        Public Where As Expr
        Public GroupBy As New List(Of Expr)
        Public Having As Expr
    End Class

    ' A query: one core or a UNION chain, with ORDER BY.
    Friend Class SelectStmt : Inherits Stmt
        Public Cores As New List(Of SelectCore)
        Public SetOps As New List(Of String)   ' between cores: "UNION", "UNION ALL", "EXCEPT", "INTERSECT"
        Public OrderBy As New List(Of OrderItem)
        Public ReadOnly Property First As SelectCore
            Get
                Return Cores(0)
            End Get
        End Property
    End Class

    ' name with up to 4 parts; Name is the last part
    Friend Class ObjName
        Public Parts As New List(Of String)
        Public ReadOnly Property Name As String
            Get
                Return Parts(Parts.Count - 1)
            End Get
        End Property
        Public ReadOnly Property Database As String
            Get
                Return If(Parts.Count >= 3, Parts(Parts.Count - 3), Nothing)
            End Get
        End Property
        Public ReadOnly Property Schema As String
            Get
                Return If(Parts.Count >= 2, Parts(Parts.Count - 2), Nothing)
            End Get
        End Property
        Public Overrides Function ToString() As String
            Return String.Join(".", Parts)
        End Function
    End Class

    ' ---- statements ----
    Friend MustInherit Class Stmt
        Public Line As Integer
    End Class

    Friend Class InsertStmt : Inherits Stmt
        Public Target As ObjName
        Public Columns As List(Of String)
        Public Rows As List(Of List(Of Expr))   ' VALUES
        Public Query As SelectStmt
        Public ExecSource As ExecStmt
        Public DefaultValues As Boolean
    End Class

    Friend Class SetClause
        Public Column As String         ' or
        Public Var As String
        Public Value As Expr
    End Class

    Friend Class UpdateStmt : Inherits Stmt
        Public Target As ObjName
        Public Top As Expr
        Public Sets As New List(Of SetClause)
        Public From As New List(Of TableSource)
        Public Where As Expr
    End Class

    Friend Class DeleteStmt : Inherits Stmt
        Public Target As ObjName
        Public Top As Expr
        Public From As New List(Of TableSource)
        Public Where As Expr
    End Class

    Friend Class ColumnDef
        Public Name As String
        Public Type As TType
        Public NotNull As Boolean
        Public IdentitySeed As Long?
        Public IdentityIncr As Long = 1
        Public DefaultValue As Expr
        Public PrimaryKey As Boolean
        Public Unique As Boolean
    End Class

    Friend Class TableConstraint
        Public Kind As String           ' PRIMARY, UNIQUE
        Public Name As String
        Public Columns As New List(Of String)
    End Class

    Friend Class CreateTableStmt : Inherits Stmt
        Public Name As ObjName
        Public Columns As New List(Of ColumnDef)
        Public Constraints As New List(Of TableConstraint)
    End Class

    Friend Class AlterTableStmt : Inherits Stmt
        Public Name As ObjName
        Public Action As String         ' ADD, DROPCOLUMN, ALTERCOLUMN, ADDDEFAULT, IGNORE
        Public Columns As New List(Of ColumnDef)
        Public Names As New List(Of String)
        Public Constraint As TableConstraint
        Public DefaultValue As Expr
        Public DefaultColumn As String
    End Class

    Friend Class CreateIndexStmt : Inherits Stmt
        Public Name As String
        Public Table As ObjName
        Public Unique As Boolean
        Public Columns As New List(Of String)
    End Class

    Friend Class CreateViewStmt : Inherits Stmt
        Public Name As ObjName
        Public Query As SelectStmt
        Public Text As String
        Public IsAlter As Boolean
    End Class

    Friend Class ParamDef
        Public Name As String
        Public Type As TType
        Public DefaultValue As Expr
        Public IsOutput As Boolean
    End Class

    Friend Class CreateProcStmt : Inherits Stmt
        Public Name As ObjName
        Public Params As New List(Of ParamDef)
        Public Body As List(Of Stmt)
        Public Text As String
        Public IsAlter As Boolean
    End Class

    Friend Class CreateTypeStmt : Inherits Stmt
        Public Name As ObjName
        Public Table As CreateTableStmt
        Public Text As String
    End Class

    Friend Class DropStmt : Inherits Stmt
        Public Kind As String           ' TABLE VIEW PROCEDURE TYPE DATABASE INDEX
        Public Names As New List(Of ObjName)
        Public IfExists As Boolean
    End Class

    Friend Class TruncateStmt : Inherits Stmt
        Public Name As ObjName
    End Class

    Friend Class DeclareVar
        Public Name As String
        Public Type As TType
        Public Init As Expr
        Public Table As CreateTableStmt ' DECLARE @t TABLE (...)
    End Class

    Friend Class DeclareStmt : Inherits Stmt
        Public Vars As New List(Of DeclareVar)
    End Class

    Friend Class SetVarStmt : Inherits Stmt
        Public Name As String
        Public Op As String             ' "=", "+=", ...
        Public Value As Expr
    End Class

    Friend Class SetOptionStmt : Inherits Stmt
        Public Options As New List(Of String)
        Public Value As String
        Public Target As ObjName        ' IDENTITY_INSERT table
    End Class

    Friend Class IfStmt : Inherits Stmt
        Public Cond As Expr
        Public ThenStmt As Stmt
        Public ElseStmt As Stmt
    End Class

    Friend Class WhileStmt : Inherits Stmt
        Public Cond As Expr
        Public Body As Stmt
    End Class

    Friend Class BlockStmt : Inherits Stmt
        Public Body As New List(Of Stmt)
    End Class

    Friend Class SimpleStmt : Inherits Stmt
        Public Kind As String           ' BREAK CONTINUE NOOP
    End Class

    Friend Class ReturnStmt : Inherits Stmt
        Public Value As Expr
    End Class

    Friend Class PrintStmt : Inherits Stmt
        Public Value As Expr
    End Class

    Friend Class RaiserrorStmt : Inherits Stmt
        Public Args As New List(Of Expr)
    End Class

    Friend Class ExecArg
        Public Name As String           ' "@p" or Nothing
        Public Value As Expr
        Public IsOutput As Boolean
    End Class

    Friend Class ExecStmt : Inherits Stmt
        Public ReturnVar As String
        Public Proc As ObjName          ' or
        Public ProcVar As String
        Public Dynamic As Expr          ' EXEC (expr)
        Public Args As New List(Of ExecArg)
    End Class

    Friend Class TranStmt : Inherits Stmt
        Public Kind As String           ' BEGIN COMMIT ROLLBACK SAVE
        Public Name As String
    End Class

    Friend Class UseStmt : Inherits Stmt
        Public Database As String
    End Class

    Friend Class DatabaseStmt : Inherits Stmt
        Public Kind As String           ' CREATE DROP BACKUP BACKUPLOG RESTORE ALTER
        Public Database As String
        Public Disk As Expr
    End Class

    Friend Class KillStmt : Inherits Stmt
        Public Spid As Expr
    End Class

End Namespace
