Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Oracle.DataAccess.Client

Partial Public Class DalCommonMaster
    Inherits DALBase

    Public Function UpdateBulkEmployee(ByVal intEmpId As Integer, ByVal strColnNme As String, ByVal strFldName As Object, Optional ByVal strColLstName As String = "", Optional ByVal strLastNm As String = "", Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            Dim strUpperType As String = strDbType.ToUpper
            Dim strPrefix As String = If(strUpperType = "SQL" OrElse strUpperType = "ACCESS", "@", ":")
            Dim bIsDate As Boolean = False
            If strColLstName = "" Then

                If strColnNme = "birth_date" Or strColnNme = "join_date" Or strColnNme = "confirm_date" Or strColnNme = "resig_date" Or strColnNme = "left_date" Or strColnNme = "Marriage_Date" Or strColnNme = "retire_date" Then
                    bIsDate = True
                End If
                SQL = "Update  employees Set " & QuoteColumnName(strColnNme, strDbType) & " = " & strPrefix & "fldvalue where employee_id =" & intEmpId
            ElseIf strColLstName <> String.Empty Then
                SQL = "Update  employees Set " & QuoteColumnName(strColnNme, strDbType) & " = " & strPrefix & "fldvalue , " & QuoteColumnName(strColLstName, strDbType) & " = " & strPrefix & "lastvalue where employee_id =" & intEmpId

            End If
            InitializeCommand(strDbType)
            If bIsDate Then
                If strUpperType = "SQL" Then
                    AddParameter("@fldvalue", SqlDbType.DateTime, 16, Convert.ToDateTime(strFldName).Date)
                ElseIf strUpperType = "ACCESS" Then
                    AddParameter("@fldvalue", OleDbType.Date, 16, Convert.ToDateTime(strFldName))
                Else
                    AddParameter(":fldvalue", OracleDbType.Date, 16, Convert.ToDateTime(strFldName).Date, ParameterDirection.Input)
                End If
            Else
                AddTextParameter(strPrefix & "fldvalue", Convert.ToString(strFldName), strDbType)
                If strColLstName <> String.Empty Then
                    AddTextParameter(strPrefix & "lastvalue", strLastNm, strDbType)
                End If
            End If
            Return ExecuteStoredProcedure(strDbType)


        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Private Function QuoteColumnName(ByVal strName As String, ByVal strDbType As String) As String
        If strDbType.ToUpper = "SQL" OrElse strDbType.ToUpper = "ACCESS" Then
            Return "[" & strName.Replace("]", "]]") & "]"
        End If
        If Not System.Text.RegularExpressions.Regex.IsMatch(strName, "^[A-Za-z][A-Za-z0-9_$#]*$") Then
            Throw New ArgumentException("Invalid column name: " & strName)
        End If
        Return strName
    End Function
    Private Sub AddTextParameter(ByVal strName As String, ByVal strValue As String, ByVal strDbType As String)
        Dim intSize As Integer = Math.Max(1, If(strValue Is Nothing, 0, strValue.Length))
        If strDbType.ToUpper = "SQL" Then
            AddParameter(strName, SqlDbType.VarChar, intSize, strValue)
        ElseIf strDbType.ToUpper = "ACCESS" Then
            AddParameter(strName, OleDbType.VarChar, intSize, strValue)
        Else
            AddParameter(strName, OracleDbType.Varchar2, intSize, strValue, ParameterDirection.Input)
        End If
    End Sub
    Public Function Execute_StoredProcedure(ByVal intReportID As Integer, ByVal dtApplyFrom As Date, ByVal strSaticTable As String, Optional ByVal strDbType As String = "SQL") As Integer
        Try
            If strDbType.ToUpper = "SQL" Then
                SQL = "exec sp_ReportGroupEmpTra  @report_groupid,@withdate"


                InitializeCommand("SQL")
                AddParameter("@report_groupid", SqlDbType.Int, 32, intReportID)
                AddParameter("@withdate", SqlDbType.DateTime, 16, dtApplyFrom)
            ElseIf strDbType.ToUpper = "ACCESS" Then
                Return BRILEVO.DalModuleFunction.sp_ReportGroupEmpTra(BRILEVO.DalModuleFunction.strConstring, intReportID, dtApplyFrom, strDbType)


            Else
                Dim strWithDate As String

                strWithDate = dtApplyFrom.Day & "-" & dtApplyFrom.Month.ToString & "-" & dtApplyFrom.Year.ToString
                SQL = "sp_ReportGroupEmpTra"

                InitializeCommand(strDbType)
                AddParameter("@report_groupid", OracleDbType.Int32, 32, intReportID, ParameterDirection.Input)


                AddParameter("@withdate", OracleDbType.Date, 16, dtApplyFrom.Date, ParameterDirection.Input)



            End If
            Return ExecuteStoredProcedure(strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function





    Public Function Execute_StoredProcedure(ByVal dt_Start As Date, ByVal dt_End As Date, ByVal strEmpId As String, Optional ByVal strDbtype As String = "SQL") As Boolean
        Dim strStartDate As String
        Dim strEndDate As String
        Try

            If strDbtype.ToUpper = "SQL" Then
                'To delete the punch data of selected employees
                If strMasterTag.ToUpper = "DELETE_PUNCH" Then
                    SQL = "exec sp_delete_punch @dt_Start,@dt_End, @strEmpId"
                    InitializeCommand(strDbtype)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                    AddParameter("@strEmpId", SqlDbType.VarChar, 100, strEmpId)
                ElseIf strMasterTag.ToUpper = "DELETE_PUNCH_STU" Then
                    SQL = "exec sp_delete_punch_stu @dt_Start,@dt_End, @strEmpId"
                    InitializeCommand(strDbtype)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                    AddParameter("@strEmpId", SqlDbType.VarChar, 100, strEmpId)
                    'To delete the punch data of selected students
                ElseIf strMasterTag.ToUpper = "DELETE_STU_ATTENDANCE" Then
                    SQL = "exec sp_DeleteStu_Attendance @dt_Start,@dt_End, @strEmpId"
                    InitializeCommand(strDbtype)
                    AddParameter("@dt_Start", SqlDbType.DateTime, 16, dt_Start)
                    AddParameter("@dt_End", SqlDbType.DateTime, 16, dt_End)
                    AddParameter("@strEmpId", SqlDbType.VarChar, 100, strEmpId)

                End If

            ElseIf strDbtype.ToUpper = "ACCESS" Then
                Dim strQryArr(1) As String
                strQryArr(0) = "delete    from Tran_DeviceAttRec   where emp_id in(select * from " & strEmpId & " ) and  cdate(format(Att_PunchRecDate,'yyyy/MM/dd'))  between cdate( format('" & dt_Start & "','yyyy/MM/dd'))  and cdate( format('" & dt_End & "','yyyy/MM/dd'))"
                strQryArr(1) = "drop table " & strEmpId & ""
                Return BRILEVO.DalModuleFunction.Insert_Multiple_Tran(BRILEVO.DalModuleFunction.strConstring, strQryArr, "ACCESS")
            Else

                strStartDate = String.Empty
                strEndDate = String.Empty
                strStartDate = dt_Start.Day.ToString & "-" & dt_Start.Month.ToString & "-" & dt_Start.Year.ToString
                strEndDate = dt_End.Day.ToString & "-" & dt_End.Month.ToString & "-" & dt_End.Year.ToString

                If strMasterTag.ToUpper = "DELETE_PUNCH" Then
                    SQL = "sp_delete_punch"
                    InitializeCommand(strDbtype)
                    AddParameter(":strdtStart", OracleDbType.Date, 32, strStartDate, ParameterDirection.Input)
                    AddParameter(":strdtEnd", OracleDbType.Date, 32, strEndDate, ParameterDirection.Input)
                    AddParameter(":strEmpId", OracleDbType.Varchar2, 100, strEmpId, ParameterDirection.Input)

                End If
            End If

            Return ExecuteStoredProcedure(strDbtype)


        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Overloads Function Execute_AutoReportCaller(ByVal intReportGroupID As Integer, ByVal dtApplyFrom As Date, ByVal strCaller As String, ByVal strTag As String, Optional ByVal strDbType As String = "SQL") As DataSet
        Dim dsRepGrpTra As DataSet
        Try
            dsRepGrpTra = New DataSet
            If strDbType.ToUpper = "SQL" Then
                Select Case strCaller.ToLower.Trim
                    Case "reportgrouptra"
                        SQL = "exec sp_AutoReportMailer  @withdate,@report_groupid,@caller,@tag"
                        InitializeCommand("SQL")
                        AddParameter("@withdate", SqlDbType.DateTime, 16, dtApplyFrom)
                        AddParameter("@report_groupid", SqlDbType.Int, 32, intReportGroupID)
                        AddParameter("@caller", SqlDbType.VarChar, 100, strCaller)
                        AddParameter("@tag", SqlDbType.VarChar, 100, strTag)

                    Case "getemp"

                        SQL = "exec sp_AutoReportMailer  @withdate,@report_groupid,@caller,@tag"
                        InitializeCommand("SQL")
                        AddParameter("@withdate", SqlDbType.DateTime, 16, dtApplyFrom)
                        AddParameter("@report_groupid", SqlDbType.Int, 32, intReportGroupID)
                        AddParameter("@caller", SqlDbType.VarChar, 100, strCaller)
                        AddParameter("@tag", SqlDbType.VarChar, 100, strTag)


                    Case "reportgroup"
                        SQL = "exec sp_getReportGroup @reportgroupid"
                        InitializeCommand("SQL")
                        AddParameter("@reportgroupid", SqlDbType.Int, 32, intReportGroupID)
                    Case "reportmaster"
                        SQL = "exec sp_getReportMaster"
                End Select
            ElseIf strDbType.ToUpper = "ACCESS" Then
                Select Case strCaller.ToLower.Trim
                    Case "reportgrouptra"
                        SQL = "exec sp_AutoReportMailer  @withdate,@report_groupid,@caller,@tag"
                        InitializeCommand("SQL")
                        AddParameter("@withdate", SqlDbType.DateTime, 16, dtApplyFrom)
                        AddParameter("@report_groupid", SqlDbType.Int, 32, intReportGroupID)
                        AddParameter("@caller", SqlDbType.VarChar, 100, strCaller)
                        AddParameter("@tag", SqlDbType.VarChar, 100, strTag)

                    Case "getemp"

                        SQL = "exec sp_AutoReportMailer  @withdate,@report_groupid,@caller,@tag"
                        InitializeCommand("SQL")
                        AddParameter("@withdate", SqlDbType.DateTime, 16, dtApplyFrom)
                        AddParameter("@report_groupid", SqlDbType.Int, 32, intReportGroupID)
                        AddParameter("@caller", SqlDbType.VarChar, 100, strCaller)
                        AddParameter("@tag", SqlDbType.VarChar, 100, strTag)
                    Case "reportgroup"

                        Return BRILEVO.DalModuleFunction.sp_getReportGroup(BRILEVO.DalModuleFunction.strConstring, intReportGroupID, dtApplyFrom, strCaller, strTag, strDbType)
                    Case "reportmaster"
                        SQL = "select distinct a.sno,a.id as report_id,a.header_id ,trim(a.report_name) as report_name ,trim(a.header) as header ,a.caller_id, a.daily as daily,  a.weekly as weekly, a.monthly   as monthly,  a.yearly  as yearly  from Report_Master a  order by a.id"
                End Select
            Else
                Select Case strCaller.ToLower.Trim
                    Case "reportgrouptra"
                        SQL = "exec sp_AutoReportMailer  @withdate,@report_groupid,@caller,@tag"
                        InitializeCommand("SQL")
                        AddParameter("@withdate", SqlDbType.DateTime, 16, dtApplyFrom)
                        AddParameter("@report_groupid", SqlDbType.Int, 32, intReportGroupID)
                        AddParameter("@caller", SqlDbType.VarChar, 100, strCaller)
                        AddParameter("@tag", SqlDbType.VarChar, 100, strTag)
                    Case "getemp"

                        SQL = "exec sp_AutoReportMailer  @withdate,@report_groupid,@caller,@tag"
                        InitializeCommand("SQL")
                        AddParameter("@withdate", SqlDbType.DateTime, 16, dtApplyFrom)
                        AddParameter("@report_groupid", SqlDbType.Int, 32, intReportGroupID)
                        AddParameter("@caller", SqlDbType.VarChar, 100, strCaller)
                        AddParameter("@tag", SqlDbType.VarChar, 100, strTag)
                    Case "reportgroup"


                        SQL = "sp_getReportGroup"

                        InitializeCommand("ORACLE")

                        AddParameter("intReportGroupID", OracleDbType.Int32, 32, intReportGroupID, ParameterDirection.Input)

                        AddParameter("strCur", OracleDbType.RefCursor, ParameterDirection.Output)

                    Case "reportmaster"
                        SQL = "select distinct a.sno,a.id as report_id,a.header_id ,trim(a.report_name) as report_name ,trim(a.header) as header ,a.caller_id, a.daily as daily,  a.weekly as weekly, a.monthly   as monthly,  a.yearly  as yearly  from Report_Master a  order by a.id"
                End Select
            End If


            FillDataSet(dsRepGrpTra, "ReportGroupTra" & intReportGroupID.ToString, strDbType)

            Return dsRepGrpTra


        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function Execute_SetStatus(ByVal intReportGroupID As Integer, ByVal withdate As Date, Optional ByVal strDbType As String = "SQL") As Integer
        Try

            SQL = "exec sp_setstatus @report_groupid,@withdate"

            InitializeCommand("SQL")
            AddParameter("@report_groupid", SqlDbType.Int, 32, intReportGroupID)
            AddParameter("@withdate", SqlDbType.DateTime, 16, withdate)


            Return ExecuteStoredProcedure("SQL")


        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Overloads Function BulkInsert_tran_Without_KeepIdentity(ByRef oDataTable As DataTable, ByVal TableName As String, ByVal strQry As String) As Boolean


        Using sqlConnection As New SqlClient.SqlConnection(Connection.ConnectionString)

            sqlConnection.Open()

            Using sqlTransaction As SqlTransaction = sqlConnection.BeginTransaction
                Dim sqlCmd As SqlCommand
                Dim sqlCmdParam As SqlCommand

                Dim irowsCount As Long
                Dim irowsCountAftr As Long
                sqlTransaction.Save("PositionBeforeDeletingData")

                sqlCmdParam = New SqlCommand("SELECT COUNT(*) FROM " & TableName & ";", sqlConnection)
                sqlCmdParam.Transaction = sqlTransaction
                irowsCount = Convert.ToInt32(sqlCmdParam.ExecuteScalar())

                sqlCmd = New SqlCommand(strQry, sqlConnection)
                sqlCmd.Transaction = sqlTransaction
                sqlCmd.ExecuteNonQuery()
                Using oSqlBulkCopy As New SqlClient.SqlBulkCopy(sqlConnection, SqlBulkCopyOptions.Default, sqlTransaction)

                    oSqlBulkCopy.DestinationTableName = TableName
                    Try
                        oSqlBulkCopy.WriteToServer(oDataTable)

                        oSqlBulkCopy.Close()
                        sqlTransaction.Commit()
                        irowsCountAftr = Convert.ToInt32(sqlCmdParam.ExecuteScalar())

                        Return True

                    Catch ex As Exception
                        sqlTransaction.Rollback("PositionBeforeDeletingData")

                        Return False
                    Finally
                        sqlTransaction.Dispose()
                    End Try

                End Using
            End Using
        End Using
    End Function
    Public Sub ExecuteQuery(ByVal strQuery As String, Optional ByVal strDbtype As String = "SQL")
        Try
            SQL = strQuery
            InitializeCommand(strDbtype)
            ExecuteStoredProcedure(strDbtype)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub
    Public Function IsExistsScheduler(ByVal type As String, Optional ByVal strDbtype As String = "SQL") As Boolean
        Try
            Dim tbSchedulerType As New DataTable
            If strDbtype.ToUpper = "SQL" Then

                SQL = "select * from scheduler_master where type =@type"
                InitializeCommand(strDbtype)
                AddParameter("@type", SqlDbType.VarChar, 50, type)


            ElseIf strDbtype.ToUpper = "ACCESS" Then
                SQL = "select * from scheduler_master where type =@type"
                InitializeCommand(strDbtype)
                AddParameter("@type", OleDbType.Char, 50, type)
            Else

                SQL = "select * from scheduler_master where type =:type"
                InitializeCommand(strDbtype)
                AddParameter(":type", OracleDbType.Varchar2, 50, type, ParameterDirection.Input)
            End If

            FillDataTable(tbSchedulerType, strDbtype)
            If tbSchedulerType.Rows.Count = 0 Then

                Return False
            Else


                Return True

            End If


        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    Public Function Execute_Multiple_Tran(ByVal stQuery() As String, Optional ByVal strDbType As String = "ACCESS") As Boolean
        Try
            Return (BRILEVO.DalModuleFunction.Insert_Multiple_Tran(BRILEVO.DalModuleFunction.strConstring, stQuery, strDbType))
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function Execute_DML_Qry(ByVal strSql As String, Optional ByVal strDbType As String = "SQL") As Boolean
        Dim bRet As Boolean = False
        Try
            SQL = strSql
            InitializeCommand(strDbType)
            bRet = System.Convert.ToBoolean(ExecuteStoredProcedure(strDbType))

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return bRet


    End Function
End Class
