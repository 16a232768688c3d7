' Provides a dialog for adding, editing or viewing one subject record: its name, display name,
' subject type and remarks. The constructor stores the call type, the record id, an optional table
' holding the selected record and the database type. Load then picks a mode from the call type,
' fills the subject-type list and, for MODIFY and VIEW, copies the first row of that table into
' the controls. Saving validates the fields, checks both names for duplicates through
' BCLEFM.TORMENEXCommonMaster, usually asks for confirmation, and writes a single Master_info row
' as an insert or an update. Dragging the header panel moves the window.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Color
Imports System.Drawing.Text
Imports System.Data.SqlClient
Imports System.Data.SqlTypes.SqlString
Imports System.Resources
Public Class frm_SubjectMaster
#Region "Variable Declaration"
    ''' <summary>
    ''' Holds the dataset built by the last Add_subject or Update_subject call; each call replaces
    ''' it.
    ''' </summary>
    Dim objDataSet As DataSet
    Dim strCallType, strFormHeader, strNewText, strFormName As String
    Dim strEmpNm, strTagType, strNm, strFile As String
    ''' <summary>
    ''' Replaced by the constructor with the caller's table; Fill_Data reads only its first row.
    ''' </summary>
    Dim Dt_SelectedMaster As New DataTable
    ''' <summary>
    ''' blnNew and blnEdit choose the save path in btn_Save_Click; both stay False in VIEW mode or
    ''' for an unknown call type, so Save then does nothing.
    ''' </summary>
    Dim blnLoad, blnNew, blnEdit As Boolean
    Dim blnadd As Boolean
    ''' <summary>
    ''' Passed to both duplicate-name checks and written as the row id; in NEW mode LoadMaxSubjectID
    ''' replaces the constructor value at load and again at save.
    ''' </summary>
    Dim intSubjectID As Integer
    ''' <summary>
    ''' Passed to every TORMENEXCommonMaster call; the constructor defaults it to "SQL".
    ''' </summary>
    Dim strDatabaseType As String
    ''' <summary>
    ''' This window message and hit-test code are sent together in lbl_Header_MouseDown, so Windows
    ''' treats a press on the header as a press on the title bar.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Int32 = &HA1
    Public Const HT_CAPTION As Int32 = &H2

    Declare Auto Function SendMessage Lib "user32.dll" _
   Alias "SendMessage" (ByVal hWnd As IntPtr,
                        ByVal Msg As Int32,
                        ByVal wParam As Int32,
                        ByVal lParam As Int32) As Int32

    Declare Function ReleaseCapture Lib "user32.dll" _
       Alias "ReleaseCapture" () As Boolean
#End Region
#Region "Main Form Events"
    ''' <summary>
    ''' The call type is upper-cased before comparing, so "new", "New" and "NEW" all take the same
    ''' branch. Fill_combo must run before Fill_Data because it clears the list and selects the
    ''' first item, which Fill_Data then overrides with the stored type.
    ''' </summary>
    Private Sub frm_SubjectMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            blnLoad = True
            chk_isdiscriptive.Visible = False

            If strCallType.ToUpper = "NEW" Then
                blnNew = True
                blnEdit = False
                Fill_combo()
                intSubjectID = LoadMaxSubjectID()
            ElseIf strCallType.ToUpper = "MODIFY" Then
                blnNew = False
                blnEdit = True
                Fill_combo()
                Fill_Data()
            ElseIf strCallType.ToUpper = "VIEW" Then
                ' VIEW disables the form's controls through ModGeneral.Enable_False and also
                ' disables Save; neither mode flag is set here.
                ModGeneral.Enable_False(Me)
                btn_Save.Enabled = False
                Fill_combo()
                Fill_Data()
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region
#Region "User Defined Sub & Functions"

    ''' <summary>
    ''' Copies the first selected row into the controls, turning a DBNull column into "" (or 0 for
    ''' the checkbox); for example, a null remarks column leaves txt_remarks empty. Nothing changes
    ''' when the table has no rows.
    ''' </summary>
    Private Sub Fill_Data()
        Try
            If Dt_SelectedMaster.Rows.Count > 0 Then
                txt_name.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("sub_name")), "", Dt_SelectedMaster.Rows(0)("sub_name"))
                txt_disp_name.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("disp_name")), "", Dt_SelectedMaster.Rows(0)("disp_name"))
                ddl_SubjectType.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("sub_type")), "", Dt_SelectedMaster.Rows(0)("sub_type"))
                txt_remarks.Text = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("remarks")), "", Dt_SelectedMaster.Rows(0)("remarks"))
                ' The checkbox is hidden at load, and its value is not written back on save.
                chk_isdiscriptive.Checked = IIf(IsDBNull(Dt_SelectedMaster.Rows(0)("IsDiscriptiveAllow")), 0, Dt_SelectedMaster.Rows(0)("IsDiscriptiveAllow"))
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub Fill_combo()
        Try

            Dim MTGCitems() As MTGCComboBoxItem = _
              {New MTGCComboBoxItem("Language", "", "", ""), _
                New MTGCComboBoxItem("Non Language", "", "", ""), _
                 New MTGCComboBoxItem("CO-SCHOLARSHIP AREA", "", "", ""), _
                    New MTGCComboBoxItem("CO-CURRICULAR ACTIVITY", "", "", ""), _
                       New MTGCComboBoxItem("Personal & Social Traits", "", "", ""), _
                          New MTGCComboBoxItem("Honours", "", "", ""), _
                             New MTGCComboBoxItem("Elective", "", "", "")}

            ddl_SubjectType.SelectedIndex = -1
            ddl_SubjectType.Items.Clear()

            ' The list is switched to manual loading before the seven fixed items are added;
            ' selecting index 0 makes "Language" the default for a new record.
            ddl_SubjectType.LoadingType = CustomCombobox.CaricamentoCombo.Manuale
            ddl_SubjectType.Items.AddRange(MTGCitems)
            ddl_SubjectType.SelectedIndex = 0

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when every check passes; each failing check leaves by Exit Function, which
    ''' returns the default False. Empty fields are checked first, then display-name uniqueness,
    ''' then name uniqueness, so only the first problem is reported.
    ''' </summary>
    Public Function CheckControl() As Boolean
        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
        If IsFieldFilled(txt_name, ep, "Please Enter Name !", "Name is Required") = False Then Exit Function
        If IsFieldFilled(txt_disp_name, ep, "Please Enter Display Name", "Display Name is Required") = False Then Exit Function

        If IsAlreadyExistCommonDispName(txt_disp_name.Text.Trim, intSubjectID.ToString) = True Then
            MessageBox.Show("Please Check Display Name !", "Display Name Already Exist   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End If

        If IsAlreadyExistCommonMaster(txt_name.Text.Trim, intSubjectID.ToString) = True Then
            MessageBox.Show("Please Check Name !", "Name Already Exist   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End If

        Return True
    End Function

    ''' <summary>
    ''' Queries against the SUB_NAME column, reading txt_name and intSubjectID directly, and passes
    ''' 0 where IsAlreadyExistCommonDispName passes 1.
    ''' </summary>
    Public Function IsAlreadyExistCommonMaster(ByVal CompanyNm As String, ByVal strcompcode As String) As Boolean
        Using Obj As New BCLEFM.TORMENEXCommonMaster(G_ConString, "SUB_NAME", strDatabaseType, 1)
            Dim blnAlreadyExist As Boolean
            blnAlreadyExist = Obj.IsAlreadyMasterName(txt_name.Text.Trim, intSubjectID.ToString, 0, strDatabaseType, DateTime.MinValue)
            Return blnAlreadyExist 'Return if company name already exist or not 
        End Using
    End Function
    ''' <summary>
    ''' Same lookup against SUB_DISP_NAME, reading txt_disp_name and intSubjectID, with 1 as the
    ''' third argument.
    ''' </summary>
    Public Function IsAlreadyExistCommonDispName(ByVal CompanyNm As String, ByVal strcompcode As String) As Boolean
        Using Obj As New BCLEFM.TORMENEXCommonMaster(G_ConString, "SUB_DISP_NAME", strDatabaseType, 1)
            Dim blnAlreadyExist As Boolean
            blnAlreadyExist = Obj.IsAlreadyMasterName(txt_disp_name.Text.Trim, intSubjectID.ToString, 1, strDatabaseType, DateTime.MinValue)
            Return blnAlreadyExist 'Return if company name already exist or not 
        End Using
    End Function

    ''' <summary>
    ''' If the user answers No, or the save fails, the form stays open. It closes only after a
    ''' successful save.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        ' In edit mode under the wizard, neither the confirmation nor the result message is shown,
        ' but the form still closes after a successful update.
        Try
            If CheckControl() = False Then Exit Sub
            If blnNew = True Then
                If MessageBox.Show(ModGeneral.ConfirmationMessage(MessageBoxMessage.Save), ModGeneral.GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    If Add_subject() = True Then
                        MessageBox.Show(ModGeneral.ResultMessage(MessageBoxMessage.Save), ModGeneral.GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                    End If
                Else
                    Exit Sub
                End If

            ElseIf blnEdit = True Then
                If m_Variable.blnWizardOn = True Then
                    'Add no need to show message when call from wizard.
                ElseIf MessageBox.Show(ModGeneral.ConfirmationMessage(MessageBoxMessage.Update), ModGeneral.GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                    Exit Sub
                End If
                If Update_subject() = True Then
                    If m_Variable.blnWizardOn = False Then
                        MessageBox.Show(ModGeneral.ResultMessage(MessageBoxMessage.Update), ModGeneral.GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    Me.Close()
                Else
                    Exit Sub
                End If
            End If
           
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Builds one Master_info row from the controls in the empty dataset returned by GetNewMasterDS
    ''' and inserts it. Any failure, including AddMaster returning False, is shown through
    ''' ShowErrorMessage and the function then returns False, which keeps the form open.
    ''' </summary>
    Function Add_subject() As Boolean
        Try
            Using BCLCM As New BCLEFM.TORMENEXCommonMaster(G_ConString, "SUBJECTMST", strDatabaseType, 1)
                objDataSet = BCLCM.GetNewMasterDS()
                Dim NewRow As DataRow
                NewRow = objDataSet.Tables("Master_info").NewRow()
                ' The id is read again at save time, replacing the value loaded when the form
                ' opened, so the row gets whatever GetMaxMasterID returns at this moment.
                intSubjectID = LoadMaxSubjectID()
                NewRow("id") = intSubjectID
                NewRow("sub_name") = txt_name.Text
                NewRow("disp_name") = txt_disp_name.Text
                NewRow("sub_type") = ddl_SubjectType.Text
                NewRow("remarks") = txt_remarks.Text
                ' chkdes is always written as 0, whatever the checkbox holds.
                NewRow("chkdes") = 0
                objDataSet.Tables("Master_info").Rows.Add(NewRow)

                'NOTE: HERE CALL THE TORMENEX FUNCTION FOR INSERTING DATASET
                If BCLCM.AddMaster(objDataSet, strDatabaseType) = False Then
                    Throw New Exception("Insert Subject Master Failed")
                End If
                Return True
            End Using

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function
    ''' <summary>
    ''' If the lookup fails, the exception is passed on to the caller, which shows the message.
    ''' </summary>
    Public Function LoadMaxSubjectID() As Integer
        Using BCLCM As New BCLEFM.TORMENEXCommonMaster(G_ConString, "SUBJECTMST", strDatabaseType, 1)
            Try
                Return BCLCM.GetMaxMasterID(strDatabaseType)
            Catch ex As Exception
                Throw
            End Try
            Return Nothing
        End Using
    End Function
    ''' <summary>
    ''' Unlike Add_subject, keeps the id given to the constructor and sends UpdateMaster a freshly
    ''' built row carrying that id instead of editing the loaded row. Failures are handled the same
    ''' way, ending with a False result.
    ''' </summary>
    Function Update_subject() As Boolean
        Try
            Using BCLCM As New BCLEFM.TORMENEXCommonMaster(G_ConString, "SUBJECTMST", strDatabaseType, 1)
                objDataSet = BCLCM.GetNewMasterDS()
                Dim NewRow As DataRow
                NewRow = objDataSet.Tables("Master_info").NewRow()
                NewRow("id") = intSubjectID
                NewRow("sub_name") = txt_name.Text
                NewRow("disp_name") = txt_disp_name.Text
                NewRow("sub_type") = ddl_SubjectType.Text
                NewRow("remarks") = txt_remarks.Text
                NewRow("chkdes") = 0
                objDataSet.Tables("Master_info").Rows.Add(NewRow)
                If BCLCM.UpdateMaster(objDataSet, strDatabaseType) = False Then
                    Throw New Exception("Update Subject Master Failed")
                End If
                Return True
            End Using

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function
#End Region

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Only stores the arguments before InitializeComponent; nothing is read until Load, so a
    ''' MODIFY or VIEW caller must pass the selected record table here.
    ''' </summary>
    Sub New(ByVal CallType As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal strDbtype As String = "SQL")
        MyBase.New()
        strCallType = CallType
        strNewText = strAddText
        intSubjectID = intMst_Id

        Dt_SelectedMaster = Dt_Selected_Record
        strFormName = frmHeaderName
        strDatabaseType = strDbtype
        InitializeComponent()
    End Sub

#Region "Border Print on Form"
    ''' <summary>
    ''' Draws a blue outline only when the painted control is the form itself. Width - 1 and Height
    ''' - 1 keep the right and bottom edges inside the drawable area; on a 400-pixel-wide form, for
    ''' example, the outline spans x = 0 to 399.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim frm As Control = CType(sender, Control)
        If frm.Name = Me.Name Then
            e.Graphics.DrawRectangle(New Pen(Color.Blue), New Rectangle(0, 0, Width - 1, Height - 1))
        End If
        GC.Collect()
    End Sub
    Dim blnSizeChange As Boolean
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        If blnSizeChange = True Then Exit Sub
        Me.Invalidate(sender, e)
    End Sub
#End Region

#Region "ToolBar Button Click"
    ''' <summary>
    ''' Releasing mouse capture first lets the WM_NCLBUTTONDOWN and HT_CAPTION message start a
    ''' normal window drag, so a press on the header panel moves the form. This is skipped while the
    ''' wizard is running.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        If m_Variable.blnWizardOn = True Then Exit Sub
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
#End Region
End Class
