Imports System.Data.SqlClient
Imports Oracle.DataAccess.Client
Imports System.Data.OleDb

Partial Public Class DalCommonMaster
    Inherits DALBase

    Public Function GetApprovelByName(ByVal Tag_Type As String, ByVal User_Type As String, ByVal Role_TYpe As String, ByVal Master_Id As Integer, Optional ByVal strDbType As String = "SQL") As DataSet
        Dim dtsToReturn As DataSet = Nothing
        Try
            dtsToReturn = New DataSet
            If strDbType.Trim.ToUpper = "SQL" Then
                SQL = "select * from tbl_ApprovelMaster where emp_userid=@Master_Id and Tag_Type=@TagType and User_Type=@UserType"
                InitializeCommand(strDbType)
                AddParameter("@Master_Id", SqlDbType.Int, 32, Master_Id)
                AddParameter("@TagType", SqlDbType.NVarChar, 100, Tag_Type)
                AddParameter("@UserType", SqlDbType.NVarChar, 100, User_Type)
            ElseIf strDbType.Trim.ToUpper = "ACCESS" Then
                SQL = "select * from tbl_ApprovelMaster where emp_userid=@Master_Id and Tag_Type=@TagType and User_Type=@UserType"
                InitializeCommand(strDbType)
                AddParameter("@Master_Id", OleDb.OleDbType.Integer, 32, Master_Id)
                AddParameter("@TagType", OleDb.OleDbType.Char, 100, Tag_Type)
                AddParameter("@UserType", OleDb.OleDbType.Char, 100, User_Type)
            Else
                SQL = "select * from tbl_ApprovelMaster where emp_userid=:Master_Id and Tag_Type=:TagType and User_Type=:UserType"
                InitializeCommand(strDbType)
                AddParameter(":Master_Id", OracleDbType.Int32, 32, Master_Id, ParameterDirection.Input)
                AddParameter(":TagType", OracleDbType.NVarchar2, 100, Tag_Type, ParameterDirection.Input)
                AddParameter(":UserType", OracleDbType.NVarchar2, 100, User_Type, ParameterDirection.Input)
            End If
            FillDataSet(dtsToReturn, "Master_info", strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return dtsToReturn
    End Function
    Public Function GetLogMaster(ByVal strMaster As String, ByVal dt_from As Date, ByVal dt_till As Date, ByVal ML_Parameter As String, Optional ByVal strTransction As String = "", Optional ByVal strUsr As String = "", Optional ByVal strDbType As String = "SQL") As DataSet

        Try
            Dim dtsToReturn As New DataSet
            dt_from = dt_from.AddHours(0).AddMinutes(0).AddSeconds(0).AddMilliseconds(0)
            dt_till = dt_till.AddHours(23).AddMinutes(59).AddSeconds(0).AddMilliseconds(0)
            If strMasterTag.ToUpper = "MASTER_LOG" Or strMasterTag.ToUpper = "TRANSACTION_LOG" Or strMasterTag.ToUpper = "USERWISE_LOG" Then
                SQL = "exec sp_Log_Detail @dt_from, @dt_to,@rep_type,@master, @parameter,@user,@transaction"
            End If

            InitializeCommand(strDbType)
            AddParameter("@dt_from", SqlDbType.DateTime, 16, dt_from)
            AddParameter("@dt_to", SqlDbType.DateTime, 16, dt_till)
            AddParameter("@rep_type", SqlDbType.NVarChar, 100, strMasterTag)
            AddParameter("@master", SqlDbType.NVarChar, 100, strMaster)
            AddParameter("@parameter", SqlDbType.NVarChar, 100, ML_Parameter)
            AddParameter("@user", SqlDbType.NVarChar, 100, strUsr)
            AddParameter("@transaction", SqlDbType.NVarChar, 100, strTransction)
            FillDataSet(dtsToReturn, "Master_info", "SQL")
            Return dtsToReturn
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    Public Sub ExecuteQuery(ByRef strQuery As String, ByRef strError As String, ByRef dt As DataTable, Optional ByVal strDbType As String = "SQL")
        Try
            dt.Clear()
            strError = ""
            SQL = strQuery
            InitializeCommand(strDbType)
            FillDataTable(dt, strDbType)
        Catch ex As Exception
            strError = ex.Message
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Function LINQ(ByVal intGlobalUserID As Integer, Optional ByVal strDbType As String = "SQL") As DataSet
        Dim dtsToReturn As DataSet = Nothing
        Try
            dtsToReturn = New DataSet
            Select Case strDbType.ToUpper
                Case "ACCESS"
                    Select Case strMasterTag.ToUpper
                        Case "COMPMST"
                            SQL = "select a.id as id,iif(isnull(a.company_nm),'',trim(a.company_nm)) as company_nm  from (company_detail a left  join login_info b on a.user_id=b.id) inner join user_app_permission c on (c.master_id = a.id and c.userid = " + intGlobalUserID.ToString + " and c.master_tag='company')"
                            InitializeCommand(strDbType)

                        Case "BRANCH"
                            SQL = "select a.id as id,iif(isnull(a.name),' ',trim(a.name)) as name  from branch_master a  inner join user_app_permission c on (c.master_id = a.id and c.userid = " + intGlobalUserID.ToString + " and c.master_tag='branch')"
                            InitializeCommand(strDbType)

                        Case "DEPARTMENT"
                            SQL = "Select iif(isnull(a.id),' ',a.id) as id, iif(isnull(a.name),' ',trim(a.name)) as name  from emp_common_master a inner join user_app_permission c on (c.master_id = a.id and c.userid = " + intGlobalUserID.ToString + " and c.master_tag='department' and a.tag_type='department')"
                            InitializeCommand(strDbType)

                        Case "DESIGNATION"
                            SQL = "Select iif(isnull(a.id),' ',a.id) as id, iif(isnull(a.name),' ',trim(a.name)) as name  from emp_common_master a inner join user_app_permission c on (c.master_id = a.id and c.userid = " + intGlobalUserID.ToString + " and c.master_tag='designation' and a.tag_type='designation')"
                            InitializeCommand(strDbType)

                        Case "EMPCATEGORY_COMBO"
                            SQL = "select distinct a.id, trim(a.name) as name from category_master_tra a inner join user_app_permission c on (c.master_id = a.id and c.userid = " + intGlobalUserID.ToString + " and c.master_tag='CATEGORY')"
                            InitializeCommand(strDbType)

                        Case "EMPLOYEES"
                            SQL = "select  distinct  trim(a.employee_code) as  [Employee Code],clng(a.card_no) as  [Card No], (trim(a.employee_fname)  & ' ' & iif(isnull(a.employee_lname),' ',trim(a.employee_lname))) as  [Employee Name], iif(isnull(a.father_fname),' ',trim(a.father_fname)) & ' ' & iif(isnull(a.father_lname),' ',trim(a.father_lname)) as  [Father Name], trim(b.name) as  [Branch],trim(c.name) as  [Department], trim(d.name) as  [Designation], trim(f.name)  as [Category], Format(a.birth_date,'Short Date')  as [Birth Date], Format(a.join_date,'Short Date') as  [Joining Date], trim(a.gender) as [EMP Gender], iif(isnull(a.employment_type),' ',trim(a.employment_type))  as [Employment Type],Format(a.left_date,'dd/MM/yyyy') as  [Left Date],clng(iif(isnull(a.is_active),0,a.is_active)) as is_active,a.comp_id,a.employee_id ,iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   as Row_num  From ((((((((employees  a  inner join branch_master   b on   a.branch_id = b.id ) inner join emp_common_master   c on  (a.department_id = c.id and c.tag_type = 'department' ))  inner join emp_common_master   d  on  (a.designation_id = d.id and d.tag_type='designation') ) inner join  category_master_tra   f  on  a.category_id=f.id) inner join user_app_permission g on (g.master_id = a.comp_id and g.userid = " + intGlobalUserID.ToString + " and g.master_tag='company'))inner join user_app_permission h on (h.master_id = a.branch_id and h.userid = " + intGlobalUserID.ToString + " and h.master_tag='branch')) inner join user_app_permission i on (i.master_id = a.department_id and i.userid = " + intGlobalUserID.ToString + " and i.master_tag='department' )) inner join user_app_permission j on (j.master_id = a.designation_id and j.userid = " + intGlobalUserID.ToString + " and j.master_tag='designation' )) inner join user_app_permission k on (k.master_id = a.category_id and k.userid = " + intGlobalUserID.ToString + " and k.master_tag='CATEGORY') Order By  iif(isnumeric(trim(a.employee_code))=True, right(String(49,'0') + Employee_Code,49),trim(a.employee_code))   asc"
                            InitializeCommand(strDbType)
                    End Select
                Case "SQL"
                    Select Case strMasterTag.ToUpper
                        Case "COMPMST"
                            SQL = "select a.id as id,isnull(a.company_nm,'') as company_nm  from (company_detail a left  join login_info b on a.user_id=b.id) inner join user_app_permission c on (c.master_id = a.id and c.userid = " + intGlobalUserID.ToString + " and c.master_tag='company')"
                            InitializeCommand(strDbType)

                        Case "BRANCH"
                            SQL = "select a.id as id,isnull(a.name,' ') as name  from branch_master a  inner join user_app_permission c on (c.master_id = a.id and c.userid = " + intGlobalUserID.ToString + " and c.master_tag='branch')"
                            InitializeCommand(strDbType)

                        Case "DEPARTMENT"
                            SQL = "Select isnull(a.id,' ') as id, isnull(a.name,' ') as name  from emp_common_master a inner join user_app_permission c on (c.master_id = a.id and c.userid = " + intGlobalUserID.ToString + " and c.master_tag='department' and a.tag_type='department')"
                            InitializeCommand(strDbType)

                        Case "DESIGNATION"
                            SQL = "Select isnull(a.id,' ') as id, isnull(a.name,' ') as name  from emp_common_master a inner join user_app_permission c on (c.master_id = a.id and c.userid = " + intGlobalUserID.ToString + " and c.master_tag='designation' and a.tag_type='designation')"
                            InitializeCommand(strDbType)

                        Case "EMPCATEGORY_COMBO"
                            SQL = "select distinct a.id, a.name as name from category_master_tra a inner join user_app_permission c on (c.master_id = a.id and c.userid = " + intGlobalUserID.ToString + " and c.master_tag='CATEGORY')"
                            InitializeCommand(strDbType)

                        Case "EMPLOYEES"
                            SQL = "select  distinct  a.employee_code as  [Employee Code],a.card_no as  [Card No], a.employee_fname  + ' ' + isnull(a.employee_lname,' ') as  [Employee Name], isnull(a.father_fname,' ') + ' ' + isnull(a.father_lname,' ') as  [Father Name], b.name as  [Branch],c.name as  [Department], d.name as  [Designation], f.name  as [Category], CONVERT(VARCHAR,a.birth_date,103)  as [Birth Date], CONVERT(VARCHAR,a.join_date,103) as  [Joining Date], a.gender as [EMP Gender], isnull(a.employment_type,' ')  as [Employment Type],CONVERT(VARCHAR,a.left_date,103) as  [Left Date],isnull(a.is_active,0) as is_active,a.comp_id,a.employee_id ,cast((ROW_NUMBER() over(order by Case When IsNumeric(a.employee_code) = 1 then Right(Replicate('0',50) + a.employee_code, 49)      When IsNumeric (a.employee_code) = 0 then Left(a.employee_code + Replicate('',50), 49) Else a.employee_code end)) as int) as row_num  From ((((((((employees  a  inner join branch_master   b on   a.branch_id = b.id ) inner join emp_common_master   c on  (a.department_id = c.id and c.tag_type = 'department' ))  inner join emp_common_master   d  on  (a.designation_id = d.id and d.tag_type='designation') ) inner join  category_master_tra   f  on  a.category_id=f.id) inner join user_app_permission g on (g.master_id = a.comp_id and g.userid = " + intGlobalUserID.ToString + " and g.master_tag='company'))inner join user_app_permission h on (h.master_id = a.branch_id and h.userid = " + intGlobalUserID.ToString + " and h.master_tag='branch')) inner join user_app_permission i on (i.master_id = a.department_id and i.userid = " + intGlobalUserID.ToString + " and i.master_tag='department' )) inner join user_app_permission j on (j.master_id = a.designation_id and j.userid = " + intGlobalUserID.ToString + " and j.master_tag='designation' )) inner join user_app_permission k on (k.master_id = a.category_id and k.userid = " + intGlobalUserID.ToString + " and k.master_tag='CATEGORY') Order By  row_num   asc"
                            InitializeCommand(strDbType)
                    End Select
            End Select

            FillDataSet(dtsToReturn, "Master_info", strDbType)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return dtsToReturn
    End Function
    Public Function bln_Negative_Allowed(ByVal leave_group As Integer, ByVal leave_id As Integer, Optional ByVal _strdbtype As String = "SQL") As Boolean
        Dim dtsToReturn As New DataSet
        Try
            SQL = "select count(*) from leavegroup_master where negative_alwd='Yes' and leave_id=" + leave_id.ToString + " and id=" + leave_group.ToString + "  "
            InitializeCommand(_strdbtype)
            FillDataSet(dtsToReturn, "master_info", _strdbtype)
            If dtsToReturn.Tables("master_info").Rows.Count > 0 Then
                Return CBool(dtsToReturn.Tables("master_info").Rows(0).Item(0).ToString)
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return False
    End Function

    Public Function GetERPDataFromSQL(ByVal fromDate As DateTime, ByVal ToDate As DateTime, Optional ByVal strDbType As String = "SQL", Optional ByVal strEmpID As String = "") As DataSet
        Dim dts As DataSet = Nothing
        Try
            dts = New DataSet
            SQL = "exec sp_SQL_Oracle_PunchTransferManual  @dt_from,@dt_till,@strEmpID"

            InitializeCommand(strDbType)
            AddParameter("@dt_from", SqlDbType.SmallDateTime, 16, fromDate)
            AddParameter("@dt_till", SqlDbType.SmallDateTime, 16, ToDate)
            AddParameter("@strEmpID", SqlDbType.NVarChar, 100, strEmpID)
            FillDataSet(dts, "Master_info", strDbType)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return dts
    End Function

    Public Function GetERPDataFromORACLE(ByVal fromDate As DateTime, ByVal ToDate As DateTime, ByVal ORAConString As String, ByVal ORATableName As String, Optional ByVal strDbType As String = "ORACLE") As Boolean
        Dim dts As DataSet = Nothing
        Dim blnResult As Boolean = False
        dts = New DataSet
        Try

            Using oConnection As New OracleConnection(ORAConString)
                Dim cmd As New OracleCommand("select  *  from   " & ORATableName & "   where  punch_date between :dt_from and :dt_till")
                cmd.Parameters.Add("dt_from", OracleDbType.Date).Value = fromDate
                cmd.Parameters.Add("dt_till", OracleDbType.Date).Value = ToDate
                Dim dataAdapter As New OracleDataAdapter()
                oConnection.Open()

                cmd.Connection = oConnection

                dataAdapter.SelectCommand = cmd
                Dim dst As New DataSet
                dataAdapter.Fill(dst)
                oConnection.Close()

                If dst.Tables(0).Rows.Count > 0 Then
                    dst.Tables(0).Columns.Remove("PUSH_TIME")
                    dst.Tables(0).AcceptChanges()
                    Dim dtPunch As DataTable = dst.Tables(0)
                    blnResult = BulkInsert_tran(dtPunch, "dbo.tblERPpunch", "delete from tblERPpunch", "SQL")
                End If

            End Using
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
        Return blnResult
    End Function
    Public Function BulkInsert_ERP_ORACLE(ByRef oDataTable As DataTable, ByVal TableName As String, ByVal strQry As String, ByVal ORAConString As String) As Boolean

        Using oConnection As New OracleConnection(ORAConString)
            oConnection.Open()

            Dim cmdCount As New OracleCommand("SELECT COUNT(*) FROM " & TableName, oConnection)
            Dim countStart As Long = Convert.ToInt32(cmdCount.ExecuteScalar())

            Using oBulkCopy As New OracleBulkCopy(oConnection, OracleBulkCopyOptions.Default)
                oBulkCopy.DestinationTableName = TableName

                Try
                    oBulkCopy.WriteToServer(oDataTable)
                    oBulkCopy.Close()
                    Dim cntPostins As Long = Convert.ToInt32(cmdCount.ExecuteScalar())

                    Return True

                Catch ex As Exception
                    Return False
                Finally
                    oConnection.Close()
                End Try
            End Using
        End Using

    End Function

    Public Function sub_Process(ByVal pAccConnStr As String) As Boolean
        Dim SqlCom As New SqlCommand

        Dim AccConn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & pAccConnStr & _
                                          ";Jet OLEDB:Engine Type=5; Jet OLEDB:Database Password=YOUR_DB_PASSWORD; ")
        Dim ImportedTable As String
        Try
            AccConn.Open()
            Dim AccTableSchema As DataTable = AccConn.GetOleDbSchemaTable _
                (OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, Nothing})

            Connection.Open()

            Dim transaction As SqlTransaction
            transaction = Connection.BeginTransaction()

            For i As Integer = 0 To AccTableSchema.Rows.Count - 1

                If AccTableSchema.Rows(i)("TABLE_TYPE").ToString = "TABLE" Then

                    ImportedTable = AccTableSchema.Rows(i)("TABLE_NAME").ToString

                    If ImportedTable.ToUpper = "TMPIMPORT" Or ImportedTable.ToUpper = "tmpTxtImport".ToUpper Or ImportedTable.ToUpper.Contains("EMP_SELECTED_RANDOM") Then Continue For
                    Try

                        If PerformImportToSql(AccConn, Connection, ImportedTable, _
                                                             transaction) = False Then

                            transaction.Rollback()
                            AccConn.Close()
                            Connection.Close()
                            Return False
                        Else
                            sub_Process = True
                        End If
                    Catch ex As Exception
                        sub_Process = False
                    Finally

                    End Try
                End If
            Next

            transaction.Commit()
            AccConn.Close()
            Connection.Close()
            Return True
        Catch ex As Exception
            If AccConn.State = ConnectionState.Open Then
                AccConn.Close()
            End If
            If Connection.State = ConnectionState.Open Then
                Connection.Close()
            End If
            Return False
        Finally
            If AccConn.State = ConnectionState.Open Then
                AccConn.Close()
            End If
            If Connection.State = ConnectionState.Open Then
                Connection.Close()
            End If
        End Try

    End Function
    Private Function PerformImportToSql(ByVal acc_Conn As OleDbConnection, ByVal sqlConn As SqlConnection, _
                    ByVal pTableName As String, ByVal transaction As SqlTransaction) As Boolean
        Dim AccData As DataTable = New DataTable
        Dim tableName As String = pTableName

        Dim Reader As Object
        Try

            Dim lobjOleDbcommand As OleDbCommand
            lobjOleDbcommand = New OleDbCommand("SELECT * FROM " & tableName & "", acc_Conn)

            If tableName.ToUpper = "COMPANY_RULES_TRA" Then
                lobjOleDbcommand.CommandText = "SELECT SNO,COMP_ID,RULE_ID,DISP_POS,CINT(APPLIED)  ,value_data " & _
                                " FROM company_rules_tra"
            ElseIf tableName.ToUpper = "EMP_LEAVE" Then
                lobjOleDbcommand.CommandText = "SELECT EMPLOYEE_ID,LEAVE_GROUP,LEAVE_ID,OPENING,BALANCE,CARRY_FORWARD,FOR_YEAR" & _
                                " FROM " & tableName & "  "
            ElseIf tableName.ToUpper = "EMP_LEAVE_ENTRY" Then
                lobjOleDbcommand.CommandText = "SELECT ID,EMPLOYEE_ID,LEAVE_GROUP,LEAVE_ID,LEAVE_FROM,LEAVE_TILL,LEAVE_STATUS,TAKEN,IS_APPROVED,APPROVAL_ID,REASON,REMARKS,START_TIME,END_TIME,TAG_TYPE,FOR_MONTH,FOR_YEAR" & _
                                " FROM " & tableName & "  "
            ElseIf tableName.ToUpper = "LEAVEGROUP_MASTER_RULES" Then
                lobjOleDbcommand.CommandText = "SELECT SNO,RULE_ID,APPLIED,LEAVE_GROUP,APPLICABLE_DATE,LEAVE_ID,0 AS TIME_VALUE,RULE_NAME,0 AS LEAVE_VALUE" & _
                               " FROM " & tableName & "  "
            ElseIf tableName.ToLower = "user_access_master" Then
                lobjOleDbcommand.CommandText = "SELECT SNO,ID,userid,username,formID,controlID,CINT(value_data) AS [value],remarks " & _
                                " FROM user_access_master"
            End If

            Reader = lobjOleDbcommand.ExecuteReader

            Using bcp As SqlBulkCopy = New SqlBulkCopy(Connection, SqlBulkCopyOptions.Default, transaction)
                bcp.DestinationTableName = tableName
                bcp.BulkCopyTimeout = 3600

                Try
                    bcp.WriteToServer(Reader)
                    Return True

                Catch ex As Exception
                    Return False
                Finally
                    CType(Reader, OleDbDataReader).Close()
                End Try
            End Using

        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function func_GetExlData(ByVal pFileName As String, ByRef ds_ExlData As DataSet, ByRef pErrorMsg As String) As Boolean
        Dim tblEmployee As New DataTable
        Dim TblEmployees As New DataTable
        Dim tblFilterEmp As New DataTable

        Dim Mydata As OleDbDataAdapter
        Dim oleDbConnection As New _
                        System.Data.OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0; Data Source='" & _
                                                          pFileName & " '; Extended Properties=Excel 8.0;")
        Try
            oleDbConnection.Open()
            Dim dt As DataTable
            dt = oleDbConnection.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, Nothing)
            Dim listSheet As String
            listSheet = dt.Rows(0)("TABLE_NAME").ToString
            Mydata = New OleDbDataAdapter("select [Employee Name],[Employee Code],[Leave Type],[Leave From],[Leave Till],[Duration], [Approved By],[Reason],[Remarks] from [" + listSheet + "]", oleDbConnection)
            Mydata.TableMappings.Add("Table", "Test")
            Try
                Mydata.Fill(tblEmployee)

                If tblEmployee.Rows.Count > 0 Then
                    TblEmployees = tblEmployee.Clone
                    TblEmployees.Columns.Item(1).DataType = System.Type.GetType("System.String")
                    For Each dr As DataRow In tblEmployee.Rows
                        TblEmployees.ImportRow(dr)
                    Next
                    TblEmployees.DefaultView.RowFilter = "[Employee Code]<>''"
                    tblFilterEmp = TblEmployees.DefaultView.ToTable
                    ds_ExlData.Tables.Add(tblFilterEmp)
                Else
                    pErrorMsg = "No records found in selected Excel."
                    oleDbConnection.Close()
                    Return False
                End If

            Catch ex As Exception
                oleDbConnection.Close()
                pErrorMsg = "Technical Error..."
                Return False
            End Try

            oleDbConnection.Close()
            Return True
        Catch ex As Exception
            oleDbConnection.Close()
            If ex.Message.Contains("The Microsoft Office Access database engine cannot open or write to the file") Then
                pErrorMsg = "Selected excel file is already open..."
            Else
                pErrorMsg = ex.Message
            End If
            Return False
        End Try
    End Function


End Class
