' Imports spreadsheet leave rows into SQL Server, Access or Oracle, and also validates leave
' entries and runs master-data commands. The import reads MAX(ID) once on an open connection. For
' each sheet row it then looks up the employee, leave and approver, inserts a leave entry, lowers
' the matching balance, and writes any failure into the same-position row of an error table. The
' validation function builds comma-joined messages and column numbers, using GetExistDt for
' overlap and weekly-off checks. The other functions set the shared SQL text and parameters,
' chosen by strMasterTag, and fill a DataSet through FillDataSet or DALBase.ExecuteCommand.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.DataTable
Imports Oracle.DataAccess.Client
Imports System.Data.OleDb
Imports System.Globalization

Partial Public Class DalCommonMaster
    Inherits DALBase

#Region " Method function func_SaveExlDataInDB "
    ''' <summary>
    ''' Imports each row of the first table as a leave entry. Columns 1 to 8 are employee code,
    ''' leave name, from, till, duration, approver, reason and remarks. An error in one row does not
    ''' stop the loop: that row is not imported, its message goes into pErrorMessage and into the
    ''' "Errors" column of its own row of dt_IncorrectRecords (one row per sheet row, as
    ''' func_ValidateLeaveEntry leaves it), and the function returns False.
    ''' </summary>
    Public Function func_SaveExlDataInDB(ByVal ds_ExlData As DataSet, ByVal pstrDatabaseType As String, ByRef pErrorMessage As String, ByRef dt_IncorrectRecords As DataTable) As Boolean

        ' Holds the INSERT text first and then the balance UPDATE text, so one variable serves
        ' both statements of a row.
        Dim leave_entry_sql As String
        ' Only the command that matches pstrDatabaseType is created, and it is reused for every
        ' query in the loop. That is why its Parameters are cleared between statements.
        Dim acessCmd As OleDbCommand
        Dim sqlCmd As SqlCommand
        Dim orcmd As OracleCommand

        ' iQurRes is the success flag for the current row and is reset at the top of each
        ' iteration. blnAllOK turns False once any row fails and never turns back.
        Dim iQurRes As Boolean = True
        Dim blnAllOK As Boolean = True
        Dim da As OleDbDataAdapter
        Dim da_SQL As SqlDataAdapter

        ' IDs are assigned here rather than by the database: the first row gets MAX(ID)+1. For
        ' example, with MAX 41 the first row gets 42; if the second row fails, the third row still
        ' gets 43.
        Dim ID As Integer
        Dim dt_FrmDt As Date
        Dim dt_Tilldt As Date
        Dim dt_data As New DataTable

        ' In VB the bound 2 gives three elements, indices 0 to 2, one per accepted date format.
        Dim dtfmts(2) As String

        Dim emp_id As Integer
        Dim lvGrpId As Integer
        Dim leaveId As Integer
        Dim approverId As Integer
        Dim taken As Decimal

        ' TryParseExact tries the formats in order: a two-digit slash form, a one-or-two-digit
        ' slash form and a two-digit dash form.
        dtfmts(0) = "dd/MM/yyyy"
        dtfmts(1) = "d/M/yyyy"
        dtfmts(2) = "dd-MM-yyyy"

        ' The connection is opened once here, stays open for the whole loop and is closed after
        ' it.
        If pstrDatabaseType.Trim.ToUpper = "SQL" Then
            sqlCmd = New SqlCommand
            Connection.Open()
            sqlCmd.Connection = Me.Connection
            sqlCmd.CommandText = "SELECT MAX(ID) FROM emp_leave_entry "

            ' ExecuteScalar runs twice. On an empty table MAX returns DBNull, so ID starts at 0
            ' and the first inserted ID is 1.
            If sqlCmd.ExecuteScalar() Is DBNull.Value Then
                ID = 0
            Else
                ID = sqlCmd.ExecuteScalar()
            End If

        ElseIf pstrDatabaseType.Trim.ToUpper = "ACCESS" Then
            acessCmd = New OleDbCommand
            AccessConnection.Open()
            acessCmd.Connection = AccessConnection
            acessCmd.CommandText = "SELECT MAX(ID) FROM emp_leave_entry "

            If acessCmd.ExecuteScalar() Is DBNull.Value Then
                ID = 0
            Else
                ID = acessCmd.ExecuteScalar()
            End If
        Else
            orcmd = New OracleCommand
            OraConnection.Open()
            orcmd.Connection = OraConnection
            orcmd.CommandText = "SELECT MAX(ID) FROM emp_leave_entry "

            If orcmd.ExecuteScalar() Is DBNull.Value Then
                ID = 0
            Else
                ID = orcmd.ExecuteScalar()
            End If
        End If
        ID = ID + 1

        ' Rows are taken in table order. A row's position is later used to find its matching row
        ' in dt_IncorrectRecords.
        For Each drow As DataRow In ds_ExlData.Tables(0).Rows
            iQurRes = True
            Dim err_column As String = ""

            ' dt_data is shared across rows. Clearing it makes Rows(0) below refer to this row's
            ' employee, not an earlier one.
            dt_data.Clear()
            emp_id = 0
            lvGrpId = 0
            leaveId = 0
            ' Assigning Nothing to a Date gives DateTime.MinValue. Each row therefore starts from
            ' the same default instead of the previous row's dates.
            dt_FrmDt = Nothing
            dt_Tilldt = Nothing
            Dim duration As String = Nothing
            taken = 0
            Dim is_approved As String = Nothing
            approverId = 0
            Dim reason As String = Nothing
            Dim remarks As String = Nothing
            Dim emp_code As String = Nothing
            Dim leave_name As String = Nothing
            Dim leave_from As String = Nothing
            Dim leave_till As String = Nothing
            Dim approver_name As String = Nothing
            Dim leave_status As String = Nothing

            ' Column 0 is never read; the data starts at index 1.
            emp_code = drow(1).ToString
            leave_name = drow(2).ToString

            ' Only the first ten characters are kept; a shorter value is kept whole.
            leave_from = Microsoft.VisualBasic.Left(drow(3).ToString, 10)
            leave_till = Microsoft.VisualBasic.Left(drow(4).ToString, 10)

            leave_status = drow(5).ToString
            approver_name = drow(6).ToString
            reason = drow(7).ToString
            remarks = drow(8).ToString

            Dim balLeaveQty As Decimal = 0

            ' The Boolean result is ignored. Text that matches no format leaves the date at
            ' DateTime.MinValue, and that value flows into the day count and the insert.
            Date.TryParseExact(leave_from, dtfmts, CultureInfo.InvariantCulture, DateTimeStyles.None, dt_FrmDt)
            Date.TryParseExact(leave_till, dtfmts, CultureInfo.InvariantCulture, DateTimeStyles.None, dt_Tilldt)

            ' The status text is stored as written, while the comparisons below ignore case.
            duration = leave_status

            ' A full day counts both ends of the range: from the 10th to the 12th gives 2 + 1 = 3.
            ' Any status other than the three listed leaves taken at 0.
            If leave_status.ToUpper = "FULL DAY" Then
                taken = (dt_Tilldt.Date - dt_FrmDt.Date).Days + 1
            ElseIf leave_status.ToUpper = "HALF DAY" Then
                taken = 0.5
            ElseIf leave_status.ToUpper = "QTR DAY" Then
                taken = 0.25
            End If


            ' All lookups for a row share one Try, so any failure (missing employee, bad
            ' conversion, database error) marks only that row as failed.
            Try
                If pstrDatabaseType.Trim.ToUpper = "SQL" Then
                    sqlCmd.Parameters.Clear()
                    ' The employee code is passed as a parameter. Both returned columns are used:
                    ' the id for later queries and the group for the leave lookup.
                    sqlCmd.CommandText = "SELECT EMPLOYEE_ID,LEAVE_GROUP FROM employees WHERE employee_code = @emp_code "
                    sqlCmd.Parameters.AddWithValue("@emp_code", emp_code)

                    da_SQL = New SqlDataAdapter(sqlCmd)
                    da_SQL.Fill(dt_data)
                    sqlCmd.Parameters.Clear()

                    ' An unknown employee code makes Rows(0) throw. The catch below marks the row
                    ' failed, so it is not inserted.
                    emp_id = dt_data.Rows(0).Item(0)
                    lvGrpId = dt_data.Rows(0).Item(1)

                    ' "OD" is matched without regard to case. It skips the EMP_LEAVE lookup and
                    ' uses leave group 0 with the fixed leave id 1006.
                    If leave_name.ToUpper = "OD" Then
                        lvGrpId = 0
                        leaveId = 1006
                    Else
                        ' The numeric ids are concatenated into the text and the display name is
                        ' bound as a parameter. When no row matches, ExecuteScalar returns
                        ' Nothing, which VB converts to 0 for an Integer, so leaveId becomes 0
                        ' without an exception.
                        sqlCmd.CommandText = "SELECT LEAVE_ID FROM EMP_LEAVE A, emp_common_master B WHERE A.leave_id=B.ID AND A.EMPLOYEE_ID = " & emp_id & " " + _
                                                                                                 "  AND A.LEAVE_GROUP = " & lvGrpId & " AND B.disp_name = @disp_name "
                        sqlCmd.Parameters.AddWithValue("@disp_name", leave_name.ToUpper)

                        leaveId = sqlCmd.ExecuteScalar()
                        sqlCmd.Parameters.Clear()
                    End If


                    ' On SQL Server the entry is always marked "A" and the approver lookup runs
                    ' even for a blank name. No match leaves approverId at 0.
                    is_approved = "A"
                    sqlCmd.CommandText = "SELECT ID FROM EMP_COMMON_MASTER WHERE TAG_TYPE = 'LEAVE_APPROVAL' AND NAME = @approver_name "
                    sqlCmd.Parameters.AddWithValue("@approver_name", approver_name)

                    approverId = sqlCmd.ExecuteScalar()
                    sqlCmd.Parameters.Clear()

                ElseIf pstrDatabaseType.Trim.ToUpper = "ACCESS" Then
                    ' The Access branch repeats the SQL Server lookups through OleDb, with the
                    ' same 0-on-no-match behaviour for the leave id.
                    acessCmd.Parameters.Clear()
                    acessCmd.CommandText = "SELECT EMPLOYEE_ID,LEAVE_GROUP FROM employees WHERE employee_code = @emp_code "
                    acessCmd.Parameters.AddWithValue("@emp_code", emp_code)
                    da = New OleDbDataAdapter(acessCmd)
                    da.Fill(dt_data)
                    acessCmd.Parameters.Clear()

                    emp_id = dt_data.Rows(0).Item(0)
                    lvGrpId = dt_data.Rows(0).Item(1)

                    If leave_name.ToUpper = "OD" Then
                        lvGrpId = 0
                        leaveId = 1006
                    Else
                        acessCmd.CommandText = "SELECT LEAVE_ID FROM EMP_LEAVE A, emp_common_master B WHERE A.leave_id=B.ID AND A.EMPLOYEE_ID = " & emp_id & " " + _
                                               "  AND  A.LEAVE_GROUP = " & lvGrpId & " AND B.disp_name = @disp_name "
                        acessCmd.Parameters.AddWithValue("@disp_name", leave_name.ToUpper)

                        leaveId = acessCmd.ExecuteScalar()
                        acessCmd.Parameters.Clear()
                    End If

                    ' Unlike the SQL Server branch, Access looks up an approver only for a
                    ' non-blank name. Otherwise is_approved stays Nothing and is stored as NULL,
                    ' and approverId stays 0.
                    If Not String.IsNullOrEmpty(approver_name.Trim) Then
                        is_approved = "A"

                        acessCmd.CommandText = "SELECT ID FROM EMP_COMMON_MASTER WHERE TAG_TYPE = 'LEAVE_APPROVAL' AND NAME = @approver_name "
                        acessCmd.Parameters.AddWithValue("@approver_name", approver_name)

                        approverId = Convert.ToInt32(acessCmd.ExecuteScalar())
                        acessCmd.Parameters.Clear()
                    End If
                End If


            Catch ex As Exception
                ' pErrorMessage is overwritten on each failure. After the loop it holds the
                ' message of the last failed row, even if later rows succeeded.
                iQurRes = False
                pErrorMessage = ex.Message
            End Try

            If iQurRes Then

                Try
                    If pstrDatabaseType.Trim.ToUpper = "SQL" Then
                        ' The INSERT uses the ID counter and the values gathered above. The same
                        ' statement text is reused for the Access branch.
                        leave_entry_sql = "INSERT INTO EMP_LEAVE_ENTRY(ID,EMPLOYEE_ID,LEAVE_GROUP,LEAVE_ID,LEAVE_FROM,LEAVE_TILL, LEAVE_STATUS,TAKEN,IS_APPROVED,APPROVAL_ID,REASON,REMARKS) " + _
                                          " VALUES(@i_Id, @i_Employee_Id , @i_Leave_Group , @i_Leave_Id , @dt_Leave_From , @dt_Leave_Till ,  @s_Leave_Status , @i_Taken , @s_Is_Approved , @i_Approval_Id , @s_Reason , @s_Remarks )"

                        sqlCmd.Parameters.Clear()
                        sqlCmd.Parameters.Add("@i_Id", SqlDbType.Int, 4).Value = ID
                        sqlCmd.Parameters.Add("@i_Employee_Id", SqlDbType.Int, 4).Value = emp_id
                        sqlCmd.Parameters.Add("@i_Leave_Group", SqlDbType.Int, 4).Value = lvGrpId
                        sqlCmd.Parameters.Add("@i_Leave_Id", SqlDbType.Int, 4).Value = leaveId
                        sqlCmd.Parameters.Add("@dt_Leave_From", SqlDbType.DateTime, 8).Value = dt_FrmDt.Date
                        sqlCmd.Parameters.Add("@dt_Leave_Till", SqlDbType.DateTime, 8).Value = dt_Tilldt.Date
                        sqlCmd.Parameters.Add("@s_Leave_Status", SqlDbType.NVarChar, 40).Value = duration
                        sqlCmd.Parameters.Add("@i_Taken", SqlDbType.Decimal, 9).Value = taken
                        ' IIf evaluates both branches and returns Object, so DBNull.Value or the
                        ' string is assigned as the parameter value.
                        sqlCmd.Parameters.Add("@s_Is_Approved", SqlDbType.NVarChar, 6).Value = IIf(is_approved Is Nothing, DBNull.Value, is_approved)
                        ' NULL is sent only when approverId is -1. The default of 0 and any
                        ' looked-up id are sent as numbers.
                        sqlCmd.Parameters.Add("@i_Approval_Id", SqlDbType.Int, 4).Value = IIf(approverId = -1, DBNull.Value, approverId)
                        sqlCmd.Parameters.Add("@s_Reason", SqlDbType.NVarChar, 200).Value = IIf(reason Is Nothing, DBNull.Value, reason)
                        sqlCmd.Parameters.Add("@s_Remarks", SqlDbType.NVarChar, 400).Value = IIf(remarks Is Nothing, DBNull.Value, remarks)

                        sqlCmd.CommandText = leave_entry_sql
                        sqlCmd.ExecuteNonQuery()

                        ' Parameters are cleared because the UPDATE adds @dt_Leave_From again. A
                        ' duplicate name on the same command would otherwise clash.
                        sqlCmd.Parameters.Clear()

                        ' Lowers the balance for the same employee, group and leave as the entry, in the
                        ' leave year (for_year to a year later) that holds the leave's start.
                        ' For example, 10 - 3 = 7 for a three-day full-day row, and 10 - 0.5 = 9.5
                        ' for a half day.
                        leave_entry_sql = "UPDATE EMP_LEAVE SET balance = balance - " & taken & "  WHERE EMPLOYEE_ID = " & emp_id & "  AND  LEAVE_GROUP = " & lvGrpId & " AND LEAVE_ID = " & leaveId & " AND FOR_YEAR <= @dt_Leave_From AND DATEADD(year, 1, FOR_YEAR) > @dt_Leave_From"
                        ' The leave year is chosen by the start date alone, so an entry spanning
                        ' two leave years is charged entirely to the first.
                        sqlCmd.Parameters.Add("@dt_Leave_From", SqlDbType.DateTime, 8).Value = dt_FrmDt.Date
                        sqlCmd.CommandText = leave_entry_sql
                        sqlCmd.ExecuteNonQuery()
                        sqlCmd.Parameters.Clear()

                    ElseIf pstrDatabaseType.Trim.ToUpper = "ACCESS" Then
                        leave_entry_sql = "INSERT INTO EMP_LEAVE_ENTRY(ID,EMPLOYEE_ID,LEAVE_GROUP,LEAVE_ID,LEAVE_FROM,LEAVE_TILL, LEAVE_STATUS,TAKEN,IS_APPROVED,APPROVAL_ID,REASON,REMARKS) " + _
                                          " VALUES(@i_Id, @i_Employee_Id , @i_Leave_Group , @i_Leave_Id , @dt_Leave_From , @dt_Leave_Till ,  @s_Leave_Status , @i_Taken , @s_Is_Approved , @i_Approval_Id , @s_Reason , @s_Remarks )"

                        ' OleDb binds parameters by position, not by name. These Add calls must
                        ' stay in the same order as the placeholders in the VALUES list.
                        acessCmd.Parameters.Clear()
                        acessCmd.Parameters.Add("@i_Id", OleDb.OleDbType.Numeric, 4).Value = ID
                        acessCmd.Parameters.Add("@i_Employee_Id", OleDb.OleDbType.Numeric, 4).Value = emp_id
                        acessCmd.Parameters.Add("@i_Leave_Group", OleDb.OleDbType.Numeric, 4).Value = lvGrpId
                        acessCmd.Parameters.Add("@i_Leave_Id", OleDb.OleDbType.Numeric, 4).Value = leaveId
                        acessCmd.Parameters.Add("@dt_Leave_From", OleDb.OleDbType.Date, 8).Value = dt_FrmDt.Date
                        acessCmd.Parameters.Add("@dt_Leave_Till", OleDb.OleDbType.Date, 8).Value = dt_Tilldt.Date
                        acessCmd.Parameters.Add("@s_Leave_Status", OleDb.OleDbType.VarChar, 40).Value = duration
                        acessCmd.Parameters.Add("@i_Taken", OleDb.OleDbType.Decimal, 9).Value = taken
                        acessCmd.Parameters.Add("@s_Is_Approved", OleDb.OleDbType.VarChar, 6).Value = IIf(is_approved Is Nothing, DBNull.Value, is_approved)
                        acessCmd.Parameters.Add("@i_Approval_Id", OleDb.OleDbType.Numeric, 4).Value = IIf(approverId = -1, DBNull.Value, approverId)
                        acessCmd.Parameters.Add("@s_Reason", OleDb.OleDbType.VarChar, 200).Value = IIf(reason Is Nothing, DBNull.Value, reason)
                        acessCmd.Parameters.Add("@s_Remarks", OleDb.OleDbType.VarChar, 400).Value = IIf(remarks Is Nothing, DBNull.Value, remarks)

                        acessCmd.CommandText = leave_entry_sql

                        acessCmd.ExecuteNonQuery()
                        acessCmd.Parameters.Clear()

                        ' Access uses "?" placeholders and DATEADD with 'yyyy'. Because binding is
                        ' positional, the start date is added twice, once per "?".
                        leave_entry_sql = "UPDATE EMP_LEAVE SET balance = balance - " & taken & "  WHERE EMPLOYEE_ID = " & emp_id & "  AND  LEAVE_GROUP = " & lvGrpId & " AND LEAVE_ID = " & leaveId & " AND FOR_YEAR <= ? AND DATEADD('yyyy', 1, FOR_YEAR) > ?"
                        acessCmd.Parameters.Add("@dt_Leave_From", OleDb.OleDbType.Date, 8).Value = dt_FrmDt.Date
                        acessCmd.Parameters.Add("@dt_Leave_From2", OleDb.OleDbType.Date, 8).Value = dt_FrmDt.Date
                        acessCmd.CommandText = leave_entry_sql
                        acessCmd.ExecuteNonQuery()
                        acessCmd.Parameters.Clear()
                    Else
                        ' On the Oracle path only the stored text is executed, with no parameters
                        ' added on orcmd.
                        orcmd.CommandText = leave_entry_sql
                        orcmd.ExecuteNonQuery()
                    End If

                    ' ID advances only after a successful insert and update, so a failed row does
                    ' not use up an ID.
                    ID = ID + 1
                Catch ex As Exception
                    iQurRes = False
                    pErrorMessage = ex.Message
                End Try
            End If
            If Not iQurRes Then
                blnAllOK = False
                ' IndexOf gives the sheet row's position, which is used directly as the index into
                ' dt_IncorrectRecords. That table must have at least as many rows as the sheet, in
                ' the same order, and an "Errors" column.
                dt_IncorrectRecords.Rows(ds_ExlData.Tables(0).Rows.IndexOf(drow)).Item("Errors") = pErrorMessage
            End If
        Next

        ' Closes whichever connection was opened at the start, chosen by the same database-type
        ' test.
        If pstrDatabaseType.Trim.ToUpper = "SQL" Then
            Connection.Close()
        ElseIf pstrDatabaseType.Trim.ToUpper = "ACCESS" Then
            AccessConnection.Close()
        Else
            OraConnection.Close()
        End If

        ' Returns True once every row has been attempted and none failed.
        Return blnAllOK
    End Function
#End Region

#Region " Function Validate_Class_Master "
    ''' <summary>
    ''' Builds an exec call only when the database type is "SQL" and strMasterTag is the
    ''' validate-all tag. It then fills the "show_message" table and returns it.
    ''' </summary>
    Public Function Validate_Class_Master(ByVal ClassName As String, ByVal DispName As String, ByVal Seniority As Integer, ByVal Class_ID As Integer, ByVal MasterName As String, Optional ByVal strDbType As String = "SQL") As DataTable
        Try
            Dim ds As New DataSet()
            Dim dt As New DataTable
            If strDbType.ToUpper = "SQL" Then
                If strMasterTag.ToUpper = "CLASS_MASTRE_VALIDATE_ALL" Then
                    ' If(x, "") turns Nothing into an empty string. Replace doubles each single
                    ' quote so the text stays inside its literal, e.g. a'b becomes a''b. Seniority
                    ' and Class_ID are inserted as numbers.
                    SQL = "exec Sp_ClassMst_Validate @ReqType='Validate',@ClassName ='" & If(ClassName, "").Replace("'", "''") & "',@DispName='" & If(DispName, "").Replace("'", "''") & "',@Seniority='" & Seniority & "', @Class_id=" & Class_ID & ""
                End If
            End If
            FillDataSet(ds, "show_message", strDbType)
            dt = ds.Tables("show_message")
            Return dt
        Catch ex As Exception
            ' The new exception keeps the caught message and ex.InnerException, not ex itself, so
            ' callers lose the original exception object.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region

#Region " Function func_ValidationsForEmpLeaveEntryImport "
    ''' <summary>
    ''' Returns True only when every check passes. Each failing check adds its message at most once
    ''' to pValidationErr and adds column numbers to ps_Error_InCol. Both strings are comma-joined.
    ''' </summary>
    Function func_ValidationsForEmpLeaveEntryImport(ByVal i_Id As Integer, ByVal i_Employee_Id As Integer,
                                        ByVal i_Leave_Group As Integer,
                                        ByVal i_Leave_Id As Integer,
                                        ByVal dt_Leave_From As Date,
                                        ByVal dt_Leave_Till As Date,
                                        ByVal s_Leave_Status As String,
                                        ByVal i_Taken As Decimal,
                                        ByVal s_Is_Approved As String,
                                        ByVal i_Approval_Id As Integer,
                                        ByRef pValidationErr As String,
                                        ByVal strDbType As String,
                                        ByRef ps_Error_InCol As String, _
                                        ByVal ps_NegativeAllwd As String, _
                                        ByVal pDec_LeaveBal As Decimal) As Boolean

        Dim dsExistVal As New DataSet
        ' pValidationErr is reset, so the first failure takes the plain assignment branch.
        ' ps_Error_InCol keeps its passed-in value until that first failure overwrites it.
        pValidationErr = ""
        Dim isCheck As Boolean = True
        Try
            ' In VB, comparing a String to Nothing with = treats Nothing as empty, so both tests
            ' catch a missing duration.
            If s_Leave_Status = "" Or s_Leave_Status = Nothing Then
                If pValidationErr = "" Then
                    pValidationErr = "Duration is Required !"
                    ' The number is converted to the string "5" because ps_Error_InCol is a
                    ' String.
                    ps_Error_InCol = 5
                Else
                    If Not pValidationErr.Contains("Duration is Required !") Then
                        pValidationErr = pValidationErr + "," + "Duration is Required !"
                        ' Columns accumulate as text: a missing duration followed by bad dates
                        ' gives "5,3,4".
                        ps_Error_InCol = ps_Error_InCol + "," & 5
                    End If
                End If
                isCheck = False
            End If


            ' Fails when the start date falls after the end date; only the date parts are
            ' compared.
            If DateTime.Compare(dt_Leave_From.Date, dt_Leave_Till.Date) > 0 Then
                If pValidationErr = "" Then
                    pValidationErr = "Sorry... Invalid date selection"
                    ps_Error_InCol = "3,4"
                Else
                    If Not pValidationErr.Contains("Sorry... Invalid date selection") Then
                        pValidationErr = pValidationErr + "," + "Sorry... Invalid date selection"
                        ps_Error_InCol = ps_Error_InCol + "," + "3,4"
                    End If
                End If
                isCheck = False
            End If

            ' Check for leave or ondutr
            dsExistVal = GetExistDt(i_Id, i_Employee_Id, "leave_from", dt_Leave_From, dt_Leave_Till, strDbType)
            If (dsExistVal.Tables("Master_info").Rows.Count > 0) Then
                If pValidationErr = "" Then
                    pValidationErr = "Sorry... Employee Already Leave or On Duty have assigned in this date"
                    ps_Error_InCol = 3
                Else
                    If Not pValidationErr.Contains("Sorry... Employee Already Leave or On Duty have assigned in this date") Then
                        pValidationErr = pValidationErr + "," + "Sorry... Employee Already Leave or On Duty have assigned in this date"
                        ps_Error_InCol = ps_Error_InCol + "," & 3
                    End If
                End If
                isCheck = False
            End If

            ' Check for leave or ondutr
            dsExistVal = GetExistDt(i_Id, i_Employee_Id, "leave_till", dt_Leave_From, dt_Leave_Till, strDbType)
            If (dsExistVal.Tables("Master_info").Rows.Count > 0) Then
                If pValidationErr = "" Then
                    pValidationErr = "Sorry... Employee Already Leave or On Duty have assigned in this date"
                    ps_Error_InCol = 4
                Else
                    If Not pValidationErr.Contains("Sorry... Employee Already Leave or On Duty have assigned in this date") Then
                        pValidationErr = pValidationErr + "," + "Sorry... Employee Already Leave or On Duty have assigned in this date"
                        ps_Error_InCol = ps_Error_InCol + "," & 4
                    End If
                End If
                isCheck = False
            End If

            ' A further overlap check in the "validate_from" mode, reported against column 3.
            dsExistVal = GetExistDt(i_Id, i_Employee_Id, "validate_from", dt_Leave_From, dt_Leave_Till, strDbType)
            If (dsExistVal.Tables("Master_info").Rows.Count > 0) Then
                If pValidationErr = "" Then
                    pValidationErr = "Sorry... Employee Already Leave or On Duty have assigned in this date"
                    ps_Error_InCol = 3
                Else
                    If Not pValidationErr.Contains("Sorry... Employee Already Leave or On Duty have assigned in this date") Then
                        pValidationErr = pValidationErr + "," + "Sorry... Employee Already Leave or On Duty have assigned in this date"
                        ps_Error_InCol = ps_Error_InCol + "," & 3
                    End If
                End If
                isCheck = False
            End If

            ' A further overlap check in the "validate_till" mode, reported against column 4.
            dsExistVal = GetExistDt(i_Id, i_Employee_Id, "validate_till", dt_Leave_From, dt_Leave_Till, strDbType)
            If (dsExistVal.Tables("Master_info").Rows.Count > 0) Then
                If pValidationErr = "" Then
                    pValidationErr = "Sorry... Employee Already Leave or On Duty have assigned in this date"
                    ps_Error_InCol = 4
                Else
                    If Not pValidationErr.Contains("Sorry... Employee Already Leave or On Duty have assigned in this date") Then
                        pValidationErr = pValidationErr + "," + "Sorry... Employee Already Leave or On Duty have assigned in this date"
                        ps_Error_InCol = ps_Error_InCol + "," & 4
                    End If
                End If
                isCheck = False
            End If

            ' Applies only when ps_NegativeAllwd is "NO" in any case. With a balance of 2 and 3
            ' days taken, 2 - 3 = -1 fails, and column 2 is reported.
            If ps_NegativeAllwd.ToUpper = "NO" And pDec_LeaveBal - i_Taken < 0 Then
                If pValidationErr = "" Then
                    pValidationErr = "Sorry... Negative Leave not allowed"
                    ps_Error_InCol = 2
                Else
                    If Not pValidationErr.Contains("Sorry... Negative Leave not allowed") Then
                        pValidationErr = pValidationErr + "," + "Sorry... Negative Leave not allowed"
                        ps_Error_InCol = ps_Error_InCol + "," & 2
                    End If
                End If
                isCheck = False
            End If


            ' Any row returned in the weekly-off/holiday mode rejects the entry, and both date
            ' columns are reported.
            dsExistVal = GetExistDt(i_Id, i_Employee_Id, "VALIDATE_WO_HO", dt_Leave_From, dt_Leave_Till, strDbType)
            If (dsExistVal.Tables("Master_info").Rows.Count > 0) Then
                If pValidationErr = "" Then
                    pValidationErr = "Sorry... Leave is not allowed on Weekly Off or Holiday"
                    ps_Error_InCol = "3,4"
                Else
                    If Not pValidationErr.Contains("Sorry... Leave is not allowed on Weekly Off or Holiday") Then
                        pValidationErr = pValidationErr + "," + "Sorry... Leave is not allowed on Weekly Off or Holiday"
                        ps_Error_InCol = ps_Error_InCol + "," + "3,4"

                    End If
                End If
                isCheck = False

            End If


        Catch ex As Exception
        End Try
        ' An exception inside the Try is swallowed, and the function returns whatever isCheck held
        ' when it was thrown.
        Return isCheck
    End Function

#End Region

#Region " Function ExecuteCommandWithDataTable "
    ''' <summary>
    ''' Runs a stored procedure on a new SqlConnection built from the given string, with a timeout
    ''' of 3600 seconds. Each key/value pair becomes a SqlParameter whose type is inferred from its
    ''' value. DALBase.ExecuteCommand fills the returned table.
    ''' </summary>
    Public Shared Function ExecuteCommandWithDataTable(ByVal processName As String, ByVal ConnectionString As String, ByVal params As List(Of KeyValuePair(Of String, Object))) As DataTable
        Dim cmd As SqlCommand
        Dim dt As New DataTable
        cmd = New SqlCommand(processName, New SqlConnection(ConnectionString))
        cmd.CommandTimeout = 3600
        cmd.CommandType = CommandType.StoredProcedure
        Dim sqlParam As SqlParameter
        For Each param As KeyValuePair(Of String, Object) In params
            sqlParam = New SqlParameter(param.Key, param.Value)
            cmd.Parameters.Add(sqlParam)
        Next
        DALBase.ExecuteCommand(cmd, dt)
        Return dt
    End Function
