' Tests connections to the devices listed in two grids and loads the destination device list from
' the database, using the database type chosen in the constructor. Fill_Color and
' Fill_Color_ToDevice copy each row's values into shared variables such as strDevCode and
' intPortNum, so after a run those variables hold the last row read. For each row, a temporary
' frmDeviceSdk tries to connect, and the row is colored by the result. The form draws its own
' outline and can be dragged by its header. The exit button either resets the grids in Cancel mode
' or disposes the form. ShowWorking must run before HideWorking, because HideWorking disposes the
' progress window that ShowWorking created.
Partial Public Class frm_BackupRestorePunch
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared without As, so this field is typed Object and holds a boxed True rather than a
    ''' Boolean.
    ''' </summary>
    Dim blnLoad = True

    Dim Dt_Emp_Failed As New DataTable


    ''' <summary>
    ''' VB array bounds are inclusive, so this array has 355 Integer elements.
    ''' </summary>
    Dim gTemplngEnrollData(0 To 354) As Integer
    ''' <summary>
    ''' Inclusive bounds give 1771 bytes, from index 0 to index 1770.
    ''' </summary>
    Dim gbytEnrollData(0 To 1770) As Byte

    Dim Dt_Temp As New DataTable
    Dim Dt_Temp_A As New DataTable

    Dim DtBackupFailedDevice As New DataTable

