' A dialog for creating, modifying or viewing one batch record: code, name, date range, start and
' end time, remarks, and active and SMS flags. The second constructor stores a mode string, a
' record id, a table holding the selected row, and a database type. Load reads the mode and either
' clears the controls and fetches a new id, or copies the table's first row into the controls.
' Save runs CheckControl, asks for confirmation, then builds one row in a fresh dataset and passes
' it to the add or update call. The blnNew and blnEdit flags, set in Load, decide which of the two
' calls runs.
Imports BCLEFM
Public Class frm_BatchMaster
    'Variables
    Dim strCallType, strFormName, strNewText As String
    ''' <summary>
    ''' Passed to every TORMENEXCommonMaster call; the parameterised constructor defaults it to
    ''' "SQL", while the parameterless one leaves it Nothing.
    ''' </summary>
    Dim strDatabaseType As String
    ''' <summary>
    ''' In modify and view mode this holds the id given to the constructor. In new mode Load and
    ''' AddBatchMaster overwrite it. CheckControl passes it to the duplicate checks, and
    ''' UpdateBatchMaster writes it as the row id.
    ''' </summary>
    Dim intMaxbatchId As Int32
    ''' <summary>
    ''' In view mode blnNew and blnEdit both stay False, so btn_Save_Click takes neither branch.
    ''' </summary>
    Dim blnNew, blnEdit, blnLoad, blnSizeChange As Boolean
    Private objDataSet As DataSet
    ''' <summary>
    ''' The constructor replaces this with the caller's table, and Fill_Data reads only its first
    ''' row.
    ''' </summary>
    Dim Dt_SelectedMaster As New DataTable
    'For Form Moving
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
    <System.Runtime.InteropServices.DllImport("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, _
                                       ByVal Msg As Integer, _
                                       ByVal wParam As Integer, _
                                       ByVal lParam As Integer) As Integer
    End Function
    ''' <summary>
    ''' The header's mouse capture is released first so that the move started by SendMessage can
    ''' track the mouse.
    ''' </summary>
    <System.Runtime.InteropServices.DllImportAttribute("user32.dll")> _
