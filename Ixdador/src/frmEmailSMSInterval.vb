' Lets the user create, edit or view one record that ties a student group to an in-punch window,
' an out-punch window and a duplicate-punch interval in minutes. The constructor stores the call
' type and the selected record, and Load uses the call type to set the mode flags, fill the group
' combo and, when modifying or viewing, copy the record into the controls. Save runs CheckControl,
' asks for confirmation unless the wizard flag is on, then builds a one-row DataSet and passes it
' to AddMaster or UpdateMaster. Group names are turned back into ids through whichever group table
' Fill_StuGroup loaded, so blnNew must be set before that call and stay unchanged until save.
' Dragging the header panel moves the form, and a paint handler draws a blue outline.
Imports System.Runtime.InteropServices

Public Class frmEmailSMSInterval

    Inherits System.Windows.Forms.Form
    Private strCallType As String
    Private strDatabaseType As String
    Private strFormName As String
    Dim intMaxbatchId As Integer
    Private intStuGroupID As Integer
    Private intstuId As Integer
    ''' <summary>
    ''' Record passed in by the constructor; Fill_Data reads only its first row.
    ''' </summary>
    Private Dt_SelectedMaster As New DataTable
    ''' <summary>
    ''' Filled from the "Master_info" table in new mode, while Dt_StuGroup2 is filled from
    ''' "Master_info1" in other modes; GetStuGroupId checks blnNew again to pick the matching one.
    ''' </summary>
    Private Dt_StuGroup As New DataTable
    Private Dt_StuGroup2 As New DataTable
    Dim intMaxId As Integer
    Dim intStuGrpID As Integer
    ''' <summary>
    ''' blnNew and blnEdit choose the save path; in VIEW mode, or with an unrecognised call type,
    ''' both stay False and Save does nothing after validation.
    ''' </summary>
    Dim blnNew, blnEdit, blnLoad, blnSizeChange As Boolean
    Private objDataSet As DataSet

    Private Sub frmEmailSMSInterval_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The call type is compared after ToUpper, so "new", "New" and "NEW" all take this
            ' branch.
            If strCallType.ToUpper = "NEW" Then
                blnLoad = True
                blnNew = True
                blnEdit = False

                ' blnNew is already True here, which makes Fill_StuGroup load the new-mode group
                ' table.
                Fill_StuGroup()
                ' With no group to choose, the form closes at once instead of opening empty.
                If Dt_StuGroup.Rows.Count = 0 Then
                    MessageBox.Show("No Other Student Group found", "Information", MessageBoxButtons.OK,
                                    MessageBoxIcon.Exclamation)
                    Me.Close()
                    Exit Sub
                Else
                    ddl_StuGroup.Enabled = True
                End If
                dtp_InPunchStartTime.Focus()
            ElseIf strCallType.ToUpper = "MODIFY" Then
                blnLoad = False
                blnNew = False
                blnEdit = True
                Fill_StuGroup()
                ' Runs after the combo is loaded, so the stored group name it writes replaces the
                ' default first selection.
                Fill_Data()
                ddl_StuGroup.Enabled = False
                dtp_InPunchStartTime.Focus()

            ElseIf strCallType.ToUpper = "VIEW" Then
                blnLoad = False
                blnEdit = False
                blnNew = False
                Fill_StuGroup()
                Fill_Data()
                ddl_StuGroup.Enabled = False
                dtp_InPunchStartTime.Focus()
                Enable_False(Me)
            End If
            ' The outline and repaint handlers are attached only outside wizard mode; Resize
            ' invalidates so the outline is redrawn at the new size.
            If m_Variable.blnWizardOn = False Then
                AddHandler Me.Paint, AddressOf Me.BorderPaint
                AddHandler Me.Resize, AddressOf Invalidate
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Each stored value is converted from its string form to the picker's Date. A value that
    ''' cannot be parsed throws and is shown in a message box, leaving that control and the ones
    ''' after it unchanged.
    ''' </summary>
    Private Sub Fill_Data()
        Try
            If Dt_SelectedMaster.Rows.Count > 0 Then
                Me.dtp_InPunchStartTime.Value = CType(Dt_SelectedMaster.Rows(0)("in_start_time").ToString().Trim(), Date)
                Me.dtp_InPunchEndTime.Value = Dt_SelectedMaster.Rows(0)("in_end_time").ToString().Trim()
                Me.dtp_OutPunch_startTime.Value = Dt_SelectedMaster.Rows(0)("out_start_time").ToString()
                Me.dtp_OutPunch_EndTime.Value = Dt_SelectedMaster.Rows(0)("out_end_time").ToString()
                Me.txt_Minute.Text = Dt_SelectedMaster.Rows(0)("in_interval").ToString()
                Me.ddl_StuGroup.Text = Dt_SelectedMaster.Rows(0)("group_name").ToString()
            End If
        Catch ex As Exception
            Dim strError As String
            strError = ex.Message
            MsgBox(strError)
        End Try
    End Sub

    Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Any casing of "NEW", "MODIFY" or "VIEW" selects a mode in Load; strDbType defaults to "SQL"
    ''' and is passed to every business-object call.
    ''' </summary>
    Public Sub New(ByVal CallType As String, ByVal frmHeaderName As String, ByVal intMst_Id As Integer, ByVal intstuId As Integer, ByVal Dt_Selected_Record As DataTable, Optional ByVal strDbType As String = "SQL")
        strCallType = CallType
        Dt_SelectedMaster = Dt_Selected_Record
        strFormName = frmHeaderName
        strDatabaseType = strDbType
        _intMaster_Id = intMst_Id
        InitializeComponent()
    End Sub
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True only when every check passes; each Exit Function leaves the default False. The
    ''' times must run in this order: in start &lt; in end &lt; out start &lt; out end. For example,
    ''' in 08:00–09:00 and out 16:00–17:00 passes, but an out start of 08:30 fails the second check.
    ''' </summary>
    Function CheckControl() As Boolean
        Try
            Dim tdtINST As Date = dtp_InPunchStartTime.Value
            Dim tdtINET As Date = dtp_InPunchEndTime.Value
            Dim tdtOUtST As Date = dtp_OutPunch_startTime.Value
            Dim tdtOUTET As Date = dtp_OutPunch_EndTime.Value
            If tdtINST >= tdtINET Then
                MessageBox.Show("In Punch End Time Should be greater than In Punch Start Time", "Invalid In Punch End Time", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            If tdtINST >= tdtOUtST Then
                MessageBox.Show("Out Punch Start Time Should be greater than In Punch Start Time", "Invalid Out Punch Start Time", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            If tdtINET >= tdtOUTET Then
                MessageBox.Show("Out Punch End Time Should be greater than In Punch End Time", "Invalid Out Punch End Time", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            If tdtINET >= tdtOUtST Then
                MessageBox.Show("Out Punch Start Time Should be greater than In Punch End Time", "Invalid Out Punch Start Time", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            If tdtINET >= tdtOUTET Then
                MessageBox.Show("Out Punch End Time Should be greater than In Punch End Time", "Invalid Out Punch End Time", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            If tdtOUtST >= tdtOUTET Then
                MessageBox.Show("Out Punch End Time Should be greater than Out Punch Start Time", "Invalid Out Punch End Time", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            ' Only emptiness is checked here; any other text, numeric or not, is saved as typed.
            If txt_Minute.Text = "" Then
                MessageBox.Show("Duplicate Punch Interval cannot be blank", "Duplicate Punch Interval Required", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
            CheckControl = True
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function

    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try

            'Check for validations
            If Not CheckControl() Then Exit Sub

            ' New mode inserts and edit mode updates; the form closes only after a successful
            ' write, so a failed save keeps the user's input on screen.
            If blnNew = True Then

                If Not (m_Variable.blnWizardOn) Then
                    If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save),
                                   GetCaption(Caption.Save), MessageBoxButtons.YesNo,
                                   MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
                End If

                ' Insert_Data returns False both when AddMaster fails and when any exception is
                ' caught inside it.
                If Insert_Data() Then
                    If Not (m_Variable.blnWizardOn) Then
                        MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save),
                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    Me.Close()
                Else
                    MessageBox.Show("Error during save Process !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

            ElseIf blnEdit Then

                If Not (m_Variable.blnWizardOn) Then
                    If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update),
                                       GetCaption(Caption.Update), MessageBoxButtons.YesNo,
                                       MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
                End If

                If Update_data() Then
                    If Not (m_Variable.blnWizardOn) Then
                        MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update),
                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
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
    Private Sub Fill_StuGroup()
        Try
            Dim ObjDs As DataSet
            ' The "FILLSTUGROUP" key selects the group list source; the Using block disposes the
            ' business object after the combo is filled.
            Using objMasterBLL As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "FILLSTUGROUP", strDatabaseType, 1)
                ObjDs = objMasterBLL.GetMaster(0, strDatabaseType)
                If blnNew Then
                    ' New mode binds the "Master_info" table, other modes bind "Master_info1"; in
                    ' both cases the first item is preselected when the list is not empty.
                    Dt_StuGroup = objMasterBLL.GetMaster(0, strDatabaseType).Tables("Master_info")
                    ddl_StuGroup.Items.Clear()
                    ddl_StuGroup.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
                    ddl_StuGroup.SourceDataString = New String() {"group_name"}
                    ddl_StuGroup.SourceDataTable = Dt_StuGroup
                    If ddl_StuGroup.Items.Count > 0 Then
                        ddl_StuGroup.SelectedIndex = 0
                    End If
                Else
                    Dt_StuGroup2 = objMasterBLL.GetMaster(0, strDatabaseType).Tables("Master_info1")
                    ddl_StuGroup.Items.Clear()
                    ddl_StuGroup.LoadingType = CustomComboBox.CaricamentoCombo.ArrayList
                    ddl_StuGroup.SourceDataString = New String() {"group_name"}
                    ddl_StuGroup.SourceDataTable = Dt_StuGroup2
                    If ddl_StuGroup.Items.Count > 0 Then
                        ddl_StuGroup.SelectedIndex = 0
                    End If
                End If
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Maps the combo text back to an id by filtering the table loaded for the current mode. Single
    ''' quotes are doubled so the name stays one filter literal, e.g. O'Neil becomes 'O''Neil'. With
    ''' no match the id is -1, and that value is still written to stu_group_id on save.
    ''' </summary>
    Private Sub GetStuGroupId()
        Try
            Dim DrrSelectedrows() As DataRow
            If blnNew Then
                DrrSelectedrows = Dt_StuGroup.Select("group_name='" & ddl_StuGroup.Text.Trim.Replace("'", "''") & "'")
                If DrrSelectedrows.Length > 0 Then
                    intStuGroupID = CInt(DrrSelectedrows(0)("id").ToString())
                Else
                    intStuGroupID = -1
                End If
            Else
                DrrSelectedrows = Dt_StuGroup2.Select("group_name='" & ddl_StuGroup.Text.Trim.Replace("'", "''") & "'")
                If DrrSelectedrows.Length > 0 Then
                    intStuGroupID = CInt(DrrSelectedrows(0)("id").ToString())
                Else
                    intStuGroupID = -1
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the highest id reported by the "EMAILSMS" business object; if that call throws, the
    ''' message is shown and the function returns 0.
    ''' </summary>
    Public Function LoadMaxSmsEmailInterval() As Integer
        Using objMasterBLL As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "EMAILSMS", strDatabaseType, 1)
            Try
                Return objMasterBLL.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function


    ''' <summary>
    ''' Fills a new row in the empty DataSet from GetNewMasterDS with the picker values, the
    ''' interval text and the looked-up group id. A False result from AddMaster is turned into an
    ''' exception, so the function returns True only after the add succeeds.
    ''' </summary>
    Function Insert_Data() As Boolean
        Try
            GetStuGroupId()
            Using objMasterBLL As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "EMAILSMS", strDatabaseType, 1)
                objDataSet = objMasterBLL.GetNewMasterDS()
                Dim dr1 As DataRow = objDataSet.Tables("Master_info").NewRow()
                dr1("in_start_time") = dtp_InPunchStartTime.Value()
                dr1("in_end_time") = dtp_InPunchEndTime.Value()
                dr1("out_start_time") = dtp_OutPunch_startTime.Value()
                dr1("out_end_time") = dtp_OutPunch_EndTime.Value()
                dr1("punch_interval") = txt_Minute.Text
                dr1("stu_group_id") = intStuGroupID
                objDataSet.Tables("Master_info").Rows.Add(dr1)
                If Not objMasterBLL.AddMaster(objDataSet, strDatabaseType) Then
                    Throw New Exception("Insert Email/Sms Interval Failed")
                End If

                Insert_Data = True

            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Function

    ''' <summary>
    ''' Builds the same single row as Insert_Data, using the group from the locked combo, and sends
    ''' it to UpdateMaster. Errors appear in a plain MsgBox and leave the result False.
    ''' </summary>
    Function Update_data() As Boolean
        Try
            GetStuGroupId()
            Using objMasterBLL As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "EMAILSMS", strDatabaseType, 1)
                objDataSet = objMasterBLL.GetNewMasterDS()
                Dim dr1 As DataRow = objDataSet.Tables("Master_info").NewRow()
                dr1("in_start_time") = dtp_InPunchStartTime.Value()
                dr1("in_end_time") = dtp_InPunchEndTime.Value()
                dr1("out_start_time") = dtp_OutPunch_startTime.Value()
                dr1("out_end_time") = dtp_OutPunch_EndTime.Value()
                dr1("punch_interval") = txt_Minute.Text
                dr1("stu_group_id") = intStuGroupID
                objDataSet.Tables("Master_info").Rows.Add(dr1)
                If Not objMasterBLL.UpdateMaster(objDataSet, strDatabaseType) Then
                    Throw New Exception("Update Email/Sms Interval Failed")
                End If
                Update_data = True

            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function


    ''' <summary>
    ''' The rectangle is drawn one pixel inside the right and bottom edges (Width - 1, Height - 1)
    ''' so all four sides of the outline are visible.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim frm As Control = CType(sender, Control)
        If frm.Name = Me.Name Then
            Using bluePen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(bluePen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Matches the Resize event signature so it can be attached with AddHandler, and repaints the
    ''' whole form.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub


    ''' <summary>
    ''' In the code shown, only _intMaster_Id is ever assigned, by the parameterised constructor.
    ''' </summary>
    Private _p1 As String
    Private _strFormName As String
    Private _intMaster_Id As Integer
    Private _dt_Filter_Record As DataTable
    Private _strDbtype As String

    ''' <summary>
    ''' ReleaseCapture frees the mouse capture the panel took on mouse-down, so the message sent
    ''' afterwards can start a window move.
    ''' </summary>
    <DllImport("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function
    <DllImport("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function
    ''' <summary>
    ''' Sending WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat the click as a press on the
    ''' title bar, which starts a normal drag of the form.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    ''' <summary>
    ''' Dragging the header panel moves the form, except in wizard mode.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        If Not (m_Variable.blnWizardOn) Then
            ReleaseCapture()
            SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
        End If
    End Sub

End Class
