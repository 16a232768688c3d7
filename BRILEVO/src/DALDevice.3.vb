' Reads device data for SQL Server, Access or Oracle, selected by the strDbType string: people who
' can be sent to devices, stored fingerprint backups, and clashes on device code or unique ID. It
' also hands a DataTable to a bulk insert. Each query method puts its text in the inherited SQL
' member, calls InitializeCommand for that backend, and adds parameters using that backend's
' prefix and type. FillDataSet then loads a named table into a new DataSet. Whenever a method runs
' a second query, it calls InitializeCommand again and re-adds its parameters. Errors are rethrown
' as a plain Exception carrying the caught message and the caught exception's inner exception.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Public Class DALDevice
    Inherits DALBase

    ''' <summary>
    ''' Returns table "EmpMst", which merges employees and students by card number for one of two
    ''' screens chosen by strFrmTag: PUNCH_DOWN or SELECT_USER, matched without regard to case. Only
    ''' the SQL branch assigns query text here.
    ''' </summary>
    Public Function GetEmpStuForPunchDown(ByVal strFrmTag As String, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Dim ds As DataSet = New DataSet()
            If strDbType.ToUpper = "SQL" Then
                If strFrmTag.ToUpper = "PUNCH_DOWN" Then
                    ' The union gives both halves identical columns so the rows stack. For
                    ' students, Employee Code comes from admin_no, Department from the class
                    ' display name and Designation from class plus section. Students always get
                    ' dev_admin 'USER' and start_day 1. An employee's start_day is the day of
                    ' month of their category's att_start_date, or 1 when the left join finds no
                    ' category. The card filter covers only the student half: a student is dropped
                    ' when an employee row with left_date '1900-01-01' has the same card_no.
                    SQL = "Select distinct isnull(a.employee_code,'') [Employee Code],a.card_no as CardNo, isnull(a.employee_fname,'') + ' ' + isnull(a.employee_lname,'') [Employee Name], isnull(a.father_fname,'') + ' ' + isnull(a.father_lname,'') [Father Name],isnull(b.name,'') [Branch], isnull(c.name,'') [Department], isnull(d.name,'') [Designation],a.employee_id,a.comp_id,isnull(a.dev_admin,'USER') as dev_admin,isnull(day(e.att_start_date),1) as start_day,0 as Row_num,a.shift_id,'EMPLOYEE' as tag_type from employees a inner join branch_master b on a.branch_id=b.id inner join emp_common_master c on a.department_id=c.id and c.tag_type='department' inner join emp_common_master d on a.designation_id=d.id and d.tag_type='designation' left outer join category_master_tra e on a.category_id=e.id union select isnull(a.admin_no,'') [Employee Code],a.card_no as CardNo, isnull(a.stu_Fname,'') + ' ' + isnull(a.stu_Lname,'') [Employee Name], isnull(a.father_name,'') [Father Name],isnull(b.name,'') [Branch], isnull(c.disp_name,'') [Department], isnull(c.disp_name,'')+'-'+ISNULL(c.section_name,'') [Designation],a.student_id,a.school_id as comp_id,'USER' as dev_admin,1 as start_day,0 as Row_num,a.shift_id,'STUDENT' as tag_type from student_master a inner join branch_master b on a.branch_id=b.id inner join class_master c on a.class_id=c.id where Card_no not in (select Card_no from employees where left_date='1900-01-01') order by CardNo,[Employee Code]"
                ElseIf strFrmTag.ToUpper = "SELECT_USER" Then
                    ' Same query as PUNCH_DOWN with a leading sel column of 0 in both halves,
                    ' giving every row an unticked selection flag.
                    SQL = "Select distinct 0 as sel,isnull(a.employee_code,'') [Employee Code],a.card_no as CardNo, isnull(a.employee_fname,'') + ' ' + isnull(a.employee_lname,'') [Employee Name], isnull(a.father_fname,'') + ' ' + isnull(a.father_lname,'') [Father Name],isnull(b.name,'') [Branch], isnull(c.name,'') [Department], isnull(d.name,'') [Designation],a.employee_id,a.comp_id,isnull(a.dev_admin,'USER') as dev_admin,isnull(day(e.att_start_date),1) as start_day,0 as Row_num,a.shift_id,'EMPLOYEE' as tag_type from employees a inner join branch_master b on a.branch_id=b.id inner join emp_common_master c on a.department_id=c.id and c.tag_type='department' inner join emp_common_master d on a.designation_id=d.id and d.tag_type='designation' left outer join category_master_tra e on a.category_id=e.id union select 0 as sel,isnull(a.admin_no,'') [Employee Code],a.card_no as CardNo, isnull(a.stu_Fname,'') + ' ' + isnull(a.stu_Lname,'') [Employee Name], isnull(a.father_name,'') [Father Name],isnull(b.name,'') [Branch], isnull(c.disp_name,'') [Department], isnull(c.disp_name,'')+'-'+ISNULL(c.section_name,'') [Designation],a.student_id,a.school_id as comp_id,'USER' as dev_admin,1 as start_day,0 as Row_num,a.shift_id,'STUDENT' as tag_type from student_master a inner join branch_master b on a.branch_id=b.id inner join class_master c on a.class_id=c.id where Card_no not in (select Card_no from employees where left_date='1900-01-01') order by CardNo,[Employee Code]"
                End If
            End If
            InitializeCommand(strDbType)
            FillDataSet(ds, "EmpMst", strDbType)
            Return ds
        Catch ex As System.Exception
            ' Callers receive a plain Exception with the same message; the caught exception's own
            ' type is not passed on, only its inner exception.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
    ''' <summary>
    ''' Returns two tables for one device. "EmpMst" holds the backed-up enrollment records, each
    ''' with Sel set to 0. "Backup_Dt" holds the distinct backup dates, newest first.
    ''' </summary>
    Public Function GetDeviceBackupEmployee(ByVal Dev_Id As String, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Dim ds As DataSet = New DataSet()
            If strDbType.Trim.ToUpper = "SQL" Then
                ' Each name is taken from the employee with that card, else the student with that
                ' card, else 'NA'; tag_type records which one matched. Missing values become 0, an
                ' empty binary 0x for fp_data, or '01/01/1900' for Backup_Date.
                SQL = "select 0 as Sel, isnull(a.Device_Id,0) as Device_Id,cast(isnull(a.Enroll_No,0) as bigint) as Enroll_No,(isnull(b.employee_fname,isnull(c.stu_Fname,'NA')) + space(1) + isnull(b.employee_lname,isnull(c.stu_Lname,''))) as Emp_Name,isnull(a.Finger_No,0) as Finger_No,isnull(a.Privilige,0) as Privilige,isnull(a.Password,0) as Password,isnull(a.fp_data,0x) as fp_data,isnull(a.Backup_Date,'01/01/1900') as Backup_Date,isnull(a.comp_id,0) as comp_id,tag_type=case when b.employee_fname IS not Null then 'EMPLOYEE' when c.stu_Fname IS NOT NULL THEN 'STUDENT' ELSE '' END from Mst_DevBackup a left join employees b on b.card_no=a.enroll_no left join student_master c on a.Enroll_No=c.Card_no  where Device_Id =  @Dev_Id  order by Enroll_No"
                InitializeCommand(strDbType)
                AddParameter("@Dev_Id", SqlDbType.NVarChar, 150, Dev_Id)
                ' This first result is stored in ds before SQL is overwritten for the dates query
                ' below.
                FillDataSet(ds, "EmpMst", "SQL")

                SQL = "SELECT distinct backup_date as backup_date FROM Mst_DevBackup where Device_Id=@Dev_Id order by backup_date desc"
            ElseIf strDbType.Trim.ToUpper = "ACCESS" Then
                ' Access form: iif(isnull(x),...) does the null defaulting. The columns Privilige_
                ' and Password_ are aliased to Privilige and Password, giving the same column
                ' names as the SQL Server result. Names come only from employees, and there is no
                ' tag_type column. Dev_Id is bound as an Integer and compared against
                ' clng(Device_Id).
                SQL = "select 0 as Sel, iif(isnull(a.Device_Id),0,a.Device_Id) as Device_Id, clng(iif(isnull(a.Enroll_No),0,a.Enroll_No)) as Enroll_No,trim(iif(isnull(b.employee_fname),'NA',b.employee_fname) + ' ' + iif(isnull(b.employee_lname),'',b.employee_lname)) as Emp_Name,iif(isnull(a.Finger_No),0,a.Finger_No) as Finger_No,iif(isnull(a.Privilige_),0,a.Privilige_)  as [Privilige],iif(isnull(a.Password_),0,a.Password_) as [Password],a.fp_data,iif(isnull(a.Backup_Date),'01/01/1900',a.Backup_Date) as Backup_Date,iif(isnull(a.comp_id),0,a.comp_id) as comp_id from Mst_DevBackup a left join employees b on b.card_no=a.enroll_no  where clng(Device_Id) = @Dev_Id order by Enroll_No"
                InitializeCommand(strDbType)
                AddParameter("@Dev_Id", OleDbType.[Integer], 32, Dev_Id)
                FillDataSet(ds, "EmpMst", strDbType)

                SQL = "SELECT distinct backup_date as backup_date FROM Mst_DevBackup where clng(Device_Id)=@Dev_Id order by backup_date desc"
            Else
                ' Oracle form uses NVL and || concatenation. Its inner join keeps only enrollments
                ' whose card matches an employee, and it has no tag_type column.
                SQL = "select 0 as Sel, NVL(a.Device_Id,0) as Device_Id,cast(NVL(a.Enroll_No,0) as Number(20)) as Enroll_No,(NVL(b.employee_fname,'')||' '||NVL(b.employee_lname,'')) as Emp_Name,NVL(a.Finger_No,0) as Finger_No,NVL(a.Privilige,0) as Privilige,NVL(a.Password,0) as Password,a.fp_data as fp_data,NVL(a.Backup_Date,'01/01/1900') as Backup_Date,NVL(a.comp_id,0) as comp_id from Mst_DevBackup a inner join employees b on b.card_no=a.enroll_no  where Device_Id = :Dev_Id  order by Enroll_No"
                InitializeCommand(strDbType)
                AddParameter(":Dev_Id", Oracle.DataAccess.Client.OracleDbType.NVarchar2, 150, Dev_Id, ParameterDirection.Input)
                FillDataSet(ds, "EmpMst", strDbType)

                SQL = "SELECT distinct backup_date as backup_date FROM Mst_DevBackup where Device_Id=:Dev_Id order by backup_date desc"
            End If

            ' The dates query gets a fresh command, and the same parameter is added again with the
            ' prefix and type used for that backend's first query.
            InitializeCommand(strDbType)
            If strDbType.Trim.ToUpper = "SQL" Then
                AddParameter("@Dev_Id", SqlDbType.NVarChar, 150, Dev_Id)
            ElseIf strDbType.Trim.ToUpper = "ACCESS" Then
                AddParameter("@Dev_Id", OleDbType.[Integer], 32, Dev_Id)
            Else
                AddParameter(":Dev_Id", Oracle.DataAccess.Client.OracleDbType.NVarchar2, 150, Dev_Id, ParameterDirection.Input)
            End If
            ' For example, a device with backups taken on two dates gives every stored record in
            ' "EmpMst" and two rows in "Backup_Dt", the later date first.
            FillDataSet(ds, "Backup_Dt", strDbType)
            Return ds
        Catch ex As System.Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Passes the table, table name and backend to the inherited BlukInsert with an empty fourth
    ''' argument, and returns its integer unchanged.
    ''' </summary>
    Public Function ExecuteBulkInsert(ByVal Dt_Record As DataTable, ByVal TableName As String, Optional ByVal strDbType As String = "SQL") As Integer
        Try
            Return BlukInsert(Dt_Record, TableName, strDbType, "")
        Catch ex As System.Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Duplicate check: returns table "Device" listing other devices that already use Dev_Code, so
    ''' an empty table means the code is free. The device being edited is skipped through dev_id.
    ''' For example, device 5 re-saved with its own code "D01" gets no rows. A device whose dev_id
    ''' matches no row gets one row for every device holding "D01".
    ''' </summary>
    Public Function GetDeviceByDeviceCode(ByVal Dev_Code As String, ByVal dev_id As Integer, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Dim ds As New DataSet()
            If strDbType.Trim.ToUpper = "SQL" Then
                SQL = "Select Dev_code from Device_info where Dev_code=@Dev_code and dev_id <> @dev_id"
                Me.InitializeCommand(strDbType)
                AddParameter("@Dev_code", SqlDbType.NVarChar, 150, Dev_Code)
                AddParameter("@dev_id", SqlDbType.Int, 32, dev_id)
            ElseIf strDbType.Trim.ToUpper = "ACCESS" Then
                SQL = "Select Dev_code from Device_info where Dev_code=@Dev_code and dev_id <> @dev_id"
                Me.InitializeCommand(strDbType)
                ' OleDb matches parameters by position, not by name, so they must be added in the
                ' order the placeholders appear: code first, then id.
                AddParameter("@Dev_code", OleDbType.Char, 150, Dev_Code)
                AddParameter("@dev_id", OleDbType.[Integer], 32, dev_id)
            Else
                SQL = "Select Dev_code from Device_info where Dev_code=:Dev_code and dev_id <> :dev_id"
                Me.InitializeCommand(strDbType)
                ' Oracle placeholders use the colon prefix, and the parameter names carry the same
                ' prefix.
                AddParameter(":Dev_code", Oracle.DataAccess.Client.OracleDbType.NVarchar2, 150, Dev_Code, ParameterDirection.Input)
                AddParameter(":dev_id", Oracle.DataAccess.Client.OracleDbType.Int32, 32, dev_id, ParameterDirection.Input)
            End If

            FillDataSet(ds, "Device", strDbType)
            Return ds
        Catch ex As System.Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Same duplicate check run against the UniqueId column; each row returned is the Dev_code of a
    ''' different device already holding UniqueNo.
    ''' </summary>
    Public Function GetDeviceByUniqueNo(ByVal UniqueNo As String, ByVal dev_id As Integer, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Dim ds As New DataSet()
            If strDbType.Trim.ToUpper = "SQL" Then
                SQL = "Select Dev_code from Device_info where UniqueId=@UniqueNo and dev_id <> @dev_id"
                Me.InitializeCommand(strDbType)
                AddParameter("@UniqueNo", SqlDbType.NVarChar, 150, UniqueNo)
                AddParameter("@dev_id", SqlDbType.Int, 32, dev_id)
            ElseIf strDbType.Trim.ToUpper = "ACCESS" Then
                SQL = "Select Dev_code from Device_info where UniqueId=@UniqueNo and dev_id <> @dev_id"
                Me.InitializeCommand(strDbType)
                ' As in the code check, the Access parameters follow placeholder order because
                ' OleDb binds by position.
                AddParameter("@UniqueNo", OleDbType.Char, 150, UniqueNo)
                AddParameter("@dev_id", OleDbType.[Integer], 32, dev_id)
            Else
                SQL = "Select Dev_code from Device_info where UniqueId=:UniqueNo and dev_id <> :dev_id"
                Me.InitializeCommand(strDbType)
                AddParameter(":UniqueNo", Oracle.DataAccess.Client.OracleDbType.NVarchar2, 150, UniqueNo, ParameterDirection.Input)
                AddParameter(":dev_id", Oracle.DataAccess.Client.OracleDbType.Int32, 32, dev_id, ParameterDirection.Input)
            End If

            FillDataSet(ds, "Device", strDbType)
            Return ds
        Catch ex As System.Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

End Class