#End Region

#Region " Function InsertFromTableReturn : Used to insert data and return Dataset."
    ''' <summary>
    ''' strMasterTag selects the procedure. The DataTable is passed as a table-valued parameter
    ''' together with an NVarChar(2000) output parameter, and the results are filled into the
    ''' "Import" table.
    ''' </summary>
    Public Function InsertFromTableReturn(ByVal Master As DataTable, ByVal strDbType As String) As DataSet
        Try
            Dim ds As New DataSet()

            'Insert the Records
            If strMasterTag.ToUpper = "IMPORT_STUDENT_ADV" Then
                SQL = "ImportStudent_Adv"
                InitializeCommand(strDbType)
                ' SqlDbType.Structured sends the whole DataTable as one table-valued parameter, so
                ' its columns must match the table type the procedure expects.
                AddParameter("@ImportStudent", SqlDbType.Structured, Master)
                AddOutParameter("@strMessage", SqlDbType.NVarChar, 2000)
            ElseIf strMasterTag.ToUpper = "IMPORT_EMPLOYEE" Then
                SQL = "SP_Import_Employee"
                InitializeCommand(strDbType)
                AddParameter("@Import_Employee", SqlDbType.Structured, Master)
                AddOutParameter("@CountRecord", SqlDbType.NVarChar, 2000)
            End If


            FillDataSet(ds, "Import", strDbType)

            Return ds
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region

End Class