#Region "Blink The Grid and Code That Enable Dragging of Form"

    ''' <summary>
    ''' Tries to connect to every device in dgv_Device and colors each row by the result: green text
    ''' on black for success, white on red for failure. Refresh runs after each row, so the colors
    ''' appear one at a time while the loop still blocks the UI. A row whose connection type is not
    ''' one of the listed strings keeps its previous colors. An empty or non-numeric numeric cell
    ''' makes Convert.ToInt32 throw, which stops the loop for every later row and shows the message.
    ''' </summary>
    Private Sub Fill_Color()
        Try
            For intRow = 0 To dgv_Device.Rows.Count - 1
                intDevId = Convert.ToInt32(dgv_Device.Rows(intRow).Cells("Dev_Id").Value)

                strDevCode = dgv_Device.Rows(intRow).Cells("Dev_Code").Value
                strDevNm = dgv_Device.Rows(intRow).Cells("Dev_Name").Value
                strDevSortNm = dgv_Device.Rows(intRow).Cells("Dev_SortName").Value
                strDevLocation = dgv_Device.Rows(intRow).Cells("Dev_Location").Value
                strDevDirection = dgv_Device.Rows(intRow).Cells("Dev_Direction").Value
                strDevCate = dgv_Device.Rows(intRow).Cells("Dev_Type").Value
                strConnType = dgv_Device.Rows(intRow).Cells("Dev_ConType").Value
                strIpAddress = dgv_Device.Rows(intRow).Cells("Dev_Ip").Value

                intPortNum = Convert.ToInt32(dgv_Device.Rows(intRow).Cells("Dev_PortNum").Value)
                intPassword = Convert.ToInt32(dgv_Device.Rows(intRow).Cells("Dev_Pwd").Value)
                intCommPort = Convert.ToInt32(dgv_Device.Rows(intRow).Cells("Dev_ComPort").Value)
                intbaudRate = Convert.ToInt32(dgv_Device.Rows(intRow).Cells("Dev_BaudRate").Value)

                ' To Check the Connection is Established or Not.
                Dim objTemp As New frmDeviceSdk
                ' DotNET is called on the new SDK control before any connect attempt in this loop.
                objTemp.AxSBXPC.DotNET()


                ' Connection-type matches are exact and case-sensitive. For USB, port and baud are
                ' both passed as 0 instead of the row's values.
                If strConnType = "USB" Then

                    If objTemp.AxSBXPC.ConnectSerial(strDevCode, 0, 0) = True Then
                        dgv_Device.Rows(intRow).DefaultCellStyle.BackColor = Color.Green
                        dgv_Device.Rows(intRow).DefaultCellStyle.ForeColor = Color.Black
                        dgv_Device.Refresh()
                        ' Disconnect runs only after a successful connect, so the check leaves no
                        ' device connection open.
                        objTemp.AxSBXPC.Disconnect()
                    Else
                        dgv_Device.Rows(intRow).DefaultCellStyle.BackColor = Color.Red
                        dgv_Device.Rows(intRow).DefaultCellStyle.ForeColor = Color.White
                        dgv_Device.Refresh()
                    End If

                ElseIf strConnType = "NETWORK" Or strConnType = "PICTURE" Then
                    If objTemp.AxSBXPC.ConnectTcpip(strDevCode, strIpAddress, intPortNum, intPassword) = True Then
                        dgv_Device.Rows(intRow).DefaultCellStyle.BackColor = Color.Green
                        dgv_Device.Rows(intRow).DefaultCellStyle.ForeColor = Color.Black
                        dgv_Device.Refresh()
                        objTemp.AxSBXPC.Disconnect()
                    Else
                        dgv_Device.Rows(intRow).DefaultCellStyle.BackColor = Color.Red
                        dgv_Device.Rows(intRow).DefaultCellStyle.ForeColor = Color.White
                        dgv_Device.Refresh()
                    End If
                ElseIf strConnType = "COMM PORT" Then
                    ' A COMM PORT device uses the row's port number and baud rate, unlike USB,
                    ' which sends zeros.
                    If objTemp.AxSBXPC.ConnectSerial(strDevCode, intCommPort, intbaudRate) = True Then
                        dgv_Device.Rows(intRow).DefaultCellStyle.BackColor = Color.Green
                        dgv_Device.Rows(intRow).DefaultCellStyle.ForeColor = Color.Black
                        dgv_Device.Refresh()
                        objTemp.AxSBXPC.Disconnect()
                    Else
                        dgv_Device.Rows(intRow).DefaultCellStyle.BackColor = Color.Red
                        dgv_Device.Rows(intRow).DefaultCellStyle.ForeColor = Color.White
                        dgv_Device.Refresh()
                    End If
                End If
                objTemp.Dispose()
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the devices for strDevCode into Dt_ToDevice and binds them to dgv_ToDevice. The source
    ''' of the data depends on strDatabaseType: SQL builds an exec string, ACCESS calls GetToDevice,
    ''' and any other value calls the procedure with named arguments and takes the first returned
    ''' table. Any failure, including a Nothing strDatabaseType at ToUpper, is shown in a message
    ''' box.
    ''' </summary>
    Private Sub FillGrid_ToDevice(ByVal strDevCode As String)
        Using objTORMENEX As New BCLEFM.TORMENEXDevice(m_Variable.G_ConString, 0, strDatabaseType)
            Try
                If strDatabaseType.ToUpper() = "SQL" Then
                    ' Each single quote in the code is doubled, so a code such as O'Neil becomes
                    ' 'O''Neil' and stays one string literal in the exec text.
                    Dt_ToDevice = objTORMENEX.ExecuteProcedure("exec sp_GetToDevice " & "'" & Replace(strDevCode, "'", "''") & "' ", strDatabaseType)
                ElseIf strDatabaseType.ToUpper() = "ACCESS" Then
                    Dt_ToDevice = objTORMENEX.GetToDevice(strDevCode, strDatabaseType)
                Else
                    Dt_ToDevice = objTORMENEX.ExecuteProcedure("sp_GetToDevice", "RESTORE_DEVICE", strDatabaseType, strDevCode, "", "").Tables(0)
                End If

                dgv_ToDevice.DataSource = Dt_ToDevice

                dgv_ToDevice.GridDateFormat = "dd/MM/yyyy"

                ' The third argument is a Short width; several columns below receive 0.
                dgv_ToDevice.CreateCheckBox("chk", "", 30S, False, True, False, False)
                dgv_ToDevice.CreateTextBox("Dev_Id", "Dev Id", 120S, True, False)
                dgv_ToDevice.CreateTextBox("Dev_Code", "Code", 100S, True, True)
                dgv_ToDevice.CreateTextBox("Dev_Name", "Name", 150S, True, True)
                dgv_ToDevice.CreateTextBox("Dev_SortName", "Short Name", 100S, True, True)
                dgv_ToDevice.CreateTextBox("Dev_Location", "Location", 120S, True, True)
                dgv_ToDevice.CreateTextBox("Dev_Type", "Category", 100S, True, True)
                dgv_ToDevice.CreateTextBox("Product", "Model", 100S, True, True)
                dgv_ToDevice.CreateTextBox("Dev_Direction", "Direction", 0S, True, False)
                dgv_ToDevice.CreateTextBox("Dev_ConType", "Connection Type", 0S, True, False)
                dgv_ToDevice.CreateTextBox("Dev_Ip", "IP Address", 0S, True, False)
                dgv_ToDevice.CreateTextBox("Dev_PortNum", "Port Number", 0S, True, False)
                dgv_ToDevice.CreateTextBox("Dev_BaudRate", "Baud Rate", 0S, True, False)
                dgv_ToDevice.CreateTextBox("Dev_Pwd", "Password", 0S, True, False)
                dgv_ToDevice.CreateTextBox("Dev_ComPort", "Comm. Port", 0S, True, False)
                dgv_ToDevice.CreateTextBox("Dev_LastLogDown", "Dev_LastLogDown", 0S, True, False)
                dgv_ToDevice.CreateTextBox("Dev_WorkingStat", "Status", 0S, True, False)
                dgv_ToDevice.CreateTextBox("Branch_id", "Branch_id", 0S, True, False)
                dgv_ToDevice.CreateTextBox("server_ip", "server_ip", 0S, True, False)
                dgv_ToDevice.CreateTextBox("UniqueId", "Unique Id", 100S, True, True)

                dgv_ToDevice.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
                ' This relies on CreateCheckBox having made a column named chk. Freezing it keeps
                ' the check boxes in view during horizontal scrolling.
                dgv_ToDevice.Columns("chk").Frozen = True

            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Runs the same connect-and-color check as Fill_Color, on the rows of dgv_ToDevice.
    ''' </summary>
    Private Sub Fill_Color_ToDevice()
        Try
            For intRow = 0 To dgv_ToDevice.Rows.Count - 1
                intDevId = Convert.ToInt32(dgv_ToDevice.Rows(intRow).Cells("Dev_Id").Value)
                strDevCode = dgv_ToDevice.Rows(intRow).Cells("Dev_Code").Value
                strDevNm = dgv_ToDevice.Rows(intRow).Cells("Dev_Name").Value
                strDevSortNm = dgv_ToDevice.Rows(intRow).Cells("Dev_SortName").Value
                strDevLocation = dgv_ToDevice.Rows(intRow).Cells("Dev_Location").Value
                strDevDirection = dgv_ToDevice.Rows(intRow).Cells("Dev_Direction").Value
                strDevCate = dgv_ToDevice.Rows(intRow).Cells("Dev_Type").Value
                strConnType = dgv_ToDevice.Rows(intRow).Cells("Dev_ConType").Value
                strIpAddress = dgv_ToDevice.Rows(intRow).Cells("Dev_Ip").Value
                intPortNum = Convert.ToInt32(dgv_ToDevice.Rows(intRow).Cells("Dev_PortNum").Value)
                intPassword = Convert.ToInt32(dgv_ToDevice.Rows(intRow).Cells("Dev_Pwd").Value)
                intCommPort = Convert.ToInt32(dgv_ToDevice.Rows(intRow).Cells("Dev_ComPort").Value)
                intbaudRate = Convert.ToInt32(dgv_ToDevice.Rows(intRow).Cells("Dev_BaudRate").Value)

                ' To Check the Connection is Established or Not.
                Dim objTemp As New frmDeviceSdk
                objTemp.AxSBXPC.DotNET()
                If strConnType = "USB" Then

                    If objTemp.AxSBXPC.ConnectSerial(strDevCode, 0, 0) = True Then
                        dgv_ToDevice.Rows(intRow).DefaultCellStyle.BackColor = Color.Green
                        dgv_ToDevice.Rows(intRow).DefaultCellStyle.ForeColor = Color.Black
                        dgv_ToDevice.Refresh()
                        objTemp.AxSBXPC.Disconnect()
                    Else
                        dgv_ToDevice.Rows(intRow).DefaultCellStyle.BackColor = Color.Red
                        dgv_ToDevice.Rows(intRow).DefaultCellStyle.ForeColor = Color.White
                        dgv_ToDevice.Refresh()
                    End If

                ElseIf strConnType = "NETWORK" Or strConnType = "PICTURE" Then
                    If objTemp.AxSBXPC.ConnectTcpip(strDevCode, strIpAddress, intPortNum, intPassword) = True Then
                        dgv_ToDevice.Rows(intRow).DefaultCellStyle.BackColor = Color.Green
                        dgv_ToDevice.Rows(intRow).DefaultCellStyle.ForeColor = Color.Black
                        dgv_ToDevice.Refresh()
                        objTemp.AxSBXPC.Disconnect()
                    Else
                        dgv_ToDevice.Rows(intRow).DefaultCellStyle.BackColor = Color.Red
                        dgv_ToDevice.Rows(intRow).DefaultCellStyle.ForeColor = Color.White
                        dgv_ToDevice.Refresh()
                    End If
                ElseIf strConnType = "COMM PORT" Then
                    If objTemp.AxSBXPC.ConnectSerial(strDevCode, intCommPort, intbaudRate) = True Then
                        dgv_ToDevice.Rows(intRow).DefaultCellStyle.BackColor = Color.Green
                        dgv_ToDevice.Rows(intRow).DefaultCellStyle.ForeColor = Color.Black
                        dgv_ToDevice.Refresh()
                        objTemp.AxSBXPC.Disconnect()
                    Else
                        dgv_ToDevice.Rows(intRow).DefaultCellStyle.BackColor = Color.Red
                        dgv_ToDevice.Rows(intRow).DefaultCellStyle.ForeColor = Color.White
                        dgv_ToDevice.Refresh()
                    End If
                End If
                objTemp.Dispose()
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub

#End Region

#Region "Border Around MDI"

    'Border When the form has no title bar.
    Private Sub BorderPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        ' Drawing happens only when the sender is the form itself, matched by Name, so child
        ' controls that share this handler are not outlined.
        Dim ctl As Control = CType(sender, Control)

        If ctl.Name = Me.Name Then
            Dim g As System.Drawing.Graphics = e.Graphics
            Dim p As New System.Drawing.Pen(System.Drawing.Color.Blue)
            ' Subtracting 1 keeps the one-pixel outline on the last visible pixel. For a width of
            ' 400, the right edge is drawn at x = 399.
            Dim r As New System.Drawing.Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
            g.DrawRectangle(p, r)
            p.Dispose()
        End If
        GC.Collect()
    End Sub

    'To control form repainting while resizing
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        ' While blnSizeChange is set, repaint requests are dropped, which stops flicker during a
        ' resize.
        If Not blnSizeChange Then MyBase.Invalidate()
    End Sub

#End Region

    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        If Not m_Variable.blnWizardOn Then
            ' Releasing mouse capture and sending WM_NCLBUTTONDOWN with HT_CAPTION makes Windows
            ' treat a drag on the header panel as a drag on a title bar. While the wizard flag is
            ' set, the form cannot be moved.
            ReleaseCapture()
            Call SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' strDatabaseType is set before InitializeComponent, so it already holds the chosen type,
    ''' which defaults to SQL, if any designer-triggered code reads it.
    ''' </summary>
    Sub New(Optional ByVal strDbType As String = "SQL")
        ' This call is required by the designer.
        strDatabaseType = strDbType

        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.


    End Sub


    'Close the frame
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Try
            ' The text is upper-cased before the compare, so a caption of &Cancel, where the
            ' ampersand marks the access key, selects reset mode. Any other caption closes the
            ' form by disposing it.
            If btn_Exit.Text.ToUpper.Equals("&CANCEL") Then
                ' Unbinds all four grids, restores the destination grid and its select-all box,
                ' and clears the user and finger totals.
                EnableTrue()
                dgv_Device.DataSource = Nothing
                dgv_ToDevice.DataSource = Nothing
                dgv_Employee.DataSource = Nothing
                dgv_backup_failed.DataSource = Nothing
                dgv_ToDevice.ReadOnly = False
                chk_All_ToDevice.Enabled = True
                chk_All_ToDevice.Visible = False
                rdRestore.Checked = True
                lbl_TotalUser.Text = ""
                lbl_TotalFinger.Text = ""
            Else
                Me.Dispose()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub


    Private Sub ShowWorking()
        Try
            ' A new progress window is created on each call, replacing the reference in objShow.
            objShow = New MyProgress
            objShow.show_data("Working in Progress.......")
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub HideWorking()
        Try
            ' If objShow holds no window, for example because ShowWorking never ran, Dispose
            ' throws and the error is reported instead of being raised to the caller.
            objShow.Dispose()
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

End Class
