Imports BCLEFM
''' <summary>
''' Creates, modifies or shows one shift roster (roster_master) and its day-by-day pattern (roster_tra):
''' for an employee group and a shift group, every day from the start date to the end date gets a
''' shift of the group in turn (the next one each day, week or month, by the pattern type), and
''' the weekly offs are marked: day_status 1001 (WO-I) on the first weekly off, 1002 (WO-II) on
''' the second weekly off of the weeks listed in on_days (all weeks when empty), 0 on working days;
''' work_status is the day's "Full Day" or "Half Day".
''' </summary>
Public Class frmRoster_Master
#Region "Variable Declaration"
    Private strCallType As String
    Private Dt_SelectedMaster As DataTable
    Private intMasterId As Integer
    Private strDatabaseType As String
    Private blnNew As Boolean
    ''' <summary>The roster's days as they will be saved, with the shift name and status shown.</summary>
    Private Dt_Days As DataTable
    Private Shared ReadOnly strPatterns As String() = {"Daily", "Weekly", "Monthly"}
    ''' <summary>
    ''' WM_NCLBUTTONDOWN with HT_CAPTION makes a press on the header drag the borderless form.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Int32 = &HA1
    Public Const HT_CAPTION As Int32 = &H2
    Declare Auto Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
#End Region

    ''' <summary>
    ''' The list passes the selected row in Dt_Selected_Record for MODIFY and VIEW; the roster id is
    ''' read from it.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal Dt_Selected_Record As DataTable, ByVal intMst_Id As Integer, Optional ByVal strDbtype As String = "SQL")
        strCallType = CallType
        Dt_SelectedMaster = Dt_Selected_Record
        intMasterId = intMst_Id
        strDatabaseType = strDbtype
        InitializeComponent()
    End Sub

    Private Sub frmRoster_Master_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Fill_Combo()
            If strCallType.ToUpper = "NEW" Then
                blnNew = True
                intMasterId = LoadMaxID()
                dtp_StartDate.Value = Date.Today
                dtp_EndDate.Value = Date.Today.AddMonths(1).AddDays(-1)
                ddl_Pattern.SelectedValue = "Weekly"
                ddl_FirstWeeklyOff.SelectedValue = "Sunday"
                ddl_SecondWeeklyOff.SelectedValue = "None"
                ddl_DayStatus.SelectedValue = "Full Day"
            Else
                Fill_Data()
                ' UpdateMaster keeps the weekly offs the roster was made with.
                ddl_FirstWeeklyOff.Enabled = False
                ddl_SecondWeeklyOff.Enabled = False
                Show_Days()
            End If
            If strCallType.ToUpper = "VIEW" Then
                ModGeneral.Enable_False(Me)
                btn_Save.Enabled = False
            End If
            AddHandler Me.Paint, AddressOf BorderPaint
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Function LoadMaxID() As Integer
        Using objMaster As New TORMENEXCommonMaster(G_ConString, "ROSTERMASTER", strDatabaseType, 1)
            Return objMaster.GetMaxMasterID(strDatabaseType)
        End Using
    End Function

    Private Shared Sub Fill_List(ByVal ddl As CustomComboBox, ByVal strItems As String())
        ddl.Items.Clear()
        ddl.LoadingType = CustomComboBox.CaricamentoCombo.DatiPassatiDallUtente
        ddl.Items.AddRange(strItems.Select(Function(s) New MTGCComboBoxItem(s, "", "", "")).ToArray())
    End Sub

    ''' <summary>Employee groups, shift groups (those with shifts), pattern types, weekdays and day statuses.</summary>
    Private Sub Fill_Combo()
        Using objMaster As New TORMENEXCommonMaster(G_ConString, "EMPCATEGORY_COMBO", strDatabaseType, intGlobalUserID)
            ddl_Category.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddl_Category.SourceDataString = New String() {"name", "id"}
            ddl_Category.SourceDataTable = objMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
        End Using
        Using objMaster As New TORMENEXCommonMaster(G_ConString, "SHIFTGROUP", strDatabaseType, 1)
            ddl_ShiftGroup.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddl_ShiftGroup.SourceDataString = New String() {"name", "id"}
            ddl_ShiftGroup.SourceDataTable = objMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
        End Using
        Fill_List(ddl_Pattern, strPatterns)
        Dim strDays As String() = {"None"}.Concat([Enum].GetNames(GetType(DayOfWeek))).ToArray()
        Fill_List(ddl_FirstWeeklyOff, strDays)
        Fill_List(ddl_SecondWeeklyOff, strDays)
        Fill_List(ddl_DayStatus, {"Full Day", "Half Day"})
    End Sub

    ''' <summary>Shows the roster of the selected list row.</summary>
    Private Sub Fill_Data()
        If Dt_SelectedMaster Is Nothing OrElse Dt_SelectedMaster.DefaultView.Count = 0 Then Exit Sub
        Dim drRow As DataRowView = Dt_SelectedMaster.DefaultView(0)
        intMasterId = CInt(drRow("id"))
        txt_Name.Text = drRow("name").ToString.Trim
        ddl_Category.SelectedValue = drRow("category_name").ToString
        ddl_ShiftGroup.SelectedValue = drRow("shift_grp_name").ToString
        ddl_Pattern.SelectedValue = drRow("pattern_type").ToString
        dtp_StartDate.Value = CDate(drRow("start_date"))
        dtp_EndDate.Value = CDate(drRow("end_date"))
        ddl_FirstWeeklyOff.SelectedValue = If(drRow("first_weekly_off").ToString = "", "None", drRow("first_weekly_off").ToString)
        ddl_SecondWeeklyOff.SelectedValue = If(drRow("second_weekly_off").ToString = "", "None", drRow("second_weekly_off").ToString)
        txt_OnDays.Text = drRow("on_days").ToString
        ddl_DayStatus.SelectedValue = If(drRow("days_status").ToString = "", "Full Day", drRow("days_status").ToString)
    End Sub

