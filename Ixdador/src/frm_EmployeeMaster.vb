Imports BCLEFM

''' <summary>
''' The employee record. NEW adds an employee; MODIFY and VIEW show the one chosen in the list,
''' whose EMPMST_SELECTED row the caller hands over; ASSIGN shows it with the leave page in front.
''' The record is saved through TORMENEXCommonMaster("EMPMST"), AddMaster or UpdateMaster.
''' </summary>
Partial Public Class frm_EmployeeMaster
    Inherits System.Windows.Forms.Form

    Dim strCallType As String
    Dim intMaxEmpId As Integer
    Dim Dt_SelectedEmp As DataTable
    Dim strEmployeeName As String
    Dim strDatabaseType As String
    Dim blnNew As Boolean
    Dim blnEdit As Boolean
    Dim Dt_EmpGroup As DataTable                                                 'Employee groups with their weekly offs
    Dim Dt_CSC As DataTable                                                      'Countries, states and cities
    Dim Dt_LeaveGroup As DataTable                                               'Leave groups with their first month
    Dim strFile As String = ""
    Dim OpenFileDialog1 As New OpenFileDialog()

    ''' <summary>
    ''' CallType is NEW, MODIFY, VIEW or ASSIGN; Dt_Selected_Record holds the employee to show.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal Dt_Selected_Record As DataTable, Optional ByVal intEmp_Id As Integer = 0, Optional ByVal strEmpName As String = "", Optional ByVal strDbtype As String = "SQL")
        Me.strCallType = CallType
        Me.intMaxEmpId = intEmp_Id
        Me.Dt_SelectedEmp = Dt_Selected_Record
        Me.strEmployeeName = strEmpName
        Me.strDatabaseType = strDbtype
        InitializeComponent()
    End Sub

    Private Sub frm_EmployeeMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            blnNew = strCallType.ToUpper = "NEW"
            blnEdit = strCallType.ToUpper = "MODIFY"
            ' The employee's own pages; "Show All Tabs" adds the others.
            Show_Tabs(False)
            Fill_All_Combo()
            ddl_WeeklyOff_I.Enabled = False
            ddl_WeeklyOff_II.Enabled = False

            If blnNew Then
                intMaxEmpId = LoadMaxEmpID()
                ' 01/01/1900 stands for a date not given.
                dtp_DOB.Value = #1/1/1900#
                dtp_ResignDate.Value = #1/1/1900#
                dtp_Left.Value = #1/1/1900#
                dtp_Marriage.Value = #1/1/1900#
                dtp_Retired.Value = #1/1/1900#
                dtp_ResignDate.Enabled = False
                dtp_Left.Enabled = False
                LinkLbl_EMPImage.Visible = False
                chk_AllTabs.Visible = False
            Else
                Fill_Data()
                lbl_SelectedEmpLbl.Visible = True
                lbl_SelectesEmp.Visible = True
                lbl_SelectesEmp.Text = strEmployeeName
                If Not blnEdit Then
                    ' Only the employee record itself is made read-only.
                    Enable_False(Tb_Personal_Info)
                    Enable_False(tb_EmpDtl)
                    Enable_False(tb_Communication)
                    btn_Save.Enabled = False
                    LinkLbl_EMPImage.Visible = False
                    chk_AllTabs.Enabled = True
                    chk_DateDetails.Enabled = True
                    chk_GroupDtl.Enabled = True
                    btn_SaveLeave.Enabled = strCallType.ToUpper = "ASSIGN"
                    For Each btn As Button In New Button() {btn_NewQ, btn_ModifyQ, btn_RemoveQ, btn_SaveQ, btn_NewE, btn_ModifyE, btn_RemoveE, btn_SaveE,
                                                            btn_AlwModify, btn_AlwSave, btn_DedModify, btnDedSave, btn_Roster, btn_ModifyLeave}
                        btn.Enabled = False
                    Next
                    dgv_LeaveCalender.ContextMenuStrip = Nothing
                    dgv_ShiftCalender.ContextMenuStrip = Nothing
                End If
                Fill_LeaveDetail()
                Fill_Qualification()
                Fill_Experience()
                Fill_Allowance(dgv_Earning, "FILL_EMPALW", False)
                Fill_Allowance(dgv_Deduction, "FILL_EMPDED", False)
                Fill_Calender(dgv_LeaveCalender, "LEAVE_CALENDER", dtp_CalenderMonth.Value)
                Fill_Calender(dgv_ShiftCalender, "SHIFT_CALENDER", dtp_ShiftMonth.Value)
                If strCallType.ToUpper = "ASSIGN" Then
                    chk_AllTabs.Checked = True
                    tc_EmpDetails.SelectedTab = tb_Leave
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#Region "Combos"
    ''' <summary>
    ''' Fills a combo with the master of strTag: Col1 shows strField, Col2 keeps the id.
    ''' </summary>
    Private Function Fill_Combo(ByVal ddl As CustomComboBox, ByVal strTag As String, ByVal strField As String, Optional ByVal blnDefault As Boolean = False) As DataTable
        Dim dt As DataTable
        Using objMaster As New TORMENEXCommonMaster(G_ConString, strTag, strDatabaseType, intGlobalUserID)
            dt = objMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
        End Using
        ddl.SelectedIndex = -1
        ddl.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
        ddl.SourceDataString = New String() {strField, "id"}
        ddl.SourceDataTable = dt
        If blnNew And blnDefault And ddl.Items.Count > 0 Then ddl.SelectedIndex = 0
        Return dt
    End Function

    ''' <summary>
    ''' A fixed list; a new record starts on its first entry.
    ''' </summary>
    Private Sub Fill_List(ByVal ddl As CustomComboBox, ByVal ParamArray strItems() As String)
        ddl.SelectedIndex = -1
        ddl.Items.Clear()
        ddl.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        For Each strItem As String In strItems
            ddl.Items.Add(New MTGCComboBoxItem(strItem, "", "", ""))
        Next
        If blnNew Then ddl.SelectedIndex = 0
    End Sub

    Private Sub Fill_All_Combo()
        Fill_Combo(ddl_Company, "SCHOOL", "school_nm", True)
        Fill_Combo(ddl_Branch, "BRANCH", "name", True)
        Fill_Combo(ddl_Department, "DEPARTMENT", "name")
        Fill_Combo(ddl_Designation, "DESIGNATION", "name")
        Fill_Combo(ddl_Grade, "GRADE", "name")
        Dt_EmpGroup = Fill_Combo(ddl_EmpGroup, "EMPCATEGORY_COMBO", "name")
        If blnNew And ddl_EmpGroup.Items.Count > 0 Then ddl_EmpGroup.SelectedIndex = 0
        Fill_Combo(ddl_ShiftGroup, "SHIFTGROUP", "name", True)
        Fill_Combo(ddl_HolidayGroup, "HOLIDAYGROUP", "group_name", True)
        ' Change Shift of the Shift Detail calendar offers the same shifts.
        For Each dr As DataRow In Fill_Combo(ddl_ShiftEmp, "SHIFTMASTER", "name", True).Rows
            ToolStripMenuItem1.DropDownItems.Add(dr("name").ToString, Nothing, AddressOf ChangeShift_Click).Tag = dr("id")
        Next
        Fill_Combo(ddl_ShiftRoster, "ROSTERMASTER", "name")
        Dt_LeaveGroup = Fill_Combo(ddl_LeaveGroup, "SELECT_LEAVEGROUP", "group_name", True)
        Fill_Combo(ddl_Blood_Grp, "BLOODGROUP", "name")
        Fill_Combo(ddl_Natinality, "NATIONALITY", "name")
        Fill_Combo(ddl_Religion, "RELIGION", "name")
        Fill_Combo(ddl_Social_Status, "SOCIALSTATUS", "name")
        Using objMaster As New TORMENEXCommonMaster(G_ConString, "CSC", strDatabaseType, intGlobalUserID)
            Dt_CSC = objMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
        End Using
        Fill_CSC(ddl_Country_Res, "COUNTRY", 0)
        Fill_CSC(ddl_Country_Per, "COUNTRY", 0)

        ' The values the program's employee import also writes.
        Fill_List(ddl_Gender, "Male", "Female")
        Fill_List(ddl_EmploymentType, "Permanent", "Probation", "Contract", "Temporary")
        Fill_List(ddl_MaritalStatus, "Unmarried", "Married", "Divorced", "Widowed")
        Fill_List(ddl_PhysicalStatus, "Good", "Handicaped", "Other")
        Fill_List(ddl_PayType, "Cash", "Cheque", "Bank Transfer")
        Fill_List(ddl_OTApply, "No", "Yes")
        Fill_List(ddl_AutoShift, "No", "Yes")
    End Sub

    ''' <summary>
    ''' Countries, or the states or cities under objParentId.
    ''' </summary>
    Private Sub Fill_CSC(ByVal ddl As CustomComboBox, ByVal strTag As String, ByVal objParentId As Object)
        If Dt_CSC Is Nothing Then Exit Sub
        Dim strFilter As String = "tag_type='" & strTag & "'"
        If strTag <> "COUNTRY" Then strFilter = strFilter & " and parent_id=" & Val(objParentId.ToString)
        ddl.SelectedIndex = -1
        ddl.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
        ddl.SourceDataString = New String() {"name", "id"}
        ddl.SourceDataTable = New DataView(Dt_CSC, strFilter, "name", DataViewRowState.CurrentRows).ToTable
    End Sub

    ''' <summary>
    ''' The id of the selected row, or DBNull when nothing is selected.
    ''' </summary>
    Private Function Get_Id(ByVal ddl As CustomComboBox) As Object
        If ddl.SelectedItem Is Nothing OrElse ddl.SelectedItem.Col2 = "" Then Return DBNull.Value
        Return CInt(ddl.SelectedItem.Col2)
    End Function

    Private Sub Set_Id(ByVal ddl As CustomComboBox, ByVal objId As Object)
        For i As Integer = 0 To ddl.Items.Count - 1
            If CType(ddl.Items(i), MTGCComboBoxItem).Col2 = objId.ToString Then
                ddl.SelectedIndex = i
                Exit Sub
            End If
        Next
    End Sub

    Private Sub ddl_Country_Res_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_Country_Res.SelectedIndexChanged
        Fill_CSC(ddl_State_Res, "STATE", Get_Id(ddl_Country_Res))
    End Sub

    Private Sub ddl_State_Res_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_State_Res.SelectedIndexChanged
        Fill_CSC(ddl_City_Res, "CITY", Get_Id(ddl_State_Res))
    End Sub

    Private Sub ddl_Country_Per_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_Country_Per.SelectedIndexChanged
        Fill_CSC(ddl_State_Per, "STATE", Get_Id(ddl_Country_Per))
    End Sub

    Private Sub ddl_State_Per_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_State_Per.SelectedIndexChanged
        Fill_CSC(ddl_City_Per, "CITY", Get_Id(ddl_State_Per))
    End Sub

    ''' <summary>
    ''' The weekly offs shown are those of the chosen employee group.
    ''' </summary>
    Private Sub ddl_EmpGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_EmpGroup.SelectedIndexChanged
        If Dt_EmpGroup Is Nothing Then Exit Sub
        Dim drGroup() As DataRow = Dt_EmpGroup.Select("id=" & Val(Get_Id(ddl_EmpGroup).ToString))
        Dim strWO() As String = {"", ""}
        If drGroup.Length > 0 Then strWO = New String() {drGroup(0)("first_weekly_off").ToString, drGroup(0)("second_weekly_off").ToString}
        Fill_List(ddl_WeeklyOff_I, strWO(0))
        Fill_List(ddl_WeeklyOff_II, strWO(1))
        ddl_WeeklyOff_I.SelectedIndex = 0
        ddl_WeeklyOff_II.SelectedIndex = 0
    End Sub
