Imports BCLEFM
''' <summary>
''' Creates, modifies or shows one shift (table shift_master) with its breaks (shiftbreak_dtl).
''' Times are kept on 1900-01-01, as the default shift is; a night shift ends on the next day, so
''' its end time is earlier than its start time.
''' </summary>
Public Class frmShift_Master
#Region "Variable Declaration"
    Private strCallType As String
    Private Dt_SelectedMaster As DataTable
    Private intMasterId As Integer
    Private strDatabaseType As String
    Private blnNew As Boolean
    Private blnEdit As Boolean
    ''' <summary>The breaks shown in dgv_Break, in the columns of the SHIFTBREAK data set.</summary>
    Private Dt_Break As DataTable
    Private Shared ReadOnly dtTimeBase As Date = #1/1/1900#
    ''' <summary>
    ''' WM_NCLBUTTONDOWN with HT_CAPTION makes a press on the header drag the borderless form.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Int32 = &HA1
    Public Const HT_CAPTION As Int32 = &H2
    Declare Auto Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
#End Region

    ''' <summary>
    ''' The list passes the selected row in Dt_Selected_Record for MODIFY and VIEW; the shift id is
    ''' read from it.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal Dt_Selected_Record As DataTable, ByVal intMst_Id As Integer, Optional ByVal strDbtype As String = "SQL")
        strCallType = CallType
        Dt_SelectedMaster = Dt_Selected_Record
        intMasterId = intMst_Id
        strDatabaseType = strDbtype
        InitializeComponent()
    End Sub

    Private Sub frmShift_Master_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Using objMaster As New TORMENEXCommonMaster(G_ConString, "SHIFTBREAK", strDatabaseType, 1)
                Dt_Break = objMaster.GetNewMasterDS().Tables("Master_info")
            End Using
            If strCallType.ToUpper = "NEW" Then
                blnNew = True
                intMasterId = LoadMaxID()
                dtp_ShiftStart.Value = Date.Today.AddHours(9)
                dtp_ShiftEnd.Value = Date.Today.AddHours(18)
                dtp_HalfDayEnd.Value = Date.Today.AddHours(13.5)
                dtp_ApplyMonth.Value = Date.Today
                txt_GraceBefore.Text = "0"
                txt_GraceAfter.Text = "0"
                txt_HalfDayMinWork.Text = "0"
            Else
                blnEdit = (strCallType.ToUpper = "MODIFY")
                Fill_Data()
            End If
            dtp_BreakStart.Value = Date.Today.AddHours(13)
            dtp_BreakEnd.Value = Date.Today.AddHours(13.5)
            Fill_BreakGrid()
            If strCallType.ToUpper = "VIEW" Then
                ModGeneral.Enable_False(Me)
                btn_Save.Enabled = False
                btn_AddBreak.Enabled = False
                btn_RemoveBreak.Enabled = False
            End If
            AddHandler Me.Paint, AddressOf BorderPaint
            txt_Name.Focus()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>The next shift id (the highest so far plus one).</summary>
    Private Function LoadMaxID() As Integer
        Using objMaster As New TORMENEXCommonMaster(G_ConString, "SHIFTMASTER", strDatabaseType, 1)
            Return objMaster.GetMaxMasterID(strDatabaseType)
        End Using
    End Function

    ''' <summary>Shows the shift of the selected list row and reads its breaks.</summary>
    Private Sub Fill_Data()
        If Dt_SelectedMaster Is Nothing OrElse Dt_SelectedMaster.DefaultView.Count = 0 Then Exit Sub
        Dim drRow As DataRowView = Dt_SelectedMaster.DefaultView(0)
        intMasterId = CInt(drRow("id"))
        txt_Name.Text = drRow("name").ToString.Trim
        txt_DispName.Text = drRow("disp_name").ToString.Trim
        dtp_ShiftStart.Value = Date.Today.Add(CDate(drRow("shift_start")).TimeOfDay)
        dtp_ShiftEnd.Value = Date.Today.Add(CDate(drRow("shift_end")).TimeOfDay)
        ' The list shows the status as "Night Shift" or "Day Shift".
        chk_NightShift.Checked = drRow("shift_status").ToString.Trim.ToUpper.StartsWith("N")
        dtp_HalfDayEnd.Value = Date.Today.Add(CDate(drRow("halfday_end")).TimeOfDay)
        txt_HalfDayMinWork.Text = drRow("halfday_minwork").ToString
        txt_GraceBefore.Text = drRow("grace_before").ToString
        txt_GraceAfter.Text = drRow("grace_after").ToString
        If Not IsDBNull(drRow("apply_month")) AndAlso CDate(drRow("apply_month")) > dtTimeBase Then
            dtp_ApplyMonth.Value = CDate(drRow("apply_month"))
        End If
        Using objMaster As New TORMENEXCommonMaster(G_ConString, "SHIFTBREAK", strDatabaseType, 1)
            For Each drBreak As DataRow In objMaster.GetMasterById(intMasterId, Nothing, strDatabaseType).Tables("Master_info").Rows
                Dt_Break.Rows.Add(DBNull.Value, intMasterId, drBreak("name"), drBreak("start_time"), drBreak("end_time"), drBreak("total_minute"), drBreak("applicable_month"))
            Next
        End Using
    End Sub

    Private Sub Fill_BreakGrid()
        dgv_Break.DataSource = Nothing
        dgv_Break.DataSource = Dt_Break
        dgv_Break.CreateTextBox("name", "Break Name", 180, True, True)
        dgv_Break.CreateDatePicker("start_time", "Start", 90, True, True, "HH:mm")
        dgv_Break.CreateDatePicker("end_time", "End", 90, True, True, "HH:mm")
        dgv_Break.CreateTextBox("Total_minute", "Minutes", 90, True, True)
        dgv_Break.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
    End Sub

