' Handles searching, date-range changes, sorting, filtering and export for a shared grid, DgvMain,
' whose behaviour depends on the mode string strFrmTag: the attendance log ("ATT_LOG"), SMS/email
' log details ("SMS_EMAIL_LOG_DET"), or the student/employee master list. Filtering works by
' setting RowFilter on the DefaultView of cached DataTables and copying the filtered view into
' record tables. Clearing the search box, or changing the dates, falls back to the mode's fill or
' filter routine. The blnload flag suppresses reloads while the control is loading, and the
' strFieldNm column set elsewhere decides which column the search box matches.
Imports CustomControls
Partial Public Class UserControl_EmailSms
    Inherits System.Windows.Forms.UserControl

#Region "attendance"
#End Region

#Region "Page_Variable"
#End Region

#Region "Search"

    ''' <summary>
    ''' Runs on every keystroke and filters the cached table for the current mode by prefix match on
    ''' strFieldNm. It then resets the select-all counters and moves the current cell back to the
    ''' first row in the column the user was on.
    ''' </summary>
    Private Sub txt_Search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Try
            Dim w_Strwhere As String

            ' Only a null check guards the attendance branch; the other branches check the student
            ' or employee table instead.
            If strFrmTag.ToUpper = "ATT_LOG" Then '--- Attendance Log
                If Dt_filter_AttendenceLog Is Nothing Then Exit Sub

                ' Keeps the current column index so focus can be restored after the filter
                ' rebuilds the grid; when the grid has no rows, the previously saved value is
                ' kept.
                If DgvMain.RowCount - 1 < 0 Then
                    vCurCelId = vCurCelId
                ElseIf DgvMain.RowCount - 1 = 0 Then
                    vCurCelId = DgvMain.CurrentCell.ColumnIndex
                Else
                    vCurCelId = DgvMain.CurrentCell.ColumnIndex
                End If

                If txt_Search.Text.Trim.Length > 0 Then
                    w_Strwhere = ""

                    ' The value is converted to string so numeric and date columns can be
                    ' prefix-matched too. Single quotes are replaced by spaces before
                    ' EscapeLikeValue is applied, so typing "O'Ne" searches for "O Ne" followed by
                    ' any text.
                    Dt_filter_AttendenceLog.DefaultView.RowFilter = "Convert([" & strFieldNm & "],'System.String') Like '" & _
                                                               EscapeLikeValue(Replace(txt_Search.Text.Trim, "'", " ")) & "%' "

                    Dt_studRecord = Dt_FilterStudent.DefaultView.ToTable
                Else
                    ' An empty search box reloads the full attendance log rather than just
                    ' clearing the RowFilter.
                    Fill_Att_log()
                End If
            ElseIf strFrmTag.ToUpper = "SMS_EMAIL_LOG_DET" Then '--- Sms - Email Log Details
                If DgvMain.RowCount - 1 < 0 Then
                    vCurCelId = vCurCelId
                ElseIf DgvMain.RowCount - 1 = 0 Then
                    vCurCelId = DgvMain.CurrentCell.ColumnIndex
                Else
                    vCurCelId = DgvMain.CurrentCell.ColumnIndex
                End If

                If txt_Search.Text.Trim.Length > 0 Then
                    w_Strwhere = ""
                    ' The "Student" choice in ddl_SelectUser picks the student table; any other
                    ' selection filters the employee table.
                    If ddl_SelectUser.Text = "Student" Then
                        Dt_FilterStudent.DefaultView.RowFilter = "Convert([" & strFieldNm & "],'System.String') Like '" & _
                                                                EscapeLikeValue(Replace(txt_Search.Text.Trim, "'", " ")) & "%' " & w_Strwhere

                        Dt_studRecord = Dt_FilterStudent.DefaultView.ToTable
                    Else
                        Dt_filterEmployee.DefaultView.RowFilter = "Convert([" & strFieldNm & "],'System.String') Like '" & _
                                                                EscapeLikeValue(Replace(txt_Search.Text.Trim, "'", " ")) & "%' " & w_Strwhere

                        Dt_empRecord = Dt_filterEmployee.DefaultView.ToTable
                    End If

                Else
                    ' Clearing the search text reapplies the branch and class filters instead of
                    ' removing all filtering.
                    Filter_SMSEmail_Log_Grid()
                End If
            Else
                ' In master-list mode, exits before touching the grid if the table for the
                ' selected user type has not been loaded.
                If ddl_SelectUser.Text = "Student" Then
                    If Dt_FilterStudent Is Nothing Then Exit Sub
                Else
                    If Dt_filterEmployee Is Nothing Then Exit Sub
                End If

                If DgvMain.RowCount - 1 < 0 Then
                    vCurCelId = vCurCelId
                ElseIf DgvMain.RowCount - 1 = 0 Then
                    vCurCelId = DgvMain.CurrentCell.ColumnIndex
                Else
                    vCurCelId = DgvMain.CurrentCell.ColumnIndex
                End If

                If txt_Search.Text.Trim.Length > 0 Then
                    w_Strwhere = ""
                    If ddl_SelectUser.Text = "Student" Then
                        ' A non-zero id means a specific class, status, department or branch is
                        ' selected. Its dropdown text is added as an extra equality condition with
                        ' single quotes doubled, as the DataView expression syntax requires.
                        If intClass_Id <> 0 Then
                            w_Strwhere = "and [class name]='" & ddl_class.Text.Trim.Replace("'", "''") & "'"
                        End If
                        If intStatus_Id <> 0 Then
                            w_Strwhere = w_Strwhere & " and status='" & ddl_StuStatus.Text.Trim.Replace("'", "''") & "'"
                        End If
                    Else
                        If intdept_Id <> 0 Then
                            w_Strwhere = "and department='" & ddl_dept.Text.Trim.Replace("'", "''") & "'"
                        End If
                    End If
                    ' The branch condition applies to both students and employees, so it is
                    ' appended after the user-type-specific conditions.
                    If intBranch_Id <> 0 Then
                        w_Strwhere = w_Strwhere & "and branch='" & ddl_branch.Text.Trim.Replace("'", "''") & "'"
                    End If

                    If ddl_SelectUser.Text = "Student" Then
                        Dt_FilterStudent.DefaultView.RowFilter = "Convert([" & strFieldNm & "],'System.String') Like '" & _
                                                                EscapeLikeValue(Replace(txt_Search.Text.Trim, "'", " ")) & "%' " & w_Strwhere

                        Dt_studRecord = Dt_FilterStudent.DefaultView.ToTable
                    Else
                        Dt_filterEmployee.DefaultView.RowFilter = "Convert([" & strFieldNm & "],'System.String') Like '" & _
                                                                EscapeLikeValue(Replace(txt_Search.Text.Trim, "'", " ")) & "%' " & w_Strwhere

                        Dt_empRecord = Dt_filterEmployee.DefaultView.ToTable
                    End If

                Else
                    ' With no search text, the master grid is refiltered from the dropdown
                    ' selections alone.
                    Filter_MasterGrid()
                End If

            End If
            '---- it will store the total no of checkboxes for select all option
            TotalCheckBoxes = DgvMain.RowCount

            ' Rows just changed, so any earlier select-all count no longer matches the visible
            ' checkboxes.
            TotalCheckedCheckBoxes = 0

            If DgvMain.RowCount - 1 < 0 Then
                Exit Sub
            Else
                ' Row 0 is used because the filtered row order may differ from before.
                DgvMain.CurrentCell = DgvMain.Item(vCurCelId, 0)
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "Datefrom"
    ''' <summary>
    ''' Changing the start date reloads the SMS/email log in that mode and the attendance log in
    ''' every other mode. Reloading is skipped while blnload is set, so setting the initial dates
    ''' does not trigger fills.
    ''' </summary>
    Private Sub dtp_From_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp_From.TextChanged
        If blnload = True Then Exit Sub

        If strFrmTag.ToUpper = "SMS_EMAIL_LOG_DET" Then '--- Sms - Email Log Details
            Fill_SMS_Email_Log_Det()
        Else
            Fill_Att_log()
        End If
    End Sub

