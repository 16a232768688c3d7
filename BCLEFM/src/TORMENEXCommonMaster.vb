Imports BRILEVO

''' <summary>
''' This is the business-layer entry point for master records. Each instance owns one data-layer
''' object built from the same connection string and form tag, and it passes almost every call
''' straight to that object. Most methods catch any exception and throw a new System.Exception that
''' carries only the message and the inner exception of the one caught. Callers therefore see
''' neither the original exception type nor its stack trace.
''' </summary>
Public Class TORMENEXCommonMaster : Implements IDisposable
    ''' <summary>
    ''' Set once in the constructor and cleared to Nothing by Dispose. Every instance method reaches
    ''' the data layer through this one reference, so a call made after Dispose fails with a
    ''' NullReferenceException. The Try-wrapped methods turn that into a plain System.Exception
    ''' carrying the same message. Methods with no Try block, such as sub_ImportAccessToSql and the
    ''' func_ methods, let the NullReferenceException reach the caller unchanged.
    ''' </summary>
    Dim objDALCommonMaster As DalCommonMaster
    ''' <summary>
    ''' Starts False and is set only in Dispose(Boolean). Nothing sets it back to False, so once an
    ''' instance is disposed it stays disposed. It cannot be made usable again, because the
    ''' data-layer reference it guarded is gone.
    ''' </summary>
    Private disposedValue As Boolean = False        ' To detect redundant calls

    'Newly added on 04-OCT-2018
    Private strFrmType As String

    ''' <summary>
    ''' The form tag is stored here for GetNewMasterDS and is also given to the data layer, so both
    ''' work on the same screen type. When no user id is passed, the data layer receives 1.
    ''' </summary>
    Public Sub New(ByVal Constring As String, ByVal strFrmTag As String, Optional ByVal strDbType As String = "SQL", Optional ByVal intUserId As Integer = 1)
        ' The tag is stored exactly as the caller passed it. Upper-casing happens only inside
        ' GetNewMasterDS, so a tag such as "EmpMst" is kept in that form here and reaches the data
        ' layer in that form too. If Nothing is passed, the constructor still succeeds. The
        ' failure appears only when GetNewMasterDS calls ToUpper on the stored value.
        strFrmType = strFrmTag
        ' The data-layer object is built before any other method can run. The constructor has no
        ' Try block, so an exception from this line reaches the caller with its original type, and
        ' no instance is returned. strDbType and intUserId are used only here. The per-call
        ' strDbType arguments of the other methods are separate values and do not change what was
        ' given to this constructor.
        objDALCommonMaster = New DalCommonMaster(Constring, strFrmTag, strDbType, intUserId)
    End Sub

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Only the first call releases the data-layer object, so calling Dispose twice does not
        ' dispose it twice. The cleanup is the same whether disposing is True or False.
        If Not Me.disposedValue Then
            ' Reached at most once per instance, because disposedValue guards the block. This
            ' class declares no Finalize, so in this file Dispose(False) is never called by the
            ' runtime. Only a derived class that overrides or calls it could reach this block with
            ' disposing set to False.
            objDALCommonMaster.Dispose()
            ' After disposal the data-layer reference is Nothing. Any later call on this instance
            ' then fails and comes back as the wrapped exception.
            objDALCommonMaster = Nothing
        End If
        ' The flag is set after the release, so a second Dispose call skips the block above.
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' True marks an explicit call from user code rather than from a finalizer.
        ' Dispose(Boolean) treats both values the same way, so the argument has no effect on what
        ' is released here.
        Dispose(True)
        ' Tells the runtime not to run a finalizer for this object. The class declares none
        ' itself, so the call matters only when a derived class adds one. It is made after the
        ' release so that an exception inside Dispose(True) skips it.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

    ''' <summary>
    ''' Returns True when the data layer finds one or more rows in a table named Master_info. Two
    ''' matches give the same answer as one. A Date_App left at Nothing reaches the data layer as
    ''' Date.MinValue, because Nothing for a Date in Visual Basic is the default DateTime.
    ''' </summary>
    Public Function IsAlreadyMasterName(ByVal MasterName As String, ByVal intMasterId As Integer, Optional ByVal intParentId As Integer = 0, Optional ByVal strDbType As String = "SQL", Optional ByVal Date_App As Date = Nothing) As Boolean
        ' False comes back only when the data layer returns a set whose Master_info table exists
        ' and has no rows. If the data layer returns Nothing, or a set with no table of that name,
        ' the Tables lookup yields Nothing and the Rows access throws a NullReferenceException
        ' inside the Try. The caller then gets a wrapped exception, not False.
        Try
            Dim ds As New DataSet
            ' The empty set created just above is replaced by the one returned here.
            ds = objDALCommonMaster.GetMasterByName(MasterName, intMasterId, intParentId, strDbType, Date_App)
            ' The data layer must return a table named exactly Master_info. The existence checks
            ' in this class all read that name.
            If ds.Tables("Master_info").Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ' A new exception is thrown with the caught message and its inner exception. The
            ' caught exception itself is not attached, so its type and stack trace are lost to
            ' callers.
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' There are three overloads of this method, told apart by their first parameters: an employee
    ''' id string with two dates, two dates, or a report id with one date. The date-pair overload
    ''' returns a DataSet, and the other two return an Integer.
    ''' </summary>
    Public Function Execute_StoredProcedure(ByVal strEmpId As String, ByVal dt_Start As Date, ByVal dt_End As Date, Optional ByVal intRepType As Integer = 0, Optional ByVal strDbType As String = "SQL", Optional ByVal intSessionId As Integer = 0, Optional ByVal strBatchId As String = "") As DataSet
        ' The optional arguments intRepType, intSessionId and strBatchId default to 0, 0 and an
        ' empty string, and each one is forwarded unchanged. Overload resolution chooses this
        ' version when the first argument is a String. A call such as
        ' Execute_StoredProcedure("E01", d1, d2) with two Date values lands here and returns a
        ' DataSet, while a call with a Date first and a table name third goes to the Integer
        ' overload.
        Try
            ' The DataSet from the data layer is returned without any check. Nothing, an empty
            ' set, or a set with unexpected table names all reach the caller unchanged.
            Return objDALCommonMaster.Execute_StoredProcedure(strEmpId, dt_Start, dt_End, intRepType, strDbType, intSessionId, strBatchId)
        Catch ex As Exception
            ' ex.InnerException is Nothing when the caught exception had no inner exception of its
            ' own. In that case the new exception carries only the message text. The same pattern
            ' is used in every Catch block of this class that rethrows.
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' This overload takes a start and end date with a table name and returns an Integer. It
    ''' differs from the report-id overload below only in the type of its first parameter.
    ''' </summary>
    Public Function Execute_StoredProcedure(ByVal dtStart As Date, ByVal dtEnd As Date, ByVal strSaticTable As String, Optional ByVal strDbtype As String = "SQL") As Integer
        ' The Integer comes straight from the data layer, and this class gives it no meaning of
        ' its own. dtStart and dtEnd are not compared here, so a start later than the end is
        ' passed on as given. The parameter spelled strDbtype behaves like strDbType elsewhere,
        ' because Visual Basic names are not case-sensitive.
        Try
            Return objDALCommonMaster.Execute_StoredProcedure(dtStart, dtEnd, strSaticTable, strDbtype)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' intGrpId defaults to 0 when the caller leaves it out.
    ''' </summary>
    Public Function DML_Punch(ByVal strEmpId As String, ByVal dt_Start As Date, ByVal dt_End As Date, Optional ByVal strDbType As String = "SQL", Optional ByVal intGrpId As Integer = 0) As Boolean
        ' The employee id is a String here, while IsAlreadyDate and GetMaster take Integer
        ' employee ids. intGrpId defaults to 0, and that 0 reaches the data layer as a real value.
        ' If the data layer reports failure by returning False rather than throwing, the False
        ' passes straight through to the caller.
        Try
            Return objDALCommonMaster.DML_Punch(strEmpId, dt_Start, dt_End, strDbType, intGrpId)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Returns True when the date check finds any row in Master_info. The set from the data layer
    ''' replaces the empty one created first.
    ''' </summary>
    Public Function IsAlreadyDate(ByVal Id As Integer, ByVal Emp_Id As Integer, ByVal ColumnNm As String, ByVal dtFrom As Date, ByVal dtTo As Date, Optional ByVal strDbType As String = "SQL") As Boolean
        ' ColumnNm is forwarded as a plain string and is not checked against any list in this
        ' class, so whatever column name the caller supplies reaches the data layer. dtFrom and
        ' dtTo are not ordered or validated here either.
        Try
            Dim ds As New DataSet
            ds = objDALCommonMaster.GetExistDt(Id, Emp_Id, ColumnNm, dtFrom, dtTo, strDbType)
            ' Uses the same Master_info rule as IsAlreadyMasterName. A Nothing set or a set
            ' without that table ends in a wrapped NullReferenceException rather than a False
            ' result.
            If ds.Tables("Master_info").Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function


