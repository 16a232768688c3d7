Partial Public Class DalCommonMaster
    Inherits DALBase

#Region " Users, roles and rights "
    ''' <summary>
    ''' True when login_info holds the name with this (already encrypted) password; intUserId then
    ''' gets the user's id.
    ''' </summary>
    Public Function CanLogIn(ByVal strUserName As String, ByVal strPassword As String, ByRef intUserId As Integer, Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            Dim ds As New DataSet
            SQL = "select id from login_info where login_name=@login_name and user_password=@user_password"
            FillText(ds, "Login", strDbType, "@login_name", strUserName, "@user_password", strPassword)
            If ds.Tables("Login").Rows.Count = 0 Then Return False
            intUserId = CInt(ds.Tables("Login").Rows(0)("id"))
            Return True
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>Table Users_info: every login with its details and photo (img_tag User_Photo).</summary>
    Public Function GetUser_Info(Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Dim ds As New DataSet
            SQL = "select a.id, a.login_name, a.user_password, a.mobile_no, a.user_emailid, a.login_type, a.permission_id, i.img_data, a.emp_id, a.address, a.remarks, a.is_active, a.tag_type " &
                  "from login_info a left join tbl_image i on (i.emp_id=a.id and i.img_tag=@img_tag) order by a.login_name"
            FillText(ds, "Users_info", strDbType, "@img_tag", "User_Photo")
            Return ds
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Table User_info for strTag: ROLE the roles (id, name); RIGHTS the forms with chk 1 where
    ''' role intId holds the right; USER the logins with their role
    ''' (chk 0 to tick, id, login_name, role_name); CHECK the role held by user intUserId; INSERT gives user intUserId
    ''' role intId in place of any other; ACCESS every form's controls (formID, controlID, value 1
    ''' allowed / 0 denied or not given to user intUserId's role, with the control's ctrName and the
    ''' childctrname of the form's menu button).
    ''' </summary>
    Public Function Execute_SP_User(ByVal strTag As String, ByVal strDbType As String, ByVal intId As Integer, ByVal intUserId As Integer) As DataSet
        Try
            Dim ds As New DataSet
            Select Case strTag.ToUpper
                Case "ROLE"
                    SQL = "select id, name from emp_common_master where tag_type=@tag_type order by name"
                    FillText(ds, "User_info", strDbType, "@tag_type", "ROLE")
                Case "USER"
                    SQL = "select 0 as chk, a.id, a.login_name, c.name as role_name from (login_info a left join role_user_relation b on b.userid=a.id) left join emp_common_master c on c.id=b.roleid order by a.login_name"
                    FillText(ds, "User_info", strDbType)
                Case "CHECK"
                    SQL = "select roleid, userid from role_user_relation where userid=@userid"
                    FillText(ds, "User_info", strDbType, "@userid", intUserId)
                Case "INSERT"
                    SQL = "delete from role_user_relation where userid=@userid"
                    ExecText(strDbType, "@userid", intUserId)
                    SQL = "insert into role_user_relation (roleid, userid) values (@roleid, @userid)"
                    ExecText(strDbType, "@roleid", intId, "@userid", intUserId)
                Case "RIGHTS"
                    ' The forms of form_master by module, chk 1 where role intId holds the right.
                    SQL = "select f.id, f.displayname, f.module_id, f.moduletype, f.type, case when exists (select 1 from user_access_master a " &
                          "where a.userid=@roleid and a.formID=f.id and a.[value]=1) then 1 else 0 end as chk from form_master f where f.id>0 order by f.module_id, f.sno"
                    FillText(ds, "User_info", strDbType, "@roleid", intId)
                Case "ACCESS"
                    ' Every control of every form, with the value user_access_master gives user
                    ' intUserId's role (it keeps the role's id in userid; Access names the flag
                    ' value_data); 0 where the role was given no right.
                    Dim strValue As String = If(strDbType.Trim.ToUpper = "ACCESS", "iif(isnull(a.value_data),0,cint(a.value_data))", "isnull(a.[value],0)")
                    SQL = "select c.formID, c.controlID, " & strValue & " as [value], c.ctrName, f.childctrname " &
                          "from (form_control_master c inner join form_master f on f.id=c.formID) left join " &
                          "(select u.formID, u.controlID, u." & If(strDbType.Trim.ToUpper = "ACCESS", "value_data", "[value]") & " from user_access_master u inner join role_user_relation r on u.userid=r.roleid where r.userid=@userid) a " &
                          "on (a.formID=c.formID and a.controlID=c.controlID)"
                    FillText(ds, "User_info", strDbType, "@userid", intUserId)
            End Select
            Return ds
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Writes the login of table Users_info's first row: id 0 adds it under the next id, any other
    ''' id updates that login (an empty user_password keeps the one stored). Returns the login's id.
    ''' </summary>
    Public Function SaveUser(ByVal Master As DataSet, Optional ByVal strDbType As String = "SQL") As Integer
        Try
            Dim row As DataRow = Master.Tables("Users_info").Rows(0)
            Dim intId As Integer = CInt(row("id"))
            Dim values As New List(Of Object)
            For Each strCol As String In {"login_name", "user_password", "login_type", "mobile_no", "user_emailid", "emp_id", "remarks", "is_active"}
                values.Add("@" & strCol)
                values.Add(If(IsDBNull(row(strCol)), If(strCol = "emp_id" Or strCol = "is_active", CObj(0), CObj("")), row(strCol)))
            Next
            If intId = 0 Then
                Dim ds As New DataSet
                SQL = "select isnull(max(id),0)+1 as id from login_info"
                FillText(ds, "MaxId", strDbType)
                intId = CInt(ds.Tables("MaxId").Rows(0)("id"))
                SQL = "insert into login_info (id, login_name, user_password, login_type, permission_id, mobile_no, user_emailid, emp_id, address, remarks, is_active, tag_type) " &
                      "values (@id, @login_name, @user_password, @login_type, 0, @mobile_no, @user_emailid, @emp_id, '', @remarks, @is_active, 'USER')"
            Else
                SQL = "update login_info set login_name=@login_name, user_password=case when @user_password='' then user_password else @user_password end, " &
                      "login_type=@login_type, mobile_no=@mobile_no, user_emailid=@user_emailid, emp_id=@emp_id, remarks=@remarks, is_active=@is_active where id=@id"
            End If
            values.InsertRange(0, {"@id", intId})
            ExecText(strDbType, values.ToArray())
            Return intId
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Gives role intRoleId every control of each form of dtForms (id, chk) whose chk is 1 and
    ''' denies those of the others, in place of the role's earlier rights.
    ''' </summary>
    Public Function SaveRights(ByVal intRoleId As Integer, ByVal strRoleName As String, ByVal dtForms As DataTable, Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            SQL = "delete from user_access_master where userid=@userid"
            ExecText(strDbType, "@userid", intRoleId)
            For Each row As DataRow In dtForms.Rows
                SQL = "insert into user_access_master (id, userid, username, formID, controlID, [value]) " &
                      "select @id, @userid, @username, formID, controlID, @value from form_control_master where formID=@formID"
                ExecText(strDbType, "@id", intRoleId, "@userid", intRoleId, "@username", strRoleName, "@value", If(Val(row("chk").ToString) <> 0, 1, 0), "@formID", CInt(row("id")))
            Next
            Return True
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Makes the employees of intEmpIds the team of approver intApproverId (tbl_team, User_Type U):
    ''' its earlier members leave it, and each employee given leaves any other team.
    ''' </summary>
    Public Function SaveTeam(ByVal intApproverId As Integer, ByVal strTagType As String, ByVal intEmpIds As IEnumerable(Of Integer), Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            SQL = "delete from tbl_team where App_id=@App_id"
            ExecText(strDbType, "@App_id", intApproverId)
            For Each intEmpId As Integer In intEmpIds
                SQL = "delete from tbl_team where emp_id=@emp_id"
                ExecText(strDbType, "@emp_id", intEmpId)
                SQL = "insert into tbl_team (sno, emp_id, App_id, Tag_type, User_Type) select isnull(max(sno),0)+1, @emp_id, @App_id, @Tag_type, 'U' from tbl_team"
                ExecText(strDbType, "@emp_id", intEmpId, "@App_id", intApproverId, "@Tag_type", strTagType)
            Next
            Return True
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>REMOVE takes the user's role away; any other tag deletes the login with its role, allowed masters and photo.</summary>
    Public Function DeleteUser(ByVal intUserId As Integer, ByVal strDbType As String, ByVal strTag As String) As Boolean
        Try
            SQL = "delete from role_user_relation where userid=@userid"
            ExecText(strDbType, "@userid", intUserId)
            If strTag.ToUpper = "REMOVE" Then Return True
            SQL = "delete from user_app_permission where userid=@userid"
            ExecText(strDbType, "@userid", intUserId)
            SQL = "delete from tbl_image where emp_id=@emp_id and img_tag=@img_tag"
            ExecText(strDbType, "@emp_id", intUserId, "@img_tag", "User_Photo")
            SQL = "delete from login_info where id=@id"
            ExecText(strDbType, "@id", intUserId)
            Return True
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region
End Class
