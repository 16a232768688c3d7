Imports BCLEFM
''' <summary>
''' Creates, modifies or shows one shift group (emp_common_master, tag SHIFTGROUP) and the shifts assigned
''' to it from a month on (grp_master_assign, tag SHIFTGROUPDTL): the shifts a roster of the group
''' rotates through.
''' </summary>
Public Class frmGroup_Assignment
#Region "Variable Declaration"
    Private strCallType As String
    Private Dt_SelectedMaster As DataTable
    Private intMasterId As Integer
    Private strFormName As String
    Private strDatabaseType As String
    Private blnNew As Boolean
    ''' <summary>Every shift, chk 1 for those of this group (SHIFTGROUPDTL).</summary>
    Private Dt_Shift As DataTable
    ''' <summary>
    ''' WM_NCLBUTTONDOWN with HT_CAPTION makes a press on the header drag the borderless form.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Int32 = &HA1
    Public Const HT_CAPTION As Int32 = &H2
    Declare Auto Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
#End Region

    ''' <summary>
    ''' The list passes the selected row in Dt_Selected_Record for MODIFY and VIEW; the group id is
    ''' read from it.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal Dt_Selected_Record As DataTable, ByVal intMst_Id As Integer, ByVal frmHeaderName As String, Optional ByVal strDbtype As String = "SQL")
        strCallType = CallType
        Dt_SelectedMaster = Dt_Selected_Record
        intMasterId = intMst_Id
        strFormName = frmHeaderName
        strDatabaseType = strDbtype
        InitializeComponent()
    End Sub

    Private Sub frmGroup_Assignment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If strFormName <> "" Then
                Me.Text = strFormName
                lbl_Header.Text = strFormName
            End If
            If strCallType.ToUpper = "NEW" Then
                blnNew = True
                intMasterId = LoadMaxID()
                dtp_ApplicableMonth.Value = Date.Today
            ElseIf Dt_SelectedMaster IsNot Nothing AndAlso Dt_SelectedMaster.DefaultView.Count > 0 Then
                Dim drRow As DataRowView = Dt_SelectedMaster.DefaultView(0)
                intMasterId = CInt(drRow("id"))
                txt_Name.Text = drRow("name").ToString.Trim
                txt_DispName.Text = drRow("disp_name").ToString.Trim
                If Not IsDBNull(drRow("applicable_month")) Then dtp_ApplicableMonth.Value = CDate(drRow("applicable_month"))
            End If
            Fill_ShiftGrid()
            If strCallType.ToUpper = "VIEW" Then
                ModGeneral.Enable_False(Me)
                dgv_Shift.ReadOnly = True
                btn_Save.Enabled = False
            End If
            AddHandler Me.Paint, AddressOf BorderPaint
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>The next id of emp_common_master for a new group.</summary>
    Private Function LoadMaxID() As Integer
        Using objMaster As New TORMENEXCommonMaster(G_ConString, "SHIFTGROUP", strDatabaseType, 1)
            Return objMaster.GetMaxMasterID(strDatabaseType)
        End Using
    End Function

    ''' <summary>Lists every shift, ticked when it belongs to this group.</summary>
    Private Sub Fill_ShiftGrid()
        Using objMaster As New TORMENEXCommonMaster(G_ConString, "SHIFTGROUPDTL", strDatabaseType, 1)
            Dt_Shift = objMaster.GetMasterById(intMasterId, #1/1/1900#, strDatabaseType).Tables("Master_info")
        End Using
        Dt_Shift.DefaultView.Sort = "id"
        dgv_Shift.DataSource = Nothing
        dgv_Shift.DataSource = Dt_Shift
        dgv_Shift.CreateCheckBox("chk", "", 30, False, True)
        dgv_Shift.CreateTextBox("name", "Shift Name", 180, True, True)
        dgv_Shift.CreateTextBox("disp_name", "Short Name", 100, True, True)
        dgv_Shift.CreateTextBox("start_time", "Start", 80, True, True)
        dgv_Shift.CreateTextBox("end_time", "End", 80, True, True)
        dgv_Shift.CreateTextBox("id", "id", 0, True, False)
        dgv_Shift.CreateTextBox("grp_id", "grp_id", 0, True, False)
        dgv_Shift.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
    End Sub

    ''' <summary>The shifts ticked in the grid.</summary>
    Private Function SelectedShifts() As List(Of Integer)
        dgv_Shift.EndEdit()
        Dim lstShift As New List(Of Integer)
        For Each drShift As DataRow In Dt_Shift.Rows
            If Not IsDBNull(drShift("chk")) AndAlso CBool(drShift("chk")) Then lstShift.Add(CInt(drShift("id")))
        Next
        Return lstShift
    End Function

#Region "Save"
    ''' <summary>True when the group has a name no other shift group has and at least one shift.</summary>
    Public Function CheckControl() As Boolean
        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
        If Not IsFieldFilled(txt_Name, ep, "Please Enter Group Name !", "Group Name is Required") Then Return False
        Using objMaster As New TORMENEXCommonMaster(G_ConString, "SHIFTGROUP", strDatabaseType, 1)
            If objMaster.IsAlreadyMasterName(txt_Name.Text.Trim, intMasterId, 0, strDatabaseType) Then
                MessageBox.Show("Please Check Group Name !", "Group Name Already Exist", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_Name.Focus()
                Return False
            End If
        End Using
        If SelectedShifts().Count = 0 Then
            MessageBox.Show("Please select at least one Shift !", "Shift not selected", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            dgv_Shift.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>Adds (NEW) or renames (MODIFY) the group, then assigns it the ticked shifts from the month chosen.</summary>
    Private Function SaveGroup() As Boolean
        Using objMaster As New TORMENEXCommonMaster(G_ConString, "SHIFTGROUP", strDatabaseType, 1)
            Dim objDataSet As DataSet = objMaster.GetNewMasterDS()
            If blnNew Then intMasterId = LoadMaxID()
            objDataSet.Tables("Master_info").Rows.Add(intMasterId, txt_Name.Text.Trim, "SHIFTGROUP", txt_DispName.Text.Trim)
            If blnNew Then
                If Not objMaster.AddMaster(objDataSet, strDatabaseType) Then Return False
            Else
                If Not objMaster.UpdateMaster(objDataSet, strDatabaseType) Then Return False
            End If
        End Using
        Dim dtMonth As New Date(dtp_ApplicableMonth.Value.Year, dtp_ApplicableMonth.Value.Month, 1)
        Using objDetail As New TORMENEXCommonMaster(G_ConString, "SHIFTGROUPDTL", strDatabaseType, 1)
            objDetail.DeleteMaster(intMasterId, dtMonth, 0, strDatabaseType)
            For Each intShift As Integer In SelectedShifts()
                Dim objDataSet As DataSet = objDetail.GetNewMasterDS()
                objDataSet.Tables("Master_info").Rows.Add(intMasterId, intShift, "SHIFTGROUPDTL", dtMonth)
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
            If SaveGroup() Then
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
