''' <summary>
''' Creates, modifies or shows the outgoing mail account (table EmailSetup) used for e-mails and reports.
''' </summary>
Public Class frm_EmailSetup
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

    Private Sub frm_EmailSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If strFormName <> "" Then
                Me.Text = strFormName
                lbl_Header.Text = strFormName
            End If
            If strCallType.ToUpper = "NEW" Then
                Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "EMAILCONFIQ", strDatabaseType, 1)
                    intMasterId = objMaster.GetMaxMasterID(strDatabaseType)
                End Using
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

    Private Sub Fill_Data()
        If Dt_SelectedMaster Is Nothing OrElse Dt_SelectedMaster.Rows.Count = 0 Then Exit Sub
        With Dt_SelectedMaster.Rows(0)
            txt_SmtpServer.Text = .Item("smtp_server").ToString.Trim
            txt_SmtpPort.Text = .Item("smtp_port").ToString.Trim
            txt_UserName.Text = .Item("username").ToString.Trim
            txt_Password.Text = .Item("password").ToString
            txt_FromAddress.Text = .Item("fromAdress").ToString.Trim
            txt_Sender.Text = .Item("sender").ToString.Trim
            chk_IsDefault.Checked = .Item("is_default").ToString = "Yes"
        End With
    End Sub

    ''' <summary>
    ''' The account signs in and sends as its user name, so that must be an e-mail address; the server,
    ''' a numeric port, the password and a sender name no other account has are needed too.
    ''' </summary>
    Private Function CheckControl() As Boolean
        If txt_SmtpServer.Text.Trim = "" Then
            MessageBox.Show("Please Enter SMTP Server !", "SMTP Server is Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txt_SmtpServer.Focus()
            Return False
        End If
        If Val(txt_SmtpPort.Text) <= 0 OrElse Not IsNumeric(txt_SmtpPort.Text) Then
            MessageBox.Show("Please Enter SMTP Port !", "SMTP Port is Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txt_SmtpPort.Focus()
            Return False
        End If
        If Not ValidateEmail(txt_UserName, "Please enter the user name as an Email Id !") Then Return False
        If txt_Password.Text = "" Then
            MessageBox.Show("Please Enter Password !", "Password is Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txt_Password.Focus()
            Return False
        End If
        If txt_Sender.Text.Trim = "" Then
            MessageBox.Show("Please Enter Sender Name !", "Sender Name is Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txt_Sender.Focus()
            Return False
        End If
        Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "EMAILCONFIQ", strDatabaseType, 1)
            If objMaster.IsAlreadyMasterName(txt_Sender.Text.Trim, intMasterId, 0, strDatabaseType) Then
                MessageBox.Show("Please Check Sender Name !", "Name Already Exist   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_Sender.Focus()
                Return False
            End If
        End Using
        Return True
    End Function

    Private Function SaveSetup() As Boolean
        Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "EMAILCONFIQ", strDatabaseType, 1)
            Dim objDataSet As DataSet = objMaster.GetNewMasterDS()
            Dim dr As DataRow = objDataSet.Tables("Master_info").NewRow()
            dr("id") = intMasterId
            dr("sender") = txt_Sender.Text.Trim
            dr("mformat") = "H"
            dr("host") = ""
            If Dt_SelectedMaster IsNot Nothing AndAlso Dt_SelectedMaster.Rows.Count > 0 Then
                dr("mformat") = Dt_SelectedMaster.Rows(0)("mformat").ToString
                dr("host") = Dt_SelectedMaster.Rows(0)("host").ToString
            End If
            dr("username") = txt_UserName.Text.Trim
            dr("password") = txt_Password.Text
            dr("fromAdress") = txt_FromAddress.Text.Trim
            dr("smtp_server") = txt_SmtpServer.Text.Trim
            dr("smtp_port") = CInt(txt_SmtpPort.Text)
            dr("is_default") = If(chk_IsDefault.Checked, "Yes", "No")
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
            If SaveSetup() Then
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
