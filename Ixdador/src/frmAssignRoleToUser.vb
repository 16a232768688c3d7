' Lets an operator tick users in a grid and then assign or remove the role chosen in a combo box.
' On load, FillGridUser fills the user grid from the "USER" action and Fill_ComboRoles fills the
' combo from the "ROLE" action. Both buttons first call CheckControl, which resolves the role name
' into the shared intRoleID and rejects any selection that includes the current login user. The
' buttons then run a "CHECK" query for each ticked row and either insert or delete, then reload
' the grid. Each database call opens its own TORMENEXUser with G_ConString and the strDatabaseType
' passed to the constructor.
Imports System.Windows.Forms.DataGridView
Imports BCLEFM

Public Class frmAssignRoleToUser
    ''' <summary>
    ''' Scratch table that is reused: CheckControl stores a copy of dt_Users in it, and the button
    ''' handlers overwrite it with each row's CHECK result.
    ''' </summary>
    Dim dt As New DataTable
    Dim dt_Role As New DataTable
    Dim dt_Users As New DataTable
    ''' <summary>
    ''' Set only by CheckControl from the combo text, so the assign handler relies on CheckControl
    ''' running before its loop.
    ''' </summary>
    Dim intRoleID As Integer
    Dim strDatabaseType As String
    ''' <summary>
    ''' Sending WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat a click as a press on the title
    ''' bar, so the form can be dragged by its header panel.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
    Declare Auto Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean

    ''' <summary>
    ''' Draws the outline only when the sender is the form itself. Width-1 and Height-1 keep the
    ''' right and bottom edges visible, because DrawRectangle covers one extra pixel; a 400x300 form
    ''' gets a rectangle from 0,0 to 399,299.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        ' Draw border
        Dim pControl As Control = CType(sender, Control)
        If pControl.Name = Me.Name Then
            e.Graphics.DrawRectangle(New Pen(Color.Blue), _
            New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If

        GC.Collect()
    End Sub

    Private Sub Invalidate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Invalidate(sender, e)
    End Sub

    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ' While the global blnWizardOn flag is set, the header cannot drag the form.
        If blnWizardOn = True Then Exit Sub
        ' The panel holds mouse capture after a press, so capture is released before the synthetic
        ' caption click can start the system move.
        ReleaseCapture()
        SendMessage(Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)

    End Sub

    Private Sub frmAssignRoleToUser_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The grid is filled before the combo. Either method can close the form when its table
            ' is empty, and any exception is shown in a message box.
            FillGridUser()
            Fill_ComboRoles()
            ddl_RoleList.DropDownStyle = CustomComboBox.CustomDropDownStyle.StileAutoComplete
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Fill_ComboRoles()
        Try
            dt_Role.Clear()
            Using objBLL As New BCLEFM.TORMENEXUser(G_ConString, strDatabaseType)
                ' The "ROLE" action is called with zero ids and empty text, and the table named
                ' "User_info" is read from the returned DataSet.
                dt_Role = objBLL.Execute_SP_User("ROLE", strDatabaseType, 0, 0, "").Tables("User_info")
                If dt_Role.Rows.Count = 0 Then
                    MessageBox.Show("There is no Role found", "Role", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Execution continues after Close, so the binding below still runs; the check
                    ' at the end keeps SelectedIndex at -1 when there are no rows.
                    Me.Close()
                End If

            End Using
            ddl_RoleList.SelectedIndex = -1
            ddl_RoleList.Items.Clear()
            ddl_RoleList.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ' The combo shows the "name" column, and CheckControl looks the role up by that same
            ' column, so the two must stay in step.
            ddl_RoleList.SourceDataString = New String(0) {"name"}
            ddl_RoleList.SourceDataTable = dt_Role
            If dt_Role.Rows.Count > 0 Then
                ddl_RoleList.SelectedIndex = 0
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub FillGridUser()
        Try

            Using objBLL As New BCLEFM.TORMENEXUser(G_ConString, strDatabaseType)
                dt_Users.Clear()
                ' The columns bound below (login_name, role_name, id) come from this table, and
                ' CheckControl filters it on a chk column to find the ticked users.
                dt_Users = objBLL.Execute_SP_User("USER", strDatabaseType, 0, 0, "").Tables("User_info")

                If dt_Users.Rows.Count = 0 Then
                    MessageBox.Show("Please create user....", "User Not Found...", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Me.Close()
                    Exit Sub
                End If

                ' The source is cleared before rebinding so the grid lets go of the previous
                ' table. With AutoGenerateColumns off, only the columns created below appear.
                dgvUser.DataSource = Nothing
                dgvUser.AutoGenerateColumns = False
                dgvUser.DataSource = dt_Users

                dgvUser.CreateCheckBox("chk", "", 30, False, True, False, False)
                dgvUser.CreateTextBox("login_name", "User Name", 150, True, True)
                dgvUser.CreateTextBox("role_name", "Role Name", 200, True, True)
                ' This column has width 0, and the button handlers read each row's user id from
                ' this cell.
                dgvUser.CreateTextBox("id", "id", 0, True, False)

                dgvUser.Columns("login_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub chkUser_CheckedChanged(sender As Object, e As EventArgs) Handles chkUser.CheckedChanged
        Try
            For Each row As DataGridViewRow In dgvUser.Rows
                ' The header checkbox ticks or unticks every row at once.
                row.Cells("chk").Value = chkUser.Checked
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when a known role is selected, at least one user is ticked, and the
    ''' current login user is not among them. As a side effect it sets intRoleID.
    ''' </summary>
    Function CheckControl() As Boolean
        Try

            Dim dtCurrent() As DataRow
            ' Quotes are doubled so that a name such as O'Brien becomes 'O''Brien' inside the
            ' filter expression. Surrounding spaces are trimmed first.
            dtCurrent = dt_Role.Select("name='" & Me.ddl_RoleList.Text.Trim.Replace("'", "''") & "'")

            If dtCurrent.Length > 0 Then
                ' When several roles share the same name, the first match supplies the id.
                intRoleID = CInt(dtCurrent(0)("id").ToString())
            Else
                intRoleID = 0
                MessageBox.Show("Please select role...", "Role", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If


            ' AcceptChanges ends any pending row edits, so the copy taken next holds the current
            ' tick values.
            dt_Users.AcceptChanges()
            dt = dt_Users.Copy

            Dim row() As Data.DataRow = dt.Select("chk=1")

            If row.Length = 0 Then
                MessageBox.Show("Please select at least one user", "User", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If

            Dim intID As Integer
            Dim strName As String
            ' Every ticked row is checked here before any database call, so one match stops the
            ' whole batch before anything changes.
            For i As Integer = 0 To row.Length - 1
                intID = IIf(IsDBNull(row(i)("id").ToString), 0, row(i)("id").ToString())
                strName = IIf(IsDBNull(row(i)("login_name").ToString), "", row(i)("login_name").ToString())
                ' If the current login user is among the selected rows, the whole assign or remove
                ' is refused.
                If intID = intGlobalUserID Then
                    MessageBox.Show(strName.ToUpper() & "  is current login user you can't remove it's role", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return False
                End If
            Next

            ' The button handlers treat anything other than True as a reason to stop.
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function


    ''' <summary>
    ''' strDatabaseType is passed to every TORMENEXUser call. When no type is given it defaults to "SQL".
    ''' </summary>
    Public Sub New(Optional ByVal strDbtype As String = "SQL")

        ' This call is required by the designer.
        strDatabaseType = strDbtype
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub btn_Exit_Click(sender As Object, e As EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub

    Private Sub btn_Assign_Click(sender As Object, e As EventArgs) Handles btn_Assign.Click
        Try
            If CheckControl() = False Then Exit Sub
            Dim blnSelected As Boolean = False

            For Each row As DataGridViewRow In dgvUser.Rows

                ' A null chk value counts as 0. Only rows whose value matches 1 are processed, and
                ' all other rows are skipped.
                Select Case IIf(IsDBNull(row.Cells("chk").Value), 0, row.Cells("chk").Value)

                    Case 1

                        Dim intUserID As Integer = Integer.Parse(row.Cells("id").Value)
                        Dim strUserName As String = row.Cells("login_name").Value


                        Using objBLL As New BCLEFM.TORMENEXUser(G_ConString, strDatabaseType)
                            dt = New DataTable
                            ' According to its message, a non-empty CHECK result means the user
                            ' already has a role. Answering No skips that user, and Yes inserts
                            ' anyway.
                            dt = objBLL.Execute_SP_User("CHECK", strDatabaseType, intRoleID, intUserID, strDatabaseType).Tables("User_info")
                            If dt.Rows.Count > 0 Then
                                If MessageBox.Show("A Role is already assign to user " & strUserName & vbCr & "Do you wish to proceed? ", "Required", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                                    Continue For
                                Else
                                    Using objBLL1 As New BCLEFM.TORMENEXUser(G_ConString, strDatabaseType)
                                        ' blnSelected records that at least one insert ran, which
                                        ' decides whether the grid is reloaded afterwards.
                                        objBLL1.Execute_SP_User("INSERT", strDatabaseType, intRoleID, intUserID, "")
                                        blnSelected = True
                                    End Using
                                    Continue For
                                End If

                            ElseIf dt.Rows.Count = 0 Then
                                Using objBLL1 As New BCLEFM.TORMENEXUser(G_ConString, strDatabaseType)
                                    ' A user with no existing role is inserted without being
                                    ' asked.
                                    objBLL1.Execute_SP_User("INSERT", strDatabaseType, intRoleID, intUserID, "")
                                    blnSelected = True
                                End Using
                            End If

                        End Using

                    Case 0

                End Select
            Next
            ' The grid is reloaded only after a change, which refreshes role names and clears the
            ' ticks. If every user was skipped, no summary message appears.
            If blnSelected = True Then
                FillGridUser()
                MessageBox.Show("Role Applied to Selected User", "Role Applied", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btn_Remove_Click(sender As Object, e As EventArgs) Handles btn_Remove.Click
        Try
            If CheckControl() = False Then Exit Sub
            Dim blnSelected As Boolean = False
            For Each row As DataGridViewRow In dgvUser.Rows

                Select Case IIf(IsDBNull(row.Cells("chk").Value), 0, row.Cells("chk").Value)

                    Case 1

                        Dim intUserID As Integer = Integer.Parse(row.Cells("id").Value)
                        Dim strUserName As String = row.Cells("login_name").Value


                        Using objBLL As New BCLEFM.TORMENEXUser(G_ConString, strDatabaseType)
                            dt = New DataTable
                            ' A non-empty CHECK result means there is a role to remove and the
                            ' operator is asked to confirm. An empty result produces a warning,
                            ' and that user is skipped.
                            dt = objBLL.Execute_SP_User("CHECK", strDatabaseType, intRoleID, intUserID, "").Tables("User_info")
                            If dt.Rows.Count > 0 Then
                                If MessageBox.Show("Are you sure to remove role of user " & strUserName, "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                                    Continue For
                                Else
                                    Using objBLL1 As New BCLEFM.TORMENEXUser(G_ConString, strDatabaseType)
                                        ' Only the user id and the "REMOVE" action are passed
                                        ' here, not intRoleID.
                                        objBLL1.DeleteUser(intUserID, strDatabaseType, "REMOVE")
                                        blnSelected = True
                                    End Using
                                    Continue For
                                End If

                            ElseIf dt.Rows.Count = 0 Then
                                MessageBox.Show("No Role applied to user " & strUserName, "Role", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                Continue For
                            End If

                        End Using

                    Case 0

                End Select
            Next
            If blnSelected = True Then
                FillGridUser()
                MessageBox.Show("Role Removed for Selected User", "Role", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btn_VideoHelp_Click(sender As Object, e As EventArgs) Handles btn_VideoHelp.Click
        ' Opens the help video for the "USER_RIGHTS" key as a modal dialog.
        Dim frmVideoHelp = New frmVideo("USER_RIGHTS")
        frmVideoHelp.ShowInTaskbar = True
        frmVideoHelp.ShowDialog()
    End Sub

    Private Sub Timer_VidoHelp_Tick(sender As Object, e As EventArgs) Handles Timer_VidoHelp.Tick
        Try
            ' Each tick swaps between yellow with black text and red with white text. Any colour
            ' other than yellow switches to yellow.
            If btn_VideoHelp.BackColor = Color.Yellow Then
                btn_VideoHelp.BackColor = Color.Red
                btn_VideoHelp.ForeColor = Color.White
            Else
                btn_VideoHelp.BackColor = Color.Yellow
                btn_VideoHelp.ForeColor = Color.Black
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
