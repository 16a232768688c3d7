' Backs up fingerprint and password enrollments from checked attendance devices into a shared
' enrollment table, pushes stored face, fingerprint, card and user records back to a device, and
' sets up the grids for each mode the form offers. Fill_DeviceRecord copies each checked device's
' connection settings into shared form fields and then calls Backup_Employee, which reads only
' those fields, so they must be set before each call. Clicking a device row loads Dt_Emp by the
' chosen mode and database type, then refills the employee and to-device grids. btnLoadData_Click
' switches the form between its option state and its editing state.
Imports zkemkeeper
Imports System.Runtime.InteropServices
Partial Public Class frm_BackupRestorePunch
    Inherits Form

    ''' <summary>
    ''' Shows Dt_Emp_Failed in dgv_backup_failed through hand-made columns only, since automatic
    ''' column generation is turned off first.
    ''' </summary>
    Private Sub Fill_grid_Failed_Backup()
        Try
            dgv_backup_failed.AutoGenerateColumns = False
            ' The grid is unbound before the empty check, so an empty table leaves the grid blank
            ' instead of showing older rows.
            dgv_backup_failed.DataSource = Nothing

            ' The empty check is on Dt_Emp_Failed, the table the grid is bound to.
            If Dt_Emp_Failed.Rows.Count = 0 Then
                MsgBox("There is no backup for selected device and date")
                Exit Sub
            End If
            dgv_backup_failed.DataSource = Dt_Emp_Failed

            ' The first column is the row-selection checkbox, followed by read-only text columns
            ' keyed by column name.
            dgv_backup_failed.CreateCheckBox("chk", "", 30, False, False, False, False)
            dgv_backup_failed.CreateTextBox("employee_code", "Employee Code", 120, True, True)
            dgv_backup_failed.CreateTextBox("card_no", "Card No", 100, True, True)
            dgv_backup_failed.CreateTextBox("name", "Employee Name", 200, True, True)
            dgv_backup_failed.CreateTextBox("location", "Location", 200, True, True)

            ' Only the name column stretches to take the spare width. This needs the column
            ' created just above, or the lookup fails and the error is shown by the handler below.
            dgv_backup_failed.Columns.Item("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill


            With dgv_backup_failed
                .RowsDefaultCellStyle.BackColor = Color.Bisque
                .AlternatingRowsDefaultCellStyle.BackColor = Color.Beige
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Any exception ends the loop, so devices after the failing one are not backed up in that run.
    ''' </summary>
    Private Sub Fill_DeviceRecord()
        Try
            For intRow = 0 To Dt_Device.Rows.Count - 1
                ' The chk value is compared as upper-case text, so "True", "TRUE" and "true" all
                ' match, and a DBNull cell becomes empty text and is skipped.
                If Dt_Device.DefaultView.ToTable.Rows(intRow)("chk").ToString.ToUpper = "TRUE" Then
                    strDevCode = Dt_Device.DefaultView.ToTable.Rows(intRow)("Dev_Code").ToString
                    strDevLocation = Dt_Device.DefaultView.ToTable.Rows(intRow)("Dev_Location").ToString
                    strDevDirection = Dt_Device.DefaultView.ToTable.Rows(intRow)("Dev_Direction").ToString
                    strDevCate = Dt_Device.DefaultView.ToTable.Rows(intRow)("Dev_Type").ToString
                    strConnType = Dt_Device.DefaultView.ToTable.Rows(intRow)("Dev_ConType").ToString
                    strIpAddress = Dt_Device.DefaultView.ToTable.Rows(intRow)("Dev_Ip").ToString
                    intPortNum = Dt_Device.DefaultView.ToTable.Rows(intRow)("Dev_PortNum").ToString
                    intPassword = Dt_Device.DefaultView.ToTable.Rows(intRow)("Dev_Pwd").ToString
                    intCommPort = Dt_Device.DefaultView.ToTable.Rows(intRow)("Dev_ComPort").ToString
                    intbaudRate = Dt_Device.DefaultView.ToTable.Rows(intRow)("Dev_BaudRate").ToString

                    ' Backup_Employee takes its device, connection type, address, port, password,
                    ' serial port and baud rate from the fields set just above. Devices are
                    ' therefore backed up one at a time, in row order.
                    Backup_Employee()
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub

    Private Sub Backup_Employee()
        ' A statement that fails ends the routine and the error goes to the caller, after the
        ' Finally block below has released the pinned buffer and the SDK form.

        Dim pEnrollData As IntPtr

        Dim dtEnroll As DataTable
        Dim drEnroll As DataRow
        Dim dsEnroll As DataSet

        Dim frmSDK As frmDeviceSdk
        Dim EnrollDataHolder As GCHandle
        Dim intEnroll_No As Integer
        Dim intEMachineNumber As Integer
        Dim intFingerNumber As Integer
        Dim intPrivilege As Integer
        Dim intEnable As Integer
        Dim bErrorFlag As Boolean
        Dim result As MsgBoxResult
        Dim intGetResult As Integer
        Dim strFunctionName As String

        ' Starts empty, so a run with no failed reads shows only ":" plus the error text in the
        ' final status message.
        strFunctionName = ""
        Try
        ' gTemplngEnrollData is pinned so that its address stays fixed while GetEnrollData1 writes
        ' the template into it through pEnrollData. It is released after the loop, or in the
        ' Finally block when the routine ends early.
        EnrollDataHolder = GCHandle.Alloc(gTemplngEnrollData, GCHandleType.Pinned)
        pEnrollData = EnrollDataHolder.AddrOfPinnedObject()
        frmSDK = New frmDeviceSdk

        frmSDK.AxSBXPC.DotNET()

        ' A device code that is not numeric throws here. The Finally block still frees the pinned
        ' buffer before the error reaches Fill_DeviceRecord.
        mMachineNumber = Convert.ToInt32(strDevCode)
        ' The connection type picks the connect call. USB goes through ConnectSerial with port and
        ' baud 0. A type matching none of the branches opens no connection and moves straight on
        ' to EnableDevice.
        If strConnType = "USB" Then
            If frmSDK.AxSBXPC.ConnectSerial(mMachineNumber, 0, 0) Then
                m_BlnMachineOpenStat = True
            Else
                Exit Sub
            End If
        ElseIf strConnType = "NETWORK" Or strConnType = "PICTURE" Then
            If frmSDK.AxSBXPC.ConnectTcpip(mMachineNumber, strIpAddress, intPortNum, intPassword) Then
                m_BlnMachineOpenStat = True
            Else
                Exit Sub
            End If
        ElseIf strConnType = "COMM PORT" Then
            If frmSDK.AxSBXPC.ConnectSerial(mMachineNumber, intCommPort, intbaudRate) Then
                m_BlnMachineOpenStat = True
            Else
                Exit Sub
            End If
        End If

        lblMessage.Text = "Working..."
        ' Lets the label repaint before the slow device calls. DoEvents is called again at each
        ' entry and at the end for the same reason.
        Application.DoEvents()

        ' The 0 call is paired with the EnableDevice -1 calls on the error, cancel and finish
        ' paths. A failure here ends the routine without that pairing.
        If frmSDK.AxSBXPC.EnableDevice(mMachineNumber, 0) = False Then
            lblMessage.Text = gstrNoDevice
            Exit Sub
        End If

        ' Loads the user list that the loop below walks through with GetAllUserID.
        If frmSDK.AxSBXPC.ReadAllUserID(mMachineNumber) Then
            lblMessage.Text = "ReadAllUserID OK"
        Else
            frmSDK.AxSBXPC.GetLastError(intGetResult)
            lblMessage.Text = ErrorPrint(intGetResult)
            frmSDK.AxSBXPC.EnableDevice(mMachineNumber, -1)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' Set True for every entry the loop reads, so with no entries it stays False and the final
        ' message shows the error text.
        bErrorFlag = False
        ' New backup rows go into the first table of dsEnrolls and are checked there for
        ' duplicates.
        dtEnroll = dsEnrolls.Tables(0)
        gGetState = True

        ' Each True result fills the six ByRef values with the next user's enroll number, machine
        ' number, finger number, privilege and enabled state.
        Do While frmSDK.AxSBXPC.GetAllUserID(mMachineNumber, intEnroll_No, intEMachineNumber, intFingerNumber, intPrivilege, intEnable) = True
            bErrorFlag = True
            ' Finger numbers 50 and above get no row and no template read, only the progress text
            ' at cont.
            If intFingerNumber >= 50 Then Continue Do
            ' A failed read is retried for as long as the user answers Yes. No leaves this loop
            ' and the record is skipped below. Cancel leaves it and is handled next.
            Do While Not (intFingerNumber >= 50)
                ' On success the template has been written into gTemplngEnrollData through the
                ' pinned address, and glngEnrollPData holds the value used as Password1 for finger
                ' numbers 10 and 11.
                If frmSDK.AxSBXPC.GetEnrollData1(mMachineNumber, intEnroll_No, intFingerNumber, intPrivilege, pEnrollData.ToInt32, glngEnrollPData) = False Then
                    bErrorFlag = False
                    strFunctionName = "GetEnrollData"
                    frmSDK.AxSBXPC.GetLastError(intGetResult)
                    result = MsgBox(ErrorPrint(intGetResult) & ": Continue ?", MsgBoxStyle.YesNoCancel, "GetEnrollData")
                    If result = MsgBoxResult.Yes Then
                    Else
                        Exit Do
                    End If
                    Continue Do
                Else
                    Exit Do
                End If
            Loop

            ' The value 2 is MsgBoxResult.Cancel. Cancel re-enables the device and stops the whole
            ' backup, and no later entries are read.
            If result = 2 Then
                Me.Cursor = Cursors.Default
                frmSDK.AxSBXPC.EnableDevice(mMachineNumber, -1)
                gGetState = False
                Exit Sub
            End If
            ' result keeps the last answer across entries, so bErrorFlag is checked as well. A No
            ' from an earlier entry must not skip a later entry that read cleanly.
            If bErrorFlag = False AndAlso result = MsgBoxResult.No Then GoTo cont

            ' A linear scan over every stored row. A row matching on enroll number, machine number
            ' and finger number means the entry is already there, and it is not added again.
            For Each drEnroll In dtEnroll.Rows
                If drEnroll("EnrollNumber") = intEnroll_No And drEnroll("EMachineNumber") = intEMachineNumber And drEnroll("FingerNumber") = intFingerNumber Then
                    lblMessage.Text = "Double ID"
                    GoTo cont
                End If
            Next

            drEnroll = dtEnroll.NewRow
            drEnroll("Sel") = 0
            drEnroll("EMachineNumber") = intEMachineNumber
            drEnroll("EnrollNumber") = intEnroll_No

            ' Looks up the employee whose CardNo text equals the enroll number. For example,
            ' enroll 123 gives the filter CardNo='123'. The filter stays set on Dt_Emp after this
            ' routine.
            Dt_Emp.DefaultView.RowFilter = "CardNo='" & intEnroll_No & "'"
            If Dt_Emp.DefaultView.ToTable.Rows.Count > 0 Then
                drEnroll("Emp_Name") = Dt_Emp.DefaultView.ToTable.Rows(0)("Employee Name")
            Else
                drEnroll("Emp_Name") = "NA"
            End If
            drEnroll("FingerNumber") = intFingerNumber
            drEnroll("Privilige") = intPrivilege


            ' Finger numbers 10 and 11 store only glngEnrollPData in Password1, with no template
            ' bytes and no backup date.
            If intFingerNumber = 10 Then
                drEnroll("Password1") = glngEnrollPData
            ElseIf intFingerNumber = 11 Then
                drEnroll("Password1") = glngEnrollPData
            Else
                drEnroll("Password1") = 0  'for add empty data in Column Password1
                ' Packs 354 template integers into 1770 bytes, five per value: a sign byte (1 for
                ' zero or positive, 0 for negative) and then the magnitude's four bytes, high byte
                ' first. For example, -258 becomes 0, 0, 0, 1, 2.
                For index = 0 To 353
                    gbytEnrollData(index * 5) = 1
                    If gTemplngEnrollData(index) < 0 Then
                        gbytEnrollData(index * 5) = 0
                        ' The buffer is changed in place to the absolute value, so the byte splits
                        ' below see a non-negative number.
                        gTemplngEnrollData(index) = Math.Abs(gTemplngEnrollData(index))
                    End If
                    ' \ binds tighter than Mod, so each line divides first and then keeps the low
                    ' byte. For 258, 258 \ 256 Mod 256 gives 1 and 258 Mod 256 gives 2.
                    gbytEnrollData(index * 5 + 1) = CByte(gTemplngEnrollData(index) \ 256 \ 256 \ 256)
                    gbytEnrollData(index * 5 + 2) = CByte(gTemplngEnrollData(index) \ 256 \ 256 Mod 256)
                    gbytEnrollData(index * 5 + 3) = CByte(gTemplngEnrollData(index) \ 256 Mod 256)
                    gbytEnrollData(index * 5 + 4) = CByte(gTemplngEnrollData(index) Mod 256)
                Next

                ' A new 1770-byte array is made for each row, so every row keeps its own template
                ' while gbytEnrollData is reused for the next entry.
                Dim gFP_Template(1769) As Byte
                For index = 0 To 1769
                    gFP_Template(index) = gbytEnrollData(index)
                Next
                drEnroll("FPdata") = gFP_Template
                ' Stores today's date with no time part, as the backup date.
                drEnroll("BackDt") = New Date(Date.Today.Year, Date.Today.Month, Date.Today.Day)

            End If
            ' Rows added here are in the Added state, which is what GetChanges below collects.
            dtEnroll.Rows.Add(drEnroll)
' Both duplicate and skipped entries jump here, so the progress label shows machine, enroll and
' finger numbers for every entry read. For example, 1, 42 and 3 give 001-00042-3.
cont:
            lblMessage.Text = Format(intEMachineNumber, "00#") & "-" & _
            Format(intEnroll_No, "0000#") & "-" & CStr(intFingerNumber)
            Application.DoEvents()
        Loop
        dsEnroll = dsEnrolls.GetChanges
        ' Freeing here clears IsAllocated on this handle, so the check in Finally does not free it
        ' a second time.
        EnrollDataHolder.Free()

        gGetState = False
        Me.Cursor = Cursors.Default

        ' Reflects only the last entry handled, since bErrorFlag is set True again at the start of
        ' each entry.
        If bErrorFlag Then
            lblMessage.Text = "GetAllUserID OK"
        Else
            lblMessage.Text = strFunctionName & ":" & ErrorPrint(intGetResult)
        End If
        Application.DoEvents()

        frmSDK.AxSBXPC.EnableDevice(mMachineNumber, -1)
        lblMessage.Text = "File Name"
        Finally
            If EnrollDataHolder.IsAllocated Then EnrollDataHolder.Free()
            ' Disposing the SDK form releases the device control on every exit path, including the
            ' early Exit Sub returns.
            If frmSDK IsNot Nothing Then frmSDK.Dispose()
        End Try
    End Sub

    Private Sub chk_All_ToDevice_CheckedChanged(sender As Object, e As EventArgs) Handles chk_All_ToDevice.CheckedChanged
        Try
            For Each row As DataGridViewRow In dgv_ToDevice.Rows
                ' Sets the chk cell of every row, visible or not, to match the select-all box.
                row.Cells("chk").Value = chk_All_ToDevice.Checked
            Next
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub chk_AllEmp_CheckedChanged(sender As Object, e As EventArgs) Handles chk_AllEmp.CheckedChanged
        Try
            For Each row As DataGridViewRow In dgv_Employee.Rows
                ' Uses the first column by index, the checkbox column of the employee grid.
                row.Cells(0).Value = chk_AllEmp.Checked
            Next
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgv_Device_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Device.CellContentClick
        Try
            ' Clicks in any column but chk are ignored.
            If dgv_Device.Columns(e.ColumnIndex).Name = "chk" Then
                If IsDBNull(dgv_Device.Rows(e.RowIndex).Cells(0).Value) = True Then
                    dgv_Employee.DataSource = Nothing
                    Exit Sub
                End If
                If dgv_Device.Rows(e.RowIndex).Cells(0).Value = True Then
                    For Each row As DataGridViewRow In dgv_Device.Rows
                        row.Cells(0).Value = False
                    Next
                End If
                dgv_Device.Rows(e.RowIndex).Cells(0).Value = True

                Dim strDevice As String
                Dim StrDevn As String
                strDevice = CStr(dgv_Device.Rows(e.RowIndex).Cells("Dev_Code").Value)
                StrDevn = CStr(dgv_Device.Rows(e.RowIndex).Cells("Dev_Type").Value)

                Dim strProduct As String = CStr(dgv_Device.Rows(e.RowIndex).Cells("Product").Value)
                Dim StrCOnnType As String = CStr(dgv_Device.Rows(e.RowIndex).Cells("Dev_ConType").Value)

                Using objcmd As New BCLEFM.TORMENEXDevice(G_ConString, 0, strDatabaseType)
                    Dim StrQuery As String = String.Empty
                    ' Restore mode chooses between face data and general restore data. Backup mode
                    ' (the Else branch) passes an empty mode. SQL uses exec text with quotes
                    ' doubled in the device code, Access uses GetEmployee4Restore, and any other
                    ' database type calls the procedure by name with an upper-case mode.
                    If rdRestore.Checked = True Then
                        If StrDevn = "Face" And StrCOnnType = "NETWORK" Then
                            ' A networked face device of another product matches no branch, so
                            ' Dt_Emp keeps its earlier contents and Fill_grid shows those.
                            If strProduct.ToUpper = "S-F1K".ToUpper Or strProduct.ToUpper = "S-F2K".ToUpper Then
                                If strDatabaseType.ToUpper = "SQL" Then
                                    StrQuery = "exec sp_GetEmployeeForRestoreByDevIDandDate '" & _
                                    Replace(strDevice, "'", "''") & "','restoreface'"
                                    Dt_Emp = objcmd.ExecuteProcedure(StrQuery, strDatabaseType)
                                ElseIf strDatabaseType.ToUpper = "ACCESS" Then
                                    Dt_Emp = objcmd.GetEmployee4Restore(strDevice, "restoreface", strDatabaseType)
                                Else
                                    Dt_Emp = objcmd.ExecuteProcedure("sp_GetEmpForRestoreByDevID", "RESTOREFACE", strDatabaseType, strDevice, "", "").Tables(0)
                                End If
                            End If
                        Else
                            If strDatabaseType.ToUpper = "SQL" Then
                                StrQuery = "exec sp_GetEmployeeForRestoreByDevIDandDate '" & _
                                Replace(strDevice, "'", "''") & "','restore'"
                                Dt_Emp = objcmd.ExecuteProcedure(StrQuery, strDatabaseType)
                            ElseIf strDatabaseType.ToUpper = "ACCESS" Then
                                Dt_Emp = objcmd.GetEmployee4Restore(strDevice, "restore", strDatabaseType)
                            Else
                                Dt_Emp = objcmd.ExecuteProcedure("sp_GetEmpForRestoreByDevID", "RESTORE", strDatabaseType, strDevice, "", "").Tables(0)
                            End If
                        End If
                    Else    'For Backup
                        If strDatabaseType.ToUpper = "SQL" Then
                            StrQuery = "exec sp_GetEmployeeForRestoreByDevIDandDate '" & _
                        Replace(strDevice, "'", "''") & "',''"
                            Dt_Emp = objcmd.ExecuteProcedure(StrQuery, strDatabaseType)

                            Dim Ds_emp As New DataSet
                            ' Attaches Dt_Emp to a local DataSet. A DataTable can belong to only
                            ' one DataSet, so this throws if it already belongs to one.
                            Ds_emp.Tables.Add(Dt_Emp)

                        ElseIf strDatabaseType.ToUpper = "ACCESS" Then
                            Dt_Emp = objcmd.GetEmployee4Restore(strDevice, "", strDatabaseType)
                        Else
                            Dt_Emp = objcmd.ExecuteProcedure("sp_GetEmpForRestoreByDevID", "BLANK", strDatabaseType, strDevice, "", "").Tables(0)
                        End If
                    End If
                    Fill_grid()
                End Using

                ' Runs after the database command is disposed, and loads the to-device grid for
                ' the chosen device code.
                FillGrid_ToDevice(strDevice)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_Device_CurrentCellDirtyStateChanged(sender As Object, e As System.EventArgs) Handles dgv_Device.CurrentCellDirtyStateChanged
        Try
            If dgv_Device.IsCurrentCellDirty Then
                ' Pushing the checkbox edit straight away makes the cell Value show the new state
                ' without waiting for the user to leave the cell.
                dgv_Device.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Writes each row of dbEnrollTble to device intDevId through axCZKEM1, choosing the call by
    ''' Finger_No. Each row is tried even after an earlier one fails, and any failure only changes
    ''' the final message.
    ''' </summary>
    Private Sub Restore_FaceBackup(ByVal intDevId As Integer, _
                             ByVal dbEnrollTble As DataTable)
        Dim strEnroll As String = ""
        Dim strName As String = ""
        Dim strPass As String = ""
        Dim strTemp As String = ""

        Dim bEnable As Boolean = False
        Dim bFlag As Boolean = False
        Dim bAllDone As Boolean = True
        Dim intEnrollNo As Integer
        Dim intFPno As Integer
        Dim intPrivilage As Integer
        Dim intFlag As Integer
        Dim intMchNo As Integer

        Dim drCur As DataRow
        intMchNo = intDevId
        If dbEnrollTble.Rows.Count <> 0 Then

            ' The device is disabled only when there are rows to send. It is enabled again after
            ' the loop.
            axCZKEM1.EnableDevice(intMchNo, False)
            For Each drCur In dbEnrollTble.Rows
                bFlag = True

                ' Parsing and turning back into text drops leading zeros. For example, "00123"
                ' becomes "123". Text that is not numeric throws, and the exception leaves the
                ' routine before the device is enabled again.
                strEnroll = CStr(Integer.Parse(drCur("Enroll_No").ToString))
                intFPno = drCur("Finger_No")
                strTemp = CStr(drCur("Face_Data"))
                intPrivilage = drCur("Privilige")
                strPass = CStr(drCur("Password"))
                ' A DBNull value in this field or in the other typed fields throws at the cast.
                bEnable = CType(drCur("User_EnbStat"), Boolean)
                intFlag = CType(drCur("User_Flag"), Integer)
                strName = CStr(drCur("name"))

                ' Finger number 52 carries the user's name, password, privilege and enabled state.
                ' Its result is kept, because none of the branches below match 52.
                If intFPno = 52 Then
                    bFlag = False

                    bFlag = axCZKEM1.SSR_SetUserInfo(intMchNo, strEnroll, strName, strPass, intPrivilage, bEnable)

                End If

                ' Finger numbers 0 to 9 are fingerprint templates, 50 is the face template and 51
                ' is the card number. SetStrCardNumber is given only the text, not the enroll
                ' number. Any other number leaves bFlag True and counts as done.
                If intFPno >= 0 And intFPno <= 9 Then
                    bFlag = False
                    bFlag = axCZKEM1.SetUserTmpExStr(intMchNo, strEnroll, intFPno, intFlag, strTemp)
                ElseIf intFPno = 50 Then
                    bFlag = False
                    bFlag = axCZKEM1.SetUserFaceStr(intMchNo, strEnroll, intFPno, strTemp, intFlag)
                ElseIf intFPno = 51 Then
                    bFlag = False
                    bFlag = axCZKEM1.SetStrCardNumber(strTemp)
                End If
                If bFlag = False Then bAllDone = False
            Next
        End If

        ' This runs even when the table is empty, so the clock is always refreshed and enabled
        ' again and a message is always shown.
        axCZKEM1.RefreshData(intMchNo)
        axCZKEM1.EnableDevice(intMchNo, True)
        ' Puts the default cursor back whatever the outcome of the upload.
        Me.Cursor = System.Windows.Forms.Cursors.Default
        If bAllDone Then
            MsgBox("Successfully Upload User templates", MsgBoxStyle.Information, "Success")
        Else
            MsgBox("Some user templates could not be uploaded", MsgBoxStyle.Exclamation, "Upload")
        End If
    End Sub
    Private Sub dgv_ToDevice_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_ToDevice.CellValueChanged
        Try
            ' Commits a pending edit whenever a cell value changes, in step with the dirty-state
            ' handler below.
            If dgv_ToDevice.IsCurrentCellDirty Then
                dgv_ToDevice.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub dgv_ToDevice_CurrentCellDirtyStateChanged(sender As Object, e As System.EventArgs) Handles dgv_ToDevice.CurrentCellDirtyStateChanged
        Try
            If dgv_ToDevice.IsCurrentCellDirty Then
                dgv_ToDevice.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Restores the option state: options and Load Data are usable, and Save and the to-device grid
    ''' are locked. The exit button goes back to Exit with Alt+X as its access key.
    ''' </summary>
    Private Sub EnableTrue()
        Try
            pnOption.Enabled = True
            btn_Save.Enabled = False
            btn_Exit.Text = "E&xit"
            dgv_ToDevice.Enabled = False
            btnLoadData.Enabled = True

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Editing state, the reverse of EnableTrue: options and Load Data are locked, and Save and the
    ''' to-device grid are usable. The exit button becomes Cancel with Alt+C.
    ''' </summary>
    Private Sub EnableFalse()
        Try
            pnOption.Enabled = False
            btn_Save.Enabled = True
            btn_Exit.Text = "&Cancel"
            dgv_ToDevice.Enabled = True
            btnLoadData.Enabled = False

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub ShowHideDate(ByVal blnvalue As Boolean)
        Try


        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub btnLoadData_Click(sender As Object, e As EventArgs) Handles btnLoadData.Click
        Try


            dgv_ToDevice.ReadOnly = False
            chk_All_ToDevice.Enabled = True
            ' Every mode except deleting device admins enters the editing state and loads the
            ' to-device grid with "-1". The delete-admin mode keeps the grid read-only, with no
            ' select-all.
            If rdDeleteDeviceAdmin.Checked = False Then
                EnableFalse()
                FillGrid_ToDevice("-1")
            End If

            ' Restore mode clears old failed rows and the employee grid, then lists devices so a
            ' click on one loads that device's employees.
            If rdRestore.Checked = True Then
                Dt_Emp_Failed.Clear()
                dgv_Employee.DataSource = Nothing
                FillGrid_Device()

                ShowHideDate(True)
                dgv_backup_failed.DataSource = Nothing

                grp_ToDevice.Text = "Restore Device"
                chk_All_ToDevice.Visible = True

            ElseIf rdDeleteDeviceAdmin.Checked = True Then
                ShowHideDate(False)
                ' When Get_DeviceAdmin returns False, the options panel is disabled and the
                ' handler stops without entering the editing state.
                If Get_DeviceAdmin() = False Then
                    pnOption.Enabled = False
                    Exit Sub
                Else
                    grp_ToDevice.Text = "Select Device"
                    dgv_ToDevice.ReadOnly = True
                    chk_All_ToDevice.Enabled = False
                End If

            ElseIf rdSetEmployeeName.Checked = True Then
                Dt_Emp_Failed.Clear()
                ' Dt_Emp is emptied first, so a database type other than SQL, ACCESS or ORACLE
                ' leaves an empty grid. These comparisons here are case-sensitive, while the
                ' device-click handler upper-cases the type first.
                Dt_Emp.Clear()

                chk_All_ToDevice.Visible = True

                ShowHideDate(False)
                dgv_Device.DataSource = Nothing
                Using objcmd As New BCLEFM.TORMENEXDevice(G_ConString, 0, strDatabaseType)
                    Dim StrQuery As String = String.Empty
                    If strDatabaseType = "SQL" Then
                        ' The employee query runs with no device code and mode na. The admin
                        ' branch below runs it with mode SA.
                        StrQuery = "exec sp_GetEmployeeForRestoreByDevIDandDate '','na'"
                        Dt_Emp = objcmd.ExecuteProcedure(StrQuery, strDatabaseType)
                    ElseIf strDatabaseType = "ACCESS" Then
                        Dt_Emp = objcmd.GetEmployee4Restore("", "na", strDatabaseType)
                    ElseIf strDatabaseType = "ORACLE" Then
                        Dt_Emp = objcmd.ExecuteProcedure("sp_GetEmpForRestoreByDevID", "NA", strDatabaseType, "", "", "").Tables(0)
                    End If
                    Fill_grid()
                End Using
                grp_ToDevice.Text = "Select Device"

            ElseIf rdAdmin.Checked = True Then
                ' Unlike the branch above, Dt_Emp is not cleared here, so an unmatched database
                ' type shows the earlier rows.
                Dt_Emp_Failed.Clear()

                chk_All_ToDevice.Visible = True

                ShowHideDate(False)
                dgv_Device.DataSource = Nothing
                Using objcmd As New BCLEFM.TORMENEXDevice(G_ConString, 0, strDatabaseType)
                    Dim StrQuery As String = String.Empty
                    If strDatabaseType = "SQL" Then
                        StrQuery = "exec sp_GetEmployeeForRestoreByDevIDandDate '','SA'"
                        Dt_Emp = objcmd.ExecuteProcedure(StrQuery, strDatabaseType)
                    ElseIf strDatabaseType = "ACCESS" Then
                        Dt_Emp = objcmd.GetEmployee4Restore("", "SA", strDatabaseType)
                    ElseIf strDatabaseType = "ORACLE" Then
                        Dt_Emp = objcmd.ExecuteProcedure("sp_GetEmpForRestoreByDevID", "SA", strDatabaseType, "", "", "").Tables(0)
                    End If
                    Fill_grid()
                End Using
                grp_ToDevice.Text = "Select Device"
            End If


        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
