' Opens the creation dialog that matches the current master screen when the New button is clicked,
' choosing it by comparing strFrmTag in upper case against a fixed list of tags. Before a dialog
' opens, some branches enforce limits: license caps on employees and devices, at most one
' scheduler and one SMS API, and a non-empty grid for leave, on-duty and user-access entries. The
' dialogs share state with the rest of the control through fields such as intMaster_Id,
' Dt_Filter_Record, strDbtype, strFormName, strLabelName and strTagType. Each dialog is modal, so
' the grid reload and re-filter after the Try block run only once the dialog is closed, or after
' an exception has been reported. A branch that leaves through Exit Sub also skips that reload.
Partial Public Class UserControlMain
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Each branch builds its dialog in "NEW" mode, hides it from the taskbar and shows it modally.
    ''' Control returns here only after the user closes it.
    ''' </summary>
    Private Sub btn_New_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_New.Click
        Try
            ' Cleared at the start of every click, including clicks that later exit early or match
            ' no tag.
            blnLoad = False

            ' Upper-casing the tag makes the match case-insensitive, so "EmpMst" and "EMPMST" both
            ' reach this branch.
            If strFrmTag.ToUpper = "EMPMST" Then
                ' The master data set is fetched again here so the employee count is current. The
                ' Using block disposes the command once GetMaster has returned the data set.
                Using MyCommand As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, strFrmTag, strDbtype, 1)
                    objMasterDataSet = MyCommand.GetMaster(0, strDbtype)
                End Using

                ' A cap of zero turns the check off. With a cap of 50, a table of 50 rows shows
                ' the upgrade message and stops, while 49 rows lets the dialog open.
                If m_Variable.intValid_Emp <> 0 Then
                    Dim intnoOfEmp As Integer
                    intnoOfEmp = objMasterDataSet.Tables("Master_info").Rows.Count
                    If intnoOfEmp >= m_Variable.intValid_Emp Then
                        MessageBox.Show("Please upgrade license to add more Employees.", "Upgrade License", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' Exit Sub inside the Try skips the grid refresh after End Try, so the
                        ' grid stays as it was.
                        Exit Sub
                    End If
                End If

                ' Runs before the dialog is built, and the dialog then receives Dt_Filter_Record.
                Fill_SelectedEmployee(intMaster_Id)

                Dim ObjAddEmp As New frm_EmployeeMaster("NEW", Dt_Filter_Record, 0, "", strDbtype)
                ObjAddEmp.ShowInTaskbar = False
                ObjAddEmp.ShowDialog()

            ElseIf strFrmTag.ToUpper = "DEVICE" Then

                If m_Variable.intValid_Machine <> 0 Then
                    Dim intnoOfDevice As Integer
                    ' Unlike the employee branch, this count reads table 0 of the data set already
                    ' held in objMasterDataSet, without querying again. It therefore reflects the
                    ' last load of the grid.
                    intnoOfDevice = objMasterDataSet.Tables(0).Rows.Count

                    If intnoOfDevice >= m_Variable.intValid_Machine Then
                        MessageBox.Show("Please upgrade license to add more device.", "Upgrade License", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End If

                Dim ObjAddDevice As New frmDevice("NEW", intMaster_Id, Dt_Filter_Record, strDbtype)
                ObjAddDevice.ShowInTaskbar = False
                ObjAddDevice.ShowDialog()
                ' The device dialog is disposed explicitly once its modal session ends.
                ObjAddDevice.Dispose()

            ElseIf strFrmTag.ToUpper = "DEPARTMENT" Or strFrmTag.ToUpper = "DESIGNATION" Or strFrmTag.ToUpper = "GRADE" Or strFrmTag.ToUpper = "QUALIFICATION" _
                   Or strFrmTag.ToUpper = "BLOODGROUP" Or strFrmTag.ToUpper = "RELIGION" Or strFrmTag.ToUpper = "NATIONALITY" Or strFrmTag.ToUpper = "SOCIALSTATUS" _
                   Or strFrmTag.ToUpper = "LEAVETYPE" Or strFrmTag.ToUpper = "LEAVE_APPROVAL" Or strFrmTag.ToUpper = "ROLE" _
                   Or strFrmTag.ToUpper = "REPORTGROUPMASTER" Or strFrmTag.ToUpper = "OCCUPATION" Then

                ' Maps each simple lookup tag to a window title, a field caption and a tag type
                ' for the shared dialog. Note that "Leave Type " and "Name " for occupation keep a
                ' trailing space.
                If strFrmTag.ToUpper = "DEPARTMENT" Then
                    strFormName = "Department Master Creation"
                    strLabelName = "Name"
                    strTagType = "DEPARTMENT"
                ElseIf strFrmTag.ToUpper = "DESIGNATION" Then
                    strFormName = "Designation Master Creation"
                    strLabelName = "Name"
                    strTagType = "DESIGNATION"
                ElseIf strFrmTag.ToUpper = "GRADE" Then
                    strFormName = "Grade Master Creation"
                    strLabelName = "Name"
                    strTagType = "GRADE"
                ElseIf strFrmTag.ToUpper = "QUALIFICATION" Then
                    strFormName = "Qualification Master Creation"
                    strLabelName = "Name"
                    strTagType = "QUALIFICATION"
                ElseIf strFrmTag.ToUpper = "BLOODGROUP" Then
                    strFormName = "Blood Group Master Creation"
                    strLabelName = "Name"
                    strTagType = "BLOODGROUP"
                ElseIf strFrmTag.ToUpper = "RELIGION" Then
                    strFormName = "Religion Master Creation"
                    strLabelName = "Name"
                    strTagType = "RELIGION"
                ElseIf strFrmTag.ToUpper = "NATIONALITY" Then
                    strFormName = "Nationality Master Creation"
                    strLabelName = "Name"
                    strTagType = "NATIONALITY"
                ElseIf strFrmTag.ToUpper = "SOCIALSTATUS" Then
                    strFormName = "Social Status Master Creation"
                    strLabelName = "Name"
                    strTagType = "SOCIALSTATUS"
                ElseIf strFrmTag.ToUpper = "LEAVETYPE" Then
                    strFormName = "Leave Master Creation"
                    strLabelName = "Leave Type "
                    strTagType = "LEAVETYPE"
                ElseIf strFrmTag.ToUpper = "LEAVE_APPROVAL" Then
                    strFormName = "Leave Approver Master Creation"
                    strLabelName = "Name"
                    strTagType = "LEAVE_APPROVAL"
                ElseIf strFrmTag.ToUpper = "ROLE" Then
                    strFormName = "Access Role Creation"
                    strLabelName = "Name"
                    strTagType = "ROLE"
                ElseIf strFrmTag.ToUpper = "REPORTGROUPMASTER" Then
                    strFormName = "Report Group Creation"
                    strLabelName = "Name"
                    strTagType = "REPORTGROUPMASTER"
                ElseIf strFrmTag.ToUpper = "OCCUPATION" Then
                    strFormName = "Occupation Master Creation"
                    strLabelName = "Name "
                    strTagType = "OCCUPATION"
                End If
                ' One dialog class serves all thirteen lookup tags and is told which master it
                ' edits through strTagType. The last three values assigned to the fields stay in
                ' them after the dialog closes.
                Dim ObjCommonMaster As New frm_CommonMaster("NEW", strFormName, strLabelName, strTagType, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                ObjCommonMaster.ShowInTaskbar = False
                ObjCommonMaster.ShowDialog()

            ElseIf strFrmTag.ToUpper = "BRANCH" Then

                strFormName = "Branch Master Creation"

                ' The branch dialog receives 0 and Nothing instead of intMaster_Id and
                ' Dt_Filter_Record.
                Dim ObjBranchMaster As New frm_BranchMaster("NEW", strFormName, 0, Nothing, "", strDbtype)
                ObjBranchMaster.ShowInTaskbar = False
                ObjBranchMaster.ShowDialog()

            ElseIf strFrmTag.ToUpper = "COUNTRY" Or strFrmTag.ToUpper = "STATE" Or strFrmTag.ToUpper = "CITY" Then
                ' Country, state and city share frm_CountryStateCity, which is told apart by
                ' strTagType and labelled with its own caption.
                If strFrmTag.ToUpper = "COUNTRY" Then
                    strFormName = "Country Master Creation"
                    strLabelName = "Country Name"
                    strTagType = "COUNTRY"
                ElseIf strFrmTag.ToUpper = "STATE" Then
                    strFormName = "State Master Creation"
                    strLabelName = "State Name"
                    strTagType = "STATE"
                ElseIf strFrmTag.ToUpper = "CITY" Then
                    strFormName = "City Master Creation"
                    strLabelName = "City Name"
                    strTagType = "CITY"
                End If

                Dim ObjCountryStateCity As New frm_CountryStateCity("NEW", strTagType, strFormName, Dt_Filter_Record, 0, strLabelName, "", "", strDbtype)
                ObjCountryStateCity.ShowInTaskbar = False
                ObjCountryStateCity.ShowDialog()

            ElseIf strFrmTag.ToUpper = "SHIFTMASTER" Then
                Dim ObjShift As New frmShift_Master("NEW", Dt_Filter_Record, 0, strDbtype)
                ObjShift.ShowInTaskbar = False
                ObjShift.ShowDialog()

            ElseIf strFrmTag.ToUpper = "SHIFTGROUP" Then
                Dim Objshift_assign As New frmGroup_Assignment("NEW", Dt_Filter_Record, 0, "Group Details", strDbtype)
                Objshift_assign.ShowInTaskbar = False
                Objshift_assign.ShowDialog()

            ElseIf strFrmTag.ToUpper = "ROSTERMASTER" Then
                Dim ObjRoster_Master As New frmRoster_Master("NEW", Dt_Filter_Record, 0, strDbtype)
                ObjRoster_Master.ShowInTaskbar = False
                ObjRoster_Master.ShowDialog()

            ElseIf strFrmTag.ToUpper = "LEAVEGROUP" Then

                strFormName = "Leave Group Creation"

                Dim ObjLeaveGroup As New frm_LeaveGroup("NEW", strFormName, 0, Dt_Filter_Record, "", strDbtype)
                ObjLeaveGroup.ShowInTaskbar = False
                ObjLeaveGroup.ShowDialog()
            ElseIf strFrmTag.ToUpper = "HOLIDAYMST" Then

                strFormName = "Holiday Master Creation"

                Dim ObjHoliday As New frm_HolidayMaster("NEW", strFormName, 0, Dt_Filter_Record, "", strDbtype)
                ObjHoliday.ShowInTaskbar = False
                ObjHoliday.ShowDialog()
            ElseIf strFrmTag.ToUpper = "HOLIDAYGROUP" Then

                strFormName = "Holiday Group Creation"
                ' A holiday group needs a value in ddl_Show. If the box is blank, the first item
                ' is selected. If the list is empty, the click ends with no dialog and no refresh.
                If ddl_Show.Text.Trim = "" Then
                    If ddl_Show.Items.Count > 0 Then
                        ddl_Show.SelectedIndex = 0
                    Else
                        Exit Sub
                    End If
                End If


                ' CInt needs ddl_Show.Text to be numeric: "3" is passed as 3. Non-numeric text
                ' throws, and the Catch block reports the error.
                Dim ObjHolidayGroup As New frm_HolidayGroup("NEW", strFormName, 0, Dt_Filter_Record, "", strDbtype, CInt(ddl_Show.Text.ToString))
                ObjHolidayGroup.ShowInTaskbar = False
                ObjHolidayGroup.ShowDialog()
            ElseIf strFrmTag.ToUpper = "CATEGORY" Then
                strFormName = "Employee Category Creation"

                Dim ObjCategory As New frm_CategoryMaster("NEW", strFormName, 0, Dt_Filter_Record, "", strDbtype)
                ObjCategory.ShowInTaskbar = False
                ObjCategory.ShowDialog()
            ElseIf strFrmTag.ToUpper = "COMPMST" Then

                strFormName = "Company Creation"

                Dim Objfrm_Company As New frm_Company("NEW", strFormName, 0, Dt_Filter_Record, "", strDbtype)
                Objfrm_Company.ShowInTaskbar = False
                Objfrm_Company.ShowDialog()

            ElseIf strFrmTag.ToUpper = "USER" Then
                Dim Objfrm_User As New frmUserMst("NEW", Nothing, 0, strDbtype)
                Objfrm_User.ShowInTaskbar = False
                Objfrm_User.ShowDialog()

            ElseIf strFrmTag.ToUpper = "LEAVE_ENTRY" Then
                ' Leave entry needs at least one row in the grid; otherwise nothing happens and
                ' the grid is not refreshed.
                If DgvMain.RowCount = 0 Then
                    Exit Sub
                End If

                ' With "ASSIGNED" shown, a leave entry is opened for the filtered records. Any
                ' other choice opens the employee master in "ASSIGN" mode for the selected
                ' employee.
                If ddl_Show.Text.Trim.ToUpper = "ASSIGNED" Then
                    strFormName = "Employee Leave Assignment"
                    ' Filter_Record runs first so Dt_Filter_Record is up to date when it is handed
                    ' to the dialog.
                    Filter_Record()
                    ' Both date arguments default to the current moment, and the "LEAVE" argument
                    ' makes frmLevEntry act as a leave entry.
                    Dim ObjLeave As New frmLevEntry("NEW", strFormName, intMaster_Id, Dt_Filter_Record, "LEAVE", Date.Now, Date.Now, "", 0, strDbtype)
                    ObjLeave.ShowInTaskbar = False
                    ObjLeave.ShowDialog()

                Else
                    Fill_SelectedEmployee(intMaster_Id)

                    Dim ObjAddEmp As New frm_EmployeeMaster("ASSIGN", Dt_Filter_Record, intMaster_Id, strEmpName, strDbtype)
                    ObjAddEmp.ShowInTaskbar = False
                    ObjAddEmp.ShowDialog()

                End If
            ElseIf strFrmTag.ToUpper = "ONDUTY_ENTRY" Then
                If DgvMain.RowCount = 0 Then
                    Exit Sub
                End If
                strFormName = "Employee OD Assignment"
                Filter_Record()
                ' The same dialog as leave entry, switched to on-duty by the "ONDUTY" argument.
                Dim ObjLeave As New frmLevEntry("NEW", strFormName, intMaster_Id, Dt_Filter_Record, "ONDUTY", Date.Now, Date.Now, "", 0, strDbtype)
                ObjLeave.ShowInTaskbar = False
                ObjLeave.ShowDialog()
            ElseIf strFrmTag.ToUpper = "USERACCESS" Then
                If DgvMain.RowCount = 0 Then
                    Exit Sub
                End If
                Filter_Record()
                ' strFormName is not assigned in this branch, so the dialog receives whatever
                ' value the field already holds.
                Dim ObjuserAccess As New frmUserAccess("NEW", strFormName, intMaster_Id, Dt_Filter_Record, strDbtype)
                ' The user id and login name come from the first row of the filtered table. If
                ' Filter_Record leaves that table empty, the lookup throws and the Catch block
                ' reports it.
                ObjuserAccess.intUserid = CInt(Dt_Filter_Record.Rows(0).Item("id"))
                ObjuserAccess.strLoginName = CStr(Dt_Filter_Record.Rows(0).Item("name"))
                ObjuserAccess.ShowInTaskbar = False
                ObjuserAccess.ShowDialog()
            ElseIf strFrmTag.ToUpper = "USERPERMISSION" Then

                strFormName = "User Pemission"

                ' The tag "USERPERMISSION" is passed as a literal, not through strFrmTag, and the
                ' caption is fixed.
                Dim ObjUserPemission As New frm_UserPemission("USERPERMISSION", "NEW", "User Permission Creation", 0, Nothing, strDbtype)
                ObjUserPemission.ShowInTaskbar = False
                ObjUserPemission.ShowDialog()
            ElseIf strFrmTag.ToUpper = "TEMPLATE_MST" Then

                strFormName = "Template Master Setting"

                Dim ObjTemplate As New frm_TemplateMaster("NEW", strFormName, "Template Master Setting", 0, Nothing, "", strDbtype)
                ObjTemplate.ShowInTaskbar = False
                ObjTemplate.ShowDialog()

            ElseIf strFrmTag.ToUpper = "REPORTGROUPCONFIG" Then

                Dim ObjReportGroupConfig As New frmReportGroupSetTransaction("NEW", intMaster_Id, Dt_Filter_Record, strDbtype)
                ObjReportGroupConfig.ShowInTaskbar = False
                ObjReportGroupConfig.ShowDialog()
            ElseIf strFrmTag.ToUpper = "REPORTGROUPEMP" Then
                Dim ObjReportGroupAssign As New frmReportGroupApplied("NEW", intMaster_Id, Dt_Filter_Record, strDbtype)
                ObjReportGroupAssign.ShowInTaskbar = False
                ObjReportGroupAssign.ShowDialog()
            ElseIf strFrmTag.ToUpper = "REPORTCONFIGTRA" Then

                Dim ObjReportConfigTrasaction As New frmReportScheduler("NEW", intMaster_Id, Dt_Filter_Record, strDbtype)
                ObjReportConfigTrasaction.ShowInTaskbar = False
                ObjReportConfigTrasaction.ShowDialog()

            ElseIf strFrmTag.ToUpper = "EMAILCONFIQ" Then

                strFormName = "Email Confiquration Setting"
                Dim ObjEmailSetup As New frm_EmailSetup("NEW", strFormName, "Email Confiquration Setting", 0, Nothing, "", strDbtype)
                ObjEmailSetup.ShowInTaskbar = False
                ObjEmailSetup.ShowDialog()

            ElseIf strFrmTag.ToUpper = "SCHEDULER" Then

                ' Only one scheduler may exist. Rows already in the grid refuse the request at
                ' once. Otherwise the database is checked through IsExistsScheduler for a "Report"
                ' scheduler before the dialog is allowed.
                If DgvMain.RowCount > 0 Then
                    MessageBox.Show("You can not create more than one scheduler", GetCaption(m_Variable.Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                Else
                    ' The command is built with an empty tag because it is used only for the
                    ' existence check.
                    Using commonmstr As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "", strDbtype, 1)
                        Dim blncheck As Boolean = commonmstr.IsExistsScheduler("Report", strDbtype)
                        If blncheck = False Then
                            strFormName = "Scheduler Master Creation"
                            Filter_Record()
                            Dim objScheduler As New frmSchdeuler("NEW", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                            objScheduler.ShowInTaskbar = False
                            objScheduler.ShowDialog()
                        ElseIf blncheck = True Then
                            ' Reached when the grid is empty but the database already holds a
                            ' scheduler.
                            MessageBox.Show("Scheduler already exists,you can not create more than one scheduler", GetCaption(m_Variable.Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If
                    End Using
                End If


            ElseIf strFrmTag.ToUpper = "APPROVER" Then
                strFormName = "Approver Master "
                Dim objApprover As New frmApproverMaster("NEW", "Approver Master", 0, Nothing, "", strDbtype)
                objApprover.ShowInTaskbar = False
                objApprover.ShowDialog()
            ElseIf strFrmTag.ToUpper = "EMP_TEMPLATE" Or strFrmTag.ToUpper = "STU_TEMPLATE" Then

                strFormName = "Template Master Setting"

                ' strFrmTag is passed in its original case, so the dialog can tell employee
                ' templates from student templates.
                Dim TemplateMst As New frm_TemplateConfiq("NEW", strFormName, "Email Configuration Setting", 0, Nothing, "", strDbtype, strFrmTag)
                TemplateMst.ShowInTaskbar = False
                TemplateMst.ShowDialog()

            ElseIf strFrmTag.ToUpper = "SMSAPI" Then

                ' Only one SMS API record is allowed, and that is judged here solely by the grid
                ' having rows.
                If DgvMain.RowCount > 0 Then
                    MessageBox.Show("You can not create more than one API", GetCaption(m_Variable.Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                Else
                    Dim ObjSmsApi As New frm_SmsApi("NEW", strFrmTag, "SMS API Settings", 0, Nothing, "", strDbtype)
                    ObjSmsApi.ShowInTaskbar = False
                    ObjSmsApi.ShowDialog()
                End If

            ElseIf strFrmTag.ToUpper = "REPORTTEMPLATE" Then

                Dim ObjReportTemplate As New frmReportTemplate("NEW", strFrmTag, "Report Template Setting", 0, Nothing, "", strDbtype)
                ObjReportTemplate.ShowInTaskbar = False
                ObjReportTemplate.ShowDialog()

            ElseIf strFrmTag.ToUpper = "CLASS_MST" Then

                Dim Objfrm_ClassMaster As New frm_ClassMaster("NEW", Nothing, "Class Master", 0, Nothing, "", strDbtype)
                Objfrm_ClassMaster.ShowInTaskbar = False
                Objfrm_ClassMaster.ShowDialog()
            ElseIf strFrmTag.ToUpper = "SESSION_MST" Then

                Dim Objfrm_SessiomMaster As New frmSessionMaster("NEW", Nothing, "Session Master", 0, Nothing, strDbtype)
                Objfrm_SessiomMaster.ShowInTaskbar = False
                Objfrm_SessiomMaster.ShowDialog()
            ElseIf strFrmTag.ToUpper = "STUCATEGORY" Then
                strFormName = "Student Group Creation"

                Dim ObjCategory As New frm_StudentGroupMaster("NEW", strFormName, 0, Dt_Filter_Record, "", strDbtype)
                ObjCategory.ShowInTaskbar = False
                ObjCategory.ShowDialog()
            ElseIf strFrmTag.ToUpper = "SCHOOLMST" Then

                ' The school and subject dialogs receive strFrmTag, intMaster_Id and the filtered
                ' table.
                Dim Objfrm_School As New frm_SchoolMaster("NEW", strFrmTag, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                Objfrm_School.ShowInTaskbar = False
                Objfrm_School.ShowDialog()

            ElseIf strFrmTag.ToUpper = "CONTROLLER" Then

                Dim Objfrm_Controller As New frmController("NEW", intMaster_Id, Dt_Filter_Record, strDbtype)
                Objfrm_Controller.ShowInTaskbar = False
                Objfrm_Controller.ShowDialog()
                ' Like the device dialog, the controller dialog is disposed explicitly after it
                ' closes.
                Objfrm_Controller.Dispose()

            ElseIf strFrmTag.ToUpper = "SUBJECTMST" Then

                Dim Objfrm_Subject As New frm_SubjectMaster("NEW", strFrmTag, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                Objfrm_Subject.ShowInTaskbar = False
                Objfrm_Subject.ShowDialog()
            ElseIf strFrmTag.ToUpper = "EMAILSMS" Then

                strFormName = "Email/Sms Interval "
                ' This is the only branch that also passes the second filter id,
                ' intMaster_Filter2_Id.
                Dim ObjSmstransaction As New frmEmailSMSInterval("NEW", strFormName, intMaster_Id, intMaster_Filter2_Id, Dt_Filter_Record, strDbtype)
                ObjSmstransaction.ShowInTaskbar = False
                ObjSmstransaction.ShowDialog()

            End If
        Catch ex As Exception
            ' Any exception from the branches, including dialog constructors and the CInt
            ' conversion, is shown to the user. Execution then falls through to the refresh below.
            ShowErrorMessage(ex)
        End Try

        ' Reloads the grid and then reapplies the current filter, so records saved in the dialog
        ' appear. Focus then returns to the grid.
        Fill_MasterGrid()
        Filter_MasterGrid()
        DgvMain.Focus()
    End Sub

End Class
