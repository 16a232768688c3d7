' Downloads attendance punches from each biometric terminal listed in the database when the form
' loads, shows them in a grid, stores them and then closes the form. Load builds an in-memory
' DataSet with a display table and an insert table, binds the grid to the display table and loads
' the employee master. Fill_DeviceRecord then copies each device row into form fields and calls
' Download_Punch. Download_Punch connects through an SDK control, reads the device log and adds
' one row per punch to both tables, matching the card number against the employee master. The form
' field i counts the punches; when it is above zero, the insert table is bulk inserted, duplicates
' are deleted and a stored procedure runs. Device settings, SDK output values and both DataSets
' are form fields shared by these methods, so Grid_Dataset and the employee load must run before
' any download.
Imports BCLEFM
Public Class frmAutoDown
#Region " Declarations "
    Dim blnDownload As Boolean = False
    ''' <summary>
    ''' Device rows read in Fill_DeviceRecord, used there only to copy each row's settings into the
    ''' device fields below.
    ''' </summary>
    Dim Dt_Device As DataTable
    ''' <summary>
    ''' Holds Emp_Punch, which the grid shows, and Tbl_Punch, which Load bulk inserts;
    ''' Download_Punch adds one row to each per punch, and both keep their rows across devices so a
    ''' single insert covers every terminal.
    ''' </summary>
    Dim Ds_GridRec As DataSet
    ''' <summary>
    ''' Employee master from GetDeviceEmployee; its EmpMst DefaultView gets a new CardNo RowFilter
    ''' for each punch, and the last filter stays set after the download.
    ''' </summary>
    Dim Ds_Emp As DataSet
    Dim objDevice As TORMENEXDevice
    Dim intDevId As Integer
    Dim IntCompId As Integer
    ''' <summary>
    ''' Settings of one device row, written by Fill_DeviceRecord just before each Download_Punch
    ''' call, which reads them instead of taking parameters; afterwards they hold the last device's
    ''' values.
    ''' </summary>
    Dim strDevCode As String
    Dim strDevLocation As String
    Dim strDevDirection As String
    Dim strDevCate As String
    Dim strConnType As String
    Dim strIpAddress As String
    Dim strDevVerifyMod As String
    Dim strCompNm As String
    Dim intPortNum As Integer
    Dim intPassword As Integer
    Dim intCommPort As Integer
    Dim intbaudRate As Integer
    ''' <summary>
    ''' True only while an SDK connection opened by Download_Punch is open; its Finally reads this
    ''' to decide whether to disconnect.
    ''' </summary>
    Dim m_BlnMachineOpenStat As Boolean
    Dim m_blnRet As Boolean
    Dim blnNewRec As Boolean
    ''' <summary>
    ''' Machine number converted from strDevCode and passed to every connect, enable and log call
    ''' for that device.
    ''' </summary>
    Dim m_IntMachineNumber As Integer
    ''' <summary>
    ''' Filled by each GetGeneralLogData call with one log record: the enroll number is looked up as
    ''' a card number, the verify mode is mapped to a label and the date parts are joined into
    ''' strDate.
    ''' </summary>
    Dim m_intTMachineNumber As Integer
    Dim m_IntSMachineNumber As Integer
    Dim m_IntSEnrollNumber As Integer
    Dim m_IntVerifyMode As Integer
    Dim m_intYear As Integer
    Dim m_IntMonth As Integer
    Dim m_IntDay As Integer
    Dim m_IntHour As Integer
    Dim m_IntMinute As Integer
    Dim m_IntSecond As Integer
    ''' <summary>
    ''' Set by GetLastError when ReadGeneralLogData fails, then turned into the shown message by
    ''' ErrorPrint.
    ''' </summary>
    Dim m_intErrorCode As Integer
    ''' <summary>
    ''' Numeric location id of the current device, written to the Int32 Dev_Location column of
    ''' Tbl_Punch.
    ''' </summary>
    Dim intDevLocation As Integer
    ''' <summary>
    ''' i counts punch rows added across all devices; Load starts it at 1 and subtracts 1 after the
    ''' downloads.
    ''' </summary>
    Dim i, n As Integer
    Dim vMaxLogCnt As Integer
    ''' <summary>
    ''' Values from the matched EmpMst row, copied into the Emp_Punch row that the grid shows.
    ''' </summary>
    Dim strEmpCode As String
    Dim strEmpCard As String
    Dim strEmpName As String
    Dim strEmpBranch As String
    Dim strEmpDept As String
    Dim strEmpDesig As String
    Dim strDatabaseType As String
    Private Const gMaxLow As Short = 30000
#End Region

