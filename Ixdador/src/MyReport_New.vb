' Defines typed tables inside a DataSet used for report output. The first table holds 18 read-only
' columns mixing text, integer, decimal and date values, and the second holds employee leave
' details. Each table's columns are created once at construction, and InitVars re-binds the typed
' column fields by name whenever the schema arrives some other way, as after Clone or
' deserialization. Rows are built with NewTemplateRow or with the value-list AddTemplateRow
' overload, whose argument order must match the column order in InitClass. Base DataTable row
' notifications are forwarded as typed events, and GetTypedTableSchema publishes an XML schema
' type while adding the dataset's own schema to the caller's set unless an equal one is already
' there.
Partial Class MyReport_New
    Inherits System.Data.DataSet

    Partial Public Class TemplateDataTable
        Inherits System.Data.TypedTableBase(Of TemplateRow)



        ''' <summary>
        ''' Raised from OnRowChanging after the base handling, carrying the row cast to TemplateRow
        ''' and its DataRowAction; handlers run before the change is committed.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Event TemplateRowChanging As TemplateRowChangeEventHandler

        ''' <summary>
        ''' Raised from OnRowChanged once the base table has applied the change, so handlers see the
        ''' row's new values.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Event TemplateRowChanged As TemplateRowChangeEventHandler

        ''' <summary>
        ''' Raised from OnRowDeleting while the row's current values can still be read.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Event TemplateRowDeleting As TemplateRowChangeEventHandler

        ''' <summary>
        ''' Raised from OnRowDeleted; by now the row is marked deleted, so reading its current
        ''' values fails and only the Original version can be read where one exists.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Event TemplateRowDeleted As TemplateRowChangeEventHandler

        ''' <summary>
        ''' The index must lie between 0 and Rows.Count - 1, otherwise the Rows collection throws
        ''' instead of returning Nothing. The cast relies on NewRowFromBuilder creating this table's
        ''' rows as TemplateRow.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Default Public ReadOnly Property Item(ByVal index As Integer) As TemplateRow
            Get
                Return CType(Me.Rows(index), TemplateRow)
            End Get
        End Property

        ''' <summary>
        ''' Expects a row obtained from NewTemplateRow and filled in while detached. A row that
        ''' belongs to another table, or is already in this one, makes Rows.Add throw. Adding raises
        ''' RowChanging and RowChanged, and so the typed events, with action Add.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Overloads Sub AddTemplateRow(ByVal row As TemplateRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Builds and appends a row in one call. Arguments are matched to columns by position, not
        ''' by name. For example, Machine_No is the eighth value and lands in column index 7, and
        ''' Total_Days, the eighteenth, lands in index 17. Reordering columns in InitClass without
        ''' changing this array shifts values into the wrong columns, or makes the assignment throw
        ''' when the types cannot convert, such as a String landing in a Date column.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Overloads Function AddTemplateRow(ByVal template_details As String, ByVal name As String, ByVal employee_code As String, ByVal employee_name As String, ByVal Branch As String, ByVal Department As String, ByVal Designation As String, ByVal Machine_No As Integer, ByVal Company As String, ByVal card_no As String, ByVal father_name As String, ByVal remarks As String, ByVal early_dep_minute As Decimal, ByVal shift_late_minute As Decimal, ByVal row_num As Integer, ByVal att_month As Date, ByVal late_from As Date, ByVal Total_Days As Integer) As TemplateRow
            ' NewRow goes through NewRowFromBuilder, so the detached row can be cast to
            ' TemplateRow.
            Dim rowTemplateRow As TemplateRow = CType(Me.NewRow, TemplateRow)
            Dim columnValuesArray() As Object = New Object() {template_details, name, employee_code, employee_name, Branch, Department, Designation, Machine_No, Company, card_no, father_name, remarks, early_dep_minute, shift_late_minute, row_num, att_month, late_from, Total_Days}
            ' All values are assigned in one step while the row is still detached. ItemArray
            ' converts each value to its column's type and throws if a value cannot be converted
            ' or if the array has more items than the table has columns.
            rowTemplateRow.ItemArray = columnValuesArray
            ' Only now does the row join the table, raising the row-change events with action Add.
            Me.Rows.Add(rowTemplateRow)
            Return rowTemplateRow
        End Function

        ''' <summary>
        ''' Copies the schema without the data. The base Clone builds the new table through
        ''' CreateInstance and copies the columns onto it, but the copy's typed column fields are
        ''' still unset. InitVars looks them up by name so the copy's fields point at its own
        ''' columns rather than being Nothing.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As TemplateDataTable = CType(MyBase.Clone, TemplateDataTable)
            cln.InitVars()
            Return cln
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            ' Lets base operations such as Clone and Copy create a TemplateDataTable instead of a
            ' plain DataTable, which is what makes the cast in Clone valid.
            Return New TemplateDataTable()
        End Function

        ''' <summary>
        ''' Re-binds each column field to the column of the same name already in Columns, without
        ''' creating anything. The names must match those used in InitClass; a name with no match
        ''' leaves its field Nothing.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Friend Sub InitVars()
            Me.columntemplate_details = MyBase.Columns("template_details")
            Me.columnname = MyBase.Columns("name")
            Me.columnemployee_code = MyBase.Columns("employee_code")
            Me.columnemployee_name = MyBase.Columns("employee_name")
            Me.columnBranch = MyBase.Columns("Branch")
            Me.columnDepartment = MyBase.Columns("Department")
            Me.columnDesignation = MyBase.Columns("Designation")
            Me.columnMachine_No = MyBase.Columns("Machine_No")
            Me.columnCompany = MyBase.Columns("Company")
            Me.columncard_no = MyBase.Columns("card_no")
            Me.columnfather_name = MyBase.Columns("father_name")
            Me.columnremarks = MyBase.Columns("remarks")
            Me.columnearly_dep_minute = MyBase.Columns("early_dep_minute")
            Me.columnshift_late_minute = MyBase.Columns("shift_late_minute")
            Me.columnrow_num = MyBase.Columns("row_num")
            Me.columnatt_month = MyBase.Columns("att_month")
            Me.columnlate_from = MyBase.Columns("late_from")
            Me.columnTotal_Days = MyBase.Columns("Total_Days")
        End Sub

        ''' <summary>
        ''' Creates the table's 18 columns and fixes their order, which the value-list
        ''' AddTemplateRow overload relies on. There are 11 String columns, 3 Integer columns, 2
        ''' Decimal columns and 2 Date columns. None sets a default value or expression. Columns are
        ''' added first and flagged read-only afterwards.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Private Sub InitClass()
            Me.columntemplate_details = New System.Data.DataColumn("template_details", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntemplate_details)
            Me.columnname = New System.Data.DataColumn("name", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname)
            Me.columnemployee_code = New System.Data.DataColumn("employee_code", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnemployee_code)
            Me.columnemployee_name = New System.Data.DataColumn("employee_name", GetType(String), Nothing, System.Data.MappingType.Element)
            ' Only employee_name and Machine_No carry these extended properties. They are kept
            ' with the column and written into its XML schema, and they do not change how values
            ' are stored or compared.
            Me.columnemployee_name.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "employee_name")
            Me.columnemployee_name.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "employee_nameColumn")
            Me.columnemployee_name.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnemployee_name")
            Me.columnemployee_name.ExtendedProperties.Add("Generator_UserColumnName", "employee_name")
            MyBase.Columns.Add(Me.columnemployee_name)
            Me.columnBranch = New System.Data.DataColumn("Branch", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBranch)
            Me.columnDepartment = New System.Data.DataColumn("Department", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDepartment)
            Me.columnDesignation = New System.Data.DataColumn("Designation", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDesignation)
            Me.columnMachine_No = New System.Data.DataColumn("Machine_No", GetType(Integer), Nothing, System.Data.MappingType.Element)
            Me.columnMachine_No.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "Machine_No")
            Me.columnMachine_No.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "Machine_NoColumn")
            Me.columnMachine_No.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnMachine_No")
            Me.columnMachine_No.ExtendedProperties.Add("Generator_UserColumnName", "Machine_No")
            MyBase.Columns.Add(Me.columnMachine_No)
            Me.columnCompany = New System.Data.DataColumn("Company", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompany)
            Me.columncard_no = New System.Data.DataColumn("card_no", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncard_no)
            Me.columnfather_name = New System.Data.DataColumn("father_name", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfather_name)
            Me.columnremarks = New System.Data.DataColumn("remarks", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnremarks)
            Me.columnearly_dep_minute = New System.Data.DataColumn("early_dep_minute", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnearly_dep_minute)
            Me.columnshift_late_minute = New System.Data.DataColumn("shift_late_minute", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnshift_late_minute)
            Me.columnrow_num = New System.Data.DataColumn("row_num", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrow_num)
            Me.columnatt_month = New System.Data.DataColumn("att_month", GetType(Date), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnatt_month)
            Me.columnlate_from = New System.Data.DataColumn("late_from", GetType(Date), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlate_from)
            Me.columnTotal_Days = New System.Data.DataColumn("Total_Days", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotal_Days)
            ' From here on every column is read-only. Values can still be set on a detached row,
            ' as AddTemplateRow does, but assigning a column on a row already in the table throws
            ' ReadOnlyException. A column that must stay editable after insertion needs its flag
            ' dropped here.
            Me.columntemplate_details.ReadOnly = True
            Me.columnname.ReadOnly = True
            Me.columnemployee_code.ReadOnly = True
            Me.columnemployee_name.ReadOnly = True
            Me.columnBranch.ReadOnly = True
            Me.columnDepartment.ReadOnly = True
            Me.columnDesignation.ReadOnly = True
            Me.columnMachine_No.ReadOnly = True
            Me.columnCompany.ReadOnly = True
            Me.columncard_no.ReadOnly = True
            Me.columnfather_name.ReadOnly = True
            Me.columnremarks.ReadOnly = True
            Me.columnearly_dep_minute.ReadOnly = True
            Me.columnearly_dep_minute.Caption = "early_late_minute"
            Me.columnshift_late_minute.ReadOnly = True
            Me.columnrow_num.ReadOnly = True
            Me.columnatt_month.ReadOnly = True
            Me.columnlate_from.ReadOnly = True
            Me.columnTotal_Days.ReadOnly = True
        End Sub

        ''' <summary>
        ''' Returns a detached row whose values start as DBNull, since no column sets a default. It
        ''' is not in Rows until passed to AddTemplateRow.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Function NewTemplateRow() As TemplateRow
            Return CType(Me.NewRow, TemplateRow)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            ' Called by the base NewRow for each row this table creates, which is why casts to
            ' TemplateRow elsewhere hold.
            Return New TemplateRow(builder)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Function GetRowType() As System.Type
            ' Reports TemplateRow as the row type, so the row arrays the base table allocates,
            ' such as those returned by Select, are typed.
            Return GetType(TemplateRow)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            ' The base call runs first, so the table's plain RowChanged handlers fire before the
            ' typed event. The check on the event's backing field skips building the event object
            ' when nobody has subscribed.
            MyBase.OnRowChanged(e)
            If (Not (Me.TemplateRowChangedEvent) Is Nothing) Then
                RaiseEvent TemplateRowChanged(Me, New TemplateRowChangeEvent(CType(e.Row, TemplateRow), e.Action))
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            ' Same order as OnRowChanged. A handler of the plain or typed event that throws here
            ' stops the pending change.
            MyBase.OnRowChanging(e)
            If (Not (Me.TemplateRowChangingEvent) Is Nothing) Then
                RaiseEvent TemplateRowChanging(Me, New TemplateRowChangeEvent(CType(e.Row, TemplateRow), e.Action))
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            ' Base deleted handling runs before the typed event, matching the other three
            ' overrides.
            MyBase.OnRowDeleted(e)
            If (Not (Me.TemplateRowDeletedEvent) Is Nothing) Then
                RaiseEvent TemplateRowDeleted(Me, New TemplateRowChangeEvent(CType(e.Row, TemplateRow), e.Action))
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            ' Base handlers see the deletion first, and then typed subscribers get the same row
            ' and action.
            MyBase.OnRowDeleting(e)
            If (Not (Me.TemplateRowDeletingEvent) Is Nothing) Then
                RaiseEvent TemplateRowDeleting(Me, New TemplateRowChangeEvent(CType(e.Row, TemplateRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' DataRowCollection.Remove deletes the row and accepts that change at once, so the row
        ''' leaves no Deleted entry behind for a later update. The deleting and deleted events still
        ''' fire.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Sub RemoveTemplateRow(ByVal row As TemplateRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Supplies the XML schema type used when this table is serialized on its own. The returned
        ''' type is an open sequence: any number of elements from the XML Schema namespace, then a
        ''' diffgram element, both validated laxly, plus two fixed attributes naming the dataset
        ''' namespace and this table's type name. As a side effect, the dataset schema is added to
        ''' xs unless a matching copy is found, so repeated calls for the same set do not pile up
        ''' copies.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
            ' A throwaway dataset instance supplies both the namespace attribute and the schema
            ' compared below.
            Dim ds As MyReport_New = New MyReport_New()
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue is how XmlSchemaParticle represents an unbounded maxOccurs.
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' MinOccurs 1, with MaxOccurs left at its default of 1, means exactly one diffgram
            ' element.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "TemplateDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Only schemas with the same target namespace can already hold this content, so the
            ' comparison is skipped when the namespace is new to the set.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Try
                    Dim schema As System.Xml.Schema.XmlSchema = Nothing
                    ' The dataset schema is serialized once. Each candidate in the loop is
                    ' serialized into the reused s2 and compared with these bytes.
                    dsSchema.Write(s1)
                    Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current, System.Xml.Schema.XmlSchema)
                        ' s2 is emptied for each candidate so that bytes from a longer earlier
                        ' schema cannot linger past the new content.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Streams of different lengths are treated as different without being
                        ' read. For example, a 4,096-byte candidate is never byte-compared with a
                        ' 4,100-byte dataset schema.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0

                            ' Reads one byte from each stream in step. The loop ends at the end of
                            ' s1 or when a pair of bytes differs, and both positions advance on
                            ' every read, including the read that ends the loop.
                            Do While ((s1.Position <> s1.Length) _
                                        AndAlso (s1.ReadByte = s2.ReadByte))


                            Loop
                            ' Reaching the end of s1 is taken as a match, and the method returns
                            ' without adding dsSchema, leaving xs unchanged.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If

                    Loop
                Finally
                    ' Runs on every exit from the Try, including the early Return inside the loop,
                    ' so both memory streams are closed either way.
                    If (Not (s1) Is Nothing) Then
                        s1.Close()
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close()
                    End If
                End Try
            End If
            ' Reached when the namespace is absent or no candidate matched. The set now holds the
            ' dataset schema for later callers.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class

    <System.Serializable(), _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Partial Public Class Emp_Leave_DetailDataTable
        Inherits System.Data.TypedTableBase(Of Emp_Leave_DetailRow)

        ''' <summary>
        ''' Creates an empty table named Emp_Leave_Detail. BeginInit and EndInit bracket the column
        ''' setup so it is applied as one initialization step.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "Emp_Leave_Detail"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Copies table-level settings from an existing table, but not its columns or rows.
        ''' CaseSensitive, Locale and Namespace are copied only when the source table overrides its
        ''' DataSet's value; otherwise this table keeps following whatever dataset it joins. Locales
        ''' are compared by their names, so en-US and en-GB count as different. The source table
        ''' must belong to a DataSet, because with table.DataSet Nothing the first comparison throws
        ''' NullReferenceException.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Friend Sub New(ByVal table As System.Data.DataTable)
            MyBase.New()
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

        ''' <summary>
        ''' This is the deserialization path. The base constructor restores the schema and data from
        ''' info, and then InitVars binds the typed column fields to the restored columns; without
        ''' it every column accessor would return Nothing.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        ''' <summary>
        ''' Each column accessor returns a field bound during construction or by InitVars, and the
        ''' field is Nothing if that column was not found by name.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property Employee_CodeColumn() As System.Data.DataColumn
            Get
                Return Me.columnEmployee_Code
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property Employee_NameColumn() As System.Data.DataColumn
            Get
                Return Me.columnEmployee_Name
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property BranchColumn() As System.Data.DataColumn
            Get
                Return Me.columnBranch
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property DepartmentColumn() As System.Data.DataColumn
            Get
                Return Me.columnDepartment
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property DesignationColumn() As System.Data.DataColumn
            Get
                Return Me.columnDesignation
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property Machine_NoColumn() As System.Data.DataColumn
            Get
                Return Me.columnMachine_No
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property employee_idColumn() As System.Data.DataColumn
            Get
                Return Me.columnemployee_id
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property leave_typeColumn() As System.Data.DataColumn
            Get
                Return Me.columnleave_type
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property openingColumn() As System.Data.DataColumn
            Get
                Return Me.columnopening
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property takenColumn() As System.Data.DataColumn
            Get
                Return Me.columntaken
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property yearColumn() As System.Data.DataColumn
            Get
                Return Me.columnyear
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property balanceColumn() As System.Data.DataColumn
            Get
                Return Me.columnbalance
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property Company_NameColumn() As System.Data.DataColumn
            Get
                Return Me.columnCompany_Name
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property Comp_AddressColumn() As System.Data.DataColumn
            Get
                Return Me.columnComp_Address
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property disp_nameColumn() As System.Data.DataColumn
            Get
                Return Me.columndisp_name
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property FromDateColumn() As System.Data.DataColumn
            Get
                Return Me.columnFromDate
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property ToDateColumn() As System.Data.DataColumn
            Get
                Return Me.columnToDate
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property leave_statusColumn() As System.Data.DataColumn
            Get
                Return Me.columnleave_status
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property MonthNameColumn() As System.Data.DataColumn
            Get
                Return Me.columnMonthName
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property MonthColumn() As System.Data.DataColumn
            Get
                Return Me.columnMonth
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property reasonColumn() As System.Data.DataColumn
            Get
                Return Me.columnreason
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property Leave_EnCashColumn() As System.Data.DataColumn
            Get
                Return Me.columnLeave_EnCash
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property Previous_TakenColumn() As System.Data.DataColumn
            Get
                Return Me.columnPrevious_Taken
            End Get
        End Property

        ''' <summary>
        ''' Returns the same value as Rows.Count. Browsable(False) keeps it out of designer property
        ''' grids.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
         System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The cast relies on this table's rows being created as Emp_Leave_DetailRow. An index
        ''' outside 0 to Count - 1 throws from the Rows collection.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As Emp_Leave_DetailRow
            Get
                Return CType(Me.Rows(index), Emp_Leave_DetailRow)
            End Get
        End Property

        ''' <summary>
        ''' Typed counterpart of RowChanging for this table, delivered through
        ''' Emp_Leave_DetailRowChangeEventHandler.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Event Emp_Leave_DetailRowChanging As Emp_Leave_DetailRowChangeEventHandler

        ''' <summary>
        ''' Typed counterpart of RowChanged, raised after the change has been applied to the row.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Event Emp_Leave_DetailRowChanged As Emp_Leave_DetailRowChangeEventHandler
    End Class

End Class
