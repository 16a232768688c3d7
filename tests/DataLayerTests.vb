Imports BCLEFM

''' <summary>
''' The data layer (DalCommonMaster, DALDevice on DALBase) as the business layer calls it, against
''' the SQL Server stand-in with the program's scripts applied.
''' </summary>
<Collection("SqlServer")>
Public Class DataLayerTests
    Private ReadOnly strConString As String

    Public Sub New(ByVal fixture As SqlServerFixture)
        strConString = fixture.NewDatabase()
    End Sub

    Private Function NewDepartment(ByVal objMaster As TORMENEXCommonMaster, ByVal intId As Integer, ByVal strName As String) As DataSet
        Dim ds As DataSet = objMaster.GetNewMasterDS()
        ds.Tables("Master_info").Rows.Add(intId, strName, "DEPARTMENT", "", strName, "No", "No")
        Return ds
    End Function

    <Fact>
    Public Sub CommonMaster_AddUpdateDelete_RoundTrip()
        Using objMaster As New TORMENEXCommonMaster(strConString, "DEPARTMENT", "SQL", 1)
            Assert.True(objMaster.AddMaster(NewDepartment(objMaster, 5001, "Stores"), "SQL"))
            Assert.True(objMaster.IsAlreadyMasterName("Stores", 0, 0, "SQL"))

            Assert.True(objMaster.UpdateMaster(NewDepartment(objMaster, 5001, "Dispatch"), "SQL"))
            Assert.False(objMaster.IsAlreadyMasterName("Stores", 0, 0, "SQL"))
            Assert.True(objMaster.IsAlreadyMasterName("Dispatch", 0, 0, "SQL"))
            ' The record itself is left out of its own name check.
            Assert.False(objMaster.IsAlreadyMasterName("Dispatch", 5001, 0, "SQL"))

            Assert.True(objMaster.DeleteMaster(5001, Nothing, 0, "SQL"))
            Assert.False(objMaster.IsAlreadyMasterName("Dispatch", 0, 0, "SQL"))
        End Using
    End Sub

    ' After a rule between others was deleted, the next rule id still follows the highest one.
    <Fact>
    Public Sub NextRuleId_FollowsTheHighestAfterADelete()
        Using objDb As New TORMENEXCreateDatabase(strConString, "SQL")
            objDb.ExecuteQry("insert into category_rules (id,disp_pos,applied,name) values (1,1,0,'Duplicate Check Minute'); insert into category_rules (id,disp_pos,applied,name) values (2,2,0,'Consider Last IN Punch as Missed Punch'); insert into category_rules (id,disp_pos,applied,name) values (3,3,0,'Minimum Working Period to Calculate OT (in Minute)'); delete from category_rules where id=2", "SQL")
        End Using
        Using objMaster As New TORMENEXCommonMaster(strConString, "CATE_RULES", "SQL", 1)
            Assert.Equal(4, objMaster.GetMaxMasterID("SQL"))
        End Using
    End Sub

    <Fact>
    Public Sub ExecText_And_BareProcedureName_BothRun()
        Using objDb As New TORMENEXCreateDatabase(strConString, "SQL")
            objDb.ExecuteQry("create procedure dal_count_tag @tag nvarchar(20) = 'DALTAG_A' as select count(*) as n from emp_common_master where tag_type=@tag", "SQL")
            objDb.ExecuteQry("insert into emp_common_master (id,name,tag_type) values (6001,'a1','DALTAG_A'); insert into emp_common_master (id,name,tag_type) values (6002,'b1','DALTAG_B'); insert into emp_common_master (id,name,tag_type) values (6003,'b2','DALTAG_B')", "SQL")
        End Using
        Using objDevice As New TORMENEXDevice(strConString, enumDeviceOptions.NONE, "SQL")
            ' Text with its own argument, then the bare name, which runs as a stored procedure and
            ' takes the parameter's default.
            Assert.Equal(2, CInt(objDevice.ExecuteProcedure("exec dal_count_tag 'DALTAG_B'", "SQL").Rows(0)("n")))
            Assert.Equal(1, CInt(objDevice.ExecuteProcedure("dal_count_tag", "SQL").Rows(0)("n")))
        End Using
    End Sub

    <Fact>
    Public Sub BulkInsert_tran_CommitsOrRollsBackWhole()
        Dim dt As New DataTable
        dt.Columns.Add("id", GetType(Integer))
        dt.Columns.Add("name", GetType(String))
        dt.Columns.Add("tag_type", GetType(String))
        dt.Rows.Add(7001, "old", "DALBULK")
        Using objDevice As New TORMENEXDevice(strConString, enumDeviceOptions.NONE, "SQL")
            Assert.True(objDevice.BulkInsert_tran(dt, "emp_common_master", "delete from emp_common_master where tag_type='DALBULK'", "SQL"))

            ' A second copy of the same key fails the copy: the delete before it is undone too.
            dt.Rows(0)("name") = "new"
            dt.Rows.Add(7001, "new twin", "DALBULK")
            Assert.False(objDevice.BulkInsert_tran(dt, "emp_common_master", "delete from emp_common_master where tag_type='DALBULK'", "SQL"))
            Dim rows As DataTable = objDevice.ExecuteProcedure("select name from emp_common_master where tag_type='DALBULK'", "SQL")
            Assert.Equal(1, rows.Rows.Count)
            Assert.Equal("old", rows.Rows(0)("name").ToString())
        End Using
    End Sub

    <Fact>
    Public Sub FailingStatement_ComesBackAsPlainException()
        Using objMaster As New TORMENEXCommonMaster(strConString, "DEPARTMENT", "SQL", 1)
            Assert.True(objMaster.AddMaster(NewDepartment(objMaster, 5002, "Stores"), "SQL"))
            ' A second row under the same id breaks the key: the server's error comes back as a
            ' plain Exception carrying its message, and the first row stays.
            Dim ex As Exception = Assert.Throws(Of Exception)(Sub() objMaster.AddMaster(NewDepartment(objMaster, 5002, "Stores twin"), "SQL"))
            Assert.NotEmpty(ex.Message)
            Assert.True(objMaster.IsAlreadyMasterName("Stores", 0, 0, "SQL"))
            Assert.False(objMaster.IsAlreadyMasterName("Stores twin", 0, 0, "SQL"))
        End Using
    End Sub

    <Fact>
    Public Sub IsAlreadyDate_FindsOverlappingLeave()
        Using objDb As New TORMENEXCreateDatabase(strConString, "SQL")
            objDb.ExecuteQry("insert into emp_leave_entry (id,employee_id,leave_id,leave_from,leave_till,leave_status,taken) values (900,42,20,'2024-03-10','2024-03-12','FULL DAY',3)", "SQL")
        End Using
        Using objMaster As New TORMENEXCommonMaster(strConString, "LEAVE_ENTRY", "SQL", 1)
            ' A new entry 11–14 Mar starts inside the stored one; 9–15 Mar holds it whole.
            Assert.True(objMaster.IsAlreadyDate(0, 42, "leave_from", #3/11/2024#, #3/14/2024#, "SQL"))
            Assert.True(objMaster.IsAlreadyDate(0, 42, "validate_from", #3/9/2024#, #3/15/2024#, "SQL"))
            Assert.True(objMaster.IsAlreadyDate(0, 42, "validate_till", #3/9/2024#, #3/15/2024#, "SQL"))
            Assert.False(objMaster.IsAlreadyDate(0, 42, "leave_from", #3/13/2024#, #3/14/2024#, "SQL"))
            Assert.False(objMaster.IsAlreadyDate(0, 43, "leave_from", #3/11/2024#, #3/11/2024#, "SQL"))
            ' Editing the stored entry itself is no clash.
            Assert.False(objMaster.IsAlreadyDate(900, 42, "leave_till", #3/11/2024#, #3/12/2024#, "SQL"))
        End Using
    End Sub
End Class
