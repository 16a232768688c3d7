' Captures the key of the grid row the user enters and forwards context-menu commands to the
' matching button handlers. On each cell entry, the upper-cased form tag picks which column
' becomes intMaster_Id. Some tags also fill strEmpName, date_Applicable or intMaster_Filter2_Id,
' and the entered column's name becomes the search field. IsAlreadyExistName and Validate_Deletion
' then pass intMaster_Id to a common master object built from the connection string and a tag, so
' they act on whichever row was entered last. Handler errors go to ShowErrorMessage instead of
' propagating.
Partial Public Class UserControlMain
    Inherits System.Windows.Forms.UserControl


    Private Sub DgvMain_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMain.CellEnter
        Try
            ' While blnLoad is True nothing is captured, so the shared fields keep their previous
            ' values.
            If blnLoad = True Then Exit Sub

            ' Tags are compared upper-cased, so matching ignores case. A tag with no branch leaves
            ' intMaster_Id unchanged. If a named column is missing, Item throws, and the fields
            ' set before the failure stay updated.
            If strFrmTag.ToUpper = "EMPMST" Then
                intMaster_Id = DgvMain.Item("employee_id", e.RowIndex).Value
                strEmpName = DgvMain.Item("Employee Name", e.RowIndex).Value
            ElseIf strFrmTag.ToUpper = "DEVICE" Or strFrmTag.ToUpper = "CONTROLLER" Then
                intMaster_Id = DgvMain.Item("Dev_id", e.RowIndex).Value
                ' Dev_code is converted with ToString, unlike the name columns, which rely on
                ' implicit conversion.
                strDevCode = DgvMain.Item("Dev_code", e.RowIndex).Value.ToString
            ElseIf strFrmTag.ToUpper = "DEPARTMENT" Or strFrmTag.ToUpper = "DESIGNATION" Or
                    strFrmTag.ToUpper = "GRADE" Or strFrmTag.ToUpper = "QUALIFICATION" Or
                    strFrmTag.ToUpper = "BLOODGROUP" Or strFrmTag.ToUpper = "RELIGION" Or
                    strFrmTag.ToUpper = "NATIONALITY" Or strFrmTag.ToUpper = "SOCIALSTATUS" Or strFrmTag.ToUpper = "SHIFTGROUP" Or
                    strFrmTag.ToUpper = "LEAVETYPE" Or strFrmTag.ToUpper = "LEAVE_APPROVAL" Or strFrmTag.ToUpper = "ROLE" Or
                    strFrmTag.ToUpper = "USERACCESS" Or strFrmTag.ToUpper = "REPORTGROUPMASTER" Or strFrmTag.ToUpper = "OCCUPATION" Then
                ' All of these lookup-style tags take their key from a column named "id".
                intMaster_Id = DgvMain.Item("id", e.RowIndex).Value
            ElseIf strFrmTag.ToUpper = "BRANCH" Then
                intMaster_Id = DgvMain.Item("id", e.RowIndex).Value
            ElseIf strFrmTag.ToUpper = "COUNTRY" Or strFrmTag.ToUpper = "STATE" Or strFrmTag.ToUpper = "CITY" Then
                intMaster_Id = DgvMain.Item("id", e.RowIndex).Value
            ElseIf strFrmTag.ToUpper = "SHIFTMASTER" Or strFrmTag.ToUpper = "ROSTERMASTER" Then
                intMaster_Id = DgvMain.Item("id", e.RowIndex).Value
            ElseIf strFrmTag.ToUpper = "LEAVEGROUP" Then
                intMaster_Id = DgvMain.Item("id", e.RowIndex).Value
                ' For leave groups, date_Applicable is read from start_month rather than an
                ' applicable_date column.
                date_Applicable = DgvMain.Item("start_month", e.RowIndex).Value
            ElseIf strFrmTag.ToUpper = "HOLIDAYMST" Then
                intMaster_Id = DgvMain.Item("id", e.RowIndex).Value
            ElseIf strFrmTag.ToUpper = "HOLIDAYGROUP" Then
                intMaster_Id = DgvMain.Item("id", e.RowIndex).Value
            ElseIf strFrmTag.ToUpper = "CATEGORY" Or strFrmTag.ToUpper = "STUCATEGORY" Then
                intMaster_Id = DgvMain.Item("id", e.RowIndex).Value
                ' Category tags store the row's applicable_date alongside the key.
                date_Applicable = DgvMain.Item("applicable_date", e.RowIndex).Value
            ElseIf strFrmTag.ToUpper = "COMPMST" Then
                intMaster_Id = DgvMain.Item("id", e.RowIndex).Value
            ElseIf strFrmTag.ToUpper = "USER" Then
                intMaster_Id = DgvMain.Item("id", e.RowIndex).Value
            ElseIf strFrmTag.ToUpper = "LEAVE_ENTRY" Or strFrmTag.ToUpper = "ONDUTY_ENTRY" Then
                intMaster_Id = DgvMain.Item("employee_id", e.RowIndex).Value
                strEmpName = DgvMain.Item("Employee Name", e.RowIndex).Value
            ElseIf strFrmTag.ToUpper = "SCHEDULER" Then
                intMaster_Id = DgvMain.Item("id", e.RowIndex).Value
                ' For the scheduler, strEmpName holds the Type column's value, not a person's
                ' name.
                strEmpName = DgvMain.Item("Type", e.RowIndex).Value
            ElseIf strFrmTag.ToUpper = "USERPERMISSION" Then
                intMaster_Id = DgvMain.Item("userid", e.RowIndex).Value
            ElseIf strFrmTag.ToUpper = "TEMPLATE_MST" Then
                intMaster_Id = DgvMain.Item("id", e.RowIndex).Value
            ElseIf strFrmTag.ToUpper = "REPORTGROUPCONFIG" Then
                intMaster_Id = DgvMain.Item("id", e.RowIndex).Value
            ElseIf strFrmTag.ToUpper = "EMAILCONFIQ" Then
                intMaster_Id = DgvMain.Item("id", e.RowIndex).Value
            ElseIf strFrmTag.ToUpper = "SCHEDULER" Then
                intMaster_Id = DgvMain.Item("id", e.RowIndex).Value
            ElseIf strFrmTag.ToUpper = "REPORTGROUPEMP" Then
                intMaster_Id = DgvMain.Item("id", e.RowIndex).Value
            ElseIf strFrmTag.ToUpper = "REPORTCONFIGTRA" Then
                ' This key is the report group, not the row's own id.
                intMaster_Id = DgvMain.Item("report_groupid", e.RowIndex).Value
            ElseIf strFrmTag.ToUpper = "APPROVER" Then
                ' Approvers are keyed by the employee's user id column.
                intMaster_Id = DgvMain.Item("emp_userid", e.RowIndex).Value
            ElseIf strFrmTag.ToUpper = "EMP_TEMPLATE" Or strFrmTag.ToUpper = "STU_TEMPLATE" Then
                intMaster_Id = DgvMain.Item("id", e.RowIndex).Value
            ElseIf strFrmTag.ToUpper = "SMSCONFIQ" Then
                intMaster_Id = DgvMain.Item("id", e.RowIndex).Value
            ElseIf strFrmTag.ToUpper = "SMSAPI" Then
                intMaster_Id = DgvMain.Item("id", e.RowIndex).Value
            ElseIf strFrmTag.ToUpper = "REPORTTEMPLATE" Then
                intMaster_Id = DgvMain.Item("template_id", e.RowIndex).Value
            ElseIf strFrmTag.ToUpper = "CLASS_MST" Then
                intMaster_Id = DgvMain.Item("id", e.RowIndex).Value
                strEmpName = DgvMain.Item("class_name", e.RowIndex).Value
            ElseIf strFrmTag.ToUpper = "SESSION_MST" Then
                intMaster_Id = DgvMain.Item("id", e.RowIndex).Value
                strEmpName = DgvMain.Item("session_name", e.RowIndex).Value
            ElseIf strFrmTag.ToUpper = "SCHOOLMST" Then
                intMaster_Id = DgvMain.Item("id", e.RowIndex).Value
            ElseIf strFrmTag.ToUpper = "SUBJECTMST" Then
                intMaster_Id = DgvMain.Item("id", e.RowIndex).Value
            ElseIf strFrmTag.ToUpper = "EMAILSMS" Then
                intMaster_Id = DgvMain.Item("id", e.RowIndex).Value
                ' A second key goes to intMaster_Filter2_Id so the row can be identified by its
                ' group as well.
                intMaster_Filter2_Id = DgvMain.Item("stu_group_id", e.RowIndex).Value
            End If

            ' strFieldNm keeps the internal column name for searching, while the label shows the
            ' header. Entering a column headed "Employee Name" shows "Search On Employee Name".
            strFieldNm = DgvMain.Columns(e.ColumnIndex).Name
            lbl_Search.Text = "Search On " & DgvMain.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub NewAltNToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewAltNToolStripMenuItem.Click
        Try
            ' The menu item reuses the button handler with the same sender and args, so both paths
            ' behave identically.
            btn_New_Click(sender, e)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub ModifyAltMToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ModifyAltMToolStripMenuItem.Click
        Try
            btn_Modify_Click(sender, e)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub ViewAltVToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ViewAltVToolStripMenuItem.Click
        Try
            btn_View_Click(sender, e)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub DeleteAltDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteAltDToolStripMenuItem.Click
        Try
            ' For employee masters, deletion from this menu is refused with a warning, leaving the
            ' toolbar Delete button as the route.
            If strFrmTag.ToUpper = "EMPMST" Then
                MessageBox.Show("Sorry... You can't delete employeee here click on above Delete button", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            btn_Delete_Click(sender, e)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Public Function IsAlreadyExistName(ByVal strTag As String) As Boolean
        ' The database type is fixed to "SQL" here, whereas Validate_Deletion uses strDbtype.
        Using myobj As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, strTag, "SQL", 1)
            ' intMaster_Id goes through ToString then CInt, so a non-numeric value throws here.
            ' The empty name, 0 and Date.MinValue are passed as fixed arguments.
            Return myobj.IsAlreadyMasterName("", CInt(intMaster_Id.ToString), 0, "SQL", Date.MinValue)
        End Using
    End Function

    Public Function Validate_Deletion(ByVal strTag As String, Optional strCode As String = "0") As String
        ' The tag selects which master the common object works against. The object is disposed on
        ' leaving the Using block, including after an exception.
        Using myobj As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, strTag, strDbtype, 1)
            Try
                ' strCode defaults to "0" when the caller gives none.
                Return myobj.Validate_Deletion(intMaster_Id, strDbtype, strCode)
            Catch ex As Exception
                ' The exception is shown in a plain message box and not rethrown, so execution
                ' falls through to the final Return.
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
        ' Nothing is reached only after a failure, so callers must treat a Nothing result as no
        ' answer.
        Return Nothing
    End Function

End Class