Public Shared Function ReleaseCapture() As Boolean
    End Function

    ''' <summary>
    ''' The mode is upper-cased before comparing, so "new", "New" and "NEW" all match. With the
    ''' parameterless constructor strCallType is Nothing, so ToUpper raises and the empty Catch ends
    ''' Load before the Paint and Resize handlers are attached.
    ''' </summary>
    Private Sub frm_BatchMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            blnLoad = True
            If (strCallType.ToUpper = "NEW") Then
                blnNew = True
                blnEdit = False

                Clear_Control(Me)

                intMaxbatchId = LoadMaxBatchID()

                txt_BatchName.Text = strNewText
                txt_BatchName.Focus()

                ' Both time pickers start at the current hour and minute, for example 14:05, so a
                ' new batch begins with a zero-length time range.
                dtp_StartTime.Text = System.DateTime.Now.ToString("HH:mm")
                dtp_EndTime.Text = System.DateTime.Now.ToString("HH:mm")

            ElseIf (strCallType.ToUpper = "MODIFY") Then

                blnLoad = False
                Fill_Data()

                blnNew = False
                blnEdit = True
                txt_BatchName.Focus()
            ElseIf (strCallType.ToUpper = "VIEW") Then
                Fill_Data()
                Enable_False(Me)
                btn_Save.Enabled = False
            End If
            ' The border is drawn on every paint, and the Resize handler repaints so that the
            ' border follows the new size.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate

            blnLoad = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A table with no rows leaves the controls as the designer set them. Each value is converted
    ''' through its string form, so a bad date or flag shows the error and leaves the remaining
    ''' controls unfilled.
    ''' </summary>
    Private Sub Fill_Data()
        Try
            If Dt_SelectedMaster.Rows.Count > 0 Then
                txt_BatchName.Text = Dt_SelectedMaster.Rows(0).Item("Batch_name").ToString.Trim()
                txt_BatchCode.Text = Dt_SelectedMaster.Rows(0).Item("Batch_code").ToString.Trim()
                dtpFrom.Value = CDate(Dt_SelectedMaster.Rows(0).Item("start_date").ToString())
                dtpend_date.Value = CDate(Dt_SelectedMaster.Rows(0).Item("end_date").ToString())
                txt_remarks.Text = Dt_SelectedMaster.Rows(0).Item("remarks").ToString()
                dtp_StartTime.Value = Dt_SelectedMaster.Rows(0).Item("start_time").ToString()
                dtp_EndTime.Value = Dt_SelectedMaster.Rows(0).Item("end_time").ToString()
                Chk_IsActive.Checked = (CBool(Dt_SelectedMaster.Rows(0).Item("IsActive").ToString()))
                chk_SmsReq.Checked = (CBool(Dt_SelectedMaster.Rows(0).Item("IsSmsRequired").ToString()))
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Any error is shown and the function falls through with the Int32 default, so the id becomes
    ''' 0.
    ''' </summary>
    Function LoadMaxBatchID() As Int32
        Using ObjTORMENEXMas As New TORMENEXCommonMaster(G_ConString, "BATCHMST", strDatabaseType, 1)
            Try
                Return ObjTORMENEXMas.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    ''' <summary>
    ''' The fields are set before InitializeComponent, and Load reads them later, after the form is
    ''' shown.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal frmHeaderName As String, ByVal intMst_Id As Int32, _
        ByVal Dt_Selected_Record As DataTable, Optional ByVal strDbType As String = "SQL")
        strCallType = CallType
        intMaxbatchId = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record
        strFormName = frmHeaderName
        strDatabaseType = strDbType
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        ' The form closes without saving.
        Me.Close()
    End Sub

    ''' <summary>
    ''' The ID string goes through CInt, so it must be numeric. This function has no Try, so a
    ''' failure reaches the caller; CheckControl has no handler either, so the error ends up in
    ''' btn_Save_Click's Catch.
    ''' </summary>
    Function IsAlreadyExistBatchName(ByVal batchname As String, _
                                    ByVal ID As String, Optional ByVal parentid As Integer = 0) As Boolean
        Using objTORMENEXMaster As New TORMENEXCommonMaster(G_ConString, "BATCHMST", strDatabaseType, 1)
            Return objTORMENEXMaster.IsAlreadyMasterName(batchname.Trim, CInt(ID.ToString), parentid, strDatabaseType, System.DateTime.MinValue)
        End Using
    End Function

    ''' <summary>
    ''' Returns True only when AddMaster succeeds. On any failure, including the thrown exception
    ''' below, the local Catch shows the message and the default False is returned, so the form
    ''' stays open.
    ''' </summary>
    Public Function AddBatchMaster() As Boolean
        Try
            Using objTormenexCmnMastr As New TORMENEXCommonMaster(G_ConString, "BATCHMST", strDatabaseType, 1)
                objDataSet = objTormenexCmnMastr.GetNewMasterDS()
                Dim dtrNewRow As DataRow
                dtrNewRow = objDataSet.Tables("Master_info").NewRow
                ' The id is fetched again just before the row is built, so the value read in Load
                ' is not the one saved. If the fetch fails, the Catch below shows the error and no row is added.
                intMaxbatchId = objTormenexCmnMastr.GetMaxMasterID(strDatabaseType)
                dtrNewRow.Item("Id") = intMaxbatchId
                dtrNewRow.Item("Batch_Code") = Trim(txt_BatchCode.Text)
                dtrNewRow.Item("Batch_Name") = Trim(txt_BatchName.Text)
                dtrNewRow.Item("start_date") = dtpFrom.Value.Date
                dtrNewRow.Item("end_date") = dtpend_date.Value.Date
                dtrNewRow.Item("remarks") = Trim(txt_remarks.Text)
                dtrNewRow.Item("start_time") = dtp_StartTime.Text
                dtrNewRow.Item("end_time") = dtp_EndTime.Text
                ' The flags are stored as the strings "True" or "False", and the times as the
                ' pickers' displayed text. Fill_Data reverses this with CBool and a string
                ' assignment.
                dtrNewRow.Item("IsActive") = Chk_IsActive.Checked.ToString()

                dtrNewRow.Item("IsSmsRequired") = chk_SmsReq.Checked.ToString()
                objDataSet.Tables("Master_info").Rows.Add(dtrNewRow)

                If Not objTormenexCmnMastr.AddMaster(objDataSet, strDatabaseType) Then
                    Throw (New Exception("Insert BATCH Master Failed"))
                Else
                    Return True
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Builds the same columns as AddBatchMaster, but uses the id given to the constructor. A False
    ''' result is shown here and again by btn_Save_Click.
    ''' </summary>
    Public Function UpdateBatchMaster() As Boolean
        Try
            Using objTormenexCmnMastr As New TORMENEXCommonMaster(G_ConString, "BATCHMST", strDatabaseType, 1)
                objDataSet = objTormenexCmnMastr.GetNewMasterDS()
                Dim dtrNewRow As DataRow
                dtrNewRow = objDataSet.Tables("Master_info").NewRow
                dtrNewRow.Item("id") = intMaxbatchId
                dtrNewRow.Item("Batch_Code") = Trim(txt_BatchCode.Text)
                dtrNewRow.Item("Batch_Name") = Trim(txt_BatchName.Text)
                dtrNewRow.Item("start_date") = dtpFrom.Value.Date
                dtrNewRow.Item("end_date") = dtpend_date.Value.Date
                dtrNewRow.Item("remarks") = Trim(txt_remarks.Text)
                dtrNewRow.Item("start_time") = dtp_StartTime.Text
                dtrNewRow.Item("end_time") = dtp_EndTime.Text
                dtrNewRow.Item("IsActive") = Chk_IsActive.Checked.ToString()
                dtrNewRow.Item("IsSmsRequired") = chk_SmsReq.Checked.ToString()
                objDataSet.Tables("Master_info").Rows.Add(dtrNewRow)

                If Not objTormenexCmnMastr.UpdateMaster(objDataSet, strDatabaseType) Then
                    Throw (New Exception("Update Batch Master Failed"))
                Else
                    Return True
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Each failed check returns the default False after showing a message or error icon and moving
    ''' focus to the offending field.
    ''' </summary>
    Public Function CheckControl() As Boolean
        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
        ' When IsFieldFilled returns False the function jumps to EXIT_PATH and returns the
        ' default False, so saving stops.
        If Not IsFieldFilled(txt_BatchCode, ep, "Please Select Batch Code!", "Batch Can't be blank") Then
            GoTo EXIT_PATH
        Else
            txt_BatchCode.Focus()
        End If
        If Not IsFieldFilled(txt_BatchName, ep, "Please Enter Batch Name !", "Batch Name Can't be Blank") Then
            GoTo EXIT_PATH
        Else
            txt_BatchName.Focus()
        End If

        ' CheckControl passes 2 when checking the code and 1 when checking the name, each with the
        ' current id.
        If IsAlreadyExistBatchName(txt_BatchCode.Text.Trim, intMaxbatchId.ToString, 2) Then
            MessageBox.Show("Please Check Batch Code....", "Duplicate Batch Code", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txt_BatchCode.Focus()
            Exit Function
        End If
        If IsAlreadyExistBatchName(txt_BatchName.Text.Trim, intMaxbatchId.ToString, 1) Then
            MessageBox.Show("Please Check Batch Name....", "Duplicate Batch Name", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txt_BatchName.Focus()
            Exit Function
        End If

        ' The result is the end date minus the start date in days. Start 10 March and end 9 March
        ' give -1 and are rejected; the same day gives 0 and passes.
        Dim iStartDate As Integer = CInt(DateDiff(DateInterval.Day, dtpFrom.Value.Date, dtpend_date.Value.Date))
        If iStartDate < 0 Then
            MessageBox.Show("Please check...End Date should be greater than start Date", "Invalid date selection", MessageBoxButtons.OK, MessageBoxIcon.Error)
            dtpend_date.Focus()
            Exit Function
        End If

        Return True
EXIT_PATH:
    End Function

    ''' <summary>
    ''' CheckControl runs before any confirmation, so invalid input never reaches the prompt.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            If Not CheckControl() Then Exit Sub
            If blnNew Then
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    If AddBatchMaster() Then
                        MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    End If
                End If
            ElseIf blnEdit Then
                ' When blnWizardOn is set, the confirmation and success messages are both skipped,
                ' and the update runs straight away.
                If blnWizardOn Then
                ElseIf MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
                    Exit Sub
                End If
                If UpdateBatchMaster() Then
                    If Not blnWizardOn Then
                        MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    Me.Close()
                Else
                    MessageBox.Show("Error during Update Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The border is drawn only when the sender is the form itself. It is inset by one pixel so the
    ''' right and bottom edges stay visible: a 400x300 form gets a rectangle from (0,0) to
    ''' (399,299).
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim pnl As Control = CType(sender, Control)
        If pnl.Name = Me.Name Then
            Using borderPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Width - 1, Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub
    ''' <summary>
    ''' This calls MyBase.Invalidate explicitly, because an unqualified call would resolve to this
    ''' private Sub and recurse.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

    Private Sub lbl_Header_MouseDown(ByVal sender As Object, _
                          ByVal e As System.Windows.Forms.MouseEventArgs) _
                          Handles pnl_Header.MouseDown
        ' While blnWizardOn is set, the header ignores the press and the form cannot be dragged.
        If blnWizardOn Then Exit Sub
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    ''' <summary>
    ''' This handler and the ones below have empty bodies, so these events have no effect on this
    ''' form.
    ''' </summary>
    Private Sub txt_remarks_OnVaidationError(ByVal _ErrorMsg As String) Handles txt_remarks.OnVaidationError

    End Sub

    Private Sub txt_BatchCode_OnVaidationError(ByVal _ErrorMsg As String) Handles txt_BatchCode.OnVaidationError


    End Sub

    Private Sub dtp_StartTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_StartTime.ValueChanged

    End Sub

    Private Sub dtpFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged

    End Sub
End Class
