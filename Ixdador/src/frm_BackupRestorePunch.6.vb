' Gives three grids type-to-search filtering, and loads the users of one selected device into a
' permission grid. Keys typed on a grid are copied into its search box, and that box's TextChanged
' handler sets a prefix RowFilter on the grid's table. The column it filters on is the one last
' entered. Get_DeviceAdmin requires exactly one checked row in dgv_ToDevice. For each online
' device it rebuilds Ds_Permission with Grid_Permission, binds it with Fill_PermissionGrid,
' connects through a frmDeviceSdk control and fills the table with Get_permission. The two device
' grids share strFieldNm, and all three search handlers share vCurCelId.
Imports BCLEFM

Partial Public Class frm_BackupRestorePunch
    Inherits System.Windows.Forms.Form

#Region " Variables Decalaration "

    ''' <summary>
    ''' Column name that the employee search filters on. It is written only by
    ''' dgv_Employee_CellEnter and read only by txt_Search_TextChanged.
    ''' </summary>
    Private strEmpFieldNm As String

#End Region

#Region " Event Handling for Grid & Searching Concept "

    ''' <summary>
    ''' Records the column the user has moved into, so the next search in txt_Search filters that
    ''' column, and shows its header in the search label.
    ''' </summary>
    Private Sub dgv_Employee_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Employee.CellEnter
        strEmpFieldNm = dgv_Employee.Columns(e.ColumnIndex).Name
        lbl_Search.Text = "Search On " & dgv_Employee.Columns(e.ColumnIndex).HeaderText
    End Sub

    ''' <summary>
    ''' Copies keystrokes typed on the grid into txt_Search, so the user can search without leaving
    ''' the grid. Each change raises txt_Search_TextChanged, which applies the filter. Tab, Escape
    ''' and Enter are ignored. Backspace drops the last character, so "AB" becomes "A".
    ''' </summary>
    Private Sub dgv_Employee_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Employee.KeyPress
        Try
            Dim lenlen As Integer = txt_Search.Text.Length
            If e.KeyChar = Chr(Keys.Tab) Or e.KeyChar = Chr(Keys.Escape) Then Exit Sub
            If e.KeyChar = Chr(Keys.Enter) Then Exit Sub
            If e.KeyChar = Chr(Keys.Back) Then
                ' Without this guard, Substring(0, -1) on an empty box would throw.
                If lenlen > 0 Then
                    txt_Search.Text = txt_Search.Text.Substring(0, lenlen - 1)
                End If
            Else
                txt_Search.Text = txt_Search.Text & e.KeyChar
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the current column index, sets a prefix filter on whichever table the employee grid is
    ''' showing, then puts the current cell in the first remaining row of the same column.
    ''' </summary>
    Private Sub txt_Search_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged

        Try
            If dgv_Employee.DataSource Is Nothing Then Exit Sub
            ' With no rows there is no current cell to read, so vCurCelId keeps its last value.
            ' With one or more rows, both branches read the current column the same way.
            If dgv_Employee.RowCount - 1 < 0 Then
                vCurCelId = vCurCelId
            ElseIf dgv_Employee.RowCount - 1 = 0 Then
                vCurCelId = dgv_Employee.CurrentCell.ColumnIndex
            Else
                vCurCelId = dgv_Employee.CurrentCell.ColumnIndex
            End If

            ' Text that is empty or only spaces clears the filter instead of matching everything
            ' by prefix.
            If txt_Search.Text.Trim.Length > 0 Then
                If rdDeleteDeviceAdmin.Checked = True Then
                    ' The column comes from strEmpFieldNm, which only the employee grid's
                    ' CellEnter handler sets. Convert to
                    ' String lets numeric columns match by prefix, so "10" matches 10, 105 and
                    ' 1000. Quotes become spaces so typed text cannot end the filter literal.
                    Ds_Permission.Tables(0).DefaultView.RowFilter = " Convert([" & strEmpFieldNm & "],'System.String') Like '" & EscapeLikeValue(Replace(txt_Search.Text.Trim, "'", " ")) & "%'  "
                Else
                    ' The same prefix filter, applied to Dt_Emp when admin-deletion mode is off.
                    Dt_Emp.DefaultView.RowFilter = " Convert([" & strEmpFieldNm & "],'System.String') Like '" & EscapeLikeValue(Replace(txt_Search.Text.Trim, "'", " ")) & "%'  "
                End If
            Else
                If rdDeleteDeviceAdmin.Checked = True Then
                    Ds_Permission.Tables(0).DefaultView.RowFilter = ""
                Else
                    Dt_Emp.DefaultView.RowFilter = ""
                End If

            End If
            ' If the filter left no rows, the cell is not moved, because dgv_Employee(vCurCelId,
            ' 0) would have no row 0.
            If dgv_Employee.RowCount - 1 < 0 Then Exit Sub
            dgv_Employee.CurrentCell = dgv_Employee(vCurCelId, 0)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Replaces Ds_Permission with a new DataSet holding one empty table. The table has a Boolean
    ''' chk column and six String columns. Each device therefore starts with an empty list.
    ''' Fill_PermissionGrid binds Tables(0), so this must run before it.
    ''' </summary>
    Private Sub Grid_Permission()
        Ds_Permission = New DataSet
        Dim Dt As New DataTable

        Dt.Columns.Add("chk", System.Type.GetType("System.Boolean"))
        Dt.Columns.Add("Employee_Code", System.Type.GetType("System.String"))
        Dt.Columns.Add("Card_No", System.Type.GetType("System.String"))
        Dt.Columns.Add("name", System.Type.GetType("System.String"))
        Dt.Columns.Add("Location", System.Type.GetType("System.String"))
        Dt.Columns.Add("dev_admin", System.Type.GetType("System.String"))
        Dt.Columns.Add("tag_type", System.Type.GetType("System.String"))


        Ds_Permission.Tables.Add(Dt)
    End Sub


    ''' <summary>
    ''' Loads the enrolment set into dsEnrolls and binds the employee grid to the empty permission
    ''' table built by Grid_Permission. It then defines the grid's seven columns by the same names
    ''' as that table's columns. Get_permission later receives both dsEnrolls and this grid.
    ''' </summary>
    Private Sub Fill_PermissionGrid()
        ' The TORMENEXDevice object is disposed as soon as the enrolment set is loaded.
        Using ObjBC As New TORMENEXDevice(G_ConString, 0, strDatabaseType)
            dsEnrolls = ObjBC.GetDeviceEmployee(strDatabaseType)
        End Using

        ' Clears the old binding before the new table from Grid_Permission is attached.
        dgv_Employee.DataSource = Nothing
        dgv_Employee.DataSource = Ds_Permission.Tables(0)
        dgv_Employee.GridDateFormat = "dd/MM/yyyy"

        chk_AllEmp.Visible = True


        dgv_Employee.CreateCheckBox("chk", "", 50S, False, True, False, False)
        dgv_Employee.CreateTextBox("Employee_Code", "Emp. Code", 100S, True, False)
        dgv_Employee.CreateTextBox("Card_No", "Card No", 100S, True, True)
        dgv_Employee.CreateTextBox("name", "Employee Name", 200S, True, True)
        dgv_Employee.CreateTextBox("Location", "Location", 100S, True, True)
        dgv_Employee.CreateTextBox("dev_admin", "User Type", 100S, True, True)
        dgv_Employee.CreateTextBox("tag_type", "Card Type", 100S, True, False)
        ' The name column takes whatever width the fixed-width columns leave.
        dgv_Employee.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        dgv_Employee.Focus()
    End Sub

    ''' <summary>
    ''' Acts only when the radio button ends up checked. It disables controls through EnableFalse
    ''' and refills the target-device grid with "-1". It then enables Load Data and disables Save
    ''' until a device has been read, and hides the select-all box.
    ''' </summary>
    Private Sub rdDeleteDeviceAdmin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdDeleteDeviceAdmin.Click
        If rdDeleteDeviceAdmin.Checked = True Then
            EnableFalse()
            FillGrid_ToDevice("-1")
            btnLoadData.Enabled = True
            btn_Save.Enabled = False
            chk_All_ToDevice.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Reads the users of a single checked target device. It returns False on a validation stop or
    ''' a caught exception, and True after the loop finishes. Each processed row is coloured: red if
    ''' it did not connect, green if it was read, yellow if the device is not online.
    ''' </summary>
    Private Function Get_DeviceAdmin() As Boolean
        Try
            DtBackupFailedDevice.Rows.Clear()
            Dt_ToDevice.AcceptChanges()
            Dim dtSelectedDevice As New DataTable
            dtSelectedDevice = Dt_ToDevice.Copy
            Dim drSelectedDevice As DataRow()
            Dim intChkStatus As Integer
            ' Zero matching rows and more than one matching row each stop with a message. Before
            ' exiting, both re-enable the Load Data button, the controls behind EnableTrue and the
            ' device grid.
            drSelectedDevice = dtSelectedDevice.Select("chk = 1", "")

            If drSelectedDevice.Length = 0 Then
                MsgBox("Please select device")
                btnLoadData.Enabled = True
                EnableTrue()
                dgv_ToDevice.Enabled = True
                Exit Function
            ElseIf drSelectedDevice.Length > 1 Then
                MsgBox("Please select only one device")
                btnLoadData.Enabled = True
                EnableTrue()
                dgv_ToDevice.Enabled = True
                chk_All_ToDevice.Enabled = True
                Exit Function
            End If

            ' Even with one checked row, an unbound device grid stops the load in the same way.
            If dgv_ToDevice.DataSource Is Nothing Then
                MsgBox("Please select device")
                btnLoadData.Enabled = True
                EnableTrue()
                dgv_ToDevice.Enabled = True
                Exit Function
            End If

            ShowWorking()

            ' The loop walks the table bound to the grid, not the copy, so the rows passed to
            ' SetToDeviceRowColor are the bound rows. Progress worked example: 3 rows give Maximum
            ' 4 and a start of 1. Each row adds exactly 1, so Value ends at 4.
            Dim Dt_Perm As DataTable = dgv_ToDevice.DataSource
            If Dt_Perm.Rows.Count <> 0 Then
                MyProgress.Visible = True
                MyProgress.Maximum = Dt_Perm.Rows.Count + 1
                MyProgress.Value = 1
                lblStatus.Text = ""
                For intcnt As Integer = 0 To Dt_Perm.Rows.Count - 1
                    ' A null chk counts as 0. Only rows whose chk converts to 1 are processed.
                    intChkStatus = CInt(IIf(IsDBNull(Dt_Perm.Rows(intcnt).Item("chk")) = True, 0, Dt_Perm.Rows(intcnt).Item("chk")))
                    If intChkStatus = 1 Then

                        ' The row's connection settings are copied into form-level fields and
                        ' overwritten for each processed row. A null port, password, COM port or
                        ' baud rate makes CInt or CLng throw, which ends the whole loop in the
                        ' Catch block.
                        strDevCode = Dt_Perm.Rows(intcnt).Item("Dev_Code").ToString
                        strDevLocation = Dt_Perm.Rows(intcnt).Item("Dev_Location").ToString
                        intDevLocation = CInt(Dt_Perm.Rows(intcnt).Item("Branch_id").ToString)
                        strDevDirection = Dt_Perm.Rows(intcnt).Item("Dev_Direction").ToString
                        strBrand = Dt_Perm.Rows(intcnt).Item("Dev_Type").ToString
                        strProduct = Dt_Perm.Rows(intcnt).Item("Product").ToString
                        strCommunication = Dt_Perm.Rows(intcnt).Item("Dev_ConType").ToString
                        strIpAddress = Dt_Perm.Rows(intcnt).Item("Dev_Ip").ToString
                        intPortNum = CInt(Dt_Perm.Rows(intcnt).Item("Dev_PortNum"))
                        intPassword = CLng(Dt_Perm.Rows(intcnt).Item("Dev_Pwd"))
                        intCommPort = CInt(Dt_Perm.Rows(intcnt).Item("Dev_ComPort"))
                        intbaudRate = CInt(Dt_Perm.Rows(intcnt).Item("Dev_BaudRate"))
                        strDevStatus = Dt_Perm.Rows(intcnt).Item("Dev_WorkingStat").ToString
                        strUniqueId = Dt_Perm.Rows(intcnt).Item("UniqueId").ToString

                        lblStatus.Text = "Working For Device ID : " & strDevCode & ", Location : " & strDevLocation & " , with IP Address : " & strIpAddress
                        Me.lblStatus.Refresh()
                        ' The status test is case-insensitive. Devices that are not online are
                        ' never contacted and are marked yellow.
                        If strDevStatus.ToUpper = "ONLINE" Then
                            ' These brands connect by device code. Integer.Parse(strDevCode)
                            ' throws on a non-numeric code, and that ends the whole loop in the
                            ' Catch block.
                            If strBrand = "Standard" Or strBrand = "Picture" Or strBrand = "Face and Finger" Then
                                Grid_Permission()
                                Fill_PermissionGrid()
                                ' Each device gets its own SDK form. It is disposed at End Using,
                                ' which also happens when Continue For leaves the block.
                                Using frmSdk As New frmDeviceSdk
                                frmSdk.AxSBXPC.DotNET()
                                Dim resultConnect As Boolean = Connect_SecurEye(frmSdk.AxSBXPC, strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)
                                ' A failed connection colours the row red and adds its own
                                ' progress step. Continue For then skips the shared step at the
                                ' bottom, so the row still counts only once.
                                If resultConnect = False Then
                                    lblStatus.Text = "Device ID :" & strDevCode & ", Location : " & strDevLocation & " ,with IP Address :" & strIpAddress & " is not connected"
                                    Me.lblStatus.Refresh()
                                    SetToDeviceRowColor(Dt_Perm.Rows(intcnt), Color.Red)
                                    Me.dgv_ToDevice.Refresh()
                                    MyProgress.Value += 1
                                    Continue For
                                ElseIf resultConnect = True Then

                                    ' Get_permission's result replaces Ds_Permission, so the grid
                                    ' bound in Fill_PermissionGrid and this dataset can differ
                                    ' after the call.
                                    Ds_Permission = Get_permission(frmSdk.AxSBXPC, dgv_Employee, dsEnrolls, Ds_Permission, Integer.Parse(strDevCode), "", False)

                                    SetToDeviceRowColor(Dt_Perm.Rows(intcnt), Color.Green)
                                    Me.dgv_ToDevice.Refresh()
                                    frmSdk.AxSBXPC.Disconnect()
                                End If

                                End Using
                            ElseIf strBrand = "Cloud" Then
                                ' Cloud devices connect by strUniqueId instead of the device code.
                                ' Get_permission receives intDeviceCode, the code string and True,
                                ' where the other brands get the parsed code, an empty string and
                                ' False.
                                Grid_Permission()
                                Fill_PermissionGrid()
                                Using frmSdk As New frmDeviceSdk
                                frmSdk.AxSBXPC.DotNET()
                                Dim resultConnect As Boolean = Connect_SecurEye(frmSdk.AxSBXPC, strUniqueId, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)
                                If resultConnect = False Then
                                    lblStatus.Text = "Device ID :" & strDevCode & ", Location : " & strDevLocation & " ,with IP Address :" & strIpAddress & " is not connected"
                                    Me.lblStatus.Refresh()
                                    SetToDeviceRowColor(Dt_Perm.Rows(intcnt), Color.Red)
                                    Me.dgv_ToDevice.Refresh()
                                    MyProgress.Value += 1
                                    Continue For
                                ElseIf resultConnect = True Then
                                    Ds_Permission = Get_permission(frmSdk.AxSBXPC, dgv_Employee, dsEnrolls, Ds_Permission, intDeviceCode, strDevCode, True)

                                    SetToDeviceRowColor(Dt_Perm.Rows(intcnt), Color.Green)
                                    Me.dgv_ToDevice.Refresh()

                                    frmSdk.AxSBXPC.Disconnect()
                                End If
                                End Using
                            ElseIf strBrand = "Face" And strCommunication = "NETWORK" Then

                            End If
                        Else
                            ' Only the row colour changes here. No connection is made.
                            SetToDeviceRowColor(Dt_Perm.Rows(intcnt), Color.Yellow)
                        End If
                    End If
                    ' Every row, checked or not, advances the bar by one.
                    MyProgress.Value += 1
                Next
                HideWorking()
            End If

            ' After the loop, Load Data is disabled and Save enabled, so the read result can be
            ' saved.
            btnLoadData.Enabled = False
            btn_Save.Enabled = True
        Catch ex As Exception
            ' Any failure hides the working indicator and the progress bar and reports failure.
            ' Rows already coloured keep their colour.
            ShowErrorMessage(ex)
            HideWorking()
            MyProgress.Visible = False
            Return False
        End Try
        ' Validation exits leave through Exit Function and return the default False, as does a
        ' caught exception. A finished loop returns True.
        Return True
    End Function

    ''' <summary>
    ''' Clicking the header whose text is "EMPLOYEE CODE" sorts by the row_num column, and blnSort
    ''' alternates the direction. When blnSort is True the sort is ascending and it becomes False;
    ''' otherwise the sort is descending and it becomes True.
    ''' </summary>
    Private Sub dgv_Employee_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv_Employee.ColumnHeaderMouseClick
        Try

            If dgv_Employee.Columns(e.ColumnIndex).HeaderText.ToUpper = "EMPLOYEE CODE" Then
                If blnSort = True Then
                    dgv_Employee.Sort(dgv_Employee.Columns("row_num"), System.ComponentModel.ListSortDirection.Ascending)
                    blnSort = False
                Else
                    dgv_Employee.Sort(dgv_Employee.Columns("row_num"), System.ComponentModel.ListSortDirection.Descending)
                    blnSort = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the help video for the "DEVICE_RESTORE" key as a modal dialog.
    ''' </summary>
    Private Sub btn_VideoHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_VideoHelp.Click
        Dim Frm As New frmVideo("DEVICE_RESTORE")
        Frm.ShowInTaskbar = True
        Frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Each tick swaps the button between yellow-on-black and white-on-red, so it flashes for as
    ''' long as the timer runs.
    ''' </summary>
    Private Sub Timer_VidoHelp_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer_VidoHelp.Tick
        Try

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

    ''' <summary>
    ''' strFieldNm is shared with dgv_ToDevice_CellEnter. Whichever device grid was entered last
    ''' decides the column that both device searches filter on.
    ''' </summary>
    Private Sub dgv_Device_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Device.CellEnter
        strFieldNm = dgv_Device.Columns(e.ColumnIndex).Name
        lbl_backup.Text = "Search On " & dgv_Device.Columns(e.ColumnIndex).HeaderText
    End Sub

    ''' <summary>
    ''' Emptying the backup-device search box raises its TextChanged handler, which removes the
    ''' filter from Dt_Device.
    ''' </summary>
    Private Sub btn_ClearBranch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearBakDev.Click
        txt_backupdev.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Copies keystrokes into the backup-device search box, with the same Tab, Escape, Enter and
    ''' Backspace handling as the employee grid.
    ''' </summary>
    Private Sub dgv_Device_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_Device.KeyPress
        Try
            Dim lenlen As Integer = txt_backupdev.Text.Length
            If e.KeyChar = Chr(Keys.Tab) Or e.KeyChar = Chr(Keys.Escape) Then Exit Sub
            If e.KeyChar = Chr(Keys.Enter) Then Exit Sub
            If e.KeyChar = Chr(Keys.Back) Then
                If lenlen > 0 Then
                    txt_backupdev.Text = txt_backupdev.Text.Substring(0, lenlen - 1)
                End If
            Else
                txt_backupdev.Text = txt_backupdev.Text & e.KeyChar
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets a prefix filter on Dt_Device by the strFieldNm column, then returns the current cell to
    ''' the first row in the saved column.
    ''' </summary>
    Private Sub txt_SearchBakDev_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_backupdev.TextChanged

        Try
            If dgv_Device.DataSource Is Nothing Then Exit Sub
            If dgv_Device.RowCount - 1 < 0 Then
                vCurCelId = vCurCelId
            ElseIf dgv_Device.RowCount - 1 = 0 Then
                vCurCelId = dgv_Device.CurrentCell.ColumnIndex
            Else
                vCurCelId = dgv_Device.CurrentCell.ColumnIndex
            End If

            If txt_backupdev.Text.Trim.Length > 0 Then
                Dt_Device.DefaultView.RowFilter = " Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeValue(Replace(txt_backupdev.Text.Trim, "'", " ")) & "%'  "
            Else
                Dt_Device.DefaultView.RowFilter = ""
            End If
            If dgv_Device.RowCount - 1 < 0 Then Exit Sub
            dgv_Device.CurrentCell = dgv_Device(vCurCelId, 0)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Also sets the shared strFieldNm, so the backup-device search then filters this grid's column
    ''' name.
    ''' </summary>
    Private Sub dgv_ToDevice_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_ToDevice.CellEnter
        strFieldNm = dgv_ToDevice.Columns(e.ColumnIndex).Name
        lbl_restore.Text = "Search On " & dgv_ToDevice.Columns(e.ColumnIndex).HeaderText
    End Sub

    ''' <summary>
    ''' Emptying the restore-device search box clears Dt_ToDevice's filter through its TextChanged
    ''' handler.
    ''' </summary>
    Private Sub btn_ClearResDev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearResDev.Click
        txt_restoredev.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Copies keystrokes into the restore-device search box, with the same key handling as the
    ''' other grids.
    ''' </summary>
    Private Sub dgv_ToDevice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgv_ToDevice.KeyPress
        Try
            Dim lenlen As Integer = txt_restoredev.Text.Length
            If e.KeyChar = Chr(Keys.Tab) Or e.KeyChar = Chr(Keys.Escape) Then Exit Sub
            If e.KeyChar = Chr(Keys.Enter) Then Exit Sub
            If e.KeyChar = Chr(Keys.Back) Then
                If lenlen > 0 Then
                    txt_restoredev.Text = txt_restoredev.Text.Substring(0, lenlen - 1)
                End If
            Else
                txt_restoredev.Text = txt_restoredev.Text & e.KeyChar
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets a prefix filter on Dt_ToDevice by the strFieldNm column. A filter can hide checked
    ''' rows, and SetToDeviceRowColor cannot colour a hidden row.
    ''' </summary>
    Private Sub txt_SearchResDev_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_restoredev.TextChanged

        Try
            If dgv_ToDevice.DataSource Is Nothing Then Exit Sub
            If dgv_ToDevice.RowCount - 1 < 0 Then
                vCurCelId = vCurCelId
            ElseIf dgv_ToDevice.RowCount - 1 = 0 Then
                vCurCelId = dgv_ToDevice.CurrentCell.ColumnIndex
            Else
                vCurCelId = dgv_ToDevice.CurrentCell.ColumnIndex
            End If

            If txt_restoredev.Text.Trim.Length > 0 Then
                Dt_ToDevice.DefaultView.RowFilter = " Convert([" & strFieldNm & "],'System.String') Like '" & EscapeLikeValue(Replace(txt_restoredev.Text.Trim, "'", " ")) & "%'  "
            Else
                Dt_ToDevice.DefaultView.RowFilter = ""
            End If
            If dgv_ToDevice.RowCount - 1 < 0 Then Exit Sub
            dgv_ToDevice.CurrentCell = dgv_ToDevice(vCurCelId, 0)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Emptying txt_Search removes the employee filter through txt_Search_TextChanged.
    ''' </summary>
    Private Sub txt_clearEmp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_clearEmp.Click
        txt_Search.Text = String.Empty

    End Sub

    ''' <summary>
    ''' Finds the grid row bound to this exact DataRow object and colours it, stopping at the first
    ''' match. Rows are compared by reference, so a row from a copied table never matches. A row
    ''' hidden by a filter has no grid row, so nothing is coloured.
    ''' </summary>
    Private Sub SetToDeviceRowColor(ByVal dr As DataRow, ByVal clr As Color)
        For Each gr As DataGridViewRow In dgv_ToDevice.Rows
            Dim drv As DataRowView = TryCast(gr.DataBoundItem, DataRowView)
            If drv IsNot Nothing AndAlso drv.Row Is dr Then
                gr.DefaultCellStyle.BackColor = clr
                Exit For
            End If
        Next
    End Sub
End Class
