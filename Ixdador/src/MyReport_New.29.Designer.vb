Partial Public Class MyReport_New
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dt_stu_attperRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property absent_per() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabledt_stu_attper.absent_perColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'absent_per' in table 'dt_stu_attper' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_stu_attper.absent_perColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property admin_no() As String
            Get
                Try 
                    Return CType(Me(Me.tabledt_stu_attper.admin_noColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'admin_no' in table 'dt_stu_attper' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_stu_attper.admin_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property card_no() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledt_stu_attper.card_noColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'card_no' in table 'dt_stu_attper' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_stu_attper.card_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property enroll_no() As String
            Get
                Try 
                    Return CType(Me(Me.tabledt_stu_attper.enroll_noColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'enroll_no' in table 'dt_stu_attper' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_stu_attper.enroll_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property stu_name() As String
            Get
                Try 
                    Return CType(Me(Me.tabledt_stu_attper.stu_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'stu_name' in table 'dt_stu_attper' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_stu_attper.stu_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property class_name() As String
            Get
                Try 
                    Return CType(Me(Me.tabledt_stu_attper.class_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'class_name' in table 'dt_stu_attper' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_stu_attper.class_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property school_nm() As String
            Get
                Try 
                    Return CType(Me(Me.tabledt_stu_attper.school_nmColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'school_nm' in table 'dt_stu_attper' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_stu_attper.school_nmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property branch_name() As String
            Get
                Try 
                    Return CType(Me(Me.tabledt_stu_attper.branch_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'branch_name' in table 'dt_stu_attper' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_stu_attper.branch_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property img_data() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tabledt_stu_attper.img_dataColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'img_data' in table 'dt_stu_attper' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_stu_attper.img_dataColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property school_address() As String
            Get
                Try 
                    Return CType(Me(Me.tabledt_stu_attper.school_addressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'school_address' in table 'dt_stu_attper' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_stu_attper.school_addressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property total_stu() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledt_stu_attper.total_stuColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'total_stu' in table 'dt_stu_attper' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_stu_attper.total_stuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isstu_idNull() As Boolean
            Return Me.IsNull(Me.tabledt_stu_attper.stu_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setstu_idNull()
            Me(Me.tabledt_stu_attper.stu_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iswork_dayNull() As Boolean
            Return Me.IsNull(Me.tabledt_stu_attper.work_dayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setwork_dayNull()
            Me(Me.tabledt_stu_attper.work_dayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ispresent_perNull() As Boolean
            Return Me.IsNull(Me.tabledt_stu_attper.present_perColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setpresent_perNull()
            Me(Me.tabledt_stu_attper.present_perColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isabsent_perNull() As Boolean
            Return Me.IsNull(Me.tabledt_stu_attper.absent_perColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setabsent_perNull()
            Me(Me.tabledt_stu_attper.absent_perColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isadmin_noNull() As Boolean
            Return Me.IsNull(Me.tabledt_stu_attper.admin_noColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setadmin_noNull()
            Me(Me.tabledt_stu_attper.admin_noColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscard_noNull() As Boolean
            Return Me.IsNull(Me.tabledt_stu_attper.card_noColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcard_noNull()
            Me(Me.tabledt_stu_attper.card_noColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isenroll_noNull() As Boolean
            Return Me.IsNull(Me.tabledt_stu_attper.enroll_noColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setenroll_noNull()
            Me(Me.tabledt_stu_attper.enroll_noColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isstu_nameNull() As Boolean
            Return Me.IsNull(Me.tabledt_stu_attper.stu_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setstu_nameNull()
            Me(Me.tabledt_stu_attper.stu_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isclass_nameNull() As Boolean
            Return Me.IsNull(Me.tabledt_stu_attper.class_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setclass_nameNull()
            Me(Me.tabledt_stu_attper.class_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isschool_nmNull() As Boolean
            Return Me.IsNull(Me.tabledt_stu_attper.school_nmColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setschool_nmNull()
            Me(Me.tabledt_stu_attper.school_nmColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isbranch_nameNull() As Boolean
            Return Me.IsNull(Me.tabledt_stu_attper.branch_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setbranch_nameNull()
            Me(Me.tabledt_stu_attper.branch_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isimg_dataNull() As Boolean
            Return Me.IsNull(Me.tabledt_stu_attper.img_dataColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setimg_dataNull()
            Me(Me.tabledt_stu_attper.img_dataColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isschool_addressNull() As Boolean
            Return Me.IsNull(Me.tabledt_stu_attper.school_addressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setschool_addressNull()
            Me(Me.tabledt_stu_attper.school_addressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Istotal_stuNull() As Boolean
            Return Me.IsNull(Me.tabledt_stu_attper.total_stuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Settotal_stuNull()
            Me(Me.tabledt_stu_attper.total_stuColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class dt_stu_periodAttRow
        Inherits Global.System.Data.DataRow
        
        Private tabledt_stu_periodAtt As dt_stu_periodAttDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledt_stu_periodAtt = CType(Me.Table,dt_stu_periodAttDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property class_name() As String
            Get
                Try 
                    Return CType(Me(Me.tabledt_stu_periodAtt.class_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'class_name' in table 'dt_stu_periodAtt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_stu_periodAtt.class_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sub_name() As String
            Get
                Try 
                    Return CType(Me(Me.tabledt_stu_periodAtt.sub_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sub_name' in table 'dt_stu_periodAtt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_stu_periodAtt.sub_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property period_date() As Date
            Get
                Try 
                    Return CType(Me(Me.tabledt_stu_periodAtt.period_dateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'period_date' in table 'dt_stu_periodAtt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_stu_periodAtt.period_dateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property stu_name() As String
            Get
                Try 
                    Return CType(Me(Me.tabledt_stu_periodAtt.stu_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'stu_name' in table 'dt_stu_periodAtt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_stu_periodAtt.stu_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property card_no() As String
            Get
                Try 
                    Return CType(Me(Me.tabledt_stu_periodAtt.card_noColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'card_no' in table 'dt_stu_periodAtt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_stu_periodAtt.card_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property admin_no() As String
            Get
                Try 
                    Return CType(Me(Me.tabledt_stu_periodAtt.admin_noColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'admin_no' in table 'dt_stu_periodAtt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_stu_periodAtt.admin_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property period() As String
            Get
                Try 
                    Return CType(Me(Me.tabledt_stu_periodAtt.periodColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'period' in table 'dt_stu_periodAtt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_stu_periodAtt.periodColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property branch_name() As String
            Get
                Try 
                    Return CType(Me(Me.tabledt_stu_periodAtt.branch_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'branch_name' in table 'dt_stu_periodAtt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_stu_periodAtt.branch_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property school_address() As String
            Get
                Try 
                    Return CType(Me(Me.tabledt_stu_periodAtt.school_addressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'school_address' in table 'dt_stu_periodAtt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_stu_periodAtt.school_addressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property img_data() As Byte
            Get
                Try 
                    Return CType(Me(Me.tabledt_stu_periodAtt.img_dataColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'img_data' in table 'dt_stu_periodAtt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_stu_periodAtt.img_dataColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property school_nm() As String
            Get
                Try 
                    Return CType(Me(Me.tabledt_stu_periodAtt.school_nmColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'school_nm' in table 'dt_stu_periodAtt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_stu_periodAtt.school_nmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property att_status() As String
            Get
                Try 
                    Return CType(Me(Me.tabledt_stu_periodAtt.att_statusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'att_status' in table 'dt_stu_periodAtt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_stu_periodAtt.att_statusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property att_per() As String
            Get
                Try 
                    Return CType(Me(Me.tabledt_stu_periodAtt.att_perColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'att_per' in table 'dt_stu_periodAtt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_stu_periodAtt.att_perColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property emp_name() As String
            Get
                Try 
                    Return CType(Me(Me.tabledt_stu_periodAtt.emp_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'emp_name' in table 'dt_stu_periodAtt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledt_stu_periodAtt.emp_nameColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