#Region "Shift time rules"
    ''' <summary>A time of day as stored: on 1900-01-01.</summary>
    Private Shared Function StoredTime(ByVal dtValue As Date) As Date
        Return dtTimeBase.Add(dtValue.TimeOfDay)
    End Function

    ''' <summary>Minutes from the shift start to the time of day of dtValue, counted forward (0 to 1439).</summary>
    Private Function MinutesFromStart(ByVal dtValue As Date) As Integer
        Dim intMinutes As Integer = CInt(Math.Round(StoredTime(dtValue).Subtract(StoredTime(dtp_ShiftStart.Value)).TotalMinutes))
        Return (intMinutes + 1440) Mod 1440
    End Function

    ''' <summary>The length of the shift in minutes; a night shift runs past midnight.</summary>
    Private Function ShiftMinutes() As Integer
        Return MinutesFromStart(dtp_ShiftEnd.Value)
    End Function

    ''' <summary>
    ''' Empty when a break from dtStart to dtEnd lies inside the shift and ends after it starts,
    ''' else why not.
    ''' </summary>
    Private Function BreakError(ByVal dtStart As Date, ByVal dtEnd As Date) As String
        Dim intStart As Integer = MinutesFromStart(dtStart)
        Dim intEnd As Integer = MinutesFromStart(dtEnd)
        If intEnd <= intStart Then Return "Break End Time must be after its Start Time !"
        If intEnd > ShiftMinutes() Then Return "A Break must lie inside the Shift timing !"
        Return ""
    End Function
#End Region

#Region "Breaks"
    Private Sub btn_AddBreak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_AddBreak.Click
        Try
            If Not IsFieldFilled(txt_BreakName, ep, "Please Enter Break Name !", "Break Name is Required") Then Exit Sub
            Dim strError As String = BreakError(dtp_BreakStart.Value, dtp_BreakEnd.Value)
            If strError.Length > 0 Then
                MessageBox.Show(strError, "Invalid Break", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                dtp_BreakStart.Focus()
                Exit Sub
            End If
            Dt_Break.Rows.Add(DBNull.Value, intMasterId, txt_BreakName.Text.Trim, StoredTime(dtp_BreakStart.Value), StoredTime(dtp_BreakEnd.Value),
                              MinutesFromStart(dtp_BreakEnd.Value) - MinutesFromStart(dtp_BreakStart.Value), ApplyMonth())
            txt_BreakName.Clear()
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub btn_RemoveBreak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_RemoveBreak.Click
        If dgv_Break.CurrentRow Is Nothing Then Exit Sub
        Dt_Break.Rows.RemoveAt(dgv_Break.CurrentRow.Index)
    End Sub
#End Region

#Region "Save"
    ''' <summary>
    ''' True when the shift may be saved: a name and display name that no other shift has, an end
    ''' time that differs from the start time and is after it for a day shift (before it for a
    ''' night shift, which ends the next day), a half day end and breaks inside the shift, and a
    ''' half day work shorter than the shift. Each refusal is shown and focuses its field.
    ''' </summary>
    Public Function CheckControl() As Boolean
        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
        If Not IsFieldFilled(txt_Name, ep, "Please Enter Shift Name !", "Shift Name is Required") Then Return False
        If Not IsFieldFilled(txt_DispName, ep, "Please Enter Display Name !", "Display Name is Required") Then Return False
        Using objMaster As New TORMENEXCommonMaster(G_ConString, "SHIFTMASTER", strDatabaseType, 1)
            If objMaster.IsAlreadyMasterName(txt_Name.Text.Trim, intMasterId, 0, strDatabaseType) Then
                Return Refuse("Please Check Shift Name !", "Shift Name Already Exist", txt_Name)
            End If
            If objMaster.IsAlreadyMasterName(txt_DispName.Text.Trim, intMasterId, 1, strDatabaseType) Then
                Return Refuse("Please Check Display Name !", "Display Name Already Exist", txt_DispName)
            End If
        End Using
        Dim intStart As Integer = CInt(dtp_ShiftStart.Value.TimeOfDay.TotalMinutes)
        Dim intEnd As Integer = CInt(dtp_ShiftEnd.Value.TimeOfDay.TotalMinutes)
        If intEnd = intStart Then
            Return Refuse("Shift End Time can't be the same as its Start Time !", "Invalid Shift Timing", dtp_ShiftEnd)
        ElseIf intEnd < intStart And Not chk_NightShift.Checked Then
            Return Refuse("Shift End Time is before its Start Time. Tick Night Shift for a shift that ends the next day !", "Invalid Shift Timing", dtp_ShiftEnd)
        ElseIf intEnd > intStart And chk_NightShift.Checked Then
            Return Refuse("A Night Shift ends the next day: its End Time must be before its Start Time !", "Invalid Shift Timing", dtp_ShiftEnd)
        End If
        Dim intHalfDayEnd As Integer = MinutesFromStart(dtp_HalfDayEnd.Value)
        If intHalfDayEnd = 0 Or intHalfDayEnd >= ShiftMinutes() Then
            Return Refuse("Half Day End must fall inside the Shift timing !", "Invalid Half Day End", dtp_HalfDayEnd)
        End If
        If Val(txt_HalfDayMinWork.Text) >= ShiftMinutes() Then
            Return Refuse("Half Day Work must be shorter than the Shift !", "Invalid Half Day Work", txt_HalfDayMinWork)
        End If
        For Each drBreak As DataRow In Dt_Break.Rows
            If BreakError(CDate(drBreak("start_time")), CDate(drBreak("end_time"))).Length > 0 Then
                Return Refuse("Break " & drBreak("name").ToString & " does not lie inside the Shift timing !", "Invalid Break", dgv_Break)
            End If
        Next
        Return True
    End Function

    Private Shared Function Refuse(ByVal strMessage As String, ByVal strCaption As String, ByVal ctrlField As Control) As Boolean
        MessageBox.Show(strMessage, strCaption, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ctrlField.Focus()
        Return False
    End Function

    ''' <summary>The first day of the month the shift applies from.</summary>
    Private Function ApplyMonth() As Date
        Return New Date(dtp_ApplyMonth.Value.Year, dtp_ApplyMonth.Value.Month, 1)
    End Function

    ''' <summary>Adds (NEW) or updates (MODIFY) the shift row, then stores its breaks afresh.</summary>
    Private Function SaveShift() As Boolean
        Dim dtMonth As Date = ApplyMonth()
        Using objMaster As New TORMENEXCommonMaster(G_ConString, "SHIFTMASTER", strDatabaseType, 1)
            Dim objDataSet As DataSet = objMaster.GetNewMasterDS()
            Dim dr As DataRow = objDataSet.Tables("Master_info").NewRow
            If blnNew Then intMasterId = LoadMaxID()
            Dim intBreakMinutes As Integer = 0
            For Each drBreak As DataRow In Dt_Break.Rows
                intBreakMinutes += CInt(drBreak("Total_minute"))
            Next
            dr("id") = intMasterId
            dr("name") = txt_Name.Text.Trim
            dr("disp_name") = txt_DispName.Text.Trim
            dr("shift_start") = StoredTime(dtp_ShiftStart.Value)
            dr("shift_end") = StoredTime(dtp_ShiftEnd.Value)
            dr("shift_minute") = ShiftMinutes()
            ' As in the default shift, the expected work is the whole shift; breaks are taken off
            ' the worked time by the group rule that says so.
            dr("expected_minute") = ShiftMinutes()
            dr("totalbreak_no") = Dt_Break.Rows.Count
            dr("apply_month") = dtMonth
            dr("shift_status") = If(chk_NightShift.Checked, "N", "D")
            dr("halfday_end") = StoredTime(dtp_HalfDayEnd.Value)
            dr("halfday_minwork") = CInt(Val(txt_HalfDayMinWork.Text))
            dr("grace_before") = CInt(Val(txt_GraceBefore.Text))
            dr("grace_after") = CInt(Val(txt_GraceAfter.Text))
            objDataSet.Tables("Master_info").Rows.Add(dr)
            If blnNew Then
                If Not objMaster.AddMaster(objDataSet, strDatabaseType) Then Return False
            Else
                If Not objMaster.UpdateMaster(objDataSet, strDatabaseType) Then Return False
            End If
        End Using
        Using objBreak As New TORMENEXCommonMaster(G_ConString, "SHIFTBREAK", strDatabaseType, 1)
            objBreak.DeleteMaster(intMasterId, Nothing, 0, strDatabaseType)
            For Each drBreak As DataRow In Dt_Break.Rows
                Dim objDataSet As DataSet = objBreak.GetNewMasterDS()
                objDataSet.Tables("Master_info").Rows.Add(DBNull.Value, intMasterId, drBreak("name"), drBreak("start_time"), drBreak("end_time"), drBreak("Total_minute"), dtMonth)
                If Not objBreak.AddMaster(objDataSet, strDatabaseType) Then Return False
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
            If SaveShift() Then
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
