Imports BRILEVO

''' <summary>
''' Business-layer entry point for logins, roles and rights (login_info, role_user_relation,
''' user_access_master). It owns one data-layer object and passes each call to it; a failure comes
''' back as a new System.Exception with the message and inner exception of the one caught, as in
''' TORMENEXCommonMaster.
''' </summary>
Public Class TORMENEXUser : Implements IDisposable
    Dim objDALCommonMaster As DalCommonMaster
    Private disposedValue As Boolean = False        ' To detect redundant calls

    Public Sub New(ByVal Constring As String, Optional ByVal strDbType As String = "SQL")
        objDALCommonMaster = New DalCommonMaster(Constring, "USER", strDbType)
    End Sub

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            objDALCommonMaster.Dispose()
            objDALCommonMaster = Nothing
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

    ''' <summary>True when the name and the (encrypted) password match a login; intUserId then holds its id.</summary>
    Public Function CanLogIn(ByVal strUserName As String, ByVal strPassword As String, ByRef intUserId As Integer, Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            Return objDALCommonMaster.CanLogIn(strUserName, strPassword, intUserId, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>Table Users_info: every login.</summary>
    Public Function GetUser_Info(Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            Return objDALCommonMaster.GetUser_Info(strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Table User_info: ROLE the roles, RIGHTS the forms a role holds, USER the logins with their role, CHECK the role of user
    ''' intUserId, INSERT gives that user role intId, ACCESS the rights of the user's role.
    ''' strOption is not read.
    ''' </summary>
    Public Function Execute_SP_User(ByVal strTag As String, ByVal strDbType As String, ByVal intId As Integer, ByVal intUserId As Integer, ByVal strOption As String) As DataSet
        Try
            Return objDALCommonMaster.Execute_SP_User(strTag, strDbType, intId, intUserId)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>Adds (id 0) or updates the login in table Users_info; returns its id.</summary>
    Public Function SaveUser(ByVal Master As DataSet, Optional ByVal strDbType As String = "SQL") As Integer
        Try
            Return objDALCommonMaster.SaveUser(Master, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>Sets the rights of role intRoleId per form (dtForms: id, chk).</summary>
    Public Function SaveRights(ByVal intRoleId As Integer, ByVal strRoleName As String, ByVal dtForms As DataTable, Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            Return objDALCommonMaster.SaveRights(intRoleId, strRoleName, dtForms, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>Makes the employees given the team of approver intApproverId.</summary>
    Public Function SaveTeam(ByVal intApproverId As Integer, ByVal strTagType As String, ByVal intEmpIds As IEnumerable(Of Integer), Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            Return objDALCommonMaster.SaveTeam(intApproverId, strTagType, intEmpIds, strDbType)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>REMOVE takes the user's role away; otherwise the login is deleted.</summary>
    Public Function DeleteUser(ByVal intUserId As Integer, Optional ByVal strDbType As String = "SQL", Optional ByVal strTag As String = "") As Boolean
        Try
            Return objDALCommonMaster.DeleteUser(intUserId, strDbType, strTag)
        Catch ex As Exception
            Throw New System.Exception(ex.Message, ex.InnerException)
        End Try
    End Function
End Class
