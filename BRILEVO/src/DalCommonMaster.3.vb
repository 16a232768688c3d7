' Both methods run an Oracle stored procedure through the inherited DALBase helpers: set the
' procedure name in SQL, prepare an Oracle command, add Varchar2 input parameters, then execute it
' and return its Boolean result.
Imports Oracle.DataAccess.Client

Partial Public Class DalCommonMaster
    Inherits DALBase

#Region "Methods for Create static table in Oracle "
    Public Function Create_StaticTableOracle(ByVal strval As String) As Boolean
        Try
            SQL = "SP_CreateStaticTable"
            Me.InitializeCommand("Oracle")
            Me.AddParameter("strval", OracleDbType.Varchar2, 50, strval, ParameterDirection.Input)
            Return Me.ExecuteStoredProcedure("Oracle")
        Catch ex As Exception
            ' The rethrown exception keeps only the caught message and inner exception, so callers
            ' get a plain Exception rather than the original type.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region
#Region "Methods for Create Table Oracle From Existing Table "
    Public Function Create_TableOraFromExistingTable(ByVal strNewtableName As String, ByVal strExistingtableName As String) As Boolean
        Try
            SQL = "SP_CreateCopyTable"
            Me.InitializeCommand("Oracle")
            Me.AddParameter("strNewtableName", OracleDbType.Varchar2, 50, strNewtableName, ParameterDirection.Input)
            ' Parameters are added new-table first, then existing-table, the same order as the
            ' method's arguments.
            Me.AddParameter("strExistingtableName", OracleDbType.Varchar2, 50, strExistingtableName, ParameterDirection.Input)
            Return Me.ExecuteStoredProcedure("Oracle")
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function
#End Region
End Class
