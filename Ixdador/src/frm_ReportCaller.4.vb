' Loads the employee and print-option grids, recreates the stored procedure behind the
' employee-information report, and turns a Generate click into a modal report viewer.
' Fill_GridEmployee binds the employee master list to dgv_EmpList with its checkbox column first.
' btn_Generate_Click later reads the checked rows' employee_id values from Dt_EmpList, writes them
' out with CraeteStaticBulk_EmpTable, and then builds heading and option strings for the report
' selected by Caller. ddl_FilterBy_SelectedIndexChanged sets the form-level dates dt_Startval and
' dt_Endval, which Generate reads and, for some reports, recomputes. The date pickers'
' ValueChanged handler calls the filter handler, and the shared flag blnDtp_To stops the loop that
' would start when the filter handler writes the pickers back.
Partial Public Class frm_ReportCaller
    Inherits System.Windows.Forms.Form

    Private Sub Fill_GridEmployee()
        Try
            ' Looks up the branch row by its trimmed display name. The first match's id goes into
            ' intBranchID, and no match stores 0. The employee filter built below does not use
            ' intBranchID.
            Dim Row As DataRow() = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim & "'")
            If Row.Length > 0 Then
                intBranchID = Row(0).Item("id")
            Else
                intBranchID = 0
            End If

            ' The Using block disposes the master object as soon as its "Master_info" table has
            ' been read.
            Using ObjCmaster As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "REP_EMP_LIST", strDbType, m_Variable.intGlobalUserID)
                Dt_EmpList = ObjCmaster.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            ' Builds a comma-terminated list of every branch id in Dt_Branch, skipping ids that
            ' compare equal to 0. Branch ids 3 and 7 give "3,7,".
            strBranchID = New System.Text.StringBuilder
            For intRow = 0 To Dt_Branch.Rows.Count - 1
                intRec = IIf(IsDBNull(Dt_Branch.Rows(intRow).Item("id").ToString()), 0, Dt_Branch.Rows(intRow).Item("id").ToString())
                If intRec <> 0 Then strBranchID.Append((Dt_Branch.Rows(intRow).Item("id").ToString()) & ",")
            Next
            ' When no branch qualifies, "0," keeps the IN list below from being empty. The filter
            ' then selects only branch_id 0.
            If strBranchID.Length = 0 Then strBranchID.Append(0 & ",")

            ' Mid cuts off the trailing comma by taking Length - 1 characters. "3,7," has length
            ' 4, so the filter becomes "branch_id in (3,7) ".
            Dt_EmpList.DefaultView.RowFilter = "branch_id in (" & Mid(strBranchID.ToString(), 1, strBranchID.Length - 1) & ") "
            ' ToTable copies only the filtered rows into a new table. Dt_EmpList therefore holds
            ' just those rows, and its own DefaultView starts unfiltered, which Generate relies on
            ' when it reads the view.
            Dt_EmpList = Dt_EmpList.DefaultView.ToTable

            ' The grid is detached before the chk column moves to ordinal 0 and is then rebound,
            ' so the checkbox column ends up leftmost.
            dgv_EmpList.DataSource = Nothing
            Dt_EmpList.Columns("chk").SetOrdinal(0)
            dgv_EmpList.DataSource = Dt_EmpList
            dgv_EmpList.GridDateFormat = "dd/MM/yyyy"
            dgv_EmpList.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_EmpList.CreateTextBox("Employee Code", "Employee Code", 110, True, True)
            dgv_EmpList.CreateTextBox("Card No", "Card No", 80, True, True)
            dgv_EmpList.CreateTextBox("Employee Name", "Employee Name", 150, True, True)
            dgv_EmpList.CreateTextBox("Father Name", "Father Name", 150, True, True)
            dgv_EmpList.CreateTextBox("Birth Date", "Birth Date", 80, True, True)
            dgv_EmpList.CreateTextBox("Joining Date", "Joining Date", 95, True, True)
            dgv_EmpList.CreateTextBox("Employment Type", "Employment Type", 120, True, False)
            ' The width-0 columns carry ids and raw values. employee_id is the column
            ' btn_Generate_Click extracts from the checked rows.
            dgv_EmpList.CreateTextBox("employee_id", "employee_id", 0, True, False)
            dgv_EmpList.CreateTextBox("branch_id", "branch_id", 0, True, False)
            dgv_EmpList.CreateTextBox("department_id", "department_id", 0, True, False)
            dgv_EmpList.CreateTextBox("Left Date", "Left Date", 0, True, False)
            dgv_EmpList.CreateTextBox("comp_id", "comp_id", 0, True, False)
            dgv_EmpList.CreateTextBox("shift_groupid", "shift_groupid", 0, True, False)
            dgv_EmpList.CreateTextBox("shift_id", "shift_id", 0, True, False)
            dgv_EmpList.CreateTextBox("designation_id", "designation_id", 0, True, False)
            dgv_EmpList.CreateTextBox("grade_id", "grade_id", 0, True, False)
            dgv_EmpList.CreateTextBox("category_id", "category_id", 0, True, False)
            dgv_EmpList.CreateTextBox("left_date", "left_date", 0, True, False)
            dgv_EmpList.CreateTextBox("join_date", "join_date", 0, True, False)
            dgv_EmpList.CreateTextBox("row_num", "row_num", 0, True, False)
            dgv_EmpList.MultiSelect = False
            dgv_EmpList.AllowUserToResizeRows = False
            dgv_EmpList.ColumnHeadersHeight = 24
            ' Freezing chk keeps the checkbox column in place when the grid scrolls sideways.
            dgv_EmpList.Columns("chk").Frozen = True
            dgv_EmpList.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque

            ' Copy takes both structure and data, so later changes to Dt_SearchEmpList and
            ' Dt_EmpList do not affect each other.
            Dt_SearchEmpList = Dt_EmpList.Copy
            ' The checkbox counters restart with every reload: the total is the bound row count
            ' and the checked count is zero.
            TotalCheckBoxes = dgv_EmpList.RowCount
            TotalCheckedCheckBoxes = 0

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub FillGrid_PrintOption()
        Dim dtc As DataGridViewColumn
        Try
            ' blnLoad is True while the print-option grid is being rebuilt.
            blnLoad = True

            Using ObjCmaster As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "PRINT_OPTION", strDbType, m_Variable.intGlobalUserID)
                Dt_PrintOption = ObjCmaster.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            dgv_PrintOption.DataSource = Nothing
            dgv_PrintOption.DataSource = Dt_PrintOption
            ' With no rows the grid stays bound but unconfigured. The check also guards the line
            ' that addresses row 0 of the chk column.
            If (Dt_PrintOption.Rows.Count <= 0) Then Exit Sub
            dgv_PrintOption.CreateCheckBox("chk", "", 25, False, True, False, False)
            dgv_PrintOption.CreateTextBox("field_name", "Field Name", 120, True, True)
            dgv_PrintOption.CreateTextBox("disp_pos", "disp_pos", 0, True, False)
            dgv_PrintOption.Columns("field_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgv_PrintOption.MultiSelect = False
            dgv_PrintOption.AllowUserToResizeRows = False
            dgv_PrintOption.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            dgv_PrintOption.DefaultCellStyle.ForeColor = Color.Black
            ' Only the first option's checkbox is made read-only, so the user cannot toggle that
            ' field.
            dgv_PrintOption.Item("chk", 0).ReadOnly = True
            ' Sorting is turned off on every column, so header clicks cannot reorder the options
            ' from their loaded order.
            For Each dtc In dgv_PrintOption.Columns
                dtc.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            blnLoad = False


        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Drops and recreates MySP_EmployeeInfoList on each call, using two separate batches. SQL
    ''' Server requires CREATE PROCEDURE to be the first statement in its batch, so the drop cannot
    ''' share a batch with it.
    ''' </summary>
    Private Sub SP_EmployeeInfo()
        Try
            ' The sysobjects and OBJECTPROPERTY test makes the drop run only when a procedure of
            ' that name exists, so the first run does not fail.
            strSql = "if exists (select * from dbo.sysobjects " & _
            "where id = object_id(N'[dbo].MySP_EmployeeInfoList') and OBJECTPROPERTY(id, N'IsProcedure') = 1) " & _
            "drop procedure [dbo].MySP_EmployeeInfoList " '---find sp and drop
            Using ObjSql As New BCLEFM.TORMENEXCreateDatabase(m_Variable.G_ConString, strDbType)
                Try
                    ' A failed drop is reported in a message box, and the method still goes on to
                    ' the create step.
                    ObjSql.ExecuteQry(strSql, strDbType)
                Catch ex As Exception
                    MessageBox.Show(ex.Message.ToString)
                End Try
            End Using

            ' The procedure copies View_Employees into #TempEmp, duplicating Branch, Department,
            ' Designation and Machine No under V-prefixed names. It then converts every column to
            ' NVARCHAR(500), because UNPIVOT needs all unpivoted columns to share one type.
            ' Dynamic SQL unpivots the fields named in @DispFields into Field_Name and Field_Value
            ' rows for the ids in @EmpList. The V-prefixed copies stay as ordinary columns on each
            ' row even when the originals are unpivoted.
            strSql = "create procedure MySP_EmployeeInfoList @EmpList varchar(8000)," & _
            "@DispFields varchar(8000) " & _
            "as " & _
            "declare @Fields varchar(8000)," & _
            "@position int," & _
            "@Fldlist varchar(8000)," & _
            "@FldName varchar(100)," & _
            "@sno int " & _
            "set @Fields=@DispFields; SET @position=0; set @sno=1; SET @Fldlist=@Fields; set @Fldlist=replace( @Fldlist,'[',''); set @Fldlist=" & _
            "replace( @Fldlist,']',''); " & _
            "select [Employee Code], [Employee Name] , [Father Name] , [Branch] , [Department] , [Designation] , [Category] , [Birth Date] , [Joining Date]" & _
            " , [EMP Gender] , [Employment Type] , [Grade] , [Card No] , [Mother Name] , [Residencial Address] , [Permanent Address] , [Phone No] , [Mobile No]" & _
            " , [Email ID] , [Extension No] , [Marital Status] , [Blood Group] , [Machine No] , [Bank A/C No] , [Bank Name] , [Branch Name] , [IFSC Code]" & _
            " , [Emergency No] , [Spouse Name] , [Shift Name],[employee_id],[Branch] as VBranch , [Department] as [VDepartment], [Designation] as [VDesignation],[Machine No] as [VMachine No] " & _
            "into #TempEmp from View_Employees " & _
            "SELECT CONVERT(NVARCHAR(500),[Employee Code]) as [Employee Code], CONVERT(NVARCHAR(500),[Employee Name]) as [Employee Name], " & _
            "CONVERT(NVARCHAR(500),[Father Name]) as [Father Name],CONVERT(NVARCHAR(500),[Branch]) as [Branch],CONVERT(NVARCHAR(500),[Department]) as [Department]," & _
            "CONVERT(NVARCHAR(500),[Designation]) as [Designation],CONVERT(NVARCHAR(500),[Category]) as [Category]," & _
            "CONVERT(NVARCHAR(500),[Birth Date]) as [Birth Date],CONVERT(NVARCHAR(500),[Joining Date]) as [Joining Date],CONVERT(NVARCHAR(500)," & _
            "[EMP Gender]) as [EMP Gender],CONVERT(NVARCHAR(500),[Employment Type]) as [Employment Type],CONVERT(NVARCHAR(500),[Grade]) " & _
            "as [Grade],CONVERT(NVARCHAR(500),[Card No]) as [Card No],CONVERT(NVARCHAR(500),[Mother Name]) as [Mother Name]," & _
            "CONVERT(NVARCHAR(500),[Residencial Address]) as [Residencial Address],CONVERT(NVARCHAR(500),[Permanent Address]) as " & _
            "[Permanent Address],CONVERT(NVARCHAR(500),[Phone No]) as [Phone No],CONVERT(NVARCHAR(500),[Mobile No]) as [Mobile No]," & _
            "CONVERT(NVARCHAR(500),[Email ID]) as [Email ID]," & _
            "CONVERT(NVARCHAR(500),[Extension No]) as [Extension No],CONVERT(NVARCHAR(500),[Marital Status]) as [Marital Status],CONVERT(NVARCHAR(500),[Blood Group]) " & _
            "as [Blood Group],CONVERT(NVARCHAR(500),[Machine No]) as [Machine No],CONVERT(NVARCHAR(500),[Bank A/C No]) as " & _
            "[Bank A/C No],CONVERT(NVARCHAR(500),[Bank Name]) as [Bank Name],CONVERT(NVARCHAR(500),[Branch Name]) as [Branch Name]," & _
            "CONVERT(NVARCHAR(500),[IFSC Code]) as [IFSC Code],CONVERT(NVARCHAR(500),[Emergency No]) as [Emergency No],CONVERT(NVARCHAR(500),[Spouse Name]) " & _
            "as [Spouse Name],CONVERT(NVARCHAR(500),[Shift Name]) as [Shift Name],CONVERT(NVARCHAR(500),[VBranch]) as [VBranch],CONVERT(NVARCHAR(500),[VDepartment]) " & _
            "as [VDepartment],CONVERT(NVARCHAR(500),[VDesignation]) as [VDesignation],CONVERT(NVARCHAR(500),[employee_id]) as [employee_id],CONVERT(NVARCHAR(500)," & _
            "[VMachine No]) as [VMachine No] into #EmpInfo FROM #TempEmp " & _
            "exec ('select ROW_NUMBER() OVER (partition by [Employee Code] ORDER BY  Field_Name ) AS sno,Field_Name,Field_Value,[employee_id],[Employee Code],VBranch,VDepartment,VDesignation,[VMachine No] into #EmpInfoFinal from #EmpInfo " & _
            "unpivot (Field_Value FOR Field_Name IN ('+ @Fields +')) AS unpvt select *" & _
            " into EmpInfoFinal from #EmpInfoFinal where employee_id in ('+  @EmpList +')') " & _
            "if (right(@Fldlist,1)<>',') SET @Fldlist=@Fldlist+','; " & _
            "WHILE charindex(',',@Fldlist)>0 BEGIN" & _
            " SET @FldName = cast(substring(@Fldlist,0, charindex(',',@Fldlist)) as varchar(100))" & _
             " update EmpInfoFinal set sno=@sno where Field_Name = @FldName" & _
             " SET @Fldlist = substring(@Fldlist, charindex(',',@Fldlist)+1, LEN(@Fldlist) - @position); set @sno=@sno+1; End " & _
            "select * from EmpInfoFinal drop table EmpInfoFinal "

            ' The second batch creates the procedure. Its errors are also shown in a message box
            ' rather than raised.
            Using ObjSql As New BCLEFM.TORMENEXCreateDatabase(m_Variable.G_ConString, strDbType)
                Try
                    ObjSql.ExecuteQry(strSql, strDbType)
                Catch ex As Exception
                    MessageBox.Show(ex.Message.ToString)
                End Try
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub Chk_PrintOptionComp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chk_PrintOptionComp.CheckedChanged
        ' Created is False until the form's handle exists, so changes made while the form is being
        ' built are ignored.
        If Not Created Then Exit Sub
        Dim ctl As Control = CType(sender, Control).Parent
        Dim chk As CheckBox = CType(sender, CheckBox)
        ' When checked, the parent container auto-sizes to show its contents. When unchecked, it
        ' shrinks to just fit this checkbox (height + 1, width + 4), and the arrow in the caption
        ' flips to match.
        If chk.Checked = True Then
            ctl.AutoSize = True
            chk.Text = "Print Option (<<)"
        Else
            ctl.AutoSize = False
            ctl.Height = Chk_PrintOptionComp.Height + 1
            ctl.Width = Chk_PrintOptionComp.Width + 4
            chk.Text = "Print Option (>>)"
        End If

    End Sub

    Private Sub btn_Generate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Generate.Click
        Try
            Dim stra() As String
            Dim dttemp, dtEmpList As New DataTable
            Dim str_Header As String

            ' Works on a copy of Dt_EmpList's current view, so setting a filter on the copy leaves
            ' the form's table untouched.
            dtEmpList = Dt_EmpList.DefaultView.ToTable
            ' stra(1) is "employee_id". ToTable with distinct False keeps only that column for the
            ' rows whose chk equals 1.
            stra = "chk,employee_id".Split(",")
            dtEmpList.DefaultView.RowFilter = "chk=1"
            dttemp = dtEmpList.DefaultView.ToTable(String.Empty, False, stra(1))

            If dttemp.Rows.Count = 0 Then
                MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' The checked ids are written out before any report branch, whatever Caller is. The
            ' viewers below receive strEmpID, not the list itself.
            CraeteStaticBulk_EmpTable(dttemp, strDbType)

            strEmpID = "a"
            ParameterCompAddress = "a"

            ' Maps the grouping text to a code letter, so "Group by Department" gives "C". Text
            ' matching no branch leaves Parameter1 at its previous value, and case 4 overrides it
            ' to "A".
            If ddl_GroupBy.Text.Trim = "Without Grouping" Then
                Parameter1 = "A"
            ElseIf ddl_GroupBy.Text.Trim = "Group by Location" Then
                Parameter1 = "B"
            ElseIf ddl_GroupBy.Text.Trim = "Group by Department" Then
                Parameter1 = "C"
            ElseIf ddl_GroupBy.Text.Trim = "Group by Designation" Then
                Parameter1 = "D"
            ElseIf ddl_GroupBy.Text.Trim = "Group by Machine Code" Then
                Parameter1 = "E"
            End If

            ' An intGlobalAppType other than 1, 2 or 3 leaves ParameterCompNm unchanged from the
            ' last run.
            If m_Variable.intGlobalAppType = 1 Then
                ParameterCompNm = "School Name : "
            ElseIf m_Variable.intGlobalAppType = 2 Then
                ParameterCompNm = "College Name : "
            ElseIf m_Variable.intGlobalAppType = 3 Then
                ParameterCompNm = "Institute Name : "
            End If

            ' A Caller outside 1 to 10 opens nothing, although the ids have already been written.
            Select Case Caller
                Case 1, 2, 3 'Present/absent, punch and daily attendance reports
                    ' A True result from Validation ends the click without a report.
                    If Validation() Then Exit Sub
                    ' Get_DeviceID is called before strDevID is passed to the viewer for cases 2
                    ' and 3.
                    Get_DeviceID()
                    Dim strKind As String = Checked_ReportKind(strSubHeader)
                    Parameter3 = Report_Period(strSubHeader)
                    Dim frm As frmReportsViewer
                    ' The viewer's argument slots are filled differently for each of these three
                    ' callers. In case 1 the kind goes seventh and the grouping tenth, while case
                    ' 3 passes the grouping both seventh and thirteenth. Moving any argument
                    ' changes what that report receives.
                    If Caller = 1 Then
                        frm = New frmReportsViewer(Caller, strEmpID, dt_Startval, dt_Endval, ParameterCompNm, ParameterCompAddress, strKind, strSubHeader, Parameter3, Parameter1, "", Nothing, "", strDbType)
                    ElseIf Caller = 2 Then
                        ' The punch status (0 all, 1 missed, 2 complete) goes first, as a number.
                        frm = New frmReportsViewer(Caller, strEmpID, dt_Startval, dt_Endval, ParameterCompNm, ParameterCompAddress, ddl_PunchType.SelectedIndex.ToString, strSubHeader, Parameter3, strKind, ddl_PunchFrom.Text.Trim, Nothing, strDevID, strDbType)
                    Else
                        frm = New frmReportsViewer(Caller, strEmpID, dt_Startval, dt_Endval, ParameterCompNm, ParameterCompAddress, Parameter1, Parameter3, strKind, ddl_PunchFrom.Text.Trim, strDevID, Nothing, Parameter1, strDbType)
                    End If
                    ' Using disposes the viewer once its modal dialog closes.
                    Using frm
                        frm.ShowDialog()
                    End Using
                Case 4 'salary slip
                    str_Header = String.Empty
                    Parameter1 = "A"
                    str_Header = "Salary Slip "
                    ' The heading is two lines joined by vbCr. "MMMM/yyyy" renders the full month
                    ' name, a slash and the four-digit year. This case takes its dates straight
                    ' from the pickers rather than from dt_Startval and dt_Endval.
                    Parameter2 = str_Header & vbCr & "For the Month of  : " & dtp_From.Value.ToString("MMMM/yyyy")
                    Using frm As New frmReportsViewer(Caller, strEmpID.ToString(), dtp_From.Value.Date, _
                                                    dtp_Till.Value.Date, ParameterCompNm, ParameterCompAddress, _
                                                     Parameter1, Parameter2, "", "", "", Dt_CompImage, "", strDbType)
                        frm.ShowDialog()
                    End Using
                Case 5 'Salary 
                    str_Header = String.Empty
                    ' With none of these radio buttons checked, Parameter2 keeps its previous
                    ' value and the heading's first line is empty.
                    If RadioButton2.Checked = True Then
                        Parameter2 = "SUMMARY"
                        str_Header = "Employee Salary Paid Summary with Attendance Details "
                    ElseIf RadioButton3.Checked = True Then
                        Parameter2 = "PAIDMATRIX"
                        str_Header = "Employee vs Salary Paid  "
                    ElseIf RadioButton4.Checked = True Then
                        Parameter2 = "RATEMATRIX"
                        str_Header = "Employee vs Salary Rate  "
                    ElseIf RadioButton5.Checked = True Then
                        Parameter2 = "PAID_DTL"
                        str_Header = "Employee vs Salary Paid Detail "
                    End If
                    Parameter3 = str_Header & vbCr & "For the Month of  : " & dtp_From.Value.ToString("MMMM/yyyy")
                    Using frm As New frmReportsViewer(Caller, strEmpID.ToString(), dtp_From.Value.Date, dtp_Till.Value.Date, ParameterCompNm, ParameterCompAddress, Parameter1, Parameter2, Parameter3, "", "", Nothing, "", strDbType)
                        frm.ShowDialog()
                    End Using

                Case 6 'Monthly attendance
                    If Validation() Then Exit Sub
                    Parameter2 = Checked_ReportKind(strSubHeader)
                    Parameter3 = Report_Period(strSubHeader)
                    Using frm As New frmReportsViewer(Caller, strEmpID, dt_Startval, dt_Endval, ParameterCompNm, ParameterCompAddress, Parameter1, Parameter2, Parameter3, "", "", Nothing, "", strDbType)
                        frm.ShowDialog()
                    End Using
                Case 7 ' employee infor
                    ' txt_DispFields lists fields separated by ", " and starting with "Employee
                    ' Code". If that is the only field, the report is refused.
                    If txt_DispFields.Text.Trim = "Employee Code" Then
                        MessageBox.Show("Please Select atleast two Fields to Display Report", "Invalid Field Selection", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    Else
                        Dim str_FldDtl As String = String.Empty
                        Dim strFld As String = String.Empty

                        ' "Employee Code, Father Name, Branch" becomes "Father Name, Branch" and
                        ' then "[Father Name],[Branch]". An empty remainder stays empty and gets
                        ' no brackets.
                        strFld = txt_DispFields.Text.Replace("Employee Code, ", "")
                        If strFld.Length > 0 Then
                            strFld = "[" + strFld.Replace(", ", "],[") + "]"
                        End If

                        ' For Oracle, the 185-character limit is checked after bracketing, so
                        ' brackets and commas count toward it.
                        If strDbType.ToUpper = "ORACLE" And strFld.Trim.Length > 185 Then
                            MessageBox.Show("Fields selection limit is Exceeded..." + Chr(13) + "Max Textlength 185 character(including space)", "Data length exceeded", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If

                        Parameter2 = "Employee Information Report"
                        Using frm As New frmReportsViewer(Caller, strEmpID.ToString(), dtp_From.Value.Date, dtp_Till.Value.Date, ParameterCompNm, ParameterCompAddress, Parameter1, Parameter2, strFld, "", "", Nothing, "", strDbType)
                            frm.ShowDialog()
                        End Using
                    End If

                Case 8 'Leave reports
                    Parameter2 = Checked_ReportKind(strSubHeader)
                    Parameter3 = Report_Period(strSubHeader)
                    ' "-999" is passed when nothing is selected. Otherwise the selected item's
                    ' Col2 value is used.
                    Dim strLeaveId As String = If(ddl_MachineNo.SelectedItem Is Nothing, "-999", ddl_MachineNo.SelectedItem.Col2)
                    Dim strCond As String = ""
                    If Parameter2 = "LEAVEREGISTER" Then
                        ' The register's entries and its totals are both read for the selected employees.
                        strCond = m_Variable.strstaticTable & "," & m_Variable.strstaticTable
                    ElseIf Parameter2.EndsWith("MATRIX") Then
                        ' Kinds ending in "MATRIX" pass their own name as the condition. Kinds
                        ' other than this and the register pass an empty string.
                        strCond = Parameter2
                    End If
                    ' Only approved leave ("A") is reported.
                    Using frm As New frmReportsViewer(Caller, strEmpID, dt_Startval, dt_Endval, ParameterCompNm, ParameterCompAddress, Parameter1, Parameter2, Parameter3, strLeaveId, strCond, Nothing, "A", strDbType)
                        frm.ShowDialog()
                    End Using
                Case 9 ' Attendance On Duty
                    If RadioButton1.Checked = True Then
                        Parameter2 = "YEARLYMATRIX"
                        strSubHeader = "Employee On Duty Summary"
                    ElseIf RadioButton2.Checked = True Then
                        Parameter2 = "OD_DETAIL"
                        strSubHeader = "Employee On Duty Detail"
                    End If

                    ' The "MMM/yyyy" format is set only by the Month Wise filter, so it selects
                    ' the monthly heading. Otherwise, equal From and Till dates give the
                    ' single-day "On Dated" heading.
                    If dtp_From.CustomFormat = "MMM/yyyy" Then
                        Parameter3 = strSubHeader + Chr(13) + "For the Month of  : " & dtp_From.Value.ToString("MMMM/yyyy")
                    Else
                        If dtp_From.Value.Date = dtp_Till.Value.Date Then
                            Parameter3 = strSubHeader + Chr(13) + "On Dated  : " & dtp_From.Text.Trim
                        Else
                            Parameter3 = strSubHeader + Chr(13) + "For Period   : " & dtp_From.Text.Trim & " To " & dtp_Till.Text.Trim & " "
                        End If
                    End If

                    ' Recomputes the report dates from the filter choice, overriding whatever the
                    ' pickers last set. The month branch starts on day 1 of the From month and
                    ' takes its end from Custom_Date. This report passes "" for the company
                    ' address.
                    If ddl_FilterBy.Text.Trim.ToUpper = "DATE WISE" Then
                        dt_Startval = dtp_From.Value.Date
                        dt_Endval = dtp_From.Value.Date
                    ElseIf ddl_FilterBy.Text.Trim.ToUpper = "PERIOD WISE" Then
                        dt_Startval = dtp_From.Value.Date
                        dt_Endval = dtp_Till.Value.Date
                    Else
                        Dim dtxt As New DateTime(dtp_From.Value.Year, dtp_From.Value.Month, 1)
                        dt_Startval = dtxt
                        dt_Endval = Custom_Date(dt_Startval, "M", "F")
                    End If
                    Using frm As New frmReportsViewer(Caller, strEmpID.ToString(), dt_Startval, dt_Endval, ParameterCompNm, "", Parameter1, Parameter2, Parameter3, "", "", Nothing, "", strDbType)
                        frm.ShowDialog()
                    End Using
                Case 10 '----Shift Scheduler-----
                    Dim str_ShiftHeader As String = String.Empty
                    ' Both choices share one heading and differ only in the layout code. Chr(13)
                    ' twice leaves a blank line before the period line.
                    If RadioButton1.Checked = True Then
                        Parameter2 = "MONTHLY"
                        str_ShiftHeader = "Employee Shift Scheduler"
                    ElseIf RadioButton2.Checked = True Then
                        Parameter2 = "SHIFTWISE"
                        str_ShiftHeader = "Employee Shift Scheduler"
                    End If

                    If ddl_FilterBy.Text.Trim.ToUpper = "DATE WISE" Then
                        dt_Startval = dtp_From.Value.Date
                        dt_Endval = dtp_From.Value.Date
                        Parameter3 = str_ShiftHeader + Chr(13) + Chr(13) + "On Dated  : " & dtp_From.Text.Trim
                    ElseIf ddl_FilterBy.Text.Trim.ToUpper = "PERIOD WISE" Then
                        dt_Startval = dtp_From.Value.Date
                        dt_Endval = dtp_Till.Value.Date
                        Parameter3 = str_ShiftHeader + Chr(13) + Chr(13) + "For Period   : " & dtp_From.Text.Trim & " To " & dtp_Till.Text.Trim & " "
                    Else
                        ' A month-wise run always starts on day 1 of the From month, whatever day
                        ' is picked.
                        Dim dtCust As New DateTime(dtp_From.Value.Year, dtp_From.Value.Month, 1)
                        dt_Startval = dtCust
                        dt_Endval = Custom_Date(dt_Startval, "M", "F")
                        Parameter3 = str_ShiftHeader + Chr(13) + Chr(13) + "For the Month of  : " & dtp_From.Value.ToString("MMMM/yyyy")
                    End If
                    Using frm As New frmReportsViewer(Caller, strEmpID.ToString(), dt_Startval, dt_Endval, ParameterCompNm, ParameterCompAddress, Parameter1, Parameter2, Parameter3, "", "", Nothing, "", strDbType)
                        frm.ShowDialog()
                    End Using
            End Select

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
 
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Try
            Me.Close()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub ddl_FilterBy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_FilterBy.SelectedIndexChanged
        Try
            ' blnDtp_To is raised before the pickers are written below, so their ValueChanged
            ' events return at once instead of calling back into this handler.
            blnDtp_To = True
            ' Empty filter text is treated the same as "DATE WISE": both dates are the From day
            ' and Till is disabled.
            If ddl_FilterBy.Text.ToUpper.Trim = "DATE WISE" Or ddl_FilterBy.Text.Trim = "" Then
                dtp_From.CustomFormat = "dd/MM/yyyy"
                dtp_Till.CustomFormat = "dd/MM/yyyy"
                dtp_Till.Enabled = False
                Lbl_DateTill.Enabled = False
                dt_Startval = dtp_From.Value.Date
                dt_Endval = dtp_From.Value.Date
            ElseIf ddl_FilterBy.Text.ToUpper.Trim = "PERIOD WISE" Then
                dtp_Till.Enabled = True
                Lbl_DateTill.Enabled = True
                dtp_From.CustomFormat = "dd/MM/yyyy"
                dtp_Till.CustomFormat = "dd/MM/yyyy"
                dt_Startval = dtp_From.Value.Date
                dt_Endval = dtp_Till.Value.Date
            ElseIf ddl_FilterBy.Text.ToUpper.Trim = "MONTH WISE" Then
                dtp_From.CustomFormat = "MMM/yyyy"
                dtp_Till.CustomFormat = "MMM/yyyy"
                dtp_Till.Enabled = False
                Lbl_DateTill.Enabled = False
                Dim dt As New DateTime(dtp_From.Value.Year, dtp_From.Value.Month, 1)
                dt_Startval = dt
                dt_Endval = Custom_Date(dt_Startval, "M", "F")
            End If

            ' Writes the computed range back into the pickers so what they show matches
            ' dt_Startval and dt_Endval. Filter_EmployeeList is then called with the pickers and
            ' fields in step.
            dtp_From.Value = dt_Startval.Date
            dtp_Till.Value = dt_Endval.Date
            Filter_EmployeeList()

            ' Lowering blnDtp_To again lets later user edits to the pickers rerun this handler.
            blnDtp_To = False

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Handles both pickers. Any user date change reruns the filter handler, so the range and the
    ''' employee list follow the new date. Changes made by the filter handler itself return early
    ''' through blnDtp_To.
    ''' </summary>
    Private Sub dtp_From_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp_From.ValueChanged, dtp_Till.ValueChanged
        Try
            If blnDtp_To = True Then Exit Sub
            ddl_FilterBy_SelectedIndexChanged(sender, e)

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
End Class
