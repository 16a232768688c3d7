Imports System.Data.SqlClient
Imports Oracle.DataAccess.Client

Partial Public Class DalCommonMaster
    Inherits DALBase

    Public Function Delete_Allowance(ByVal intEmp_Id As Integer, ByVal strTag As String, Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            If strDbType.Trim.ToUpper = "SQL" Then
                SQL = "exec sp_Delete_Allowance @intEmp_Id,@strTag"
                InitializeCommand(strDbType)
                AddParameter("@intEmp_Id", SqlDbType.Int, 32, intEmp_Id)
                AddParameter("@strTag", SqlDbType.NVarChar, 1, strTag)
            Else
                SQL = "sp_Delete_Allowance"
                InitializeCommand(strDbType)
                AddParameter(":intEmp_Id", OracleDbType.Int32, 32, intEmp_Id, ParameterDirection.Input)
                AddParameter(":strTag", OracleDbType.Char, 1, strTag, ParameterDirection.Input)
            End If
            Delete_Allowance = ExecuteStoredProcedure(strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#Region "ImageTable"

    Public Function AddImage(ByVal intId As Integer, ByVal imageData As Byte(), ByVal strType As String, Optional ByVal strRemarks As String = "", Optional ByVal strDbType As String = "SQL") As Boolean
        Try
            If strDbType.Trim.ToUpper = "SQL" Then
                SQL = "exec sp_addimage @intId,@imageData,@strType,@strRemarks"
                InitializeCommand(strDbType)
                AddParameter("@intId", SqlDbType.Int, 32, intId)
                AddParameter("@ImageData", SqlDbType.VarBinary, 8060, imageData)
                AddParameter("@strType", SqlDbType.VarChar, 20, strType)
                AddParameter("@strRemarks", SqlDbType.VarChar, 100, strRemarks)
            Else
                If strDbType.Trim.ToUpper = "ACCESS" Then
                    AddImage = DalModuleFunction.InsertImage(strConstring, intId, imageData, strType, strRemarks, strDbType)
                    Exit Function
                Else
                    SQL = "sp_addimage"
                    InitializeCommand(strDbType)
                    AddParameter(":intId", OracleDbType.Int32, 32, intId, ParameterDirection.Input)
                    AddParameter(":ImageData", OracleDbType.Blob, 8060, imageData, ParameterDirection.Input)
                    AddParameter(":strType", OracleDbType.Varchar2, 20, strType, ParameterDirection.Input)
                    AddParameter(":strRemarks", OracleDbType.Varchar2, 100, strRemarks, ParameterDirection.Input)

                End If
            End If
            AddImage = ExecuteStoredProcedure(strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function GetImage(ByVal intMasterId As Integer, ByVal strTag_Type As String, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            GetImage = New DataSet

            If strDbType.Trim.ToUpper = "SQL" Then
                SQL = "exec [sp_GetImageByID] @intMasterId,@strTag_Type"
                InitializeCommand(strDbType)
                AddParameter("@intMasterId", SqlDbType.Int, 32, intMasterId)
                AddParameter("@strTag_Type", SqlDbType.VarChar, 20, strTag_Type)
            ElseIf strDbType.Trim.ToUpper = "ACCESS" Then
                SQL = "SELECT img_data FROM tbl_Image WHERE emp_id=? and img_tag=?"
                InitializeCommand(strDbType)
                AddParameter("@intMasterId", OleDb.OleDbType.Integer, 32, intMasterId)
                AddParameter("@strTag_Type", OleDb.OleDbType.VarChar, 20, strTag_Type)
            Else
                SQL = "sp_GetImageByID"
                InitializeCommand(strDbType)
                AddParameter("intMasterId", OracleDbType.Int32, 32, intMasterId, ParameterDirection.Input)
                AddParameter("strTag_Type", OracleDbType.Varchar2, 20, strTag_Type, ParameterDirection.Input)
                AddParameter("strCur", OracleDbType.RefCursor, ParameterDirection.Output)
            End If

            FillDataSet(GetImage, "Image", strDbType)

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function GetImage_All(ByVal strTag_Type As String, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            GetImage_All = New DataSet
            If strDbType.Trim.ToUpper = "SQL" Then
                SQL = "exec [sp_GetImageAll] @strTag_Type"
                InitializeCommand(strDbType)
                AddParameter("@strTag_Type", SqlDbType.VarChar, 20, strTag_Type)
            ElseIf strDbType.Trim.ToUpper = "ACCESS" Then
                SQL = "SELECT * FROM tbl_Image WHERE img_tag=?"
                InitializeCommand(strDbType)
                AddParameter("@strTag_Type", OleDb.OleDbType.VarChar, 20, strTag_Type)
            Else
                SQL = "sp_GetImageAll"
                InitializeCommand(strDbType)
                AddParameter("strTag_Type", OracleDbType.Varchar2, 20, strTag_Type, ParameterDirection.Input)
                AddParameter("strCur", OracleDbType.RefCursor, ParameterDirection.Output)
            End If
            FillDataSet(GetImage_All, "Image", strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

#End Region

    Public Sub GetFirstandLastDateofYear(ByVal iyear As Integer, ByRef strdtStart As String, ByRef strdtEnd As String, Optional ByVal strDbtype As String = "SQL")
        Dim dtStart As New DateTime(iyear, 1, 1)
        Dim dtEnd As New DateTime(iyear, 12, 31)

        If strDbtype.ToUpper = "SQL" Then

            strdtStart = dtStart.Year.ToString + "-" + dtStart.Month.ToString + "-" + dtStart.Day.ToString
            strdtEnd = dtEnd.Year.ToString + "-" + dtEnd.Month.ToString + "-" + dtEnd.Day.ToString
        Else
            strdtStart = dtStart.Day.ToString + "-" + dtStart.Month.ToString + "-" + dtStart.Year.ToString
            strdtEnd = dtEnd.Day.ToString + "-" + dtEnd.Month.ToString + "-" + dtEnd.Year.ToString
        End If

    End Sub

#Region "Roster Assignment"


    Public Function RosterAssignment(ByVal iRosterID As Integer, ByVal strEmpID As String, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            RosterAssignment = New DataSet

            If strDbType.Trim.ToUpper = "SQL" Then
                SQL = "exec sp_Insert_Roster_Assign @RosterID,@Emp_ID"
                InitializeCommand(strDbType)
                AddParameter("@RosterID", SqlDbType.Int, 32, iRosterID)
                AddParameter("@Emp_ID", SqlDbType.VarChar, 8000, strEmpID)
            Else
                If strDbType.Trim.ToUpper = "ACCESS" Then
                    RosterAssignment = DalModuleFunction.RosterAssignment_Data(strConstring, iRosterID, strEmpID, strDbType)
                    Exit Function
                Else
                    SQL = "sp_Insert_Roster_Assign"
                    InitializeCommand(strDbType)
                    AddParameter(":RosterID", OracleDbType.Int32, 32, iRosterID, ParameterDirection.Input)
                    AddParameter(":Emp_ID", OracleDbType.Varchar2, 8000, strEmpID, ParameterDirection.Input)
                End If
            End If

            ExecuteStoredProcedure(strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    Public Function CheckRosterAssignment(ByVal iRosterID As Integer, ByVal strEmpID As String, Optional ByVal strDbType As String = "SQL") As DataTable
        Try
            CheckRosterAssignment = New DataTable

            If strDbType.Trim.ToUpper = "SQL" Then
                CheckRosterAssignment = New DataTable
                SQL = "exec sp_CheckRosterAssignment @RosterID,@Emp_ID"
                InitializeCommand(strDbType)
                AddParameter("@RosterID", SqlDbType.Int, 32, iRosterID)
                AddParameter("@Emp_ID", SqlDbType.VarChar, 8000, strEmpID)
            Else
                If strDbType.Trim.ToUpper = "ACCESS" Then
                    CheckRosterAssignment = DalModuleFunction.CheckRosterAssignment_Data(strConstring, iRosterID, strEmpID, strDbType)
                    Exit Function
                Else
                    CheckRosterAssignment = New DataTable
                    SQL = "sp_CheckRosterAssignment"
                    InitializeCommand(strDbType)
                    AddParameter("iRosterID", OracleDbType.Int32, 32, iRosterID, ParameterDirection.Input)
                    AddParameter("strEmpID", OracleDbType.Varchar2, 100, strEmpID, ParameterDirection.Input)
                    AddParameter("strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                End If
            End If

            FillDataTable(CheckRosterAssignment, strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    Public Function DeleteRosterAssignment(ByVal iRosterID As Integer, ByVal strEmpID As String, Optional ByVal strDbType As String = "SQL") As DataSet
        Try
            DeleteRosterAssignment = New DataSet

            If strDbType.Trim.ToUpper = "SQL" Then
                SQL = "exec sp_DeleteRoster @RosterID,@Emp_ID"
                InitializeCommand(strDbType)
                AddParameter("@RosterID", SqlDbType.Int, 32, iRosterID)
                AddParameter("@Emp_ID", SqlDbType.VarChar, 8000, strEmpID)
            Else
                If strDbType.Trim.ToUpper = "ACCESS" Then
                    Dim str(1) As String
                    str(0) = "delete  from emp_shift_schedule  where  roster_id=" & iRosterID.ToString & " and employee_id in (select emp_id from " & strEmpID & ") "
                    str(1) = "drop table " & strEmpID & ""
                    Execute_Multiple_Tran(str, strDbType)
                    Exit Function
                Else
                    SQL = "sp_DeleteRoster"
                    InitializeCommand(strDbType)
                    AddParameter(":RosterID", OracleDbType.Int32, 32, iRosterID, ParameterDirection.Input)
                    AddParameter(":Emp_ID", OracleDbType.Varchar2, 8000, strEmpID, ParameterDirection.Input)
                End If
            End If

            ExecuteStoredProcedure(strDbType)
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

#End Region

    Public Sub ExecuteQuery(ByRef strQuery As String, ByRef strError As String, ByRef dS As DataSet, Optional ByVal strDbType As String = "SQL")
        Try
            dS.Clear()
            strError = ""
            SQL = strQuery
            InitializeCommand(strDbType)
            FillDataSet(dS, "GET", strDbType)
        Catch ex As Exception
            strError = ex.Message

            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Sub

    Public Function Validate_Deletion(ByVal Master_Id As Integer, Optional ByVal strDbType As String = "SQL", Optional ByVal strTag As String = "") As String
        Try
            Dim dS As New DataSet
            If strDbType.ToUpper = "SQL" Then
                If strMasterTag.ToUpper = "CATEGORY" Or strMasterTag.ToUpper = "SHIFTMASTER" Or strMasterTag.ToUpper = "SHIFTGROUP" Or _
                    strMasterTag.ToUpper = "ROSTERMASTER" Or strMasterTag.ToUpper = "LEAVEGROUP" _
                    Or strMasterTag.ToUpper = "HOLIDAYGROUP" Or strMasterTag.ToUpper = "BRANCH" Or strMasterTag.ToUpper = "COMPMST" _
                    Or strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "DESIGNATION" Or strMasterTag.ToUpper = "GRADE" _
                    Or strMasterTag.ToUpper = "QUALIFICATION" Or strMasterTag.ToUpper = "LEAVETYPE" Or strMasterTag.ToUpper = "LEAVE_APPROVAL" _
                    Or strMasterTag.ToUpper = "HOLIDAYMST" Or strMasterTag.ToUpper = "BLOODGROUP" Or strMasterTag.ToUpper = "RELIGION" _
                    Or strMasterTag.ToUpper = "NATIONALITY" Or strMasterTag.ToUpper = "SOCIALSTATUS" Or strMasterTag.ToUpper = "COUNTRY" _
                    Or strMasterTag.ToUpper = "STATE" Or strMasterTag.ToUpper = "CITY" Or strMasterTag.ToUpper = "ROLE" Or strMasterTag.ToUpper = "USER" _
                    Or strMasterTag.ToUpper = "SHIFT_REMOVE_FROMGROUP" Or strMasterTag.ToUpper = "DEVICE" Or strMasterTag.ToUpper = "REPORTGROUPMASTER" Or strMasterTag.ToUpper = "REPORTCONFIGTRA" _
                    Or strMasterTag.ToUpper = "REPORTGROUPEMP" Or strMasterTag.ToUpper = "EMPMST" Or strMasterTag.ToUpper = "APPROVER" _
                    Or strMasterTag.ToUpper = "OCCUPATION" Or strMasterTag.ToUpper = "SCHOOLMST" Or strMasterTag.ToUpper = "STUCATEGORY" _
                    Or strMasterTag.ToUpper = "CONTROLLER" Or strMasterTag.ToUpper = "BATCHMST" Or strMasterTag.ToUpper = "SUBJECTMST" _
                    Then

                    If strMasterTag.ToUpper = "DEVICE" Or strMasterTag.ToUpper = "CONTROLLER" Then
                        strMasterTag = "DEVICE"
                    End If
                    strTag = "'" & Replace(strTag, "'", "''") & "'"

                    SQL = "exec SP_Validate_AllMaster '" & strMasterTag.ToUpper & "'," & CStr(Master_Id) & "," & strTag & " "
                ElseIf strMasterTag.ToUpper = "SET_DATEFORMAT" Then
                    SQL = "exec SP_TmpTxtImport '" & Replace(strTag, "'", "''") & "'"
                    InitializeCommand(strDbType)
                ElseIf strMasterTag.ToUpper = "CLASS_MST" Then
                    SQL = "exec sp_DeleteClass " & CStr(Master_Id) & ""
                ElseIf strMasterTag.ToUpper = "SESSION_MST" Then
                    SQL = "exec sp_DeleteSession " & CStr(Master_Id) & ""
                End If
            Else
                If strDbType.ToUpper = "ACCESS" Then
                    Validate_Deletion = DalModuleFunction.SP_Validate_AllMaster(strConstring, strMasterTag, Master_Id, strTag, strDbType).Tables("Master_info").Rows(0).Item("Caption").ToString()
                    Exit Function
                Else
                    If strMasterTag.ToUpper = "CATEGORY" Or strMasterTag.ToUpper = "SHIFTMASTER" Or strMasterTag.ToUpper = "SHIFTGROUP" Or _
                          strMasterTag.ToUpper = "ROSTERMASTER" Or strMasterTag.ToUpper = "LEAVEGROUP" _
                          Or strMasterTag.ToUpper = "HOLIDAYGROUP" Or strMasterTag.ToUpper = "BRANCH" Or strMasterTag.ToUpper = "COMPMST" _
                          Or strMasterTag.ToUpper = "DEPARTMENT" Or strMasterTag.ToUpper = "DESIGNATION" Or strMasterTag.ToUpper = "GRADE" _
                          Or strMasterTag.ToUpper = "QUALIFICATION" Or strMasterTag.ToUpper = "LEAVETYPE" Or strMasterTag.ToUpper = "LEAVE_APPROVAL" _
                          Or strMasterTag.ToUpper = "HOLIDAYMST" Or strMasterTag.ToUpper = "BLOODGROUP" Or strMasterTag.ToUpper = "RELIGION" _
                          Or strMasterTag.ToUpper = "NATIONALITY" Or strMasterTag.ToUpper = "SOCIALSTATUS" Or strMasterTag.ToUpper = "COUNTRY" _
                          Or strMasterTag.ToUpper = "STATE" Or strMasterTag.ToUpper = "CITY" Or strMasterTag.ToUpper = "ROLE" Or strMasterTag.ToUpper = "USER" _
                          Or strMasterTag.ToUpper = "SHIFT_REMOVE_FROMGROUP" Or strMasterTag.ToUpper = "DEVICE" Or strMasterTag.ToUpper = "REPORTGROUPMASTER" Or strMasterTag.ToUpper = "REPORTCONFIGTRA" _
                          Or strMasterTag.ToUpper = "REPORTGROUPEMP" Or strMasterTag.ToUpper = "EMPMST" Or strMasterTag.ToUpper = "APPROVER" _
                          Then
                        SQL = "SP_Validate_AllMaster"
                        InitializeCommand(strDbType)
                        AddParameter(":strMasterTag", OracleDbType.Varchar2, 8000, strMasterTag, ParameterDirection.Input)
                        AddParameter(":Master_Id", OracleDbType.Int32, 32, Master_Id, ParameterDirection.Input)
                        AddParameter(":strTag", OracleDbType.Varchar2, 8000, strTag, ParameterDirection.Input)
                        AddParameter("strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                    ElseIf strMasterTag.ToUpper = "SET_DATEFORMAT" Then
                        SQL = "SP_TmpTxtImport"
                        InitializeCommand(strDbType)
                        AddParameter(":strTag", OracleDbType.Varchar2, 8000, strTag, ParameterDirection.Input)
                        AddParameter("strCur", OracleDbType.RefCursor, ParameterDirection.Output)
                    End If
                End If
            End If

            FillDataSet(dS, "show_message", strDbType)

            Validate_Deletion = dS.Tables("show_message").Rows(0).Item("Caption").ToString().Trim()
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

End Class
