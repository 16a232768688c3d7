' Edits one session record in three modes chosen by the call-type string given to the constructor:
' "NEW", "MODIFY" and "ASSIGN_CLASS". Load uses that mode to size the form in Ctrl_Size, and for
' MODIFY and ASSIGN_CLASS it fills the controls in fill_data; ASSIGN_CLASS also fills the class
' grid in fill_grid. Saving runs CheckControl, validate_default and AddMaster in that order, then
' ApplyClass in assign mode, and stops at the first step that returns False. The two date-picker
' handlers snap the dates to month boundaries and rebuild the session name and duration, while
' blnLoad keeps them quiet during Load.
Imports BCLEFM.TORMENEXCommonMaster
Imports BCLEFM.TORMENEXDevice
Imports BCLEFM.DataAccess
Imports System.Data.OleDb

Public Class frmSessionMaster
    ''Declaration for form moving
    Public Declare Function ReleaseCapture Lib "user32.dll" () As Boolean
    Public Declare Auto Function SendMessage Lib "user32.dll" Alias "SendMessage" _
   (ByVal hWnd As IntPtr, _
    ByVal Msg As Integer, _
    ByVal wParam As Integer, _
    ByVal lParam As Integer) As Integer

    ''' <summary>
    ''' Sending WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat the press as a click on a title
    ''' bar, so it starts its own window-move loop.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Int32 = 161
    Public Const HT_CAPTION As Int32 = 2

    ''' <summary>
    ''' The mode string is always compared after ToUpper, so case does not matter; any other value
    ''' gets no mode-specific layout, loading or locking.
    ''' </summary>
    Private strCallType As String
    Private strDatabaseType As String
    Private strNm As String

    Private strFormName As String

    Private Dt_SelectedMaster As DataTable
    ''' <summary>
    ''' Id of the record being edited or assigned; it stays 0 when the caller leaves the optional
    ''' argument out, as for "NEW".
    ''' </summary>
    Private intSessionID As Integer
    ''' <summary>
    ''' Id actually written by AddMaster and checked by CheckControl: LoadMaxSessionID's result in
    ''' NEW mode, otherwise intSessionID.
    ''' </summary>
    Private intMaxSessionId As Integer
    Private objDataSet As DataSet
    Private ds_filtr As DataSet
    Private dt_session As New DataTable
    Private dt_Class As New DataTable
    Private dt_filtr As New DataTable

    ''' <summary>
    ''' True only while Load runs, so picker values set by Ctrl_Size and fill_data do not trigger
    ''' the snapping and name rebuilding in the date handlers.
    ''' </summary>
    Private blnLoad As Boolean

    ''' <summary>
    ''' fill_data must run before fill_grid, because the grid filter reads the duration text that
    ''' fill_data puts into txt_duartion.
    ''' </summary>
    Private Sub frmSessionMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        blnLoad = True

        Call Ctrl_Size()

        If strCallType.ToUpper = "NEW" Then
            lbl_Name.Visible = False
            Label10.Visible = False

        ElseIf strCallType.ToUpper = "MODIFY" Then
            Call fill_data()
            lbl_Name.Text = strNm


        ElseIf strCallType.ToUpper = "ASSIGN_CLASS" Then
            Call fill_data()
            lbl_Name.Text = strNm
            Call fill_grid()
            dtp_SessionEnd.Enabled = False
            dtp_SessionStart.Enabled = False
            txt_Remark.Enabled = False
            chk_default.Enabled = False
        End If

        ' The handlers are attached after the controls are filled; the Resize handler repaints the
        ' whole form so BorderPaint draws the border at the new size.
        AddHandler Me.Paint, AddressOf BorderPaint
        AddHandler Me.Resize, AddressOf Invalidate

        blnLoad = False
    End Sub

    Private Sub Ctrl_Size()

        ' NEW and MODIFY shrink the form to 605x170 and hide the class grid; ASSIGN_CLASS keeps it
        ' at 605x543 with the grid showing. In MODIFY, fill_data later replaces the dates set to
        ' today here.
        If strCallType.ToUpper = "NEW" Or strCallType.ToUpper = "MODIFY" Then
            dtp_SessionStart.Value = Date.Now.Date
            dtp_SessionEnd.Value = Date.Now.Date

            Me.Size = New Size(605, 170)
            GroupBox1.Size = New Size(595, 122)
            GroupBox2.Visible = False
            dgv_Session.Visible = False

        ElseIf strCallType.ToUpper = "ASSIGN_CLASS" Then

            Me.Size = New Size(605, 543)
        End If
    End Sub

    ''' <summary>
    ''' The arguments are stored before InitializeComponent, and Load reads them afterwards;
    ''' strDbtype is passed on to every data-access call in the form.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal strname As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strDbtype As String = "SQL")

        ' This call is required by the Windows Form Designer.
        strCallType = CallType
        intSessionID = intMst_Id
        strNm = strname
        Dt_SelectedMaster = Dt_Selected_Record
        strFormName = frmHeaderName
        strDatabaseType = strDbtype
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Every step returns False when it stops, either through Exit Function, which leaves the
    ''' Boolean default, or after its catch has shown the error; the form closes only on full
    ''' success.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click

        Try

            If CheckControl() = False Then Exit Sub
            If validate_default() = False Then Exit Sub

            If AddMaster() = True Then
                ' In assign mode AddMaster still runs first, as an update because the mode is not
                ' NEW, and only then are the class links rewritten.
                If strCallType.ToUpper = "ASSIGN_CLASS" Then
                    If ApplyClass() = True Then
                        MessageBox.Show(ResultMessage(Ixdador.m_Variable.MessageBoxMessage.Save), Ixdador.GetCaption(m_Variable.Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' The form closes once the save succeeds.
                        Me.Close()
                        Exit Sub
                    Else
                        MessageBox.Show("Error during Assign Class !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                Else
                    MessageBox.Show(ResultMessage(Ixdador.m_Variable.MessageBoxMessage.Save), GetCaption(m_Variable.Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                    Exit Sub
                End If
            Else
                MessageBox.Show("Error during Insert Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

#Region "Check Control"
    ''' <summary>
    ''' Returns True only when the required fields are filled, the dates are in order and no
    ''' matching name is found; each failed check leaves through Exit Function, which returns False.
    ''' </summary>
    Public Function CheckControl() As Boolean
        Try
            'Error provider Settings
            ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            If dtp_SessionStart.Text = "" Then
                If IsFieldFilled(dtp_SessionStart, ep, "Session Start Can't be Blank", "Require!") = False Then Exit Function
            End If

            If dtp_SessionEnd.Text = "" Then
                If IsFieldFilled(dtp_SessionEnd, ep, "Session end Can't be Blank", "Require!") = False Then Exit Function
            End If
            If txt_Session_name.Text = "" Then
                If IsFieldFilled(txt_Session_name, ep, "Session name Can't be Blank", "Require!") = False Then Exit Function
            End If
            If txt_duartion.Text = "" Then
                If IsFieldFilled(txt_duartion, ep, "Duration Can't be Blank", "Require!") = False Then Exit Function
            End If

            ' The id is passed along with the trimmed name to GetMasterByName, and any row that
            ' comes back counts as a duplicate.
            If strCallType.ToUpper = "NEW" Then
                intMaxSessionId = Me.LoadMaxSessionID
            Else
                intMaxSessionId = intSessionID
            End If

            ' Only the date parts are compared, so a start equal to the end passes.
            If dtp_SessionStart.Value.Date > dtp_SessionEnd.Value.Date Then
                MessageBox.Show("Session Start cannot be greater than Session end", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If

            Dim Dt_temp As New DataTable
            Using ObjCommMaster As New BCLEFM.TORMENEXCommonMaster(Ixdador.m_Variable.G_ConString, "SESSION_MST", strDatabaseType, 1)
                Dt_temp = ObjCommMaster.GetMasterByName(txt_Session_name.Text.Trim, intMaxSessionId, 0, strDatabaseType).Tables("Master_info")
            End Using

            If Dt_temp.Rows.Count > 0 Then
                MessageBox.Show("Duplicate Session", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If

            Return True
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function

#End Region

#Region "Add Master"
    ''' <summary>
    ''' Builds a single new row in the empty Master_info table from GetNewMasterDS and saves it
    ''' through AddMaster in NEW mode or through UpdateMaster otherwise; a failed save throws, and
    ''' the catch returns False.
    ''' </summary>
    Public Function AddMaster() As Boolean
        Try

            Using ObjCommMaster As New BCLEFM.TORMENEXCommonMaster(Ixdador.m_Variable.G_ConString, "SESSION_MST", strDatabaseType, 1)

                objDataSet = ObjCommMaster.GetNewMasterDS()
                Dim MasterRow As DataRow = objDataSet.Tables("Master_info").NewRow()

                ' In NEW mode the id is fetched again here, separately from CheckControl, so the
                ' row is written with whatever GetMaxMasterID returns at the moment of saving.
                If strCallType.ToUpper = "NEW" Then
                    intMaxSessionId = Me.LoadMaxSessionID
                Else
                    intMaxSessionId = intSessionID
                End If
                MasterRow("id") = intMaxSessionId
                MasterRow("start_date") = dtp_SessionStart.Value.Date
                MasterRow("end_date") = dtp_SessionEnd.Value.Date
                MasterRow("session_name") = txt_Session_name.Text.Trim
                ' Both duration columns come from the same text: empty gives 0, "12" gives 12, and
                ' text that is not a number makes Convert.ToInt32 throw, which the catch reports
                ' before returning False.
                MasterRow("total_duration") = Convert.ToInt32(IIf(txt_duartion.Text = "", 0, txt_duartion.Text))
                MasterRow("max_duration") = Convert.ToInt32(IIf(txt_duartion.Text = "", 0, txt_duartion.Text))
                MasterRow("remarks") = txt_Remark.Text.Trim
                MasterRow("is_default") = IIf(chk_default.Checked = True, 1, 0)


                objDataSet.Tables("Master_info").Rows.Add(MasterRow)

                If strCallType.ToUpper = "NEW" Then
                    If ObjCommMaster.AddMaster(objDataSet, strDatabaseType) = False Then
                        Throw New Exception("Insert Session Master Failed")
                    End If
                    Return True
                Else
                    If ObjCommMaster.UpdateMaster(objDataSet, strDatabaseType) = False Then
                        Throw New Exception("Update Session Master Failed")
                    End If
                    Return True
                End If
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function

    Private Sub btn_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Exit.Click

        Me.Close()
    End Sub

#End Region


#Region "Function of Max Session_id"

    ''' <summary>
    ''' Shows the error and then rethrows, so a caller's own catch sees the same exception.
    ''' </summary>
    Public Function LoadMaxSessionID() As Integer

        Using objCommonMaster As New BCLEFM.TORMENEXCommonMaster(Ixdador.m_Variable.G_ConString, "SESSION_MST", strDatabaseType, 1)
            Try
                Return objCommonMaster.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
                Throw
            End Try
        End Using

    End Function
#End Region
    ''' <summary>
    ''' Loads the session under the "Edit_Session_With_User" name lookup: table 0 supplies the
    ''' session row for the controls, and in MODIFY mode table 1 is read as the classes already
    ''' assigned. It runs while blnLoad is True, so the assignments below do not fire the date
    ''' handlers.
    ''' </summary>
    Private Sub fill_data()

        Try
            Using objcommonmaster As New BCLEFM.TORMENEXCommonMaster(Ixdador.m_Variable.G_ConString, "SESSION_MST_WITH_USER", strDatabaseType, 1)
                ds_filtr = objcommonmaster.GetMasterByName("Edit_Session_With_User", intSessionID, 0, strDatabaseType)
            End Using
            Dt_SelectedMaster = ds_filtr.Tables(0)
            If Dt_SelectedMaster.Rows.Count > 0 Then
                ' The stored values are turned into strings and assigned to Value, so VB converts
                ' them back to dates using the current culture.
                dtp_SessionStart.Value = Dt_SelectedMaster.Rows(0).Item("start_date").ToString
                dtp_SessionEnd.Value = Dt_SelectedMaster.Rows(0).Item("end_date").ToString
                txt_Session_name.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("session_name")) = True, "", Dt_SelectedMaster.Rows(0).Item("session_name"))
                txt_duartion.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0).Item("total_duration")) = True, "", Dt_SelectedMaster.Rows(0).Item("total_duration"))
                txt_Remark.Text = Dt_SelectedMaster.Rows(0).Item("remarks").ToString
                chk_default.Checked = Dt_SelectedMaster.Rows(0).Item("is_default")
                ' A session that is already the default gets its checkbox disabled, so it cannot
                ' be unchecked from this form; validate_default also reads that Enabled flag.
                If Dt_SelectedMaster.Rows(0).Item("is_default") = "True" Then
                    chk_default.Enabled = False
                End If

            End If

            ' If any class rows exist, both dates are locked, a note is shown, and the form grows
            ' to 200 pixels high to make room for it.
            If strCallType.ToUpper = "MODIFY" Then

                Dim dt As DataTable
                dt = ds_filtr.Tables(1)
                If dt.Rows.Count > 0 Then
                    dtp_SessionEnd.Enabled = False
                    dtp_SessionStart.Enabled = False
                    lblval.Text = "Note :- You can not modify Session until you unassign all classes from this session"
                    lblval.ForeColor = Color.Red
                    lblval.Visible = True
                    Me.Size = New Size(605, 200)
                End If
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the session's classes from table 1 of GetMasterById and shows only those whose
    ''' total_duration equals the session duration. For example, duration "12" gives the filter
    ''' "total_duration=12", so classes of other lengths are left out of the grid.
    ''' </summary>
    Private Sub fill_grid()
        Try

            Dim val, j As Integer

            Using objcommonmaster As New BCLEFM.TORMENEXCommonMaster(Ixdador.m_Variable.G_ConString, "SESSION_MST_WITH_USER", strDatabaseType, 1)
                ds_filtr = objcommonmaster.GetMasterById(intSessionID, "01/01/1900", strDatabaseType)
            End Using
            dt_Class = ds_filtr.Tables(1)

            dt_Class.DefaultView.RowFilter = "total_duration=" + txt_duartion.Text.Trim
            dt_filtr = dt_Class.DefaultView.ToTable
            dgv_Session.DataSource = Nothing
            dgv_Session.DataSource = dt_filtr
            ' Columns created with width 0 hold id, Enablecheck and other values that the loops
            ' and ApplyClass read but the user does not see.
            dgv_Session.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Session.CreateTextBox("id", "", 0, True, False)
            dgv_Session.CreateTextBox("class_name", "Class Name", 200, True, True)
            dgv_Session.CreateTextBox("disp_name", "Display Name", 190, True, True)
            dgv_Session.CreateTextBox("total_duration", "Duration", 170, True, True)
            dgv_Session.CreateTextBox("total_semester", "", 0, True, False)
            dgv_Session.CreateTextBox("seniority", "", 0, True, False)
            dgv_Session.CreateTextBox("parent_id", "", 0, True, False)
            dgv_Session.CreateTextBox("Enablecheck", "", 0, True, False)
            dgv_Session.DefaultCellStyle.BackColor = System.Drawing.Color.White
            dgv_Session.BackgroundColor = System.Drawing.Color.SeaShell
            dgv_Session.AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.Bisque
            dgv_Session.SelectionMode = DataGridViewSelectionMode.CellSelect

            ' Rows with Enablecheck above 0 are greyed out and their checkbox made read-only;
            ' chk_All_CheckedChanged skips the same rows, so these classes keep their checked
            ' state.
            For j = 0 To dgv_Session.RowCount - 1
                val = dgv_Session.Item("Enablecheck", j).Value
                If val > 0 Then
                    dgv_Session.Rows(j).Cells("chk").Style.BackColor = Color.LightGray
                    dgv_Session.Rows(j).Cells("class_name").Style.BackColor = Color.LightGray
                    dgv_Session.Rows(j).Cells("disp_name").Style.BackColor = Color.LightGray
                    dgv_Session.Rows(j).Cells("total_duration").Style.BackColor = Color.LightGray
                    dgv_Session.Rows(j).Cells("chk").ReadOnly = True
                    lblValidation.Text = "Note :- You can not unassign classes from this session, which is used for other transactional data."
                    lblValidation.ForeColor = Color.Red
                End If

            Next

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The rectangle is one pixel smaller than the form, because DrawRectangle's outline covers the
    ''' pixel at its right and bottom edge; the name check limits drawing to the form itself.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim control As Control = DirectCast(sender, Control)
        If control.Name = Me.Name Then
            Using borderPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' A private overload with event-handler parameters, so it can be attached to Resize; it calls
    ''' the base Invalidate to repaint the whole form.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()

    End Sub


    ''' <summary>
    ''' Dragging is turned off while the global wizard flag is set.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown, lbl_Name.MouseDown, lbl_Header.MouseDown

        If Ixdador.m_Variable.blnWizardOn = True Then Exit Sub
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)

    End Sub

    ''' <summary>
    ''' Snaps the end date to the last day of its month, then sets the name to "start - end" and the
    ''' duration to the month difference plus one. For example, a start in January and an end in
    ''' mid-December of the same year gives an end of 31 December, a DateDiff of 11, and a duration
    ''' of 12.
    ''' </summary>
    Private Sub dtp_SessionEnd_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp_SessionEnd.TextChanged, dtp_SessionEnd.ValueChanged

        Try
            If blnLoad = True Then Exit Sub
            Dim intDayInmth As Integer
            Dim dat As Date

            intDayInmth = DateTime.DaysInMonth(dtp_SessionEnd.Value.Year, dtp_SessionEnd.Value.Month)
            dat = New Date(dtp_SessionEnd.Value.Year, dtp_SessionEnd.Value.Month, intDayInmth)
            ' Setting Value here raises ValueChanged again, but the date is then already the last
            ' day of the month, so the second pass leaves it unchanged.
            dtp_SessionEnd.Value = dat
            ' Dates joined to strings with & follow the current culture's short date format, so
            ' the generated name depends on the machine's settings.
            txt_Session_name.Text = dtp_SessionStart.Value.Date & " - " & dat
            txt_duartion.Text = DateDiff(DateInterval.Month, dtp_SessionStart.Value.Date, dtp_SessionEnd.Value.Date) + 1

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try


    End Sub
    ''' <summary>
    ''' Makes sure exactly one default session is intended. If the DEFAULT_SESSION lookup returns a
    ''' row marked default and the user ticks an enabled checkbox, a Yes clears is_default on every
    ''' other id at once, before AddMaster writes this record. If the lookup returns nothing and the
    ''' box is unticked, the user is asked to make this session the default. Answering No in either
    ''' case returns False and stops the save. ASSIGN_CLASS skips the check entirely.
    ''' </summary>
    Public Function validate_default() As Boolean
        Try

            Dim intChk As Integer
            If strCallType.ToUpper = "ASSIGN_CLASS" Then
                Return True
            End If

            Dim Dt_Temp As New DataTable

            Using ObjCommMaster As New BCLEFM.TORMENEXCommonMaster(Ixdador.m_Variable.G_ConString, "DEFAULT_SESSION", strDatabaseType, 1)

                Dt_Temp = ObjCommMaster.GetMaster(intSessionID, strDatabaseType).Tables("Master_info")
            End Using
            If Dt_Temp.Rows.Count > 0 Then
                ' The flag is compared with the string "True", so a stored value that converts to
                ' "True" counts as an existing default.
                intChk = IIf(Dt_Temp.Rows(0).Item("is_default") = "True", 1, 0)

                If chk_default.Checked = True Then
                    If intChk > 0 And chk_default.Enabled = True Then
                        If MessageBox.Show("Default Session Already created...Still you Want to make this session as Default", "", MessageBoxButtons.YesNo, MessageBoxIcon.Error) = Windows.Forms.DialogResult.Yes Then
                            Dim str As String = "update session_master set is_default= 0 where id <> " & intSessionID & ""

                            Using dev As New BCLEFM.TORMENEXDevice(Ixdador.m_Variable.G_ConString, 0, strDatabaseType)
                                dev.ExecuteProcedure(str, strDatabaseType)
                            End Using
                            chk_default.Enabled = False
                            Return True
                        Else
                            Exit Function
                        End If
                    End If
                End If
            Else
                If chk_default.Checked = False Then
                    If MessageBox.Show("No Default Session is created.Select this session as default", "", MessageBoxButtons.YesNo, MessageBoxIcon.Error) = Windows.Forms.DialogResult.Yes Then
                        chk_default.Checked = True
                    Else
                        Exit Function
                    End If
                End If

            End If

            Return True

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' Snaps the start date to the first day of its month, then runs the end-date handler so the
    ''' name and duration are rebuilt from the new start.
    ''' </summary>
    Private Sub dtp_SessionStart_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp_SessionStart.TextChanged, dtp_SessionStart.ValueChanged
        Try
            If blnLoad = True Then Exit Sub

            Dim dat As Date

            dat = New Date(dtp_SessionStart.Value.Year, dtp_SessionStart.Value.Month, 1)
            dtp_SessionStart.Value = dat


            Call dtp_SessionEnd_TextChanged(sender, e)

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Copies each ticked grid row into a session/class link table, leaving sno empty. The delete
    ''' statement is passed along with it to BulkInsert_tran, so the session's old links are
    ''' replaced by the ticked set rather than added to.
    ''' </summary>
    Public Function ApplyClass() As Boolean
        Try

            Dim Dt_temp As New DataTable
            Dt_temp.Columns.Add("sno")
            Dt_temp.Columns.Add("session_id")
            Dt_temp.Columns.Add("class_id")
            For Each dgv1 As DataGridViewRow In dgv_Session.Rows
                ' A DBNull checkbox counts as 0, so a row counts as ticked only when its cell
                ' value equals 1.
                If (IIf(IsDBNull(dgv_Session.Item("chk", dgv1.Index).Value) = True, 0, dgv_Session.Item("chk", dgv1.Index).Value)) = 1 Then

                    Dim dt_apply As DataRow
                    dt_apply = Dt_temp.NewRow
                    dt_apply("session_id") = intSessionID
                    dt_apply("class_id") = dgv_Session.Item("id", dgv1.Index).Value
                    Dt_temp.Rows.Add(dt_apply)
                End If
            Next

            ' An empty selection stops the save here, so the existing links are never deleted
            ' without new ones being written.
            If Dt_temp.Rows.Count = 0 Then
                MessageBox.Show("Please assign atleast one class", "Assign Class", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            Dim strSql As String
            strSql = "delete from session_master_tra where session_id=" & intSessionID & " "

            Using objdev As New BCLEFM.TORMENEXDevice(Ixdador.m_Variable.G_ConString, 0, strDatabaseType)
                If objdev.BulkInsert_tran(Dt_temp, "session_master_tra", strSql, strDatabaseType) = False Then
                    Throw New Exception("Insert Master Failed")
                End If
                Return True
            End Using

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' Ticks or unticks every row whose hidden Enablecheck value is 0 or less; rows locked by
    ''' fill_grid keep their state. Any exception here is caught without showing a message.
    ''' </summary>
    Private Sub chk_All_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_All.CheckedChanged
        Try
            If chk_All.Checked = True Then
                For j = 0 To dgv_Session.Rows.Count - 1
                    Dim val As Integer = dgv_Session.Rows(j).Cells("Enablecheck").Value
                    If val <= 0 Then
                        dgv_Session.Item("chk", j).Value = 1
                    End If
                Next
            Else
                For j = 0 To dgv_Session.Rows.Count - 1
                    Dim val As Integer = dgv_Session.Rows(j).Cells("Enablecheck").Value
                    If val <= 0 Then
                        dgv_Session.Item("chk", j).Value = 0
                    End If
                Next
            End If
        Catch ex As Exception

        End Try

    End Sub
End Class
