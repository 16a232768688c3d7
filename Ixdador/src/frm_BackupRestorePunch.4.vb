' Pushes employee records from a backup to the attendance devices ticked in the device grid: it
' restores enrollments, writes employee names, or grants or revokes device admin rights, according
' to the selected radio option. btn_Save_Click checks the employee and device selections. It then
' walks Dt_ToDevice, copies each ticked row's connection fields into shared form-level variables,
' and dispatches on device brand and product to a connect routine and an operation helper.
' Set_Permission and Set_All_EmployeeName add rejected rows to Dt_Emp_Failed. The click handler
' resets that table before the device loop and shows it afterwards through
' Fill_grid_Failed_Backup. Grid_Dataset builds an empty enrollment table in dsEnrolls, and
' Fill_grid binds Dt_Emp to the employee grid and sets summary counts for the chosen option.
Option Explicit On
Imports System.Data
Imports System.Data.OleDb
Imports zkemkeeper
Partial Public Class frm_BackupRestorePunch
    Inherits System.Windows.Forms.Form

    'Time Attendance

    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        ' blnConnect is fixed at True and is only compared against connect results, so each
        ' "connect = blnConnect" branch below runs exactly when the connect call returned True.
        Dim blnConnect As Boolean = True
        '----------------------------Allows selection of employees only on Restore Device Employee-------
        If strBrand = "Face" And rdDeleteDeviceAdmin.Checked = True Then

        ElseIf dgv_Employee.RowCount = 0 Then
            ' strBrand is the shared field, so this test sees whatever value was last assigned to
            ' it, and the device loop below overwrites that value with each device's Dev_Type. The
            ' Face brand with Delete Device Admin needs no employee list, so only the other cases
            ' stop on an empty employee grid.
            MessageBox.Show("Employee not found for processing", "Employee Not Fund", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        '----------------------------------------------------------------------------------------------------------------
        MyProgress.Visible = True
        lblStatus.Text = String.Empty
        ' Refresh repaints the label at once, because the whole run happens on the UI thread
        ' inside this handler.
        lblStatus.Refresh()

        Try
            Dim dtSelEmployee As New DataTable
            Dim dtSelEmployees As New DataTable
            ' On the Face plus delete-admin path no employees are collected, and dtSelEmployees
            ' stays an empty table with no columns.
            If (strBrand = "Face" And rdDeleteDeviceAdmin.Checked = True) Then

            Else
                ' AcceptChanges commits pending row changes, including chk ticks, as unchanged
                ' rows before the table is copied.
                Dt_Emp.AcceptChanges()
                If rdDeleteDeviceAdmin.Checked = True Then
                    ' The delete-admin option takes its candidates from the first table of
                    ' Ds_Permission, while every other option uses the backup employees in Dt_Emp.
                    dtSelEmployee = Ds_Permission.Tables(0).Copy
                Else
                    dtSelEmployee = Dt_Emp.Copy
                End If


                ' The filter keeps only ticked rows, and ToTable turns them into a new table
                ' detached from the grid. For example, rows with chk 1, 0, 1 give a two-row
                ' dtSelEmployees.
                dtSelEmployee.DefaultView.RowFilter = "chk =1"
                dtSelEmployees = dtSelEmployee.DefaultView.ToTable

                If dtSelEmployees.Rows.Count = 0 Then
                    MessageBox.Show("Please select at least one employee ", "Employee Not Selected", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            End If

            ' The selected device rows are used only for this count check. The loop below reads
            ' chk again straight from the rows of Dt_ToDevice.
            Dt_ToDevice.AcceptChanges()
            Dim dtDevices As New DataTable
            dtDevices = Dt_ToDevice.Copy
            Dim dtSelDevice() As DataRow = dtDevices.Select("chk = 1", "")
            If dtSelDevice.Length = 0 Then
                MessageBox.Show("Please select at least one device", "Device Not Selected", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' tmpDtDevice is the same table object as Dt_ToDevice, not the copy, so the loop walks
            ' the bound rows and SetToDeviceRowColor receives the rows the grid shows.
            Dim tmpDtDevice As DataTable = Dt_ToDevice
            Dim dtPermission As New DataTable

            If (strBrand = "Face" And rdDeleteDeviceAdmin.Checked = True) Then

            Else
                ' dtPermission refers to the same filtered table, so every helper gets only the
                ' ticked employees.
                dtPermission = dtSelEmployees
                If rdAdmin.Checked = True Then
                    Dim intTot As Integer = CInt(dtPermission.Compute("sum(chk)", "chk=1"))
                    If intTot > 5 Then
                        MessageBox.Show("Maximum 5 employee can be selected" & Chr(13) & _
                                              "To set as Device Administrator or Delete Device Administrator", _
                                                "Validation", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If
                End If
            End If

            ShowWorking()

            ' Clone copies Dt_Emp's columns without rows, so a failed employee row's ItemArray
            ' fits into Dt_Emp_Failed unchanged. The helpers below append to this one table for
            ' every device.
            Dt_Emp_Failed = Dt_Emp.Clone()
            Dt_Emp_Failed.Clear()
            Dim count, chk As Integer
            ' The maximum counts every device row, ticked or not. Every row reaches nextCount and
            ' adds one, so the bar ends exactly full.
            MyProgress.Maximum = tmpDtDevice.Rows.Count
            MyProgress.Minimum = 0
            MyProgress.Value = 0

            If tmpDtDevice.Rows.Count <> 0 Then
                For count = 0 To tmpDtDevice.Rows.Count - 1

                    ' A DBNull chk counts as 0, so a device row that was never ticked is skipped.
                    chk = IIf(IsDBNull(tmpDtDevice.Rows(count)("chk")) = True, 0, tmpDtDevice.Rows(count)("chk"))

                    If chk = 1 Then
                        ' These shared fields feed the connect helpers and the status text.
                        ' strBrand in particular is replaced here for each device, which also
                        ' changes what the checks before the loop would see on a later click.
                        strDevCode = tmpDtDevice.Rows(count)("Dev_Code").ToString
                        strDevLocation = tmpDtDevice.Rows(count)("Dev_Location").ToString
                        intDevLocation = CInt(tmpDtDevice.Rows(count)("Branch_id").ToString)
                        strDevDirection = tmpDtDevice.Rows(count)("Dev_Direction").ToString
                        strBrand = tmpDtDevice.Rows(count)("Dev_Type").ToString
                        strProduct = tmpDtDevice.Rows(count)("Product").ToString
                        strCommunication = tmpDtDevice.Rows(count)("Dev_ConType").ToString
                        strIpAddress = tmpDtDevice.Rows(count)("Dev_Ip").ToString
                        intPortNum = CInt(tmpDtDevice.Rows(count)("Dev_PortNum"))
                        intPassword = CLng(tmpDtDevice.Rows(count)("Dev_Pwd"))
                        intCommPort = CInt(tmpDtDevice.Rows(count)("Dev_ComPort"))
                        intbaudRate = CInt(tmpDtDevice.Rows(count)("Dev_BaudRate"))
                        strDevStatus = tmpDtDevice.Rows(count)("Dev_WorkingStat").ToString
                        strUniqueId = tmpDtDevice.Rows(count)("UniqueId").ToString

                        lblStatus.Text = "Working For Device ID : " + strDevCode + ", " & _
                                            "Location : " & strDevLocation & " , " & _
                                            "with IP Address : " & strIpAddress
                        lblStatus.Refresh()
                        ''''''''''''''''''''''''''''''''''''''' To get from device '''''''''''''''''''''''''''''''''''''''''''''
                        If strDevStatus.ToUpper = "ONLINE" Then
                            ' Dispatch: Standard or Picture with product S-B7C uses the H-series
                            ' helpers, and other products of those brands use the AxSBXPC control.
                            ' Cloud uses AxSBXPC with UniqueId. Face over NETWORK handles S-FB5K,
                            ' S-F1K and S-F2K, and Face and Finger handles S-FB4K. Any other brand
                            ' or product, or a device whose status is not ONLINE, only advances
                            ' the progress bar.
                            If strBrand = "Standard" Or strBrand = "Picture" Then
                                If strProduct = "S-B7C" Then
                                    If intPassword = 0 Then
                                        ' A stored password of 0 is replaced by this fixed value
                                        ' before any H-series call.
                                        intPassword = 4294967295
                                    End If
                                    If rdRestore.Checked = True Then
                                        ' Restore_Hseries receives Dt_Emp_Failed and returns it,
                                        ' so failures build up across devices rather than being
                                        ' reset for each one.
                                        Dt_Emp_Failed = Restore_Hseries(CLng(Convert.ToDouble(strDevCode)), strIpAddress, _
                                                                        strCommunication, intPortNum, _
                                                                        intPassword, intCommPort, _
                                                                        intbaudRate, strBrand, dtPermission, _
                                                                        Dt_Emp_Failed)
                                    ElseIf rdSetEmployeeName.Checked = True Then
                                        ' The set-name option is not carried out for S-B7C. Only
                                        ' this message appears, and the loop moves on to the next
                                        ' device.
                                        MessageBox.Show("Please use Restore Emp option(Take latest device backup before restore)" & Chr(13) & _
                                                        "Device Code=" & strDevCode & "(" & strProduct & ")", "Validation", _
                                                        MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                    ElseIf rdAdmin.Checked = True Then
                                        Dim Ds As New DataSet
                                        Dim Dt As New DataTable
                                        Dt = dtPermission.Copy()
                                        ' The table name joins the loop index and the IP text. For
                                        ' example, index 12 with IP text "ip" gives "12ip". Each
                                        ' device therefore gets its own DataSet holding a private
                                        ' copy of the selected employees.
                                        Dt.TableName = count.ToString & "" & strIpAddress
                                        Ds.Tables.Add(Dt)
                                        ' The second-to-last integer argument is 1 here to grant
                                        ' admin. The delete branch below passes 0 to revoke it.
                                        Call SetAdmin_Hseries(CLng(Convert.ToDouble(strDevCode)), strIpAddress, strCommunication, intPortNum, _
                                                                      intPassword, intCommPort, intbaudRate, strBrand, Ds, Dt_Emp_Failed, 1, strDatabaseType)
                                    ElseIf rdDeleteDeviceAdmin.Checked = True Then
                                        Dim Ds As New DataSet
                                        Dim Dt As New DataTable
                                        Dt = dtPermission.Copy()
                                        Dt.TableName = count.ToString & "" & strIpAddress
                                        Ds.Tables.Add(Dt)
                                        Call SetAdmin_Hseries(CLng(Convert.ToDouble(strDevCode)), strIpAddress, strCommunication, intPortNum, _
                                                                      intPassword, intCommPort, intbaudRate, strBrand, Ds, Dt_Emp_Failed, 0, strDatabaseType)
                                    End If
                                Else
                                    ' A fresh frmDeviceSdk hosts the AxSBXPC control for this
                                    ' device only. Finally disposes it whatever happens, and Catch
                                    ' disconnects only when the connection had succeeded before
                                    ' rethrowing to the outer handler, which ends the whole run.
                                    Dim frm As New frmDeviceSdk
                                    Dim connect As Boolean = False
                                    Try
                                    frm.AxSBXPC.DotNET()
                                    connect = Connect_SecurEye(frm.AxSBXPC, strDevCode, _
                                                  strIpAddress, strCommunication, intPortNum, _
                                                 intPassword, intCommPort, intbaudRate, strBrand)
                                    If connect = False Then
                                        lblStatus.Text = "Device ID :" & strDevCode & ", " & _
                                                        "Location : " & strDevLocation & " ," & _
                                                        "with IP Address :" & strIpAddress & " is not connected"
                                        lblStatus.Refresh()
                                        ' The red mark goes on the grid row bound to this
                                        ' Dt_ToDevice row, wherever the grid shows it.
                                        SetToDeviceRowColor(tmpDtDevice.Rows(count), Color.Red)
                                        dgv_ToDevice.Refresh()
                                    ElseIf connect = blnConnect Then
                                        If rdRestore.Checked = True Then
                                            ' The last argument of Restore_Employee is False for
                                            ' device-code devices here. The Cloud branch passes
                                            ' True.
                                            Dt_Emp_Failed = Restore_Employee(frm.AxSBXPC, Integer.Parse(strDevCode), _
                                                                        dtPermission, Dt_Emp_Failed, False)
                                            frm.AxSBXPC.Disconnect()
                                        ElseIf rdSetEmployeeName.Checked = True Then
                                            Dim Ds As New DataSet
                                            Dim Dt As New DataTable
                                            Dt = dtPermission.Copy()
                                            Dt.TableName = count.ToString & "" & strIpAddress
                                            Ds.Tables.Add(Dt)
                                            ' Set_All_EmployeeName writes its failures straight
                                            ' into Dt_Emp_Failed instead of returning the table.
                                            Set_All_EmployeeName(frm.AxSBXPC, Integer.Parse(strDevCode), Ds)
                                            frm.AxSBXPC.Disconnect()
                                        ElseIf rdAdmin.Checked = True Then
                                            Dim Ds As New DataSet
                                            Dim Dt As New DataTable
                                            Dt = dtPermission.Copy()
                                            Dt.TableName = count.ToString & "" & strIpAddress
                                            Ds.Tables.Add(Dt)
                                            Set_Permission(frm.AxSBXPC, Integer.Parse(strDevCode), 1, Ds)
                                            frm.AxSBXPC.Disconnect()
                                        ElseIf rdDeleteDeviceAdmin.Checked = True Then
                                            Dim Ds As New DataSet
                                            Dim Dt As New DataTable
                                            Dt = dtPermission.Copy()
                                            Dt.TableName = count.ToString & "" & strIpAddress
                                            Ds.Tables.Add(Dt)
                                            Set_Permission(frm.AxSBXPC, Integer.Parse(strDevCode), 0, Ds)
                                            frm.AxSBXPC.Disconnect()
                                        End If
                                    End If
                                    Catch
                                        If connect Then frm.AxSBXPC.Disconnect()
                                        Throw
                                    Finally
                                        frm.Dispose()
                                    End Try
                                End If
                            ElseIf strBrand = "Cloud" Then
                                ' Cloud devices connect with strUniqueId instead of strDevCode.
                                ' The helpers then receive intDeviceCode, a shared field that this
                                ' loop does not assign. This branch has no Try block, so an
                                ' exception goes straight to the outer handler before Dispose.
                                Dim frm As New frmDeviceSdk
                                frm.AxSBXPC.DotNET()
                                Dim connect As Boolean = Connect_SecurEye(frm.AxSBXPC, strUniqueId, _
                                              strIpAddress, strCommunication, intPortNum, _
                                             intPassword, intCommPort, intbaudRate, strBrand)
                                If connect = False Then
                                    lblStatus.Text = "Device ID :" & strDevCode & ", " & _
                                                     "Location : " & strDevLocation & " ," & _
                                                     "with IP Address :" & strIpAddress & " is not connected"
                                    lblStatus.Refresh()
                                    SetToDeviceRowColor(tmpDtDevice.Rows(count), Color.Red)
                                    dgv_ToDevice.Refresh()
                                ElseIf connect = blnConnect Then
                                    If rdRestore.Checked = True Then
                                        Dt_Emp_Failed = Restore_Employee(frm.AxSBXPC, intDeviceCode, _
                                                                    dtPermission, Dt_Emp_Failed, True)
                                        frm.AxSBXPC.Disconnect()
                                    ElseIf rdSetEmployeeName.Checked = True Then
                                        Dim Ds As New DataSet
                                        Dim Dt As New DataTable
                                        Dt = dtPermission.Copy()
                                        Dt.TableName = count.ToString & "" & strIpAddress
                                        Ds.Tables.Add(Dt)
                                        Set_All_EmployeeName(frm.AxSBXPC, intDeviceCode, Ds)
                                        frm.AxSBXPC.Disconnect()
                                    ElseIf rdAdmin.Checked = True Then
                                        Dim Ds As New DataSet
                                        Dim Dt As New DataTable
                                        Dt = dtPermission.Copy()
                                        Dt.TableName = count.ToString & "" & strIpAddress
                                        Ds.Tables.Add(Dt)
                                        Set_Permission(frm.AxSBXPC, intDeviceCode, 1, Ds)
                                        frm.AxSBXPC.Disconnect()
                                    ElseIf rdDeleteDeviceAdmin.Checked = True Then
                                        Dim Ds As New DataSet
                                        Dim Dt As New DataTable
                                        Dt = dtPermission.Copy()
                                        Dt.TableName = count.ToString & "" & strIpAddress
                                        Ds.Tables.Add(Dt)
                                        Set_Permission(frm.AxSBXPC, intDeviceCode, 0, Ds)
                                        frm.AxSBXPC.Disconnect()
                                    End If
                                End If
                                frm.Dispose()
                            ElseIf strBrand = "Face" And strCommunication = "NETWORK" Then
                                If strProduct = "S-FB5K" Then
                                    ' Connect_Zkeeper works through the form-level axCZKEM1
                                    ' control. Only the restore option does any work here. A
                                    ' failed connection jumps to nextCount without marking the
                                    ' device row red.
                                    Dim connect As Boolean = Connect_Zkeeper(strCommunication, strIpAddress, intPortNum)
                                    If connect = False Then
                                        GoTo nextCount
                                    ElseIf connect = blnConnect Then
                                        If rdRestore.Checked = True Then
                                            Call Restore_FaceBackup(Integer.Parse(strDevCode), dtPermission)
                                        End If
                                        axCZKEM1.Disconnect()
                                    Else
                                        GoTo nextCount
                                    End If
                                ElseIf strProduct.ToUpper = "S-F1K".ToUpper Or strProduct.ToUpper = "S-F2K".ToUpper Then
                                    ' For these products the restore and set-name helpers return
                                    ' the failed table, and delete-admin calls its own helper. The
                                    ' grant-admin option has no branch here. Unlike the other
                                    ' branches, this one makes no disconnect call.
                                    Dim connect As Boolean = Connect_hanvon(strIpAddress, intPortNum, intPassword)
                                    If connect = False Then
                                        GoTo nextCount
                                    ElseIf connect = blnConnect Then
                                        If rdRestore.Checked = True Then
                                            Dt_Emp_Failed = Restore_HanvonFace(strDevCode, strIpAddress, _
                                                                           intPortNum, intPassword, dtPermission, Dt_Emp_Failed)
                                        ElseIf rdSetEmployeeName.Checked = True Then
                                            Dim Ds As New DataSet
                                            Dim Dt As New DataTable
                                            Dt = dtPermission.Copy()
                                            Dt.TableName = count.ToString & "" & strIpAddress
                                            Ds.Tables.Add(Dt)
                                            Dt_Emp_Failed = SetName_HanvonFace(strDevCode, strIpAddress, _
                                                                           intPortNum, intPassword, Ds, Dt_Emp_Failed)
                                        ElseIf rdDeleteDeviceAdmin.Checked = True Then
                                            Call DelAdmin_HanvonFace(strDevCode, strIpAddress, _
                                                                          intPortNum, intPassword)
                                        End If
                                    End If
                                End If

                            ElseIf strBrand = "Face and Finger" Then
                                ' Within Face and Finger only product S-FB4K is handled. It
                                ' follows the same connect, run and disconnect pattern as the
                                ' AxSBXPC branch above.
                                If strProduct = "S-FB4K" Then
                                    Dim frm As New frmDeviceSdk
                                    frm.AxSBXPC.DotNET()
                                    Dim connect As Boolean = Connect_SecurEye(frm.AxSBXPC, strDevCode, _
                                          strIpAddress, strCommunication, intPortNum, _
                                         intPassword, intCommPort, intbaudRate, strBrand)
                                    If connect = False Then
                                        lblStatus.Text = "Device ID :" & strDevCode & ", " & _
                                                        "Location : " & strDevLocation & " ," & _
                                                        "with IP Address :" & strIpAddress & " is not connected"
                                        lblStatus.Refresh()
                                        SetToDeviceRowColor(tmpDtDevice.Rows(count), Color.Red)
                                        dgv_ToDevice.Refresh()
                                    ElseIf connect = blnConnect Then
                                        If rdRestore.Checked = True Then
                                            Dt_Emp_Failed = Restore_Employee(frm.AxSBXPC, Integer.Parse(strDevCode), _
                                                                        dtPermission, Dt_Emp_Failed, False)
                                            frm.AxSBXPC.Disconnect()
                                        ElseIf rdSetEmployeeName.Checked = True Then
                                            Dim Ds As New DataSet
                                            Dim Dt As New DataTable
                                            Dt = dtPermission.Copy()
                                            Dt.TableName = count.ToString & "" & strIpAddress
                                            Ds.Tables.Add(Dt)
                                            Set_All_EmployeeName(frm.AxSBXPC, Integer.Parse(strDevCode), Ds)
                                            frm.AxSBXPC.Disconnect()
                                        ElseIf rdAdmin.Checked = True Then
                                            Dim Ds As New DataSet
                                            Dim Dt As New DataTable
                                            Dt = dtPermission.Copy()
                                            Dt.TableName = count.ToString & "" & strIpAddress
                                            Ds.Tables.Add(Dt)
                                            Set_Permission(frm.AxSBXPC, Integer.Parse(strDevCode), 1, Ds)
                                            frm.AxSBXPC.Disconnect()
                                        ElseIf rdDeleteDeviceAdmin.Checked = True Then
                                            Dim Ds As New DataSet
                                            Dim Dt As New DataTable
                                            Dt = dtPermission.Copy()
                                            Dt.TableName = count.ToString & "" & strIpAddress
                                            Ds.Tables.Add(Dt)
                                            Set_Permission(frm.AxSBXPC, Integer.Parse(strDevCode), 0, Ds)
                                            frm.AxSBXPC.Disconnect()
                                        End If
                                    End If
                                    frm.Dispose()
                                End If
                            End If
                        End If
                    End If
' The GoTo jumps and the normal flow both land here, so every device row adds one to the progress
' bar.
nextCount:
                    MyProgress.Value += 1
                Next
                ' The failed grid is filled only when at least one employee failed on any device
                ' during the run.
                If Dt_Emp_Failed.Rows.Count > 0 Then
                    Fill_grid_Failed_Backup()
                End If
                MyProgress.Visible = False
            End If

            ' This label and the grid states below are reached only when no exception occurred.
            ' After a failure the outer Catch hides the progress display and shows the message
            ' instead.
            lblStatus.Text = "Finish Working"
            HideWorking()
            EnableTrue()
            chk_All_ToDevice.Visible = False
            ' Delete-admin and restore both re-enable the device grid for editing. Only restore
            ' shows the select-all box again.
            If rdDeleteDeviceAdmin.Checked = True Then
                dgv_ToDevice.Enabled = True
                dgv_ToDevice.ReadOnly = False
                chk_All_ToDevice.Visible = False
            ElseIf rdRestore.Checked = True Then
                chk_All_ToDevice.Visible = True
                dgv_ToDevice.ReadOnly = False
                dgv_ToDevice.Enabled = True
            ElseIf rdRestore.Checked = False And rdAdmin.Checked = False Then
            End If
            MyProgress.Visible = False

        Catch ex As Exception
            ' Any exception thrown in the loop, such as Integer.Parse on a non-numeric Dev_Code or
            ' CInt on a null Dev_PortNum, skips every remaining device.
            HideWorking()
            MyProgress.Visible = False
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Grants (intAdmin 1) or revokes (0) device admin rights for each row of the DataSet's first
    ''' table. The device is switched with EnableDevice(0) before the edits and with True
    ''' afterwards. Each success also updates dev_admin in the employees table, and each conversion
    ''' or device failure copies the row into Dt_Emp_Failed. If the first EnableDevice call returns
    ''' False, the method shows gstrNoDevice and returns before touching any row.
    ''' </summary>
    Private Sub Set_Permission(ByVal AxSBXPC As AxSBXPCLib.AxSBXPC, ByVal intDevCode As Integer, ByVal intAdmin As Integer, ByVal Ds_Permission As DataSet)
        ' With On Error Resume Next, a failing statement does not stop the method; execution
        ' carries on with the next statement, so one bad row never ends the loop.
        On Error Resume Next
        lblMessage.Text = "Working..."
        Application.DoEvents()
        Dim intResult, intEnrollNumber, intPrivilege, intDeviceVal As Integer
        Dim Count, row, index As Integer
        ' blnEnableDevice is reused below to hold each ModifyPrivilege result.
        Dim blnEnableDevice As Boolean = AxSBXPC.EnableDevice(intDevCode, 0)
        If blnEnableDevice = False Then
            lblMessage.Text = gstrNoDevice
            Exit Sub
        End If
        For index = 0 To Ds_Permission.Tables(0).Rows.Count - 1
            ' The error is cleared first, so the test after the conversion reflects only this
            ' row's card_no.
            Err.Clear()
            ' card_no must convert to an Integer. For example, "00123" becomes 123, while a
            ' non-numeric value raises an error and sends the row to the failed table.
            intEnrollNumber = CInt(Ds_Permission.Tables(0).Rows(index)("card_no"))
            If Err.Number <> 0 Then
                Dim drBad As DataRow = Dt_Emp_Failed.NewRow
                drBad.ItemArray = Ds_Permission.Tables(0).Rows(index).ItemArray
                Dt_Emp_Failed.Rows.Add(drBad)
                Continue For
            End If
            ' intDevCode is passed both as the device and as a later argument, with intDeviceVal
            ' reset to 0 before each call.
            intDeviceVal = 0
            blnEnableDevice = AxSBXPC.ModifyPrivilege(intDevCode, intEnrollNumber, _
                                                   intDevCode, intDeviceVal, intAdmin) 'to set Administrator right in device
            If blnEnableDevice = True Then
                Count += 1
                ' A new TORMENEXDevice is opened for each successful row and disposed by Using.
                ' Its DeleteBackup method runs the given UPDATE text. The WHERE clause uses the
                ' converted number, so card "00123" is matched as '123'.
                Using tormenexDevice As New BCLEFM.TORMENEXDevice(G_ConString, 0, strDatabaseType)
                    If intAdmin = 1 Then
                        tormenexDevice.DeleteBackup("Update employees set dev_admin='ADMIN' where CARD_NO='" & intEnrollNumber & "' ", strDatabaseType)
                    Else
                        tormenexDevice.DeleteBackup("Update employees set dev_admin='USER' where CARD_NO='" & intEnrollNumber & "' ", strDatabaseType)
                    End If
                End Using
            Else
                ' A row the device rejected goes into the failed table with its full ItemArray, so
                ' it keeps the columns of the input table.
                Dim drEmp As DataRow = Dt_Emp_Failed.NewRow
                Dim Dr As DataRow = Ds_Permission.Tables(0).Rows(index)
                drEmp.ItemArray = Dr.ItemArray
                Dt_Emp_Failed.Rows.Add(drEmp)
            End If
        Next
        If Count > 0 Then
        End If
        ' Because of Resume Next, this re-enable call runs even after errors in the loop.
        AxSBXPC.EnableDevice(intDevCode, True)
    End Sub


    ''' <summary>
    ''' Writes each employee's name to the device under the card_no text, with the device switched
    ''' by EnableDevice around the loop. Rows whose card_no or name cannot be read as text, and rows
    ''' where SetUserName1 reports failure, are copied into Dt_Emp_Failed. Unlike Set_Permission,
    ''' the result of the first EnableDevice call is not checked.
    ''' </summary>
    Private Sub Set_All_EmployeeName(ByVal AxSBXPC As AxSBXPCLib.AxSBXPC, ByVal intDevCode As Integer, ByVal dsEnrolls As DataSet)
        On Error Resume Next
        AxSBXPC.EnableDevice(intDevCode, 0)
        Dim pin2, desc1, result As String
        For index As Integer = 0 To dsEnrolls.Tables(0).Rows.Count - 1
            Err.Clear()
            pin2 = CStr(dsEnrolls.Tables(0).Rows(index)("card_no"))
            ' A null name fails to convert to String and raises an error, so that row goes to the
            ' failed table instead of being sent.
            desc1 = dsEnrolls.Tables(0).Rows(index)("name")
            If Err.Number <> 0 Then
                Dim drBad As DataRow = Dt_Emp_Failed.NewRow
                drBad.ItemArray = dsEnrolls.Tables(0).Rows(index).ItemArray
                Dt_Emp_Failed.Rows.Add(drBad)
                Continue For
            End If
            ' The device result is turned into text and back with CBool. For example, True becomes
            ' "True" and then True again, and any false result sends the row to the failed table.
            result = CStr(AxSBXPC.SetUserName1(intDevCode, pin2, desc1))
            If Not CBool(result) Then
                Dim drEmp As DataRow = Dt_Emp_Failed.NewRow
                Dim Dr As DataRow = dsEnrolls.Tables(0).Rows(index)
                drEmp.ItemArray = Dr.ItemArray
                Dt_Emp_Failed.Rows.Add(drEmp)
            End If
        Next
        AxSBXPC.EnableDevice(intDevCode, True)
    End Sub

    ''' <summary>
    ''' Replaces dsEnrolls with a new DataSet holding one empty table of nine typed columns. FPdata
    ''' is a byte array and BackDt a date. Every caller that reads dsEnrolls afterwards sees this
    ''' empty schema until rows are added.
    ''' </summary>
    Private Sub Grid_Dataset()
        dsEnrolls = New DataSet
        Dim Dt_temp As New DataTable
        Dim col As DataColumn
        col = New DataColumn("Sel", System.Type.GetType("System.Boolean"))
        Dt_temp.Columns.Add(col)
        col = New DataColumn("EMachineNumber", System.Type.GetType("System.Int32"))
        Dt_temp.Columns.Add(col)
        col = New DataColumn("EnrollNumber", System.Type.GetType("System.Int32"))
        Dt_temp.Columns.Add(col)
        col = New DataColumn("Emp_Name", System.Type.GetType("System.String"))
        Dt_temp.Columns.Add(col)
        col = New DataColumn("FingerNumber", System.Type.GetType("System.Int32"))
        Dt_temp.Columns.Add(col)
        col = New DataColumn("Privilige", System.Type.GetType("System.Int32"))
        Dt_temp.Columns.Add(col)
        col = New DataColumn("Password1", System.Type.GetType("System.Int32"))
        Dt_temp.Columns.Add(col)
        col = New DataColumn("FPdata", System.Type.GetType("System.Byte[]"))
        Dt_temp.Columns.Add(col)
        col = New DataColumn("BackDt", System.Type.GetType("System.DateTime"))
        Dt_temp.Columns.Add(col)
        dsEnrolls.Tables.Add(Dt_temp)
    End Sub

    ''' <summary>
    ''' Binds Dt_Emp to the employee grid with only the columns created here, because
    ''' AutoGenerateColumns is off. The DataSource is cleared first, so an empty Dt_Emp leaves the
    ''' grid blank after the warning. The dev_admin column differs only in its last argument, which
    ''' is True just for the two admin options.
    ''' </summary>
    Private Sub Fill_grid()
        Try
            dgv_Employee.AutoGenerateColumns = False
            dgv_Employee.DataSource = Nothing
            If Dt_Emp.Rows.Count = 0 Then
                MessageBox.Show("There is no backup for selected device", "Device Not Selected", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            chk_AllEmp.Visible = True
            dgv_Employee.DataSource = Dt_Emp
            dgv_Employee.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Employee.CreateTextBox("card_no", "Card No", 100, True, True)
            dgv_Employee.CreateTextBox("name", "Employee Name", 200, True, True)
            dgv_Employee.CreateTextBox("location", "Location", 200, True, True)
            If rdAdmin.Checked = True Or rdDeleteDeviceAdmin.Checked = True Then
                dgv_Employee.CreateTextBox("dev_admin", "User Type", 100, True, True)
            Else
                dgv_Employee.CreateTextBox("dev_admin", "User Type", 100, True, False)
            End If
            dgv_Employee.CreateTextBox("tag_type", "Card Type", 200, True, True)
            dgv_Employee.CreateTextBox("row_num", "row_num", 100, True, False)
            dgv_Employee.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            'Alternative row color in Gridview
            With dgv_Employee
                .RowsDefaultCellStyle.BackColor = Color.Bisque
                .AlternatingRowsDefaultCellStyle.BackColor = Color.Beige
            End With

            ' For restore, users are distinct card numbers and fingers are rows. For example,
            ' three rows for card 101 and two for card 102 give Total User 2 and Total Finger 5.
            ' For grant admin, ten rows with three ADMIN values give Total User 7 and Total Admin
            ' 3.
            distinctUser = New DataTable
            If rdRestore.Checked = True Then
                distinctUser = Dt_Emp.DefaultView.ToTable(True, "card_no")
                lbl_TotalUser.Text = "Total User : " & distinctUser.Rows.Count
                lbl_TotalFinger.Text = "Total Finger : " & Dt_Emp.Rows.Count
            ElseIf rdAdmin.Checked = True Then
                Dim intcountAdmin As Integer = CInt(Dt_Emp.Compute("count(dev_admin)", "dev_admin='ADMIN'"))
                lbl_TotalUser.Text = "Total User : " & Dt_Emp.Rows.Count - intcountAdmin
                lbl_TotalFinger.Text = "Total Admin : " & intcountAdmin
            Else
                lbl_TotalUser.Text = ""
                lbl_TotalFinger.Text = ""
            End If
        Catch ex As Exception
            ' Any binding or column-creation error is shown in a message box, and the grid is left
            ' in whatever partial state it had reached.
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub
End Class
