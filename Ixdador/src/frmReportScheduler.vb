''' <summary>
''' Sets which reports of a report group the scheduler sends (Report_Group_Tra).
''' </summary>
Public Class frmReportScheduler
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

    Private Sub frmReportScheduler_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ddl_Scheduler.Items.AddRange(New Object() {"Daily", "Weekly", "Monthly", "Yearly"})
            ddl_Scheduler.SelectedIndex = 0
            Fill_Groups()
            Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "REPORTCONFIGTRA", strDatabaseType, 1)
                Dt_Report = objMaster.Execute_AutoReportCaller(0, Date.Today, "reportmaster", "", strDatabaseType).Tables(0)
                Dt_Report.Columns.Add("chk", GetType(Integer)).DefaultValue = 0
                For Each dr As DataRow In Dt_Report.Rows
                    dr("chk") = 0
                Next
                If strCallType.ToUpper <> "NEW" Then
                    For Each drSet As DataRow In objMaster.Execute_AutoReportCaller(intMasterId, Date.Today, "reportgrouptra", "ALL", strDatabaseType).Tables(0).Rows
                        For Each dr As DataRow In Dt_Report.Select("report_id=" & drSet("report_id").ToString)
                            dr("chk") = 1
                        Next
                        ddl_Scheduler.SelectedIndex = If(drSet("weekly").ToString = "1", 1, If(drSet("monthly").ToString = "1", 2, If(drSet("yearly").ToString = "1", 3, 0)))
                    Next
                End If
            End Using
            dgv_Report.CreateCheckBox("chk", "", 40, False, True, False, False)
            dgv_Report.CreateTextBox("report_name", "Report", 300, True, True)
            dgv_Report.CreateTextBox("header", "Kind", 150, True, True)
            dgv_Report.DataSource = Dt_Report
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
    Private Dt_Report As DataTable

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
    ''' Saves the ticked reports of the group, each sent as often as chosen (a weekly one on the day of the
    ''' week it is saved); a group's reports are configured once, then modified.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            dgv_Report.EndEdit()
            Me.BindingContext(Dt_Report).EndCurrentEdit()
            Dim drGroup As DataRow = GroupRow()
            Dim drReports() As DataRow = Dt_Report.Select("chk=1")
            If drGroup Is Nothing Or drReports.Length = 0 Then
                MessageBox.Show("Please select a Report Group and its Reports !", "Report is Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            Dim intGroupId As Integer = CInt(drGroup("id"))
            Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "REPORTCONFIGTRA", strDatabaseType, 1)
                If strCallType.ToUpper = "NEW" AndAlso objMaster.Execute_AutoReportCaller(intGroupId, Date.Today, "reportgrouptra", "ALL", strDatabaseType).Tables(0).Rows.Count > 0 Then
                    MessageBox.Show("The Reports of this Report Group are configured already, please modify them !", "Report Group Already Exist", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                Dim enmMessage As MessageBoxMessage = If(strCallType.ToUpper = "NEW", MessageBoxMessage.Save, MessageBoxMessage.Update)
                Dim enmCaption As Caption = If(strCallType.ToUpper = "NEW", Caption.Save, Caption.Update)
                If MessageBox.Show(ConfirmationMessage(enmMessage), GetCaption(enmCaption), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
                objMaster.DeleteMaster(intGroupId, Nothing, 0, strDatabaseType)
                For Each drReport As DataRow In drReports
                    Dim objDataSet As New DataSet
                    Dim dt As DataTable = objDataSet.Tables.Add("Master_info")
                    For Each strCol As String In {"report_groupid", "name", "shortname", "report_id", "daily", "weekly", "monthly", "yearly", "weekdayno", "filterby", "caller", "tag_type"}
                        dt.Columns.Add(strCol, If(strCol = "name" Or strCol = "shortname" Or strCol = "filterby" Or strCol = "tag_type", GetType(String), GetType(Integer)))
                    Next
                    dt.Rows.Add(intGroupId, drGroup("name"), drGroup("shortname"), drReport("report_id"), If(ddl_Scheduler.SelectedIndex = 0, 1, 0), If(ddl_Scheduler.SelectedIndex = 1, 1, 0),
                                If(ddl_Scheduler.SelectedIndex = 2, 1, 0), If(ddl_Scheduler.SelectedIndex = 3, 1, 0), Weekday(Date.Today), "", drReport("caller_id"), "REPORT")
                    objMaster.AddMaster(objDataSet, strDatabaseType)
                Next
                MessageBox.Show(ResultMessage(enmMessage), GetCaption(enmCaption), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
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
