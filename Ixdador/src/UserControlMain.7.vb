' Tests connectivity for each checked device in the main grid and colors its row by the result:
' green when a connection succeeds, red when it fails, yellow when the device is not marked
' online. fill_color first checks that at least one Device row is ticked. It then walks DgvMain in
' grid order and copies each checked row's settings into class-level fields. Brand, product and
' communication type pick the connection route: AxSBXPC on a per-row frmDeviceSdk,
' Connect_HSeries, Connect_Zkeeper or mHanFace.Connect_hanvon. The progress dialog in df, together
' with blnRunning, blocks overlapping runs, and both are cleared on the normal path and the
' exception path.
Imports CrystalDecisions.ReportSource
Imports VB = Microsoft.VisualBasic


Partial Public Class UserControlMain
    Inherits System.Windows.Forms.UserControl

#Region "SBX Var"
#End Region

    Private Sub fill_color()
        Try
            ' Commits pending edits to the Device table, leaving its rows unchanged before the
            ' checked rows are queried.
            objMasterDataSet.Tables("Device").AcceptChanges()
            Dim tmpdtReport As New DataTable
            ' The new DataTable is discarded here; tmpdtReport now refers to the Device table
            ' itself.
            tmpdtReport = objMasterDataSet.Tables("Device")
            ' Keeps only rows whose chk column is True. When none match, the user is warned and
            ' the method returns before any progress dialog exists, so nothing needs cleanup.
            Dim dr As DataRow() = tmpdtReport.Select("chk =True", "")
            If dr.Length = 0 Then
                MessageBox.Show("Please select at least one Device", "Select Device", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Exit Sub
            End If

            ' These guards return early while a run is flagged or a progress dialog is still held,
            ' so two passes never color the grid at once.
            If blnRunning = True Then Exit Sub
            If Not df Is Nothing Then Exit Sub
            df = New MyProgress
            df.show_data("Please Wait ...")
            ' Rows are only tested when strFrmTag is DEVICE in any letter case. Otherwise the
            ' dialog is just shown and disposed.
            If strFrmTag.ToUpper = "DEVICE" Then
                Dim Chk As Boolean
                Dim intP2pRet As Integer
                For i As Integer = 0 To DgvMain.Rows.Count - 1
                    ' A DBNull chk cell becomes 0, which converts to False, so rows never ticked
                    ' are skipped on the next line.
                    Chk = IIf(IsDBNull(DgvMain.Rows(i).Cells("chk").Value) = True, 0, DgvMain.Rows(i).Cells("chk").Value)
                    If Chk = 0 Or Not Chk Then Continue For
                    ' These class-level fields are overwritten for every checked row, so after the
                    ' loop they hold the last tested row. A DBNull in a numeric or trimmed column
                    ' throws, and the Catch ends the whole pass at that row.
                    intDevId = Convert.ToInt32(DgvMain.Rows(i).Cells("Dev_Id").Value)
                    strDevCode = Trim(DgvMain.Rows(i).Cells("Dev_Code").Value)
                    strDevNm = Trim(DgvMain.Rows(i).Cells("Dev_Name").Value)
                    strDevSortNm = Trim(DgvMain.Rows(i).Cells("Dev_SortName").Value)
                    strDevLocation = Trim(DgvMain.Rows(i).Cells("Dev_Location").Value)
                    strDevDirection = Trim(DgvMain.Rows(i).Cells("Dev_Direction").Value)
                    strBrand = Trim(DgvMain.Rows(i).Cells("Dev_Type").Value)
                    strProduct = Trim(DgvMain.Rows(i).Cells("Product").Value)
                    strCommunication = Trim(DgvMain.Rows(i).Cells("Dev_ConType").Value)
                    strIpAddress = Trim(DgvMain.Rows(i).Cells("Dev_Ip").Value)
                    intPortNum = Convert.ToInt32(DgvMain.Rows(i).Cells("Dev_PortNum").Value)
                    intPassword = Convert.ToInt32(DgvMain.Rows(i).Cells("Dev_Pwd").Value)
                    intCommPort = Convert.ToInt32(DgvMain.Rows(i).Cells("Dev_ComPort").Value)
                    intbaudRate = Convert.ToInt32(DgvMain.Rows(i).Cells("Dev_BaudRate").Value)
                    strDevStatus = Trim(DgvMain.Rows(i).Cells("Dev_WorkingStat").Value)
                    ' A missing UniqueId becomes an empty string, so the cloud P2P call always
                    ' receives a string.
                    strUniqueId = IIf(IsDBNull(DgvMain.Rows(i).Cells("UniqueId").Value) = True, "", DgvMain.Rows(i).Cells("UniqueId").Value.ToString)
                    ' Only rows whose working status reads ONLINE, in any case, are contacted.
                    ' Every other status is colored yellow below without any connection attempt.
                    If strDevStatus.ToUpper = "ONLINE" Then
                        ' A fresh frmDeviceSdk is created for each row and disposed at End Using,
                        ' so each row's AxSBXPC session ends with that row.
                        Using obj As New frmDeviceSdk
                        obj.AxSBXPC.DotNET()
                        ' Disconnect is called before any connect attempt on this control.
                        obj.AxSBXPC.Disconnect()
                        If strBrand.ToUpper = "Standard".ToUpper Or strBrand.ToUpper = "Picture".ToUpper() Then
                            ' Among Standard and Picture brands, only product S-B7C goes through
                            ' Connect_HSeries. All other products use AxSBXPC with the row's
                            ' communication type.
                            If strProduct = "S-B7C" Then
                                If intPassword = 0 Then
                                    ' A zero password is replaced by this fixed value before
                                    ' connecting.
                                    intPassword = 4294967295
                                End If
                                ' The device code is parsed as Double and then converted to Long,
                                ' so "12" becomes 12. A non-numeric code throws and is handled by
                                ' the Catch.
                                If Connect_HSeries(CLng(Convert.ToDouble(strDevCode)), strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand) = True Then
                                    DgvMain.Rows(i).DefaultCellStyle.BackColor = Color.Green
                                    DgvMain.Rows(i).DefaultCellStyle.ForeColor = Color.Black
                                    ' Refreshing after each row repaints the grid, so colors
                                    ' appear as each device is tested instead of only at the end.
                                    DgvMain.Refresh()
                                    ' H_Bio.CloseCom is called only after a successful connection.
                                    H_Bio.CloseCom()
                                Else
                                    DgvMain.Rows(i).DefaultCellStyle.BackColor = Color.Red
                                    DgvMain.Rows(i).DefaultCellStyle.ForeColor = Color.Black
                                    DgvMain.Refresh()
                                End If
                            Else
                                ' USB uses ConnectSerial with port and baud both 0, while COMM
                                ' PORT passes the row's port and baud rate. A communication value
                                ' matching neither, nor NETWORK, leaves the row's color unchanged.
                                If strCommunication.ToUpper() = "USB" Then
                                    If obj.AxSBXPC.ConnectSerial(strDevCode, 0, 0) Then
                                        DgvMain.Rows(i).DefaultCellStyle.BackColor = Color.Green
                                        DgvMain.Rows(i).DefaultCellStyle.ForeColor = Color.Black
                                        DgvMain.Refresh()
                                        obj.AxSBXPC.Disconnect()
                                    Else
                                        DgvMain.Rows(i).DefaultCellStyle.BackColor = Color.Red
                                        DgvMain.Rows(i).DefaultCellStyle.ForeColor = Color.Black
                                        DgvMain.Refresh()
                                    End If
                                ElseIf strCommunication.ToUpper() = "NETWORK" Then
                                    ' Connects over TCP/IP with the row's IP, port and password.
                                    ' On success the row turns green and the link is dropped at
                                    ' once.
                                    If obj.AxSBXPC.ConnectTcpip(strDevCode, strIpAddress, intPortNum, intPassword) Then
                                        DgvMain.Rows(i).DefaultCellStyle.BackColor = Color.Green
                                        DgvMain.Rows(i).DefaultCellStyle.ForeColor = Color.Black
                                        DgvMain.Refresh()
                                        obj.AxSBXPC.Disconnect()
                                    Else
                                        DgvMain.Rows(i).DefaultCellStyle.BackColor = Color.Red
                                        DgvMain.Rows(i).DefaultCellStyle.ForeColor = Color.Black
                                        DgvMain.Refresh()
                                    End If
                                ElseIf strCommunication.ToUpper() = "COMM PORT" Then
                                    If obj.AxSBXPC.ConnectSerial(strDevCode, intCommPort, intbaudRate) Then
                                        DgvMain.Rows(i).DefaultCellStyle.BackColor = Color.Green
                                        DgvMain.Rows(i).DefaultCellStyle.ForeColor = Color.Black
                                        DgvMain.Refresh()
                                        obj.AxSBXPC.Disconnect()
                                    Else
                                        DgvMain.Rows(i).DefaultCellStyle.BackColor = Color.Red
                                        DgvMain.Rows(i).DefaultCellStyle.ForeColor = Color.Black
                                        DgvMain.Refresh()
                                    End If
                                End If
                            End If
                        ElseIf strBrand.ToUpper() = "Cloud".ToUpper() Then
                            ' Cloud devices are only tested for the three listed products and only
                            ' over NETWORK. Any other combination leaves the row's color
                            ' unchanged.
                            If strProduct.ToUpper() = "Standard".ToUpper() Or strProduct.ToUpper() = "Picture".ToUpper() Or strProduct.ToUpper() = "SC-FB4K".ToUpper() Then
                                If strCommunication.ToUpper() = "NETWORK" Then
                                    ' The ConnectP2p return value is stored in strDevCode,
                                    ' replacing the device code read from the grid.
                                    strDevCode = Convert.ToString(obj.AxSBXPC.ConnectP2p(strUniqueId, strIpAddress, intPortNum, intPassword, intP2pRet))
                                    ' Values above 5 count as connected. For example, a return of
                                    ' 6 turns the row green, while 5 or less turns it red.
                                    If Convert.ToInt64(strDevCode) > 5 Then
                                        DgvMain.Rows(i).DefaultCellStyle.BackColor = Color.Green
                                        DgvMain.Rows(i).DefaultCellStyle.ForeColor = Color.Black
                                        DgvMain.Refresh()
                                        obj.AxSBXPC.Disconnect()
                                    Else
                                        DgvMain.Rows(i).DefaultCellStyle.BackColor = Color.Red
                                        DgvMain.Rows(i).DefaultCellStyle.ForeColor = Color.Black
                                        DgvMain.Refresh()
                                    End If
                                End If
                            End If
                        ElseIf (strBrand = "Face" And strCommunication = "NETWORK") Then
                            If strProduct = "S-FB5K" Then
                                ' Connect_Zkeeper links ModDev's axCZKEM1, which is disconnected below.
                                If Connect_Zkeeper(strCommunication, strIpAddress, intPortNum) Then
                                    DgvMain.Rows(i).DefaultCellStyle.BackColor = Color.Green
                                    DgvMain.Rows(i).DefaultCellStyle.ForeColor = Color.Black
                                    DgvMain.Refresh()
                                    axCZKEM1.Disconnect()
                                Else
                                    DgvMain.Rows(i).DefaultCellStyle.BackColor = Color.Red
                                    DgvMain.Rows(i).DefaultCellStyle.ForeColor = Color.Black
                                    DgvMain.Refresh()
                                End If
                            ElseIf strProduct = "S-F1K" Or strProduct = "S-F2K" Then
                                ' The Hanvon connection receives the password as a string.
                                If mHanFace.Connect_hanvon(strIpAddress, intPortNum, CStr(intPassword)) = True Then
                                    DgvMain.Rows(i).DefaultCellStyle.BackColor = Color.Green
                                    DgvMain.Rows(i).DefaultCellStyle.ForeColor = Color.Black
                                    DgvMain.Refresh()
                                Else
                                    DgvMain.Rows(i).DefaultCellStyle.BackColor = Color.Red
                                    DgvMain.Rows(i).DefaultCellStyle.ForeColor = Color.Black
                                    DgvMain.Refresh()
                                End If
                            End If
                        ElseIf strBrand.ToUpper = "Face and Finger".ToUpper Then
                            ' Face and Finger devices are only tested for product S-FB4K, using
                            ' the same three AxSBXPC transports as the Standard and Picture
                            ' branch.
                            If strProduct = "S-FB4K" Then
                                If strCommunication.ToUpper = "USB" Then
                                    If obj.AxSBXPC.ConnectSerial(strDevCode, 0, 0) Then
                                        DgvMain.Rows(i).DefaultCellStyle.BackColor = Color.Green
                                        DgvMain.Rows(i).DefaultCellStyle.ForeColor = Color.Black
                                        DgvMain.Refresh()
                                        obj.AxSBXPC.Disconnect()
                                    Else
                                        DgvMain.Rows(i).DefaultCellStyle.BackColor = Color.Red
                                        DgvMain.Rows(i).DefaultCellStyle.ForeColor = Color.Black
                                        DgvMain.Refresh()
                                    End If
                                ElseIf strCommunication.ToUpper = "NETWORK" Then
                                    If obj.AxSBXPC.ConnectTcpip(strDevCode, strIpAddress, intPortNum, intPassword) Then
                                        DgvMain.Rows(i).DefaultCellStyle.BackColor = Color.Green
                                        DgvMain.Rows(i).DefaultCellStyle.ForeColor = Color.Black
                                        DgvMain.Refresh()
                                        obj.AxSBXPC.Disconnect()
                                    Else
                                        DgvMain.Rows(i).DefaultCellStyle.BackColor = Color.Red
                                        DgvMain.Rows(i).DefaultCellStyle.ForeColor = Color.Black
                                        DgvMain.Refresh()
                                    End If
                                ElseIf strCommunication.ToUpper() = "COMM PORT" Then
                                    If obj.AxSBXPC.ConnectSerial(strDevCode, intCommPort, intbaudRate) Then
                                        DgvMain.Rows(i).DefaultCellStyle.BackColor = Color.Green
                                        DgvMain.Rows(i).DefaultCellStyle.ForeColor = Color.Black
                                        DgvMain.Refresh()
                                        obj.AxSBXPC.Disconnect()
                                    Else
                                        DgvMain.Rows(i).DefaultCellStyle.BackColor = Color.Red
                                        DgvMain.Rows(i).DefaultCellStyle.ForeColor = Color.Black
                                        DgvMain.Refresh()
                                    End If
                                End If
                            End If
                        End If
                        End Using
                    Else
                        ' Rows that are checked but not online are marked yellow without
                        ' contacting the device.
                        DgvMain.Rows(i).DefaultCellStyle.BackColor = Color.Yellow
                        DgvMain.Rows(i).DefaultCellStyle.ForeColor = Color.Black
                        DgvMain.Refresh()
                    End If
                Next
            End If

            ' Clearing df and blnRunning lets the guards at the top allow the next call.
            df.Dispose()
            df = Nothing
            blnRunning = False
        Catch ex As Exception
            ' The same cleanup runs on failure, so an exception does not leave the guards blocking
            ' later runs. Rows after the failing one keep their earlier colors.
            blnRunning = False
            If df IsNot Nothing Then df.Dispose()
            df = Nothing
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
