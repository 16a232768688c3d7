' Lets the user pick employees, a machine and a date range, then opens an entry/exit punch report.
' The date mode chosen in ddl_FilterBy sets the span of the pickers and of the shared dt_Startval
' and dt_Endval. Each mode or date change also re-runs the employee filter. On Generate, the
' ticked rows of Dt_EmpList go into a bulk employee table through CraeteStaticBulk_EmpTable.
' Duplicate punches in the range are deleted, and the report viewer opens with the device id from
' Get_DeviceID. The blnDtp_To flag stops the date handlers from calling each other in a loop. The
' blnLoad flag makes the check-all handlers do nothing while it is set.
Imports System.Text
Imports BCLEFM
Partial Public Class frm_MultiInOut
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid source tables; Dt_EmpList must carry the "chk" and "employee_id" columns that
    ''' btn_Generate_Click reads.
    ''' </summary>
    Dim Dt_Company As New DataTable
    Dim Dt_Branch As New DataTable
    Dim Dt_Department As New DataTable
    Dim Dt_Designation As New DataTable
    Dim Dt_Grade As New DataTable
    Dim Dt_EmpList As New DataTable
    Dim Dt_ShiftGroup As New DataTable
    Dim Dt_ShiftMst As New DataTable
    Dim Dt_CompImage As New DataTable
    ''' <summary>
    ''' Filled in Fill_AllCombo from the SELECT_DEV_LOC query and searched by name in Get_DeviceID.
    ''' </summary>
    Dim Dt_Device As New DataTable
    Dim Dt_PrintOption As New DataTable
    Dim Dt_SearchCompany As New DataTable
    Dim Dt_EmpGroup As New DataTable
    Dim Dt_EmpGroupA As New DataTable
    Dim Dt_SearchBranch As New DataTable
    Dim Dt_SearchDepartment As New DataTable
    Dim Dt_SearchDesignation As New DataTable
    Dim Dt_SearchGrade As New DataTable
    Dim Dt_SearchEmpList As New DataTable
    Dim Dt_SearchShiftGroup As New DataTable
    Dim Dt_SearchShiftMst As New DataTable
    ''' <summary>
    ''' Rebuilt from scratch on each call to Get_EmployeeID_List.
    ''' </summary>
    Dim strBuildEmp As New StringBuilder
    Dim strBranchID As New StringBuilder
    Dim strTeamplateId As New StringBuilder
    Dim strDeptID As New StringBuilder
    Dim strEmpGroupID As New StringBuilder
    Dim strDesigId As New StringBuilder
    Dim strGradId As New StringBuilder
    Dim strCompID As New StringBuilder
    Dim strShiftGrpID As New StringBuilder
    Dim strShiftID As New StringBuilder
    Dim TotalCheckBoxes As Int32 = 0
    Dim TotalCheckedCheckBoxes As Int32 = 0
    Dim IsHeaderCheckBoxClicked As Boolean = False

