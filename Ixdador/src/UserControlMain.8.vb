' Handles the Modify button on the main user control by opening, in MODIFY mode, the edit dialog
' that matches the master named by strFrmTag, for the record selected in DgvMain. Filter_Record
' runs first, and most dialogs then receive Dt_Filter_Record, intMaster_Id and strDbtype, fields
' shared across the partial class. A few tags are checked before editing, through
' Validate_Deletion or an approver lookup, and either check can refuse the edit. Each dialog is
' modal, so the grid is reloaded with Fill_MasterGrid and Filter_MasterGrid only after it closes.
' Early exits and exceptions skip that reload.
Imports System.Data.OleDb
Imports System.Management
Imports System.Management.ManagementClass
Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Runtime.InteropServices
Imports Common_EFM
Imports System.Drawing.Printing

Partial Public Class UserControlMain
    Inherits System.Windows.Forms.UserControl

#Region "Modify Master Button Click"
    ''' <summary>
    ''' Chooses the dialog by comparing the upper-cased strFrmTag against a fixed list of tags in
    ''' one If/ElseIf chain. A tag that matches no branch opens nothing, but the grid is still
    ''' reloaded at the end.
    ''' </summary>
    Private Sub btn_Modify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Modify.Click
        Try
            ' blnLoad is cleared before the empty-grid check, so it is False even when the method
            ' returns at once.
            blnLoad = False
            ' With no rows in the grid there is no record to edit, so the method returns before
            ' Filter_Record and before the grid reload.
            If DgvMain.RowCount = 0 Then Exit Sub
            ' The branches below read Dt_Filter_Record and intMaster_Id, so Filter_Record has to
            ' run before any dialog is built.
            Call Filter_Record()

            ' Only the REPORTCONFIGTRA and REPORTGROUPEMP tags go through Validate_Deletion before
            ' editing; every other tag skips this check.
            If strFrmTag.ToUpper = "REPORTCONFIGTRA" Or strFrmTag.ToUpper = "REPORTGROUPEMP" Then
                If strFrmTag.ToUpper = "DEVICE" Then
                    strShowMessage = Validate_Deletion(strFrmTag.ToUpper, strDevCode)
                Else
                    ' Within this block the upper-cased tag is passed to Validate_Deletion
                    ' together with the literal "0".
                    strShowMessage = Validate_Deletion(strFrmTag.ToUpper, "0")
                End If
                ' Any non-empty text from Validate_Deletion blocks the edit. That text is shown
                ' above a fixed refusal line, and the method returns before the grid reload.
                If strShowMessage.Length > 0 Then
                    MessageBox.Show(strShowMessage + vbNewLine + "You can not Modify it !", "Modification Not Allowed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

            End If
            If strFrmTag.ToUpper = "EMPMST" Then
                ' For employees, Fill_SelectedEmployee is run with intMaster_Id before the
                ' employee form is built from Dt_Filter_Record.
                Call Fill_SelectedEmployee(intMaster_Id)

                ' intCommPort is overwritten with the number of columns in Dt_Filter_Record at
                ' this point.
                intCommPort = Dt_Filter_Record.Columns.Count
                ' The employee form receives the literal 0 and strEmpName instead of intMaster_Id.
                Dim EmpMst As New frm_EmployeeMaster("MODIFY", Dt_Filter_Record, 0, strEmpName, strDbtype)
                EmpMst.ShowInTaskbar = False
                EmpMst.ShowDialog()
            ElseIf strFrmTag.ToUpper = "DEVICE" Then
                Dim DeviceMst As New frmDevice("MODIFY", intMaster_Id, Dt_Filter_Record, strDbtype)
                DeviceMst.ShowInTaskbar = False
                DeviceMst.ShowDialog()
                ' The device form is disposed as soon as ShowDialog returns, before the grid
                ' reload.
                DeviceMst.Dispose()
            ElseIf strFrmTag.ToUpper = "DEPARTMENT" Or strFrmTag.ToUpper = "DESIGNATION" Or strFrmTag.ToUpper = "GRADE" _
            Or strFrmTag.ToUpper = "QUALIFICATION" Or strFrmTag.ToUpper = "BLOODGROUP" Or strFrmTag.ToUpper = "RELIGION" _
            Or strFrmTag.ToUpper = "NATIONALITY" Or strFrmTag.ToUpper = "SOCIALSTATUS" Or strFrmTag.ToUpper = "LEAVETYPE" Or _
            strFrmTag.ToUpper = "LEAVE_APPROVAL" Or strFrmTag.ToUpper = "ROLE" Or strFrmTag.ToUpper = "REPORTGROUPMASTER" Or strFrmTag.ToUpper = "OCCUPATION" Then
                ' These simple masters share frm_CommonMaster, and only the title, label text and
                ' tag type differ. For example, LEAVETYPE gives the title "Leave Master
                ' Modification" and the label "Leave Type".
                If strFrmTag.ToUpper = "DEPARTMENT" Then
                    strFormName = "Department Master Modification"
                    strLabelName = "Name"
                    strTagType = "DEPARTMENT"
                ElseIf strFrmTag.ToUpper = "DESIGNATION" Then
                    strFormName = "Designation Master Modification"
                    strLabelName = "Name"
                    strTagType = "DESIGNATION"
                ElseIf strFrmTag.ToUpper = "GRADE" Then
                    strFormName = "Grade Master Modification"
                    strLabelName = "Name"
                    strTagType = "GRADE"
                ElseIf strFrmTag.ToUpper = "QUALIFICATION" Then
                    strFormName = "Qualification Master Modification"
                    strLabelName = "Name"
                    strTagType = "QUALIFICATION"
                ElseIf strFrmTag.ToUpper = "BLOODGROUP" Then
                    strFormName = "Blood Group Master Modification"
                    strLabelName = "Name"
                    strTagType = "BLOODGROUP"
                ElseIf strFrmTag.ToUpper = "RELIGION" Then
                    strFormName = "Religion Master Modification"
                    strLabelName = "Name"
                    strTagType = "RELIGION"
                ElseIf strFrmTag.ToUpper = "NATIONALITY" Then
                    strFormName = "Nationality Master Modification"
                    strLabelName = "Name"
                    strTagType = "NATIONALITY"
                ElseIf strFrmTag.ToUpper = "SOCIALSTATUS" Then
                    strFormName = "Social Status Master Modification"
                    strLabelName = "Name"
                    strTagType = "SOCIALSTATUS"
                ElseIf strFrmTag.ToUpper = "LEAVETYPE" Then
                    strFormName = "Leave Master Modification"
                    strLabelName = "Leave Type"
                    strTagType = "LEAVETYPE"
                ElseIf strFrmTag.ToUpper = "LEAVE_APPROVAL" Then
                    strFormName = "Leave Approver Master Modification"
                    ' The label "Name " keeps its trailing space here and for ROLE, and is passed
                    ' to the form exactly as written.
                    strLabelName = "Name "
                    strTagType = "LEAVE_APPROVAL"
                ElseIf strFrmTag.ToUpper = "ROLE" Then
                    strFormName = "Access Role Master Modification"
                    strLabelName = "Name "
                    strTagType = "ROLE"
                ElseIf strFrmTag.ToUpper = "REPORTGROUPMASTER" Then
                    strFormName = "Report Group Modification"
                    strLabelName = "Name"
                    strTagType = "REPORTGROUPMASTER"
                ElseIf strFrmTag.ToUpper = "OCCUPATION" Then
                    strFormName = "Occupation Master Modification"
                    strLabelName = "Name"
                    strTagType = "OCCUPATION"
                End If
                ' strFormName, strLabelName and strTagType are fields that keep their values after
                ' this click. The form gets them together with intMaster_Id and Dt_Filter_Record.
                Dim CommonMst As New frm_CommonMaster("MODIFY", strFormName, strLabelName, strTagType, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                CommonMst.ShowInTaskbar = False
                CommonMst.ShowDialog()

            ElseIf strFrmTag.ToUpper = "BRANCH" Then
                strFormName = "Branch Master Modification"
                Dim BranchMst As New frm_BranchMaster("MODIFY", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                BranchMst.ShowInTaskbar = False
                BranchMst.ShowDialog()
            ElseIf strFrmTag.ToUpper = "COUNTRY" Or strFrmTag.ToUpper = "STATE" Or strFrmTag.ToUpper = "CITY" Then
                ' Country, state and city share frm_CountryStateCity, and only the title, label
                ' and tag type differ.
                If strFrmTag.ToUpper = "COUNTRY" Then
                    strFormName = "Country Master Modification"
                    strLabelName = "Country Name"
                    strTagType = "COUNTRY"
                ElseIf strFrmTag.ToUpper = "STATE" Then
                    strFormName = "State Master Modification"
                    strLabelName = "State Name"
                    strTagType = "STATE"
                ElseIf strFrmTag.ToUpper = "CITY" Then
                    strFormName = "City Master Modification"
                    strLabelName = "City Name"
                    strTagType = "CITY"
                End If
                ' The argument order here differs from frm_CommonMaster: the tag type comes before
                ' the title, and the record table comes before the id.
                Dim CountryMst As New frm_CountryStateCity("MODIFY", strTagType, strFormName, Dt_Filter_Record, intMaster_Id, strLabelName, "", "", strDbtype)
                CountryMst.ShowInTaskbar = False
                CountryMst.ShowDialog()

            ElseIf strFrmTag.ToUpper = "SHIFTMASTER" Then
                ' The shift, shift-group and roster forms take the literal 0 in place of
                ' intMaster_Id, and work from Dt_Filter_Record alone.
                Dim ShiftMst As New frmShift_Master("MODIFY", Dt_Filter_Record, 0, strDbtype)
                ShiftMst.ShowInTaskbar = False
                ShiftMst.ShowDialog()
            ElseIf strFrmTag.ToUpper = "SHIFTGROUP" Then
                Dim ShiftGrp As New frmGroup_Assignment("MODIFY", Dt_Filter_Record, 0, "Group Details", strDbtype)
                ShiftGrp.ShowInTaskbar = False
                ShiftGrp.ShowDialog()
            ElseIf strFrmTag.ToUpper = "ROSTERMASTER" Then
                Dim RosterMst As New frmRoster_Master("MODIFY", Dt_Filter_Record, 0, strDbtype)
                RosterMst.ShowInTaskbar = False
                RosterMst.ShowDialog()
            ElseIf strFrmTag.ToUpper = "LEAVEGROUP" Then
                strFormName = "Leave Group Modification"
                Dim LevGrp As New frm_LeaveGroup("MODIFY", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                LevGrp.ShowInTaskbar = False
                LevGrp.ShowDialog()
            ElseIf strFrmTag.ToUpper = "HOLIDAYMST" Then
                strFormName = "Holiday Master Modification"
                Dim HoliDayMst As New frm_HolidayMaster("MODIFY", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                HoliDayMst.ShowInTaskbar = False
                HoliDayMst.ShowDialog()
            ElseIf strFrmTag.ToUpper = "HOLIDAYGROUP" Then
                strFormName = "Holiday Group Modification"
                ' The value of ddl_Show is converted with CInt. Text that is not a number raises
                ' an exception, which goes to ShowErrorMessage, and the grid reload is skipped.
                Dim HoliDayGrp As New frm_HolidayGroup("MODIFY", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype, CInt(ddl_Show.Text.ToString))
                HoliDayGrp.ShowInTaskbar = False
                HoliDayGrp.ShowDialog()
            ElseIf strFrmTag.ToUpper = "CATEGORY" Then
                strFormName = "Employee Category Modification"
                Dim categoryGrp As New frm_CategoryMaster("MODIFY", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                categoryGrp.ShowInTaskbar = False
                categoryGrp.ShowDialog()
            ElseIf strFrmTag.ToUpper = "COMPMST" Then
                strFormName = "Company Modification"
                Dim categoryGrp As New frm_Company("MODIFY", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                categoryGrp.ShowInTaskbar = False
                categoryGrp.ShowDialog()
            ElseIf strFrmTag.ToUpper = "USER" Then
                Dim UserMst As New frmUserMst("MODIFY", Dt_Filter_Record, intMaster_Id, strDbtype)
                UserMst.ShowInTaskbar = False
                UserMst.ShowDialog()

            ElseIf strFrmTag.ToUpper = "LEAVE_ENTRY" Then
                strFormName = "Employee Leave Assignment"
                ' The first filtered row's "taken" value decides whether the leave form opens. For
                ' example, taken = 0 shows the warning and opens nothing, while taken = 2 opens
                ' the form for the LEAVE type. With no filtered rows, Rows(0) throws, and the
                ' exception goes to ShowErrorMessage.
                If Dt_Filter_Record.Rows(0)("taken") > 0 Then

                    ' Today's date is passed as both date arguments, along with an empty string
                    ' and 0.
                    Dim leavmst As New frmLevEntry("MODIFY", strFormName, intMaster_Id, Dt_Filter_Record, "LEAVE", Date.Now.Date, Date.Now.Date, "", 0, strDbtype)
                    leavmst.ShowInTaskbar = False
                    leavmst.ShowDialog()
                Else
                    MessageBox.Show("Selected employee have not taken any leave", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                End If

            ElseIf strFrmTag.ToUpper = "ONDUTY_ENTRY" Then
                strFormName = "Employee OD Assignment"
                ' On-duty records open the same frmLevEntry form as leave, but with the "ONDUTY"
                ' type and without the taken check.
                Call Filter_Record()

                Dim leavmst As New frmLevEntry("MODIFY", strFormName, intMaster_Id, Dt_Filter_Record, "ONDUTY", Date.Now.Date, Date.Now.Date, "", 0, strDbtype)
                leavmst.ShowInTaskbar = False
                leavmst.ShowDialog()

            ElseIf strFrmTag.ToUpper = "USERPERMISSION" Then

                ' strFormName is not assigned in this branch, so it passes whatever value the
                ' field already holds from an earlier click. The same holds for the SMSAPI and
                ' REPORTTEMPLATE branches, and for USERACCESS.
                Dim UserPar As New frm_UserPemission("USERPERMISSION", "MODIFY", strFormName, intMaster_Id, Dt_Filter_Record, strDbtype)
                UserPar.ShowInTaskbar = False
                UserPar.ShowDialog()

            ElseIf strFrmTag.ToUpper = "TEMPLATE_MST" Then
                strFormName = "Template Master Setting"
                Dim template As New frm_TemplateMaster("MODIFY", strFormName, "Template Master Settings", intMaster_Id, Dt_Filter_Record, "", strDbtype)
                template.ShowInTaskbar = False
                template.ShowDialog()
            ElseIf strFrmTag.ToUpper = "USERACCESS" Then
                ' The row count is checked again here, and Filter_Record is run again, before this
                ' form is built.
                If DgvMain.RowCount = 0 Then Exit Sub
                Call Filter_Record()
                Dim UserMst As New frmUserAccess("MODIFY", strFormName, intMaster_Id, Dt_Filter_Record, strDbtype)
                ' The user id and login name are copied from the first filtered row's "id" and
                ' "name" columns. They are set after the form is built but before ShowDialog, so
                ' they are in place before the form is shown.
                UserMst.intUserid = Dt_Filter_Record.Rows(0)("id")
                UserMst.strLoginName = Dt_Filter_Record.Rows(0)("name")
                UserMst.ShowInTaskbar = False
                UserMst.ShowDialog()
            ElseIf strFrmTag.ToUpper = "EMAILCONFIQ" Then
                strFormName = "Email Configuration Setting"
                Dim emailConfig As New frm_EmailSetup("MODIFY", strFormName, "Email Configuration Setting", intMaster_Id, Dt_Filter_Record, "", strDbtype)
                emailConfig.ShowInTaskbar = False
                emailConfig.ShowDialog()
            ElseIf strFrmTag.ToUpper = "SCHEDULER" Then
                strFormName = "Scheduler Master Creation"

                Call Filter_Record()
                Dim Scheduler As New frmSchdeuler("MODIFY", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                Scheduler.ShowInTaskbar = False
                Scheduler.ShowDialog()
            ElseIf strFrmTag.ToUpper = "REPORTGROUPCONFIG" Then
                Call Filter_Record()
                Dim Scheduler As New frmReportGroupSetTransaction("MODIFY", intMaster_Id, Dt_Filter_Record, strDbtype)
                Scheduler.ShowInTaskbar = False
                Scheduler.ShowDialog()
            ElseIf strFrmTag.ToUpper = "REPORTGROUPEMP" Then
                Call Filter_Record()
                Dim Scheduler As New frmReportGroupApplied("MODIFY", intMaster_Id, Dt_Filter_Record, strDbtype)
                Scheduler.ShowInTaskbar = False
                Scheduler.ShowDialog()
            ElseIf strFrmTag.ToUpper = "REPORTCONFIGTRA" Then
                Call Filter_Record()
                Dim Scheduler As New frmReportScheduler("MODIFY", intMaster_Id, Dt_Filter_Record, strDbtype)
                Scheduler.ShowInTaskbar = False
                Scheduler.ShowDialog()

            ElseIf strFrmTag.ToUpper = "APPROVER" Then
                strFormName = "Approver Master Setting Modification"
                ' The approver branch looks up records for intMaster_Id and today's date in the
                ' "Master_info" table, using the connection string from m_Variable and the current
                ' tag.
                Dim tormenexObj As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, strFrmTag, strDbtype, 1)
                Dim dtSc As DataTable
                Try

                    dtSc = tormenexObj.GetMasterById(intMaster_Id, Date.Now, strDbtype).Tables("Master_info")

                    ' An empty "Master_info" result is the only case in which the approver form
                    ' opens. Any row blocks the edit with a validation message.
                    If dtSc.Rows.Count = 0 Then
                        Dim ApproverMaster As New frmApproverMaster("MODIFY", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                        ApproverMaster.ShowInTaskbar = False
                        ApproverMaster.ShowDialog()
                    Else
                        MessageBox.Show("Team has been assigned for this user you can not modify !", "Validation  ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ' Exit Sub leaves before the grid reload. The Finally block still disposes
                        ' the lookup object, both here and when an exception is thrown.
                        Exit Sub
                    End If

                Finally
                    If tormenexObj IsNot Nothing Then tormenexObj.Dispose()
                End Try
            ElseIf strFrmTag.ToUpper = "EMP_TEMPLATE" Or strFrmTag.ToUpper = "STU_TEMPLATE" Then
                strFormName = "Template Master Setting"
                ' EMP_TEMPLATE and STU_TEMPLATE share frm_TemplateConfiq, and the original
                ' strFrmTag is passed so the form can tell the two apart.
                Dim template As New frm_TemplateConfiq("MODIFY", strFormName, "Email/SMS Configuration Setting", intMaster_Id, Dt_Filter_Record, "", strDbtype, strFrmTag)
                template.ShowInTaskbar = False
                template.ShowDialog()
            ElseIf strFrmTag.ToUpper = "SMSAPI" Then
                Dim template As New frm_SmsApi("MODIFY", strFormName, "SMS API Settings", intMaster_Id, Dt_Filter_Record, "", strDbtype)
                template.ShowInTaskbar = False
                template.ShowDialog()
            ElseIf strFrmTag.ToUpper = "REPORTTEMPLATE" Then
                Dim template As New frmReportTemplate("MODIFY", strFormName, "Report Template Settings", intMaster_Id, Dt_Filter_Record, "", strDbtype)
                template.ShowInTaskbar = False
                template.ShowDialog()
            ElseIf strFrmTag.ToUpper = "CLASS_MST" Then
                ' The class form gets Nothing where most forms get a title, and gets the tag in
                ' the title's place.
                Dim template As New frm_ClassMaster("MODIFY", Nothing, strFrmTag, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                template.ShowInTaskbar = False
                template.ShowDialog()
            ElseIf strFrmTag.ToUpper = "SESSION_MST" Then
                ' The session form gets strEmpName where other forms pass strFormName.
                Dim template As New frmSessionMaster("MODIFY", strEmpName, "Session Master", intMaster_Id, Dt_Filter_Record, strDbtype)
                template.ShowInTaskbar = False
                template.ShowDialog()
            ElseIf strFrmTag.ToUpper = "STUCATEGORY" Then
                strFormName = "Student Group Modification"
                Dim StudentCategory As New frm_StudentGroupMaster("MODIFY", strFormName, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                StudentCategory.ShowInTaskbar = False
                StudentCategory.ShowDialog()
            ElseIf strFrmTag.ToUpper = "SCHOOLMST" Then
                Dim SchoolMst As New frm_SchoolMaster("MODIFY", strFrmTag, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                SchoolMst.ShowInTaskbar = False
                SchoolMst.ShowDialog()
            ElseIf strFrmTag.ToUpper = "CONTROLLER" Then
                ' Like the device form, the controller form is disposed right after ShowDialog
                ' returns.
                Dim ControllerMst As New frmController("MODIFY", intMaster_Id, Dt_Filter_Record, strDbtype)
                ControllerMst.ShowInTaskbar = False
                ControllerMst.ShowDialog()
                ControllerMst.Dispose()
            ElseIf strFrmTag.ToUpper = "SUBJECTMST" Then
                Dim SbjMst As New frm_SubjectMaster("MODIFY", strFrmTag, intMaster_Id, Dt_Filter_Record, "", strDbtype)
                SbjMst.ShowInTaskbar = False
                SbjMst.ShowDialog()

            ElseIf strFrmTag.ToUpper = "EMAILSMS" Then
                strFormName = "Email/Sms Interval Modification"
                ' Email/SMS interval records use a second key, intMaster_Filter2_Id, which is
                ' passed next to intMaster_Id.
                Dim emailConfig As New frmEmailSMSInterval("MODIFY", strFormName, intMaster_Id, intMaster_Filter2_Id, Dt_Filter_Record, strDbtype)
                emailConfig.ShowInTaskbar = False
                emailConfig.ShowDialog()
            End If

            ' This runs after any branch that did not exit early, including unmatched tags and the
            ' leave warning path. It reloads the grid so that changes saved in the dialog appear.
            Call Fill_MasterGrid()
            Call Filter_MasterGrid()
            DgvMain.Focus()

        Catch ex As Exception
            ' Errors from any branch end up here, including the record lookups and the CInt
            ' conversion. They are shown through ShowErrorMessage, and the grid is not reloaded.
            ShowErrorMessage(ex)
        End Try

    End Sub
#End Region
End Class