#Region "New Code for Dataset"

    ''' <summary>
    ''' Returns the Integer that the data layer reports as the highest master id.
    ''' </summary>
    Public Function GetMaxMasterID(Optional ByVal strDbType As String = "SQL") As Integer
        'Added on 22-Jul-2018 for setting department ForienKey
        Try
            ' The data-layer method is spelled GetMaxMasterId and this one GetMaxMasterID. Visual
            ' Basic ignores case in names, so both spellings refer to the same kind of member. Any
            ' value the data layer returns, including 0, passes through without adjustment.
            Return objDALCommonMaster.GetMaxMasterId(strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' An employee id of 0 is sent to the data layer when the caller passes none.
    ''' </summary>
    Public Function GetMaster(Optional ByVal intEmpId As Integer = 0, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            ' The public name GetMaster maps to GetMaster_Info in the data layer. When intEmpId is
            ' left at its default, 0 is sent as a real argument. This method cannot tell a caller
            ' that omitted the id from one that passed 0 on purpose.
            Return objDALCommonMaster.GetMaster_Info(intEmpId, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' When no month is given, the data layer receives Date.MinValue.
    ''' </summary>
    Public Function GetMasterById(ByVal intMasterId As Integer, Optional ByVal Dt_Applicable_Month As Date = Nothing, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            ' The month and the master id are forwarded in the order the data layer expects, with
            ' the id first. As with IsAlreadyMasterName, a Date left at Nothing arrives as
            ' Date.MinValue, which is an ordinary date value and not a marker for "no date".
            Return objDALCommonMaster.GetMasterById(intMasterId, Dt_Applicable_Month, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Forwards the two dates and the employee id unchanged and returns the data layer's DataSet.
    ''' start_date is not compared with end_date here, so a reversed range reaches the data layer as
    ''' given. The method name is spelled as it stands and matches the data-layer method of the same
    ''' name.
    ''' </summary>
    Public Function GetGridCalender(ByVal start_date As Date, ByVal end_date As Date, ByVal intEmp_Id As Integer, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Return objDALCommonMaster.GetGridCalender(start_date, end_date, intEmp_Id, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Behaves like GetGridCalender but takes no employee id, so the data layer receives only the
    ''' date range and the database type. The returned set is passed through without any check on
    ''' its tables or rows.
    ''' </summary>
    Public Function GetCalender(ByVal dt_Start As Date, ByVal dt_End As Date, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Return objDALCommonMaster.GetCalender(dt_Start, dt_End, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' This overload never passes an applicable date, so the data layer always receives
    ''' Date.MinValue for it.
    ''' </summary>
    Public Function GetMasterByName(ByVal MasterName As String, ByVal intMasterId As Integer, Optional ByVal intParentId As Integer = 0, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            ' Calls the same data-layer method as IsAlreadyMasterName, with Nothing as the date.
            ' For the same name, ids and database type, and with no applicable date,
            ' IsAlreadyMasterName returns True exactly when the Master_info table in the set
            ' returned here has rows. A caller that needs the matching rows can therefore use this
            ' overload and read that table directly.
            Return objDALCommonMaster.GetMasterByName(MasterName, intMasterId, intParentId, strDbType, Nothing)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Builds an empty data set for the entry screen named by the form tag given to the
    ''' constructor. It always holds exactly one table, Master_info, and has no rows. Only the
    ''' columns and their constraints depend on the tag. A new set is built on every call, so
    ''' callers can fill and change it without affecting any other caller.
    ''' </summary>
    Public Function GetNewMasterDS() As DataSet
        ' The Try covers the whole layout build. Any failure from the DataColumn or DataTable
        ' calls below comes back as the wrapped exception, including a DuplicateNameException
        ' raised when a branch adds the same column name twice. Adding a new column to a branch
        ' therefore needs a name not already used in that branch.
        Try
            ' DataSetName is never set, so the set keeps the default name NewDataSet. This matters
            ' only when the set is written out as XML, where that name becomes the root element.
            Dim ds As New DataSet
            ' dcColumn is reused for every column. Each New assignment makes it point at a fresh
            ' DataColumn, so the settings that follow apply only to the new column. A column
            ' already added to the table is not changed by later lines. ToUpper follows the
            ' current culture, so under a culture with different casing rules for the letter i, a
            ' lowercase tag containing i may not map to the upper-case text tested below.
            Dim dcColumn As DataColumn
            ' The table is always named Master_info. That is the same name the existence checks in
            ' this class look up in the sets the data layer returns.
            Dim dstTable As DataTable = ds.Tables.Add("Master_info")
            ' The tag is upper-cased before each test, so "empmst" and "EmpMst" pick the same
            ' layout. Each branch tests for exact equality, so at most one branch matches and the
            ' order of the branches does not change the result. A tag that matches no branch still
            ' returns the Master_info table, but with no columns. A Nothing tag makes ToUpper
            ' throw, and that comes back as the rethrown exception at the end.
            If strFrmType.ToUpper = "EMPMST" Then
                ' Any column with AllowDBNull set to False must get a value before its row is
                ' added to the table. A new row starts with DBNull in every column, and adding it
                ' with such a column still empty throws NoNullAllowedException. In this layout
                ' that covers employee_id, employee_code, employee_fname, gender, the six id
                ' columns from comp_id to category_id, and birth_date, join_date and confirm_date.
                ' System.Type.GetType("System.Int32") and GetType(Int32), used further down, give
                ' the same type, so both spellings build the same column.
                dcColumn = New DataColumn("employee_id", System.Type.GetType("System.Int32"))
                ' This is set before the column joins the table and before any row exists, so it
                ' cannot fail here. Setting AllowDBNull to False later, on a table that already
                ' holds DBNull in this column, would throw a DataException.
                dcColumn.AllowDBNull = False
                ' Columns keep the order in which they are added, so employee_id is ordinal 0 in
                ' this layout and the rest follow in the order of the code. Any code that reads
                ' these columns by index depends on that order, so inserting a column shifts every
                ' index after it.
                dstTable.Columns.Add(dcColumn)

                ' MaxLength is checked when a value is written to the row, not when the data is
                ' saved. A 51-character code written to this 50-character column throws
                ' ArgumentException at that point. Limits are set only on string columns. Every
                ' other column keeps the default of -1, which means no limit.
                dcColumn = New DataColumn("employee_code", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = False
                dcColumn.MaxLength = 50
                dstTable.Columns.Add(dcColumn)

                ' The first name follows the same rules as employee_code: required, and at most 50
                ' characters. Both checks run on the client side, before the data layer sees the
                ' set.
                dcColumn = New DataColumn("employee_fname", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = False
                dcColumn.MaxLength = 50
                dstTable.Columns.Add(dcColumn)

                ' The last name may stay empty, while the first name is required.
                dcColumn = New DataColumn("employee_lname", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dcColumn.MaxLength = 50
                dstTable.Columns.Add(dcColumn)

                ' gender is free text up to 10 characters. No list of allowed values is enforced
                ' here, so any string of that length or shorter is accepted.
                dcColumn = New DataColumn("gender", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = False
                dcColumn.MaxLength = 10
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("comp_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                ' The set holds only the Master_info table, with no relations or foreign-key
                ' constraints. These id columns are therefore checked only for type and presence.
                ' Any Int32 is accepted, whether or not a matching branch, department or grade
                ' exists.
                dcColumn = New DataColumn("branch_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("department_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("designation_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("grade_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("category_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                ' DateTime columns keep the time of day as well as the date. A birth date carrying
                ' a time part is a different value from the same date at midnight when rows are
                ' compared or filtered.
                dcColumn = New DataColumn("birth_date", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("join_date", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("confirm_date", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                ' resig_date, left_date and retire_date accept DBNull. confirm_date above does
                ' not.
                dcColumn = New DataColumn("resig_date", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("left_date", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("retire_date", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("birth_Place", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dcColumn.MaxLength = 50
                dstTable.Columns.Add(dcColumn)

                ' card_no and the RFID number below are independent columns. Nothing here keeps
                ' them consistent or unique across rows, because the table has no unique
                ' constraint.
                dcColumn = New DataColumn("card_no", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dcColumn.MaxLength = 50
                dstTable.Columns.Add(dcColumn)

                ' The RFID number holds up to 100 characters, against 50 for card_no. Both may
                ' stay empty.
                dcColumn = New DataColumn("EmployeeRFIDNumber", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dcColumn.MaxLength = 100
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("employment_type", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dcColumn.MaxLength = 50
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("EmployeeDevicePassword", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dcColumn.MaxLength = 50
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("EmployeeDeviceGroup", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dcColumn.MaxLength = 50
                dstTable.Columns.Add(dcColumn)

                ' The parent name columns are spelled as they stand, father_ and monther_. Code
                ' that fills them must use these exact names or a case-only variant, since a
                ' lookup by name will not find any other spelling.
                dcColumn = New DataColumn("father_fname", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dcColumn.MaxLength = 50
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("father_lname", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dcColumn.MaxLength = 50
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("monther_fname", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dcColumn.MaxLength = 50
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("monther_lname", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dcColumn.MaxLength = 50
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("res_address1", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dcColumn.MaxLength = 100
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("res_address2", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dcColumn.MaxLength = 100
                dstTable.Columns.Add(dcColumn)

                ' Both address blocks use nullable Int32 ids for country, state and city. The pin
                ' codes are strings of at most 20 characters, so they keep leading zeros and
                ' letters exactly as entered.
                dcColumn = New DataColumn("res_country_id", System.Type.GetType("System.Int32"))
                ' These location ids are Int32 here, while the BRANCH layout keeps country_id,
                ' state_id and city_id as strings. A value copied between the two layouts needs
                ' converting.
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("res_state_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("res_city_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("res_pincode", GetType(String))
                dcColumn.MaxLength = 20
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("per_address1", GetType(String))
                dcColumn.MaxLength = 100
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("per_address2", GetType(String))
                dcColumn.MaxLength = 100
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("per_country_id", GetType(Int32))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("per_state_id", GetType(Int32))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("per_city_id", GetType(Int32))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("per_pincode", GetType(String))
                dcColumn.MaxLength = 20
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' Phone and mobile numbers are strings of up to 50 characters, so a plus sign,
                ' spaces and leading zeros are kept as entered.
                dcColumn = New DataColumn("res_phone_no", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 50
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("res_mobile_no", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 50
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("email", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 100
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' bloodgroup is an Int32 in this layout, not text.
                dcColumn = New DataColumn("bloodgroup", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("physical_status", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 30
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("extension_no", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 20
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' login_name and login_password are ordinary nullable strings of up to 50
                ' characters. Nothing in this class transforms the value written to either column.
                dcColumn = New DataColumn("login_name", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 50
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("login_password", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 50
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' holiday_group, leave_group, paygroup_id and shift_groupid are all nullable Int32
                ' columns. A new employee row can therefore be added before any of these groups
                ' has been chosen.
                dcColumn = New DataColumn("holiday_group", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("leave_group", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("paygroup_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("shift_groupid", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' The flag columns ot_alwd, bonus_alwd, pf_alwd, esi_alwd and autoshift_alwd hold
                ' at most three characters each. A longer value throws on assignment.
                dcColumn = New DataColumn("ot_alwd", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 3
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' ot_grp_id is not tied to ot_alwd by any constraint. The table accepts a group id
                ' while ot_alwd is empty, and the reverse. The bonus pair below behaves the same
                ' way.
                dcColumn = New DataColumn("ot_grp_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("bonus_alwd", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 3
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("bonus_grp_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' The column name is used as it stands. Like the other group and roster ids in
                ' this layout, it is a nullable Int32 with no link to any other table in the set.
                dcColumn = New DataColumn("shift_roasterid", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("marital_status", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 30
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' nationality, religion and Social_Status hold Int32 ids, not text. STUDENTMST
                ' uses Int32 for nationality and religion as well, so values can move between the
                ' two layouts without conversion.
                dcColumn = New DataColumn("nationality", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("religion", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("Social_Status", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("machine_no", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 50
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' bank_account is a string, so leading zeros in an account number survive. A
                ' numeric column would drop them.
                dcColumn = New DataColumn("bank_account", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 50
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("bank_name", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 50
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("bank_branch_name", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 100
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                ' code_ifsc allows 30 characters. Like every string limit here, the length is
                ' checked only when a value is written to a row, not when the row is saved.
                dcColumn = New DataColumn("code_ifsc", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 30
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("reason_resign", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 100
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("pf_alwd", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 3
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' pf_no and esi_no below are separate from their pf_alwd and esi_alwd flags.
                ' Nothing here requires a number when a flag is set, or the reverse.
                dcColumn = New DataColumn("pf_no", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 30
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("esi_alwd", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 3
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("esi_no", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 30
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                ' To leave this date empty, do not set it or assign DBNull.Value. Date.MinValue is
                ' a real date and would be stored as one.
                dcColumn = New DataColumn("Marriage_Date", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("Emergency_No", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 50
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("spouse_fname", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 50
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                ' The capital L in this name is used as it stands. A lookup such as
                ' row("spouse_lname") still finds the column, because DataTable column lookup by
                ' name falls back to a case-insensitive match when only one column fits.
                dcColumn = New DataColumn("spouse_Lname", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 50
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("passport_no", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 50
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' passport_valid_dt, drive_licence_date and drive_badge_exp_date are nullable
                ' DateTime columns. No order between them, or relation to the document numbers, is
                ' enforced.
                dcColumn = New DataColumn("passport_valid_dt", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("drive_licence_no", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 50
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("drive_licence_date", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("drive_badge_Number", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 50
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("drive_badge_exp_date", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("Election_card_number", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 50
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                ' Decimal, so a height with a fractional part keeps it.
                dcColumn = New DataColumn("Emp_Height_cms", System.Type.GetType("System.Decimal"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("Emp_identy_mark", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 50
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("Emp_DoctorName", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 50
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("Emp_lwf_number", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 30
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' Total_child and Total_child_studying are separate nullable Int32 columns.
                ' Nothing here keeps the studying count at or below the total, or stops either
                ' from going negative.
                dcColumn = New DataColumn("Total_child", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("Total_child_studying", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' shift_id here is a nullable Int32. In the SHIFTBREAK and ROSTERDETAILS layouts,
                ' a column with the same name is required.
                dcColumn = New DataColumn("shift_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                ' dev_admin is a nullable string of at most 10 characters. An 11-character value
                ' throws when it is written to the row.
                dcColumn = New DataColumn("dev_admin", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 10
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                ' is_active is an Int32 here, while BATCHMST keeps IsActive as a string.
                dcColumn = New DataColumn("is_active", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                ' At 300 characters, allowed_location has the longest limit in this layout.
                dcColumn = New DataColumn("allowed_location", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 300
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' mode_of_payment holds at most 20 characters. No fixed set of values is enforced.
                dcColumn = New DataColumn("mode_of_payment", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 20
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("autoshift_alwd", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 3
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                ' aadhar_no holds up to 100 characters as text, so any spacing or separators the
                ' caller includes are stored exactly as given.
                dcColumn = New DataColumn("aadhar_no", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 100
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)



            ElseIf strFrmType.ToUpper = "DEPARTMENT" Or strFrmType.ToUpper = "DESIGNATION" Or strFrmType.ToUpper = "GRADE" Or strFrmType.ToUpper = "QUALIFICATION" Or strFrmType.ToUpper = "BLOODGROUP" Or _
                strFrmType.ToUpper = "RELIGION" Or strFrmType.ToUpper = "NATIONALITY" Or strFrmType.ToUpper = "SOCIALSTATUS" Or strFrmType.ToUpper = "LEAVETYPE" Or strFrmType.ToUpper = "LEAVE_APPROVAL" Or strFrmType.ToUpper = "ROLE" _
                Or strFrmType.ToUpper = "REPORTGROUPMASTER" Or strFrmType.ToUpper = "OCCUPATION" Then


                ' One layout serves thirteen tags, from DEPARTMENT through OCCUPATION. Each of
                ' them gets the same seven columns, including without_pay and is_maternity, so a
                ' change here reaches every one of those screens. Only id, name and tag_type are
                ' required.
                dcColumn = New DataColumn("id", System.Type.GetType("System.Int32"))
                ' The ElseIf above joins its tests with Or, which evaluates every comparison and
                ' so calls ToUpper once for each tag listed. The outcome is the same as with
                ' OrElse; only the number of calls differs. Adding a tag to that list gives it
                ' this seven-column layout at once.
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("name", System.Type.GetType("System.String"))
                ' name allows 100 characters in this shared layout. SHIFTMASTER, HOLIDAYMST and
                ' ROSTERMASTER limit their name column to 50.
                dcColumn.MaxLength = 100
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                ' tag_type is required and holds at most 20 characters.
                dcColumn = New DataColumn("tag_type", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 20
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                ' remarks is limited to 200 characters here. BATCHMST allows 300, and layouts such
                ' as SUBJECTMST and TEMPLATE_MST set no limit on their remarks column.
                dcColumn = New DataColumn("remarks", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 200
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("disp_name", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 100
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' Both flags are nullable strings of at most three characters.
                dcColumn = New DataColumn("without_pay", System.Type.GetType("System.String"))
                ' The two flags exist for all thirteen tags, though a screen may never write them.
                ' A row is still valid with both left as DBNull.
                dcColumn.MaxLength = 3
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("is_maternity", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 3
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

            ElseIf strFrmType.ToUpper = "BRANCH" Then

                ' Only id and name are required. Every other branch column may be left as DBNull.
                dcColumn = New DataColumn("id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("name", System.Type.GetType("System.String"))
                ' id and name must both be set before Rows.Add. Every other branch column can be
                ' added later or left empty.
                dcColumn.MaxLength = 100
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("addressL1", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 100
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("addressL2", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 100
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' country_id, state_id and city_id are String columns in this layout, with no
                ' length limit.
                dcColumn = New DataColumn("country_id", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("state_id", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("city_id", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' pin_code is a nullable string of up to 20 characters, the same limit used for
                ' pin codes in the employee and location layouts.
                dcColumn = New DataColumn("pin_code", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 20
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("branch_phoneno", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 50
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("branch_mobileno", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 50
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("branch_email", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 100
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("remarks", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 200
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' auto_series, prefix, suffix, start_no, numeric_width and pad_char may all stay
                ' empty. pad_char holds at most one character.
                dcColumn = New DataColumn("auto_series", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 3
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("prefix", System.Type.GetType("System.String"))
                ' prefix, suffix, start_no, numeric_width and pad_char are stored independently.
                ' Nothing in this table combines them into a code or checks that the pieces fit
                ' together.
                dcColumn.MaxLength = 10
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("suffix", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 10
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                ' start_no and numeric_width are nullable Int32 columns. Zero and negative numbers
                ' are accepted, because no range is enforced.
                dcColumn = New DataColumn("start_no", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("numeric_width", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("pad_char", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 1
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


            ElseIf strFrmType.ToUpper = "COUNTRY" Or strFrmType.ToUpper = "STATE" Or strFrmType.ToUpper = "CITY" Then

                ' COUNTRY, STATE and CITY share this layout. parent_id is required under all three
                ' tags, so every row needs a parent value before it is added, including a row at
                ' the top of the chain.
                dcColumn = New DataColumn("id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                ' name holds up to 100 characters under COUNTRY, STATE and CITY alike, because the
                ' three tags share one layout.
                dcColumn = New DataColumn("name", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 100
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("parent_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("tag_type", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 20
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                ' pin_code and std_code are nullable strings of up to 20 characters each, under
                ' all three tags.
                dcColumn = New DataColumn("pin_code", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 20
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("std_code", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 20
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("remarks", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 200
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

            ElseIf strFrmType.ToUpper = "SHIFTMASTER" Then

                ' name (at most 50 characters), disp_name (at most 20), both shift times,
                ' shift_minute, expected_minute, totalbreak_no and apply_month are required. The
                ' shift times are full DateTime values.
                dcColumn = New DataColumn("id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                ' The shift name is limited to 50 characters and its display name to 20, so a name
                ' that fits here may be too long for a 20-character disp_name copy.
                dcColumn = New DataColumn("name", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 50
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("disp_name", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 20
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)


                ' Nothing here ties shift_end to shift_start, or shift_minute to the difference
                ' between them. The three values are stored exactly as given. A shift ending after
                ' midnight needs an end value on the next day if the caller wants the DateTime
                ' order to match.
                dcColumn = New DataColumn("shift_start", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("shift_end", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                ' shift_minute, expected_minute and totalbreak_no are required Int32 columns. No
                ' relation between them is checked, and no range is enforced.
                dcColumn = New DataColumn("shift_minute", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("expected_minute", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("totalbreak_no", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("apply_month", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)


                ' shift_status is a single character and may be left as DBNull.
                dcColumn = New DataColumn("shift_status", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 1
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                ' The half-day and grace columns may stay empty.
                dcColumn = New DataColumn("halfday_end", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("halfday_minwork", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                ' grace_before and grace_after are nullable Int32 columns. Zero and negative
                ' values are accepted, because no range is set.
                dcColumn = New DataColumn("grace_before", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("grace_after", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

            ElseIf strFrmType.ToUpper = "SHIFTBREAK" Then

                ' sno is the only nullable column. shift_id, name, both times, Total_minute and
                ' applicable_month must all be set.
                dcColumn = New DataColumn("sno", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' shift_id is required here, so every break row must name its shift before it is
                ' added. The parent shift row itself is not looked up.
                dcColumn = New DataColumn("shift_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("name", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 50
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("start_time", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("end_time", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)


                ' Total_minute is stored on its own. The table does not compute it from start_time
                ' and end_time, and does not check that it matches them.
                dcColumn = New DataColumn("Total_minute", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("applicable_month", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

            ElseIf strFrmType.ToUpper = "SHIFTGROUP" Then

                ' id, name and tag_type are required. disp_name is nullable and holds at most 20
                ' characters.
                dcColumn = New DataColumn("id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("name", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 100
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("tag_type", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 20
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)


                ' disp_name is limited to 20 characters here, as in SHIFTMASTER, against 100 in
                ' the shared DEPARTMENT layout.
                dcColumn = New DataColumn("disp_name", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 20
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

            ElseIf strFrmType.ToUpper = "SHIFTGROUPDTL" Then

                ' grp_id and master_id may be left as DBNull, but tag_type and applicable_month
                ' are required.
                dcColumn = New DataColumn("grp_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("master_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                ' tag_type is required and holds at most 20 characters, the same limit it has in
                ' the other layouts that include it.
                dcColumn = New DataColumn("tag_type", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 20
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("applicable_month", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

            ElseIf strFrmType.ToUpper = "EMP_Q" Then

                ' employee_id and class_id are required. passing_year is a string of at most 20
                ' characters, and grade_obtained holds at most 10.
                dcColumn = New DataColumn("employee_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("class_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("college_name", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 100
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' marks_obtained is an Int32, so a fractional mark is not kept as a fraction when
                ' it is written to this column.
                dcColumn = New DataColumn("marks_obtained", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("grade_obtained", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 10
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("passing_year", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 20
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' sno is a nullable Int32 here and in EMP_E below. A row can be added before a
                ' serial number has been assigned.
                dcColumn = New DataColumn("sno", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


            ElseIf strFrmType.ToUpper = "EMP_E" Then

                ' Only employee_id is required. total_exp is Decimal and keeps fractions.
                ' annual_salary is Int32, so it holds whole numbers up to 2,147,483,647.
                dcColumn = New DataColumn("employee_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("previous_company", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 100
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("designation", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 100
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' total_exp is Decimal, so a value such as 2.5 years keeps its fraction.
                dcColumn = New DataColumn("total_exp", System.Type.GetType("System.Decimal"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("annual_salary", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("reason_resign", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 100
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("sno", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

            ElseIf strFrmType.ToUpper = "ROSTERMASTER" Then

                ' Only id, start_date and end_date are required. Unlike most masters here, name
                ' may be left as DBNull.
                dcColumn = New DataColumn("id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("name", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 50
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("category_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("shift_grp_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' pattern_type holds up to 40 characters. The weekly-off and day columns below are
                ' free text, with no set of allowed values.
                dcColumn = New DataColumn("pattern_type", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 40
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                ' Both dates are required, but end_date is not checked against start_date here.
                dcColumn = New DataColumn("start_date", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("end_date", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("first_weekly_off", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 20
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("second_weekly_off", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 20
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' on_days and days_status are strings of up to 50 characters each. Their content
                ' is not parsed or validated here.
                dcColumn = New DataColumn("on_days", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 50
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("days_status", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 50
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


            ElseIf strFrmType.ToUpper = "ROSTERDETAILS" Then

                ' shift_id, roster_id and month_date are required. day_status is an Int32 here.
                dcColumn = New DataColumn("sno", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' Both shift_id and roster_id are required, so a detail row needs its shift and
                ' roster set before it is added.
                dcColumn = New DataColumn("shift_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("roster_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("month_date", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                ' day_status is a nullable Int32 here. WO_II and STU_WO_II keep a day_status
                ' column as a string.
                dcColumn = New DataColumn("day_status", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("work_status", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 40
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

            ElseIf strFrmType.ToUpper = "HOLIDAYMST" Then

                ' id, name (at most 50 characters) and category (at most 30) are required. The
                ' date may stay empty.
                dcColumn = New DataColumn("id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("name", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 50
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                ' category is a required string of up to 30 characters. No list of values is
                ' enforced.
                dcColumn = New DataColumn("category", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 30
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("remarks", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 200
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                ' date is nullable, so a holiday row can be added before its day is set.
                dcColumn = New DataColumn("date", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)
            ElseIf strFrmType.ToUpper = "HOLIDAYGROUP" Then

                ' id and group_name are required. holiday_id may be left as DBNull.
                dcColumn = New DataColumn("id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                ' holiday_id is a nullable Int32 with no link to the HOLIDAYMST layout, because
                ' each set built here holds only one table.
                dcColumn = New DataColumn("holiday_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("group_name", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 50
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("remarks", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 200
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)
            ElseIf strFrmType.ToUpper = "COMPMST" Then

                ' ID and user_id are Int16, so their values must lie between -32,768 and 32,767.
                ' Writing 40000 to either one fails on assignment. The required columns are ID,
                ' Code (at most 15 characters), company_nm, addressL1, phone_no, email_id,
                ' comp_tag (at most 3 characters) and user_id.
                dcColumn = New DataColumn("ID", System.Type.GetType("System.Int16"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("Code", System.Type.GetType("System.String"))
                ' Code is required and limited to 15 characters, the shortest code limit among the
                ' layouts here.
                dcColumn.AllowDBNull = False
                dcColumn.MaxLength = 15
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("company_nm", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = False
                dcColumn.MaxLength = 100
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("addressL1", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = False
                dcColumn.MaxLength = 100
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("addressL2", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dcColumn.MaxLength = 100
                dstTable.Columns.Add(dcColumn)


                ' This layout stores location as name strings, at most 100 characters for the
                ' country and 50 each for state and city.
                dcColumn = New DataColumn("country_nm", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dcColumn.MaxLength = 100
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("state_nm", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dcColumn.MaxLength = 50
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("city_nm", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dcColumn.MaxLength = 50
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("pin_code", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dcColumn.MaxLength = 20
                dstTable.Columns.Add(dcColumn)

                ' phone_no and email_id are required in this layout. Both must hold a value, even
                ' an empty string, before the row is added. DBNull is refused, but an empty string
                ' is not.
                dcColumn = New DataColumn("phone_no", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = False
                dcColumn.MaxLength = 50
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("email_id", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = False
                dcColumn.MaxLength = 100
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("website", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dcColumn.MaxLength = 100
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("tin_no", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dcColumn.MaxLength = 50
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("pan_no", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dcColumn.MaxLength = 50
                dstTable.Columns.Add(dcColumn)


                ' comp_tag is required and holds at most three characters. A fourth character
                ' throws when it is written.
                dcColumn = New DataColumn("comp_tag", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = False
                dcColumn.MaxLength = 3
                dstTable.Columns.Add(dcColumn)

                ' user_id is Int16, while the constructor's intUserId is an Integer. Copying a
                ' user id above 32,767 into this column fails on assignment.
                dcColumn = New DataColumn("user_id", System.Type.GetType("System.Int16"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)
            ElseIf strFrmType.ToUpper = "WO_II" Then

                ' All five columns may be left as DBNull. category_id and weekday_no are Int16, so
                ' their values must stay within -32,768 to 32,767. day_status is a string here, at
                ' most 20 characters, while ROSTERDETAILS stores day_status as Int32.
                dcColumn = New DataColumn("date_apply", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("category_id", System.Type.GetType("System.Int16"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                ' weeklyoff_status holds up to 30 characters as free text.
                dcColumn = New DataColumn("weeklyoff_status", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dcColumn.MaxLength = 30
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("day_status", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dcColumn.MaxLength = 20
                dstTable.Columns.Add(dcColumn)


                ' weekday_no accepts any Int16. No narrower range, such as 0 to 6 or 1 to 7, is
                ' enforced here.
                dcColumn = New DataColumn("weekday_no", System.Type.GetType("System.Int16"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


            ElseIf strFrmType.ToUpper = "LEAVE_ENTRY" Or strFrmType.ToUpper = "UPDATE_EMP_LEAVE" Then

                ' LEAVE_ENTRY and UPDATE_EMP_LEAVE share this layout. Only id, employee_id and
                ' leave_id are required. taken and pre_taken are Decimal, so fractional values
                ' such as 0.5 keep their fraction. The from and till dates, and the start and end
                ' times, may be left as DBNull.
                dcColumn = New DataColumn("id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("employee_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                ' leave_id is required alongside employee_id and id, so a row needs all three
                ' before it is added.
                dcColumn = New DataColumn("leave_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                ' leave_till is not checked against leave_from, and the pair may be left empty
                ' while the row is added.
                dcColumn = New DataColumn("leave_from", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("leave_till", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("leave_status", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dcColumn.MaxLength = 20
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("taken", System.Type.GetType("System.Decimal"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' is_approved holds at most three characters, the same limit used for the other
                ' flag columns in this class.
                dcColumn = New DataColumn("is_approved", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dcColumn.MaxLength = 3
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("approval_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("reason", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dcColumn.MaxLength = 100
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("remarks", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dcColumn.MaxLength = 200
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("pre_taken", System.Type.GetType("System.Decimal"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("leave_group", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' start_time and end_time are full DateTime values and may stay as DBNull. Their
                ' order is not checked.
                dcColumn = New DataColumn("start_time", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("end_time", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

            ElseIf strFrmType.ToUpper = "COMP_RULES" Then

                ' value is a string with no length limit. comp_id, rule_id and disp_pos are
                ' required, and applied may stay empty.
                dcColumn = New DataColumn("comp_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("rule_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("disp_pos", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                ' applied is a nullable Int32 here. No set of allowed values, such as 0 and 1, is
                ' enforced.
                dcColumn = New DataColumn("applied", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' Every rule value is stored as text in this one column. A caller that needs a
                ' number must convert it after reading.
                dcColumn = New DataColumn("value", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

            ElseIf strFrmType.ToUpper = "SHIFT_SCHEDULE" Then

                ' Only the employee and roster ids, both required. The update layout below adds a
                ' shift id and a date range.
                dcColumn = New DataColumn("employee_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                ' Both ids are required, and no other column exists, so each row pairs exactly one
                ' employee with one roster.
                dcColumn = New DataColumn("roster_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

            ElseIf strFrmType.ToUpper = "SHIFT_SCHEDULE_UPDATE" Then

                ' This holds the same two required ids as SHIFT_SCHEDULE, plus intShiftId and the
                ' dt_start to dt_end range. All five columns are required.
                dcColumn = New DataColumn("employee_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("roster_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("intShiftId", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)


                ' dt_start and dt_end are required, but their order is not checked.
                dcColumn = New DataColumn("dt_start", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("dt_end", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)


            ElseIf strFrmType.ToUpper = "EMP_LEAVE" Then

                ' Only employee_id and leave_id are required. opening, balance and carry_forward
                ' are Decimal, so fractional balances keep their fraction.
                dcColumn = New DataColumn("employee_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("leave_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                ' opening, balance and carry_forward are independent columns. balance is not
                ' computed from the other two here.
                dcColumn = New DataColumn("opening", System.Type.GetType("System.Decimal"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("balance", System.Type.GetType("System.Decimal"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("carry_forward", System.Type.GetType("System.Decimal"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' for_year is a full DateTime, not a year number, so it carries a month, day and
                ' time as well.
                dcColumn = New DataColumn("for_year", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("leave_group", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


            ElseIf strFrmType.ToUpper = "ERNDED" Then
                ' From alw_name onward, AllowDBNull is never set, so those five columns keep the
                ' DataColumn default of True and accept DBNull. In this layout only employee_id
                ' and alw_id are required. month_date may be left empty.
                dcColumn = New DataColumn("month_date", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("employee_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("alw_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("alw_name", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 50
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("alw_nature", System.Type.GetType("System.String"))
                ' alw_nature holds exactly one character at most. A two-character value throws
                ' when it is written.
                dcColumn.MaxLength = 1
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("calc_type", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 20
                dstTable.Columns.Add(dcColumn)


                ' alw_amount and alw_value are Decimal, keep fractions, and accept DBNull because
                ' their AllowDBNull is left at its default.
                dcColumn = New DataColumn("alw_amount", System.Type.GetType("System.Decimal"))
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("alw_value", System.Type.GetType("System.Decimal"))
                dstTable.Columns.Add(dcColumn)

            ElseIf strFrmType.ToUpper = "TEMPLATE_MST" Then
                ' GetType(Date) is System.DateTime in Visual Basic. None of the strings here has a
                ' length limit, and only id and name are required.
                dcColumn = New DataColumn("id", GetType(Int32))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("name", GetType(String))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("from_date", GetType(Date))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("to_date", GetType(Date))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' template_details and remarks have no length limit, so long text is accepted here
                ' and only the data layer can restrict it.
                dcColumn = New DataColumn("template_details", GetType(String))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("remarks", GetType(String))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

            ElseIf strFrmType.ToUpper = "EMAILCONFIQ" Then
                ' Every column except is_default is required. smtp_port is an Int32, and
                ' is_default holds at most three characters.
                dcColumn = New DataColumn("id", GetType(Int32))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("sender", GetType(String))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("mformat", GetType(String))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("host", GetType(String))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("username", GetType(String))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                ' password is required and stored as an ordinary string, with no length limit.
                ' Nothing here transforms the value.
                dcColumn = New DataColumn("password", GetType(String))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("fromAdress", GetType(String))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("smtp_server", GetType(String))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                ' smtp_port is a required Int32. No range, such as 1 to 65535, is enforced here.
                dcColumn = New DataColumn("smtp_port", GetType(Int32))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("is_default", GetType(String))
                dcColumn.AllowDBNull = True
                dcColumn.MaxLength = 3
                dstTable.Columns.Add(dcColumn)
            ElseIf strFrmType.ToUpper = "APP_RULES" Then
                ' Here applied is required, while in COMP_RULES it may be DBNull. Only value may
                ' be left empty.
                dcColumn = New DataColumn("id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("disp_pos", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("applied", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                ' name is required and has no length limit in this layout.
                dcColumn = New DataColumn("name", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("value", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


            ElseIf strFrmType.ToUpper = "TEMPLATE" Or strFrmType.ToUpper = "STU_TEMPLATE" Then
                ' TEMPLATE and STU_TEMPLATE share this layout. All eight columns are required,
                ' remarks included. The SMSCONFIQ layout below requires only id and name.
                dcColumn = New DataColumn("id", GetType(Int32))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("name", GetType(String))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("short_name", GetType(String))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("Process_name", GetType(String))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("Template_tag", GetType(String))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("Process_tag", GetType(String))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)


                ' mailheader is required like every other column in this layout, so an empty
                ' string must be written if there is no header. DBNull is refused.
                dcColumn = New DataColumn("mailheader", GetType(String))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("remarks", GetType(String))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)


            ElseIf strFrmType.ToUpper = "SMSCONFIQ" Then
                ' Only id and name are required. The other seven string columns have no length
                ' limit and may stay as DBNull.
                dcColumn = New DataColumn("id", GetType(Int32))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("name", GetType(String))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("short_name", GetType(String))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("Process_name", GetType(String))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("Template_tag", GetType(String))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("Process_tag", GetType(String))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                ' Authentication_tag and sms_body are nullable strings with no length limit. Only
                ' the SMSCONFIQ layout has them.
                dcColumn = New DataColumn("Authentication_tag", GetType(String))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("sms_body", GetType(String))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("remarks", GetType(String))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


            ElseIf strFrmType.ToUpper = "SMSAPI" Then
                ' Only id and name are required. api and message have no length limit.
                dcColumn = New DataColumn("id", GetType(Int32))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("name", GetType(String))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("short_name", GetType(String))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' api and message are nullable, so a row can be added with only id and name.
                dcColumn = New DataColumn("api", GetType(String))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("message", GetType(String))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("remarks", GetType(String))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


            ElseIf strFrmType.ToUpper = "TRANSACTION_LOG" Then

                ' The required columns are tran_id, user_id, tran_type, button_name, form_name and
                ' tran_date. sno, status, exception, computer_name, cpu_id and master_id may be
                ' left empty.
                dcColumn = New DataColumn("sno", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("tran_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("user_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                ' tran_type, button_name and form_name are required strings with no length limit.
                dcColumn = New DataColumn("tran_type", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("button_name", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("form_name", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                ' tran_date is required and keeps its full time of day, since it is a DateTime.
                dcColumn = New DataColumn("tran_date", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("status", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' exception is a nullable string with no length limit, so a full message text fits
                ' here.
                dcColumn = New DataColumn("exception", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("computer_name", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("cpu_id", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("master_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

            ElseIf strFrmType.ToUpper = "REPORTTEMPLATE" Then

                ' Remarks is the only nullable column here. Name, SortName, Report_type, Header
                ' and Subheader must all be set.
                dcColumn = New DataColumn("template_id", GetType(Int32))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("Name", GetType(String))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                ' SortName is spelled as it stands and is required, like Report_type, Header and
                ' Subheader.
                dcColumn = New DataColumn("SortName", GetType(String))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("Report_type", GetType(String))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("Remarks", GetType(String))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("Header", GetType(String))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("Subheader", GetType(String))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)
            ElseIf strFrmType.ToUpper = "STU_WO_II" Then
                ' This layout mirrors WO_II, but studentgroup_id takes the place of category_id.
                ' All five columns are nullable. studentgroup_id and weekday_no are Int16, so
                ' their values must stay within -32,768 to 32,767.
                dcColumn = New DataColumn("date_apply", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' studentgroup_id holds the same Int16 range as category_id in WO_II. Code that
                ' reads one layout by name cannot reuse that name for the other.
                dcColumn = New DataColumn("studentgroup_id", System.Type.GetType("System.Int16"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("weeklyoff_status", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dcColumn.MaxLength = 30
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("day_status", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dcColumn.MaxLength = 20
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("weekday_no", System.Type.GetType("System.Int16"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

            ElseIf strFrmType.ToUpper = "STUDENTMST" Then

                ' session_id and Admin_session_id are the only required columns. student_id and
                ' every name field may be left as DBNull. None of the string columns here has a
                ' length limit.
                dcColumn = New DataColumn("student_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("admin_no", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("Card_no", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("enroll_no", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("class_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("Admin_class_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' stu_fname and stu_lname are nullable here, unlike employee_fname in EMPMST, so a
                ' student row can be added with no name.
                dcColumn = New DataColumn("stu_fname", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("stu_lname", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("father_name", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("mother_name", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("guardian_name", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("gender", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("birth_date", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("admin_date", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("left_date", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("School_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("branch_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' session_id and Admin_session_id are both required Int32 columns. A row must
                ' carry both before it is added, even when they are equal.
                dcColumn = New DataColumn("session_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("Admin_session_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("stu_group_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("EmailAlert", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("SMSAlert", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("shift_groupid", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("shift_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("holiday_groupid", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("social_status", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' blood_group is an Int32 here, like bloodgroup in EMPMST. The two layouts spell
                ' the name differently.
                dcColumn = New DataColumn("blood_group", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("physical_status", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("nationality", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("religion", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("Stu_aadhar", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("Live_with", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("Emergency_contactName", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("Emergency_ph", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("Emergency_mobile", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                ' The column name is used as it stands. A lookup must use this spelling or a
                ' case-only variant of it.
                dcColumn = New DataColumn("birht_place", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("family_name", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("nickname", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("Registration", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("Remarks", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("StruckOff", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                ' Struckby and Rejoinby are nullable Int32 columns, while StruckOff above is a
                ' string with no limit.
                dcColumn = New DataColumn("Struckby", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("Rejoinby", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


            ElseIf strFrmType.ToUpper = "PARENT_DETAIL" Then

                ' There are three groups of columns with the same fields, prefixed F, M and G, and
                ' every column is nullable. In each group the address is at most 200 characters,
                ' the pin code 20, the mobile number 50 and the email 100. The PhoneNo columns
                ' have no limit. Income columns are Decimal, and the location, qualification,
                ' designation, occupation and department columns are Int32 ids.
                dcColumn = New DataColumn("FQualification", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("FDesignation", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("Fcountry", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                ' StudentId is added among the father columns, so its ordinal is the fourth
                ' column, index 3. It is nullable like the rest, so a row can be added before the
                ' student is known.
                dcColumn = New DataColumn("StudentId", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("FOccuption", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("FState", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("FDepartment", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("FCity", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' The annual income columns are Decimal, so amounts with paise or cents keep their
                ' fraction. Their names are spelled as they stand.
                dcColumn = New DataColumn("FAnnulaIncome", System.Type.GetType("System.Decimal"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("Faddress", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 200
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("FPinCode", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 20
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("FMobileNO", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 50
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' The PhoneNo columns have no length limit, while the MobileNO columns next to
                ' them allow 50 characters.
                dcColumn = New DataColumn("FPhoneNo", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("FEmail", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 100
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("MQualification", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("MDesignation", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("Mcountry", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("MOccuption", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("MState", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("MDepartment", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("MCity", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("MAnnulaIncome", System.Type.GetType("System.Decimal"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("Maddress", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 200
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("MPinCode", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 20
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("MMobileNO", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 50
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("MPhoneNo", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("MEmail", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 100
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("GQualification", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("GDesignation", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("Gcountry", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("GOccuption", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("GState", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("GDepartment", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("GCity", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("GAnnulaIncome", System.Type.GetType("System.Decimal"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("Gaddress", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 200
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("GPinCode", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 20
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("GMobileNO", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 50
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("GPhoneNo", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("GEmail", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 100
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                ' The three marital columns, one for each group, hold at most 20 characters each.
                dcColumn = New DataColumn("Fmarital", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 20
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("Mmarital", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 20
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("Gmarital", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 20
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)
            ElseIf strFrmType.ToUpper = "SCHOOLMST" Then

                ' addressL1 may be left empty, but addressL2 is required. country_id, state_id,
                ' city_id, pin_code, phone_no and email_id must all be set before the row is
                ' added. None of the string columns here has a length limit.
                dcColumn = New DataColumn("id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("code", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("school_nm", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("addressL1", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("addressL2", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)


                ' country_id, state_id and city_id are required Int32 columns here, while BRANCH
                ' holds columns of the same names as strings.
                dcColumn = New DataColumn("country_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("state_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("city_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                ' pin_code, phone_no and email_id are required but have no length limit in this
                ' layout.
                dcColumn = New DataColumn("pin_code", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("phone_no", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("email_id", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("website", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("school_tag", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("establish_date", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("principle_nm", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("board_nm", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("reg_no", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("afl_validity", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("school_category", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("title", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("viewtype", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                ' A byte array column for the logo image data. It may stay as DBNull when no logo
                ' is set.
                dcColumn = New DataColumn("school_logo", GetType(Byte()))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

            ElseIf strFrmType.ToUpper = "CLASS_MST" Or strFrmType.ToUpper = "CLASS_SECTION" Then


                ' CLASS_MST and CLASS_SECTION share this layout. The required columns are id,
                ' class_name, disp_name, tot_student, duration_type, total_duration and seniority.
                ' section_name, min_age, room_no, order_no and parent_id may stay empty. min_age
                ' is Decimal, so a value like 3.5 keeps its fraction.
                dcColumn = New DataColumn("id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                ' class_name and disp_name are required strings with no length limit. tot_student,
                ' total_duration and seniority are required Int32 columns with no range check.
                dcColumn = New DataColumn("class_name", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("disp_name", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("section_name", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("tot_student", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("min_age", System.Type.GetType("System.Decimal"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("duration_type", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("total_duration", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                ' room_no is an Int32 here, so a room label containing letters cannot be stored in
                ' it.
                dcColumn = New DataColumn("room_no", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("seniority", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("order_no", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("parent_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


            ElseIf strFrmType.ToUpper = "SESSION_MST" Then

                ' session_name never has AllowDBNull set, so it keeps the default of True and may
                ' be left as DBNull, but it still holds at most 50 characters. Only id is
                ' required.
                dcColumn = New DataColumn("id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)


                ' start_date and end_date may both be empty, and their order is not checked.
                dcColumn = New DataColumn("start_date", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("end_date", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("session_name", System.Type.GetType("System.String"))
                dcColumn.MaxLength = 50
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("total_duration", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("max_duration", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("remarks", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dcColumn.MaxLength = 200
                dstTable.Columns.Add(dcColumn)

                ' is_default is an Int32 here, while EMAILCONFIQ keeps is_default as a string of
                ' up to three characters.
                dcColumn = New DataColumn("is_default", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)
            ElseIf strFrmType.ToUpper = "BATCHMST" Then

                ' Batch_Code holds at most 30 characters and Batch_Name at most 100, and both are
                ' required. IsActive and IsSmsRequired are strings with no length limit, while the
                ' employee layout keeps is_active as Int32.
                dcColumn = New DataColumn("Id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("Batch_Code", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = False
                dcColumn.MaxLength = 30
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("Batch_Name", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = False
                dcColumn.MaxLength = 100
                dstTable.Columns.Add(dcColumn)

                ' The date and time pairs are all nullable and their order is not checked.
                ' start_time and end_time are full DateTime values.
                dcColumn = New DataColumn("start_Date", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("end_Date", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("start_time", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("end_time", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("remarks", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dcColumn.MaxLength = 300
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("IsActive", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("IsSmsRequired", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


            ElseIf strFrmType.ToUpper = "BATCHSUB" Then

                ' BATCHSUB has the same columns as BATCHINSERTSUB except for the last two. Here
                ' they are mdate and muser, and there they are cdate and cuser. muser is required,
                ' so it must be set before the row is added.
                dcColumn = New DataColumn("SNO", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                ' Batch_ID and Sub_ID are required along with SNO, so each row must name both a
                ' batch and a subject before it is added.
                dcColumn = New DataColumn("Batch_ID", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("Sub_ID", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("batch_Date", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("mdate", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("muser", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)
            ElseIf strFrmType.ToUpper = "SUBJECTMST" Then

                ' Every column is required, remarks and the Int32 chkdes included.
                dcColumn = New DataColumn("id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("sub_name", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("disp_name", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("sub_type", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                ' remarks is required here, so a row needs at least an empty string in it. DBNull
                ' is refused.
                dcColumn = New DataColumn("remarks", System.Type.GetType("System.String"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("chkdes", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)


            ElseIf strFrmType.ToUpper = "EMAILSMS" Then

                ' The four in and out time columns may stay as DBNull. punch_interval and
                ' stu_group_id are required.
                dcColumn = New DataColumn("in_start_time", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("in_end_time", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                ' The four window times are not ordered or compared here. An out window may start
                ' before an in window ends.
                dcColumn = New DataColumn("out_start_time", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("out_end_time", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = True

                dstTable.Columns.Add(dcColumn)


                ' punch_interval is a required Int32. No unit is fixed by this code, and zero or
                ' negative values are accepted.
                dcColumn = New DataColumn("punch_interval", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False

                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("stu_group_id", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False

                dstTable.Columns.Add(dcColumn)


            ElseIf strFrmType.ToUpper = "BATCHINSERTSUB" Then

                ' Same columns as BATCHSUB, except that cdate and cuser take the place of mdate
                ' and muser. cuser is required.
                dcColumn = New DataColumn("SNO", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("Batch_ID", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("Sub_ID", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)


                dcColumn = New DataColumn("batch_Date", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)

                dcColumn = New DataColumn("cdate", System.Type.GetType("System.DateTime"))
                dcColumn.AllowDBNull = True
                dstTable.Columns.Add(dcColumn)


                ' cuser is required like muser in BATCHSUB. The date column next to it may stay
                ' empty.
                dcColumn = New DataColumn("cuser", System.Type.GetType("System.Int32"))
                dcColumn.AllowDBNull = False
                dstTable.Columns.Add(dcColumn)

            End If
            ' The returned set belongs to the caller. It has no rows, even when a layout was
            ' built.
            Return ds
        Catch ex As Exception
            ' Every exception from building the layout, including a Nothing tag, leaves as a new
            ' System.Exception that carries the original message.
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try


    End Function
    ''' <summary>
    ''' The set is passed to the data layer unchanged, and its Boolean result is returned.
    ''' </summary>
    Public Function AddMaster(ByVal Master As DataSet, Optional ByVal strDbType As String = "SQL") As Boolean
        ' Nothing here checks the set's table name, columns or rows before passing it on. A set
        ' built by GetNewMasterDS on this same instance uses the same form tag as this instance's
        ' data layer, because both come from the one constructor argument. A set built through an
        ' instance with a different tag does not.
        Try
            Return objDALCommonMaster.AddMaster(Master, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Takes no database-type argument. strval is the only value sent to the data layer, and the
    ''' Boolean it returns comes back unchanged.
    ''' </summary>
    Public Function Create_StaticTableOracle(ByVal strval As String) As Boolean
        Try
            Return objDALCommonMaster.Create_StaticTableOracle(strval)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' The new table name comes first and the existing one second. Both are forwarded without any
    ''' check, so swapped arguments reach the data layer swapped.
    ''' </summary>
    Public Function Create_TableOraFromExistingTable(ByVal strNewtableName As String, ByVal strExistingtableName As String) As Boolean
        Try
            Return objDALCommonMaster.Create_TableOraFromExistingTable(strNewtableName, strExistingtableName)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' The set is passed to the data layer unchanged, and its Boolean result is returned.
    ''' </summary>
    Public Function UpdateMaster(ByVal Master As DataSet, Optional ByVal strDbType As String = "SQL") As Boolean
        ' The same pass-through as AddMaster. Nothing here calls AcceptChanges or changes any row,
        ' so each row reaches the data layer with the RowState the caller left it in.
        Try
            Return objDALCommonMaster.UpdateMaster(Master, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' When left out, dt_Applicable reaches the data layer as Date.MinValue and Master_Id2 as 0.
    ''' </summary>
    Public Function DeleteMaster(ByVal Master_Id As Integer, Optional ByVal dt_Applicable As Date = Nothing, Optional ByVal Master_Id2 As Integer = 0, Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            ' 0 and Date.MinValue are sent as real values. The data layer cannot tell whether the
            ' caller omitted them or passed them on purpose.
            Return objDALCommonMaster.DeleteMaster(Master_Id, dt_Applicable, Master_Id2, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' strTag is forwarded as given, with no casing change, unlike the form tag in GetNewMasterDS.
    ''' The data layer's Boolean is returned unchanged.
    ''' </summary>
    Public Function Delete_Allowance(ByVal intEmp_Id As Integer, ByVal strTag As String, Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            Return objDALCommonMaster.Delete_Allowance(intEmp_Id, strTag, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' The image bytes pass through untouched. strRemarks defaults to an empty string.
    ''' </summary>
    Public Function AddImage(ByVal intId As Integer, ByVal imageData As Byte(), ByVal strType As String, Optional ByVal strRemarks As String = "", Optional ByVal strDbType As String = "SQL") As Boolean
        ' imageData is not checked for Nothing or for a zero length here. Whatever array reference
        ' the caller holds is what the data layer receives.
        Try
            Return objDALCommonMaster.AddImage(intId, imageData, strType, strRemarks, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' The id and tag type are forwarded as given. The returned set is not checked for tables or
    ''' rows, so an empty result reaches the caller as the data layer produced it.
    ''' </summary>
    Public Function GetImage(ByVal intMasterId As Integer, ByVal strTag_Type As String, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Return objDALCommonMaster.GetImage(intMasterId, strTag_Type, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Takes only the tag type and the database type, and returns the data layer's set without
    ''' filtering it.
    ''' </summary>
    Public Function GetImage_All(ByVal strTag_Type As String, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Return objDALCommonMaster.GetImage_All(strTag_Type, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Returns the set produced by the data layer for this roster and employee string.
    ''' </summary>
    Public Function RosterAssignment(ByVal iRosterID As Integer, ByVal strEmpID As String, Optional ByVal strDbType As String = "SQL") As DataSet  '21-jun-2016 rosterview
        ' strEmpID is a String, not an Integer, so a list or other text form prepared by the
        ' caller passes through untouched.
        Try
            Return objDALCommonMaster.RosterAssignment(iRosterID, strEmpID, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Unlike the roster methods on either side, this one returns a DataTable rather than a
    ''' DataSet.
    ''' </summary>
    Public Function CheckRosterAssignment(ByVal iRosterID As Integer, ByVal strEmpID As String, Optional ByVal strDbType As String = "SQL") As DataTable
        Try
            Return objDALCommonMaster.CheckRosterAssignment(iRosterID, strEmpID, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Takes the same roster id and employee string as RosterAssignment and CheckRosterAssignment,
    ''' and returns the data layer's DataSet unchanged.
    ''' </summary>
    Public Function DeleteRosterAssignment(ByVal iRosterID As Integer, ByVal strEmpID As String, Optional ByVal strDbType As String = "SQL") As DataSet '13-jul-2016 rosterview
        Try
            Return objDALCommonMaster.DeleteRosterAssignment(iRosterID, strEmpID, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' strQuery, strError and ds are all passed ByRef, so any value the data layer assigns to them
    ''' reaches the caller. This overload fills a DataSet, and the one further down fills a
    ''' DataTable.
    ''' </summary>
    Public Sub ExecuteQuery(ByRef strQuery As String, ByRef strError As String, ByRef ds As DataSet, Optional ByVal strDbType As String = "SQL")
        Try
            ' strQuery is ByRef as well, so the data layer may replace the query text held in the
            ' caller's variable. After the call, the caller should read its own variable again
            ' rather than assume the text is the one it passed in.
            objDALCommonMaster.ExecuteQuery(strQuery, strError, ds, strDbType)
        Catch ex As Exception
            ' strError is set before the rethrow, so a caller that catches the exception can still
            ' read the message from its own variable.
            strError = ex.Message
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' Returns a String rather than a Boolean. strTag defaults to an empty string. Here strDbType
    ''' comes before strTag, so a positional call must keep that order.
    ''' </summary>
    Public Function Validate_Deletion(ByVal Master_Id As Integer, Optional ByVal strDbType As String = "SQL", Optional ByVal strTag As String = "") As String

        Try
            Return objDALCommonMaster.Validate_Deletion(Master_Id, strDbType, strTag)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Maps to GetMaster_FldInfo in the data layer and takes only the database type.
    ''' </summary>
    Public Function GetMasterField(Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Return objDALCommonMaster.GetMaster_FldInfo(strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' strFldName is declared Object, so any value, or Nothing, can be passed, and it reaches the
    ''' data layer without conversion. strColLstName and strLastNm default to empty strings.
    ''' </summary>
    Public Function UpdateBulkEmployee(ByVal intEmpId As Integer, ByVal strColnNme As String, ByVal strFldName As Object, Optional ByVal strColLstName As String = "", Optional ByVal strLastNm As String = "", Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            Return objDALCommonMaster.UpdateBulkEmployee(intEmpId, strColnNme, strFldName, strColLstName, strLastNm, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' oDataTable is passed ByRef, so if the data layer assigns a different table, the caller sees
    ''' it.
    ''' </summary>
    Public Function BulkInsert_tran_Without_KeepIdentity(ByRef oDataTable As DataTable, ByVal TableName As String, ByVal strQry As String) As Boolean
        Try
            Return objDALCommonMaster.BulkInsert_tran_Without_KeepIdentity(oDataTable, TableName, strQry)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' The type string is forwarded as given, and the data layer's Boolean is returned unchanged.
    ''' </summary>
    Public Function IsExistsScheduler(ByVal type As String, Optional ByVal strDbtype As String = "SQL") As Boolean
        Try
            Return objDALCommonMaster.IsExistsScheduler(type, strDbtype)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' This overload takes a report id, a single date and a table name. It differs from the
    ''' date-range overload above only in the type of its first parameter.
    ''' </summary>
    Public Function Execute_StoredProcedure(ByVal intReportID As Integer, ByVal dtApplyFrom As Date, ByVal strSaticTable As String, Optional ByVal strDbType As String = "SQL") As Integer
        Try
            Return objDALCommonMaster.Execute_StoredProcedure(intReportID, dtApplyFrom, strSaticTable, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Unlike the other methods here, the database type defaults to "ACCESS", so a call that leaves
    ''' it out does not use "SQL".
    ''' </summary>
    Public Function Execute_Multiple_Tran(ByVal stQuery() As String, Optional ByVal strDbType As String = "ACCESS") As Boolean
        Try
            ' Arrays are reference types, so the data layer receives the caller's own array. Any
            ' change it makes to the elements shows in the caller's array after the call.
            Return objDALCommonMaster.Execute_Multiple_Tran(stQuery, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function


    ''' <summary>
    ''' Sends a single statement, where Execute_Multiple_Tran sends an array. This method defaults
    ''' to "SQL", while Execute_Multiple_Tran defaults to "ACCESS".
    ''' </summary>
    Public Function Execute_DML_Qry(ByVal strSql As String, Optional ByVal strDbtype As String = "SQL") As Boolean
        Try
            Return objDALCommonMaster.Execute_DML_Qry(strSql, strDbtype)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' withdate is forwarded as given, and the Integer result comes straight from the data layer.
    ''' </summary>
    Public Function Execute_SetStatus(ByVal intReportGroupID As Integer, ByVal withdate As Date, Optional ByVal strDbType As String = "SQL") As Integer
        Try
            Return objDALCommonMaster.Execute_SetStatus(intReportGroupID, withdate, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' strCaller and strTag are forwarded as given. The DataSet comes back unchecked.
    ''' </summary>
    Public Function Execute_AutoReportCaller(ByVal intReportGroupID As Integer, ByVal dtApplyFrom As Date, ByVal strCaller As String, ByVal strTag As String, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Return objDALCommonMaster.Execute_AutoReportCaller(intReportGroupID, dtApplyFrom, strCaller, strTag, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Returns True when the approval lookup returns any row in Master_info. The set created first
    ''' is replaced by the returned one.
    ''' </summary>
    Public Function IsAlreadyApprovelName(ByVal Tag_Type As String, ByVal User_Type As String, ByVal Role_TYpe As String, ByVal intMasterId As Integer, Optional ByVal strDbType As String = "SQL") As Boolean
        ' ds starts as Nothing, is then set to a new empty set, and is finally replaced by the
        ' data layer's set. Only the last assignment affects the result.
        Dim ds As DataSet = Nothing

        Try
            ds = New DataSet
            ds = objDALCommonMaster.GetApprovelByName(Tag_Type, User_Type, Role_TYpe, intMasterId, strDbType)
            ' The same Master_info rule as the other existence checks: a Nothing set or a missing
            ' table becomes a wrapped exception, not False.
            If ds.Tables("Master_info").Rows.Count > 0 Then

                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' This overload is the same as the DataSet one, but takes a DataTable. strError again receives
    ''' the message before the exception is rethrown.
    ''' </summary>
    Public Sub ExecuteQuery(ByRef strQuery As String, ByRef strError As String, ByRef dt As DataTable, Optional ByVal strDbType As String = "SQL")
        Try
            objDALCommonMaster.ExecuteQuery(strQuery, strError, dt, strDbType)
        Catch ex As Exception
            strError = ex.Message
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    ''' <summary>
    ''' strTransction and strUsr default to Nothing rather than an empty string, unlike the other
    ''' optional strings in this class. When omitted, the data layer receives Nothing for both.
    ''' </summary>
    Public Function GetLogMaster(ByVal strMaster As String, ByVal dt_from As DateTime, ByVal dt_till As DateTime, ByVal ML_Parameter As String, Optional ByVal strTransction As String = Nothing, Optional ByVal strUsr As String = Nothing, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Return objDALCommonMaster.GetLogMaster(strMaster, dt_from, dt_till, ML_Parameter, strTransction, strUsr, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' The returned set is whatever the data layer gives back. A failure never reaches the Return
    ''' line, because it leaves through the rethrow.
    ''' </summary>
    Public Function LINQ(ByVal intGlobalUserID As Integer, Optional ByVal strDbType As String = "SQL") As DataSet
        ' dsTemp starts as Nothing. Because the Catch always throws, the Return below runs only
        ' after a successful data-layer call.
        Dim dsTemp As DataSet = Nothing
        Try
            dsTemp = objDALCommonMaster.LINQ(intGlobalUserID, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
        Return dsTemp
    End Function
    ''' <summary>
    ''' The leave group comes before the leave id, and the data layer's Boolean is returned
    ''' unchanged.
    ''' </summary>
    Public Function bln_Negative_Allowed(ByVal leave_group As Integer, ByVal leave_id As Integer, Optional ByVal _strdbtype As String = "SQL") As Boolean
        Try
            Return objDALCommonMaster.bln_Negative_Allowed(leave_group, leave_id, _strdbtype)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' This method is Shared, so it needs no instance and ignores any data-layer object. It has no
    ''' Try block, so its exceptions reach the caller with their original type.
    ''' </summary>
    Public Shared Function ExecuteCommandWithDataTable(ByVal processName As String, ByVal ConnectionString As String, ByVal params As List(Of System.Collections.Generic.KeyValuePair(Of String, Object))) As System.Data.DataTable

        ' Uses the connection string passed on this call, not the one given to any constructor.
        ' params is passed as the same list object, so changes the data layer makes to the list
        ' are visible to the caller.
        Return DalCommonMaster.ExecuteCommandWithDataTable(processName, ConnectionString, params)


    End Function
    ''' <summary>
    ''' strEmpID defaults to an empty string. The Return sits after the Try, and it is reached only
    ''' on success, because the Catch always throws.
    ''' </summary>
    Public Function GetERPDataFromSQL(ByVal fromDate As Date, ByVal ToDate As Date, Optional ByVal strDbType As String = "SQL", Optional ByVal strEmpID As String = "") As DataSet
        Dim dsTemp As DataSet = Nothing
        Try
            dsTemp = objDALCommonMaster.GetERPDataFromSQL(fromDate, ToDate, strDbType, strEmpID)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
        Return dsTemp
    End Function
    ''' <summary>
    ''' The database type defaults to "ORACLE" here. The result is False only when the data layer
    ''' returns False, because a failure leaves through the rethrow instead.
    ''' </summary>
    Public Function GetERPDataFromORACLE(ByVal fromDate As Date, ByVal ToDate As Date, ByVal ORAConString As String, ByVal ORATableName As String, Optional ByVal strDbType As String = "ORACLE") As Boolean
        Dim blnSuccess As Boolean = False
        Try
            blnSuccess = objDALCommonMaster.GetERPDataFromORACLE(fromDate, ToDate, ORAConString, ORATableName, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
        Return blnSuccess
    End Function
    ''' <summary>
    ''' Returns the data layer's own success flag. Exceptions come back wrapped like everywhere
    ''' else.
    ''' </summary>
    Public Function BulkInsert_ERP_ORACLE(ByRef oDataTable As DataTable, ByVal TableName As String, ByVal strQry As String, ByVal ORAConString As String) As Boolean
        Dim blnSuccess As Boolean = False
        Try
            ' oDataTable is ByRef, so if the data layer assigns a different table, the caller's
            ' variable then refers to that table.
            blnSuccess = objDALCommonMaster.BulkInsert_ERP_ORACLE(oDataTable, TableName, strQry, ORAConString)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
        Return blnSuccess
    End Function
    ''' <summary>
    ''' Returns a DataTable rather than a DataSet. The five values are forwarded in the order they
    ''' are declared.
    ''' </summary>
    Public Function Validate_Class_Master(ByVal ClassName As String, ByVal DispName As String, ByVal Seniority As Integer, ByVal Class_ID As Integer, ByVal MasterName As String, Optional ByVal strDbType As String = "SQL") As DataTable
        Try
            Return objDALCommonMaster.Validate_Class_Master(ClassName, DispName, Seniority, Class_ID, MasterName, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' This method has no Try block, so data-layer exceptions reach the caller unwrapped. The
    ''' Boolean result mirrors the one the data layer returns.
    ''' </summary>
    Public Function sub_ImportAccessToSql(ByVal pAccConnStr As String) As Boolean
        Dim blnSuccess As Boolean
        blnSuccess = objDALCommonMaster.sub_Process(pAccConnStr)
        ' The If only copies blnSuccess. Assigning to the function name sets the return value
        ' without leaving the function, and End Function then returns it.
        If blnSuccess = False Then
            sub_ImportAccessToSql = False
        Else
            sub_ImportAccessToSql = True
        End If
    End Function
    ''' <summary>
    ''' Mirrors the data layer's result. ds_ExlData and pErrorMsg are ByRef, so whatever the data
    ''' layer assigns to them reaches the caller. Exceptions pass through unwrapped.
    ''' </summary>
    Public Function func_GetExlData(ByVal pFileName As String, ByRef ds_ExlData As DataSet, ByRef pErrorMsg As String) As Boolean
        Dim blnSuccess As Boolean
        ' ds_ExlData and pErrorMsg are ByRef, so the caller's variables hold whatever the data
        ' layer left in them, even when the result is False.
        blnSuccess = objDALCommonMaster.func_GetExlData(pFileName, ds_ExlData, pErrorMsg)
        If blnSuccess = False Then
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Mirrors the data layer's result. pErrorMessage and dt_IncorrectRecords are ByRef and carry
    ''' back whatever the data layer assigns. There is no Try block here.
    ''' </summary>
    Public Function func_ValidateLeaveEntry(ByVal ds_ExlData As DataSet, ByVal pstrDatabaseType As String, ByRef pErrorMessage As String, ByRef dt_IncorrectRecords As DataTable) As Boolean
        Dim blnSuccess As Boolean
        ' pstrDatabaseType has no default here, unlike the strDbType parameters elsewhere, so
        ' every caller must name the database type.
        blnSuccess = objDALCommonMaster.func_ValidateLeaveEntry(ds_ExlData, pstrDatabaseType, pErrorMessage, dt_IncorrectRecords)
        If blnSuccess = False Then
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Mirrors the data layer's result. pErrorMessage and dt_IncorrectRecords are ByRef, so whatever
    ''' the data layer assigns to them reaches the caller. There is no Try block, so exceptions pass
    ''' through unwrapped.
    ''' </summary>
    Public Function func_SaveExlDataInDB(ByVal ds_ExlData As DataSet, ByVal pstrDatabaseType As String, ByRef pErrorMessage As String, ByRef dt_IncorrectRecords As DataTable) As Boolean
        Dim blnSuccess As Boolean
        ' Same pattern as func_ValidateLeaveEntry. The data layer's Boolean is mirrored, and the
        ' two ByRef values are left as the data layer set them.
        blnSuccess = objDALCommonMaster.func_SaveExlDataInDB(ds_ExlData, pstrDatabaseType, pErrorMessage, dt_IncorrectRecords)
        If blnSuccess = False Then
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' The database type has no default here, so every caller must pass one.
    ''' </summary>
    Public Function InsertFromTableReturn(ByVal Master As DataTable, ByVal strDbType As String) As DataSet
        ' Takes a DataTable and returns a DataSet. The table is forwarded as given, and the
        ' returned set is not checked.
        Try
            Return objDALCommonMaster.InsertFromTableReturn(Master, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

End Class
