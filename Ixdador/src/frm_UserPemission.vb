''' <summary>
''' Sets the masters (branches, departments…) one user is allowed to see (user_app_permission).
''' </summary>
Public Class frm_UserPemission
#Region "Variable Declaration"
    Private strTagType As String
    Private strCallType As String
    Private strFormName As String
    Private intMasterId As Integer
    Private Dt_SelectedMaster As DataTable
    Private strDatabaseType As String
    Private dt_User As New DataTable
    Private dic_Masters As New Dictionary(Of String, DataTable)
    ''' <summary>
    ''' WM_NCLBUTTONDOWN with HT_CAPTION makes a press on the header drag the borderless form.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Int32 = &HA1
    Public Const HT_CAPTION As Int32 = &H2
    Declare Auto Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
#End Region

    Public Sub New(ByVal strTag As String, ByVal CallType As String, ByVal frmHeaderName As String, ByVal intMst_Id As Integer, ByVal Dt_Selected_Record As DataTable, Optional ByVal strDbtype As String = "SQL")
        strTagType = strTag
        strCallType = CallType
        strFormName = frmHeaderName
        intMasterId = intMst_Id
        Dt_SelectedMaster = Dt_Selected_Record
        strDatabaseType = strDbtype
        InitializeComponent()
    End Sub

    Private Sub frm_UserPemission_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If strFormName <> "" Then
                Me.Text = strFormName
                lbl_Header.Text = strFormName
            End If
            If strCallType.ToUpper = "NEW" Then
                ' Logins other than the administrator that have no allowed masters yet.
                Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "SELECT_USER", strDatabaseType, intGlobalUserID)
                    dt_User = objMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
                End Using
                ddl_User.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
                ddl_User.SourceDataString = New String(0) {"name"}
                ddl_User.SourceDataTable = dt_User
            Else
                ddl_User.Items.Add(Dt_SelectedMaster.Rows(0)("login_name").ToString)
                ddl_User.SelectedIndex = 0
                ddl_User.Enabled = False
            End If
            ddl_MasterType.Items.AddRange(New Object() {"Company", "Branch", "Department", "Designation", "Employee Group"})
            ddl_MasterType.SelectedIndex = 0
            If strCallType.ToUpper = "VIEW" Then
                ModGeneral.Enable_False(Me)
                ddl_MasterType.Enabled = True
                dgv_Permission.ReadOnly = True
                btn_Save.Enabled = False
            End If
            AddHandler Me.Paint, AddressOf BorderPaint
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>The master_tag of user_app_permission for the kind chosen.</summary>
    Private Function MasterTag() As String
        Return {"COMPANY", "BRANCH", "DEPARTMENT", "DESIGNATION", "CATEGORY"}(ddl_MasterType.SelectedIndex)
    End Function

    ''' <summary>
    ''' Shows the masters of the kind chosen, ticked where the user may see them
    ''' (spp_FillPermissionOnEditMode); each kind is read once, so ticks stay while kinds are switched.
    ''' </summary>
    Private Sub ddl_MasterType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddl_MasterType.SelectedIndexChanged
        Try
            If ddl_MasterType.SelectedIndex < 0 Then Exit Sub
            dgv_Permission.EndEdit()
            Dim strTag As String = MasterTag()
            If Not dic_Masters.ContainsKey(strTag) Then
                Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "USERPERMISSION", strDatabaseType, intGlobalUserID)
                    dic_Masters(strTag) = objMaster.Execute_StoredProcedure(strTag, Now, Now, intMasterId, strDatabaseType).Tables(0)
                End Using
            End If
            dgv_Permission.DataSource = Nothing
            dgv_Permission.AutoGenerateColumns = False
            dgv_Permission.Columns.Clear()
            dgv_Permission.DataSource = dic_Masters(strTag)
            dgv_Permission.CreateCheckBox("chk", "", 40, False, True, False, False)
            dgv_Permission.CreateTextBox("name", ddl_MasterType.Text, 300, True, True)
            dgv_Permission.CreateTextBox("id", "id", 0, True, False)
            dgv_Permission.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the user's allowed masters with the ticked ones of every kind shown.
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            If strCallType.ToUpper = "NEW" Then
                Dim rows() As DataRow = dt_User.Select("name='" & ddl_User.Text.Replace("'", "''") & "'")
                If rows.Length = 0 Then
                    MessageBox.Show("Please Select User !", "User is Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    ddl_User.Focus()
                    Exit Sub
                End If
                intMasterId = CInt(rows(0)("id"))
            End If
            dgv_Permission.EndEdit()
            Dim dtPermission As New DataTable
            For Each strCol As String In {"sno", "userid", "master_id", "master_tag"}
                dtPermission.Columns.Add(strCol)
            Next
            Dim intSno As Integer
            Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "USERPERMISSION", strDatabaseType, intGlobalUserID)
                intSno = objMaster.GetMaxMasterID(strDatabaseType)
            End Using
            For Each kv As KeyValuePair(Of String, DataTable) In dic_Masters
                For Each row As DataRow In kv.Value.Select("chk=1")
                    dtPermission.Rows.Add(intSno, intMasterId, row("id"), kv.Key)
                    intSno += 1
                Next
            Next
            If dtPermission.Rows.Count = 0 Then
                MessageBox.Show("Please Select at least one Master !", "Master is Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            Dim enmMessage As MessageBoxMessage = If(strCallType.ToUpper = "NEW", MessageBoxMessage.Save, MessageBoxMessage.Update)
            Dim enmCaption As Caption = If(strCallType.ToUpper = "NEW", Caption.Save, Caption.Update)
            If MessageBox.Show(ConfirmationMessage(enmMessage), GetCaption(enmCaption), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "USERPERMISSION", strDatabaseType, intGlobalUserID)
                objMaster.DeleteMaster(intMasterId, Now, 0, strDatabaseType)
            End Using
            Using objDevice As New BCLEFM.TORMENEXDevice(G_ConString, 0, strDatabaseType)
                If Not objDevice.BulkInsert_tran(dtPermission, "user_app_permission", "", strDatabaseType) Then Throw New Exception("Error during Save Process !")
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
