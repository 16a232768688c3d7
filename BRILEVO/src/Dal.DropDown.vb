' Builds the common-master data object by passing the connection string and database type to
' DALBase, then stores the form tag, connection string and user id; Dispose only calls the base
' Dispose.
Imports System.Data.SqlClient
Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports Microsoft.Practices.EnterpriseLibrary.Data.Sql
Imports DBAccess

Partial Public Class DalCommonMaster
    Inherits DALBase

#Region "Private Variable Declarations"
    Private strMasterTag As String
    ''' <summary>
    ''' Holds 1 when the constructor is called without a user id.
    ''' </summary>
    Private intCurrent_User As Integer
#End Region


#Region " Public Methods   "
    'CommonMaster Constructor
    Public Sub New(ByVal ConString As String, ByVal strFrmTag As String, Optional ByVal strDbType As String = "SQL", Optional ByVal intUserId As Integer = 1)
        ' strDbType is "SQL" unless the caller gives another value.
        MyBase.New(ConString, strDbType)
        strMasterTag = strFrmTag
        strConstring = ConString
        intCurrent_User = intUserId
    End Sub

    'CommonMaster Dispose Method
    Public Sub Dispose()
        MyBase.Dispose()
    End Sub

#End Region


End Class