#Region "Fill_DeviceRecord "
    ''' <summary>
    ''' Runs one download per device row, in the order GetDevice returns them; each pass must set
    ''' every device field before calling Download_Punch, because that method reads them from the
    ''' form.
    ''' </summary>
    Private Sub Fill_DeviceRecord()
        Try
            Dt_Device = New DataTable()
            Using objDevice As New TORMENEXDevice(M_Variable.G_ConString, 0, strDatabaseType)
                Dt_Device = objDevice.GetDevice(strDatabaseType, "BIOMETRIC").Tables("Device")
            End Using

            ' A blank port, password, COM port or baud rate is read as 0. A non-numeric one, or a
            ' blank or non-numeric location id, throws in CInt, and this method's Catch then ends
            ' the loop, so the devices after that row are not read. Errors raised inside
            ' Download_Punch are caught there and do not stop the loop.
            For k As Integer = 0 To Dt_Device.Rows.Count - 1
                ' With no filter or sort set on Dt_Device's view, DefaultView.ToTable keeps the
                ' row order, so index k reads the same row in each of these lines.
                strDevCode = Dt_Device.DefaultView.ToTable.Rows(k).Item("Dev_Code").ToString()
                strDevLocation = Dt_Device.DefaultView.ToTable.Rows(k).Item("Dev_Location").ToString()
                strDevDirection = Dt_Device.DefaultView.ToTable.Rows(k).Item("Dev_Direction").ToString()
                strDevCate = Dt_Device.DefaultView.ToTable.Rows(k).Item("Dev_Type").ToString()
                strConnType = Dt_Device.DefaultView.ToTable.Rows(k).Item("Dev_ConType").ToString()
                strIpAddress = Dt_Device.DefaultView.ToTable.Rows(k).Item("Dev_Ip").ToString()
                intPortNum = ToIntOrZero(Dt_Device.DefaultView.ToTable.Rows(k).Item("Dev_PortNum").ToString())
                intPassword = ToIntOrZero(Dt_Device.DefaultView.ToTable.Rows(k).Item("Dev_Pwd").ToString())
                intCommPort = ToIntOrZero(Dt_Device.DefaultView.ToTable.Rows(k).Item("Dev_ComPort").ToString())
                intbaudRate = ToIntOrZero(Dt_Device.DefaultView.ToTable.Rows(k).Item("Dev_BaudRate").ToString())
                ' For a numeric value, CInt rounds any fraction to even, e.g. 2.5 becomes 2 and
                ' 3.5 becomes 4.
                intDevLocation = CInt(Dt_Device.DefaultView.ToTable.Rows(k).Item("Dev_location_id"))
                Call Download_Punch()
            Next

        Catch ex As Exception
            ' After an error here, the remaining devices are not read, but Load still goes on to
            ' insert the punches already collected.
            MessageBox.Show(ex.Message.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Turns device setting text into an integer, reading Nothing, empty or whitespace as 0 (a
    ''' blank baud rate becomes 0); other text goes to CInt, which rounds to even, so "12.5" gives
    ''' 12.
    ''' </summary>
    Private Function ToIntOrZero(ByVal strValue As String) As Integer
        If strValue Is Nothing OrElse strValue.Trim().Length = 0 Then Return 0
        Return CInt(strValue)
    End Function
#End Region

#Region "Fill_grid "
    ''' <summary>
    ''' Binds the grid to Emp_Punch and defines its columns; Grid_Dataset must run first, or
    ''' Ds_GridRec is Nothing and the inner Catch shows the error.
    ''' </summary>
    Private Sub Fill_grid()
        Try
            Using objDevice As New TORMENEXDevice(M_Variable.G_ConString, 0, strDatabaseType)
                Try
                    ' Clearing the source first drops any earlier binding before the table is
                    ' attached.
                    Me.dgvData.DataSource = Nothing
                    ' The grid is bound to the live table, so rows added during a download show up
                    ' as they are added; Download_Punch refreshes the grid after each one.
                    Me.dgvData.DataSource = Ds_GridRec.Tables("Emp_Punch")
                    Me.dgvData.GridDateFormat = "dd/MM/yyyy"
                    dgvData.CreateTextBox("Employee_Code", "Employee Code", 80, True, False)
                    dgvData.CreateTextBox("Card_No", "Card No", 80, True, True)
                    dgvData.CreateTextBox("Employee_Name", "Employee Name", 150, True, True)
                    dgvData.CreateTextBox("Branch", "Branch", 120, True, True)
                    dgvData.CreateTextBox("Department", "Department", 120, True, True)
                    dgvData.CreateTextBox("Designation", "Designation", 120, True, True)
                    dgvData.CreateTextBox("Punch_Time", "Punch Time", 120, True, True)
                    dgvData.CreateTextBox("Company_Nm", "Company", 150, True, True)
                    ' The third column, index 2, stretches to take the grid's spare width.
                    Me.dgvData.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    With Me.dgvData
                        .RowsDefaultCellStyle.BackColor = Color.Bisque
                        .AlternatingRowsDefaultCellStyle.BackColor = Color.Beige
                    End With


                Catch ex As Exception
                    MessageBox.Show(ex.Message.ToString())
                End Try
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

