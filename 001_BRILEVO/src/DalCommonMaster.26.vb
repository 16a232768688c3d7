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
    ''' Table User_info for strTag: ROLE the roles (id, name); USER the logins with their role
    ''' (id, login_name, role_name); CHECK the role held by user intUserId; INSERT gives user intUserId
    ''' role intId in place of any other; ACCESS the rights of user intUserId's role (formID,
    ''' controlID, value 1 allowed / 0 denied, with the control's ctrName and the childctrname of the
    ''' form's menu button).
    ''' </summary>
    Public Function Execute_SP_User(ByVal strTag As String, ByVal strDbType As String, ByVal intId As Integer, ByVal intUserId As Integer) As DataSet
        Try
            Dim ds As New DataSet
            Select Case strTag.ToUpper
                Case "ROLE"
                    SQL = "select id, name from emp_common_master where tag_type=@tag_type order by name"
                    FillText(ds, "User_info", strDbType, "@tag_type", "ROLE")
                Case "USER"
                    SQL = "select a.id, a.login_name, c.name as role_name from (login_info a left join role_user_relation b on b.userid=a.id) left join emp_common_master c on c.id=b.roleid order by a.login_name"
                    FillText(ds, "User_info", strDbType)
                Case "CHECK"
                    SQL = "select roleid, userid from role_user_relation where userid=@userid"
                    FillText(ds, "User_info", strDbType, "@userid", intUserId)
                Case "INSERT"
                    SQL = "delete from role_user_relation where userid=@userid"
                    ExecText(strDbType, "@userid", intUserId)
                    SQL = "insert into role_user_relation (roleid, userid) values (@roleid, @userid)"
                    ExecText(strDbType, "@roleid", intId, "@userid", intUserId)
                Case "ACCESS"
                    ' user_access_master keeps the role's id in userid; Access names its flag value_data.
                    SQL = "select a.formID, a.controlID, " & If(strDbType.Trim.ToUpper = "ACCESS", "cint(a.value_data)", "a.[value]") & " as [value], c.ctrName, f.childctrname " &
                          "from ((user_access_master a inner join role_user_relation r on a.userid=r.roleid) left join form_control_master c on (c.formID=a.formID and c.controlID=a.controlID)) left join form_master f on f.id=a.formID " &
                          "where r.userid=@userid"
                    FillText(ds, "User_info", strDbType, "@userid", intUserId)
            End Select
            Return ds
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
