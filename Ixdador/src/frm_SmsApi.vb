''' <summary>
''' Creates, modifies or shows the SMS gateway (tbl_sms_api / tbl_smsapi_tran): the URL called to send
''' a message, with the recipient and text put in its placeholders.
''' </summary>
Public Class frm_SmsApi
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

    Private Sub frm_SmsApi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If strFormName <> "" Then
                Me.Text = strFormName
                lbl_Header.Text = strFormName
            End If
            If strCallType.ToUpper = "NEW" Then
                Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "SMSAPI", strDatabaseType, 1)
                    intMasterId = objMaster.GetMaxMasterID(strDatabaseType)
                End Using
            ElseIf Dt_SelectedMaster IsNot Nothing AndAlso Dt_SelectedMaster.Rows.Count > 0 Then
                With Dt_SelectedMaster.Rows(0)
                    txt_Name.Text = .Item("name").ToString
                    txt_ShortName.Text = .Item("short_name").ToString
                    txt_Api.Text = .Item("api").ToString
                    txt_Message.Text = .Item("message").ToString
                    txt_Remarks.Text = .Item("remarks").ToString
                End With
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
    ''' The parts of the API URL the senders fill in (tbl_smsapi_tran, read in sno order from the second
    ''' row on): first the URL itself, then one row per "name=<<Tag>>" of it, whose field_name <<Tag>> is
    ''' replaced by the number (tag To or Recipient) or the message text (tag Message).
    ''' </summary>
    Private Function ApiFields() As DataTable
        Dim dtTran As New DataTable
        For Each strCol As String In {"sno", "mst_id", "field_name", "field_value", "is_fixed", "tag"}
            dtTran.Columns.Add(strCol)
        Next
        dtTran.Rows.Add(0, intMasterId, "URL", txt_Api.Text.Trim.Split("?"c)(0), "Yes", "URL")
        For Each m As System.Text.RegularExpressions.Match In System.Text.RegularExpressions.Regex.Matches(txt_Api.Text, "([^?&=]+)=(<<([^<>]+)>>)")
            dtTran.Rows.Add(0, intMasterId, m.Groups(2).Value, m.Groups(1).Value, "No", m.Groups(3).Value)
        Next
        Return dtTran
    End Function

    ''' <summary>
    ''' An API needs a name no other API has, and an http URL with a place for the number and one for the text.
    ''' </summary>
    Private Function CheckControl() As Boolean
        If txt_Name.Text.Trim = "" Then
            MessageBox.Show("Please Enter API Name !", "API Name is Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txt_Name.Focus()
            Return False
        End If
        Dim strTags As String = String.Join(",", ApiFields().AsEnumerable().Select(Function(r) r("tag").ToString.ToUpper))
        If Not txt_Api.Text.Trim.ToLower.StartsWith("http") OrElse Not (strTags.Contains("TO") Or strTags.Contains("RECIPIENT")) OrElse Not strTags.Contains("MESSAGE") Then
            MessageBox.Show("Please Enter the API URL with to=<<To>> and text=<<Message>> where the gateway takes the number and the text !", "API URL is Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txt_Api.Focus()
            Return False
        End If
        Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "SMSAPI", strDatabaseType, 1)
            If objMaster.IsAlreadyMasterName(txt_Name.Text.Trim, intMasterId, 0, strDatabaseType) Then
                MessageBox.Show("Please Check API Name !", "Name Already Exist   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_Name.Focus()
                Return False
            End If
        End Using
        Return True
    End Function

    ''' <summary>
    ''' Saves the API and its URL parts; a changed API is written anew under its own id.
    ''' </summary>
    Private Function SaveApi() As Boolean
        Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "SMSAPI", strDatabaseType, 1)
            Dim objDataSet As DataSet = objMaster.GetNewMasterDS()
            Dim dr As DataRow = objDataSet.Tables("Master_info").NewRow()
            dr("id") = intMasterId
            dr("name") = txt_Name.Text.Trim
            dr("short_name") = txt_ShortName.Text.Trim
            dr("api") = txt_Api.Text.Trim
            dr("message") = txt_Message.Text
            dr("remarks") = txt_Remarks.Text.Trim
            objDataSet.Tables("Master_info").Rows.Add(dr)
            If strCallType.ToUpper <> "NEW" Then objMaster.DeleteMaster(intMasterId, Nothing, 0, strDatabaseType)
            If Not objMaster.AddMaster(objDataSet, strDatabaseType) Then Return False
        End Using
        Dim dtTran As DataTable = ApiFields()
        Using objSno As New BCLEFM.TORMENEXCommonMaster(G_ConString, "SMSAPI_SNO", strDatabaseType, 1)
            Dim intSno As Integer = objSno.GetMaxMasterID(strDatabaseType)
            For Each drTran As DataRow In dtTran.Rows
                drTran("sno") = intSno
                intSno += 1
            Next
        End Using
        Using objDevice As New BCLEFM.TORMENEXDevice(G_ConString, 0, strDatabaseType)
            Return objDevice.BulkInsert_tran(dtTran, "tbl_smsapi_tran", "", strDatabaseType)
        End Using
    End Function

    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            If Not CheckControl() Then Exit Sub
            Dim enmMessage As MessageBoxMessage = If(strCallType.ToUpper = "NEW", MessageBoxMessage.Save, MessageBoxMessage.Update)
            Dim enmCaption As Caption = If(strCallType.ToUpper = "NEW", Caption.Save, Caption.Update)
            If MessageBox.Show(ConfirmationMessage(enmMessage), GetCaption(enmCaption), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            If SaveApi() Then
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
