Imports BCLEFM
''' <summary>
''' Creates, modifies or shows one employee group (category_master / category_master_tra): weekly offs
''' and the attendance rules of its employees (category_rules).
''' </summary>
Public Class frm_CategoryMaster
#Region "Variable Declaration"
    Private strCallType As String
    Private strFormName As String
    Private strNewText As String
    Private intMasterId As Integer
    Private Dt_SelectedMaster As DataTable
    Private strDatabaseType As String
    Private blnNew, blnEdit As Boolean
    Private Dt_Rules_List As New DataTable
    Private Dt_Weekly_Off As New DataTable
    ''' <summary>
    ''' WM_NCLBUTTONDOWN with HT_CAPTION makes a press on the header drag the borderless form.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Int32 = &HA1
    Public Const HT_CAPTION As Int32 = &H2
    Declare Auto Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
#End Region

    Public Sub New(ByVal CallType As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal strDbtype As String = "SQL")
        strCallType = CallType
        strFormName = frmHeaderName
        intMasterId = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record
        strNewText = strAddText
        strDatabaseType = strDbtype
        InitializeComponent()
    End Sub

    Private Sub frm_CategoryMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If strFormName <> "" Then
                Me.Text = strFormName
                lbl_Header.Text = strFormName
            End If
            Fill_WeeklyOff_Combo(ddl_FirstWeeklyOff)
            Fill_WeeklyOff_Combo(ddl_SecondWeeklyOff)
            Fill_Weekly_OffGrid()
            If strCallType.ToUpper = "NEW" Then
                blnNew = True
                Clear_Control(Me)
                intMasterId = LoadMaxID()
                txt_Name.Text = strNewText
                dtp_ApplicableDate.Value = Now.Date
                dtp_StartDay.Value = #1/1/1900#
                ' Index 0 is Sunday and index 7 None.
                ddl_FirstWeeklyOff.SelectedIndex = 0
                ddl_SecondWeeklyOff.SelectedIndex = 7
            Else
                blnEdit = (strCallType.ToUpper = "MODIFY")
                Fill_Data()
            End If
            Fill_Rules()
            If strCallType.ToUpper = "VIEW" Then
                ModGeneral.Enable_False(Me)
                btn_Save.Enabled = False
                dgv_Rules.ReadOnly = True
                dgv_WeeklyII_Status.ReadOnly = True
            End If
            AddHandler Me.Paint, AddressOf BorderPaint
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>The days of the week, then None (index 7).</summary>
    Private Sub Fill_WeeklyOff_Combo(ByVal ddl As CustomComboBox)
        ddl.SelectedIndex = -1
        ddl.Items.Clear()
        ddl.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        For Each strDay As String In {"Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "None"}
            ddl.Items.Add(New MTGCComboBoxItem(strDay, "", "", ""))
        Next
    End Sub

    Private Sub Select_Day(ByVal ddl As CustomComboBox, ByVal strDay As String)
        For intItem As Integer = 0 To ddl.Items.Count - 1
            If ddl.Items(intItem).ToString.ToUpper = strDay.Trim.ToUpper Then ddl.SelectedIndex = intItem
        Next
    End Sub

    ''' <summary>
    ''' Weeks 1 to 5 and Last (stored as weekday_no 100) on which the second weekly off falls, each
    ''' as a full, half or quarter day.
    ''' </summary>
    Private Sub Fill_Weekly_OffGrid()
        Dt_Weekly_Off = New DataTable
        Dt_Weekly_Off.Columns.Add("chk", GetType(Integer))
        Dt_Weekly_Off.Columns.Add("week_no")
        Dt_Weekly_Off.Columns.Add("day_status")
        For Each strWeek As String In {"1", "2", "3", "4", "5", "Last"}
            Dt_Weekly_Off.Rows.Add(0, strWeek, "Full Day")
        Next
        Dim ArrDay_Status As New ArrayList From {"Full Day", "Half Day", "Qtr Day"}
        dgv_WeeklyII_Status.DataSource = Dt_Weekly_Off
        dgv_WeeklyII_Status.CreateCheckBox("chk", "Select", 50, False, True)
        dgv_WeeklyII_Status.CreateTextBox("week_no", "Week", 60, True, True)
        dgv_WeeklyII_Status.CreateCombo("day_status", "Status", ArrDay_Status, 100, False, True)
        dgv_WeeklyII_Status.Columns("day_status").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
    End Sub

    Private Sub Fill_Data()
        If Dt_SelectedMaster Is Nothing OrElse Dt_SelectedMaster.Rows.Count = 0 Then Exit Sub
        Dim dr As DataRow = Dt_SelectedMaster.Rows(0)
        txt_Name.Text = dr("name").ToString.Trim
        dtp_ApplicableDate.Value = CDate(dr("applicable_date"))
        dtp_StartDay.Value = CDate(dr("att_start_date"))
        txt_Remarks.Text = dr("remarks").ToString.Trim
        Select_Day(ddl_FirstWeeklyOff, dr("first_weekly_off").ToString)
        Select_Day(ddl_SecondWeeklyOff, dr("second_weekly_off").ToString)
        ' The weeks stored for the group under its applicable date.
        Dim Dt_WO_II As DataTable
        Using objCommon As New TORMENEXCommonMaster(G_ConString, "WO_II", strDatabaseType, 1)
            Dt_WO_II = objCommon.GetMasterById(intMasterId, dtp_ApplicableDate.Value.Date, strDatabaseType).Tables("Master_info")
        End Using
        For Each drWeek As DataRow In Dt_WO_II.Rows
            For Each drRow As DataRow In Dt_Weekly_Off.Rows
                If drRow("week_no").ToString.ToUpper = drWeek("week_no").ToString.Trim.ToUpper Then
                    drRow("chk") = 1
                    drRow("day_status") = drWeek("day_status").ToString
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Every rule of category_rules, ticked with its value where the group applies it. A rule whose
    ''' text asks for no number keeps no numeric value; only the two "Deduct" rules take a Deduct As.
    ''' </summary>
    Private Sub Fill_Rules()
        Using objCommon As New TORMENEXCommonMaster(G_ConString, "CATEGORY_ID", strDatabaseType, 1)
            Dt_Rules_List = objCommon.GetMasterById(intMasterId, Nothing, strDatabaseType).Tables("Master_info")
        End Using
        Dim Arr As New ArrayList From {"", "Full Day", "Half Day", "Absent", "Leave"}
        dgv_Rules.DataSource = Dt_Rules_List
        dgv_Rules.CreateTextBox("id", "id", 0, True, False)
        dgv_Rules.CreateTextBox("disp_pos", "Rule No.", 60, True, True)
        dgv_Rules.CreateTextBox("rule_id", "rule_id", 0, True, False)
        dgv_Rules.CreateCheckBox("applied", "Select", 50, False, True, False, False)
        dgv_Rules.CreateTextBox("rule_name", "Rule Name", 110, True, True)
        dgv_Rules.CreateTextBox("time_value", "Numeric", 60, False, True)
        dgv_Rules.CreateCombo("deduct_value", "Deduct As", Arr, 90, False, True)
        dgv_Rules.Columns("rule_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        For intRow As Integer = 0 To dgv_Rules.Rows.Count - 1
            Dim intRuleId As Integer = CInt(Val(dgv_Rules.Item("rule_id", intRow).Value.ToString))
            If Array.IndexOf({2, 3, 7, 19, 20, 21, 25, 26, 27}, intRuleId) >= 0 Then
                dgv_Rules.Item("time_value", intRow).ReadOnly = True
                dgv_Rules.Item("time_value", intRow).Style.BackColor = Color.LightGray
            End If
            If intRuleId <> 15 And intRuleId <> 16 Then
                dgv_Rules.Item("deduct_value", intRow).ReadOnly = True
                dgv_Rules.Item("deduct_value", intRow).Style.BackColor = Color.LightGray
            End If
        Next
        For Each col As DataGridViewColumn In dgv_Rules.Columns
            col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub

    ''' <summary>
    ''' If GetMaxMasterID throws, the message is shown and 0 is returned.
    ''' </summary>
    Public Function LoadMaxID() As Integer
        Using objCommon As New TORMENEXCommonMaster(G_ConString, "CATEGORY", strDatabaseType, 1)
            Try
                Return objCommon.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function

    ''' <summary>
    ''' The name is required and new among the groups, the two weekly offs differ (unless None), and a
    ''' second weekly off needs at least one week ticked.
    ''' </summary>
    Public Function CheckControl() As Boolean
        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
        If Not IsFieldFilled(txt_Name, ep, "Please Enter Group Name !", "Group Name is Required") Then Return False
        Using objCommon As New TORMENEXCommonMaster(G_ConString, "CATEGORY", strDatabaseType, 1)
            If objCommon.IsAlreadyMasterName(txt_Name.Text.Trim, intMasterId, 0, strDatabaseType) Then
                MessageBox.Show("Please Check Group Name, Already Exist !", "Duplicate Group Name   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_Name.Focus()
                Return False
            End If
        End Using
        If ddl_FirstWeeklyOff.SelectedIndex <> 7 And ddl_FirstWeeklyOff.SelectedIndex = ddl_SecondWeeklyOff.SelectedIndex Then
            MessageBox.Show("Please Check Weekly Off !", "Both Weekly off are same", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ddl_FirstWeeklyOff.Focus()
            Return False
        End If
        dgv_WeeklyII_Status.EndEdit()
        Me.BindingContext(Dt_Weekly_Off).EndCurrentEdit()
        If ddl_SecondWeeklyOff.SelectedIndex <> 7 AndAlso Dt_Weekly_Off.Select("chk=1").Length = 0 Then
            MessageBox.Show("Please Select second weekly off !", "Select ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            dgv_WeeklyII_Status.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' One row per rule for category_master (the group's history, by applicable date) and
    ''' category_master_tra (the group as it stands), in the tables' column order.
    ''' </summary>
    Private Function Rules_Table() As DataTable
        dgv_Rules.EndEdit()
        Me.BindingContext(Dt_Rules_List).EndCurrentEdit()
        Dim Dt As New DataTable
        For Each strCol As String In {"sno", "id", "name", "applicable_date", "rule_id", "disp_pos", "applied", "rule_name", "time_value", "deduct_value", "remarks", "first_weekly_off", "second_weekly_off", "att_start_date"}
            Dt.Columns.Add(strCol)
        Next
        For Each strCol As String In {"sno", "id", "rule_id", "disp_pos", "applied", "time_value"}
            Dt.Columns(strCol).DataType = GetType(Integer)
        Next
        Dt.Columns("applicable_date").DataType = GetType(Date)
        Dt.Columns("att_start_date").DataType = GetType(Date)
        ' The serial numbers follow the highest in category_master, which holds every row the group
        ' tables were given.
        Dim intSno As Integer
        Using objCommon As New TORMENEXCommonMaster(G_ConString, "CATEGORY_SNO", strDatabaseType, 1)
            intSno = objCommon.GetMaxMasterID(strDatabaseType)
        End Using
        For Each drRule As DataRow In Dt_Rules_List.Rows
            Dim blnApplied As Boolean = drRule("applied").ToString = "1" Or drRule("applied").ToString = "True"
            Dt.Rows.Add(intSno, intMasterId, txt_Name.Text.Trim, dtp_ApplicableDate.Value.Date, drRule("rule_id"), drRule("disp_pos"),
                        If(blnApplied, 1, 0), drRule("rule_name"), If(blnApplied, Val(drRule("time_value").ToString), 0),
                        If(blnApplied, drRule("deduct_value").ToString, ""), txt_Remarks.Text.Trim, ddl_FirstWeeklyOff.Text,
                        ddl_SecondWeeklyOff.Text, New Date(1900, 1, dtp_StartDay.Value.Day))
            intSno += 1
        Next
        Return Dt
    End Function

    ''' <summary>
    ''' Replaces the group as it stands and its history row set of this applicable date, then its
    ''' second weekly offs of that date.
    ''' </summary>
    Private Function SaveCategory() As Boolean
        Try
            If blnNew Then intMasterId = LoadMaxID()
            Dim dtApplicable As Date = dtp_ApplicableDate.Value.Date
            Using objCommon As New TORMENEXCommonMaster(G_ConString, "WO_II", strDatabaseType, 1)
                objCommon.DeleteMaster(intMasterId, dtApplicable, 0, strDatabaseType)
            End Using
            Using objCommon As New TORMENEXCommonMaster(G_ConString, "CATEGORY", strDatabaseType, 1)
                objCommon.DeleteMaster(intMasterId, dtApplicable, 0, strDatabaseType)
            End Using
            Dim Dt As DataTable = Rules_Table()
            Using objDevice As New TORMENEXDevice(G_ConString, 0, strDatabaseType)
                If Not objDevice.BulkInsert_tran(Dt, "category_master", "", strDatabaseType) Then Throw New Exception("Insert Employee Group Failed")
                If Not objDevice.BulkInsert_tran(Dt, "category_master_tra", "", strDatabaseType) Then Throw New Exception("Insert Employee Group Failed")
            End Using
            If ddl_SecondWeeklyOff.SelectedIndex <> 7 Then
                For Each drWeek As DataRow In Dt_Weekly_Off.Select("chk=1")
                    Using objCommon As New TORMENEXCommonMaster(G_ConString, "WO_II", strDatabaseType, 1)
                        Dim ds As DataSet = objCommon.GetNewMasterDS()
                        Dim drNew As DataRow = ds.Tables("Master_info").NewRow
                        drNew("date_apply") = dtApplicable
                        drNew("category_id") = intMasterId
                        drNew("weeklyoff_status") = "Second"
                        drNew("day_status") = drWeek("day_status").ToString
                        drNew("weekday_no") = If(drWeek("week_no").ToString = "Last", 100, CInt(drWeek("week_no")))
                        ds.Tables("Master_info").Rows.Add(drNew)
                        If Not objCommon.AddMaster(ds, strDatabaseType) Then Throw New Exception("Insert Second Weekly Master Failed")
                    End Using
                Next
            End If
            Transaction_log(intMasterId, strCallType, m_Variable.strBtnName, Me.Name, "Success", "", Dt, Dt_SelectedMaster, Nothing, strDatabaseType)
            Return True
        Catch ex As Exception
            ShowErrorMessage(ex)
            Transaction_log(intMasterId, strCallType, m_Variable.strBtnName, Me.Name, "Failed", ex.Message, Nothing, Nothing, Nothing, strDatabaseType)
        End Try
        Return False
    End Function

    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            If Not CheckControl() Then Exit Sub
            Dim enmMessage As MessageBoxMessage = If(blnNew, MessageBoxMessage.Save, MessageBoxMessage.Update)
            Dim enmCaption As Caption = If(blnNew, Caption.Save, Caption.Update)
            If MessageBox.Show(ConfirmationMessage(enmMessage), GetCaption(enmCaption), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            If SaveCategory() Then
                MessageBox.Show(ResultMessage(enmMessage), GetCaption(enmCaption), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>A first weekly off of None leaves no second one.</summary>
    Private Sub ddl_FirstWeeklyOff_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_FirstWeeklyOff.SelectedIndexChanged
        If (blnNew Or blnEdit) And ddl_FirstWeeklyOff.SelectedIndex = 7 Then ddl_SecondWeeklyOff.SelectedIndex = 7
    End Sub

    ''' <summary>Without a second weekly off no week is ticked.</summary>
    Private Sub ddl_SecondWeeklyOff_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_SecondWeeklyOff.SelectedIndexChanged
        dgv_WeeklyII_Status.Enabled = (ddl_SecondWeeklyOff.SelectedIndex <> 7)
        If ddl_SecondWeeklyOff.SelectedIndex = 7 Then
            For Each drRow As DataRow In Dt_Weekly_Off.Rows
                drRow("chk") = 0
            Next
        End If
    End Sub

    ''' <summary>Bad cell values are kept from the grid's own error dialog.</summary>
    Private Sub dgv_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles dgv_Rules.DataError, dgv_WeeklyII_Status.DataError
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
