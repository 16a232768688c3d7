Imports BCLEFM

''' <summary>
''' Sets one field (department, shift, group…) to one value for all the employees ticked in the list,
''' which the branch and department filters narrow; each employee is updated through UpdateBulkEmployee.
''' </summary>
Public Class frm_BulkUpdateEmp
#Region "Variable Declaration"
    Private strCallType As String
    Private strHeaderName As String
    Private strDatabaseType As String
    Private Dt_Employee As DataTable
    ''' <summary>
    ''' Each field: the name shown, the employees column it sets, and where its values come from: the
    ''' master of that tag (with the field that names a row), a fixed list ("" and the values), or a
    ''' date typed dd/MM/yyyy ("DATE").
    ''' </summary>
    Private ReadOnly strFields(,) As String = {
        {"Company", "comp_id", "SCHOOL", "school_nm"}, {"Branch", "branch_id", "BRANCH", "name"},
        {"Department", "department_id", "DEPARTMENT", "name"}, {"Designation", "designation_id", "DESIGNATION", "name"},
        {"Grade", "grade_id", "GRADE", "name"}, {"Employee Group", "category_id", "EMPCATEGORY_COMBO", "name"},
        {"Shift Group", "shift_groupid", "SHIFTGROUP", "name"}, {"Default Shift", "shift_id", "SHIFTMASTER", "name"},
        {"Holiday Group", "holiday_group", "HOLIDAYGROUP", "group_name"}, {"Leave Group", "leave_group", "SELECT_LEAVEGROUP", "group_name"},
        {"Employment Type", "employment_type", "", "Permanent;Probation;Contract;Temporary"}, {"Gender", "gender", "", "Male;Female"},
        {"OT Applicable", "ot_alwd", "", "No;Yes"}, {"Auto Shift", "autoshift_alwd", "", "No;Yes"},
        {"Joining Date", "join_date", "DATE", ""}, {"Left Date", "left_date", "DATE", ""}}
    ''' <summary>
    ''' WM_NCLBUTTONDOWN with HT_CAPTION makes a press on the header drag the borderless form.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Int32 = &HA1
    Public Const HT_CAPTION As Int32 = &H2
    Declare Auto Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
#End Region

    Public Sub New(ByVal strCall As String, ByVal strHeaderNm As String, Optional ByVal strDbType As String = "SQL")
        strCallType = strCall
        strHeaderName = strHeaderNm
        strDatabaseType = strDbType
        InitializeComponent()
    End Sub

    Private Sub frm_BulkUpdateEmp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If strHeaderName <> "" Then
                Me.Text = strHeaderName
                lbl_Header.Text = strHeaderName
            End If
            ddl_Field.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
            For i As Integer = 0 To strFields.GetUpperBound(0)
                ddl_Field.Items.Add(New MTGCComboBoxItem(strFields(i, 0), "", "", ""))
            Next
            Fill_Filter(ddl_Branch, "BRANCH")
            Fill_Filter(ddl_Department, "DEPARTMENT")
            Fill_Employee()
            AddHandler Me.Paint, AddressOf BorderPaint
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A filter combo: "All", then the names of the master.
    ''' </summary>
    Private Sub Fill_Filter(ByVal ddl As CustomComboBox, ByVal strTag As String)
        ddl.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        ddl.Items.Add(New MTGCComboBoxItem("All", "", "", ""))
        Using objMaster As New TORMENEXCommonMaster(G_ConString, strTag, strDatabaseType, intGlobalUserID)
            For Each drMaster As DataRow In objMaster.GetMaster(0, strDatabaseType).Tables("Master_info").Rows
                ddl.Items.Add(New MTGCComboBoxItem(drMaster("name").ToString, "", "", ""))
            Next
        End Using
        ddl.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' The employees as the employee list shows them, none ticked.
    ''' </summary>
    Private Sub Fill_Employee()
        Using objMaster As New TORMENEXCommonMaster(G_ConString, "EMPMST", strDatabaseType, intGlobalUserID)
            Dt_Employee = objMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
        End Using
        Dt_Employee.Columns.Add("chk", GetType(Boolean)).DefaultValue = False
        For Each drEmp As DataRow In Dt_Employee.Rows
            drEmp("chk") = False
        Next
        dgv_Employee.DataSource = Dt_Employee.DefaultView
        dgv_Employee.CreateCheckBox("chk", "Select", 50, False, True, False, False)
        dgv_Employee.CreateTextBox("Employee Code", "Employee Code", 100, True, True)
        dgv_Employee.CreateTextBox("Employee Name", "Name", 150, True, True)
        dgv_Employee.CreateTextBox("Branch", "Branch", 100, True, True)
        dgv_Employee.CreateTextBox("Department", "Department", 100, True, True)
        dgv_Employee.CreateTextBox("Designation", "Designation", 100, True, True)
        dgv_Employee.CreateTextBox("Category", "Group", 100, True, True)
        dgv_Employee.CreateTextBox("Employment Type", "Employment Type", 110, True, True)
        dgv_Employee.CreateTextBox("Joining Date", "Joining Date", 90, True, True)
        dgv_Employee.CreateTextBox("Left Date", "Left Date", 90, True, True)
        Filter_Employee()
    End Sub

    Private Sub Filter_Employee()
        If Dt_Employee Is Nothing Then Exit Sub
        Dim strFilter As String = "employee_id>0"
        If ddl_Branch.SelectedIndex > 0 Then strFilter = strFilter & " and Branch='" & ddl_Branch.Text.Replace("'", "''") & "'"
        If ddl_Department.SelectedIndex > 0 Then strFilter = strFilter & " and Department='" & ddl_Department.Text.Replace("'", "''") & "'"
        Dt_Employee.DefaultView.RowFilter = strFilter
    End Sub

    Private Sub ddl_Filter_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_Branch.SelectedIndexChanged, ddl_Department.SelectedIndexChanged
        Filter_Employee()
    End Sub

    Private Sub chk_AllEmp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllEmp.CheckedChanged
        If Dt_Employee Is Nothing Then Exit Sub
        For Each drView As DataRowView In Dt_Employee.DefaultView
            drView.Row("chk") = chk_AllEmp.Checked
        Next
    End Sub

    ''' <summary>
    ''' The values the chosen field can take.
    ''' </summary>
    Private Sub ddl_Field_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_Field.SelectedIndexChanged
        Dim i As Integer = ddl_Field.SelectedIndex
        If i < 0 Then Exit Sub
        ddl_Value.SelectedIndex = -1
        ddl_Value.Items.Clear()
        ddl_Value.DropDownStyle = IIf(strFields(i, 2) = "DATE", CustomComboBox.CustomDropDownStyle.DropDown, CustomComboBox.CustomDropDownStyle.DropDownList)
        If strFields(i, 2) = "DATE" Then
            ddl_Value.Text = Date.Today.ToString("dd/MM/yyyy")
        ElseIf strFields(i, 2) = "" Then
            ddl_Value.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
            For Each strItem As String In strFields(i, 3).Split(";"c)
                ddl_Value.Items.Add(New MTGCComboBoxItem(strItem, "", "", ""))
            Next
        Else
            Using objMaster As New TORMENEXCommonMaster(G_ConString, strFields(i, 2), strDatabaseType, intGlobalUserID)
                ddl_Value.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                ddl_Value.SourceDataString = New String() {strFields(i, 3), "id"}
                ddl_Value.SourceDataTable = objMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
        End If
    End Sub

    Private Sub btn_Update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Update.Click
        Try
            Dim i As Integer = ddl_Field.SelectedIndex
            If i < 0 Then
                MessageBox.Show("Please select the Field to update", "Select Field", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Exit Sub
            End If
            Dim objValue As Object
            If strFields(i, 2) = "DATE" Then
                Dim dtValue As Date
                If Not Date.TryParseExact(ddl_Value.Text.Trim, "dd/MM/yyyy", Nothing, Globalization.DateTimeStyles.None, dtValue) Then
                    MessageBox.Show("Please enter the date as dd/MM/yyyy", "Invalid Date", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                objValue = dtValue
            ElseIf ddl_Value.SelectedItem Is Nothing Then
                MessageBox.Show("Please select the New Value", "Select Value", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Exit Sub
            ElseIf strFields(i, 2) = "" Then
                objValue = ddl_Value.SelectedItem.Col1
            Else
                objValue = ddl_Value.SelectedItem.Col2
            End If
            dgv_Employee.EndEdit()
            Dim drSelected() As DataRow = Dt_Employee.Select("chk=True and (" & Dt_Employee.DefaultView.RowFilter & ")")
            If drSelected.Length = 0 Then
                MessageBox.Show("Please select at least one Employee", "Select Employee", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Exit Sub
            End If
            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            Using objMaster As New TORMENEXCommonMaster(G_ConString, "EMPMST", strDatabaseType, intGlobalUserID)
                For Each drEmp As DataRow In drSelected
                    objMaster.UpdateBulkEmployee(drEmp("employee_id"), strFields(i, 1), objValue, "", "", strDatabaseType)
                Next
            End Using
            MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
            chk_AllEmp.Checked = False
            Fill_Employee()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The form has no border of its own, so a one-pixel blue frame is drawn inside its edges.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Using borderPen As New Pen(Color.Blue)
            e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End Using
    End Sub

    Private Sub pnl_Header_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown, lbl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
End Class
