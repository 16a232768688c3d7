' Handles the View button and turns the filter dropdowns into ids for the rest of the control.
' btn_View_Click calls Filter_Record, then opens a modal dialog for the selected record, chosen by
' the upper-cased strFrmTag. Each dialog receives Dt_Filter_Record, intMaster_Id and strDbtype,
' and some also receive strFormName. When the dialog closes, the handler reruns Filter_MasterGrid
' and gives focus back to DgvMain. Get_Master_Id reads the text of the location, department,
' company, employee-group and leave-group dropdowns. It looks each one up in its cached DataTable
' and stores the matching id in a field such as intMaster_Filter1_Id or intCompany_Id, where other
' code, including the EMAILSMS branch of the handler, picks it up.
Partial Public Class UserControlMain
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Nearly every branch builds its dialog in "VIEW" mode, hides it from the taskbar and shows it
    ''' modally. SESSION_MST uses "ASSIGN_CLASS" and CLASS_MST uses "ASSIGN_SECTION" instead. A tag
    ''' that matches no branch opens nothing, but the grid is still refreshed afterwards.
    ''' </summary>
    Private Sub btn_View_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_View.Click
        Try
            ' blnLoad is cleared first, so it is False even when the empty-grid check below
            ' returns early.
            blnLoad = False
            ' With no rows there is nothing to view, so the handler leaves before Filter_Record,
            ' any dialog and the grid refresh.
            If DgvMain.RowCount = 0 Then Exit Sub
            ' Filter_Record runs once for every tag; several branches below call it a second time
            ' just before they build their dialog.
            Call Filter_Record()
            ' Upper-casing makes the tag match without regard to case, so "EmpMst" takes this
            ' branch too.
            If strFrmTag.ToUpper = "EMPMST" Then
                ' Only the employee branch calls Fill_SelectedEmployee with intMaster_Id before
                ' its dialog is built; the dialog gets 0 in the id position.
                Call Fill_SelectedEmployee(intMaster_Id)
                Dim form_id As New frm_EmployeeMaster("VIEW", Dt_Filter_Record, 0, strEmpName, strDbtype)
                form_id.ShowInTaskbar = False
                form_id.ShowDialog()
            ElseIf strFrmTag.ToUpper = "DEVICE" Then
                ' Only this branch and CONTROLLER call Dispose after ShowDialog returns; the other
                ' branches leave their dialog object as it is.
                Dim form_id As New frmDevice("VIEW", intMaster_Id, Dt_Filter_Record, strDbtype)
                form_id.ShowInTaskbar = False
                form_id.ShowDialog()
                form_id.Dispose()
            ElseIf strFrmTag.ToUpper = "DEPARTMENT" Or strFrmTag.ToUpper = "DESIGNATION" Or strFrmTag.ToUpper = "GRADE" Or strFrmTag.ToUpper = "QUALIFICATION" Or strFrmTag.ToUpper = "BLOODGROUP" Or strFrmTag.ToUpper = "RELIGION" Or strFrmTag.ToUpper = "NATIONALITY" Or strFrmTag.ToUpper = "SOCIALSTATUS" Or strFrmTag.ToUpper = "LEAVETYPE" Or strFrmTag.ToUpper = "LEAVE_APPROVAL" Or strFrmTag.ToUpper = "ROLE" Or strFrmTag.ToUpper = "REPORTGROUPMASTER" Or strFrmTag.ToUpper = "OCCUPATION" Then
                If strFrmTag.ToUpper = "DEPARTMENT" Then
                    ' Most titles keep a trailing space. LEAVETYPE is the one tag whose label is
                    ' not a plain "Name" variant: it uses "Leave Type".
                    strFormName = "Department Master "
                    strLabelName = "Name"
                    strTagType = "DEPARTMENT"
                ElseIf strFrmTag.ToUpper = "DESIGNATION" Then
                    strFormName = "Designation Master "
                    strLabelName = "Name"
                    strTagType = "DESIGNATION"
                ElseIf strFrmTag.ToUpper = "GRADE" Then
                    strFormName = "Grade Master "
                    strLabelName = "Name"
                    strTagType = "GRADE"
                ElseIf strFrmTag.ToUpper = "QUALIFICATION" Then
                    strFormName = "Qualification Master "
                    strLabelName = "Name"
                    strTagType = "QUALIFICATION"
                ElseIf strFrmTag.ToUpper = "BLOODGROUP" Then
                    strFormName = "Blood Group Master "
                    strLabelName = "Name"
                    strTagType = "BLOODGROUP"
                ElseIf strFrmTag.ToUpper = "RELIGION" Then
                    strFormName = "Religion Master "
                    strLabelName = "Name"
                    strTagType = "RELIGION"
                ElseIf strFrmTag.ToUpper = "NATIONALITY" Then
                    strFormName = "Nationality Master "
                    strLabelName = "Name"
                    strTagType = "NATIONALITY"
                ElseIf strFrmTag.ToUpper = "SOCIALSTATUS" Then
                    strFormName = "Social Status Master "
                    strLabelName = "Name"
                    strTagType = "SOCIALSTATUS"
                ElseIf strFrmTag.ToUpper = "LEAVETYPE" Then
                    strFormName = "Leave Master "
                    strLabelName = "Leave Type"
                    strTagType = "LEAVETYPE"
                ElseIf strFrmTag.ToUpper = "LEAVE_APPROVAL" Then
                    strFormName = "Leave Approver Master "
                    strLabelName = "Name "
                    strTagType = "LEAVE_APPROVAL"
                ElseIf strFrmTag.ToUpper = "ROLE" Then
                    strFormName = "Access Role Master "
                    strLabelName = "Name "
                    strTagType = "ROLE"
                ElseIf strFrmTag.ToUpper = "REPORTGROUPMASTER" Then
                    strFormName = "Report Group"
                    strLabelName = "Name"
                    strTagType = "REPORTGROUPMASTER"
                ElseIf strFrmTag.ToUpper = "OCCUPATION" Then
                    strFormName = "Occupation Master"
                    strLabelName = "Name"
                    strTagType = "OCCUPATION"
                End If
                ' The three values set above, the record id and the filtered rows go to the shared
                ' dialog, with an empty string in the sixth position.
                Dim Form_id As New frm_CommonMaster("VIEW", strFormName, strLabelName, strTagType, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                Form_id.ShowInTaskbar = False
                Form_id.ShowDialog()
            ElseIf strFrmTag.ToUpper = "BRANCH" Then
                strFormName = "Branch Master "
                ' Branch records use their own dialog class; only the title is set here, and
                ' strLabelName and strTagType keep whatever values they already hold.
                Dim frmVoucher As New frm_BranchMaster("VIEW", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frmVoucher.ShowInTaskbar = False
                frmVoucher.ShowDialog()
            ElseIf strFrmTag.ToUpper = "COUNTRY" Or strFrmTag.ToUpper = "STATE" Or strFrmTag.ToUpper = "CITY" Then
                ' Country, state and city share one dialog; as in the lookup group, strTagType
                ' equals the upper-cased tag.
                If strFrmTag.ToUpper = "COUNTRY" Then
                    strFormName = "Country Master "
                    strLabelName = "Country Name"
                    strTagType = "COUNTRY"
                ElseIf strFrmTag.ToUpper = "STATE" Then
                    strFormName = "State Master "
                    strLabelName = "State Name"
                    strTagType = "STATE"
                ElseIf strFrmTag.ToUpper = "CITY" Then
                    strFormName = "City Master "
                    strLabelName = "City Name"
                    strTagType = "CITY"
                End If
                ' This dialog takes 0 instead of intMaster_Id, so it relies on Dt_Filter_Record
                ' and the tag type to identify the record.
                Dim Form_AddEdit As New frm_CountryStateCity("VIEW", strTagType, strFormName, Dt_Filter_Record, 0, strLabelName, "", "", strDbtype)
                Form_AddEdit.ShowInTaskbar = False
                Form_AddEdit.ShowDialog()
            ElseIf strFrmTag.ToUpper = "SHIFTMASTER" Then
                ' The shift and roster dialogs also get 0 rather than intMaster_Id.
                Dim form_id As New frmShift_Master("VIEW", Dt_Filter_Record, 0, strDbtype)
                form_id.ShowInTaskbar = False
                form_id.ShowDialog()
            ElseIf strFrmTag.ToUpper = "SHIFTGROUP" Then
                ' The group dialog receives the fixed caption "Group Details" instead of
                ' strFormName.
                Dim form_id As New frmGroup_Assignment("VIEW", Dt_Filter_Record, 0, "Group Details", strDbtype)
                form_id.ShowInTaskbar = False
                form_id.ShowDialog()
            ElseIf strFrmTag.ToUpper = "ROSTERMASTER" Then
                Dim form_id As New frmRoster_Master("VIEW", Dt_Filter_Record, 0, strDbtype)
                form_id.ShowInTaskbar = False
                form_id.ShowDialog()
            ElseIf strFrmTag.ToUpper = "LEAVEGROUP" Then
                strFormName = "Leave Group Master "
                Dim form_id As New frm_LeaveGroup("VIEW", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                form_id.ShowInTaskbar = False
                form_id.ShowDialog()
            ElseIf strFrmTag.ToUpper = "HOLIDAYMST" Then
                strFormName = "Holiday Master "
                Dim frmVoucher As New frm_HolidayMaster("VIEW", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frmVoucher.ShowInTaskbar = False
                frmVoucher.ShowDialog()
            ElseIf strFrmTag.ToUpper = "HOLIDAYGROUP" Then
                strFormName = "Holiday Group Master"
                ' The holiday group dialog also needs the number shown in ddl_Show. For example,
                ' "10" becomes 10. Non-numeric text makes CInt throw, so the Catch reports the
                ' error and no dialog opens.
                Dim form_id As New frm_HolidayGroup("VIEW", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype, CInt(ddl_Show.Text.ToString))
                form_id.ShowInTaskbar = False
                form_id.ShowDialog()
            ElseIf strFrmTag.ToUpper = "CATEGORY" Then
                strFormName = "Employee Category "
                Dim frmVoucher As New frm_CategoryMaster("VIEW", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frmVoucher.ShowInTaskbar = False
                frmVoucher.ShowDialog()
            ElseIf strFrmTag.ToUpper = "COMPMST" Then
                strFormName = "Company Information "
                Dim frmVoucher As New frm_Company("VIEW", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frmVoucher.ShowInTaskbar = False
                frmVoucher.ShowDialog()
            ElseIf strFrmTag.ToUpper = "USER" Then
                Dim frmVoucher As New frmUserMst("VIEW", Dt_Filter_Record, intMaster_Id, strDbtype)
                frmVoucher.ShowInTaskbar = False
                frmVoucher.ShowDialog()
            ElseIf strFrmTag.ToUpper = "LEAVE_ENTRY" Then 'Leave Adding
                strFormName = "Employee Leave Assignment"
                ' A leave record opens only when the first filtered row has "taken" above 0;
                ' otherwise nothing is shown and the grid is refreshed. If Dt_Filter_Record has no
                ' rows, Rows(0) throws and the Catch handles it.
                If Dt_Filter_Record.Rows(0).Item("taken") > 0 Then
                    ' Both date arguments are today's date with the time removed, and "LEAVE"
                    ' selects leave mode in the shared frmLevEntry form.
                    Dim frmDept As New frmLevEntry("VIEW", strFormName, intMaster_Id, Dt_Filter_Record, "LEAVE", Date.Now.Date, Date.Now.Date, "", 0, strDbtype)
                    frmDept.ShowInTaskbar = False
                    frmDept.ShowDialog()
                End If
            ElseIf strFrmTag.ToUpper = "ONDUTY_ENTRY" Then
                strFormName = "Employee On Duty Assignment"
                ' On-duty uses the same form in "ONDUTY" mode, with no check on the "taken"
                ' column.
                Dim frmDept As New frmLevEntry("VIEW", strFormName, intMaster_Id, Dt_Filter_Record, "ONDUTY", Date.Now.Date, Date.Now.Date, "", 0, strDbtype)
                frmDept.ShowInTaskbar = False
                frmDept.ShowDialog()
            ElseIf strFrmTag.ToUpper = "USERACCESS" Then
                If DgvMain.RowCount = 0 Then Exit Sub
                Call Filter_Record()
                ' strFormName is not assigned in this branch, so the dialog gets whatever value
                ' the field already holds from earlier use.
                Dim frmDept As New frmUserAccess("VIEW", strFormName, intMaster_Id, Dt_Filter_Record, strDbtype)
                ' The user id and login name come from the first filtered row's "id" and "name"
                ' columns. They are assigned before ShowDialog, so they hold values once the
                ' dialog is displayed.
                frmDept.intUserid = Dt_Filter_Record.Rows(0).Item("id")
                frmDept.strLoginName = Dt_Filter_Record.Rows(0).Item("name")
                frmDept.ShowInTaskbar = False
                frmDept.ShowDialog()
            ElseIf strFrmTag.ToUpper = "USERPERMISSION" Then
                ' Here the tag comes first and the mode second, unlike the other dialogs, which
                ' take the mode first.
                Dim frmDept As New frm_UserPemission("USERPERMISSION", "VIEW", strFormName, intMaster_Id, Dt_Filter_Record, strDbtype)
                frmDept.ShowInTaskbar = False
                frmDept.ShowDialog()
            ElseIf strFrmTag.ToUpper = "TEMPLATE_MST" Then
                strFormName = "Template Master Setting"
                Dim frmDept As New frm_TemplateMaster("VIEW", strFormName, "Template Master Setting", intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frmDept.ShowInTaskbar = False
                frmDept.ShowDialog()
            ElseIf strFrmTag.ToUpper = "REPORTGROUPCONFIG" Then
                ' Filter_Record runs again before this dialog is built, so the dialog receives
                ' whatever Dt_Filter_Record holds after that second call.
                Call Filter_Record()
                Dim frmRepoGroupConfigTrans As New frmReportGroupSetTransaction("VIEW", intMaster_Id, Dt_Filter_Record, strDbtype) 'Call Edit/View Information Form 
                frmRepoGroupConfigTrans.ShowInTaskbar = False
                frmRepoGroupConfigTrans.ShowDialog()
            ElseIf strFrmTag.ToUpper = "EMAILCONFIQ" Then
                strFormName = "Email Configuration Setting"
                Dim frmDept As New frm_EmailSetup("VIEW", strFormName, "Email Configuration Setting", intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frmDept.ShowInTaskbar = False
                frmDept.ShowDialog()
            ElseIf strFrmTag.ToUpper = "REPORTGROUPEMP" Then
                Call Filter_Record()
                Dim frmRepoGroupApplied As New frmReportGroupApplied("VIEW", intMaster_Id, Dt_Filter_Record, strDbtype)
                frmRepoGroupApplied.ShowInTaskbar = False
                frmRepoGroupApplied.ShowDialog()
            ElseIf strFrmTag.ToUpper = "REPORTCONFIGTRA" Then
                Call Filter_Record()
                Dim frmRepoGroupApplied As New frmReportScheduler("VIEW", intMaster_Id, Dt_Filter_Record, strDbtype)
                frmRepoGroupApplied.ShowInTaskbar = False
                frmRepoGroupApplied.ShowDialog()
            ElseIf strFrmTag.ToUpper = "SCHEDULER" Then
                strFormName = "Scheduler Master"
                Call Filter_Record()
                Dim frmRepoGroupApplied As New frmSchdeuler("VIEW", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frmRepoGroupApplied.ShowInTaskbar = False
                frmRepoGroupApplied.ShowDialog()
            ElseIf strFrmTag.ToUpper = "APPROVER" Then
                ' APPROVER, SMSAPI and REPORTTEMPLATE, like USERACCESS and USERPERMISSION, pass
                ' strFormName without setting it first.
                Dim frmDept As New frmApproverMaster("VIEW", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frmDept.ShowInTaskbar = False
                frmDept.ShowDialog()
            ElseIf strFrmTag.ToUpper = "EMP_TEMPLATE" Or strFrmTag.ToUpper = "STU_TEMPLATE" Then
                strFormName = "Template Master Setting"
                ' The employee and student template tags share one dialog. strFrmTag is passed
                ' with its original casing so the dialog can tell the two apart.
                Dim frmDept As New frm_TemplateConfiq("VIEW", strFormName, "Email/SMS Configuration Setting", intMaster_Id, Dt_Filter_Record, "", strDbtype, strFrmTag)
                frmDept.ShowInTaskbar = False
                frmDept.ShowDialog()
            ElseIf strFrmTag.ToUpper = "SMSAPI" Then
                Dim frmDept As New frm_SmsApi("VIEW", strFormName, "SMS API Settings", intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frmDept.ShowInTaskbar = False
                frmDept.ShowDialog()
            ElseIf strFrmTag.ToUpper = "REPORTTEMPLATE" Then
                Dim form_id As New frmReportTemplate("VIEW", strFormName, "Report Template Settings", intMaster_Id, Dt_Filter_Record, "", strDbtype)
                form_id.ShowInTaskbar = False
                form_id.ShowDialog()
            ElseIf strFrmTag.ToUpper = "SESSION_MST" Then
                ' The session dialog receives strEmpName where most dialogs receive a form name,
                ' and it opens in "ASSIGN_CLASS" mode.
                Dim form_id As New frmSessionMaster("ASSIGN_CLASS", strEmpName, "Session Master", intMaster_Id, Dt_Filter_Record, strDbtype)
                form_id.ShowInTaskbar = False
                form_id.ShowDialog()
            ElseIf strFrmTag.ToUpper = "CLASS_MST" Then
                ' The class dialog opens in "ASSIGN_SECTION" mode with an empty title and the raw
                ' tag.
                Dim form_id As New FrmSection("ASSIGN_SECTION", "", strFrmTag, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                form_id.ShowInTaskbar = False
                form_id.ShowDialog()
            ElseIf strFrmTag.ToUpper = "STUCATEGORY" Then
                strFormName = "Student Group"
                Dim frmDept As New frm_StudentGroupMaster("VIEW", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                frmDept.ShowInTaskbar = False
                frmDept.ShowDialog()
            ElseIf strFrmTag.ToUpper = "SCHOOLMST" Then
                Dim Form_AddEdit As New frm_SchoolMaster("VIEW", strFrmTag, intMaster_Id, Dt_Filter_Record, "", strDbtype) 'Call Edit/View Information Form 
                Form_AddEdit.ShowInTaskbar = False
                Form_AddEdit.ShowDialog()
            ElseIf strFrmTag.ToUpper = "CONTROLLER" Then
                Dim Form_AddEdit As New frmController("VIEW", intMaster_Id, Dt_Filter_Record, strDbtype) 'Call Edit/View Information Form 
                Form_AddEdit.ShowInTaskbar = False
                Form_AddEdit.ShowDialog()
                Form_AddEdit.Dispose()
            ElseIf strFrmTag.ToUpper = "SUBJECTMST" Then
                Dim form_id As New frm_SubjectMaster("VIEW", strFrmTag, intMaster_Id, Dt_Filter_Record, "", strDbtype) 'Call Edit/View Information Form 
                form_id.ShowInTaskbar = False
                form_id.ShowDialog()
            ElseIf strFrmTag.ToUpper = "EMAILSMS" Then
                strFormName = "Email/Sms Interval Modification"
                ' This dialog also receives intMaster_Filter2_Id, the department id that
                ' Get_Master_Id last resolved. It therefore reflects the dropdown only as of that
                ' method's last run.
                Dim frmDept As New frmEmailSMSInterval("VIEW", strFormName, intMaster_Id, intMaster_Filter2_Id, Dt_Filter_Record, strDbtype)
                frmDept.ShowInTaskbar = False
                frmDept.ShowDialog()
            End If
            ' The grid is reloaded after every dialog closes, and also when no branch matched, so
            ' edits made elsewhere appear. An exception above skips both the refresh and the focus
            ' change.
            Filter_MasterGrid()
            DgvMain.Focus()

        Catch ex As Exception
            ' Any failure, from a missing column to a failed dialog constructor, is reported here,
            ' and the handler returns without refreshing.
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each dropdown with text is matched by exact trimmed name against its DataTable. The first
    ''' matching row's "id" is stored, and a text with no match stores 0. An empty dropdown leaves
    ''' its field with its previous value, so stale ids can survive until the user picks again.
    ''' </summary>
    Private Sub Get_Master_Id()
        Try
            Dim dr_Filter As DataRow() = Nothing
            If ddl_Location.Text.Length > 0 Then
                ' Quotes are doubled so the text cannot end the Select string literal early. For
                ' example, "St. Mary's" is searched as 'St. Mary''s'.
                dr_Filter = Dt_Master_1.Select("name='" + ddl_Location.Text.Trim.Replace("'", "''") + "'")
                ' Duplicate names in Dt_Master_1 cannot be told apart; the first matching row
                ' wins.
                If dr_Filter.Length > 0 Then
                    intMaster_Filter1_Id = dr_Filter(0).Item("id")
                Else
                    intMaster_Filter1_Id = 0
                End If
            End If
            If ddl_Department.Text.Length > 0 Then
                ' The department lookup works the same way against Dt_Master_2. Its result,
                ' intMaster_Filter2_Id, is what the EMAILSMS view dialog receives.
                dr_Filter = Dt_Master_2.Select("name='" + ddl_Department.Text.Trim.Replace("'", "''") + "'")
                If dr_Filter.Length > 0 Then
                    intMaster_Filter2_Id = dr_Filter(0).Item("id")
                Else
                    intMaster_Filter2_Id = 0
                End If
            End If
            ' The company is resolved only for the employee, leave-entry and on-duty tags; for any
            ' other tag intCompany_Id is not touched.
            If strFrmTag.ToUpper = "EMPMST" Or strFrmTag.ToUpper = "LEAVE_ENTRY" Or strFrmTag.ToUpper = "ONDUTY_ENTRY" Then
                If ddl_Company.Text.Length > 0 Then
                    ' Companies are matched on the "school_nm" column of Dt_Comapny rather than
                    ' "name".
                    dr_Filter = Dt_Comapny.Select("school_nm='" + ddl_Company.Text.Trim.Replace("'", "''") + "'")
                    If dr_Filter.Length > 0 Then
                        intCompany_Id = dr_Filter(0).Item("id")
                    Else
                        intCompany_Id = 0
                    End If
                End If
            End If

            If ddl_EmpGroup.Text.Length > 0 Then
                ' Employee-group text is matched against Dt_EmpGroup and stored as
                ' intEmp_category_Id, with 0 when nothing matches.
                dr_Filter = Dt_EmpGroup.Select("name='" + ddl_EmpGroup.Text.Trim.Replace("'", "''") + "'")
                If dr_Filter.Length > 0 Then
                    intEmp_category_Id = dr_Filter(0).Item("id")
                Else
                    intEmp_category_Id = 0
                End If
            End If

            If strFrmTag.ToUpper = "LEAVE_ENTRY" Then
                ' Unlike the lookups above, this one has no length check. An empty leave-group
                ' dropdown is searched as well and, with no match, resets both fields below.
                dr_Filter = Dt_LeaveGroup.Select("group_name='" + ddl_LeaveGroup.Text.Trim.Replace("'", "''") + "'")
                If dr_Filter.Length > 0 Then
                    int_LeaveGroup = dr_Filter(0).Item("id")
                    ' The group's "start_month" value becomes date_Applicable, paired with the
                    ' group id found in the same row.
                    date_Applicable = dr_Filter(0).Item("start_month")
                Else
                    int_LeaveGroup = 0
                    ' With no matching group, the date falls back to 1 January 1900. Because day
                    ' and month are both "01", the result is the same under day-first or
                    ' month-first culture settings.
                    date_Applicable = CDate("01/01/1900")
                End If
            End If
        Catch ex As Exception
            ' Lookup errors, such as a missing column, are reported, and any ids already assigned
            ' earlier in this call keep their new values.
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
