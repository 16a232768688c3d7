Imports BCLEFM
''' <summary>
''' Creates, modifies or shows one holiday group (holidaygroup_master): the holidays of the year chosen
''' in the list panel that the group observes.
''' </summary>
Public Class frm_HolidayGroup
#Region "Variable Declaration"
    Private strCallType As String
    Private strFormName As String
    Private strNewText As String
    Private intMasterId As Integer
    Private Dt_SelectedMaster As DataTable
    Private strDatabaseType As String
    Private intHolidayYear As Integer
    Private blnNew As Boolean
    Private Dt_Holiday As New DataTable
    ''' <summary>
    ''' WM_NCLBUTTONDOWN with HT_CAPTION makes a press on the header drag the borderless form.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Int32 = &HA1
    Public Const HT_CAPTION As Int32 = &H2
    Declare Auto Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
#End Region

    Public Sub New(ByVal CallType As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal strDbtype As String = "SQL", Optional ByVal intYear As Integer = 0)
        strCallType = CallType
        strFormName = frmHeaderName
        intMasterId = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record
        strNewText = strAddText
        strDatabaseType = strDbtype
        intHolidayYear = intYear
        InitializeComponent()
    End Sub

    Private Sub frm_HolidayGroup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If strFormName <> "" Then
                Me.Text = strFormName
                lbl_Header.Text = strFormName
            End If
            lbl_YearValue.Text = intHolidayYear.ToString
            If strCallType.ToUpper = "NEW" Then
                blnNew = True
                Clear_Control(Me)
                intMasterId = LoadMaxID()
                txt_GroupName.Text = strNewText
            ElseIf Dt_SelectedMaster IsNot Nothing AndAlso Dt_SelectedMaster.Rows.Count > 0 Then
                txt_GroupName.Text = Dt_SelectedMaster.Rows(0)("group_name").ToString.Trim
                txt_Remarks.Text = Dt_SelectedMaster.Rows(0)("remarks").ToString.Trim
            End If
            Dt_Holiday = Holidays_Of_Year(intHolidayYear)
            dgv_Holiday.DataSource = Dt_Holiday
            dgv_Holiday.CreateTextBox("id", "id", 0, True, False)
            dgv_Holiday.CreateTextBox("holiday_id", "holiday_id", 0, True, False)
            dgv_Holiday.CreateCheckBox("chk", "Select", 50, False, True, False, False)
            dgv_Holiday.CreateTextBox("name", "Holiday", 150, True, True)
            dgv_Holiday.CreateDatePicker("holiday_date", "Date", 90, True, True, "dd/MM/yyyy")
            dgv_Holiday.CreateTextBox("holiday_day", "Day", 80, True, True)
            dgv_Holiday.CreateTextBox("category", "Category", 100, True, True)
            dgv_Holiday.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            If strCallType.ToUpper = "VIEW" Then
                ModGeneral.Enable_False(Me)
                btn_Save.Enabled = False
                dgv_Holiday.ReadOnly = True
            End If
            AddHandler Me.Paint, AddressOf BorderPaint
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>Every holiday of the year, ticked (chk 1, first) where this group observes it.</summary>
    Private Function Holidays_Of_Year(ByVal intYear As Integer) As DataTable
        Using objCommon As New TORMENEXCommonMaster(G_ConString, "HOLIDAY_GROUP_ID", strDatabaseType, 1)
            Return objCommon.GetMasterById(intMasterId, New Date(intYear, 1, 1), strDatabaseType).Tables("Master_info")
        End Using
    End Function

    ''' <summary>
    ''' If GetMaxMasterID throws, the message is shown and 0 is returned.
    ''' </summary>
    Public Function LoadMaxID() As Integer
        Using objCommon As New TORMENEXCommonMaster(G_ConString, "HOLIDAYGROUP", strDatabaseType, 1)
            Try
                Return objCommon.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function

    ''' <summary>The group name is required and new among the groups, and the group observes a holiday of the year.</summary>
    Public Function CheckControl() As Boolean
        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
        If Not IsFieldFilled(txt_GroupName, ep, "Please Enter Group Name !", "Group Name is Required") Then Return False
        Using objCommon As New TORMENEXCommonMaster(G_ConString, "HOLIDAYGROUP", strDatabaseType, 1)
            If objCommon.IsAlreadyMasterName(txt_GroupName.Text.Trim, intMasterId, 0, strDatabaseType) Then
                MessageBox.Show("Please Check Group Name, Already Exist !", "Duplicate Group Name   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_GroupName.Focus()
                Return False
            End If
        End Using
        dgv_Holiday.EndEdit()
        Me.BindingContext(Dt_Holiday).EndCurrentEdit()
        If Dt_Holiday.Select("chk=1").Length = 0 Then
            MessageBox.Show("Please Select at least one Holiday !", "Select ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            dgv_Holiday.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' holidaygroup_master keeps one row per holiday of the group, each with the group's name and
    ''' remarks: the group is written again whole, its holidays of the other years as they were and
    ''' those of this year as ticked.
    ''' </summary>
    Private Function SaveGroup() As Boolean
        Try
            If blnNew Then intMasterId = LoadMaxID()
            Dim lstHoliday As New List(Of Object)
            For Each dr As DataRow In Dt_Holiday.Select("chk=1")
                lstHoliday.Add(dr("holiday_id"))
            Next
            If Not blnNew Then
                Dim Dt_Year As DataTable
                Using objCommon As New TORMENEXCommonMaster(G_ConString, "HOLIDAY_YEAR", strDatabaseType, 1)
                    Dt_Year = objCommon.GetMaster(0, strDatabaseType).Tables("Master_info")
                End Using
                For Each drYear As DataRow In Dt_Year.Rows
                    If CInt(drYear("holiday_year")) = intHolidayYear Then Continue For
                    For Each dr As DataRow In Holidays_Of_Year(CInt(drYear("holiday_year"))).Select("chk=1")
                        lstHoliday.Add(dr("holiday_id"))
                    Next
                Next
                Using objCommon As New TORMENEXCommonMaster(G_ConString, "HOLIDAYGROUP", strDatabaseType, 1)
                    objCommon.DeleteMaster(intMasterId, Nothing, 0, strDatabaseType)
                End Using
            End If
            For Each objHolidayId As Object In lstHoliday
                Using objCommon As New TORMENEXCommonMaster(G_ConString, "HOLIDAYGROUP", strDatabaseType, 1)
                    Dim ds As DataSet = objCommon.GetNewMasterDS
                    ds.Tables("Master_info").Rows.Add(intMasterId, objHolidayId, txt_GroupName.Text.Trim, txt_Remarks.Text.Trim)
                    If Not objCommon.AddMaster(ds, strDatabaseType) Then Throw New Exception("Insert Holiday Group Failed")
                End Using
            Next
            Return True
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        Return False
    End Function

    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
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

    ''' <summary>Bad cell values are kept from the grid's own error dialog.</summary>
    Private Sub dgv_Holiday_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles dgv_Holiday.DataError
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
