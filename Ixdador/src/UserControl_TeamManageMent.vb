''' <summary>
''' Team Management: the employees whose leave, on duty or attendance each approver of Approver Master
''' approves (tbl_team, App_id the approver's login id).
''' </summary>
Public Class UserControl_TeamManageMent
    Private strFrmTag As String
    Private strFrmHdr As String
    Private dt_Approver As New DataTable
    Private dt_Team As DataTable
    Private strDatabaseType As String = "SQL"

    Public Sub New(ByVal FormTag As String, ByVal FormHeader As String)
        strFrmTag = FormTag.ToUpper
        strFrmHdr = FormHeader
        InitializeComponent()
        lblFrmHeader.Text = FormHeader
    End Sub

    Private Sub UserControl_TeamManageMent_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Dock = DockStyle.Fill
            ' The approvers of Approver Master.
            Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "APPROVER", strDatabaseType, intGlobalUserID)
                dt_Approver = objMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            ddl_Approver.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddl_Approver.SourceDataString = New String(0) {"UserName"}
            ddl_Approver.SourceDataTable = dt_Approver
            If dt_Approver.Rows.Count > 0 Then ddl_Approver.SelectedIndex = 0
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>The approver chosen (its login id), 0 for none.</summary>
    Private Function ApproverId() As Integer
        Dim rows() As DataRow = dt_Approver.Select("UserName='" & ddl_Approver.Text.Replace("'", "''") & "'")
        Return If(rows.Length > 0, CInt(rows(0)("emp_userid")), 0)
    End Function

    ''' <summary>
    ''' The live employees, ticked where they are in the chosen approver's team; the team each other
    ''' employee is in shows beside it.
    ''' </summary>
    Private Sub ddl_Approver_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_Approver.SelectedIndexChanged
        Try
            Dim intApprover As Integer = ApproverId()
            If intApprover = 0 Then Exit Sub
            Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "TEAM_MEMBER_INFO", strDatabaseType, intGlobalUserID)
                dt_Team = objMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            dt_Team.Columns.Add("chk", GetType(Integer))
            dt_Team.Columns.Add("Team")
            For Each row As DataRow In dt_Team.Rows
                row("chk") = If(CInt(row("Approvel_Id")) = intApprover, 1, 0)
                Dim rowsApp() As DataRow = dt_Approver.Select("emp_userid=" & CInt(row("Approvel_Id")))
                row("Team") = If(rowsApp.Length > 0, rowsApp(0)("UserName").ToString, "")
            Next
            dgvMain.DataSource = Nothing
            dgvMain.AutoGenerateColumns = False
            dgvMain.Columns.Clear()
            dgvMain.DataSource = dt_Team
            dgvMain.CreateCheckBox("chk", "", 40, False, True, False, False)
            dgvMain.CreateTextBox("Employee_Code", "Employee Code", 110, True, True)
            dgvMain.CreateTextBox("Employee_Name", "Employee Name", 200, True, True)
            dgvMain.CreateTextBox("Branch", "Branch", 130, True, True)
            dgvMain.CreateTextBox("Department", "Department", 130, True, True)
            dgvMain.CreateTextBox("Designation", "Designation", 130, True, True)
            dgvMain.CreateTextBox("Team", "Team of", 120, True, True)
            dgvMain.CreateTextBox("employee_id", "employee_id", 0, True, False)
            dgvMain.Columns("Employee_Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            lbl_TotalRecord.Text = dgvMain.RowCount
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>Shows only the employees whose code or name holds the text typed.</summary>
    Private Sub txt_Search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        If dt_Team Is Nothing Then Exit Sub
        Dim strText As String = EscapeLikeValue(txt_Search.Text.Replace("'", "''"))
        dt_Team.DefaultView.RowFilter = "Employee_Code like '%" & strText & "%' or Employee_Name like '%" & strText & "%'"
        lbl_TotalRecord.Text = dgvMain.RowCount
    End Sub

    ''' <summary>The ticked employees become the chosen approver's team.</summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            Dim intApprover As Integer = ApproverId()
            If intApprover = 0 Then
                MessageBox.Show("Please Select Approver !", "Approver is Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ddl_Approver.Focus()
                Exit Sub
            End If
            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            dgvMain.EndEdit()
            Me.BindingContext(dt_Team).EndCurrentEdit()
            Dim strTagType As String = Microsoft.VisualBasic.Left(dt_Approver.Select("emp_userid=" & intApprover)(0)("ApprovelType").ToString, 1)
            Using objUser As New BCLEFM.TORMENEXUser(G_ConString, strDatabaseType)
                objUser.SaveTeam(intApprover, strTagType, dt_Team.Select("chk=1").Select(Function(r) CInt(r("employee_id"))).ToList(), strDatabaseType)
            End Using
            MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
            ddl_Approver_SelectedIndexChanged(sender, e)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        Reset_MenuVariable(True)
        myStartupForm.MYHOme()
    End Sub
End Class
