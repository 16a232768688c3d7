' Validates each row of an imported leave sheet against the database, writes the problems it finds
' into a matching result table, and returns whether every row passed. One connection is picked
' from the database type string: "SQL", "ACCESS", or any other value for Oracle. It is opened
' once, used for a MAX(ID) query that seeds a prospective entry ID, reused for every per-row
' lookup, and closed at the end or in the outer catch. For each row the dates and duration are
' parsed first, then the employee, leave assignment, negative-balance flag and approver are looked
' up, and finally func_ValidationsForEmpLeaveEntryImport applies the remaining checks. Sheet rows
' are matched to result rows only by position through i_pickOnce, so dt_IncorrectRecords needs
' "Errors" and "Error In Column" columns and must line up with the sheet.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Oracle.DataAccess.Client
Partial Public Class DalCommonMaster
    Inherits DALBase

    ''' <summary>
    ''' Reads only the first table of ds_ExlData and uses item positions 1 to 8 of each row; item 0
    ''' is never read. dt_IncorrectRecords is both input and output: its rows receive the error
    ''' text, and when its row count differs from the sheet's, the sheet rows are copied into it as
    ''' the loop goes. The numbers written to "Error In Column" match the item positions read, so 1
    ''' is employee code, 2 leave code, 5 duration type and 6 approver.
    ''' </summary>
    Public Function func_ValidateLeaveEntry(ByVal ds_ExlData As DataSet, ByVal pstrDatabaseType As String, ByRef pErrorMessage As String, ByRef dt_IncorrectRecords As DataTable) As Boolean
        ' Starts True and is set False by any recorded row error or by an exception, so the result
        ' is True only when every row got through every check.
        Dim blnAllOK As Boolean

        Try
            Dim blnRowOK As Boolean = True
            Dim blnIncorrectResultFlag As Boolean
            Dim sqlcomm As SqlCommand
            Dim accesscomm As OleDbCommand
            Dim oraComm As OracleCommand
            Dim accessAdapter As OleDbDataAdapter
            Dim sqlAdapter As SqlDataAdapter
            Dim int_EmpId As Integer
            Dim int_Leavegrp As Integer
            Dim int_LeaveId As Integer
            Dim int_ApprovedById As Integer
            Dim dec_BalLeave As Decimal
            Dim dtm_FromDate As Date
            Dim dtm_ToDate As Date
            Dim dt_CheckEmp As New DataTable
            Dim strLeaveDur As String
            Dim strEmpCode As String
            Dim strEmpLeaveCode As String
            Dim strISODCompOff As String
            Dim strLeaveDurType As String
            Dim strApprover As String
            Dim strtag_approver As String
            Dim strReasonOfleave As String
            Dim strErrorInCol As String
            Dim strFromDate As String
            Dim strToDate As String
            Dim strFromate() As String

            Dim i_pickOnce As Integer
            Dim i_maxId As Integer
            Dim i_recCount As Integer
            Dim dDays As Decimal
            Dim str_applyleavebal As String
            Dim str_LastError As String
            Dim bolNeg_yesorno As String
            Dim odt_chkdata As DataRow

            ' Exact formats tried in order under the invariant culture: two-digit day and month
            ' with slashes, one- or two-digit day and month with slashes, or two-digit day and
            ' month with dashes.
            strFromate = {"dd/MM/yyyy", "d/M/yyyy", "dd-MM-yyyy"}
            blnIncorrectResultFlag = False
            i_pickOnce = 0
            blnAllOK = True

            ' The type string is trimmed and uppercased, so "sql " also picks SqlClient; any value
            ' other than SQL or ACCESS falls through to the Oracle branch.
            If pstrDatabaseType.Trim().ToUpper = "SQL" Then
                sqlcomm = New SqlCommand
                Connection.Open()
                sqlcomm.Connection = Connection
                sqlcomm.CommandText = "SELECT MAX(ID) FROM emp_leave_entry "

                ' MAX(ID) on an empty table returns DBNull, which is treated as 0; otherwise the
                ' query runs a second time to read the value.
                If sqlcomm.ExecuteScalar Is DBNull.Value Then
                    i_maxId = 0
                Else
                    i_maxId = CInt(sqlcomm.ExecuteScalar)
                End If
            ElseIf pstrDatabaseType.Trim().ToUpper = "ACCESS" Then
                accesscomm = New OleDb.OleDbCommand
                AccessConnection.Open()
                accesscomm.Connection = AccessConnection

                accesscomm.CommandText = "SELECT MAX(ID) FROM emp_leave_entry "

                If accesscomm.ExecuteScalar Is DBNull.Value Then
                    i_maxId = 0
                Else
                    i_maxId = CInt(accesscomm.ExecuteScalar)
                End If
            Else
                oraComm = New OracleCommand
                OraConnection.Open()
                oraComm.Connection = OraConnection

                oraComm.CommandText = "SELECT MAX(ID) FROM emp_leave_entry "

                If oraComm.ExecuteScalar Is DBNull.Value Then
                    i_maxId = 0
                Else
                    i_maxId = CInt(oraComm.ExecuteScalar)
                End If

            End If

            ' The first row that reaches the final validation is given the next ID after the
            ' current maximum, e.g. MAX(ID) of 41 gives 42, then 43 for the next row that gets
            ' that far.
            i_recCount = i_maxId + 1

            ' A count mismatch is taken to mean dt_IncorrectRecords does not already hold the
            ' sheet rows, so each sheet row is appended to it on arrival. Error text is then
            ' written at index i_pickOnce, which is that row's position when the table started
            ' empty.
            If ds_ExlData.Tables(0).Rows.Count <> dt_IncorrectRecords.Rows.Count Then
                blnIncorrectResultFlag = True
            End If


            ' Every exit from an iteration, including both Continue For paths, adds 1 to
            ' i_pickOnce, so the result row index stays in step with the sheet row.
            For Each odt_chkdata In ds_ExlData.Tables(0).Rows
                If blnIncorrectResultFlag = True Then
                    dt_IncorrectRecords.Rows.Add(odt_chkdata.ItemArray())
                End If
                ' Every per-row value is reset here so nothing found for an earlier row can carry
                ' into this one, e.g. a leave ID or balance left over from a previous employee.
                blnRowOK = True
                str_applyleavebal = ""
                str_LastError = ""
                dt_CheckEmp.Clear()
                int_EmpId = 0
                int_Leavegrp = 0
                int_LeaveId = 0
                dtm_FromDate = Nothing
                dtm_ToDate = Nothing
                strLeaveDur = Nothing
                dDays = Nothing
                strISODCompOff = Nothing
                strReasonOfleave = Nothing
                strEmpCode = Nothing
                strEmpLeaveCode = Nothing
                strLeaveDurType = Nothing
                strFromDate = Nothing
                strToDate = Nothing
                strApprover = Nothing

                ' Columns are read by position, and ToString turns a DBNull cell into an empty
                ' string, so the string fields are never Nothing after this.
                strEmpCode = odt_chkdata.Item(1).ToString()
                strEmpLeaveCode = odt_chkdata.Item(2).ToString()
                ' Only the first 10 characters are kept, which drops any time part after a date
                ' written as dd/MM/yyyy. A value shorter than 10 characters is kept whole.
                strFromDate = Microsoft.VisualBasic.Left(odt_chkdata.Item(3).ToString(), 10)
                strToDate = Microsoft.VisualBasic.Left(odt_chkdata.Item(4).ToString(), 10)
                strLeaveDurType = odt_chkdata.Item(5).ToString()
                strApprover = odt_chkdata.Item(6).ToString()
                strISODCompOff = odt_chkdata.Item(7).ToString()
                strReasonOfleave = odt_chkdata.Item(8).ToString()
                strErrorInCol = ""
                pErrorMessage = ""
                strtag_approver = ""
                int_ApprovedById = -1
                bolNeg_yesorno = ""
                dec_BalLeave = Nothing
                ' The TryParseExact results are ignored; a date that matches none of the formats
                ' is left as Date's default value (MinValue), and the checks below still run with
                ' it.
                DateTime.TryParseExact(strFromDate, strFromate, System.Globalization.DateTimeFormatInfo.InvariantInfo, Globalization.DateTimeStyles.None, dtm_FromDate)
                DateTime.TryParseExact(strToDate, strFromate, System.Globalization.DateTimeFormatInfo.InvariantInfo, Globalization.DateTimeStyles.None, dtm_ToDate)
                strLeaveDur = strLeaveDurType
                ' The duration type is uppercased but not trimmed. Full day counts both ends
                ' inclusively: a From date two days before the To date gives DateDiff 2, plus 1,
                ' so 3 days. A type that matches none of the three cases leaves dDays at 0.
                If strLeaveDurType.ToUpper = "FULL DAY" Then
                    dDays = DateDiff(DateInterval.Day, dtm_FromDate, dtm_ToDate) + 1
                ElseIf strLeaveDurType.ToUpper = "HALF DAY" Then
                    ' Half and quarter days must start and end on the same date; the empty branch
                    ' means the dates passed.
                    If dtm_FromDate = dtm_ToDate Then

                    Else
                        blnAllOK = False
                        pErrorMessage = "Wrong duration entry"
                        ' Error recording pattern used for every check: an empty Errors cell gets
                        ' the message and the column number. Otherwise the message is appended
                        ' with ", " only if that text is not already there. E.g. a duration error
                        ' then a missing approver gives Errors "Wrong duration entry, Approved by
                        ' is Required!" and Error In Column "5, 6".
                        If dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors").ToString = "" Then
                            dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors") = pErrorMessage
                            dt_IncorrectRecords.Rows(i_pickOnce).Item("Error In Column") = 5
                        ElseIf dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors").ToString.Contains(pErrorMessage) = False Then
                            dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors") &= ", " & pErrorMessage
                            dt_IncorrectRecords.Rows(i_pickOnce).Item("Error In Column") &= ", " & "5"
                        End If
                    End If
                    ' dDays is set to 0.5 even when the dates differed and an error was recorded,
                    ' so the final validation still gets a duration.
                    dDays = 0.5
                ElseIf strLeaveDurType.ToUpper = "QTR DAY" Then
                    If dtm_FromDate = dtm_ToDate Then

                    Else
                        blnAllOK = False
                        pErrorMessage = "Wrong duration entry"
                        If dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors").ToString = "" Then
                            dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors") = pErrorMessage
                            dt_IncorrectRecords.Rows(i_pickOnce).Item("Error In Column") = 5
                        ElseIf dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors").ToString.Contains(pErrorMessage) = False Then
                            dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors") &= ", " & pErrorMessage
                            dt_IncorrectRecords.Rows(i_pickOnce).Item("Error In Column") &= ", " & "5"
                        End If
                    End If
                    ' Same rule as the half-day case, with a quarter of a day.
                    dDays = 0.25
                End If
                ' Lookup failures are caught and recorded against the row. The row then skips the
                ' final validation call.
                Try
                    ' A fresh table per row, so rows filled for the previous employee cannot be
                    ' read as this employee's match.
                    dt_CheckEmp = New DataTable
                    If pstrDatabaseType.Trim().ToUpper = "SQL" Then
                        sqlcomm.Parameters.Clear()
                        ' The employee code is passed as a parameter. Only the first returned row
                        ' is used if several employees share the code.
                        sqlcomm.CommandText = "SELECT EMPLOYEE_ID,LEAVE_GROUP FROM employees WHERE employee_code = @EmpCode "
                        sqlcomm.Parameters.AddWithValue("@EmpCode", strEmpCode)
                        sqlAdapter = New SqlDataAdapter(sqlcomm)
                        sqlAdapter.Fill(dt_CheckEmp)
                        If dt_CheckEmp.Rows.Count > 0 Then
                            int_EmpId = dt_CheckEmp.Rows(0).Item(0)
                            int_Leavegrp = dt_CheckEmp.Rows(0).Item(1)
                            ' An OD row skips the assignment lookup and uses leave group 0 with
                            ' leave ID 1006. No balance or NEGATIVE_ALWD is read, so
                            ' bolNeg_yesorno stays "" and dec_BalLeave stays 0.
                            If strEmpLeaveCode.ToUpper = "OD" Then
                                int_Leavegrp = 0
                                int_LeaveId = 1006 'for OD the default leave id is 1006
                            Else
                                sqlcomm.Parameters.Clear()
                                ' Employee ID and leave group are integers put straight into the
                                ' text, and the leave's display name goes in through a parameter
                                ' in upper case. This finds the leave only if it is assigned to
                                ' this employee under their own group.
                                sqlcomm.CommandText = "SELECT LEAVE_ID,balance FROM EMP_LEAVE A, emp_common_master B WHERE A.leave_id=B.ID AND A.EMPLOYEE_ID = " & int_EmpId & "  " & _
                                                      "AND  A.LEAVE_GROUP = " & int_Leavegrp & " AND B.disp_name = @DispName "
                                sqlcomm.Parameters.AddWithValue("@DispName", strEmpLeaveCode.ToUpper())
                                dt_CheckEmp = New DataTable
                                sqlAdapter = New SqlDataAdapter(sqlcomm)
                                sqlAdapter.Fill(dt_CheckEmp)
                                If dt_CheckEmp.Rows.Count > 0 Then
                                    int_LeaveId = dt_CheckEmp.Rows(0).Item(0)
                                    dec_BalLeave = dt_CheckEmp.Rows(0).Item(1)
                                End If
                                ' int_LeaveId stays 0 when no assignment row came back, so greater
                                ' than 0 means the leave was found.
                                If int_LeaveId > 0 Then
                                    sqlcomm.Parameters.Clear()
                                    ' Reads whether the group allows a negative balance for this
                                    ' leave. The value is kept as a string for the final
                                    ' validation.
                                    sqlcomm.CommandText = "SELECT NEGATIVE_ALWD FROM LEAVEGROUP_MASTER WHERE ID=" & int_Leavegrp & " AND LEAVE_ID= " & int_LeaveId & "  "
                                    bolNeg_yesorno = sqlcomm.ExecuteScalar
                                Else
                                    ' A missing leave assignment is recorded against column 2, but
                                    ' the row still goes on to the approver check and the final
                                    ' validation.
                                    blnAllOK = False
                                    pErrorMessage = "This leave is not assigned to this employee"
                                    If dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors").ToString = "" Then
                                        dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors") = pErrorMessage
                                        dt_IncorrectRecords.Rows(i_pickOnce).Item("Error In Column") = 2
                                    ElseIf dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors").ToString.Contains(pErrorMessage) = False Then
                                        dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors") &= ", " & pErrorMessage
                                        dt_IncorrectRecords.Rows(i_pickOnce).Item("Error In Column") &= ", " & "2"
                                    End If
                                End If
                            End If
                        Else
                            ' An unknown employee is the one lookup failure that ends the row
                            ' early: approver and final checks are skipped, and i_recCount does
                            ' not move.
                            blnAllOK = False
                            pErrorMessage = "No records found for this employee code - " & strEmpCode
                            If dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors").ToString = "" Then
                                dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors") = pErrorMessage
                                dt_IncorrectRecords.Rows(i_pickOnce).Item("Error In Column") = 1
                            ElseIf dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors").ToString.Contains(pErrorMessage) = False Then
                                dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors") &= ", " & pErrorMessage
                                dt_IncorrectRecords.Rows(i_pickOnce).Item("Error In Column") &= ", " & "1"
                            End If

                            i_pickOnce += 1

                            Continue For
                        End If
                        ' An empty or all-space approver is an error of its own ("Approved by is
                        ' Required!"). Otherwise the name must match an EMP_COMMON_MASTER entry
                        ' tagged LEAVE_APPROVAL.
                        If Not String.IsNullOrEmpty(strApprover.Trim()) Then
                            strtag_approver = "A"
                            sqlcomm.Parameters.Clear()
                            sqlcomm.CommandText = "SELECT ID FROM EMP_COMMON_MASTER WHERE TAG_TYPE = 'LEAVE_APPROVAL' AND NAME = @Approver "
                            sqlcomm.Parameters.AddWithValue("@Approver", strApprover)
                            ' When no approver matches, ExecuteScalar returns Nothing, which
                            ' converts to 0 here and is caught by the check below; a DBNull ID
                            ' would throw instead and be handled by the catch.
                            int_ApprovedById = sqlcomm.ExecuteScalar()
                            If int_ApprovedById <= 0 Or int_ApprovedById = 0 Then
                                blnAllOK = False
                                pErrorMessage = "No records found for this approver - " & strApprover
                                If dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors").ToString = "" Then
                                    dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors") = pErrorMessage
                                    dt_IncorrectRecords.Rows(i_pickOnce).Item("Error In Column") = 6
                                ElseIf dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors").ToString.Contains(pErrorMessage) = False Then
                                    dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors") &= ", " & pErrorMessage
                                    dt_IncorrectRecords.Rows(i_pickOnce).Item("Error In Column") &= ", " & "6"
                                End If
                                ' On failure the approver tag and ID go back to their "none"
                                ' values of "" and -1 before they reach the final validation.
                                strtag_approver = ""
                                int_ApprovedById = -1
                            End If
                        Else
                            blnAllOK = False
                            strtag_approver = ""
                            int_ApprovedById = -1
                            pErrorMessage = "Approved by is Required!"
                            If dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors").ToString = "" Then
                                dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors") = pErrorMessage
                                dt_IncorrectRecords.Rows(i_pickOnce).Item("Error In Column") = 6
                            ElseIf dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors").ToString.Contains(pErrorMessage) = False Then
                                dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors") &= ", " & pErrorMessage
                                dt_IncorrectRecords.Rows(i_pickOnce).Item("Error In Column") &= ", " & "6"
                            End If
                        End If
                    ElseIf pstrDatabaseType.Trim().ToUpper = "ACCESS" Then
                        ' OleDb uses positional ? markers. The parameter names are not matched to
                        ' the text, so parameters must be added in the same order as the markers.
                        accesscomm.Parameters.Clear()
                        accesscomm.CommandText = "SELECT EMPLOYEE_ID,LEAVE_GROUP FROM employees WHERE employee_code = ? "
                        accesscomm.Parameters.AddWithValue("@EmpCode", strEmpCode)
                        accessAdapter = New OleDbDataAdapter(accesscomm)
                        accessAdapter.Fill(dt_CheckEmp)
                        If dt_CheckEmp.Rows.Count > 0 Then
                            int_EmpId = dt_CheckEmp.Rows(0).Item(0)
                            int_Leavegrp = dt_CheckEmp.Rows(0).Item(1)
                            If strEmpLeaveCode.ToUpper = "OD" Then
                                int_Leavegrp = 0
                                int_LeaveId = 1006 'for OD the default leave id is 1006
                            Else
                                accesscomm.Parameters.Clear()
                                ' Same assignment lookup as the SQL branch, with the display name
                                ' bound to the single ? marker.
                                accesscomm.CommandText = "SELECT LEAVE_ID,balance FROM EMP_LEAVE A, emp_common_master B WHERE A.leave_id=B.ID AND A.EMPLOYEE_ID = " & int_EmpId & "  " & _
                                                          "AND  A.LEAVE_GROUP = " & int_Leavegrp & " AND B.disp_name = ? "
                                accesscomm.Parameters.AddWithValue("@DispName", strEmpLeaveCode.ToUpper())
                                dt_CheckEmp = New DataTable
                                accessAdapter = New OleDbDataAdapter(accesscomm)
                                accessAdapter.Fill(dt_CheckEmp)
                                If dt_CheckEmp.Rows.Count > 0 Then
                                    int_LeaveId = dt_CheckEmp.Rows(0).Item(0)
                                    dec_BalLeave = dt_CheckEmp.Rows(0).Item(1)
                                End If
                                If int_LeaveId > 0 Then
                                    accesscomm.Parameters.Clear()
                                    accesscomm.CommandText = "SELECT NEGATIVE_ALWD FROM LEAVEGROUP_MASTER WHERE ID=" & int_Leavegrp & " AND LEAVE_ID= " & int_LeaveId & "  "
                                    ' No matching LEAVEGROUP_MASTER row gives Nothing, which
                                    ' leaves the flag as an empty string.
                                    bolNeg_yesorno = accesscomm.ExecuteScalar
                                Else
                                    blnAllOK = False
                                    pErrorMessage = "This leave is not assigned to this employee"
                                    If dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors").ToString = "" Then
                                        dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors") = pErrorMessage
                                        dt_IncorrectRecords.Rows(i_pickOnce).Item("Error In Column") = 2
                                    ElseIf dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors").ToString.Contains(pErrorMessage) = False Then
                                        dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors") &= ", " & pErrorMessage
                                        dt_IncorrectRecords.Rows(i_pickOnce).Item("Error In Column") &= ", " & "2"
                                    End If
                                End If
                            End If

                        Else
                            ' As in the SQL branch, an unknown employee skips the rest of the row
                            ' without using up an entry ID.
                            blnAllOK = False
                            pErrorMessage = "No records found for this employee code - " & strEmpCode
                            If dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors").ToString = "" Then
                                dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors") = pErrorMessage
                                dt_IncorrectRecords.Rows(i_pickOnce).Item("Error In Column") = 1
                            ElseIf dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors").ToString.Contains(pErrorMessage) = False Then
                                dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors") &= ", " & pErrorMessage
                                dt_IncorrectRecords.Rows(i_pickOnce).Item("Error In Column") &= ", " & "1"
                            End If

                            i_pickOnce += 1
                            Continue For
                        End If
                        If Not String.IsNullOrEmpty(strApprover.Trim()) Then
                            strtag_approver = "A"
                            accesscomm.Parameters.Clear()
                            accesscomm.CommandText = "SELECT ID FROM EMP_COMMON_MASTER WHERE TAG_TYPE = 'LEAVE_APPROVAL' AND NAME = ? "
                            accesscomm.Parameters.AddWithValue("@Approver", strApprover)
                            ' The Access branch checks for Nothing explicitly and runs the query a
                            ' second time to read the ID, so a missing approver becomes -1 rather
                            ' than 0.
                            If accesscomm.ExecuteScalar Is Nothing Then
                                int_ApprovedById = -1
                            Else
                                int_ApprovedById = Convert.ToInt32(accesscomm.ExecuteScalar.ToString)
                            End If
                            If int_ApprovedById <= 0 Or int_ApprovedById = 0 Then
                                blnAllOK = False
                                pErrorMessage = "No records found for this approver - " & strApprover
                                If dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors").ToString = "" Then
                                    dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors") = pErrorMessage
                                    dt_IncorrectRecords.Rows(i_pickOnce).Item("Error In Column") = 6
                                ElseIf dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors").ToString.Contains(pErrorMessage) = False Then
                                    dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors") &= ", " & pErrorMessage
                                    dt_IncorrectRecords.Rows(i_pickOnce).Item("Error In Column") &= ", " & "6"
                                End If
                                strtag_approver = ""
                                int_ApprovedById = -1
                            End If
                        Else
                            blnAllOK = False
                            strtag_approver = ""
                            int_ApprovedById = -1
                            pErrorMessage = "Approved by is Required!"
                            If dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors").ToString = "" Then
                                dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors") = pErrorMessage
                                dt_IncorrectRecords.Rows(i_pickOnce).Item("Error In Column") = 6
                            ElseIf dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors").ToString.Contains(pErrorMessage) = False Then
                                dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors") &= ", " & pErrorMessage
                                dt_IncorrectRecords.Rows(i_pickOnce).Item("Error In Column") &= ", " & "6"
                            End If
                        End If
                    End If
                Catch ex As Exception
                    ' Any exception from the lookups is recorded as the row's error text with no
                    ' column number. The row then moves on without calling the final validation.
                    blnAllOK = False
                    pErrorMessage = ex.Message
                    If dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors").ToString = "" Then
                        dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors") = pErrorMessage
                    ElseIf dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors").ToString.Contains(pErrorMessage) = False Then
                        dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors") &= ", " & pErrorMessage
                    End If
                    i_pickOnce += 1
                    Continue For
                End Try

                ' This call runs for every row whose employee was found and whose lookups completed, even if earlier checks
                ' already failed. i_recCount is passed as the prospective ID. After a False
                ' result, the message and column read back are recorded with the same
                ' de-duplication.
                If func_ValidationsForEmpLeaveEntryImport(i_recCount, int_EmpId, int_Leavegrp, int_LeaveId, dtm_FromDate, dtm_ToDate, strLeaveDur, dDays, strApprover, int_ApprovedById, str_LastError, pstrDatabaseType.ToUpper, strErrorInCol, bolNeg_yesorno, dec_BalLeave) = False Then
                    blnAllOK = False
                    pErrorMessage = str_LastError
                    If dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors").ToString = "" Then
                        dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors") = pErrorMessage
                        dt_IncorrectRecords.Rows(i_pickOnce).Item("Error In Column") = strErrorInCol
                    ElseIf dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors").ToString.Contains(pErrorMessage) = False Then
                        dt_IncorrectRecords.Rows(i_pickOnce).Item("Errors") &= ", " & pErrorMessage
                        dt_IncorrectRecords.Rows(i_pickOnce).Item("Error In Column") &= ", " & strErrorInCol
                    End If
                End If

                ' i_recCount advances only for rows that reached the final validation, so the IDs
                ' passed stay consecutive across the rows that get that far.
                i_recCount += 1
                i_pickOnce += 1
            Next
            ' The same type test as at the start picks which shared connection to close.
            If pstrDatabaseType.Trim().ToUpper = "SQL" Then
                Connection.Close()
            ElseIf pstrDatabaseType.Trim().ToUpper = "ACCESS" Then
                AccessConnection.Close()
            Else
                OraConnection.Close()
            End If
            ' Cleared after a normal finish, so any per-row message left from the loop is not
            ' returned; row details are only in dt_IncorrectRecords and the Boolean result.
            pErrorMessage = ""
        Catch ex As Exception
            ' An error outside the per-row try, such as a failed open, MAX(ID) query or result-row
            ' write, ends the whole run. Its message is returned and the result is False.
            pErrorMessage = ex.Message
            blnAllOK = False
            ' The type is checked for Nothing first because an exception from the first Trim call
            ' also lands here.
            If pstrDatabaseType IsNot Nothing Then
                If pstrDatabaseType.Trim().ToUpper = "SQL" Then
                    Connection.Close()
                ElseIf pstrDatabaseType.Trim().ToUpper = "ACCESS" Then
                    AccessConnection.Close()
                Else
                    OraConnection.Close()
                End If
            End If
        End Try
        ' False when any row got an error or the run stopped on an exception; check
        ' dt_IncorrectRecords for which rows failed and why.
        Return blnAllOK
    End Function
End Class
