Option Strict Off
Option Explicit On

Partial Public Class MyReport_New
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Dt_PercentageDataTable
        Inherits Global.System.Data.TypedTableBase(Of Dt_PercentageRow)
        
        Private columnemployee_id As Global.System.Data.DataColumn
        
        Private columnEmployee_Code As Global.System.Data.DataColumn
        
        Private columnCard_no As Global.System.Data.DataColumn
        
        Private columnEmployee_Name As Global.System.Data.DataColumn
        
        Private columnBranch As Global.System.Data.DataColumn
        
        Private columnDepartment As Global.System.Data.DataColumn
        
        Private columnDesignation As Global.System.Data.DataColumn
        
        Private columnMachine_No As Global.System.Data.DataColumn
        
        Private columnCompany_Name As Global.System.Data.DataColumn
        
        Private columntot_present As Global.System.Data.DataColumn
        
        Private columnpresnt_per As Global.System.Data.DataColumn
        
        Private columntot_absent As Global.System.Data.DataColumn
        
        Private columnabsnt_per As Global.System.Data.DataColumn
        
        Private columntot_leave As Global.System.Data.DataColumn
        
        Private columnleave_per As Global.System.Data.DataColumn
        
        Private columntot_holiday As Global.System.Data.DataColumn
        
        Private columnholiday_per As Global.System.Data.DataColumn
        
        Private columntot_weeklyoff As Global.System.Data.DataColumn
        
        Private columnweeklyoff_per As Global.System.Data.DataColumn
        
        Private columntot_ot As Global.System.Data.DataColumn
        
        Private columntotal_od As Global.System.Data.DataColumn
        
        Private columnOd_per As Global.System.Data.DataColumn
        
        Private columntot_att_days As Global.System.Data.DataColumn
        
        Private columntotalDay_per As Global.System.Data.DataColumn
        
        Private columntot_hour As Global.System.Data.DataColumn
        
        Private columntotal_emp As Global.System.Data.DataColumn
        
        Private columnShift As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnemployee_id = New Global.System.Data.DataColumn("employee_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnemployee_id)
            Me.columnEmployee_Code = New Global.System.Data.DataColumn("Employee_Code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployee_Code)
            Me.columnCard_no = New Global.System.Data.DataColumn("Card_no", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCard_no)
            Me.columnEmployee_Name = New Global.System.Data.DataColumn("Employee Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployee_Name)
            Me.columnBranch = New Global.System.Data.DataColumn("Branch", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBranch)
            Me.columnDepartment = New Global.System.Data.DataColumn("Department", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDepartment)
            Me.columnDesignation = New Global.System.Data.DataColumn("Designation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDesignation)
            Me.columnMachine_No = New Global.System.Data.DataColumn("Machine No", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMachine_No)
            Me.columnCompany_Name = New Global.System.Data.DataColumn("Company Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompany_Name)
            Me.columntot_present = New Global.System.Data.DataColumn("tot_present", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntot_present)
            Me.columnpresnt_per = New Global.System.Data.DataColumn("presnt_per", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpresnt_per)
            Me.columntot_absent = New Global.System.Data.DataColumn("tot_absent", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntot_absent)
            Me.columnabsnt_per = New Global.System.Data.DataColumn("absnt_per", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnabsnt_per)
            Me.columntot_leave = New Global.System.Data.DataColumn("tot_leave", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntot_leave)
            Me.columnleave_per = New Global.System.Data.DataColumn("leave_per", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnleave_per)
            Me.columntot_holiday = New Global.System.Data.DataColumn("tot_holiday", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntot_holiday)
            Me.columnholiday_per = New Global.System.Data.DataColumn("holiday_per", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnholiday_per)
            Me.columntot_weeklyoff = New Global.System.Data.DataColumn("tot_weeklyoff", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntot_weeklyoff)
            Me.columnweeklyoff_per = New Global.System.Data.DataColumn("weeklyoff_per", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnweeklyoff_per)
            Me.columntot_ot = New Global.System.Data.DataColumn("tot_ot", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntot_ot)
            Me.columntotal_od = New Global.System.Data.DataColumn("total_od", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntotal_od)
            Me.columnOd_per = New Global.System.Data.DataColumn("Od_per", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOd_per)
            Me.columntot_att_days = New Global.System.Data.DataColumn("tot_att_days", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntot_att_days)
            Me.columntotalDay_per = New Global.System.Data.DataColumn("totalDay_per", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntotalDay_per)
            Me.columntot_hour = New Global.System.Data.DataColumn("tot_hour", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntot_hour)
            Me.columntotal_emp = New Global.System.Data.DataColumn("total_emp", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntotal_emp)
            Me.columnShift = New Global.System.Data.DataColumn("Shift", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShift)
            Me.columnemployee_id.ReadOnly = true
            Me.columnEmployee_Code.ReadOnly = true
            Me.columnEmployee_Code.MaxLength = 1
            Me.columnCard_no.ReadOnly = true
            Me.columnEmployee_Name.ReadOnly = true
            Me.columnEmployee_Name.MaxLength = 1
            Me.columnBranch.ReadOnly = true
            Me.columnBranch.MaxLength = 1
            Me.columnDepartment.ReadOnly = true
            Me.columnDepartment.MaxLength = 1
            Me.columnDesignation.ReadOnly = true
            Me.columnDesignation.MaxLength = 1
            Me.columnMachine_No.ReadOnly = true
            Me.columnMachine_No.MaxLength = 1
            Me.columnCompany_Name.ReadOnly = true
            Me.columnCompany_Name.MaxLength = 1
            Me.columntot_present.ReadOnly = true
            Me.columnpresnt_per.ReadOnly = true
            Me.columntot_absent.ReadOnly = true
            Me.columnabsnt_per.ReadOnly = true
            Me.columntot_leave.ReadOnly = true
            Me.columnleave_per.ReadOnly = true
            Me.columntot_holiday.ReadOnly = true
            Me.columnholiday_per.ReadOnly = true
            Me.columntot_weeklyoff.ReadOnly = true
            Me.columnweeklyoff_per.ReadOnly = true
            Me.columntot_ot.ReadOnly = true
            Me.columntotal_od.ReadOnly = true
            Me.columnOd_per.ReadOnly = true
            Me.columntot_att_days.ReadOnly = true
            Me.columntotalDay_per.ReadOnly = true
            Me.columntot_hour.ReadOnly = true
            Me.columntotal_emp.ReadOnly = true
            Me.columnShift.ReadOnly = true
            Me.columnShift.MaxLength = 1
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewDt_PercentageRow() As Dt_PercentageRow
            Return CType(Me.NewRow,Dt_PercentageRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Dt_PercentageRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Dt_PercentageRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Dt_PercentageRowChangedEvent) Is Nothing) Then
                RaiseEvent Dt_PercentageRowChanged(Me, New Dt_PercentageRowChangeEvent(CType(e.Row,Dt_PercentageRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Dt_PercentageRowChangingEvent) Is Nothing) Then
                RaiseEvent Dt_PercentageRowChanging(Me, New Dt_PercentageRowChangeEvent(CType(e.Row,Dt_PercentageRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Dt_PercentageRowDeletedEvent) Is Nothing) Then
                RaiseEvent Dt_PercentageRowDeleted(Me, New Dt_PercentageRowChangeEvent(CType(e.Row,Dt_PercentageRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Dt_PercentageRowDeletingEvent) Is Nothing) Then
                RaiseEvent Dt_PercentageRowDeleting(Me, New Dt_PercentageRowChangeEvent(CType(e.Row,Dt_PercentageRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveDt_PercentageRow(ByVal row As Dt_PercentageRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As MyReport_New = New MyReport_New()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "Dt_PercentageDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class CommandDataTable
        Inherits Global.System.Data.TypedTableBase(Of CommandRow)
        
        Private columnVALUE As Global.System.Data.DataColumn
        
        Private columnOFFTYPE As Global.System.Data.DataColumn
        
        Private columnABSENT As Global.System.Data.DataColumn
        
        Private columnPRESENT As Global.System.Data.DataColumn
        
        Private columnWeekly_Off As Global.System.Data.DataColumn
        
        Private columnCOMPID As Global.System.Data.DataColumn
        
        Private columnCOMPNAME As Global.System.Data.DataColumn
        
        Private columnBRANCHID As Global.System.Data.DataColumn
        
        Private columnBRANCHNAME As Global.System.Data.DataColumn
        
        Private columnDEPTID As Global.System.Data.DataColumn
        
        Private columnDEPTNAME As Global.System.Data.DataColumn
        
        Private columnDESIGID As Global.System.Data.DataColumn
        
        Private columnDESIGNAME As Global.System.Data.DataColumn
        
        Private columnEARLYHOUR As Global.System.Data.DataColumn
        
        Private columnLATEHOUR As Global.System.Data.DataColumn
        
        Private columnNOOFPERSON As Global.System.Data.DataColumn
        
        Private columnLEAVENAME As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Command"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VALUEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVALUE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OFFTYPEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOFFTYPE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ABSENTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnABSENT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PRESENTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRESENT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Weekly_OffColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWeekly_Off
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property COMPIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMPID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property COMPNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMPNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BRANCHIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRANCHID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BRANCHNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBRANCHNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DEPTIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEPTID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DEPTNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEPTNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DESIGIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESIGID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DESIGNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESIGNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EARLYHOURColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEARLYHOUR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LATEHOURColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLATEHOUR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NOOFPERSONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOOFPERSON
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LEAVENAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLEAVENAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As CommandRow
            Get
                Return CType(Me.Rows(index),CommandRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event CommandRowChanging As CommandRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event CommandRowChanged As CommandRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event CommandRowDeleting As CommandRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event CommandRowDeleted As CommandRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddCommandRow(  _
                    ByVal row As CommandRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddCommandRow(  _
                    ByVal VALUE As Integer,  _
                    ByVal OFFTYPE As String,  _
                    ByVal ABSENT As Integer,  _
                    ByVal PRESENT As Integer,  _
                    ByVal Weekly_Off As Integer,  _
                    ByVal COMPID As Integer,  _
                    ByVal COMPNAME As String,  _
                    ByVal BRANCHID As Integer,  _
                    ByVal BRANCHNAME As String,  _
                    ByVal DEPTID As Integer,  _
                    ByVal DEPTNAME As String,  _
                    ByVal DESIGID As Integer,  _
                    ByVal DESIGNAME As String,  _
                    ByVal EARLYHOUR As Decimal,  _
                    ByVal LATEHOUR As Decimal,  _
                    ByVal NOOFPERSON As Integer,  _
                    ByVal LEAVENAME As String) As CommandRow
            Dim rowCommandRow As CommandRow = CType(Me.NewRow,CommandRow)
            Dim columnValuesArray() As Object = New Object() {VALUE, OFFTYPE, ABSENT, PRESENT, Weekly_Off, COMPID, COMPNAME, BRANCHID, BRANCHNAME, DEPTID, DEPTNAME, DESIGID, DESIGNAME, EARLYHOUR, LATEHOUR, NOOFPERSON, LEAVENAME}
            rowCommandRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCommandRow)
            Return rowCommandRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CommandDataTable = CType(MyBase.Clone,CommandDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CommandDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnVALUE = MyBase.Columns("VALUE")
            Me.columnOFFTYPE = MyBase.Columns("OFFTYPE")
            Me.columnABSENT = MyBase.Columns("ABSENT")
            Me.columnPRESENT = MyBase.Columns("PRESENT")
            Me.columnWeekly_Off = MyBase.Columns("Weekly_Off")
            Me.columnCOMPID = MyBase.Columns("COMPID")
            Me.columnCOMPNAME = MyBase.Columns("COMPNAME")
            Me.columnBRANCHID = MyBase.Columns("BRANCHID")
            Me.columnBRANCHNAME = MyBase.Columns("BRANCHNAME")
            Me.columnDEPTID = MyBase.Columns("DEPTID")
            Me.columnDEPTNAME = MyBase.Columns("DEPTNAME")
            Me.columnDESIGID = MyBase.Columns("DESIGID")
            Me.columnDESIGNAME = MyBase.Columns("DESIGNAME")
            Me.columnEARLYHOUR = MyBase.Columns("EARLYHOUR")
            Me.columnLATEHOUR = MyBase.Columns("LATEHOUR")
            Me.columnNOOFPERSON = MyBase.Columns("NOOFPERSON")
            Me.columnLEAVENAME = MyBase.Columns("LEAVENAME")
        End Sub
        
    End Class
    
End Class
