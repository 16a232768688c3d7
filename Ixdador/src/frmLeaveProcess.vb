Imports BCLEFM

''' <summary>
''' Credits a leave group's leaves to the employees ticked in the list, for the leave year that starts on
''' Apply From (their balances in emp_leave). Called with LEAVEGROUP (Apply of the leave group's view) it
''' applies the group to its employees who have taken no leave yet (SP_ApplyLeaveGroup); with LEAVE_ENTRY
''' (Leave Process of the Leave Entry list) it opens the new year for the group's assigned employees,
''' carrying forward what the group's rules allow (SP_LeaveCarryForward).
''' </summary>
Public Class frmLeaveProcess
#Region "Variable Declaration"
    Private strCallType As String
    Private strCompanyName As String
    Private strBranchName As String
    Private strDepartmentName As String
    Private strDesignationName As String
    Private strLeaveGroup As String
    Private date_Applicable As Date
    Private date_ApplyFrom As Date
    Private strDatabaseType As String
    Private intLeaveGroup As Integer
    Private Dt_Employee As DataTable
    ''' <summary>
    ''' WM_NCLBUTTONDOWN with HT_CAPTION makes a press on the header drag the borderless form.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Int32 = &HA1
    Public Const HT_CAPTION As Int32 = &H2
    Declare Auto Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
#End Region

    Public Sub New(ByVal strCall As String, ByVal strCompany As String, ByVal strBranch As String, ByVal strDepartment As String, ByVal strDesignation As String, ByVal strGroupName As String, ByVal dt_Applicable As Date, ByVal dt_ApplyFrom As Date, Optional ByVal strDbType As String = "SQL")
        strCallType = strCall
        strCompanyName = strCompany
        strBranchName = strBranch
        strDepartmentName = strDepartment
        strDesignationName = strDesignation
        strLeaveGroup = strGroupName
        date_Applicable = dt_Applicable
        date_ApplyFrom = dt_ApplyFrom
        strDatabaseType = strDbType
        InitializeComponent()
    End Sub

    Private Sub frmLeaveProcess_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            lbl_GroupName.Text = strLeaveGroup
            dtp_ApplyFrom.Value = date_ApplyFrom
            Using objMaster As New TORMENEXCommonMaster(G_ConString, "SELECT_LEAVEGROUP", strDatabaseType, intGlobalUserID)
                Dim drGroup() As DataRow = objMaster.GetMaster(0, strDatabaseType).Tables("Master_info").Select("group_name='" & strLeaveGroup.Replace("'", "''") & "'")
                If drGroup.Length > 0 Then intLeaveGroup = drGroup(0)("id")
            End Using
            Fill_Employee()
            AddHandler Me.Paint, AddressOf BorderPaint
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the employees to process, narrowed to the company, branch, department and designation
    ''' the caller chose ("All" for any), every one ticked.
    ''' </summary>
    Private Sub Fill_Employee()
        Dim dtSource As DataTable
        Dim strCode As String = "employee_code", strName As String = "Employee_Name"
        Dim strFilter As String = "employee_id>0"
        If strCallType.ToUpper = "LEAVEGROUP" Then
            Using objMaster As New TORMENEXCommonMaster(G_ConString, "LEAVEGROUP", strDatabaseType, intGlobalUserID)
                dtSource = objMaster.GetMasterById(intLeaveGroup, date_Applicable, strDatabaseType).Tables("Master_info")
            End Using
        Else
            ' The year opened is carried forward from the one before it: its holders are processed.
            Using objMaster As New TORMENEXCommonMaster(G_ConString, "LEAVE_ENTRY_GROUP", strDatabaseType, intGlobalUserID)
                dtSource = objMaster.GetMasterById(intLeaveGroup, date_Applicable.AddYears(-1), strDatabaseType).Tables("Master_info")
            End Using
            strCode = "Employee Code"
            strName = "Employee Name"
            strFilter = strFilter & " and assigned=1 and [Left Date]='01/01/1900'"
        End If
        If strCompanyName <> "" And strCompanyName.ToUpper <> "ALL" Then
            Using objMaster As New TORMENEXCommonMaster(G_ConString, "SCHOOL", strDatabaseType, intGlobalUserID)
                Dim drCompany() As DataRow = objMaster.GetMaster(0, strDatabaseType).Tables("Master_info").Select("school_nm='" & strCompanyName.Replace("'", "''") & "'")
                strFilter = strFilter & " and comp_id=" & IIf(drCompany.Length > 0, drCompany(0)("id"), 0).ToString
            End Using
        End If
        For Each strPair() As String In {New String() {"Branch", strBranchName}, New String() {"Department", strDepartmentName}, New String() {"Designation", strDesignationName}}
            If strPair(1) <> "" And strPair(1).ToUpper <> "ALL" Then strFilter = strFilter & " and " & strPair(0) & "='" & strPair(1).Replace("'", "''") & "'"
        Next

        Dt_Employee = New DataTable
        Dt_Employee.Columns.Add("chk", GetType(Boolean))
        Dt_Employee.Columns.Add("employee_id", GetType(Integer))
        Dt_Employee.Columns.Add("employee_code", GetType(String))
        Dt_Employee.Columns.Add("employee_name", GetType(String))
        Dt_Employee.Columns.Add("branch", GetType(String))
        Dt_Employee.Columns.Add("department", GetType(String))
        For Each drEmp As DataRow In dtSource.Select(strFilter)
            Dt_Employee.Rows.Add(True, drEmp("employee_id"), drEmp(strCode), drEmp(strName), drEmp("Branch"), drEmp("Department"))
        Next
        dgv_Employee.DataSource = Dt_Employee
        dgv_Employee.CreateCheckBox("chk", "Select", 50, False, True, False, False)
        dgv_Employee.CreateTextBox("employee_id", "employee_id", 0, True, False)
        dgv_Employee.CreateTextBox("employee_code", "Employee Code", 100, True, True)
        dgv_Employee.CreateTextBox("employee_name", "Employee Name", 170, True, True)
        dgv_Employee.CreateTextBox("branch", "Branch", 110, True, True)
        dgv_Employee.CreateTextBox("department", "Department", 110, True, True)
        chk_AllEmp.Checked = True
    End Sub

    Private Sub chk_AllEmp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllEmp.CheckedChanged
        If Dt_Employee Is Nothing Then Exit Sub
        For Each drEmp As DataRow In Dt_Employee.Rows
            drEmp("chk") = chk_AllEmp.Checked
        Next
    End Sub

    ''' <summary>
    ''' Processes each ticked employee for the leave year from Apply From to the day before its
    ''' anniversary.
    ''' </summary>
    Private Sub btn_Process_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Process.Click
        Try
            dgv_Employee.EndEdit()
            Dim drSelected() As DataRow = Dt_Employee.Select("chk=True")
            If drSelected.Length = 0 Then
                MessageBox.Show("Please select at least one Employee", "Select Employee", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Exit Sub
            End If
            Dim dtStart As Date = dtp_ApplyFrom.Value.Date
            Using objMaster As New TORMENEXCommonMaster(G_ConString, IIf(strCallType.ToUpper = "LEAVEGROUP", "LEAVEGROUP", "LEAVEPROCESS"), strDatabaseType, intGlobalUserID)
                For Each drEmp As DataRow In drSelected
                    objMaster.DML_Punch(drEmp("employee_id").ToString, dtStart, dtStart.AddYears(1).AddDays(-1), strDatabaseType, intLeaveGroup)
                Next
            End Using
            MessageBox.Show("Leave processed for " & drSelected.Length & " employee(s)", "Leave Process", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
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