#End Region

#Region "Export"

    Private Sub btn_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ExportData_FromGrid(DgvMain, "Attendance Log", lbl_proPer, pro_Export, pnl_Export)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Always reloads the attendance log, whatever the current strFrmTag mode.
    ''' </summary>
    Private Sub btn_Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Refresh.Click
        Fill_Att_log()
    End Sub

#Region "dateto"
    ''' <summary>
    ''' Unlike the start date, the end date triggers a reload only in SMS/email log mode.
    ''' </summary>
    Private Sub dtp_To_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp_To.TextChanged
        If blnload = True Then Exit Sub

        If strFrmTag.ToUpper = "SMS_EMAIL_LOG_DET" Then '--- Sms - Email Log Details
            Fill_SMS_Email_Log_Det()
        End If
    End Sub
#End Region

#Region "Filter"

    ''' <summary>
    ''' Rebuilds the SMS/email log filter from the branch and class dropdowns, mapping each selected
    ''' name to its id through the Dt_Branch and Dt_Class lookup tables.
    ''' </summary>
    Private Sub Filter_SMSEmail_Log_Grid()
        Try
            If blnload Then Exit Sub

            Get_Master_Id()

            Dim strFilterCode As String
            Dim strFilterDeptCode As String

            ' An "ALL" selection with id 0 applies no branch condition. A name with no match in
            ' Dt_Branch also applies none, so it shows every branch instead of none. For example,
            ' "North" with id 3 adds a branch_id=3 condition.
            If intBranch_Id = 0 And ddl_branch.Text.ToUpper = "ALL" Then
                strFilterCode = ""
            Else
                Dim dr_fill As DataRow() = Dt_Branch.Select("name='" & ddl_branch.Text.Trim.Replace("'", "''") & "'")
                If dr_fill.Length > 0 Then
                    strFilterCode = "and branch_id=" & dr_fill(0)("id")
                Else
                    strFilterCode = ""
                End If
            End If

            If intClass_Id = 0 And ddl_class.Text.ToUpper = "ALL" Then
                strFilterDeptCode = ""
            Else
                Dim dr_fill As DataRow() = Dt_Class.Select("[Class Name]='" & ddl_class.Text.Trim.Replace("'", "''") & "'")
                If dr_fill.Length > 0 Then
                    strFilterDeptCode = "and class_id=" & dr_fill(0)("id")
                Else
                    strFilterDeptCode = ""
                End If
            End If

            ' When intuser_Id is 0, the student table is filtered by branch and class; otherwise
            ' the employee table is filtered by branch only, since class applies only to students.
            If intuser_Id = 0 Then
                Dt_FilterStudent.DefaultView.RowFilter = "userid>0" & strFilterCode & strFilterDeptCode
                Dt_Record = Dt_FilterStudent.DefaultView.ToTable().Copy
            Else
                Dt_filterEmployee.DefaultView.RowFilter = "userid>0" & strFilterCode
                Dt_Record = Dt_filterEmployee.DefaultView.ToTable().Copy
            End If

            ' Shows the grid's row count as the total record count.
            lbl_TotalRecord.Text = DgvMain.RowCount
            lbl_TotalRecord.Refresh()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "Att_Log_cont"
    Private Sub DgvMain_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DgvMain.ColumnHeaderMouseClick
        Try
            ' Clicking either code column sorts by the hidden row_num column instead of the code
            ' text, keeping the original row order. Each click flips blnSort between ascending and
            ' descending.
            If DgvMain.Columns(e.ColumnIndex).HeaderText.ToUpper = "EMPLOYEE CODE" Or DgvMain.Columns(e.ColumnIndex).HeaderText.ToUpper = "ADMISSION CODE" Then
                If blnSort Then
                    DgvMain.Sort(DgvMain.Columns("row_num"), System.ComponentModel.ListSortDirection.Ascending)
                    blnSort = False
                Else
                    DgvMain.Sort(DgvMain.Columns("row_num"), System.ComponentModel.ListSortDirection.Descending)
                    blnSort = True
                End If
            End If
        Catch ex As Exception
            ' Errors here go to a plain message box, not ShowErrorMessage.
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region


    ''' <summary>
    ''' The export title follows the mode: SMS/email log details get their own title and every other
    ''' mode is exported as "Attendance Log". Progress is reported through lbl_proPer, pro_Export
    ''' and pnl_Export.
    ''' </summary>
    Private Sub btn_Export_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Export.Click
        Try
            If strFrmTag.ToUpper = "SMS_EMAIL_LOG_DET" Then '--- Sms - Email Log Details
                ExportData_FromGrid(DgvMain, "SMS/Email Log Details", lbl_proPer, pro_Export, pnl_Export)
            Else
                ExportData_FromGrid(DgvMain, "Attendance Log", lbl_proPer, pro_Export, pnl_Export)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