#Region "Roster days"
    ''' <summary>The week numbers of txt_OnDays (1 to 5); Nothing when the text is not such a list.</summary>
    Private Function OnWeeks() As List(Of Integer)
        Dim lstWeeks As New List(Of Integer)
        For Each strWeek As String In txt_OnDays.Text.Split(","c)
            If strWeek.Trim = "" Then Continue For
            Dim intWeek As Integer
            If Not Integer.TryParse(strWeek.Trim, intWeek) OrElse intWeek < 1 OrElse intWeek > 5 Then Return Nothing
            lstWeeks.Add(intWeek)
        Next
        Return lstWeeks
    End Function

    ''' <summary>The shifts of the chosen shift group, in id order.</summary>
    Private Function GroupShifts() As DataRow()
        If ddl_ShiftGroup.SelectedItem Is Nothing Then Return New DataRow() {}
        Using objMaster As New TORMENEXCommonMaster(G_ConString, "SHIFTGROUPDTL", strDatabaseType, 1)
            Return objMaster.GetMasterById(CInt(ddl_ShiftGroup.SelectedItem.Col2), #1/1/1900#, strDatabaseType).Tables("Master_info").Select("chk=1", "id")
        End Using
    End Function

    ''' <summary>
    ''' One row per day from the start date to the end date (the columns of ROSTERDETAILS, with
    ''' the shift name and the day's status to show): the shifts of the group take turns, a new
    ''' one each day, week or month from the start date as the pattern type says.
    ''' </summary>
    Private Function Build_Days() As DataTable
        Dim dtDays As DataTable
        Using objMaster As New TORMENEXCommonMaster(G_ConString, "ROSTERDETAILS", strDatabaseType, 1)
            dtDays = objMaster.GetNewMasterDS().Tables("Master_info")
        End Using
        dtDays.Columns.Add("day_name")
        dtDays.Columns.Add("shift_name")
        dtDays.Columns.Add("status")
        Dim drShifts As DataRow() = GroupShifts()
        Dim lstWeeks As List(Of Integer) = OnWeeks()
        If drShifts.Length = 0 Or lstWeeks Is Nothing Then Return dtDays
        Dim dtStart As Date = dtp_StartDate.Value.Date
        Dim dtDay As Date = dtStart
        While dtDay <= dtp_EndDate.Value.Date
            Dim intTurn As Integer
            Select Case ddl_Pattern.SelectedValue
                Case "Daily" : intTurn = CInt((dtDay - dtStart).TotalDays)
                Case "Monthly" : intTurn = (dtDay.Year * 12 + dtDay.Month) - (dtStart.Year * 12 + dtStart.Month)
                Case Else : intTurn = CInt((dtDay - dtStart).TotalDays) \ 7
            End Select
            Dim drShift As DataRow = drShifts(intTurn Mod drShifts.Length)
            Dim strDay As String = dtDay.DayOfWeek.ToString
            Dim intDayStatus As Integer = 0
            Dim strWork As String = "Full Day"
            Dim strStatus As String = "Working"
            If strDay = ddl_FirstWeeklyOff.SelectedValue Then
                intDayStatus = 1001
                strStatus = "Weekly Off-I"
            ElseIf strDay = ddl_SecondWeeklyOff.SelectedValue AndAlso (lstWeeks.Count = 0 OrElse lstWeeks.Contains((dtDay.Day - 1) \ 7 + 1)) Then
                intDayStatus = 1002
                strWork = ddl_DayStatus.SelectedValue
                strStatus = "Weekly Off-II (" & strWork & ")"
            End If
            dtDays.Rows.Add(DBNull.Value, drShift("id"), intMasterId, dtDay, intDayStatus, strWork, strDay, drShift("name"), strStatus)
            dtDay = dtDay.AddDays(1)
        End While
        Return dtDays
    End Function

    Private Sub Show_Days()
        Dt_Days = Build_Days()
        dgv_Roster.DataSource = Nothing
        dgv_Roster.DataSource = Dt_Days
        dgv_Roster.CreateDatePicker("month_date", "Date", 90, True, True, "dd/MM/yyyy")
        dgv_Roster.CreateTextBox("day_name", "Day", 90, True, True)
        dgv_Roster.CreateTextBox("shift_name", "Shift", 150, True, True)
        dgv_Roster.CreateTextBox("status", "Status", 150, True, True)
        dgv_Roster.Columns("status").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
    End Sub

    Private Sub btn_ShowDays_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ShowDays.Click
        Try
            Show_Days()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "Save"
    ''' <summary>
    ''' True when the roster has a name no other roster has, an employee group, a shift group with
    ''' shifts, a pattern type, an end date not before its start date, two different weekly offs
    ''' and week numbers 1 to 5 for the second one; a roster already assigned to employees is not
    ''' modified.
    ''' </summary>
    Public Function CheckControl() As Boolean
        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
        If Not IsFieldFilled(txt_Name, ep, "Please Enter Roster Name !", "Roster Name is Required") Then Return False
        Using objMaster As New TORMENEXCommonMaster(G_ConString, "ROSTERMASTER", strDatabaseType, 1)
            If objMaster.IsAlreadyMasterName(txt_Name.Text.Trim, intMasterId, 0, strDatabaseType) Then
                Return Refuse("Please Check Roster Name !", "Roster Name Already Exist", txt_Name)
            End If
        End Using
        If ddl_Category.SelectedIndex < 0 Then Return Refuse("Please select Employee Group !", "Employee Group is Required", ddl_Category)
        If ddl_ShiftGroup.SelectedIndex < 0 Then Return Refuse("Please select Shift Group !", "Shift Group is Required", ddl_ShiftGroup)
        If ddl_Pattern.SelectedIndex < 0 Then Return Refuse("Please select Shift Pattern Type !", "Pattern Type is Required", ddl_Pattern)
        If dtp_EndDate.Value.Date < dtp_StartDate.Value.Date Then
            Return Refuse("End Date can't be before Start Date !", "Invalid Date", dtp_EndDate)
        End If
        If ddl_FirstWeeklyOff.SelectedValue <> "None" And ddl_FirstWeeklyOff.SelectedValue = ddl_SecondWeeklyOff.SelectedValue Then
            Return Refuse("First and Second Weekly Off can't be the same day !", "Invalid Weekly Off", ddl_SecondWeeklyOff)
        End If
        If OnWeeks() Is Nothing Then
            Return Refuse("Second Weekly No lists the weeks of the month (1 to 5), e.g. 2,4 !", "Invalid Second Weekly No", txt_OnDays)
        End If
        If GroupShifts().Length = 0 Then Return Refuse("The Shift Group has no Shift !", "Shift not found", ddl_ShiftGroup)
        If Not blnNew Then
            Using objMaster As New TORMENEXCommonMaster(G_ConString, "ROSTER_SCHEDULE_EXIST", strDatabaseType, 1)
                If objMaster.IsAlreadyMasterName("", intMasterId, 0, strDatabaseType) Then
                    Return Refuse("This Roster is assigned to employees. Remove them from it in the Shift Scheduler first !", "Roster in Use", txt_Name)
                End If
            End Using
        End If
        Return True
    End Function

    Private Shared Function Refuse(ByVal strMessage As String, ByVal strCaption As String, ByVal ctrlField As Control) As Boolean
        MessageBox.Show(strMessage, strCaption, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ctrlField.Focus()
        Return False
    End Function

    ''' <summary>Adds (NEW) or updates (MODIFY) the roster, then stores its days afresh.</summary>
    Private Function SaveRoster() As Boolean
        If blnNew Then intMasterId = LoadMaxID()
        Dim dtDays As DataTable = Build_Days()
        Using objMaster As New TORMENEXCommonMaster(G_ConString, "ROSTERMASTER", strDatabaseType, 1)
            Dim objDataSet As DataSet = objMaster.GetNewMasterDS()
            objDataSet.Tables("Master_info").Rows.Add(intMasterId, txt_Name.Text.Trim, CInt(ddl_Category.SelectedItem.Col2), CInt(ddl_ShiftGroup.SelectedItem.Col2),
                                                      ddl_Pattern.SelectedValue, dtp_StartDate.Value.Date, dtp_EndDate.Value.Date, ddl_FirstWeeklyOff.SelectedValue,
                                                      ddl_SecondWeeklyOff.SelectedValue, txt_OnDays.Text.Trim, ddl_DayStatus.SelectedValue)
            If blnNew Then
                If Not objMaster.AddMaster(objDataSet, strDatabaseType) Then Return False
            Else
                If Not objMaster.UpdateMaster(objDataSet, strDatabaseType) Then Return False
            End If
        End Using
        Using objDetail As New TORMENEXCommonMaster(G_ConString, "ROSTERDETAILS", strDatabaseType, 1)
            objDetail.DeleteMaster(intMasterId, Nothing, 0, strDatabaseType)
            For Each drDay As DataRow In dtDays.Rows
                Dim objDataSet As DataSet = objDetail.GetNewMasterDS()
                objDataSet.Tables("Master_info").Rows.Add(DBNull.Value, drDay("shift_id"), intMasterId, drDay("month_date"), drDay("day_status"), drDay("work_status"))
                If Not objDetail.AddMaster(objDataSet, strDatabaseType) Then Return False
            Next
        End Using
        Return True
    End Function

    Public Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            If Not CheckControl() Then Exit Sub
            Dim enmMessage As MessageBoxMessage = If(blnNew, MessageBoxMessage.Save, MessageBoxMessage.Update)
            Dim enmCaption As Caption = If(blnNew, Caption.Save, Caption.Update)
            If MessageBox.Show(ConfirmationMessage(enmMessage), GetCaption(enmCaption), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            If SaveRoster() Then
                MessageBox.Show(ResultMessage(enmMessage), GetCaption(enmCaption), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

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
