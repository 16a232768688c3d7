Imports BCLEFM

''' <summary>
''' The business-layer classes the program joins (TORMENEXUser, TORMENEXCreateDatabase) against the
''' SQL Server stand-in with the program's scripts applied.
''' </summary>
<Collection("SqlServer")>
Public Class BusinessLayerTests
    Private ReadOnly strConString As String

    Public Sub New(ByVal fixture As SqlServerFixture)
        strConString = fixture.NewDatabase()
    End Sub

    <Fact>
    Public Sub CanLogIn_SeededAdministrator_WrongPasswordRefused()
        Using objUser As New TORMENEXUser(strConString, "SQL")
            ' The seed stores the administrator's password as EncryptData("admin") gives it, which
            ' is what frmLogin passes.
            Dim intUserId As Integer = -1
            Assert.True(objUser.CanLogIn("admin", "pkpnpwpspx", intUserId, "SQL"))
            Assert.Equal(1, intUserId)
            Dim intOther As Integer = -1
            Assert.False(objUser.CanLogIn("admin", "pkpnpwpspy", intOther, "SQL"))
            Assert.Equal(-1, intOther)
        End Using
    End Sub

    <Fact>
    Public Sub AssignRole_ReplacesTheUsersRole()
        Using objUser As New TORMENEXUser(strConString, "SQL")
            objUser.Execute_SP_User("INSERT", "SQL", 11, 1, "")
            objUser.Execute_SP_User("INSERT", "SQL", 12, 1, "")
            Dim dt As DataTable = objUser.Execute_SP_User("CHECK", "SQL", 12, 1, "").Tables("User_info")
            Assert.Equal(1, dt.Rows.Count)
            Assert.Equal(12, CInt(dt.Rows(0)("roleid")))
            objUser.DeleteUser(1, "SQL", "REMOVE")
            Assert.Equal(0, objUser.Execute_SP_User("CHECK", "SQL", 12, 1, "").Tables("User_info").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ExecuteQry_CreatesProcedure_ThatAFollowingExecRuns()
        Using objDb As New TORMENEXCreateDatabase(strConString, "SQL")
            objDb.ExecuteQry("create procedure dal_add_role @id int, @name nvarchar(100) as insert into emp_common_master (id,name,tag_type) values (@id,@name,'ROLE')", "SQL")
            objDb.ExecuteQry("exec dal_add_role 8001, 'Auditor'", "SQL")
        End Using
        Using objUser As New TORMENEXUser(strConString, "SQL")
            Assert.Single(objUser.Execute_SP_User("ROLE", "SQL", 0, 0, "").Tables("User_info").Select("id=8001 and name='Auditor'"))
        End Using
    End Sub
End Class