#End Region

    ''' <summary>
    ''' Shows the selected employee's row (EMPMST_SELECTED) on the form.
    ''' </summary>
    Private Sub Fill_Data()
        Try
            If Dt_SelectedEmp Is Nothing OrElse Dt_SelectedEmp.Rows.Count = 0 Then Exit Sub
            Dim dr As DataRow = Dt_SelectedEmp.Rows(0)
            intMaxEmpId = dr("employee_id")

            Set_Id(ddl_Company, dr("comp_id"))
            Set_Id(ddl_Branch, dr("branch_id"))
            Set_Id(ddl_Department, dr("department_id"))
            Set_Id(ddl_Designation, dr("designation_id"))
            Set_Id(ddl_Grade, dr("grade_id"))
            Set_Id(ddl_EmpGroup, dr("category_id"))
            Set_Id(ddl_ShiftGroup, dr("shift_groupid"))
            Set_Id(ddl_ShiftEmp, dr("shift_id"))
            Set_Id(ddl_ShiftRoster, dr("shift_roasterid"))
            ddl_HolidayGroup.SelectedValue = dr("Holiday Group").ToString.Trim
            ddl_LeaveGroup.SelectedValue = dr("Leave Group").ToString.Trim
            ddl_Blood_Grp.SelectedValue = dr("Blood Group").ToString.Trim
            ddl_Natinality.SelectedValue = dr("EMP Nationality").ToString.Trim
            ddl_Religion.SelectedValue = dr("EMP Religion").ToString.Trim
            ddl_Social_Status.SelectedValue = dr("Social Status").ToString.Trim
            ddl_Gender.SelectedValue = dr("gender").ToString.Trim
            ddl_EmploymentType.SelectedValue = dr("employment_type").ToString.Trim
            ddl_MaritalStatus.SelectedValue = dr("marital_status").ToString.Trim
            ddl_PhysicalStatus.SelectedValue = dr("physical_status").ToString.Trim
            ddl_PayType.SelectedValue = dr("mode_of_payment").ToString.Trim
            ddl_OTApply.SelectedValue = dr("ot_alwd").ToString.Trim
            ddl_AutoShift.SelectedValue = dr("autoshift_alwd").ToString.Trim

            txt_EmpId.Text = dr("employee_code").ToString.Trim
            txt_CardNo.Text = dr("card_no").ToString.Trim
            txt_EmpFName.Text = dr("employee_fname").ToString.Trim
            txt_EmpLName.Text = dr("employee_lname").ToString.Trim
            txt_MachineCode.Text = dr("machine_no").ToString.Trim
            chk_EmpActive.Checked = Val(dr("is_active").ToString) <> 0

            dtp_DOB.Value = To_Date(dr("birth_date"))
            dtp_DOJ.Value = To_Date(dr("join_date"))
            dtp_DOC.Value = To_Date(dr("confirm_date"))
            dtp_ResignDate.Value = To_Date(dr("resig_date"))
            dtp_Left.Value = To_Date(dr("left_date"))
            dtp_Marriage.Value = To_Date(dr("marriage_date"))
            dtp_Retired.Value = To_Date(dr("retire_date"))
            txt_ReasonResign.Text = dr("reason_resign").ToString.Trim

            txt_FathFName.Text = dr("father_fname").ToString.Trim
            txt_FathLName.Text = dr("father_lname").ToString.Trim
            txt_MothFName.Text = dr("monther_fname").ToString.Trim
            txt_MothLName.Text = dr("monther_lname").ToString.Trim
            txt_SpouFName.Text = dr("spouse_fname").ToString.Trim
            txt_SpouLName.Text = dr("spouse_lname").ToString.Trim
            txt_BankAC.Text = dr("bank_account").ToString.Trim
            txt_BankName.Text = dr("bank_name").ToString.Trim
            txt_BankBranch.Text = dr("bank_branch_name").ToString.Trim
            txt_IfscCode.Text = dr("code_ifsc").ToString.Trim
            txt_AadharNo.Text = dr("aadhar_no").ToString.Trim
            txt_BirthPlace.Text = dr("birth_Place").ToString.Trim

            txt_ResAdd1.Text = dr("res_address1").ToString.Trim
            txt_ResAdd2.Text = dr("res_address2").ToString.Trim
            txt_ResPincode.Text = dr("res_pincode").ToString.Trim
            Set_Id(ddl_Country_Res, dr("res_country_id"))
            Set_Id(ddl_State_Res, dr("res_state_id"))
            Set_Id(ddl_City_Res, dr("res_city_id"))
            txt_PerAdd1.Text = dr("per_address1").ToString.Trim
            txt_PerAdd2.Text = dr("per_address2").ToString.Trim
            txt_PerPincode.Text = dr("per_pincode").ToString.Trim
            Set_Id(ddl_Country_Per, dr("per_country_id"))
            Set_Id(ddl_State_Per, dr("per_state_id"))
            Set_Id(ddl_City_Per, dr("per_city_id"))
            txt_Phone.Text = dr("res_phone_no").ToString.Trim
            txt_MobileNo.Text = dr("res_mobile_no").ToString.Trim
            txt_Email.Text = dr("email").ToString.Trim
            txt_ExtensionNo.Text = dr("extension_no").ToString.Trim
            txt_EmergencyNo.Text = dr("emergency_no").ToString.Trim

            pic_EmpImage.Image = Fill_Image("Employee_Photo", intMaxEmpId, strDatabaseType)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Function To_Date(ByVal objDate As Object) As Date
        If IsDBNull(objDate) OrElse CDate(objDate) < #1/1/1900# Then Return #1/1/1900#
        Return CDate(objDate)
    End Function

    ''' <summary>
    ''' Checks run in order and stop at the first failure, which is shown to the user.
    ''' </summary>
    Friend Function CheckControl() As Boolean
        Try
            ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            If IsFieldFilled(ddl_Company, ep, "Please select Company !", "Company is Required") = False Then Exit Function
            If IsFieldFilled(ddl_Branch, ep, "Please select Branch !", "Branch is Required") = False Then Exit Function
            If IsFieldFilled(txt_EmpId, ep, "Please enter Employee Code !", "Employee Code is Required") = False Then Exit Function
            If IsFieldFilled(txt_CardNo, ep, "Please enter Employee Card No !", "Card No is Required") = False Then Exit Function
            If IsFieldFilled(txt_EmpFName, ep, "Please enter First Name !", "First Name is Required") = False Then Exit Function
            If IsFieldFilled(ddl_Designation, ep, "Please select Designation !", "Designation is Required") = False Then Exit Function
            If IsFieldFilled(ddl_Department, ep, "Please select Department !", "Department is Required") = False Then Exit Function
            If IsFieldFilled(ddl_Grade, ep, "Please select Grade !", "Grade is Required") = False Then Exit Function
            If IsFieldFilled(ddl_Gender, ep, "Please select Gender !", "Gender is Required") = False Then Exit Function
            If IsFieldFilled(ddl_EmpGroup, ep, "Please select Employee Group !", "Employee Group is Required") = False Then Exit Function
            If txt_Email.Text.Trim.Length > 0 Then
                If ValidateEmail(txt_Email, "") = False Then Exit Function
            End If

            If IsAlreadyExist("EMPMST", txt_EmpId.Text.Trim) Then
                MessageBox.Show("Please Check Employee Code....", "Duplicate Employee Code", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_EmpId.Focus()
                Exit Function
            End If
            ' Card numbers are shared with the students still on roll.
            If IsAlreadyExist("EMPMST_CARDNO", txt_CardNo.Text.Trim) Then
                MessageBox.Show("Please Check Employee Card Number....", "Duplicate Card Number", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_CardNo.Focus()
                Exit Function
            End If

            If dtp_DOB.Value.Date <> #1/1/1900# And dtp_DOJ.Value.Date <= dtp_DOB.Value.Date Then
                MessageBox.Show("Please check...Date of Joining should be greater than Date of Birth", "Invalid Date of Joining", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dtp_DOJ.Focus()
                Exit Function
            End If
            If dtp_Left.Value.Date <> #1/1/1900# And dtp_Left.Value.Date <= dtp_DOJ.Value.Date Then
                MessageBox.Show("Please check...Left Date should be greater than Date of Joining", "Invalid Left Date", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dtp_Left.Focus()
                Exit Function
            End If
            Return True
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function

    Function IsAlreadyExist(ByVal strTag As String, ByVal strName As String) As Boolean
        Using objMaster As New TORMENEXCommonMaster(G_ConString, strTag, strDatabaseType, 1)
            Return objMaster.IsAlreadyMasterName(strName, intMaxEmpId, 0, strDatabaseType, Date.MinValue)
        End Using
    End Function

    Public Function LoadMaxEmpID() As Integer
        Using objMaster As New TORMENEXCommonMaster(G_ConString, "EMPMST", strDatabaseType, 1)
            Return objMaster.GetMaxMasterID(strDatabaseType)
        End Using
    End Function

    ''' <summary>
    ''' Builds the Master_info row AddMaster/UpdateMaster read and saves it. Columns no control
    ''' holds keep the stored value on MODIFY, and start empty (0, "", 01/01/1900) on NEW.
    ''' </summary>
    Friend Function Save_Employee() As Boolean
        Using objEmp As New TORMENEXCommonMaster(G_ConString, "EMPMST", strDatabaseType, intGlobalUserID)
            Dim dsEmp As DataSet = objEmp.GetNewMasterDS()
            Dim dtEmp As DataTable = dsEmp.Tables("Master_info")
            Dim drEmp As DataRow = dtEmp.NewRow
            For Each dc As DataColumn In dtEmp.Columns
                If blnEdit AndAlso Dt_SelectedEmp.Columns.Contains(dc.ColumnName) AndAlso Not IsDBNull(Dt_SelectedEmp.Rows(0)(dc.ColumnName)) Then
                    drEmp(dc) = Dt_SelectedEmp.Rows(0)(dc.ColumnName)
                ElseIf dc.DataType Is GetType(String) Then
                    drEmp(dc) = ""
                ElseIf dc.DataType Is GetType(DateTime) Then
                    drEmp(dc) = #1/1/1900#
                Else
                    drEmp(dc) = 0
                End If
            Next
            If blnNew Then drEmp("dev_admin") = "USER"

            drEmp("employee_id") = intMaxEmpId
            drEmp("employee_code") = txt_EmpId.Text.Trim
            drEmp("card_no") = txt_CardNo.Text.Trim
            drEmp("employee_fname") = txt_EmpFName.Text.Trim
            drEmp("employee_lname") = txt_EmpLName.Text.Trim
            drEmp("gender") = ddl_Gender.SelectedValue
            drEmp("machine_no") = txt_MachineCode.Text.Trim
            drEmp("is_active") = IIf(chk_EmpActive.Checked, 1, 0)
            drEmp("comp_id") = Get_Id(ddl_Company)
            drEmp("branch_id") = Get_Id(ddl_Branch)
            drEmp("department_id") = Get_Id(ddl_Department)
            drEmp("designation_id") = Get_Id(ddl_Designation)
            drEmp("grade_id") = Get_Id(ddl_Grade)
            drEmp("category_id") = Get_Id(ddl_EmpGroup)
            drEmp("shift_groupid") = Get_Id(ddl_ShiftGroup)
            drEmp("holiday_group") = Get_Id(ddl_HolidayGroup)
            drEmp("shift_id") = Get_Id(ddl_ShiftEmp)
            drEmp("shift_roasterid") = Get_Id(ddl_ShiftRoster)
            drEmp("leave_group") = Get_Id(ddl_LeaveGroup)
            drEmp("employment_type") = ddl_EmploymentType.SelectedValue
            drEmp("ot_alwd") = ddl_OTApply.SelectedValue
            drEmp("autoshift_alwd") = ddl_AutoShift.SelectedValue

            drEmp("birth_date") = dtp_DOB.Value.Date
            drEmp("join_date") = dtp_DOJ.Value.Date
            drEmp("confirm_date") = dtp_DOC.Value.Date
            drEmp("resig_date") = dtp_ResignDate.Value.Date
            drEmp("left_date") = dtp_Left.Value.Date
            drEmp("Marriage_Date") = dtp_Marriage.Value.Date
            drEmp("retire_date") = dtp_Retired.Value.Date
            drEmp("reason_resign") = txt_ReasonResign.Text.Trim

            drEmp("father_fname") = txt_FathFName.Text.Trim
            drEmp("father_lname") = txt_FathLName.Text.Trim
            drEmp("monther_fname") = txt_MothFName.Text.Trim
            drEmp("monther_lname") = txt_MothLName.Text.Trim
            drEmp("spouse_fname") = txt_SpouFName.Text.Trim
            drEmp("spouse_Lname") = txt_SpouLName.Text.Trim
            drEmp("marital_status") = ddl_MaritalStatus.SelectedValue
            drEmp("bank_account") = txt_BankAC.Text.Trim
            drEmp("bank_name") = txt_BankName.Text.Trim
            drEmp("bank_branch_name") = txt_BankBranch.Text.Trim
            drEmp("code_ifsc") = txt_IfscCode.Text.Trim
            drEmp("mode_of_payment") = ddl_PayType.SelectedValue
            drEmp("aadhar_no") = txt_AadharNo.Text.Trim
            drEmp("birth_Place") = txt_BirthPlace.Text.Trim
            drEmp("bloodgroup") = Get_Id(ddl_Blood_Grp)
            drEmp("nationality") = Get_Id(ddl_Natinality)
            drEmp("physical_status") = ddl_PhysicalStatus.SelectedValue
            drEmp("religion") = Get_Id(ddl_Religion)
            drEmp("Social_Status") = Get_Id(ddl_Social_Status)

            drEmp("res_address1") = txt_ResAdd1.Text.Trim
            drEmp("res_address2") = txt_ResAdd2.Text.Trim
            drEmp("res_country_id") = Get_Id(ddl_Country_Res)
            drEmp("res_state_id") = Get_Id(ddl_State_Res)
            drEmp("res_city_id") = Get_Id(ddl_City_Res)
            drEmp("res_pincode") = txt_ResPincode.Text.Trim
            drEmp("per_address1") = txt_PerAdd1.Text.Trim
            drEmp("per_address2") = txt_PerAdd2.Text.Trim
            drEmp("per_country_id") = Get_Id(ddl_Country_Per)
            drEmp("per_state_id") = Get_Id(ddl_State_Per)
            drEmp("per_city_id") = Get_Id(ddl_City_Per)
            drEmp("per_pincode") = txt_PerPincode.Text.Trim
            drEmp("res_phone_no") = txt_Phone.Text.Trim
            drEmp("res_mobile_no") = txt_MobileNo.Text.Trim
            drEmp("email") = txt_Email.Text.Trim
            drEmp("extension_no") = txt_ExtensionNo.Text.Trim
            drEmp("Emergency_No") = txt_EmergencyNo.Text.Trim

            dtEmp.Rows.Add(drEmp)
            If blnNew Then Return objEmp.AddMaster(dsEmp, strDatabaseType)
            Return objEmp.UpdateMaster(dsEmp, strDatabaseType)
        End Using
    End Function

    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            If CheckControl() = False Then Exit Sub
            Dim enmMessage As MessageBoxMessage = IIf(blnNew, MessageBoxMessage.Save, MessageBoxMessage.Update)
            Dim enmCaption As Caption = IIf(blnNew, Caption.Save, Caption.Update)
            If MessageBox.Show(ConfirmationMessage(enmMessage), GetCaption(enmCaption), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' The form stays open with what was entered when the save fails.
                If Save_Employee() Then
                    If blnEdit And strFile.Length > 0 Then
                        Save_Image(strFile, intMaxEmpId, "Employee_Photo", "image for Employee_Photo", strDatabaseType)
                    End If
                    MessageBox.Show(ResultMessage(enmMessage), GetCaption(enmCaption), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub

    Private Sub LinkLbl_EMPImage_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLbl_EMPImage.LinkClicked
        Try
            OpenFileDialog1.Filter = "Image Files|*.gif;*.jpg;*.jpeg;*.bmp;*.wmf;*.png"
            If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                If New System.IO.FileInfo(OpenFileDialog1.FileName).Length / 1024 > 10 Then
                    MessageBox.Show("Image size should be less than 10 KB", "Size Is Too Large", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                pic_EmpImage.Image = Image.FromFile(OpenFileDialog1.FileName)
                strFile = OpenFileDialog1.FileName
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#Region "Leave"
    ''' <summary>
    ''' The employee's leave balances for his current leave year.
    ''' </summary>
    Private Sub Fill_LeaveDetail()
        Using objMaster As New TORMENEXCommonMaster(G_ConString, "EMP_LEAVE_DTL", strDatabaseType, intGlobalUserID)
            dgv_LeaveDetail.DataSource = objMaster.GetMasterById(intMaxEmpId, Date.Now.Date, strDatabaseType).Tables("Master_info")
        End Using
        dgv_LeaveDetail.CreateTextBox("leave_type", "Leave Type", 150, True, True)
        dgv_LeaveDetail.CreateTextBox("opening", "Opening", 80, True, True)
        dgv_LeaveDetail.CreateTextBox("taken", "Taken", 80, True, True)
        dgv_LeaveDetail.CreateTextBox("balance", "Balance", 80, True, True)
        dgv_LeaveDetail.CreateTextBox("for_period", "Period", 180, True, True)
    End Sub

    ''' <summary>
    ''' A leave group's year starts in the month of its first setting: the latest such start by today.
    ''' </summary>
    Private Sub ddl_LeaveGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_LeaveGroup.SelectedIndexChanged
        If Dt_LeaveGroup Is Nothing Then Exit Sub
        Dim drGroup() As DataRow = Dt_LeaveGroup.Select("id=" & Val(Get_Id(ddl_LeaveGroup).ToString))
        If drGroup.Length = 0 OrElse IsDBNull(drGroup(0)("start_month")) Then Exit Sub
        Dim dtStart As New Date(Date.Today.Year, CDate(drGroup(0)("start_month")).Month, 1)
        If dtStart > Date.Today Then dtStart = dtStart.AddYears(-1)
        dtp_ForYear.Value = dtStart
    End Sub

    ''' <summary>
    ''' The employee's leaves of his current leave year (FILL_EMP_LEAVE_MODIFY), their openings open to change.
    ''' </summary>
    Private Sub btn_ModifyLeave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ModifyLeave.Click
        Using objMaster As New TORMENEXCommonMaster(G_ConString, "FILL_EMP_LEAVE_MODIFY", strDatabaseType, intGlobalUserID)
            dgv_LeaveDetail.DataSource = objMaster.GetMasterById(intMaxEmpId, Nothing, strDatabaseType).Tables("Master_info")
        End Using
        dgv_LeaveDetail.Columns("opening").ReadOnly = False
    End Sub

    ''' <summary>
    ''' After Modify, the leaves listed are written again (EMP_LEAVE) for their leave year, each balance its
    ''' opening less what was taken.
    ''' </summary>
    Private Sub Save_LeaveOpening()
        End_Edit(dgv_LeaveDetail)
        If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        Dim dt As DataTable = CType(dgv_LeaveDetail.DataSource, DataTable)
        Using objMaster As New TORMENEXCommonMaster(G_ConString, "EMP_LEAVE", strDatabaseType, intGlobalUserID)
            If dt.Rows.Count > 0 Then objMaster.DeleteMaster(intMaxEmpId, Nothing, CDate(dt.Rows(0)("for_year")).Year, strDatabaseType)
            For Each dr As DataRow In dt.Rows
                Dim dsLeave As DataSet = objMaster.GetNewMasterDS()
                dsLeave.Tables("Master_info").Rows.Add(intMaxEmpId, dr("leave_id"), dr("opening"), dr("opening") - dr("taken"), dr("carry_forward"), dr("for_year"), dr("leave_group"))
                objMaster.AddMaster(dsLeave, strDatabaseType)
            Next
        End Using
        Fill_LeaveDetail()
        MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Keeps the openings changed after Modify, where it listed some; else gives the employee the chosen leave
    ''' group and credits its leaves for the year applicable from.
    ''' </summary>
    Private Sub btn_SaveLeave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SaveLeave.Click
        Try
            If Not dgv_LeaveDetail.Columns("opening").ReadOnly AndAlso dgv_LeaveDetail.RowCount > 0 Then
                Save_LeaveOpening()
                Exit Sub
            End If
            If IsFieldFilled(ddl_LeaveGroup, ep, "Please select Leave Group !", "Leave Group is Required") = False Then Exit Sub
            Dim dtStart As New Date(dtp_ForYear.Value.Year, dtp_ForYear.Value.Month, 1)
            Using objMaster As New TORMENEXCommonMaster(G_ConString, "LEAVEGROUP", strDatabaseType, intGlobalUserID)
                objMaster.DML_Punch(intMaxEmpId.ToString, dtStart, dtStart.AddYears(1).AddDays(-1), strDatabaseType, Get_Id(ddl_LeaveGroup))
            End Using
            Fill_LeaveDetail()
            MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "Qualification and experience"
    ''' <summary>
    ''' The employee's qualifications (EMP_Q) or previous jobs (EMP_E), read-only until New or Modify.
    ''' </summary>
    Private Sub Fill_Rows(ByVal dgv As CustomGridView.CustomGridView.CustomGridView, ByVal strTag As String)
        Using objMaster As New TORMENEXCommonMaster(G_ConString, strTag, strDatabaseType, intGlobalUserID)
            dgv.DataSource = objMaster.GetMaster(intMaxEmpId, strDatabaseType).Tables("Master_info")
        End Using
        dgv.AllowUserToAddRows = False
        dgv.ReadOnly = True
    End Sub

    Private Sub Fill_Qualification()
        Fill_Rows(dgv_Qualification, "EMP_Q")
        dgv_Qualification.CreateCombo("class_id", "Qualification", "emp_common_master", "name", "id", G_ConString, " where tag_type='QUALIFICATION' order by name", 150, False, True, strDatabaseType.Substring(0, 1))
        dgv_Qualification.CreateTextBox("college_name", "College/University", 220, False, True)
        dgv_Qualification.CreateTextBox("marks_obtained", "Marks", 70, False, True)
        dgv_Qualification.CreateTextBox("grade_obtained", "Grade", 70, False, True)
        dgv_Qualification.CreateTextBox("passing_year", "Passing Year", 90, False, True)
    End Sub

    Private Sub Fill_Experience()
        Fill_Rows(dgv_Experience, "EMP_E")
        dgv_Experience.CreateTextBox("previous_company", "Previous Company", 180, False, True)
        dgv_Experience.CreateTextBox("designation", "Designation", 130, False, True)
        dgv_Experience.CreateTextBox("total_exp", "Experience (Years)", 110, False, True)
        dgv_Experience.CreateTextBox("annual_salary", "Annual Salary", 100, False, True)
        dgv_Experience.CreateTextBox("reason_resign", "Reason of Leaving", 180, False, True)
    End Sub

    ''' <summary>
    ''' A blank row of the employee at the end, to be typed in.
    ''' </summary>
    Private Sub New_Row(ByVal dgv As CustomGridView.CustomGridView.CustomGridView)
        Dim dt As DataTable = CType(dgv.DataSource, DataTable)
        Dim dr As DataRow = dt.NewRow
        dr("employee_id") = intMaxEmpId
        dt.Rows.Add(dr)
        dgv.ReadOnly = False
        dgv.CurrentCell = dgv(0, dgv.RowCount - 1)
    End Sub

    ''' <summary>
    ''' The current row goes; a saved one (with its sno) is deleted through strTag's DeleteMaster once confirmed.
    ''' </summary>
    Private Sub Remove_Row(ByVal dgv As CustomGridView.CustomGridView.CustomGridView, ByVal strTag As String)
        Try
            If dgv.CurrentRow Is Nothing Then Exit Sub
            Dim dr As DataRow = CType(dgv.CurrentRow.DataBoundItem, DataRowView).Row
            If Not IsDBNull(dr("sno")) Then
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Delete), GetCaption(Caption.Delete), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
                Using objMaster As New TORMENEXCommonMaster(G_ConString, strTag, strDatabaseType, intGlobalUserID)
                    objMaster.DeleteMaster(CInt(dr("sno")), Nothing, 0, strDatabaseType)
                End Using
                MessageBox.Show(ResultMessage(MessageBoxMessage.Delete), GetCaption(Caption.Delete), MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            dr.Table.Rows.Remove(dr)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' New rows are added (strTag's AddMaster) and changed ones updated by their sno (UpdateMaster); each
    ''' needs a strRequired.
    ''' </summary>
    Private Function Save_Rows(ByVal dgv As CustomGridView.CustomGridView.CustomGridView, ByVal strTag As String, ByVal strRequired As String) As Boolean
        Try
            End_Edit(dgv)
            Dim dtRows As DataTable = CType(dgv.DataSource, DataTable).GetChanges(DataRowState.Added Or DataRowState.Modified)
            If dtRows Is Nothing Then Return False
            Dim strField As String = dgv.Columns(strRequired).HeaderText
            For Each dr As DataRow In dtRows.Rows
                If dr(strRequired).ToString.Trim = "" Then
                    MessageBox.Show("Please enter " & strField & " !", strField & " is Required", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
            Next
            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Return False
            Using objMaster As New TORMENEXCommonMaster(G_ConString, strTag, strDatabaseType, intGlobalUserID)
                For Each dr As DataRow In dtRows.Rows
                    Dim dsRow As DataSet = objMaster.GetNewMasterDS()
                    dsRow.Tables("Master_info").ImportRow(dr)
                    If dr.RowState = DataRowState.Added Then
                        objMaster.AddMaster(dsRow, strDatabaseType)
                    Else
                        objMaster.UpdateMaster(dsRow, strDatabaseType)
                    End If
                Next
            End Using
            MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return True
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' The cell and the row being edited reach the grid's table.
    ''' </summary>
    Private Sub End_Edit(ByVal dgv As CustomGridView.CustomGridView.CustomGridView)
        dgv.EndEdit()
        dgv.BindingContext(dgv.DataSource).EndCurrentEdit()
    End Sub

    Private Sub btn_NewQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_NewQ.Click
        New_Row(dgv_Qualification)
    End Sub

    Private Sub btn_ModifyQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ModifyQ.Click
        dgv_Qualification.ReadOnly = False
    End Sub

    Private Sub btn_RemoveQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_RemoveQ.Click
        Remove_Row(dgv_Qualification, "EMP_Q")
    End Sub

    Private Sub btn_SaveQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SaveQ.Click
        If Save_Rows(dgv_Qualification, "EMP_Q", "class_id") Then Fill_Qualification()
    End Sub

    Private Sub btn_NewE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_NewE.Click
        New_Row(dgv_Experience)
    End Sub

    Private Sub btn_ModifyE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ModifyE.Click
        dgv_Experience.ReadOnly = False
    End Sub

    Private Sub btn_RemoveE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_RemoveE.Click
        Remove_Row(dgv_Experience, "EMP_E")
    End Sub

    Private Sub btn_SaveE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SaveE.Click
        If Save_Rows(dgv_Experience, "EMP_E", "previous_company") Then Fill_Experience()
    End Sub
#End Region

#Region "Allowance and deduction"
    ''' <summary>
    ''' The employee's monthly earnings (FILL_EMPALW) or deductions (FILL_EMPDED) kept in emp_allowance_tra;
    ''' Modify lists every such head of allowance_master with the amount kept, to be entered.
    ''' </summary>
    Private Sub Fill_Allowance(ByVal dgv As CustomGridView.CustomGridView.CustomGridView, ByVal strTag As String, ByVal blnModify As Boolean)
        Dim dt As DataTable
        Using objMaster As New TORMENEXCommonMaster(G_ConString, strTag, strDatabaseType, intGlobalUserID)
            dt = objMaster.GetMasterById(intMaxEmpId, Nothing, strDatabaseType).Tables("Master_info")
            If blnModify Then
                Dim dtSaved As DataTable = dt
                dt = objMaster.GetMaster(intMaxEmpId, strDatabaseType).Tables("Master_info")
                For Each dr As DataRow In dt.Rows
                    For Each drSaved As DataRow In dtSaved.Select("alw_id=" & dr("alw_id").ToString)
                        dr("alw_amount") = drSaved("alw_amount")
                    Next
                Next
            End If
        End Using
        dgv.DataSource = dt
        dgv.CreateTextBox("alw_name", "Head", 200, True, True)
        dgv.CreateTextBox("alw_amount", "Amount", 120, Not blnModify, True)
    End Sub

    ''' <summary>
    ''' The amounts of the grid become the employee's earnings or deductions (strNature E or D) in
    ''' emp_allowance_tra, which the salary reports pay; a head at nought is left out.
    ''' </summary>
    Private Sub Save_Allowance(ByVal dgv As CustomGridView.CustomGridView.CustomGridView, ByVal strTag As String, ByVal strNature As String)
        Try
            End_Edit(dgv)
            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            Dim dsAlw As DataSet
            Using objMaster As New TORMENEXCommonMaster(G_ConString, "ERNDED", strDatabaseType, intGlobalUserID)
                dsAlw = objMaster.GetNewMasterDS()
                objMaster.Delete_Allowance(intMaxEmpId, strNature, strDatabaseType)
            End Using
            For Each dr As DataRow In CType(dgv.DataSource, DataTable).Select("alw_amount<>0")
                dr("alw_value") = dr("alw_amount")
                dsAlw.Tables("Master_info").Rows.Add(dr.ItemArray)
            Next
            Using objDevice As New TORMENEXDevice(G_ConString, 0, strDatabaseType)
                If Not objDevice.BulkInsert_tran(dsAlw.Tables("Master_info"), "emp_allowance_tra", "", strDatabaseType) Then Throw New Exception("Error during Save Process !")
            End Using
            Fill_Allowance(dgv, strTag, False)
            MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_AlwModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_AlwModify.Click
        Fill_Allowance(dgv_Earning, "FILL_EMPALW", True)
    End Sub

    Private Sub btn_AlwSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_AlwSave.Click
        Save_Allowance(dgv_Earning, "FILL_EMPALW", "E")
    End Sub

    Private Sub btn_DedModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_DedModify.Click
        Fill_Allowance(dgv_Deduction, "FILL_EMPDED", True)
    End Sub

    Private Sub btnDedSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDedSave.Click
        Save_Allowance(dgv_Deduction, "FILL_EMPDED", "D")
    End Sub
#End Region

#Region "Calendars"
    ''' <summary>
    ''' The month of dtMonth as frmAssignBatchSubjetcs shows a batch's: GetGridCalender strTag gives a row per
    ''' week, a column per day from Monday, and a day with a leave or shift reads day-name and is marked.
    ''' </summary>
    Private Sub Fill_Calender(ByVal dgv As CustomGridView.CustomGridView.CustomGridView, ByVal strTag As String, ByVal dtMonth As Date)
        Try
            Dim dtStart As New Date(dtMonth.Year, dtMonth.Month, 1)
            Using objMaster As New TORMENEXCommonMaster(G_ConString, strTag, strDatabaseType, intGlobalUserID)
                dgv.DataSource = objMaster.GetGridCalender(dtStart, dtStart.AddMonths(1).AddDays(-1), intMaxEmpId, strDatabaseType).Tables("GridCalender")
            End Using
            For Each strDay As String In {"Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday"}
                dgv.CreateTextBox(strDay, strDay, 103, True, True)
                dgv.Columns(strDay).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub Calender_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgv_LeaveCalender.CellFormatting, dgv_ShiftCalender.CellFormatting
        If e.Value IsNot Nothing AndAlso e.Value.ToString.Contains("-") Then e.CellStyle.BackColor = Color.LightGreen
    End Sub

    Private Sub dtp_CalenderMonth_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp_CalenderMonth.ValueChanged
        Fill_Calender(dgv_LeaveCalender, "LEAVE_CALENDER", dtp_CalenderMonth.Value)
    End Sub

    Private Sub btn_PreMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_PreMonth.Click
        dtp_CalenderMonth.Value = dtp_CalenderMonth.Value.AddMonths(-1)
    End Sub

    Private Sub btn_NextMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_NextMonth.Click
        dtp_CalenderMonth.Value = dtp_CalenderMonth.Value.AddMonths(1)
    End Sub

    ''' <summary>
    ''' The day of dtMonth's month in the calendar's current cell, or Nothing where the cell holds no day.
    ''' </summary>
    Private Function Calender_Day(ByVal dgv As CustomGridView.CustomGridView.CustomGridView, ByVal dtMonth As Date) As Date
        If dgv.CurrentCell Is Nothing OrElse Val(dgv.CurrentCell.Value & "") = 0 Then Return Nothing
        Return New Date(dtMonth.Year, dtMonth.Month, CInt(Val(dgv.CurrentCell.Value & "")))
    End Function

    ''' <summary>
    ''' Leave Entry for the employee, strEntry LEAVEFROM_EMP or ONDUTYFROM_EMP a new entry from the day chosen,
    ''' LEAVE_DELETE or OD_DELETE his entries, one deleted by its right-click; then his leaves and the calendar again.
    ''' </summary>
    Private Sub Leave_Entry(ByVal strEntry As String)
        Try
            Dim dtDay As Date = Calender_Day(dgv_LeaveCalender, dtp_CalenderMonth.Value)
            If dtDay = Nothing Then Exit Sub
            Dim objLeave As New frmLevEntry(IIf(strEntry.EndsWith("_DELETE"), "MODIFY", "NEW"), IIf(strEntry.StartsWith("LEAVE"), "Employee Leave Assignment", "Employee OD Assignment"),
                                            intMaxEmpId, Nothing, strEntry, dtDay, dtDay, strEmployeeName, Val(Get_Id(ddl_LeaveGroup).ToString), strDatabaseType)
            objLeave.ShowInTaskbar = False
            objLeave.ShowDialog()
            Fill_LeaveDetail()
            Fill_Calender(dgv_LeaveCalender, "LEAVE_CALENDER", dtp_CalenderMonth.Value)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub AssignShiftToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AssignShiftToolStripMenuItem.Click
        Leave_Entry("LEAVEFROM_EMP")
    End Sub

    Private Sub AssignOnDutyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AssignOnDutyToolStripMenuItem.Click
        Leave_Entry("ONDUTYFROM_EMP")
    End Sub

    Private Sub DeleteShiftToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteShiftToolStripMenuItem.Click
        Leave_Entry("LEAVE_DELETE")
    End Sub

    Private Sub DeleteODToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteODToolStripMenuItem.Click
        Leave_Entry("OD_DELETE")
    End Sub

    ''' <summary>
    ''' The shift clicked under Change Shift becomes the employee's shift on the day chosen, a day of his schedule:
    ''' SHIFT_SCHEDULE_UPDATE in each roster he is on that month (ROSTER_SCHEDULE), the one holding the day.
    ''' </summary>
    Private Sub ChangeShift_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim dtDay As Date = Calender_Day(dgv_ShiftCalender, dtp_ShiftMonth.Value)
            If dtDay = Nothing OrElse Not dgv_ShiftCalender.CurrentCell.Value.ToString.Contains("-") Then Exit Sub
            Dim dtRoster As DataTable
            Using objMaster As New TORMENEXCommonMaster(G_ConString, "ROSTER_SCHEDULE", strDatabaseType, intGlobalUserID)
                dtRoster = objMaster.GetMasterById(intMaxEmpId, dtDay, strDatabaseType).Tables("Master_info")
            End Using
            Using objMaster As New TORMENEXCommonMaster(G_ConString, "SHIFT_SCHEDULE_UPDATE", strDatabaseType, intGlobalUserID)
                For Each dr As DataRow In dtRoster.Rows
                    Dim dsShift As DataSet = objMaster.GetNewMasterDS()
                    dsShift.Tables("Master_info").Rows.Add(intMaxEmpId, dr("roster_id"), CType(sender, ToolStripItem).Tag, dtDay, dtDay)
                    objMaster.UpdateMaster(dsShift, strDatabaseType)
                Next
            End Using
            Fill_Calender(dgv_ShiftCalender, "SHIFT_CALENDER", dtp_ShiftMonth.Value)
            MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dtp_ShiftMonth_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp_ShiftMonth.ValueChanged
        Fill_Calender(dgv_ShiftCalender, "SHIFT_CALENDER", dtp_ShiftMonth.Value)
    End Sub

    Private Sub btn_ShiftMonthPre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ShiftMonthPre.Click
        dtp_ShiftMonth.Value = dtp_ShiftMonth.Value.AddMonths(-1)
    End Sub

    Private Sub btn_ShiftMonthNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ShiftMonthNext.Click
        dtp_ShiftMonth.Value = dtp_ShiftMonth.Value.AddMonths(1)
    End Sub

    ''' <summary>
    ''' Puts the employee on the roster chosen in Shift Roster, as the Shift Scheduler does, unless he has a
    ''' schedule on some day of its dates already.
    ''' </summary>
    Private Sub btn_Roster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Roster.Click
        Try
            If IsFieldFilled(ddl_ShiftRoster, ep, "Please select Shift Roster !", "Shift Roster is Required") = False Then Exit Sub
            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            Dim dtEmp As New DataTable
            dtEmp.Columns.Add("employee_id", GetType(Integer))
            dtEmp.Rows.Add(intMaxEmpId)
            CraeteStaticBulk_EmpTable(dtEmp, strDatabaseType)
            Using objMaster As New TORMENEXCommonMaster(G_ConString, "", strDatabaseType, intGlobalUserID)
                If objMaster.CheckRosterAssignment(CInt(Get_Id(ddl_ShiftRoster)), strstaticTable, strDatabaseType).Rows.Count > 0 Then
                    MessageBox.Show("Shift Already Assigned for this dates", "Shift Roster", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                objMaster.RosterAssignment(CInt(Get_Id(ddl_ShiftRoster)), strstaticTable, strDatabaseType)
            End Using
            Fill_Calender(dgv_ShiftCalender, "SHIFT_CALENDER", dtp_ShiftMonth.Value)
            MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "Pages and sections"
    ''' <summary>
    ''' The other pages are added after the employee's own or taken away; the page in front stays.
    ''' </summary>
    Private Sub Show_Tabs(ByVal blnAll As Boolean)
        For Each tb As TabPage In New TabPage() {tb_QualificationNExperience, tb_AlwDed, tb_Leave, tb_Shift}
            If Not blnAll Then
                tc_EmpDetails.TabPages.Remove(tb)
            ElseIf Not tc_EmpDetails.TabPages.Contains(tb) Then
                tc_EmpDetails.TabPages.Add(tb)
            End If
        Next
    End Sub

    Private Sub chk_AllTabs_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AllTabs.CheckedChanged
        Show_Tabs(chk_AllTabs.Checked)
    End Sub

    Private Sub chk_DateDetails_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_DateDetails.CheckedChanged
        pnl_Date.AutoSize = chk_DateDetails.Checked
        chk_DateDetails.Text = IIf(chk_DateDetails.Checked, "Date Details(-)", "Date Details(+)")
        ' Only one section stays open.
        If chk_DateDetails.Checked Then chk_GroupDtl.Checked = False
    End Sub

    Private Sub chk_GroupDtl_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_GroupDtl.CheckedChanged
        pnl_GroupDtl.AutoSize = chk_GroupDtl.Checked
        chk_GroupDtl.Text = IIf(chk_GroupDtl.Checked, "Group Details(-)", "Group Details(+)")
        If chk_GroupDtl.Checked Then chk_DateDetails.Checked = False
    End Sub

    Private Sub chk_SameAddress_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_SameAddress.CheckedChanged
        If Not chk_SameAddress.Checked Then Exit Sub
        txt_PerAdd1.Text = txt_ResAdd1.Text
        txt_PerAdd2.Text = txt_ResAdd2.Text
        txt_PerPincode.Text = txt_ResPincode.Text
        Set_Id(ddl_Country_Per, Get_Id(ddl_Country_Res))
        Set_Id(ddl_State_Per, Get_Id(ddl_State_Res))
        Set_Id(ddl_City_Per, Get_Id(ddl_City_Res))
    End Sub
#End Region

End Class
