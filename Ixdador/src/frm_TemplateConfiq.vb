''' <summary>
''' Creates, modifies or shows one e-mail/SMS template (tbl_TemplateConfig) for employees (EMP_TEMPLATE)
''' or students (STU_TEMPLATE), with the fields it may hold.
''' </summary>
Public Class frm_TemplateConfiq
#Region "Variable Declaration"
    Private strCallType As String
    Private strFrmName As String
    Private strFormName As String
    Private strNewText As String
    Private intMasterId As Integer
    Private Dt_SelectedMaster As DataTable
    Private strDatabaseType As String
    Private strTemplateTag As String
    Private strRemarks As String
    ''' <summary>
    ''' WM_NCLBUTTONDOWN with HT_CAPTION makes a press on the header drag the borderless form.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Int32 = &HA1
    Public Const HT_CAPTION As Int32 = &H2
    Declare Auto Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
#End Region

    Public Sub New(ByVal CallType As String, ByVal strname As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal strDbtype As String = "SQL", Optional ByVal strFrmTag As String = "EMP_TEMPLATE")
        strCallType = CallType
        strFrmName = strname
        strFormName = frmHeaderName
        intMasterId = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record
        strNewText = strAddText
        strDatabaseType = strDbtype
        strTemplateTag = strFrmTag
        InitializeComponent()
    End Sub

    Private Sub frm_TemplateConfiq_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If strFormName <> "" Then
                Me.Text = strFormName
                lbl_Header.Text = strFormName
            End If
            ddl_Process.Items.AddRange(New Object() {"Email", "SMS"})
            ddl_Type.Items.AddRange(New Object() {"Late Arrival", "Early Departure", "Absent", "Present", "OnDuty", "Leave", "Real Time Punch"})
            If strCallType.ToUpper = "NEW" Then
                Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "EMP_MAXID", strDatabaseType, 1)
                    intMasterId = objMaster.GetMaxMasterID(strDatabaseType)
                End Using
                ddl_Process.SelectedIndex = 0
                ddl_Type.SelectedIndex = 0
                txt_MailHeader.Text = "Attendance Details"
            Else
                Fill_Data()
            End If
            Fill_Fields()
            If strCallType.ToUpper = "VIEW" Then
                ModGeneral.Enable_False(Me)
                btn_Save.Enabled = False
            End If
            AddHandler Me.Paint, AddressOf BorderPaint
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The template is read again by its id, as the Bulk SMS/Email screen's Change hands over only its
    ''' id, name and text.
    ''' </summary>
    Private Sub Fill_Data()
        Dim dtTemplate As DataTable
        Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, strTemplateTag, strDatabaseType, 1)
            dtTemplate = objMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
        End Using
        Dim dr() As DataRow = dtTemplate.Select("id=" & intMasterId)
        If dr.Length = 0 Then Exit Sub
        txt_Name.Text = dr(0)("name").ToString
        txt_ShortName.Text = dr(0)("short_name").ToString
        ddl_Process.Text = dr(0)("Process_tag").ToString
        ddl_Type.Text = dr(0)("Template_tag").ToString
        txt_MailHeader.Text = dr(0)("Process_name").ToString
        txt_Template.Text = dr(0)("mailheader").ToString
        strRemarks = dr(0)("remarks").ToString
    End Sub

    ''' <summary>
    ''' The fields a template of this kind may name; a double click puts one into the text as <<Field>>.
    ''' </summary>
    Private Sub Fill_Fields()
        If dgv_Fields.Columns.Count = 0 Then dgv_Fields.CreateTextBox("Field Name", "Field Name", 250, True, True)
        Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "FIELDTYPE", strDatabaseType, 1)
            dgv_Fields.DataSource = objMaster.GetMasterByName(If(ddl_Type.Text = "Real Time Punch", "REAL_TIME", "ATT_DTL"), If(strTemplateTag.ToUpper = "STU_TEMPLATE", 0, 1), 0, strDatabaseType).Tables("Master_info")
        End Using
        dgv_Fields.ReadOnly = True
    End Sub

    Private Sub dgv_Fields_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgv_Fields.CellDoubleClick
        If e.RowIndex < 0 Or Not txt_Template.Enabled Then Exit Sub
        txt_Template.SelectedText = "<<" & dgv_Fields.Rows(e.RowIndex).Cells(0).Value.ToString & ">>"
        txt_Template.Focus()
    End Sub

    Private Sub ddl_Type_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ddl_Type.SelectedIndexChanged
        If Me.Visible Then Fill_Fields()
    End Sub

    ''' <summary>
    ''' A template needs a name that no other e-mail (or SMS) template of its people has, and its text.
    ''' </summary>
    Private Function CheckControl() As Boolean
        If txt_Name.Text.Trim = "" Then
            MessageBox.Show("Please Enter Template Name !", "Template Name is Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txt_Name.Focus()
            Return False
        End If
        If txt_Template.Text.Trim = "" Then
            MessageBox.Show("Please Enter Template !", "Template is Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txt_Template.Focus()
            Return False
        End If
        Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, strTemplateTag, strDatabaseType, 1)
            If objMaster.IsAlreadyMasterName(txt_Name.Text.Trim, intMasterId, If(ddl_Process.Text = "SMS", 0, 1), strDatabaseType) Then
                MessageBox.Show("Please Check Template Name !", "Name Already Exist   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_Name.Focus()
                Return False
            End If
        End Using
        Return True
    End Function

    Private Function SaveTemplate() As Boolean
        Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "TEMPLATE", strDatabaseType, 1)
            Dim objDataSet As DataSet = objMaster.GetNewMasterDS()
            objDataSet.Tables("Master_info").Columns.Add("type")
            Dim dr As DataRow = objDataSet.Tables("Master_info").NewRow()
            dr("id") = intMasterId
            dr("name") = txt_Name.Text.Trim
            dr("short_name") = txt_ShortName.Text.Trim
            dr("Process_name") = txt_MailHeader.Text.Trim
            dr("Template_tag") = ddl_Type.Text
            dr("Process_tag") = ddl_Process.Text
            dr("mailheader") = txt_Template.Text
            dr("remarks") = If(strRemarks, "")
            dr("type") = If(strTemplateTag.ToUpper = "STU_TEMPLATE", "STUDENT", "EMPLOYEE")
            objDataSet.Tables("Master_info").Rows.Add(dr)
            If strCallType.ToUpper = "NEW" Then Return objMaster.AddMaster(objDataSet, strDatabaseType)
            Return objMaster.UpdateMaster(objDataSet, strDatabaseType)
        End Using
    End Function

    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            If Not CheckControl() Then Exit Sub
            Dim enmMessage As MessageBoxMessage = If(strCallType.ToUpper = "NEW", MessageBoxMessage.Save, MessageBoxMessage.Update)
            Dim enmCaption As Caption = If(strCallType.ToUpper = "NEW", Caption.Save, Caption.Update)
            If MessageBox.Show(ConfirmationMessage(enmMessage), GetCaption(enmCaption), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            If SaveTemplate() Then
                MessageBox.Show(ResultMessage(enmMessage), GetCaption(enmCaption), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
            End If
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
