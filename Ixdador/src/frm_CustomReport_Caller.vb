''' <summary>
''' Picks a report template (tbl_ReportTemplate), the employees and the period of a custom report.
''' </summary>
Public Class frm_CustomReport_Caller
#Region "Variable Declaration"
    Private strDatabaseType As String
    ''' <summary>
    ''' WM_NCLBUTTONDOWN with HT_CAPTION makes a press on the header drag the borderless form.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Int32 = &HA1
    Public Const HT_CAPTION As Int32 = &H2
    Declare Auto Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    Private Dt_Template As DataTable
    Private Dt_EmpList As DataTable
#End Region

    Public Sub New(Optional ByVal strDbType As String = "SQL")
        strDatabaseType = strDbType
        InitializeComponent()
    End Sub

    Private Sub frm_CustomReport_Caller_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Report Template saves templates of report type Employee, whose columns are View_Employees'.
            Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "REPORT_TEMPLATE", strDatabaseType, intGlobalUserID)
                Dt_Template = objMaster.GetMasterByName("Employee", 0, 0, strDatabaseType).Tables("Master_info")
            End Using
            ddl_Template.Items.Clear()
            For Each drTemplate As DataRow In Dt_Template.Rows
                ddl_Template.Items.Add(drTemplate("name").ToString)
            Next
            If ddl_Template.Items.Count > 0 Then ddl_Template.SelectedIndex = 0
            dtp_From.Value = New Date(Now.Year, Now.Month, 1)
            dtp_Till.Value = Now.Date
            Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "REP_EMP_LIST", strDatabaseType, intGlobalUserID)
                Dt_EmpList = objMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            dgv_EmpList.DataSource = Dt_EmpList
            dgv_EmpList.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_EmpList.CreateTextBox("Employee Code", "Employee Code", 100, True, True)
            dgv_EmpList.CreateTextBox("Employee Name", "Employee Name", 200, True, True)
            dgv_EmpList.CreateTextBox("Card No", "Card No", 80, True, True)
            dgv_EmpList.Columns("Employee Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            chk_AllEmp.Checked = True
            AddHandler Me.Paint, AddressOf BorderPaint
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub chk_AllEmp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AllEmp.CheckedChanged
        If Dt_EmpList Is Nothing Then Exit Sub
        For Each drEmp As DataRow In Dt_EmpList.Rows
            drEmp("chk") = If(chk_AllEmp.Checked, 1, 0)
        Next
    End Sub

    ''' <summary>
    ''' Prints the chosen template's columns, in its order, for the ticked employees on the rolls in the period
    ''' (the Employee Information report, caller 7), under the template's header and sub-header; no template, no
    ''' employee or a From date after the Till date is refused.
    ''' </summary>
    Private Sub btn_Generate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Generate.Click
        Try
            If ddl_Template.SelectedIndex < 0 Then
                MessageBox.Show("Please Select Template...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            If dtp_From.Value.Date > dtp_Till.Value.Date Then
                MessageBox.Show("From Date can't be greater than Till Date", "Invalid Period Selection", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            dgv_EmpList.CommitEdit(DataGridViewDataErrorContexts.Commit)
            Dim dtSelected As DataTable = Dt_EmpList.Clone
            For Each drEmp As DataRow In Dt_EmpList.Select("chk=1")
                Dim dtLeft As Date = CDate(drEmp("left_date"))
                If CDate(drEmp("join_date")).Date <= dtp_Till.Value.Date And (dtLeft.Year = 1900 Or dtLeft.Date >= dtp_From.Value.Date) Then dtSelected.ImportRow(drEmp)
            Next
            If dtSelected.Rows.Count = 0 Then
                MessageBox.Show("Please Select Employee...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            CraeteStaticBulk_EmpTable(dtSelected.DefaultView.ToTable(String.Empty, False, "employee_id"), strDatabaseType)
            Dim drTemplate As DataRow = Dt_Template.Rows(ddl_Template.SelectedIndex)
            ' Employee Code heads every employee's lines already, so it is not one of the columns listed.
            Dim lstFields As New List(Of String)
            Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "REPORT_TEMPLATE_TRA", strDatabaseType, intGlobalUserID)
                For Each drField As DataRow In objMaster.GetMasterById(CInt(drTemplate("id")), Nothing, strDatabaseType).Tables("Master_info").Select("", "sno")
                    If drField("FieldName").ToString <> "Employee Code" Then lstFields.Add("[" & drField("FieldName").ToString & "]")
                Next
            End Using
            If lstFields.Count = 0 Then
                MessageBox.Show("Please Select Template...", "Require", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            Using frm As New frmReportsViewer(7, strstaticTable, dtp_From.Value.Date, dtp_Till.Value.Date, "", "", drTemplate("Subheader").ToString, drTemplate("Header").ToString, String.Join(",", lstFields.ToArray), "", "", Nothing, "", strDatabaseType)
                frm.ShowDialog()
            End Using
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
