''' <summary>
''' Creates, modifies or shows one program user: login name, password, the employee and role behind it.
''' </summary>
Public Class frmUserMst
#Region "Variable Declaration"
    Private strCallType As String
    Private Dt_SelectedMaster As DataTable
    Private intMasterId As Integer
    Private strDatabaseType As String
    Private dt_Employee As New DataTable
    Private dt_Role As New DataTable
    ''' <summary>
    ''' WM_NCLBUTTONDOWN with HT_CAPTION makes a press on the header drag the borderless form.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Int32 = &HA1
    Public Const HT_CAPTION As Int32 = &H2
    Declare Auto Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
#End Region

    Public Sub New(ByVal CallType As String, ByVal Dt_Selected_Record As DataTable, ByVal intMst_Id As Integer, Optional ByVal strDbtype As String = "SQL")
        strCallType = CallType
        Dt_SelectedMaster = Dt_Selected_Record
        intMasterId = intMst_Id
        strDatabaseType = strDbtype
        InitializeComponent()
    End Sub

    Private Sub frmUserMst_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Fill_Combos()
            If strCallType.ToUpper <> "NEW" AndAlso Dt_SelectedMaster IsNot Nothing AndAlso Dt_SelectedMaster.Rows.Count > 0 Then
                With Dt_SelectedMaster.Rows(0)
                    txt_LoginName.Text = .Item("login_name").ToString.Trim
                    Dim rows() As DataRow = dt_Employee.Select("employee_id=" & Val(.Item("emp_id").ToString))
                    If rows.Length > 0 Then ddl_Employee.Text = rows(0)("Employee_Name").ToString
                End With
                Using objUser As New BCLEFM.TORMENEXUser(G_ConString, strDatabaseType)
                    Dim dtCheck As DataTable = objUser.Execute_SP_User("CHECK", strDatabaseType, 0, intMasterId, "").Tables("User_info")
                    If dtCheck.Rows.Count > 0 Then
                        Dim rows() As DataRow = dt_Role.Select("id=" & dtCheck.Rows(0)("roleid").ToString)
                        If rows.Length > 0 Then ddl_Role.Text = rows(0)("name").ToString
                    End If
                End Using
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
    ''' Employees no other login is linked to (EMPMSTT) and the roles of Role Master.
    ''' </summary>
    Private Sub Fill_Combos()
        Using objMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "EMPMSTT", strDatabaseType, intGlobalUserID)
            dt_Employee = objMaster.GetMaster(intMasterId, strDatabaseType).Tables("Master_info")
        End Using
        ddl_Employee.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
        ddl_Employee.SourceDataString = New String(0) {"Employee_Name"}
        ddl_Employee.SourceDataTable = dt_Employee
        Using objUser As New BCLEFM.TORMENEXUser(G_ConString, strDatabaseType)
            dt_Role = objUser.Execute_SP_User("ROLE", strDatabaseType, 0, 0, "").Tables("User_info")
        End Using
        ddl_Role.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
        ddl_Role.SourceDataString = New String(0) {"name"}
        ddl_Role.SourceDataTable = dt_Role
    End Sub

    ''' <summary>
    ''' A login needs a name no other login has and, when new, a password typed twice alike; a
    ''' modified login keeps its password while both boxes are left empty.
    ''' </summary>
    Private Function CheckControl() As Boolean
        If txt_LoginName.Text.Trim = "" Then
            MessageBox.Show("Please Enter Login Name !", "Login Name is Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txt_LoginName.Focus()
            Return False
        End If
        If (strCallType.ToUpper = "NEW" Or txt_Password.Text <> "") AndAlso txt_Password.Text.Trim = "" Then
            MessageBox.Show("Please Enter Password !", "Password is Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txt_Password.Focus()
            Return False
        End If
        If txt_Password.Text <> txt_ConfirmPassword.Text Then
            MessageBox.Show("Password and Confirm Password do not match !", "Confirm Password", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txt_ConfirmPassword.Focus()
            Return False
        End If
        Using objUser As New BCLEFM.TORMENEXUser(G_ConString, strDatabaseType)
            For Each row As DataRow In objUser.GetUser_Info(strDatabaseType).Tables("Users_info").Rows
                If CInt(row("id")) <> intMasterId AndAlso String.Equals(row("login_name").ToString.Trim, txt_LoginName.Text.Trim, StringComparison.OrdinalIgnoreCase) Then
                    MessageBox.Show("Please Check Login Name !", "Name Already Exist   ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txt_LoginName.Focus()
                    Return False
                End If
            Next
        End Using
        Return True
    End Function

    ''' <summary>
    ''' Saves the login, its password as frmLogin checks it (EncryptData of the trimmed text), and
    ''' gives it the chosen role (none takes any role away).
    ''' </summary>
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Try
            If Not CheckControl() Then Exit Sub
            Dim enmMessage As MessageBoxMessage = If(strCallType.ToUpper = "NEW", MessageBoxMessage.Save, MessageBoxMessage.Update)
            Dim enmCaption As Caption = If(strCallType.ToUpper = "NEW", Caption.Save, Caption.Update)
            If MessageBox.Show(ConfirmationMessage(enmMessage), GetCaption(enmCaption), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            Dim dsUser As New DataSet
            Dim dt As DataTable = dsUser.Tables.Add("Users_info")
            For Each strCol As String In {"id", "login_name", "user_password", "login_type", "mobile_no", "user_emailid", "emp_id", "remarks", "is_active"}
                dt.Columns.Add(strCol)
            Next
            Dim rowsEmp() As DataRow = dt_Employee.Select("Employee_Name='" & ddl_Employee.Text.Replace("'", "''") & "'")
            Dim rowsRole() As DataRow = dt_Role.Select("name='" & ddl_Role.Text.Replace("'", "''") & "'")
            dt.Rows.Add(If(strCallType.ToUpper = "NEW", 0, intMasterId), txt_LoginName.Text.Trim, If(txt_Password.Text.Trim = "", "", EncryptData(txt_Password.Text.Trim)),
                        If(rowsRole.Length > 0, rowsRole(0)("name").ToString, "User"), "", "", If(rowsEmp.Length > 0, CInt(rowsEmp(0)("employee_id")), 0), "", 1)
            Using objUser As New BCLEFM.TORMENEXUser(G_ConString, strDatabaseType)
                Dim intUserId As Integer = objUser.SaveUser(dsUser, strDatabaseType)
                If rowsRole.Length > 0 Then
                    objUser.Execute_SP_User("INSERT", strDatabaseType, CInt(rowsRole(0)("id")), intUserId, "")
                Else
                    objUser.DeleteUser(intUserId, strDatabaseType, "REMOVE")
                End If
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
