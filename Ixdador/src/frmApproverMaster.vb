''' <summary>
''' Creates, modifies or shows one approver (tbl_ApprovelMaster): a login that approves leave, on duty
''' or attendance for the employees of its team (Team Management).
''' </summary>
Public Class frmApproverMaster
#Region "Variable Declaration"
    Private strCallType As String
    Private strFormName As String
    Private strNewText As String
    Private intMasterId As Integer
    Private Dt_SelectedMaster As DataTable
    Private strDatabaseType As String
    Private dt_Login As New DataTable
    ''' <summary>
    ''' WM_NCLBUTTONDOWN with HT_CAPTION makes a press on the header drag the borderless form.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Int32 = &HA1
    Public Const HT_CAPTION As Int32 = &H2
    Declare Auto Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
#End Region

    Public Sub New(ByVal CallType As String, ByVal frmHeaderName As String, Optional ByVal intMst_Id As Integer = 0, Optional ByVal Dt_Selected_Record As DataTable = Nothing, Optional ByVal strAddText As String = "", Optional ByVal strDbtype As String = "SQL")
        strCallType = CallType
        strFormName = frmHeaderName
        intMasterId = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record
        strNewText = strAddText
        strDatabaseType = strDbtype
        InitializeComponent()
    End Sub

    Private Sub frmApproverMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If strFormName <> "" Then
                Me.Text = strFormName
                lbl_Header.Text = strFormName
            End If
            ddl_UserType.Items.AddRange(New Object() {"Leave", "On Duty", "Attendance"})
            ddl_RoleType.Items.AddRange(New Object() {"Normal", "Super"})
            ddl_RoleType.SelectedIndex = 0
            If strCallType.ToUpper = "NEW" Then
                ' Logins that are not approvers yet.
                Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "USERAPPROVER", strDatabaseType, intGlobalUserID)
                    dt_Login = objMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
                End Using
                ddl_Approver.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                ddl_Approver.SourceDataString = New String(0) {"login_name"}
                ddl_Approver.SourceDataTable = dt_Login
            ElseIf Dt_SelectedMaster IsNot Nothing AndAlso Dt_SelectedMaster.Rows.Count > 0 Then
                With Dt_SelectedMaster.Rows(0)
                    ddl_Approver.Items.Add(.Item("UserName").ToString)
                    ddl_Approver.SelectedIndex = 0
                    ddl_Approver.Enabled = False
                    ddl_UserType.Text = .Item("ApprovelType").ToString
                    ddl_RoleType.Text = .Item("RoleType").ToString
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
    ''' Saves the login as approver of leave, on duty or attendance (Tag_Type L, O, A), as a user
    ''' (User_Type U) with a normal or super role (Role_Type N, S); a changed approver is written anew.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            If strCallType.ToUpper = "NEW" Then
                Dim rows() As DataRow = dt_Login.Select("login_name='" & ddl_Approver.Text.Replace("'", "''") & "'")
                If rows.Length = 0 Then
                    MessageBox.Show("Please Select Approver !", "Approver is Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    ddl_Approver.Focus()
                    Exit Sub
                End If
                intMasterId = CInt(rows(0)("id"))
            End If
            If ddl_UserType.SelectedIndex < 0 Then
                MessageBox.Show("Please Select Approver Type !", "Approver Type is Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ddl_UserType.Focus()
                Exit Sub
            End If
            Dim enmMessage As MessageBoxMessage = If(strCallType.ToUpper = "NEW", MessageBoxMessage.Save, MessageBoxMessage.Update)
            Dim enmCaption As Caption = If(strCallType.ToUpper = "NEW", Caption.Save, Caption.Update)
            If MessageBox.Show(ConfirmationMessage(enmMessage), GetCaption(enmCaption), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            Dim dtApprover As New DataTable
            For Each strCol As String In {"sno", "emp_userid", "userName", "Tag_Type", "User_Type", "Role_Type"}
                dtApprover.Columns.Add(strCol)
            Next
            Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "APPROVER", strDatabaseType, intGlobalUserID)
                Dim intSno As Integer = 1 + objMaster.GetMaster(0, strDatabaseType).Tables("Master_info").AsEnumerable().Select(Function(r) CInt(r("sno"))).DefaultIfEmpty(0).Max()
                dtApprover.Rows.Add(intSno, intMasterId, ddl_Approver.Text.Trim, "LOA".Substring(ddl_UserType.SelectedIndex, 1), "U", If(ddl_RoleType.Text = "Super", "S", "N"))
                If strCallType.ToUpper <> "NEW" Then objMaster.DeleteMaster(intMasterId, Now.Date, 0, strDatabaseType)
            End Using
            Using objDevice As New BCLEFM.TORMENEXDevice(G_ConString, 0, strDatabaseType)
                If Not objDevice.BulkInsert_tran(dtApprover, "tbl_ApprovelMaster", "", strDatabaseType) Then Throw New Exception("Error during Save Process !")
            End Using
            MessageBox.Show(ResultMessage(enmMessage), GetCaption(enmCaption), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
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
