''' <summary>
''' Assigns the employees who receive a report group by the scheduler (ReportGroupEmpRelation).
''' </summary>
Public Class frmReportGroupApplied
#Region "Variable Declaration"
    Private strCallType As String
    Private intMasterId As Integer
    Private Dt_SelectedMaster As DataTable
    Private strDatabaseType As String
    ''' <summary>
    ''' WM_NCLBUTTONDOWN with HT_CAPTION makes a press on the header drag the borderless form.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Int32 = &HA1
    Public Const HT_CAPTION As Int32 = &H2
    Declare Auto Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
#End Region

    Public Sub New(ByVal CallType As String, ByVal intMst_Id As Integer, ByVal Dt_Selected_Record As DataTable, Optional ByVal strDbtype As String = "SQL")
        strCallType = CallType
        intMasterId = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record
        strDatabaseType = strDbtype
        InitializeComponent()
    End Sub

    Private Sub frmReportGroupApplied_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Fill_Groups()
            Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "EMPLOYEE", strDatabaseType, 1)
                Dt_Employee = objMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            If strCallType.ToUpper <> "NEW" Then
                Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "REPORTGROUPEMP_ID", strDatabaseType, 1)
                    For Each drSet As DataRow In objMaster.GetMaster(intMasterId, strDatabaseType).Tables("Master_info").Rows
                        For Each dr As DataRow In Dt_Employee.Select("employee_id=" & drSet("emp_id").ToString)
                            dr("chk") = 1
                        Next
                    Next
                End Using
            End If
            dgv_Employee.CreateCheckBox("chk", "", 40, False, True, False, False)
            dgv_Employee.CreateTextBox("Employee Code", "Employee Code", 110, True, True)
            dgv_Employee.CreateTextBox("Employee Name", "Employee Name", 180, True, True)
            dgv_Employee.CreateTextBox("Email", "Email", 180, True, True)
            dgv_Employee.DataSource = Dt_Employee
            If strCallType.ToUpper = "VIEW" Then
                ModGeneral.Enable_False(Me)
                btn_Save.Enabled = False
            End If
            AddHandler Me.Paint, AddressOf BorderPaint
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Dt_Group As DataTable
    Private Dt_Employee As DataTable

    ''' <summary>
    ''' The report groups to choose from; in Modify and View the one of the list's row, fixed.
    ''' </summary>
    Private Sub Fill_Groups()
        Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "REPORTGROUPCONFIG", strDatabaseType, 1)
            Dt_Group = objMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
        End Using
        ddl_ReportGroup.Items.Clear()
        ddl_ReportGroup.LoadingType = CustomComboBox.CaricamentoCombo.DaDatasource
        ddl_ReportGroup.SourceDataString = New String(1) {"name", "id"}
        ddl_ReportGroup.SourceDataTable = Dt_Group
        If strCallType.ToUpper <> "NEW" Then
            Dim dr() As DataRow = Dt_Group.Select("id=" & intMasterId)
            If dr.Length > 0 Then ddl_ReportGroup.SelectedIndex = Array.IndexOf(Dt_Group.Rows.Cast(Of DataRow)().ToArray(), dr(0))
            ddl_ReportGroup.Enabled = False
        ElseIf ddl_ReportGroup.Items.Count > 0 Then
            ddl_ReportGroup.SelectedIndex = 0
        End If
    End Sub

    Private Function GroupRow() As DataRow
        Dim dr() As DataRow = Dt_Group.Select("name='" & ddl_ReportGroup.Text.Replace("'", "''") & "'")
        If dr.Length = 0 Then Return Nothing
        Return dr(0)
    End Function

    ''' <summary>
    ''' Saves the ticked employees as those who get the group's reports by e-mail, so each needs an address;
    ''' a group's employees are configured once, then modified.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            dgv_Employee.EndEdit()
            Me.BindingContext(Dt_Employee).EndCurrentEdit()
            Dim drGroup As DataRow = GroupRow()
            Dim drEmps() As DataRow = Dt_Employee.Select("chk=1")
            If drGroup Is Nothing Or drEmps.Length = 0 Then
                MessageBox.Show("Please select a Report Group and its Employees !", "Employee is Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            For Each dr As DataRow In drEmps
                If dr("Email").ToString.Trim = "" Then
                    MessageBox.Show("Please provide Email address for employee " & dr("Employee Name").ToString, "Require", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            Next
            Dim intGroupId As Integer = CInt(drGroup("id"))
            Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "REPORTGROUPEMP_ID", strDatabaseType, 1)
                If strCallType.ToUpper = "NEW" AndAlso objMaster.GetMaster(intGroupId, strDatabaseType).Tables("Master_info").Rows.Count > 0 Then
                    MessageBox.Show("The Employees of this Report Group are configured already, please modify them !", "Report Group Already Exist", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End Using
            Dim enmMessage As MessageBoxMessage = If(strCallType.ToUpper = "NEW", MessageBoxMessage.Save, MessageBoxMessage.Update)
            Dim enmCaption As Caption = If(strCallType.ToUpper = "NEW", Caption.Save, Caption.Update)
            If MessageBox.Show(ConfirmationMessage(enmMessage), GetCaption(enmCaption), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            Dim intSno As Integer
            Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "REPGROUP_SNO", strDatabaseType, 1)
                intSno = objMaster.GetMaxMasterID(strDatabaseType)
            End Using
            Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "REPORTGROUPEMP", strDatabaseType, 1)
                objMaster.DeleteMaster(intGroupId, Nothing, 0, strDatabaseType)
                For Each drEmp As DataRow In drEmps
                    Dim objDataSet As New DataSet
                    Dim dt As DataTable = objDataSet.Tables.Add("Master_info")
                    dt.Columns.Add("sno", GetType(Integer))
                    dt.Columns.Add("id", GetType(Integer))
                    dt.Columns.Add("name")
                    dt.Columns.Add("shortname")
                    dt.Columns.Add("emp_id", GetType(Integer))
                    dt.Rows.Add(intSno, intGroupId, drGroup("name"), drGroup("shortname"), drEmp("employee_id"))
                    intSno += 1
                    objMaster.AddMaster(objDataSet, strDatabaseType)
                Next
            End Using
            MessageBox.Show(ResultMessage(enmMessage), GetCaption(enmCaption), MessageBoxButtons.OK, MessageBoxIcon.Information)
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
