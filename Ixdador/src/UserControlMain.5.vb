' Filters the master grid's data and picks out single records for a control whose behaviour
' depends on an upper-cased form tag. Filter_MasterGrid builds a DataView row filter from the
' company, location, department, group, status and leave-group combos, then copies the Master_info
' view into Dt_Record. Filter_Record then narrows Dt_Record to the row or rows for the current
' master id and stores them in Dt_Filter_Record. In this file Dt_Record is filled only by
' Filter_MasterGrid, so that must run first. Fill_SelectedEmployee fills Dt_Filter_Record from the
' database instead, and both filter routines do nothing while blnLoad is True.
Imports System.Windows.Forms
Imports System.Data
Partial Public Class UserControlMain
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Holds the record or records picked for the current master id, written by Filter_Record and
    ''' by Fill_SelectedEmployee.
    ''' </summary>
    Dim Dt_Filter_Record As New DataTable
    ''' <summary>
    ''' A copy of the Master_info default view taken by Filter_MasterGrid; Filter_Record sets its
    ''' RowFilter to pick out one id.
    ''' </summary>
    Dim Dt_Record As New DataTable
    Dim Dt_Master_1 As New DataTable
    Dim Dt_Master_2 As New DataTable
    Dim Dt_Comapny As New DataTable
    Dim Dt_EmpGroup As New DataTable
    ''' <summary>
    ''' Its default view receives the combined employee filter built in Filter_MasterGrid, and the
    ''' holiday-year filter for HOLIDAYMST.
    ''' </summary>
    Dim Dt_FilterEmployee As New DataTable
    Dim Dt_Designation As New DataTable
    Dim Dt_LeaveGroup As New DataTable

    Dim Dt_Master_1A As New DataTable
    Dim Dt_Master_2A As New DataTable
    Dim Dt_ComapnyA As New DataTable
    Dim Dt_EmpGroupA As New DataTable
    Dim Dt_FilterEmployeeA As New DataTable
    Dim Dt_DesignationA As New DataTable
    Dim Dt_HolidayYear As New DataTable

    ''for access rule in masters--
    Dim dt_AllowedMaster As New DataTable
    ''to create scheculer report

    Private Sub Filter_MasterGrid()
        Try
            ' Skips filtering while blnLoad is set, so filters are not built from half-filled
            ' combos.
            If blnLoad = True Then Exit Sub
            Dim strLoc As String, strComp As String, strDepart As String
            Dim struser As String, straccess As String, strEmpStatus As String, strEmpcategory As String
            ' Device, user and controller screens only clear their own table's filter; every other
            ' tag goes through the master-table path below.
            If (strFrmTag.ToUpper <> "DEVICE" And strFrmTag.ToUpper <> "USER" And strFrmTag.ToUpper <> "CONTROLLER") Then
                Call Get_Master_Id()
                If strFrmTag.ToUpper = "EMPMST" = True Or strFrmTag.ToUpper = "ONDUTY_ENTRY" = True Or strFrmTag.ToUpper = "LEAVE_ENTRY" = True Then
                    ''emp filters
                    If intCompany_Id = 0 And ddl_Company.Text.ToUpper = "ALL" Then
                        strComp = ""
                    Else
                        strComp = " and comp_id=" & intCompany_Id.ToString & ""
                    End If
                    ' Location, department and category match on the combo text rather than the
                    ' id, so the same both-conditions rule decides whether the clause is added.
                    If intMaster_Filter1_Id = 0 And ddl_Location.Text.ToUpper = "ALL" Then
                        strLoc = ""
                    Else
                        ' Single quotes are doubled so the text cannot close the filter's string
                        ' literal, so "O'Neil" is matched as "O'Neil".
                        strLoc = " and branch='" & ddl_Location.Text.Trim.Replace("'", "''") & "'"
                    End If
                    If intMaster_Filter2_Id = 0 And ddl_Department.Text.ToUpper = "ALL" Then
                        strDepart = ""
                    Else
                        strDepart = " and department='" & ddl_Department.Text.Trim.Replace("'", "''") & "'"
                    End If
                    If intEmp_category_Id = 0 And ddl_EmpGroup.Text.ToUpper = "ALL" Then
                        strEmpcategory = ""
                    Else
                        strEmpcategory = " and Category='" & ddl_EmpGroup.Text.Trim.Replace("'", "''") & "'"
                    End If
                    ' Only the leave-entry screen filters on assigned state and leave group; other
                    ' screens clear both strings so stale values are not appended to the filter.
                    If strFrmTag.ToUpper = "LEAVE_ENTRY" Then
                        ' Any Show value other than "ASSIGNED" gives assigned=0, so there is no
                        ' unfiltered choice here.
                        If ddl_Show.Text.Trim.ToUpper = "ASSIGNED" Then
                            strAssigned = " and assigned=1"
                        Else
                            strAssigned = " and assigned=0"
                        End If
                        ''filter base on leave_group
                        If int_LeaveGroup = 0 And ddl_LeaveGroup.Text.ToUpper = "ALL" Then
                            strLeavGroup = ""
                        Else
                            strLeavGroup = " and leave_group=" & int_LeaveGroup.ToString & ""
                        End If
                    Else
                        strAssigned = ""
                        strLeavGroup = ""
                    End If
                    ''emp working or left filter
                    Dim Str_EmpStatus As String
                    ' Rows whose Left Date equals this date count as still working; any other
                    ' value means the employee has left.
                    Const date_Conatant = "01/01/1900"
                    Dim adate = date_Conatant
                    ' For Access the date is rebuilt with the separator from GetDateSeparator, so
                    ' with "-" it becomes "01-01-1900" and compares against the stored text in
                    ' that form.
                    If strDbtype.ToUpper = "ACCESS" Then
                        Dim datesep = GetDateSeparator()
                        adate = "01" & datesep & "01" & datesep & "1900"
                    End If
                    If ddl_EmpStatus.Text.Trim.ToUpper = "LEFT" Then
                        Str_EmpStatus = " and( [Left Date]<>'" & adate & "')"
                    ElseIf ddl_EmpStatus.Text.Trim.ToUpper = "WORKING" Then
                        Str_EmpStatus = " and ([Left Date]='" & adate & "')"
                    Else
                        Str_EmpStatus = ""
                    End If
                    ' "employee_id>0" gives every clause above, each starting with " and",
                    ' something to attach to. For example, company 3, location North and status
                    ' Working give "employee_id>0 and branch='North' and comp_id=3 and ([Left
                    ' Date]='01/01/1900')".
                    Dt_FilterEmployee.DefaultView.RowFilter = "employee_id>0" & strAssigned & strLoc & strDepart & strComp & strEmpcategory & Str_EmpStatus & strLeavGroup
                ElseIf strFrmTag.ToUpper = "HOLIDAYMST" = True And ddl_Show.Text.Length > 0 Then
                    ' The Show combo's text goes into the filter unquoted, so it has to read as a
                    ' number, such as 2024.
                    Dt_FilterEmployee.DefaultView.RowFilter = "holiday_year=" & ddl_Show.Text.ToString & " "
                Else
                    ' Any other master screen shows its whole table.
                    objMasterDataSet.Tables("Master_info").DefaultView.RowFilter = ""
                End If
                ' Copies the Master_info default view with its current filter into Dt_Record, so
                ' Filter_Record works on a snapshot that later grid filtering does not change.
                Dt_Record = objMasterDataSet.Tables("Master_info").DefaultView.ToTable.Copy
            ElseIf strFrmTag.ToUpper = "DEVICE" Or strFrmTag.ToUpper = "CONTROLLER" Then
                objMasterDataSet.Tables("Device").DefaultView.RowFilter = ""
            ElseIf strFrmTag.ToUpper = "USER" Then
                objMasterDataSet.Tables("Users_info").DefaultView.RowFilter = ""
            End If

            ' Shows the number of rows now in the grid, and Refresh repaints the label at once.
            lbl_TotalRecord.Text = DgvMain.RowCount
            lbl_TotalRecord.Refresh()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub Filter_Record()
        Try
            ' Same load guard as Filter_MasterGrid.
            If blnLoad = True Then Exit Sub
            Call Get_Master_Id()
            If strFrmTag.ToUpper <> "DEVICE" And strFrmTag.ToUpper <> "USER" And strFrmTag.ToUpper <> "USERACCESS" And strFrmTag.ToUpper <> "CONTROLLER" Then
                ' Employee master leaves here without picking a record, so for this tag the count
                ' label is not updated either.
                If strFrmTag.ToUpper = "EMPMST" Then
                    Exit Sub
                ElseIf strFrmTag.ToUpper = "DEPARTMENT" Or strFrmTag.ToUpper = "DESIGNATION" Or _
                strFrmTag.ToUpper = "GRADE" Or strFrmTag.ToUpper = "QUALIFICATION" Or _
                strFrmTag.ToUpper = "BLOODGROUP" Or strFrmTag.ToUpper = "RELIGION" Or _
                strFrmTag.ToUpper = "NATIONALITY" Or strFrmTag.ToUpper = "SOCIALSTATUS" Or strFrmTag.ToUpper = "SHIFTGROUP" Or _
                strFrmTag.ToUpper = "LEAVETYPE" Or _
                strFrmTag.ToUpper = "LEAVE_APPROVAL" Or _
                strFrmTag.ToUpper = "ROLE" Or strFrmTag.ToUpper = "REPORTGROUPMASTER" Or strFrmTag.ToUpper = "OCCUPATION" Then

                    ' Most masters are keyed by an id column that is compared with intMaster_Id.
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString & ""
                ElseIf strFrmTag.ToUpper = "BRANCH" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString & ""
                ElseIf strFrmTag.ToUpper = "COUNTRY" Or strFrmTag.ToUpper = "STATE" Or strFrmTag.ToUpper = "CITY" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString & ""
                ElseIf strFrmTag.ToUpper = "SHIFTMASTER" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString & ""
                ElseIf strFrmTag.ToUpper = "ROSTERMASTER" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString & ""
                ElseIf strFrmTag.ToUpper = "LEAVEGROUP" Then
                    ' A leave group is matched on both id and start month, so one id can carry
                    ' several rows, one for each date_Applicable.
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString & " and start_month='" & date_Applicable & "'"
                ElseIf strFrmTag.ToUpper = "HOLIDAYMST" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString & ""
                ElseIf strFrmTag.ToUpper = "HOLIDAYGROUP" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString & ""
                ElseIf strFrmTag.ToUpper = "CATEGORY" Or strFrmTag.ToUpper = "STUCATEGORY" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString & ""
                ElseIf strFrmTag.ToUpper = "COMPMST" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString & ""
                ElseIf strFrmTag.ToUpper = "LEAVE_ENTRY" Or strFrmTag.ToUpper = "ONDUTY_ENTRY" Then
                    ' Leave and on-duty entry rows are keyed by employee, so every row for that
                    ' employee passes the filter.
                    Dt_Record.DefaultView.RowFilter = "employee_id=" & intMaster_Id.ToString & ""
                ElseIf strFrmTag.ToUpper = "SCHEDULER" Then
                    ' Scheduler rows are also matched on type, compared as text with strEmpName.
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString & " and type ='" & strEmpName & "' "
                ElseIf strFrmTag.ToUpper = "USERPERMISSION" Then
                    Dt_Record.DefaultView.RowFilter = "userid=" & intMaster_Id.ToString
                ElseIf strFrmTag.ToUpper = "EMAILCONFIQ" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString
                ElseIf strFrmTag.ToUpper = "TEMPLATE_MST" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString
                ElseIf strFrmTag.ToUpper = "REPORTGROUPCONFIG" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString
                ElseIf strFrmTag.ToUpper = "SCHEDULER" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString & ""
                ElseIf strFrmTag.ToUpper = "REPORTGROUPEMP" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString
                ElseIf strFrmTag.ToUpper = "REPORTCONFIGTRA" Then
                    ' These screens key on a different column, report_groupid, emp_userid or
                    ' template_id, instead of id.
                    Dt_Record.DefaultView.RowFilter = "report_groupid=" & intMaster_Id.ToString
                ElseIf strFrmTag.ToUpper = "APPROVER" Then
                    Dt_Record.DefaultView.RowFilter = "emp_userid=" & intMaster_Id.ToString()
                ElseIf strFrmTag.ToUpper = "EMP_TEMPLATE" Or strFrmTag.ToUpper = "STU_TEMPLATE" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString()
                ElseIf strFrmTag.ToUpper = "SMSCONFIQ" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString()

                ElseIf strFrmTag.ToUpper = "SMSAPI" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString()
                ElseIf strFrmTag.ToUpper = "REPORTTEMPLATE" Then
                    Dt_Record.DefaultView.RowFilter = "template_id=" & intMaster_Id.ToString()
                ElseIf strFrmTag.ToUpper = "CLASS_MST" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString
                ElseIf strFrmTag.ToUpper = "SESSION_MST" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString
                ElseIf strFrmTag.ToUpper = "SCHOOLMST" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString
                ElseIf strFrmTag.ToUpper = "SUBJECTMST" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString
                ElseIf strFrmTag.ToUpper = "EMAILSMS" Then
                    Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString
                End If
                ' The filtered copy is taken only when the Master_info view has rows; otherwise
                ' Dt_Filter_Record keeps whatever it held before.
                If objMasterDataSet.Tables("Master_info").DefaultView.ToTable.Rows.Count > 0 Then
                    Dt_Filter_Record = Dt_Record.DefaultView.ToTable
                End If
            ElseIf strFrmTag.ToUpper = "DEVICE" Or strFrmTag.ToUpper = "CONTROLLER" Then
                ' Devices and controllers are keyed by Dev_id, and the copy depends on the Device
                ' table having rows.
                Dt_Record.DefaultView.RowFilter = "Dev_id=" & intMaster_Id.ToString & ""
                If objMasterDataSet.Tables("Device").DefaultView.ToTable.Rows.Count > 0 Then
                    Dt_Filter_Record = Dt_Record.DefaultView.ToTable
                End If
            ElseIf strFrmTag.ToUpper = "USER" Then
                Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString & ""
                If objMasterDataSet.Tables("Users_info").DefaultView.ToTable.Rows.Count > 0 Then
                    Dt_Filter_Record = Dt_Record.DefaultView.ToTable
                End If
            ElseIf strFrmTag.ToUpper = "USERACCESS" Then
                ' User access checks its own filtered view, so Dt_Filter_Record changes only when
                ' a matching row exists.
                Dt_Record.DefaultView.RowFilter = "id=" & intMaster_Id.ToString & ""
                If Dt_Record.DefaultView.ToTable.Rows.Count > 0 Then
                    Dt_Filter_Record = Dt_Record.DefaultView.ToTable
                End If
            End If

            lbl_TotalRecord.Text = DgvMain.RowCount
            lbl_TotalRecord.Refresh()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Takes the screen's tag and header text; the tag decides which branch every filter routine
    ''' follows.
    ''' </summary>
    Public Sub New(ByVal FormTag As String, ByVal FormHeader As String)
        ' The tag is upper-cased and stored before InitializeComponent, so any code that runs
        ' while the controls are built already sees it.
        strFrmTag = FormTag.ToUpper : strFrmHdr = FormHeader
        InitializeComponent()
        ' Set after InitializeComponent because the label exists only once the controls are
        ' created.
        lblFrmHeader.Text = FormHeader
    End Sub
    ''' <summary>
    ''' Loads one employee's record straight from the database into Dt_Filter_Record rather than
    ''' filtering Dt_Record.
    ''' </summary>
    Private Sub Fill_SelectedEmployee(ByVal intEmpId As Integer)
        Try
            ' Using disposes the master object when the block ends, even if GetMaster throws.
            Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "EMPMST_SELECTED", strDbtype, 1)
                ' Only the first table of the returned DataSet is kept.
                Dt_Filter_Record = objMaster.GetMaster(intEmpId, strDbtype).Tables(0)
            End Using
        Catch ex As Exception
            ' Errors are shown to the user rather than raised, so Dt_Filter_Record keeps its
            ' previous contents when the load fails.
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