#Region " Function & Procedure"
    Private Sub btn_Generate_Click(sender As System.Object, e As System.EventArgs) Handles btn_Generate.Click
        Try
            ' Splitting gives {"chk", "employee_id"}; only index 1 is used, as the one column kept
            ' below.
            Dim chk_Empid As String() = "chk,employee_id".Split(",")
            Dim Dt_AllEmployees As New DataTable
            Dim Dt_TickEmployees As New DataTable
            ' The copy is taken so that the RowFilter below leaves the view of Dt_EmpList itself
            ' untouched.
            Dt_AllEmployees = Dt_EmpList.DefaultView.ToTable()
            Dt_AllEmployees.DefaultView.RowFilter = "chk=1"
            ' Keeps only the employee_id column of rows with chk = 1; distinct is False, so
            ' repeated ids stay.
            Dt_TickEmployees = Dt_AllEmployees.DefaultView.ToTable(String.Empty, False, chk_Empid(1))
            If Dt_TickEmployees.Rows.Count = 0 Then
                MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' After this call, strstaticTable names the bulk employee table that both the delete
            ' step and the report read.
            Call CraeteStaticBulk_EmpTable(Dt_TickEmployees, strDbType)
            ' The report receives this table value as its employee argument, not the comma list
            ' that Get_EmployeeID_List builds.
            strEmpID = strstaticTable
            ParameterCompNm = "a"
            ParameterCompAddress = "a"
            Parameter1 = "B"
            ' Only Caller 2 has a branch; any other value ends the click once the bulk table has
            ' been built.
            Select Case Caller

                Case 2
                    Dim frmReport As frmReportsViewer
                    Dim fromDT As String = ""
                    Dim ToDT As String = ""
                    ' fromDT and ToDT are empty here, so they add nothing. A From format of
                    ' "MMM/yyyy" gives the month title. Equal From and Till values, compared with
                    ' their time parts, give the single-date title; anything else gives the period
                    ' title.
                    Parameter3 = "Production Block-C" & Chr(13) & "Entry Exit Record of Aseptic Area," & If(dtp_From.CustomFormat = "MMM/yyyy", Chr(13) & "   For the Month of  :  " & dtp_From.Value.ToString("MMMM/yyyy") & Chr(13) & fromDT & ToDT, If(dtp_From.Value = dtp_Till.Value, Chr(13) & "   On Dated  :  " & dtp_From.Text.Trim & Chr(13) & fromDT & ToDT, Chr(13) & "   For Period  :  " & dtp_From.Text.Trim & " To " & dtp_Till.Text.Trim & " " & Chr(13) & fromDT & ToDT))
                    ' The range is worked out again from the current mode, so it does not depend
                    ' on the last value-changed event.
                    If ddl_FilterBy.Text.Trim.ToUpper = "DATE WISE" Then
                        dt_Startval = dtp_From.Value
                        dt_Endval = dtp_From.Value
                    ElseIf ddl_FilterBy.Text.Trim.ToUpper = "PERIOD WISE" Then
                        ' Validation returns True when the period is invalid, so True stops the
                        ' report here.
                        If Validation() Then Exit Sub
                        dt_Startval = dtp_From.Value
                        dt_Endval = dtp_Till.Value
                    Else
                        Dim _startDate As Date
                        ' Drops the day, e.g. From on day 15 gives start day 1 of the same month
                        ' and year.
                        _startDate = New DateTime(dtp_From.Value.Year, dtp_From.Value.Month, 1)
                        dt_Startval = _startDate
                        dt_Endval = Custom_Date(dt_Startval, "M", "F")
                    End If

                    Dim MacAddress As String = ""
                    Parameter4 = "IN_OUT"
                    MacAddress = getMacAddress()
                    ' Sets strDevID, with "0" meaning no device matched the machine name.
                    Call Get_DeviceID()
                    Dim Dev As String = ""
                    If strDevID = "0" Then
                        Dev = ""
                    Else
                        Dev = strDevID.ToString()
                    End If
                    ' The Using block disposes the command object even if the delete throws.
                    Using objdelete As New TORMENEXCommonMaster(G_ConString, "DELETE_DUPLICATE_PUNCH", strDbType, 1)

                        ' Runs the DELETE_DUPLICATE_PUNCH command over the bulk table and the
                        ' date-only range before the viewer opens, so the report reads the data
                        ' after this step.
                        objdelete.DML_Punch(strstaticTable, dt_Startval.Date, dt_Endval.Date, strDbType, 0)

                    End Using

                    frmReport = New frmReportsViewer(Caller, strEmpID.ToString(), dt_Startval, dt_Endval, ParameterCompNm, ParameterCompAddress, "", Parameter1, Parameter3, Parameter4, MacAddress, Nothing, Dev, strDbType)
                    ' Opens modally, so the click handler does not finish until the viewer is
                    ' closed.
                    frmReport.ShowDialog()

            End Select

        Catch ex As Exception

            Call ShowErrorMessage(ex)

        End Try

    End Sub
    Private Sub Get_DeviceID()
        Try

            ' Doubling single quotes keeps the name inside the quoted filter literal, e.g. O'Neil
            ' becomes 'O''Neil'.
            Dim row() As DataRow = Dt_Device.Select("name='" & ddl_MachineNo.Text.Trim.Replace("'", "''") & "'")
            If row.Length > 0 Then
                ' When more than one device has the same name, the first match wins.
                strDevID = row(0)("id")
            Else
                strDevID = "0"

            End If
        Catch ex As Exception
            ShowErrorMessage(ex)

        End Try

    End Sub
    Private Sub btn_Exit_Click(sender As Object, e As System.EventArgs) Handles btn_Exit.Click

        Try
            Me.Close()
            Me.Dispose()
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Sets picker formats, enables Till or not, and updates dt_Startval and dt_Endval for each
    ''' mode. blnDtp_To is held True throughout, so the picker assignments below do not call back
    ''' into this handler.
    ''' </summary>
    Private Sub ddl_FilterBy_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ddl_FilterBy.SelectedIndexChanged
        Try
            blnDtp_To = True
            ' Empty text is handled as Date Wise. Till is locked to From, so the range is a single
            ' moment.
            If ddl_FilterBy.Text.ToUpper.Trim = "DATE WISE" Or ddl_FilterBy.Text = "" Then
                dtp_From.CustomFormat = "dd/MM/yyyy HH:mm"
                dtp_Till.CustomFormat = "dd/MM/yyyy HH:mm"
                dtp_Till.Enabled = False
                Lbl_DateTill.Enabled = False
                dtp_Till.Value = dtp_From.Value

                dt_Startval = dtp_From.Value
                dt_Endval = dtp_From.Value
            ElseIf ddl_FilterBy.Text.ToUpper.Trim = "PERIOD WISE" Then
                dtp_Till.Enabled = True
                Lbl_DateTill.Enabled = True
                dtp_From.CustomFormat = "dd/MM/yyyy HH:mm"
                dtp_Till.CustomFormat = "dd/MM/yyyy HH:mm"
                dt_Startval = dtp_From.Value
                dt_Endval = dtp_Till.Value

            ElseIf ddl_FilterBy.Text.ToUpper.Trim = "MONTH WISE" Then
                Dim _startDate As Date
                dtp_From.CustomFormat = "MMM/yyyy"
                dtp_Till.CustomFormat = "MMM/yyyy"
                dtp_Till.Enabled = False
                Lbl_DateTill.Enabled = False
                ' Till mirrors From; in month mode it is not used as an input.
                dtp_Till.Value = dtp_From.Value
                _startDate = New DateTime(dtp_From.Value.Year, dtp_From.Value.Month, 1)
                dt_Startval = _startDate
                dt_Endval = Custom_Date(dt_Startval, "M", "F")

            End If
            ' Snaps both pickers to the computed range; in month mode From moves to day 1 of the
            ' month.
            dtp_From.Value = dt_Startval
            dtp_Till.Value = dt_Endval
            ' Re-runs the employee filter after every mode or date change.
            Call Filter_EmployeeList()
            blnDtp_To = False
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Serves both pickers. Any user edit re-runs the mode logic, unless that logic is what is
    ''' setting the values.
    ''' </summary>
    Private Sub dtp_From_ValueChanged(sender As Object, e As System.EventArgs) Handles dtp_From.ValueChanged, dtp_Till.ValueChanged
        Try
            If blnDtp_To = True Then
                Exit Sub
            End If
            ddl_FilterBy_SelectedIndexChanged(sender, e)

        Catch ex As Exception
            Call ShowErrorMessage(ex)

        End Try
    End Sub

    ''' <summary>
    ''' The combo lists and the device list are in separate Try blocks, so a failure in one does not
    ''' stop the other.
    ''' </summary>
    Private Sub Fill_AllCombo()

        Try
            ddl_FilterBy.Items.Clear()
            ddl_FilterBy.Items.Add("Date Wise")
            ddl_FilterBy.Items.Add("Period Wise")
            ddl_FilterBy.Items.Add("Month Wise")
            ' Setting the index raises SelectedIndexChanged, so Period Wise dates are applied and
            ' the employee filter runs here.
            ddl_FilterBy.SelectedIndex = 1
            ddl_GroupBy.Items.Clear()
            ddl_GroupBy.Items.Add("Group by Location")
            ddl_GroupBy.Items.Add("Group by Department")
            ddl_GroupBy.Items.Add("Group by Designation")
            ddl_GroupBy.Items.Add("Without Grouping")
            ddl_GroupBy.SelectedIndex = 0

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try

        Try
            Using objDevice = New TORMENEXCommonMaster(G_ConString, "SELECT_DEV_LOC", strDbType, 1)

                Dt_Device = objDevice.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            ' The selection is cleared before the items, so the combo never points at an item that
            ' has been removed.
            ddl_MachineNo.SelectedIndex = -1
            ddl_MachineNo.Items.Clear()
            ddl_MachineNo.LoadingType = CustomComboBox.CaricamentoCombo.NONE
            ' "name" and "id" are the same columns that Get_DeviceID matches on and returns.
            ddl_MachineNo.SourceDataString = {"name", "id"}
            ddl_MachineNo.SourceDataTable = Dt_Device
            ' Picks the first device only when the table has rows, so an empty device list leaves
            ' no selection.
            If Dt_Device.Rows.Count > 0 Then ddl_MachineNo.SelectedIndex = 0
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub
    ''' <summary>
    ''' Sets blnLoad before InitializeComponent, so the check-all handlers do nothing while they are
    ''' wired up.
    ''' </summary>
    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, Optional ByVal _strDbType As String = "SQL")

        blnLoad = True
        strCallType = strCall
        strHeaderName = strHeaderNm
        strDbType = _strDbType
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Also sets Caller; btn_Generate_Click only builds a report when Caller is 2.
    ''' </summary>
    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, ByVal iCaller As Integer, Optional ByVal _strDbType As String = "SQL")
        blnLoad = True
        strCallType = strCall
        strHeaderName = strHeaderNm
        Caller = iCaller
        strDbType = _strDbType
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Builds a comma list of employee ids from the grid rows whose chk cell is 1. DBNull counts as
    ''' 0, and a nonzero value other than 1 is skipped.
    ''' </summary>
    Private Sub Get_EmployeeID_List()
        Try
            strBuildEmp = New StringBuilder
            For intRow = 0 To dgv_EmpList.Rows.Count - 1

                intRec = IIf(IsDBNull(dgv_EmpList.Item("chk", intRow).Value), 0, dgv_EmpList.Item("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_EmpList.Item("chk", intRow).Value = 1 Then
                        strBuildEmp.Append(dgv_EmpList.Item("employee_id", intRow).Value & ",")
                    End If
                End If
            Next
            If strBuildEmp.Length = 0 Then
                ' With nothing ticked, "0," is added, so strEmpID becomes "0" rather than an empty
                ' string.
                strBuildEmp.Append(0 & ",")
            End If
            ' Removes the trailing comma, e.g. ids 5 and 9 give "5,9," and then "5,9".
            strEmpID = Mid(strBuildEmp.ToString, 1, strBuildEmp.Length - 1)

        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the period is invalid, which is the reverse of what the name suggests.
    ''' Only the date parts are compared. If an exception is caught, the default False is returned,
    ''' so the period counts as valid.
    ''' </summary>
    Function Validation() As Boolean
        Try

            dt_Startval = dtp_From.Value.Date
            dt_Endval = dtp_Till.Value.Date

            Dim dt_EndDate As DateTime
            ' Latest allowed end is one month after start less one day, e.g. a start on day 10
            ' allows an end up to day 9 of the next month. DateAdd clamps a day 31 start to the
            ' last day of a shorter month before the day is taken off.
            dt_EndDate = DateAdd(DateInterval.Month, 1, dt_Startval).AddDays(-1)
            If dt_Endval > dt_EndDate Then
                MessageBox.Show("The Date Period can't be greater than One Month", "Invalid Period Selection", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Validation = True
                dtp_Till.Focus()
                Exit Function
            End If
            ' This check comes after the one-month check, so a reversed range that also spans more
            ' than a month shows only the first message.
            If dt_Startval > dt_Endval Then
                MessageBox.Show("Till Date can't be greater than From Date", "Invalid Period Selection", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Validation = True
                dtp_Till.Focus()
                Exit Function
            End If

            Validation = False

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function

#Region " Check Box "
    ''' <summary>
    ''' Sets the chk cell of every company row to 1 or 0 to match the header box. The Branch,
    ''' Department, Designation, Grade, Shift Group and Shift handlers below do the same for their
    ''' own grids.
    ''' </summary>
    Private Sub chk_AllComp_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_AllComp.CheckedChanged
        Try
            If blnLoad Then Exit Sub
            If (chk_AllComp.Checked = True) Then
                For intRowCheck = 0 To dgv_Company.Rows.Count - 1

                    dgv_Company.Item("chk", intRowCheck).Value = 1
                Next


            Else
                For intRowCheck = 0 To dgv_Company.Rows.Count - 1

                    dgv_Company.Item("chk", intRowCheck).Value = 0
                Next
            End If
            ' The new table is replaced at once, so Dt_SearchCompany ends up as a second reference
            ' to Dt_Company, not a copy.
            Dt_SearchCompany = New DataTable
            Dt_SearchCompany = Dt_Company

        Catch ex As Exception   ' Msgbox error.

            Call ShowErrorMessage(ex)

        End Try
    End Sub
    Private Sub chk_AllBranch_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_AllBranch.CheckedChanged
        Try
            If blnLoad Then Exit Sub
            If (chk_AllBranch.Checked = True) Then
                For intRowCheck = 0 To dgv_Branch.Rows.Count - 1

                    dgv_Branch.Item("chk", intRowCheck).Value = 1
                Next


            Else
                For intRowCheck = 0 To dgv_Branch.Rows.Count - 1

                    dgv_Branch.Item("chk", intRowCheck).Value = 0
                Next
            End If
        Catch ex As Exception   ' Msgbox error.

            Call ShowErrorMessage(ex)

        End Try
    End Sub

    Private Sub chk_AllDept_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_AllDept.CheckedChanged
        Try
            If blnLoad Then Exit Sub
            If (chk_AllDept.Checked = True) Then
                For intRowCheck = 0 To dgv_Department.Rows.Count - 1

                    dgv_Department.Item("chk", intRowCheck).Value = 1
                Next


            Else
                For intRowCheck = 0 To dgv_Department.Rows.Count - 1

                    dgv_Department.Item("chk", intRowCheck).Value = 0
                Next
            End If

        Catch ex As Exception   ' Msgbox error.

            Call ShowErrorMessage(ex)

        End Try
    End Sub

    Private Sub chk_AllDesig_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_AllDesig.CheckedChanged
        Try
            If blnLoad Then Exit Sub
            If (chk_AllDesig.Checked = True) Then
                For intRowCheck = 0 To dgv_Designation.Rows.Count - 1

                    dgv_Designation.Item("chk", intRowCheck).Value = 1
                Next


            Else
                For intRowCheck = 0 To dgv_Designation.Rows.Count - 1

                    dgv_Designation.Item("chk", intRowCheck).Value = 0
                Next
            End If

        Catch ex As Exception   ' Msgbox error.

            Call ShowErrorMessage(ex)

        End Try
    End Sub

    Private Sub chk_AllGrade_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_AllGrade.CheckedChanged
        Try
            If blnLoad Then Exit Sub
            If (chk_AllGrade.Checked = True) Then
                For intRowCheck = 0 To dgv_Grade.Rows.Count - 1

                    dgv_Grade.Item("chk", intRowCheck).Value = 1
                Next


            Else
                For intRowCheck = 0 To dgv_Grade.Rows.Count - 1

                    dgv_Grade.Item("chk", intRowCheck).Value = 0
                Next
            End If

        Catch ex As Exception

            Call ShowErrorMessage(ex)

        End Try
    End Sub

    Private Sub chk_AllShiftGroup_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_AllShiftGroup.CheckedChanged
        Try
            If blnLoad Then Exit Sub
            If (chk_AllShiftGroup.Checked = True) Then
                For intRowCheck = 0 To dgv_ShiftGroup.Rows.Count - 1

                    dgv_ShiftGroup.Item("chk", intRowCheck).Value = 1
                Next


            Else
                For intRowCheck = 0 To dgv_ShiftGroup.Rows.Count - 1

                    dgv_ShiftGroup.Item("chk", intRowCheck).Value = 0
                Next
            End If

        Catch ex As Exception

            Call ShowErrorMessage(ex)

        End Try
    End Sub

    Private Sub chk_AllShift_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_AllShift.CheckedChanged
        Try
            If blnLoad Then Exit Sub
            If (chk_AllShift.Checked = True) Then
                For intRowCheck = 0 To dgv_Shift.Rows.Count - 1

                    dgv_Shift.Item("chk", intRowCheck).Value = 1
                Next


            Else
                For intRowCheck = 0 To dgv_Shift.Rows.Count - 1

                    dgv_Shift.Item("chk", intRowCheck).Value = 0
                Next
            End If

        Catch ex As Exception

            Call ShowErrorMessage(ex)

        End Try
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only when attached with AddHandler. It sets blnCheckAll
    ''' while pointing Dt_SearchEmpList at Dt_EmpList, which is a shared reference, not a copy.
    ''' </summary>
    Private Sub chk_AllEmp_CheckedChanged(sender As System.Object, e As System.EventArgs)
        Try
            If blnLoad Then Exit Sub

            blnCheckAll = True

            Dt_SearchEmpList = New DataTable
            Dt_SearchEmpList = Dt_EmpList

            blnCheckAll = False
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Sub


#End Region


End Class
