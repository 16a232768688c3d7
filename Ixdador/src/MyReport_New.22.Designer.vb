Imports System
Imports System.Data


Partial Public Class MyReport_New
    Inherits DataSet
    
    Partial Public Class Emp_LeaveRow
        Inherits DataRow
        
        Private tableEmp_Leave As Emp_LeaveDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLeave_EnCashNull() As Boolean
            Return Me.IsNull(Me.tableEmp_Leave.Leave_EnCashColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLeave_EnCashNull()
            Me(Me.tableEmp_Leave.Leave_EnCashColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPrevious_TakenNull() As Boolean
            Return Me.IsNull(Me.tableEmp_Leave.Previous_TakenColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPrevious_TakenNull()
            Me(Me.tableEmp_Leave.Previous_TakenColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsWO_HNull() As Boolean
            Return Me.IsNull(Me.tableEmp_Leave.WO_HColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetWO_HNull()
            Me(Me.tableEmp_Leave.WO_HColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isrow_numNull() As Boolean
            Return Me.IsNull(Me.tableEmp_Leave.row_numColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setrow_numNull()
            Me(Me.tableEmp_Leave.row_numColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isleave_idNull() As Boolean
            Return Me.IsNull(Me.tableEmp_Leave.leave_idColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setleave_idNull()
            Me(Me.tableEmp_Leave.leave_idColumn) = System.Convert.DBNull
        End Sub
    End Class
    
    Partial Public Class MasterRow
        Inherits DataRow
        
        Private tableMaster As MasterDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableMaster = CType(Me.Table,MasterDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property id As Integer
            Get
                Try 
                    Return CType(Me(Me.tableMaster.idColumn),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'id' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property name As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.nameColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'name' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.nameColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property disp_name As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.disp_nameColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'disp_name' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.disp_nameColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property branch_phoneno As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.branch_phonenoColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'branch_phoneno' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.branch_phonenoColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property branch_email As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.branch_emailColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'branch_email' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.branch_emailColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property branch_mobileno As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.branch_mobilenoColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'branch_mobileno' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.branch_mobilenoColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property address As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.addressColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'address' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.addressColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property remarks As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.remarksColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'remarks' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.remarksColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property applicable_date As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.applicable_dateColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'applicable_date' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.applicable_dateColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property first_weekly_off As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.first_weekly_offColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'first_weekly_off' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.first_weekly_offColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property second_weekly_off As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.second_weekly_offColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'second_weekly_off' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.second_weekly_offColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property applicable_month As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.applicable_monthColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'applicable_month' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.applicable_monthColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property category_name As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.category_nameColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'category_name' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.category_nameColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property shift_grp_name As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.shift_grp_nameColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'shift_grp_name' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.shift_grp_nameColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pattern_type As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.pattern_typeColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'pattern_type' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.pattern_typeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property start_date As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.start_dateColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'start_date' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.start_dateColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property end_date As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.end_dateColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'end_date' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.end_dateColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property on_days As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.on_daysColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'on_days' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.on_daysColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property days_status As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.days_statusColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'days_status' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.days_statusColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property country As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.countryColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'country' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.countryColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pin_code As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.pin_codeColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'pin_code' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.pin_codeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property std_code As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.std_codeColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'std_code' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.std_codeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property state As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.stateColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'state' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.stateColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property code As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.codeColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'code' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.codeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property website As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.websiteColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'website' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.websiteColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property deductvalue As Integer
            Get
                Try 
                    Return CType(Me(Me.tableMaster.deductvalueColumn),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'deductvalue' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.deductvalueColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property rules As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.rulesColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'rules' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.rulesColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property timevalue As Integer
            Get
                Try 
                    Return CType(Me(Me.tableMaster.timevalueColumn),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'timevalue' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.timevalueColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property shift_start As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.shift_startColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'shift_start' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.shift_startColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property shift_end As String
            Get
                Try 
                    Return CType(Me(Me.tableMaster.shift_endColumn),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'shift_end' in table 'Master' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMaster.shift_endColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsidNull() As Boolean
            Return Me.IsNull(Me.tableMaster.idColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetidNull()
            Me(Me.tableMaster.idColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsnameNull() As Boolean
            Return Me.IsNull(Me.tableMaster.nameColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetnameNull()
            Me(Me.tableMaster.nameColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isdisp_nameNull() As Boolean
            Return Me.IsNull(Me.tableMaster.disp_nameColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setdisp_nameNull()
            Me(Me.tableMaster.disp_nameColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isbranch_phonenoNull() As Boolean
            Return Me.IsNull(Me.tableMaster.branch_phonenoColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setbranch_phonenoNull()
            Me(Me.tableMaster.branch_phonenoColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isbranch_emailNull() As Boolean
            Return Me.IsNull(Me.tableMaster.branch_emailColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setbranch_emailNull()
            Me(Me.tableMaster.branch_emailColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isbranch_mobilenoNull() As Boolean
            Return Me.IsNull(Me.tableMaster.branch_mobilenoColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setbranch_mobilenoNull()
            Me(Me.tableMaster.branch_mobilenoColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsaddressNull() As Boolean
            Return Me.IsNull(Me.tableMaster.addressColumn)
        End Function
        
    End Class
    
End Class