#Region "Grid_Dataset "
    ''' <summary>
    ''' Builds a new DataSet on each call, so earlier rows are dropped. Download_Punch writes these
    ''' exact column names, and Tbl_Punch's columns are what BulkRecordInsert receives for
    ''' Tran_DeviceAttRec.
    ''' </summary>
    Private Sub Grid_Dataset()
        Ds_GridRec = New DataSet()
        Dim Dt_GridRec As New DataTable("Emp_Punch")
        Dt_GridRec.Columns.Add("Employee_Code", Type.GetType("System.String"))
        Dt_GridRec.Columns.Add("Card_No", Type.GetType("System.String"))
        Dt_GridRec.Columns.Add("Employee_Name", Type.GetType("System.String"))
        Dt_GridRec.Columns.Add("Branch", Type.GetType("System.String"))
        Dt_GridRec.Columns.Add("Department", Type.GetType("System.String"))
        Dt_GridRec.Columns.Add("Designation", Type.GetType("System.String"))
        ' Punch_Time is a DateTime column, so values set from CDate of the log time keep their
        ' date type in the grid.
        Dt_GridRec.Columns.Add("Punch_Time", Type.GetType("System.DateTime"))
        Dt_GridRec.Columns.Add("Company_Nm", Type.GetType("System.String"))
        Ds_GridRec.Tables.Add(Dt_GridRec)
        Dim Dt_Punch As New DataTable("Tbl_Punch")
        ' Punch_month takes the download day, not the punch day: a punch made on the 30th and read
        ' on the 2nd gets the 2nd.
        Dt_Punch.Columns.Add("Punch_month", Type.GetType("System.DateTime"))
        Dt_Punch.Columns.Add("Emp_id", Type.GetType("System.Int32"))
        Dt_Punch.Columns.Add("Card_Number", Type.GetType("System.String"))
        Dt_Punch.Columns.Add("Att_PunchDownDate", Type.GetType("System.DateTime"))
        Dt_Punch.Columns.Add("Att_PunchRecDate", Type.GetType("System.DateTime"))
        Dt_Punch.Columns.Add("Dev_Id", Type.GetType("System.String"))
        ' Dev_Location is Int32, so Download_Punch writes the numeric location id here, not the
        ' location text.
        Dt_Punch.Columns.Add("Dev_Location", Type.GetType("System.Int32"))
        Dt_Punch.Columns.Add("Dev_Direction", Type.GetType("System.String"))
        Dt_Punch.Columns.Add("Punch_RawDate", Type.GetType("System.DateTime"))
        Dt_Punch.Columns.Add("Dev_Verify", Type.GetType("System.String"))
        Dt_Punch.Columns.Add("Punch_Tag", Type.GetType("System.String"))
        Dt_Punch.Columns.Add("Aprved_Tag", Type.GetType("System.String"))
        Dt_Punch.Columns.Add("Apl_userid", Type.GetType("System.Int32"))
        Dt_Punch.Columns.Add("comp_id", Type.GetType("System.Int32"))
        Ds_GridRec.Tables.Add(Dt_Punch)
    End Sub
#End Region

#Region "xDownload_Punch"
    ''' <summary>
    ''' Runs the same read loop as Download_Punch, but through the default frmDeviceSdk instance and
    ''' without the DotNET call; its re-enable and disconnect are the calls after the loop, not a
    ''' Finally.
    ''' </summary>
    Private Sub xDownload_Punch()
        Try
            Dim strDate As String = String.Empty
            vMaxLogCnt = gMaxLow
            Application.DoEvents()
            m_IntMachineNumber = Convert.ToInt32(strDevCode)
            If strConnType = "USB" Then
                If frmDeviceSdk.AxSBXPC.ConnectSerial(m_IntMachineNumber, 0, 0) = True Then
                    m_BlnMachineOpenStat = True
                Else
                    Exit Sub
                End If
            ElseIf strConnType = "NETWORK" Then
                If CheckPortOpen1(strIpAddress) = True Then
                    If frmDeviceSdk.AxSBXPC.ConnectTcpip(m_IntMachineNumber, strIpAddress, intPortNum, intPassword) = True Then
                        m_BlnMachineOpenStat = True
                    Else
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            ElseIf strConnType = "COMM PORT" Then
                If frmDeviceSdk.AxSBXPC.ConnectSerial(m_IntMachineNumber, intCommPort, intbaudRate) = True Then
                    m_BlnMachineOpenStat = True
                Else
                    Exit Sub
                End If
            End If

            Me.Cursor = Cursors.WaitCursor
            m_blnRet = frmDeviceSdk.AxSBXPC.EnableDevice(m_IntMachineNumber, False)
            If (Not (m_blnRet)) Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            m_blnRet = frmDeviceSdk.AxSBXPC.ReadGeneralLogData(m_IntMachineNumber)
            If (Not (m_blnRet)) Then
                frmDeviceSdk.AxSBXPC.GetLastError(m_intErrorCode)
                MessageBox.Show(ErrorPrint(m_intErrorCode).ToString())
            End If

            If m_blnRet Then
                Me.Cursor = Cursors.WaitCursor
                Application.DoEvents()

                pbDisp.Maximum = 100
                pbDisp.Value = 0

                Do
                    m_blnRet = frmDeviceSdk.AxSBXPC.GetGeneralLogData(m_IntMachineNumber, m_intTMachineNumber, m_IntSEnrollNumber, m_IntSMachineNumber, m_IntVerifyMode, m_intYear, m_IntMonth, m_IntDay, m_IntHour, m_IntMinute, m_IntSecond)
                    If m_blnRet = False Then Exit Do
                    strDate = m_intYear & "/" & String.Format(m_IntMonth, "0#") & "/" & String.Format(m_IntDay, "0#") & " " & String.Format(m_IntHour, "0#") & ":" & String.Format(m_IntMinute, "0#") & ":" & String.Format(m_IntSecond, "0#")
                    If pbDisp.Value = 100 Then pbDisp.Value = 0
                    pbDisp.Value += 1
                    Dim drowEmp As DataRow = Ds_GridRec.Tables("Emp_Punch").NewRow()
                    Dim drowPunch As DataRow = Ds_GridRec.Tables("Tbl_Punch").NewRow()
                    m_IntVerifyMode = m_IntVerifyMode Mod 256
                    If m_IntVerifyMode = 1 Then
                        strDevVerifyMod = "Fp"
                    ElseIf m_IntVerifyMode = 2 Then
                        strDevVerifyMod = "Password"
                    ElseIf m_IntVerifyMode = 3 Then
                        strDevVerifyMod = "Card"
                    ElseIf m_IntVerifyMode = 10 Then
                        strDevVerifyMod = "Hand Lock"
                    ElseIf m_IntVerifyMode = 11 Then
                        strDevVerifyMod = "Prog Lock"
                    ElseIf m_IntVerifyMode = 12 Then
                        strDevVerifyMod = "Prog Open"
                    ElseIf m_IntVerifyMode = 13 Then
                        strDevVerifyMod = "Prog Close"
                    ElseIf m_IntVerifyMode = 14 Then
                        strDevVerifyMod = "Auto Recover"
                    ElseIf m_IntVerifyMode = 20 Then
                        strDevVerifyMod = "Lock Over"
                    ElseIf m_IntVerifyMode = 21 Then
                        strDevVerifyMod = "Illegal Open"
                    ElseIf m_IntVerifyMode = 51 Then
                        strDevVerifyMod = "Fp_IN"
                    ElseIf m_IntVerifyMode = 52 Then
                        strDevVerifyMod = "Password_IN"
                    ElseIf m_IntVerifyMode = 53 Then
                        strDevVerifyMod = "Card_IN"
                    ElseIf m_IntVerifyMode = 101 Then
                        strDevVerifyMod = "Fp_OUT"
                    ElseIf m_IntVerifyMode = 102 Then
                        strDevVerifyMod = "Password_OUT"
                    ElseIf m_IntVerifyMode = 103 Then
                        strDevVerifyMod = "Card_OUT"
                    ElseIf m_IntVerifyMode = 151 Then
                        strDevVerifyMod = "Fp_OT"
                    ElseIf m_IntVerifyMode = 152 Then
                        strDevVerifyMod = "Password_OT"
                    ElseIf m_IntVerifyMode = 153 Then
                        strDevVerifyMod = "Card_OT"
                    Else
                        strDevVerifyMod = "--"
                    End If
                    Dim intEmpId As Integer
                    Ds_Emp.Tables("EmpMst").DefaultView.RowFilter = "CardNo='" & m_IntSEnrollNumber & "'"
                    If Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows.Count > 0 Then
                        intEmpId = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0).Item("employee_id")
                        strEmpCode = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0).Item("Employee Code").ToString()
                        strEmpCard = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0).Item("CardNo").ToString()
                        strEmpName = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0).Item("Employee Name").ToString()
                        strEmpBranch = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0).Item("Branch").ToString()
                        strEmpDept = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0).Item("Department").ToString()
                        strEmpDesig = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0).Item("Designation").ToString()
                        IntCompId = CInt(Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0).Item("comp_id"))
                        drowEmp("Employee_Code") = strEmpCode
                        drowEmp("Card_No") = strEmpCard
                        drowEmp("Employee_Name") = strEmpName
                        drowEmp("Branch") = strEmpBranch
                        drowEmp("Department") = strEmpDept
                        drowEmp("Designation") = strEmpDesig
                        drowEmp("Punch_Time") = CDate(strDate)
                        drowEmp("Company_Nm") = strCompNm

                        drowPunch("Punch_month") = DateTime.Now.Date
                        drowPunch("Emp_id") = intEmpId
                        drowPunch("Card_Number") = strEmpCard
                        drowPunch("Att_PunchDownDate") = DateTime.Now
                        drowPunch("Att_PunchRecDate") = CDate(strDate)
                        drowPunch("Dev_Id") = strDevCode
                        drowPunch("Dev_Location") = strDevLocation
                        drowPunch("Dev_Direction") = strDevDirection
                        drowPunch("Punch_RawDate") = CDate(strDate)
                        drowPunch("Dev_Verify") = strDevVerifyMod
                        drowPunch("Punch_Tag") = "Device"
                        drowPunch("Aprved_Tag") = "D"
                        drowPunch("Apl_userid") = 0
                        drowPunch("comp_id") = IntCompId
                    Else
                        drowEmp("Employee_Code") = "Not Found"
                        drowEmp("Card_No") = Convert.ToString(m_IntSEnrollNumber)
                        drowEmp("Employee_Name") = "NA"
                        drowEmp("Branch") = 0
                        drowEmp("Department") = 0
                        drowEmp("Designation") = 0
                        drowEmp("Punch_Time") = CDate(strDate)
                        drowEmp("Company_Nm") = strCompNm

                        drowPunch("Punch_month") = DateTime.Now.Date
                        drowPunch("Emp_id") = 0
                        drowPunch("Card_Number") = Convert.ToString(m_IntSEnrollNumber)
                        drowPunch("Att_PunchDownDate") = DateTime.Now
                        drowPunch("Att_PunchRecDate") = CDate(strDate)
                        drowPunch("Dev_Id") = strDevCode
                        drowPunch("Dev_Location") = strDevLocation
                        drowPunch("Dev_Direction") = strDevDirection
                        drowPunch("Punch_RawDate") = CDate(strDate)
                        drowPunch("Dev_Verify") = strDevVerifyMod
                        drowPunch("Punch_Tag") = "Device"
                        drowPunch("Aprved_Tag") = "D"
                        drowPunch("Apl_userid") = 0
                        drowPunch("comp_id") = 0
                    End If
                    Application.DoEvents()
                    i += 1
                    Ds_GridRec.Tables("Emp_Punch").Rows.Add(drowEmp)
                    Ds_GridRec.Tables("Tbl_Punch").Rows.Add(drowPunch)
                    dgvData.Refresh()
                Loop
            End If
            Ds_GridRec.AcceptChanges()

            frmDeviceSdk.AxSBXPC.EnableDevice(m_IntMachineNumber, True)
            frmDeviceSdk.AxSBXPC.Disconnect()
            Me.Cursor = Cursors.Default
            Application.DoEvents()
            If pbDisp.Value < 100 Then
                pbDisp.Value = 100
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

