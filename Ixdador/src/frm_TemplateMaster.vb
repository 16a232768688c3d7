''' <summary>
''' Creates, modifies or shows one memo template (template_master).
''' </summary>
Public Class frm_TemplateMaster
#Region "Variable Declaration"
    Private strCallType As String
    Private strFrmName As String
    Private strFormName As String
    Private strNewText As String
    Private intMasterId As Integer
    Private Dt_SelectedMaster As DataTable
    Private strDatabaseType As String
    ''' <summary>
    ''' WM_NCLBUTTONDOWN with HT_CAPTION makes a press on the header drag the borderless form.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Int32 = &HA1
    Public Const HT_CAPTION As Int32 = &H2
    Declare Auto Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
#End Region

    Public Sub New(ByVal CallType As String, ByVal strname As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal strDbtype As String = "SQL")
        strCallType = CallType
        strFrmName = strname
        strFormName = frmHeaderName
        intMasterId = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record
        strNewText = strAddText
        strDatabaseType = strDbtype
        InitializeComponent()
    End Sub

    Private Sub frm_TemplateMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If strFormName <> "" Then
                Me.Text = strFormName
                lbl_Header.Text = strFormName
            End If
            If strCallType.ToUpper = "NEW" Then
                intMasterId = LoadMaxID()
                txt_Name.Text = strNewText
            Else
                Fill_Data()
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

    ''' <summary>
    ''' Shows the template picked in the list (its dates come as dd/MM/yyyy text).
    ''' </summary>
    Private Sub Fill_Data()
        If Dt_SelectedMaster Is Nothing OrElse Dt_SelectedMaster.Rows.Count = 0 Then Exit Sub
        With Dt_SelectedMaster.Rows(0)
            txt_Name.Text = .Item("name").ToString.Trim
            If .Item("from_date").ToString <> "" Then dtp_FromDate.Value = stringToDate(.Item("from_date").ToString, "dd/MM/yyyy")
            If .Item("to_date").ToString <> "" Then dtp_ToDate.Value = stringToDate(.Item("to_date").ToString, "dd/MM/yyyy")
            txt_TemplateDetails.Text = .Item("template_details").ToString
            txt_Remarks.Text = .Item("remarks").ToString
        End With
    End Sub

    Private Function LoadMaxID() As Integer
        Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "TEMPLATE_MST", strDatabaseType, 1)
            Return objMaster.GetMaxMasterID(strDatabaseType)
        End Using
    End Function

    ''' <summary>
    ''' A template needs a name no other template has, and a period that does not end before it starts.
    ''' </summary>
    Private Function CheckControl() As Boolean
        If txt_Name.Text.Trim = "" Then
            MessageBox.Show("Please Enter Template Name !", "Template Name is Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txt_Name.Focus()
            Return False
        End If
        If dtp_ToDate.Value.Date < dtp_FromDate.Value.Date Then
            MessageBox.Show("To Date should not be less than From Date !", "Invalid To Date", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            dtp_ToDate.Focus()
            Return False
        End If
        Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "TEMPLATE_MST", strDatabaseType, 1)
            If objMaster.IsAlreadyMasterName(txt_Name.Text.Trim, intMasterId, 0, strDatabaseType) Then
                MessageBox.Show("Please Check Template Name !", "Name Already Exist   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_Name.Focus()
                Return False
            End If
        End Using
        Return True
    End Function

    Private Function SaveTemplate() As Boolean
        Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "TEMPLATE_MST", strDatabaseType, 1)
            Dim objDataSet As DataSet = objMaster.GetNewMasterDS()
            Dim dr As DataRow = objDataSet.Tables("Master_info").NewRow()
            dr("id") = intMasterId
            dr("name") = txt_Name.Text.Trim
            dr("from_date") = dtp_FromDate.Value.Date
            dr("to_date") = dtp_ToDate.Value.Date
            dr("template_details") = txt_TemplateDetails.Text
            dr("remarks") = txt_Remarks.Text.Trim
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
