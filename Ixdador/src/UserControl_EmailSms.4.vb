' Loads and filters the main grid of the email/SMS control in one of three modes chosen by
' strFrmTag: attendance log ("ATT_LOG"), SMS/email log detail ("SMS_EMAIL_LOG_DET"), or the
' default student/employee recipient list. Get_Master_Id turns the text of each combo box into an
' id field by looking it up in that combo's DataTable. Both fill methods here and
' Filter_MasterGrid call it before they read those ids. The fill methods load rows through a
' TORMENEX object, bind them to DgvMain and build its columns. The filter methods then set a
' RowFilter on the bound table's DefaultView and copy the visible rows into Dt_Record. The blnload
' flag stays True while ddl_SelectUser reloads the grid, and the filter methods and the cell
' handler return early while it is set.
Option Strict On
Option Explicit On

Imports TORMENEX = BCLEFM.TORMENEXCommonMaster

Partial Public Class UserControl_EmailSms
    Inherits System.Windows.Forms.UserControl

    'flags

    Public Sub Fill_Att_log()
        Try
            ' Refreshes intSession_Id from ddlSession before the query. In ATT_LOG mode
            ' Get_Master_Id resolves only the session, so the branch, class and other ids are not
            ' used here.
            Get_Master_Id()
            ' Clearing first drops the columns of the previous mode, so they do not stay next to
            ' the columns created below.
            DgvMain.Columns.Clear()
            ' In attendance log mode the TORMENEX object is created with the upper-cased user type text
            ' rather than a fixed "STUDENT".
            Using objTormenex = New TORMENEX(m_Variable.G_ConString, ddl_SelectUser.Text.ToUpper, strDatabaseType, m_Variable.intGlobalUserID)
                Dt_AttLog = New DataTable
                Dt_AttLog = objTormenex.GetMasterById(intSession_Id, dtp_From.Value, strDatabaseType).Tables("Master_info")
                ' Both fields refer to the same DataTable object, so a RowFilter set through
                ' either one affects the other.
                Dt_filter_AttendenceLog = Dt_AttLog
                ' Resetting DataSource to Nothing before binding the new table makes the grid
                ' rebind even if the same table object is assigned again.
                DgvMain.DataSource = Nothing

                DgvMain.DataSource = Dt_filter_AttendenceLog
                DgvMain.GridDateFormat = "dd/MM/yyyy"

                DgvMain.CreateTextBox("Id", "", 0, True, False)
                DgvMain.CreateTextBox("Name", "Name", 150, True, True)
                DgvMain.CreateTextBox("Admission_No", "Admission No/Employee Code", 200, True, True)
                DgvMain.CreateTextBox("Card_no", "Card No", 100, True, True)
                DgvMain.CreateTextBox("class_name", "Class/Depatment", 120, True, True)
                DgvMain.CreateTextBox("punch_time", "Punch Time", 140, True, True)
                DgvMain.CreateTextBox("dev_code", "Device Code", 100, True, True)
                DgvMain.CreateTextBox("user_type", "User Type", 100, True, True)
                DgvMain.CreateTextBox("device_installed", "Location", 100, True, True)
                DgvMain.CreateTextBox("punchdown_time", "Punch Download Time", 150, True, True)
                DgvMain.CreateTextBox("punch_tag", "Punch From", 100, True, True)

                DgvMain.MultiSelect = False
                DgvMain.DefaultCellStyle.BackColor = Color.White
                DgvMain.EnableHeadersVisualStyles = False
                With DgvMain.ColumnHeadersDefaultCellStyle
                    .Alignment = DataGridViewContentAlignment.MiddleLeft
                    .BackColor = Color.Black
                    .ForeColor = Color.White
                    .Font = New Font(.Font.FontFamily, 8, .Font.Style Or FontStyle.Bold, GraphicsUnit.Point)
                End With

                ' WinForms ignores a ColumnHeadersHeight value while the size mode is AutoSize.
                ' The mode is switched to EnableResizing so the height of 25 takes effect, and
                ' then switched to DisableResizing so the user cannot drag the header to another
                ' height.
                DgvMain.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
                DgvMain.ColumnHeadersHeight = 25
                DgvMain.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing

                DgvMain.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
                DgvMain.Focus()

                ' The count is read after binding, so it shows the number of rows the grid now
                ' holds for the new query.
                lbl_TotalRecord.Text = CStr(DgvMain.RowCount)
                lbl_TotalRecord.Refresh()
                DgvMain.Refresh()
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the student recipient list for the selected session under the fixed user type
    ''' "STUDENT", with a check box column for picking recipients.
    ''' </summary>
    Public Sub Fill_GridStudent()                                                                                                                'Fill Grid/View Student
        Try
            Get_Master_Id()
            DgvMain.Columns.Clear()
            Using objTormenex = New TORMENEX(m_Variable.G_ConString, "STUDENT", strDatabaseType, m_Variable.intGlobalUserID)

                Dt_studRecord = New DataTable
                Dt_studRecord = objTormenex.GetMaster(intSession_Id, strDatabaseType).Tables("Master_info")
                ' DefaultView.ToTable.Copy gives Dt_FilterStudent its own rows. A RowFilter that
                ' Filter_MasterGrid or Filter_Record sets on it later narrows only the grid and
                ' leaves Dt_studRecord whole.
                Dt_FilterStudent = Dt_studRecord.DefaultView.ToTable.Copy
                DgvMain.DataSource = Nothing

                DgvMain.DataSource = Dt_FilterStudent
                DgvMain.GridDateFormat = "dd/MM/yyyy"

                DgvMain.AutoGenerateColumns = False


                ' The check box column is created before the text columns. In the calls below, a
                ' width of 0 goes together with False in the last argument.
                DgvMain.CreateCheckBox("chk", "", 50, False, True, False, False)
                DgvMain.CreateTextBox("id", "Student id", 0, True, False)
                DgvMain.CreateTextBox("row_num", "", 0, True, False)
                DgvMain.CreateTextBox("Admission Code", "Admission No", 100, True, True)
                DgvMain.CreateTextBox("Card No.", "Card No", 100, True, True)
                DgvMain.CreateTextBox("Enrollment No", "Enrollment No", 0, True, False)
                DgvMain.CreateTextBox("Student Name", "Student Name", 100, True, True)
                DgvMain.CreateTextBox("Section", "Section", 100, True, False)
                DgvMain.CreateTextBox("Class Name", "Class Name", 100, True, True)
                DgvMain.CreateTextBox("Class", "Class", 100, True, False)
                DgvMain.CreateTextBox("Father Name", "Father Name", 165, True, True)
                DgvMain.CreateTextBox("Mother Name", "Mother Name", 170, True, True)
                DgvMain.CreateTextBox("Gender", "Gender", 100, True, True)
                DgvMain.CreateTextBox("Birth Date", "Birth Date", 80, True, True)
                DgvMain.CreateTextBox("Left Date", "Left Date", 80, True, False)
                DgvMain.CreateTextBox("Date", "Admission Date", 100, True, True)
                DgvMain.CreateTextBox("School Code", "School Code", 0, True, False)
                DgvMain.CreateTextBox("Organization Name", "School/Institute", 0, True, False)
                DgvMain.CreateTextBox("Branch", "Branch", 0, True, False)
                DgvMain.CreateTextBox("Department", "Department", 0, True, False)
                DgvMain.CreateTextBox("Department_id", "Department Id", 0, True, False)
                DgvMain.CreateTextBox("Social Status", "Social Status", 0, True, False)
                DgvMain.CreateTextBox("Blood Group", "Blood Group", 0, True, False)
                DgvMain.CreateTextBox("Nationality", "Nationality", 0, True, False)
                DgvMain.CreateTextBox("Medium", "Medium", 0, True, False)
                DgvMain.CreateTextBox("Religion", "Religion", 0, True, False)
                DgvMain.CreateTextBox("Branch", "Branch", 0, True, False)
                DgvMain.CreateTextBox("Class_Id", "Class Id", 0, True, False)
                DgvMain.CreateTextBox("section_id", "Section Id", 0, True, False)
                DgvMain.CreateTextBox("Branch_id", "Branch Id", 0, True, False)
                DgvMain.CreateTextBox("School_id", "School Id", 0, True, False)
                DgvMain.CreateTextBox("stu_group_id", "Student Group Id", 0, True, False)
                DgvMain.CreateTextBox("sibling", "Sibling", 0, True, False)
                DgvMain.CreateTextBox("Email", "Email", 100, True, True)
                DgvMain.CreateTextBox("Mobile No", "Mobile No", 100, True, True)
                DgvMain.CreateTextBox("Status", "Status", 0, True, False)
                DgvMain.CreateTextBox("In Time", "InTime", 0, True, False)
                DgvMain.CreateTextBox("Out Time", "OutTime", 0, True, False)
                DgvMain.CreateTextBox("WorkStatus", "WorkStatus", 0, True, False)

                ' Dt_Record starts from a separate query with session id 0, not intSession_Id.
                ' Filter_MasterGrid and Filter_Record later replace it with the rows the grid
                ' shows after filtering.
                Dt_Record = objTormenex.GetMaster(0, strDatabaseType).Tables("Master_info").Copy

                DgvMain.MultiSelect = False
                DgvMain.DefaultCellStyle.BackColor = Color.White
                DgvMain.EnableHeadersVisualStyles = False

                With DgvMain.ColumnHeadersDefaultCellStyle
                    .Alignment = DataGridViewContentAlignment.MiddleLeft
                    .BackColor = Color.Black
                    .ForeColor = Color.White
                    .Font = New Font(.Font.FontFamily, 8, .Font.Style Or FontStyle.Bold, GraphicsUnit.Point)
                End With

                DgvMain.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
                DgvMain.ColumnHeadersHeight = 25
                DgvMain.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing

                DgvMain.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque

                ' Freezing the first grid column keeps it on screen while the user scrolls the
                ' wide student column set horizontally.
                DgvMain.Columns(0).Frozen = True

                lbl_TotalRecord.Text = CStr(DgvMain.RowCount)
                lbl_TotalRecord.Refresh()

            End Using

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Turns the text shown in each combo box into the matching id by finding the first row with
    ''' that name in the combo's backing DataTable. The results go into class fields that the fill
    ''' and filter methods read.
    ''' </summary>
    Public Sub Get_Master_Id()                                                                                              'It will help to bring id, generally Procedure Use To get ID
        Try
            Dim dr() As DataRow
            ' When a combo is empty its lookup is skipped and the field keeps its previous value.
            ' When a combo has text that matches no row, most fields are reset to 0 instead.
            If ddlSession.Text.Length > 0 Then
                ' Quotes are doubled so the Select expression stays well formed and a name with an
                ' apostrophe still matches its row.
                dr = Dt_Session.Select("session_name='" & ddlSession.Text.Trim.Replace("'", "''") & "'")
                If dr.Length > 0 Then
                    intSession_Id = CInt(dr(0)("id"))
                Else
                    intSession_Id = 0
                End If
            End If
            ' Attendance log mode needs only the session id, so the remaining lookups run only in
            ' the other two modes.
            If strFrmTag.ToUpper <> "ATT_LOG" Then
                If ddl_branch.Text.Length > 0 Then
                    dr = Dt_Branch.Select("name='" & ddl_branch.Text.Trim.Replace("'", "''") & "'")
                    If dr.Length > 0 Then
                        intBranch_Id = CInt(dr(0)("id"))
                    Else
                        intBranch_Id = 0
                    End If
                End If
                If ddl_SelectUser.Text.Length > 0 Then
                    dr = dt_user.Select("User='" & ddl_SelectUser.Text.Trim.Replace("'", "''") & "'")
                    If dr.Length > 0 Then
                        ' There is no Else branch here, so text that matches no row leaves
                        ' intuser_Id at its previous value. The other filter methods use
                        ' intuser_Id 0 for the student path and any other value for the employee
                        ' path.
                        intuser_Id = CInt(dr(0)("id"))
                    End If
                End If

                ' Template ids are resolved only in the recipient list mode, because the log
                ' detail mode does not use ddl_template.
                If strFrmTag.ToUpper <> "SMS_EMAIL_LOG_DET" Then
                    If ddl_template.Text.Length > 0 Then
                        dr = Dt_template.Select("name='" & ddl_template.Text.Trim.Replace("'", "''") & "'")
                        If dr.Length > 0 Then
                            inttemplate = CInt(dr(0)("id"))
                        Else
                            inttemplate = 0
                        End If
                    End If
                End If

                ' Class and department are resolved only while their combos are visible.
                ' ddl_SelectUser's handler shows one of the two combos and hides the other,
                ' depending on the user type.
                If ddl_class.Visible = True Then
                    If ddl_class.Text.Length > 0 Then
                        dr = Dt_Class.Select("[class name]='" & ddl_class.Text.Trim.Replace("'", "''") & "'")
                        If dr.Length > 0 Then
                            intClass_Id = CInt(dr(0)("id"))
                        Else
                            intClass_Id = 0
                        End If
                    End If
                End If
                If ddl_dept.Visible = True Then
                    If ddl_dept.Text.Length > 0 Then
                        dr = Dt_dept.Select("name='" & ddl_dept.Text.Trim.Replace("'", "''") & "'")
                        If dr.Length > 0 Then
                            intdept_Id = CInt(dr(0)("id"))
                        Else
                            intdept_Id = 0
                        End If
                    End If
                End If
                If strFrmTag.ToUpper <> "SMS_EMAIL_LOG_DET" Then
                    If ddl_StuStatus.Text.Length > 0 Then
                        dr = Dt_status.Select("status='" & ddl_StuStatus.Text.Trim.Replace("'", "''") & "'")
                        If dr.Length > 0 Then
                            intStatus_Id = CInt(dr(0)("id"))
                        Else
                            intStatus_Id = 0
                        End If
                    End If
                    ' The template row is looked up a second time to read its Template_tag.
                    ' Filter_MasterGrid then matches that tag against the WorkStatus column of the
                    ' student rows, and an unmatched template leaves the tag empty.
                    If ddl_template.Text.Length > 0 Then
                        dr = Dt_template.Select("name='" & ddl_template.Text.Trim.Replace("'", "''") & "'")
                        If dr.Length > 0 Then
                            strWorkStatus = CStr(dr(0)("Template_tag"))
                        Else
                            strWorkStatus = ""
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a RowFilter from the current combo choices and applies it to the student or employee
    ''' table, then copies the visible rows into Dt_Record.
    ''' </summary>
    Private Sub Filter_MasterGrid()                                                                                         'Filter grid
        Dim strbranch As String                                '#For the filtration of DataView,Defined in Get_Master_Id, here set RowFilter
        Dim strDepartment As String
        Dim strclass As String
        Dim strSelectUser As String
        Dim strStudentStatus As String
        Try
            ' While ddl_SelectUser's handler is reloading, filtering is skipped, because the combo
            ' changes made during that reload would otherwise filter a grid that is only half
            ' built.
            If blnload = True Then Exit Sub
            Get_Master_Id()
            ' In attendance log mode no filter is applied, and only the record count below is
            ' updated.
            If strFrmTag = "ATT_LOG" Then
            Else
                ' A fragment is left out only when the id lookup gave 0 and the text is "ALL". If
                ' the table has a row named ALL with a nonzero id, the filter becomes
                ' branch='ALL'.
                If intBranch_Id = 0 And ddl_branch.Text.ToUpper = "ALL" Then
                    strbranch = ""
                Else
                    strbranch = " and branch='" & ddl_branch.Text.Trim.Replace("'", "''") & "'"
                End If
                ' If the department combo is hidden, strDepartment stays Nothing, and VB string
                ' concatenation treats Nothing as an empty string, so the employee filter just
                ' leaves the department out.
                If ddl_dept.Visible = True Then
                    If intdept_Id = 0 And ddl_dept.Text.ToUpper = "ALL" Then
                        strDepartment = ""
                    Else
                        strDepartment = " and department='" & ddl_dept.Text.Trim.Replace("'", "''") & "'"
                    End If
                End If
                strSelectUser = " and id=" & intuser_Id.ToString & ""
                If ddl_class.Visible = True Then
                    If intClass_Id = 0 And ddl_class.Text.ToUpper = "ALL" Then
                        strclass = ""
                    Else
                        strclass = " and [class name]='" & ddl_class.Text.Trim.Replace("'", "''") & "'"
                    End If
                End If
                If intStatus_Id = 0 And ddl_StuStatus.Text.ToUpper = "ALL" Then
                    strStudentStatus = ""
                Else
                    strStudentStatus = " and status='" & ddl_StuStatus.Text.Trim.Replace("'", "''") & "'"
                End If
                If intuser_Id = 0 Then                                                                              'Filter grid for Student
                    ' Each fragment starts with " and ", so the fragments can be appended in any
                    ' order after the fixed first condition. Example: tag T, branch ALL, status
                    ' Active, class 5A gives "id>0 and WorkStatus='T'  and status='Active' and
                    ' [class name]='5A'".
                    Dt_FilterStudent.DefaultView.RowFilter = "id>0 and WorkStatus='" & strWorkStatus.ToString & "' " & strbranch & strStudentStatus & strclass
                    ' A DataGridView bound to a DataTable shows the rows of its DefaultView, so
                    ' the RowFilter also narrows the grid. Dt_Record gets a separate copy of only
                    ' those rows.
                    Dt_Record = Dt_FilterStudent.DefaultView.ToTable.Copy
                Else                                                                                                    'Filter grid for Employee
                    ' The employee filter uses branch and department only. The class and status
                    ' fragments built above apply to students alone.
                    Dt_filterEmployee.DefaultView.RowFilter = "Employee_id>0" & strbranch & strDepartment
                    Dt_Record = Dt_filterEmployee.DefaultView.ToTable.Copy
                End If
            End If
            lbl_TotalRecord.Text = CStr(DgvMain.RowCount)
            lbl_TotalRecord.Refresh()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Narrows the grid to the single student or employee whose id is held in intStudent_Id or
    ''' intEmployee_Id.
    ''' </summary>
    Private Sub Filter_Record()                                                                 'Filter grid on the base of (strStuName)Student Name
        Try
            If blnload = True Then Exit Sub
            If intuser_Id = 0 Then                                                              'Condition as Employee and Student
                ' intStudent_Id is set by DgvMain_CellEnter when the user moves onto a student
                ' row.
                Dt_FilterStudent.DefaultView.RowFilter = "Id=" & intStudent_Id.ToString & ""
                ' Rows.Count counts every row of the table, not only the rows the filter shows. So
                ' Dt_Record is replaced even when no row matches the id, and then holds an empty
                ' table.
                If Dt_FilterStudent.Rows.Count > 0 Then
                    Dt_Record = Dt_FilterStudent.DefaultView.ToTable
                End If
            Else
                Dt_filterEmployee.DefaultView.RowFilter = "employee_id=" & intEmployee_Id.ToString & ""
                If Dt_filterEmployee.Rows.Count > 0 Then
                    Dt_Record = Dt_filterEmployee.DefaultView.ToTable
                End If

            End If

            lbl_TotalRecord.Text = CStr(DgvMain.RowCount)
            ' The row count after filtering is stored as TotalCheckBoxes as well, so that value
            ' matches the number of rows now shown.
            TotalCheckBoxes = DgvMain.RowCount
            lbl_TotalRecord.Refresh()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Records which row and column the user has moved to. The student fields feed the id filter
    ''' and the "Selected Student" caption, and strFieldNm names the column that the search box
    ''' works on.
    ''' </summary>
    Private Sub DgvMain_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DgvMain.CellEnter                                 'OCCUR WHEN CURRENT CELL CHANGE
        Try
            If blnload = True Then Exit Sub                                                                                'If flag is true then it will not run
            If strFrmTag.ToUpper = "ATT_LOG" Then
            Else
                If strFrmTag.ToUpper = "SMS_EMAIL_LOG_DET" Then
                Else
                    ' Only student rows are read here. For employees the identity fields keep
                    ' their last values.
                    If intuser_Id = 0 Then                                                                              'Validation as Employee and Student
                        intStudent_Id = CInt(DgvMain.Item("Id", e.RowIndex).Value)
                        strStuName = CStr(DgvMain.Item("Student Name", e.RowIndex).Value)
                        strAdmNo = CStr(DgvMain.Item("Admission Code", e.RowIndex).Value)
                        strCardNo = CStr(DgvMain.Item("Card No.", e.RowIndex).Value)
                        ' The caption joins the student's name and card number from the current
                        ' row into a single text.
                        strSelectedStudent = "Selected Student Name : " & strStuName & "       Card No. : " & strCardNo
                    End If
                End If
            End If
            ' This runs in all three modes, so the search target follows the current column even
            ' in the log views.
            strFieldNm = DgvMain.Columns(e.ColumnIndex).Name
            lbl_Search.Text = "Search On " & DgvMain.Columns(e.ColumnIndex).HeaderText
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub ddl_SelectUser_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_SelectUser.SelectedIndexChanged            'Occur when user change the index
        Try
            If blnload = True Then Exit Sub
            ' SelectedIndex is -1 when nothing is selected, for example while the combo is cleared
            ' or refilled. No reload happens in that case.
            If ddl_SelectUser.SelectedIndex > -1 Then                                                                                       'To Checked that combo have some index seleCTED 
                Get_Master_Id()
                ' blnload is raised before the fill calls. Filling templates and classes or
                ' changing control visibility can raise other combo events, and their filter
                ' handlers return early while the flag is True.
                blnload = True
                If strFrmTag.ToUpper = "ATT_LOG" Then
                    Fill_Att_log()
                Else
                    If strFrmTag.ToUpper = "SMS_EMAIL_LOG_DET" Then
                        ' In the log detail view, user id 1 hides the class combo and moves the
                        ' clear button and search controls to the left edge. Any other id puts
                        ' them back to the right of the class combo.
                        If intuser_Id = 1 Then
                            btn_Clear.Location = New Point(20, 5)
                            txt_Search.Location = New Point(50, 5)
                            lbl_Search.Location = New Point(200, 5)
                            Lbl_class.Visible = False
                            ddl_class.Visible = False
                            Fill_SMS_Email_Log_Det()
                        Else
                            btn_Clear.Location = New Point(273, 5)
                            txt_Search.Location = New Point(300, 5)
                            lbl_Search.Location = New Point(460, 5)
                            Lbl_class.Visible = True
                            ddl_class.Visible = True
                            Lbl_class.Location = New Point(20, 5)
                            ddl_class.Location = New Point(75, 5)
                            Fill_SMS_Email_Log_Det()
                        End If
                    Else
                        ' User id 1 selects the employee layout, with the department combo and no
                        ' class or status combo. Any other id selects the student layout. The
                        ' branch combo is moved in each case to fill the space left free.
                        If intuser_Id = 1 Then
                            Lbl_dept.Visible = True
                            ddl_dept.Visible = True
                            Lbl_class.Visible = False
                            ddl_class.Visible = False
                            Fill_GridEmployee()
                            ddl_StuStatus.Visible = False
                            lbl_Status.Visible = False
                            Lbl_branch.Location = New Point(504, 5)
                            ddl_branch.Location = New Point(555, 2)
                        Else
                            Lbl_dept.Visible = False
                            ddl_dept.Visible = False
                            Lbl_class.Visible = True
                            ddl_class.Visible = True
                            Fill_GridStudent()
                            ddl_StuStatus.Visible = True
                            lbl_Status.Visible = True
                            Lbl_branch.Location = New Point(695, 3)
                            ddl_branch.Location = New Point(744, 0)
                        End If
                        ' Templates and classes are reloaded after the grid is filled, and only in
                        ' recipient list mode.
                        FILL_TEMPLATE()
                        FILL_CLASS_COMBO()
                    End If
                End If
            End If
            ' The flag is cleared only after all reloads finish, so the filter handlers start
            ' working again only with a fully built grid.
            blnload = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub ddl_branch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_branch.SelectedIndexChanged              'Occur when user change the index
        Try
            ' In the log detail view, branch changes go to the log grid filter, not to the
            ' recipient filter.
            If strFrmTag.ToUpper = "SMS_EMAIL_LOG_DET" Then
                Filter_SMSEmail_Log_Grid()
            Else
                Filter_MasterGrid()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub ddl_StuStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_StuStatus.SelectedIndexChanged          'Occur when user change the index
        Try
            ' Filter_MasterGrid reads every combo again through Get_Master_Id, so a change in any
            ' one combo re-applies all the filters together.
            Filter_MasterGrid()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub ddl_dept_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_dept.SelectedIndexChanged                   'Occur when user change the index
        Try
            Filter_MasterGrid()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub ddl_class_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_class.SelectedIndexChanged                  'Occury When user change index
        Try
            If strFrmTag.ToUpper = "SMS_EMAIL_LOG_DET" Then
                Filter_SMSEmail_Log_Grid()
            Else
                Filter_MasterGrid()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub ddl_template_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_template.SelectedIndexChanged           'Occur when user change the index
        Try
            ' A template change alters strWorkStatus through Get_Master_Id, which changes which
            ' student rows pass the WorkStatus condition.
            Filter_MasterGrid()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub rb_sms_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_sms.CheckedChanged                                    'Occur When user click in Radio Button Sms
        Try
            ' intrbtn is set before FILL_TEMPLATE runs. The handler does not check Checked, so it
            ' also runs when rb_sms is being unchecked.
            intrbtn = 0
            FILL_TEMPLATE()
            btn_Common.Text = "Common SMS"
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub rb_Email_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_Email.CheckedChanged                                'Occur when user click in Radio Button Email
        Try
            ' Value 1 marks email mode, as opposed to 0 for SMS. Like the SMS handler, this one
            ' runs on any change of Checked, whether the button is being checked or unchecked.
            intrbtn = 1
            FILL_TEMPLATE()
            btn_Common.Text = "Common Email"
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