#Region "Download_Punch "
    ''' <summary>
    ''' Reads every log record of the device described by the device fields and adds a matching pair
    ''' of rows to Emp_Punch and Tbl_Punch for each record. A new frmDeviceSdk is created per
    ''' device, so each download has its own SDK control. Every early Exit Sub and every exception
    ''' still runs the Finally, which re-enables the terminal if this call disabled it, disconnects
    ''' if a connection opened, and disposes the SDK form.
    ''' </summary>
    Private Sub Download_Punch()
        Dim frmSdk As frmDeviceSdk = Nothing
        Dim blnDisabled As Boolean = False
        ' Reset here so the Finally sees no open connection if connecting fails or throws.
        m_BlnMachineOpenStat = False
        Try
            frmSdk = New frmDeviceSdk()
            frmSdk.AxSBXPC.DotNET()
            Dim strDate As String = String.Empty
            vMaxLogCnt = gMaxLow
            Application.DoEvents()
            ' Convert.ToInt32 throws on a non-numeric device code; the Catch then shows the
            ' message before any connection is tried.
            m_IntMachineNumber = Convert.ToInt32(strDevCode)
            ' The connection type is compared as exact text: USB calls ConnectSerial with port and
            ' baud rate 0, NETWORK first needs CheckPortOpen1 to return True, and COMM PORT uses
            ' the row's port and baud rate.
            If strConnType = "USB" Then
                If frmSdk.AxSBXPC.ConnectSerial(m_IntMachineNumber, 0, 0) = True Then
                    m_BlnMachineOpenStat = True
                Else
                    Exit Sub
                End If
            ElseIf strConnType = "NETWORK" Then
                ' When CheckPortOpen1 returns False, the device is skipped without any message.
                If CheckPortOpen1(strIpAddress) = True Then
                    If frmSdk.AxSBXPC.ConnectTcpip(m_IntMachineNumber, strIpAddress, intPortNum, intPassword) = True Then
                        m_BlnMachineOpenStat = True
                    Else
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            ElseIf strConnType = "COMM PORT" Then
                If frmSdk.AxSBXPC.ConnectSerial(m_IntMachineNumber, intCommPort, intbaudRate) = True Then
                    m_BlnMachineOpenStat = True
                Else
                    Exit Sub
                End If
            End If

            ' The wait cursor is set only after connecting, so the time spent connecting shows the
            ' normal cursor.
            Me.Cursor = Cursors.WaitCursor
            ' The terminal is disabled while its log is read; blnDisabled records success so that
            ' the Finally re-enables it only when this call disabled it.
            m_blnRet = frmSdk.AxSBXPC.EnableDevice(m_IntMachineNumber, False)
            blnDisabled = m_blnRet
            If (Not (m_blnRet)) Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            ' On failure, the SDK error code is shown and the loop below is skipped, but the
            ' device is still re-enabled and disconnected after it.
            m_blnRet = frmSdk.AxSBXPC.ReadGeneralLogData(m_IntMachineNumber)
            If (Not (m_blnRet)) Then
                frmSdk.AxSBXPC.GetLastError(m_intErrorCode)
                MessageBox.Show(ErrorPrint(m_intErrorCode).ToString())
            End If

            If m_blnRet Then
                Me.Cursor = Cursors.WaitCursor
                Application.DoEvents()

                ' The bar cycles instead of showing a fraction: it resets to 0 on reaching 100, so
                ' after 250 records it shows 50, and it is set to 100 at the end.
                pbDisp.Maximum = 100
                pbDisp.Value = 0

                Do
                    ' Each call fills the m_ fields with the next record, and the loop ends on the
                    ' first False return.
                    m_blnRet = frmSdk.AxSBXPC.GetGeneralLogData(m_IntMachineNumber, m_intTMachineNumber, m_IntSEnrollNumber, m_IntSMachineNumber, m_IntVerifyMode, m_intYear, m_IntMonth, m_IntDay, m_IntHour, m_IntMinute, m_IntSecond)
                    If m_blnRet = False Then Exit Do
                    ' CDate parses this text three times per record; text it cannot parse throws,
                    ' and the Catch ends this device's download while keeping the rows already
                    ' added.
                    strDate = m_intYear & "/" & String.Format(m_IntMonth, "0#") & "/" & String.Format(m_IntDay, "0#") & " " & String.Format(m_IntHour, "0#") & ":" & String.Format(m_IntMinute, "0#") & ":" & String.Format(m_IntSecond, "0#")
                    If pbDisp.Value = 100 Then pbDisp.Value = 0
                    pbDisp.Value += 1
                    Dim drowEmp As DataRow = Ds_GridRec.Tables("Emp_Punch").NewRow()
                    Dim drowPunch As DataRow = Ds_GridRec.Tables("Tbl_Punch").NewRow()
                    ' Mod 256 keeps the low byte of the mode, so 259 becomes 3 and is labelled
                    ' Card; a code not listed, including a negative one, gets "--".
                    m_IntVerifyMode = m_IntVerifyMode Mod 256
                    If m_IntVerifyMode = 1 Then
                        strDevVerifyMod = "Fp"
                    ElseIf m_IntVerifyMode = 2 Then
                        strDevVerifyMod = "Password"
                    ElseIf m_IntVerifyMode = 3 Then
                        strDevVerifyMod = "Card"
                    ElseIf m_IntVerifyMode = 10 Then
                        strDevVerifyMod = "Hand Lock"
                    ElseIf m_IntVerifyMode = 11 Then
                        strDevVerifyMod = "Prog Lock"
                    ElseIf m_IntVerifyMode = 12 Then
                        strDevVerifyMod = "Prog Open"
                    ElseIf m_IntVerifyMode = 13 Then
                        strDevVerifyMod = "Prog Close"
                    ElseIf m_IntVerifyMode = 14 Then
                        strDevVerifyMod = "Auto Recover"
                    ElseIf m_IntVerifyMode = 20 Then
                        strDevVerifyMod = "Lock Over"
                    ElseIf m_IntVerifyMode = 21 Then
                        strDevVerifyMod = "Illegal Open"
                    ElseIf m_IntVerifyMode = 51 Then
                        strDevVerifyMod = "Fp_IN"
                    ElseIf m_IntVerifyMode = 52 Then
                        strDevVerifyMod = "Password_IN"
                    ElseIf m_IntVerifyMode = 53 Then
                        strDevVerifyMod = "Card_IN"
                    ElseIf m_IntVerifyMode = 101 Then
                        strDevVerifyMod = "Fp_OUT"
                    ElseIf m_IntVerifyMode = 102 Then
                        strDevVerifyMod = "Password_OUT"
                    ElseIf m_IntVerifyMode = 103 Then
                        strDevVerifyMod = "Card_OUT"
                    ElseIf m_IntVerifyMode = 151 Then
                        strDevVerifyMod = "Fp_OT"
                    ElseIf m_IntVerifyMode = 152 Then
                        strDevVerifyMod = "Password_OT"
                    ElseIf m_IntVerifyMode = 153 Then
                        strDevVerifyMod = "Card_OT"
                    Else
                        strDevVerifyMod = "--"
                    End If
                    Dim intEmpId As Integer
                    ' The enroll number is matched as text against CardNo; if several employees
                    ' share a card number, the first row of the filtered view is used.
                    Ds_Emp.Tables("EmpMst").DefaultView.RowFilter = "CardNo='" & m_IntSEnrollNumber & "'"
                    If Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows.Count > 0 Then
                        ' employee_id is converted implicitly to Integer, so a DBNull value throws
                        ' into the Catch.
                        intEmpId = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0).Item("employee_id")
                        strEmpCode = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0).Item("Employee Code").ToString()
                        strEmpCard = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0).Item("CardNo").ToString()
                        strEmpName = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0).Item("Employee Name").ToString()
                        strEmpBranch = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0).Item("Branch").ToString()
                        strEmpDept = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0).Item("Department").ToString()
                        strEmpDesig = Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0).Item("Designation").ToString()
                        ' The employee's comp_id goes to Tbl_Punch, while the grid's Company_Nm
                        ' column takes strCompNm.
                        IntCompId = CInt(Ds_Emp.Tables("EmpMst").DefaultView.ToTable.Rows(0).Item("comp_id"))
                        drowEmp("Employee_Code") = strEmpCode
                        drowEmp("Card_No") = strEmpCard
                        drowEmp("Employee_Name") = strEmpName
                        drowEmp("Branch") = strEmpBranch
                        drowEmp("Department") = strEmpDept
                        drowEmp("Designation") = strEmpDesig
                        drowEmp("Punch_Time") = CDate(strDate)
                        drowEmp("Company_Nm") = strCompNm

                        drowPunch("Punch_month") = DateTime.Now.Date
                        drowPunch("Emp_id") = intEmpId
                        drowPunch("Card_Number") = strEmpCard
                        drowPunch("Att_PunchDownDate") = DateTime.Now
                        drowPunch("Att_PunchRecDate") = CDate(strDate)
                        drowPunch("Dev_Id") = strDevCode
                        drowPunch("Dev_Location") = intDevLocation
                        drowPunch("Dev_Direction") = strDevDirection
                        drowPunch("Punch_RawDate") = CDate(strDate)
                        drowPunch("Dev_Verify") = strDevVerifyMod
                        ' The delete that Load runs after the bulk insert filters on this "Device"
                        ' tag.
                        drowPunch("Punch_Tag") = "Device"
                        drowPunch("Aprved_Tag") = "D"
                        drowPunch("Apl_userid") = 0
                        drowPunch("comp_id") = IntCompId
                    Else
                        ' An unmatched card still produces both rows, with employee id and company
                        ' id 0 and placeholder names, so the record is still stored.
                        drowEmp("Employee_Code") = "Not Found"
                        drowEmp("Card_No") = Convert.ToString(m_IntSEnrollNumber)
                        drowEmp("Employee_Name") = "NA"
                        ' Integer 0 put in these String columns is stored as the text "0".
                        drowEmp("Branch") = 0
                        drowEmp("Department") = 0
                        drowEmp("Designation") = 0
                        drowEmp("Punch_Time") = CDate(strDate)
                        drowEmp("Company_Nm") = strCompNm

                        drowPunch("Punch_month") = DateTime.Now.Date
                        drowPunch("Emp_id") = 0
                        drowPunch("Card_Number") = Convert.ToString(m_IntSEnrollNumber)
                        drowPunch("Att_PunchDownDate") = DateTime.Now
                        drowPunch("Att_PunchRecDate") = CDate(strDate)
                        drowPunch("Dev_Id") = strDevCode
                        drowPunch("Dev_Location") = intDevLocation
                        drowPunch("Dev_Direction") = strDevDirection
                        drowPunch("Punch_RawDate") = CDate(strDate)
                        drowPunch("Dev_Verify") = strDevVerifyMod
                        drowPunch("Punch_Tag") = "Device"
                        drowPunch("Aprved_Tag") = "D"
                        drowPunch("Apl_userid") = 0
                        drowPunch("comp_id") = 0
                    End If
                    Application.DoEvents()
                    ' Counts each punch for Load's insert decision; i is a form field, so it
                    ' totals across all devices.
                    i += 1
                    ' Both rows are added together, after all their fields are set, so the two
                    ' tables gain rows in step, one pair per record.
                    Ds_GridRec.Tables("Emp_Punch").Rows.Add(drowEmp)
                    Ds_GridRec.Tables("Tbl_Punch").Rows.Add(drowPunch)
                    dgvData.Refresh()
                Loop
            End If
            ' AcceptChanges marks every row added so far as Unchanged, including rows from earlier
            ' devices.
            Ds_GridRec.AcceptChanges()

            ' On the normal path, the device is re-enabled and disconnected here and both flags
            ' are cleared, so the Finally does not repeat these calls.
            frmSdk.AxSBXPC.EnableDevice(m_IntMachineNumber, True)
            blnDisabled = False
            frmSdk.AxSBXPC.Disconnect()
            m_BlnMachineOpenStat = False
            Me.Cursor = Cursors.Default
            Application.DoEvents()
            If pbDisp.Value < 100 Then
                pbDisp.Value = 100
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Handles early exits and exceptions: it re-enables only if EnableDevice(False)
            ' succeeded, disconnects only if a connect call succeeded, and disposes the SDK form
            ' whenever one was created.
            If frmSdk IsNot Nothing Then
                If m_BlnMachineOpenStat Then
                    If blnDisabled Then frmSdk.AxSBXPC.EnableDevice(m_IntMachineNumber, True)
                    frmSdk.AxSBXPC.Disconnect()
                    m_BlnMachineOpenStat = False
                End If
                frmSdk.Dispose()
            End If
        End Try
    End Sub
#End Region

#Region "Form_Load "
    ''' <summary>
    ''' Runs the whole job while loading: build the tables, bind the grid, load employees, download
    ''' from each device, store the punches, then close. Grid_Dataset must run before Fill_grid, and
    ''' Ds_Emp must be loaded before Fill_DeviceRecord, because the downloads read both.
    ''' </summary>
    Private Sub frmAutoDown_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call Grid_Dataset()
            Call Fill_grid()

            Using objDevice As New TORMENEXDevice(M_Variable.G_ConString, 0, strDatabaseType)
                Ds_Emp = objDevice.GetDeviceEmployee(strDatabaseType)
            End Using
            ' i starts at 1 and is reduced by 1 afterwards, so it then equals the punches added:
            ' 40, 0 and 12 punches from three devices leave i at 53, then 52.
            i = 1
            Fill_DeviceRecord()
            i -= 1
            ' With no punches nothing is inserted and the form just closes.
            If i > 0 Then
                Me.Cursor = Cursors.Arrow
                Using objDevice As New TORMENEXDevice(M_Variable.G_ConString, 0, strDatabaseType)
                    ' The whole Tbl_Punch table, covering all devices, goes in one
                    ' BulkRecordInsert call, and the cleanup query runs only when the result is
                    ' above 0.
                    Dim intResult As Integer = objDevice.BulkRecordInsert(Ds_GridRec.Tables("Tbl_Punch"), "Tran_DeviceAttRec", strDatabaseType)
                    If intResult > 0 Then
                        ' A terminal keeps its log until it is cleared, so the next download reads
                        ' the same punches again: the copies just stored of a punch already there
                        ' (same card, device and time) are removed, and each punch is kept once.
                        ' The rest take their tag_type and person by card, as Import AGL Log's do.
                        objDevice.DeleteBackup("delete from Tran_DeviceAttRec where Punch_Tag = 'Device' and exists (select 1 from Tran_DeviceAttRec b where b.Card_Number = Tran_DeviceAttRec.Card_Number and b.Dev_Id = Tran_DeviceAttRec.Dev_Id and b.Punch_RawDate = Tran_DeviceAttRec.Punch_RawDate and b.Att_PunchDownDate < Tran_DeviceAttRec.Att_PunchDownDate) exec sp_TagDevicePunch", strDatabaseType)
                    Else
                    End If
                End Using
            Else
                Me.Cursor = Cursors.Arrow
            End If
            Me.Cursor = Cursors.Default
            ' The form closes itself when the job ends; an exception skips this line, so the form
            ' stays open after showing its message.
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString())
        End Try
    End Sub
#End Region

#Region "frmAutoDown "
    ''' <summary>
    ''' The database type given here, "SQL" by default, is passed to every TORMENEXDevice call on this
    ''' form.
    ''' </summary>
    Public Sub New(Optional ByVal strDbType As String = "SQL")
        ' Set before InitializeComponent and before Load runs, since Load passes it to each
        ' TORMENEXDevice it creates.
        strDatabaseType = strDbType
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub
#End Region
End Class
