' This form collects report filter choices and turns them into values for a report. Fill_AllCombo
' fills the fixed filter lists and loads a device table into Dt_Device. Get_DeviceID later
' searches that same table by the device name shown in the combo. Validation checks the date
' range, and Get_EmployeeID_List turns the ticked grid rows into the comma-separated strEmpID. The
' check-all handlers set every "chk" cell in their grid to 1 or 0, but they do nothing while
' blnLoad is True, which the parameterised constructors set before the controls are created.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports System.Text
Imports System.Data.SqlClient
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports NotificationWindow

Partial Public Class frm_ReportCaller
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Leaves strCallType, strHeaderName, strDbType and blnLoad at their default values, since none
    ''' of them are assigned here.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Stores the call type, header name and database type (default "SQL") before
    ''' InitializeComponent runs, and sets blnLoad to True so the check-all handlers ignore the
    ''' CheckedChanged events raised while loading.
    ''' </summary>
    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, Optional ByVal _strDbType As String = "SQL")
        blnLoad = True
        strCallType = strCall
        strHeaderName = strHeaderNm
        strDbType = _strDbType
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Same as the two-argument constructor, but also stores the caller code in Caller.
    ''' </summary>
    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, ByVal iCaller As Integer, Optional ByVal _strDbType As String = "SQL")
        blnLoad = True
        strCallType = strCall
        strHeaderName = strHeaderNm
        Caller = iCaller
        strDbType = _strDbType
        InitializeComponent()
    End Sub
   
    Private Sub Fill_AllCombo()
        ' Each of the three Try blocks below catches its own errors, so a failure while filling
        ' the fixed lists does not stop the device lists from loading.
        Try
            'Filter By Combobox
            ddl_FilterBy.Items.Clear()

            ddl_FilterBy.Items.Add("Date Wise")
            ddl_FilterBy.Items.Add("Period Wise")
            ddl_FilterBy.Items.Add("Month Wise")
            ddl_FilterBy.SelectedIndex = 0


            'Punch Type Combo box
            Lbl_PunchType.Text = "Punch Status"
            ddl_PunchType.Items.Clear()
            ddl_PunchType.Items.Add("All Punch")
            ddl_PunchType.Items.Add("Missed Punch")
            ddl_PunchType.Items.Add("Complete Punch")
            ddl_PunchType.SelectedIndex = 0

            'Punch From Combo box
            Lbl_PunchFrom.Text = "Punch From"
            ddl_PunchFrom.Items.Clear()
            ddl_PunchFrom.Items.Add("All")
            ddl_PunchFrom.Items.Add("Device")
            ddl_PunchFrom.Items.Add("Manual")
            ddl_PunchFrom.SelectedIndex = 0

            'Group By Combo box
            ddl_GroupBy.Items.Clear()
            ddl_GroupBy.Items.Add("Group by Location")
            ddl_GroupBy.Items.Add("Group by Department")
            ddl_GroupBy.Items.Add("Group by Designation")
            ddl_GroupBy.Items.Add("Group by Machine Code")
            ddl_GroupBy.Items.Add("Without Grouping")
            ddl_GroupBy.SelectedIndex = 0

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        ' Loads the device master table with the "SELECT_DEVICE" code and binds it to
        ' ddl_MachineNo; the Using block disposes the master object once the table has been read.
        Try
            Using objMstDevice = New BCLEFM.TORMENEXCommonMaster(G_ConString, "SELECT_DEVICE", strDbType, 1)
                Dt_Device = objMstDevice.GetMaster(0, strDbType).Tables("Master_info")
            End Using

            ' The index is reset before the items are cleared and the combo is rebound, so no old
            ' selection points at a row that no longer exists.
            ddl_MachineNo.SelectedIndex = -1
            ddl_MachineNo.Items.Clear()
            ddl_MachineNo.LoadingType = CustomComboBox.CaricamentoCombo.DaTabella
            ' New String(1) makes a two-element array, holding the two column names the combo
            ' reads from its source table, in the order shown.
            ddl_MachineNo.SourceDataString = New String(1) {"dev_name", "dev_id"}
            ddl_MachineNo.SourceDataTable = Dt_Device
            ' The index is set only when rows exist, because an empty table has no index 0.
            If Dt_Device.Rows.Count > 0 Then
                ddl_MachineNo.SelectedIndex = 0
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

        Try
            ' ToUpper makes the call-type match case-insensitive. Both branches replace the
            ' Dt_Device table loaded in the block above.
            Select Case strCallType.ToUpper
                Case "LEAVE"
                    ' Leave reports use the "LEAVEREP" master, whose columns are disp_name and id
                    ' rather than dev_name and dev_id.
                    Using ObjMstDevice As New BCLEFM.TORMENEXCommonMaster(G_ConString, "LEAVEREP", strDbType, 1)
                        Dt_Device = ObjMstDevice.GetMaster(0, strDbType).Tables("Master_info")
                    End Using

                    ddl_MachineNo.SelectedIndex = -1
                    ddl_MachineNo.Items.Clear()
                    ddl_MachineNo.LoadingType = CustomComboBox.CaricamentoCombo.DaTabella
                    ddl_MachineNo.SourceDataString = New String(1) {"disp_name", "id"}
                    ' The extra row gets its columns from Dt_Device itself, so its disp_name and
                    ' id fields exist before they are filled in.
                    Dim dtrow As DataRow = Dt_Device.NewRow
                    dtrow("disp_name") = "ALL"
                    dtrow("id") = "-999"

                    ' Inserting the row at position 0 puts "ALL" (id -999) first, so the
                    ' SelectedIndex = 0 below picks it by default.
                    Dt_Device.Rows.InsertAt(dtrow, 0)

                    ddl_MachineNo.SourceDataTable = Dt_Device

                Case Else
                    Using ObjMstDevice As New BCLEFM.TORMENEXCommonMaster(G_ConString, "SELECT_DEVICE", strDbType, 1)
                        Dt_Device = ObjMstDevice.GetMaster(0, strDbType).Tables("Master_info")
                    End Using

                    ddl_MachineNo.SelectedIndex = -1
                    ddl_MachineNo.Items.Clear()
                    ddl_MachineNo.LoadingType = CustomComboBox.CaricamentoCombo.DaTabella
                    ddl_MachineNo.SourceDataString = New String(1) {"dev_name", "dev_id"}
                    ddl_MachineNo.SourceDataTable = Dt_Device
            End Select

            ' After the LEAVE branch this always holds, because the ALL row was added; after the
            ' other branch it depends on how many devices the query returned.
            If Dt_Device.Rows.Count > 0 Then
                ddl_MachineNo.SelectedIndex = 0
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub
 
    ''' <summary>
    ''' Returns True when the range is rejected and False when it is accepted. If an exception
    ''' occurs before a value is assigned, the Boolean default of False is returned after the error
    ''' is shown.
    ''' </summary>
    Public Function Validation() As Boolean
        Try
            Dim dtCmp As Date
            dt_Startval = dtp_From.Value.Date
            dt_Endval = dtp_Till.Value.Date
            ' The last allowed Till date is the From date plus one month, minus one day. From 10
            ' Mar gives 10 Apr minus 1, which is 9 Apr: Till 9 Apr passes and Till 10 Apr fails.
            ' DateAdd clips the day to the month's end, so From 31 Jan gives 28 Feb (in a non-leap
            ' year) minus 1, which is 27 Feb.
            dtCmp = DateAdd(DateInterval.Month, 1, dt_Startval).AddDays(-1)
            If dt_Endval > dtCmp Then
                MessageBox.Show("The Date Period can't be greater than One Month", "Invalid Period Selection", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Validation = True
                dtp_Till.Focus()
                Exit Function
            End If

            ' When From is after Till, Till is always below the one-month limit, so only this
            ' second check catches that case.
            If dt_Startval > dt_Endval Then
                MessageBox.Show("From Date can't be greater than Till Date", "Invalid Period Selection", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Validation = True
                dtp_Till.Focus()
                Exit Function
            End If
            Validation = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function

    Private Sub Get_EmployeeID_List()
        Try
            ' Builds strEmpID from the grid. In every case the string has no trailing comma.
            strBuildEmp = New StringBuilder
            For intRow = 0 To dgv_EmpList.Rows.Count - 1
                ' A DBNull checkbox value counts as 0, so a row whose checkbox was never touched
                ' is skipped.
                intRec = IIf(IsDBNull(dgv_EmpList("chk", intRow).Value), 0, dgv_EmpList("chk", intRow).Value)
                If intRec <> 0 Then
                    If dgv_EmpList("chk", intRow).Value = 1 Then
                        strBuildEmp.Append(dgv_EmpList("employee_id", intRow).Value & ",")
                    End If
                End If
            Next
            ' When nothing is ticked the list becomes the single ID "0", so strEmpID is never
            ' empty.
            If strBuildEmp.Length = 0 Then
                strBuildEmp.Append(0 & ",")
            End If

            ' Mid drops the final comma. For example, ticked IDs 5 and 9 build "5,9," and the
            ' result is "5,9".
            strEmpID = Mid(strBuildEmp.ToString, 1, strBuildEmp.Length - 1)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub Get_DeviceID()
        Try
            Dim dr() As DataRow
            ' Apostrophes in the name are doubled so the DataTable.Select filter text stays valid;
            ' the match is on the trimmed text of the combo.
            dr = Dt_Device.Select("dev_name='" & ddl_MachineNo.Text.Trim.Replace("'", "''") & "'")
            If dr.Length > 0 Then
                strDevID = dr(0).Item("dev_id")
            Else
                ' "0" stands in when no row in Dt_Device has the shown dev_name.
                strDevID = "0"
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllComp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllComp.CheckedChanged
        Try
            If blnLoad Then
                Exit Sub
            End If

            If chk_AllComp.Checked = True Then
                For intRowCheck = 0 To dgv_Company.Rows.Count - 1
                    dgv_Company.Rows(intRowCheck).Cells("chk").Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Company.Rows.Count - 1
                    dgv_Company.Rows(intRowCheck).Cells("chk").Value = 0
                Next
            End If

            ' After these two lines, Dt_SearchCompany refers to the same DataTable object as
            ' Dt_Company.
            Dt_SearchCompany = New DataTable
            Dt_SearchCompany = Dt_Company
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllBranch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllBranch.CheckedChanged
        Try
            If blnLoad Then
                Exit Sub
            End If

            If chk_AllBranch.Checked = True Then
                For intRowCheck = 0 To dgv_Branch.Rows.Count - 1
                    dgv_Branch.Rows(intRowCheck).Cells("chk").Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Branch.Rows.Count - 1
                    dgv_Branch.Rows(intRowCheck).Cells("chk").Value = 0
                Next
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllDept_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllDept.CheckedChanged
        Try
            If blnLoad Then
                Exit Sub
            End If

            If chk_AllDept.Checked = True Then
                For intRowCheck = 0 To dgv_Department.Rows.Count - 1
                    dgv_Department.Rows(intRowCheck).Cells("chk").Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Department.Rows.Count - 1
                    dgv_Department.Rows(intRowCheck).Cells("chk").Value = 0
                Next
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllDesig_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllDesig.CheckedChanged
        Try
            If blnLoad Then
                Exit Sub
            End If

            If chk_AllDesig.Checked = True Then
                For intRowCheck = 0 To dgv_Designation.Rows.Count - 1
                    dgv_Designation.Rows(intRowCheck).Cells("chk").Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Designation.Rows.Count - 1
                    dgv_Designation.Rows(intRowCheck).Cells("chk").Value = 0
                Next
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllGrade_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllGrade.CheckedChanged
        Try
            If blnLoad Then
                Exit Sub
            End If

            If chk_AllGrade.Checked = True Then
                For intRowCheck = 0 To dgv_Grade.Rows.Count - 1
                    dgv_Grade.Rows(intRowCheck).Cells("chk").Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Grade.Rows.Count - 1
                    dgv_Grade.Rows(intRowCheck).Cells("chk").Value = 0
                Next
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub chk_AllShiftGroup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllShiftGroup.CheckedChanged
        Try
            If blnLoad Then
                Exit Sub
            End If

            If chk_AllShiftGroup.Checked = True Then
                For intRowCheck = 0 To dgv_ShiftGroup.Rows.Count - 1
                    dgv_ShiftGroup.Rows(intRowCheck).Cells("chk").Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_ShiftGroup.Rows.Count - 1
                    dgv_ShiftGroup.Rows(intRowCheck).Cells("chk").Value = 0
                Next
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllShift_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllShift.CheckedChanged
        Try
            If blnLoad Then
                Exit Sub
            End If

            If chk_AllShift.Checked = True Then
                For intRowCheck = 0 To dgv_Shift.Rows.Count - 1
                    dgv_Shift.Rows(intRowCheck).Cells("chk").Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_Shift.Rows.Count - 1
                    dgv_Shift.Rows(intRowCheck).Cells("chk").Value = 0
                Next
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllEmp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllEmp.CheckedChanged
        Try
            If blnLoad Then
                Exit Sub
            End If

            ' blnCheckAll is True only while the loop below changes the employee checkbox cells.
            blnCheckAll = True
            If chk_AllEmp.Checked = True Then
                For intRowCheck = 0 To dgv_EmpList.Rows.Count - 1
                    dgv_EmpList.Rows(intRowCheck).Cells("chk").Value = 1
                Next
            Else
                For intRowCheck = 0 To dgv_EmpList.Rows.Count - 1
                    dgv_EmpList.Rows(intRowCheck).Cells("chk").Value = 0
                Next
            End If

            ' After these two lines, Dt_SearchEmpList refers to the same DataTable object as
            ' Dt_EmpList.
            Dt_SearchEmpList = New DataTable
            Dt_SearchEmpList = Dt_EmpList

            blnCheckAll = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllField_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllField.CheckedChanged
        Try
            If blnLoad Then
                Exit Sub
            End If

            ' blnAllChecked is True only while this handler changes the print-option checkboxes
            ' and the display text.
            blnAllChecked = True
            If chk_AllField.Checked = True Then
                ' The text is cleared first and then rebuilt as a ", "-separated list of every
                ' row's field_name, in grid order. A DBNull field name adds an empty entry. For
                ' example, fields A and B give "A, B".
                txt_DispFields.Text = ""
                For intRow = 0 To dgv_PrintOption.Rows.Count - 1
                    dgv_PrintOption.Rows(intRow).Cells("chk").Value = 1
                    strFld = IIf(IsDBNull(dgv_PrintOption("field_name", intRow).Value), "", dgv_PrintOption("field_name", intRow).Value)
                    If txt_DispFields.Text.Trim.Length = 0 Then
                        txt_DispFields.Text = strFld
                    Else
                        txt_DispFields.Text = txt_DispFields.Text & ", " & strFld
                    End If
                Next
            Else
                ' The loop starts at row 1, so row 0's checkbox keeps its value when all fields
                ' are unticked. The display text is reset to "Employee Code" alone.
                For intRow = 1 To dgv_PrintOption.Rows.Count - 1
                    dgv_PrintOption.Rows(intRow).Cells("chk").Value = 0
                Next
                txt_DispFields.Text = "Employee Code"
            End If
            blnAllChecked = False
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
