Option Strict Off
Option Explicit On

Partial Public Class MyReport_New
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Salary_ReportRow
        Inherits Global.System.Data.DataRow
        
        Private tableSalary_Report As Salary_ReportDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSalary_Report = CType(Me.Table,Salary_ReportDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property month_date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSalary_Report.month_dateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'month_date' in table 'Salary_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalary_Report.month_dateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property employee_id() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSalary_Report.employee_idColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'employee_id' in table 'Salary_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalary_Report.employee_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tot_absent() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSalary_Report.tot_absentColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tot_absent' in table 'Salary_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalary_Report.tot_absentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tot_present() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSalary_Report.tot_presentColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tot_present' in table 'Salary_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalary_Report.tot_presentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tot_leave() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSalary_Report.tot_leaveColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tot_leave' in table 'Salary_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalary_Report.tot_leaveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tot_holiday() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSalary_Report.tot_holidayColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tot_holiday' in table 'Salary_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalary_Report.tot_holidayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tot_att_days() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSalary_Report.tot_att_daysColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tot_att_days' in table 'Salary_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalary_Report.tot_att_daysColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tot_weeklyoff() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSalary_Report.tot_weeklyoffColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tot_weeklyoff' in table 'Salary_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalary_Report.tot_weeklyoffColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tot_ot() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSalary_Report.tot_otColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tot_ot' in table 'Salary_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalary_Report.tot_otColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tot_minute() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSalary_Report.tot_minuteColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tot_minute' in table 'Salary_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalary_Report.tot_minuteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property total_od() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSalary_Report.total_odColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'total_od' in table 'Salary_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalary_Report.total_odColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tot_hour() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalary_Report.tot_hourColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tot_hour' in table 'Salary_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalary_Report.tot_hourColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property paid() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSalary_Report.paidColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'paid' in table 'Salary_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalary_Report.paidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property employee_code() As String
            Get
                Return CType(Me(Me.tableSalary_Report.employee_codeColumn),String)
            End Get
            Set
                Me(Me.tableSalary_Report.employee_codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Employee_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalary_Report.Employee_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Employee Name' in table 'Salary_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalary_Report.Employee_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Branch() As String
            Get
                Return CType(Me(Me.tableSalary_Report.BranchColumn),String)
            End Get
            Set
                Me(Me.tableSalary_Report.BranchColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Department() As String
            Get
                Return CType(Me(Me.tableSalary_Report.DepartmentColumn),String)
            End Get
            Set
                Me(Me.tableSalary_Report.DepartmentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Designation() As String
            Get
                Return CType(Me(Me.tableSalary_Report.DesignationColumn),String)
            End Get
            Set
                Me(Me.tableSalary_Report.DesignationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property alw_id() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSalary_Report.alw_idColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'alw_id' in table 'Salary_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalary_Report.alw_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property alw_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalary_Report.alw_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'alw_name' in table 'Salary_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalary_Report.alw_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property alw_nature() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalary_Report.alw_natureColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'alw_nature' in table 'Salary_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalary_Report.alw_natureColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property nature_id() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSalary_Report.nature_idColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'nature_id' in table 'Salary_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalary_Report.nature_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property day_status() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalary_Report.day_statusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'day_status' in table 'Salary_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalary_Report.day_statusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Machine_No() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalary_Report.Machine_NoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Machine No' in table 'Salary_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalary_Report.Machine_NoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sno() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSalary_Report.snoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sno' in table 'Salary_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalary_Report.snoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Field_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalary_Report.Field_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Field_Name' in table 'Salary_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalary_Report.Field_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Field_Value() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalary_Report.Field_ValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Field_Value' in table 'Salary_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalary_Report.Field_ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VBranch() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalary_Report.VBranchColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VBranch' in table 'Salary_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalary_Report.VBranchColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VDepartment() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalary_Report.VDepartmentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VDepartment' in table 'Salary_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalary_Report.VDepartmentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VDesignation() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalary_Report.VDesignationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VDesignation' in table 'Salary_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalary_Report.VDesignationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VMachine_No() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalary_Report.VMachine_NoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VMachine No' in table 'Salary_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalary_Report.VMachine_NoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _Employee_Code() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalary_Report._Employee_CodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Employee Code' in table 'Salary_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalary_Report._Employee_CodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Company_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalary_Report.Company_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Company Name' in table 'Salary_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalary_Report.Company_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Comp_Address() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalary_Report.Comp_AddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Comp_Address' in table 'Salary_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalary_Report.Comp_AddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property total_ot() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSalary_Report.total_otColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'total_ot' in table 'Salary_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalary_Report.total_otColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property card_no() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalary_Report.card_noColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'card_no' in table 'Salary_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalary_Report.card_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property father_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalary_Report.father_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'father_name' in table 'Salary_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalary_Report.father_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property I_II_half() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalary_Report.I_II_halfColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'I_II_half' in table 'Salary_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalary_Report.I_II_halfColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property row_num() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalary_Report.row_numColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'row_num' in table 'Salary_Report' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalary_Report.row_numColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ismonth_dateNull() As Boolean
            Return Me.IsNull(Me.tableSalary_Report.month_dateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setmonth_dateNull()
            Me(Me.tableSalary_Report.month_dateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isemployee_idNull() As Boolean
            Return Me.IsNull(Me.tableSalary_Report.employee_idColumn)
        End Function
        
    End Class
    
End Class
