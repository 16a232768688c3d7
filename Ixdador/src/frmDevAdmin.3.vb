' Reads a fingerprint or face terminal's status and configuration, tests connections and fetches
' the device clock for the device-admin form. Each operation builds its own frmDeviceSdk,
' initialises its AxSBXPC control with DotNET() and connects through ModDev.Connect_SecurEye. The
' same control then performs the reads and is disconnected and disposed before the handler ends,
' so no connection outlives one click. All operations read shared form-level state set elsewhere:
' strDevStatus, strBrand, strProduct, strDevCode or strUniqueId, and the connection settings.
' btnConnect_Click sets blnDevConStat and calls EnableDisable, which gates which other buttons can
' be clicked.
Imports Oracle.DataAccess.Client
Imports excel = Microsoft.Office.Interop.Excel
Imports SBXPCLib

Partial Public Class frmDevAdmin
    Inherits System.Windows.Forms.Form

#Region "Class Wide Variable"
#End Region
#Region "GetDevInfo Button"
    ''' <summary>
    ''' Wraps Get_DeviceInfo and reports only its Boolean result; the device labels and error text
    ''' have already been filled in by the time the message box appears.
    ''' </summary>
    Private Sub btnGetDevInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetDevInfo.Click
        Try
            ' When the device is offline, Get_DeviceInfo shows its own offline notice and then
            ' returns False, so the user also sees the "could not fetch" message here.
            If Get_DeviceInfo() = True Then
                MessageBox.Show("Device information fetch successfully", "Device Information.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Else
                MessageBox.Show("Sorry.. could not fetch device information", "Device Information.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "Get device information"
    ''' <summary>
    ''' Returns True only when every status read and every info read succeeds. It stops at the first
    ''' failed SDK call, shows the SDK error text in lblMessage, restores the device with
    ''' EnableDevice(..., -1), disconnects and disposes. Labels filled before the failure keep their
    ''' new values. A brand not covered by the first two branches, or an offline device, reaches the
    ''' end of the function and returns False, the default value of a Boolean function.
    ''' </summary>
    Private Function Get_DeviceInfo() As Boolean
        Dim iCount As Integer, bStatus As Boolean
        Dim intFPManagerCnt, intFPUserCnt, intFPRecordCnt, intPasswordCnt, intLogCnt, intTotalLogCnt, intCardCnt As Integer
        ' arr is a one-element array. Its slot arr(0) is passed to each GetDeviceStatus and
        ' GetDeviceInfo call to receive that call's value, and it is reused across every index.
        Dim intMaxManager, intDevId, intDateSprate, intVerityMode, iErrorCode As Integer, arr(0) As Integer
        Dim dotNet As frmDeviceSdk, dotNetFace As frmDeviceSdk
        ' These flags record how far the connect sequence got, so the Catch block undoes only the
        ' steps that actually happened.
        Dim blnConnected, blnDisabled As Boolean

        ' Leaves only the device-information tab visible, hiding any tab shown by an earlier
        ' operation such as the time tab.
        tcDevice.TabPages.Clear()
        tcDevice.TabPages.Add(tpDevInfo)
        Try
            ' The comparison is upper-cased, so any casing of "online" is accepted.
            If strDevStatus.ToUpper = "ONLINE" Then
                ' df is the form-level progress window. Every exit path below disposes it, and so
                ' does the Catch block.
                df = New MyProgress
                df.show_data("Please Wait ...")
                ' These three brands share one path that addresses the device by
                ' Integer.Parse(strDevCode). A non-numeric strDevCode throws at the first parse,
                ' and the Catch block handles it.
                If strBrand = "Standard" Or strBrand = "Picture" Or strBrand = "Face and Finger" Then
                    dotNet = New frmDeviceSdk
                    dotNet.AxSBXPC.DotNET()
                    ' Connect_SecurEye receives the already-initialised control plus every
                    ' connection setting; its Boolean result decides whether any read is
                    ' attempted.
                    Dim result = ModDev.Connect_SecurEye(dotNet.AxSBXPC, strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)
                    If result = False Then
                        dotNet.Dispose()
                        df.Dispose() : Return False
                    ElseIf result = True Then
                        blnConnected = True
                        ' The call with flag 0 is paired with a call with flag -1 on every later
                        ' exit. blnDisabled keeps the result so the Catch block can issue the -1
                        ' call if an exception interrupts the reads.
                        bStatus = dotNet.AxSBXPC.EnableDevice(Integer.Parse(strDevCode), 0)
                        blnDisabled = bStatus
                        ' If the first EnableDevice call fails, lblMessage shows only the device
                        ' code, and no SDK error text is fetched on this path.
                        If Not bStatus Then
                            lblMessage.Text = strDevCode : df.Dispose()
                            If strBrand.ToUpper = "FACE" Then
                                axCZKEM1.Disconnect()
                            Else
                                dotNet.AxSBXPC.Disconnect()
                            End If
                            dotNet.Dispose() : Return False
                        End If
                        ' Status indexes 1 to 7 each yield one counter, written straight into its
                        ' label. For example, index 2 returning 35 shows "35" in lblUserCnt.
                        For iIndex As Integer = 1 To 7
                            bStatus = dotNet.AxSBXPC.GetDeviceStatus(Integer.Parse(strDevCode), iIndex, arr(0))
                            If bStatus Then
                                Select Case iIndex
                                    Case 1 '//the record of administrator
                                        lblManagerCnt.Text = arr(0)
                                    Case 2 '//the record of enrolled users
                                        lblUserCnt.Text = arr(0)
                                    Case 3 '//the record of fingerprint
                                        lblFingerCnt.Text = arr(0)
                                    Case 4 '//the record of password
                                        lblPswCnt.Text = arr(0)
                                    Case 5 '//the record of the current management record
                                        lblSlogCnt.Text = arr(0)
                                    Case 6 '//the record of all management record
                                        lblTotRec.Text = arr(0)
                                    Case 7 '//the record of the card
                                        lblCardCnt.Text = arr(0)
                                End Select
                            Else
                                ' This cleanup order runs on every failure: read the SDK error
                                ' code, show its text, call EnableDevice with -1, disconnect, then
                                ' dispose the SDK form.
                                df.Dispose()
                                dotNet.AxSBXPC.GetLastError(iErrorCode)
                                lblMessage.Text = ModDev.ErrorPrint(iErrorCode)
                                bStatus = dotNet.AxSBXPC.EnableDevice(Integer.Parse(strDevCode), -1)
                                If strBrand.ToUpper = "FACE" Then
                                    axCZKEM1.Disconnect()
                                Else
                                    dotNet.AxSBXPC.Disconnect()
                                End If
                                dotNet.Dispose() : Return False
                            End If
                        Next
                        ' intUpto is a form-level field. For "S-B20" only info indexes 1 to 4 are
                        ' read, so lblDateSaprate and lblVerifyMod (indexes 12 and 13) are not
                        ' refreshed for that product and keep their earlier text.
                        If strProduct.ToUpper = "S-B20" Then
                            intUpto = 4
                        Else
                            intUpto = 13
                        End If

                        ' Of the info indexes, only 1, 2, 12 and 13 update the screen. Indexes 3
                        ' to 11 are still requested, so a failure on any of them aborts the whole
                        ' fetch.
                        For iIndex As Integer = 1 To intUpto
                            bStatus = dotNet.AxSBXPC.GetDeviceInfo(Integer.Parse(strDevCode), iIndex, arr(0))
                            If bStatus Then
                                Select Case iIndex
                                    Case 1 '//the value of the administrator count
                                        lblMaxManager.Text = arr(0)
                                    Case 2 '//the device ID
                                        lblDevId.Text = arr(0)
                                    Case 3 '// 0:means rotating doors and 1: no rotating doors 
                                    Case 4 '// 0:means no companies and 1: have companies
                                    Case 5 '//the communication password 
                                    Case 6 '// 0:means without voice and 1 means voice 
                                    Case 7 '//  0:means without the click sound that presses the key 1 means with the click sound that presses the key 
                                    Case 8 '// whether or not the repeated recording 0:means there is the repeated record and 1: means there is no the repeated record 
                                    Case 9 '// The interval of the repeated record
                                    Case 10 '// It's recognition the face success interval 
                                    Case 11 '// the threshold of the face recognition 
                                    Case 12 '// 0:means the year, month and day to crack each of two and 1: means Month
                                        ' Value 0 shows "/" and value 1 shows "-". Any other value
                                        ' leaves lblDateSaprate unchanged.
                                        If arr(0) = 0 Then
                                            lblDateSaprate.Text = "/"
                                        ElseIf arr(0) = 1 Then
                                            lblDateSaprate.Text = "-"
                                        End If
                                    Case 13 '// 0:means unlock the door mode is fingerprint or swing cards or password verification, 1: fingerprint authentication and the card attendance at the same time, 2: fingerprint verification and password verification at the same time,3: Card authentication and password verification at the same time, 4:fingerprint,card and password verification at the same time. 
                                        ' Values 0 to 4 map to the five combinations of
                                        ' fingerprint, card and password. For example, 3 shows
                                        ' "Card & PWD". Any other value leaves lblVerifyMod
                                        ' unchanged.
                                        If arr(0) = 0 Then
                                            lblVerifyMod.Text = "FP or Card or PWD"
                                        ElseIf arr(0) = 1 Then
                                            lblVerifyMod.Text = "FP & Card"
                                        ElseIf arr(0) = 2 Then
                                            lblVerifyMod.Text = "FP & PWD"
                                        ElseIf arr(0) = 3 Then
                                            lblVerifyMod.Text = "Card & PWD"
                                        ElseIf arr(0) = 4 Then
                                            lblVerifyMod.Text = "FP & Card & PWD"
                                        End If
                                End Select
                            Else
                                ' Here lblMessage is set only after disposal, unlike the status
                                ' loop, but the same cleanup steps run.
                                df.Dispose()
                                dotNet.AxSBXPC.GetLastError(iErrorCode)
                                bStatus = dotNet.AxSBXPC.EnableDevice(Integer.Parse(strDevCode), -1)
                                If strBrand.ToUpper = "FACE" Then
                                    axCZKEM1.Disconnect()
                                Else
                                    dotNet.AxSBXPC.Disconnect()
                                End If
                                dotNet.Dispose()
                                lblMessage.Text = ModDev.ErrorPrint(iErrorCode) : Return False
                            End If

                        Next

                        ' The serial-number read is the only step whose failure does not abort:
                        ' when it fails, "NA" is shown and the function still returns True.
                        If dotNet.AxSBXPC.GetSerialNumber(Integer.Parse(strDevCode), strDevSerial) Then
                            txt_DevSno.Text = strDevSerial.ToString
                        Else
                            txt_DevSno.Text = "NA"
                        End If

                        ' The result of this final EnableDevice call is ignored, so success
                        ' depends only on the status and info reads.
                        dotNet.AxSBXPC.EnableDevice(Integer.Parse(strDevCode), -1)
                        If strBrand.ToUpper = "FACE" Then
                            axCZKEM1.Disconnect()
                        Else
                            dotNet.AxSBXPC.Disconnect()
                        End If
                        dotNet.Dispose() : df.Dispose() : Return True
                    End If
                ElseIf strBrand = "Cloud" Then
                    dotNetFace = New frmDeviceSdk
                    dotNetFace.AxSBXPC.DotNET()
                    Dim result = ModDev.Connect_SecurEye(dotNetFace.AxSBXPC, strUniqueId, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)
                    If result = False Then
                        dotNetFace.Dispose()
                        df.Dispose() : Return False
                    ElseIf result = True Then
                        blnConnected = True
                        ' Same pairing as the other path: the call with flag 0 here is matched by
                        ' a call with -1 on every exit, and blnDisabled lets the Catch block
                        ' restore it.
                        bStatus = dotNetFace.AxSBXPC.EnableDevice(ModDev.intDeviceCode, 0)
                        blnDisabled = bStatus
                        If Not bStatus Then
                            lblMessage.Text = strDevCode : df.Dispose()
                            If strBrand.ToUpper = "FACE" Then
                                axCZKEM1.Disconnect()
                            Else
                                dotNetFace.AxSBXPC.Disconnect()
                            End If
                            dotNetFace.Dispose() : Return False
                        End If
                        ' These are the same seven counters as the other path, read with the Cloud
                        ' machine number.
                        For iIndex As Integer = 1 To 7
                            bStatus = dotNetFace.AxSBXPC.GetDeviceStatus(ModDev.intDeviceCode, iIndex, arr(0))
                            If bStatus Then
                                Select Case iIndex
                                    Case 1 '//the record of administrator
                                        lblManagerCnt.Text = arr(0)
                                    Case 2 '//the record of enrolled users
                                        lblUserCnt.Text = arr(0)
                                    Case 3 '//the record of fingerprint
                                        lblFingerCnt.Text = arr(0)
                                    Case 4 '//the record of password
                                        lblPswCnt.Text = arr(0)
                                    Case 5 '//the record of the current management record
                                        lblSlogCnt.Text = arr(0)
                                    Case 6 '//the record of all management record
                                        lblTotRec.Text = arr(0)
                                    Case 7 '//the record of the card
                                        lblCardCnt.Text = arr(0)
                                End Select
                            Else
                                df.Dispose()
                                dotNetFace.AxSBXPC.GetLastError(iErrorCode)
                                lblMessage.Text = ModDev.ErrorPrint(iErrorCode)
                                bStatus = dotNetFace.AxSBXPC.EnableDevice(ModDev.intDeviceCode, -1)
                                If strBrand.ToUpper = "FACE" Then
                                    axCZKEM1.Disconnect()
                                Else
                                    dotNetFace.AxSBXPC.Disconnect()
                                End If
                                dotNetFace.Dispose() : Return False

                            End If
                        Next

                        ' Unlike the first path, all 13 info indexes are read for every Cloud
                        ' product, so strProduct plays no part here.
                        For iIndex As Integer = 1 To 13
                            bStatus = dotNetFace.AxSBXPC.GetDeviceInfo(ModDev.intDeviceCode, iIndex, arr(0))
                            If bStatus Then
                                Select Case iIndex
                                    Case 1 '//the value of the administrator count
                                        lblMaxManager.Text = arr(0)
                                    Case 2 '//the device ID
                                        lblDevId.Text = arr(0)
                                    Case 3 '// 0:means rotating doors and 1: no rotating doors 
                                    Case 4 '// 0:means no companies and 1: have companies
                                    Case 5 '//the communication password 
                                    Case 6 '// 0:means without voice and 1 means voice 
                                    Case 7 '//  0:means without the click sound that presses the key 1 means with the click sound that presses the key 
                                    Case 8 '// whether or not the repeated recording 0:means there is the repeated record and 1: means there is no the repeated record 
                                    Case 9 '// The interval of the repeated record
                                    Case 10 '// It's recognition the face success interval 
                                    Case 11 '// the threshold of the face recognition 
                                    Case 12 '// 0:means the year, month and day to crack each of two and 1: means Month
                                        If arr(0) = 0 Then
                                            lblDateSaprate.Text = "/"
                                        ElseIf arr(0) = 1 Then
                                            lblDateSaprate.Text = "-"
                                        End If
                                    Case 13 '// 0:means unlock the door mode is fingerprint or swing cards or password verification, 1: fingerprint authentication and the card attendance at the same time, 2: fingerprint verification and password verification at the same time,3: Card authentication and password verification at the same time, 4:fingerprint,card and password verification at the same time. 
                                        If arr(0) = 0 Then
                                            lblVerifyMod.Text = "FP or Card or PWD"
                                        ElseIf arr(0) = 1 Then
                                            lblVerifyMod.Text = "FP & Card"
                                        ElseIf arr(0) = 2 Then
                                            lblVerifyMod.Text = "FP & PWD"
                                        ElseIf arr(0) = 3 Then
                                            lblVerifyMod.Text = "Card & PWD"
                                        ElseIf arr(0) = 4 Then
                                            lblVerifyMod.Text = "FP & Card & PWD"
                                        End If
                                End Select
                            Else
                                df.Dispose()
                                dotNetFace.AxSBXPC.GetLastError(iErrorCode)
                                bStatus = dotNetFace.AxSBXPC.EnableDevice(ModDev.intDeviceCode, -1)
                                If strBrand.ToUpper = "FACE" Then
                                    axCZKEM1.Disconnect()
                                Else
                                    dotNetFace.AxSBXPC.Disconnect()
                                End If
                                dotNetFace.Dispose()
                                lblMessage.Text = ModDev.ErrorPrint(iErrorCode) : Return False
                            End If
                        Next

                        ' As before, a failed serial read gives "NA" without failing the fetch.
                        If dotNetFace.AxSBXPC.GetSerialNumber(ModDev.intDeviceCode, strDevSerial) Then
                            txt_DevSno.Text = strDevSerial.ToString
                        Else
                            txt_DevSno.Text = "NA"
                        End If

                        dotNetFace.AxSBXPC.EnableDevice(ModDev.intDeviceCode, -1)
                        If strBrand.ToUpper = "FACE" Then
                            axCZKEM1.Disconnect()
                        Else
                            dotNetFace.AxSBXPC.Disconnect()
                        End If
                        dotNetFace.Dispose() : df.Dispose() : Return True
                    End If
                ElseIf strBrand = "Face" And strCommunication = "NETWORK" Then
                    If strProduct = "S-FB5K" Then
                        Dim result = ModDev.Connect_Zkeeper(strCommunication, strIpAddress, intPortNum)
                        If result = False Then
                        ElseIf result = True Then
                            axCZKEM1.Disconnect()
                        End If
                    ElseIf strProduct = "S-F1k" Or strProduct = "S-F2k" Then
                    End If
                End If
                ' Only the Face and unmatched-brand paths reach this line. The progress window is
                ' closed, and the function then ends, returning False.
                df.Dispose()
            Else
                MessageBox.Show("Offline device could not perform operation...!", "Device is offline.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' df may already be disposed, or never created, if the exception came before it was
            ' assigned.
            If df IsNot Nothing Then df.Dispose()
            ' The Cloud SDK form takes priority because the two brand paths are exclusive. Only
            ' one of dotNet and dotNetFace can have been created in a single call.
            Dim sdk As frmDeviceSdk = If(dotNetFace IsNot Nothing, dotNetFace, dotNet)
            ' IsDisposed skips forms already disposed on a normal exit path before the exception
            ' was raised.
            If sdk IsNot Nothing AndAlso Not sdk.IsDisposed Then
                ' The machine number is chosen by which SDK form is in use: intDeviceCode for
                ' Cloud, the parsed strDevCode otherwise. This mirrors the call made when the
                ' device was disabled.
                If blnDisabled Then sdk.AxSBXPC.EnableDevice(If(sdk Is dotNetFace, ModDev.intDeviceCode, Integer.Parse(strDevCode)), -1)
                If blnConnected Then sdk.AxSBXPC.Disconnect()
                sdk.Dispose()
            End If
            ModGeneral.ShowErrorMessage(ex) : Return False
        End Try
    End Function
#End Region

#Region "Connect button"
    ''' <summary>
    ''' Toggles between a connectivity test and a UI-only disconnect. "Connect" opens a device
    ''' connection and closes it at once, keeping only the outcome in blnDevConStat. The operation
    ''' handlers then reconnect for each click.
    ''' </summary>
    Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click
        Dim result As Boolean
        Dim dotNet As frmDeviceSdk, dotNet1 As frmDeviceSdk, dotNet2 As frmDeviceSdk
        Try
            ' An empty device selection stops here, before the progress window is created.
            If cboDeviceName.Text = "" Then
                MessageBox.Show("Please select device...!", "Require", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                ' "S-B7C" is refused before any online check or connection attempt.
                If strProduct = "S-B7C" Then
                    MessageBox.Show("This device model is not supported for these operations...!", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else
                    If strDevStatus.ToUpper = "ONLINE" Then
                        df = New MyProgress
                        ' The button's caption holds the connect/disconnect state. It is switched
                        ' to "&Dis-Connect" after success and back to "&Connect" on failure or
                        ' disconnect.
                        If btnConnect.Text = "&Connect" Then
                            df.show_data("Please Wait ...")
                            ' Unlike Get_DeviceInfo, "Face and Finger" has its own branch below,
                            ' though that branch connects with the same strDevCode arguments.
                            If strBrand = "Standard" Or strBrand = "Picture" Then
                                dotNet = New frmDeviceSdk
                                dotNet.AxSBXPC.DotNET()
                                Dim res = ModDev.Connect_SecurEye(dotNet.AxSBXPC, strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)
                                If res = False Then
                                    blnDevConStat = False : dotNet.Dispose()
                                ElseIf res = True Then
                                    ' A successful test leaves no open connection: the control is
                                    ' disconnected and disposed immediately.
                                    blnDevConStat = True : dotNet.AxSBXPC.Disconnect() : dotNet.Dispose()
                                End If
                            ElseIf strBrand = "Cloud" Then
                                dotNet1 = New frmDeviceSdk
                                dotNet1.AxSBXPC.DotNET()
                                Dim res1 = ModDev.Connect_SecurEye(dotNet1.AxSBXPC, strUniqueId, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)
                                If res1 = False Then
                                    blnDevConStat = False : dotNet1.Dispose()
                                ElseIf res1 = True Then
                                    blnDevConStat = True : dotNet1.AxSBXPC.Disconnect() : dotNet1.Dispose()
                                End If
                            ElseIf strBrand = "Face and Finger" Then
                                dotNet2 = New frmDeviceSdk
                                dotNet2.AxSBXPC.DotNET()
                                Dim res2 = ModDev.Connect_SecurEye(dotNet2.AxSBXPC, strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)
                                If res2 = False Then
                                    blnDevConStat = False : dotNet2.Dispose()
                                ElseIf res2 = True Then
                                    blnDevConStat = True : dotNet2.AxSBXPC.Disconnect() : dotNet2.Dispose()
                                End If
                            ElseIf strBrand = "Face" And strCommunication = "NETWORK" Then
                                If strProduct = "S-FB5K" Then
                                    Dim res3 = ModDev.Connect_Zkeeper(strCommunication, strIpAddress, intPortNum)
                                    If res3 = False Then
                                        blnDevConStat = False
                                    ElseIf res3 = True Then
                                        blnDevConStat = True : axCZKEM1.Disconnect()
                                    End If
                                ElseIf strProduct = "S-F1k" Or strProduct = "S-F2k" Then
                                End If
                            End If

                            ' After a successful test, the operation buttons are enabled and the
                            ' device combo box is locked, so later operations use the device that
                            ' was just tested.
                            If blnDevConStat = True Then
                                btnConnect.Text = "&Dis-Connect"
                                lblMessage.Text = "Device connected successfully"
                                lblMessage.ForeColor = System.Drawing.Color.Green
                                Call EnableDisable(True)
                                ' User ID 1 skips the per-form restriction. For any other user,
                                ' UserVsForm_Restriction runs after EnableDisable(True), so it can
                                ' turn restricted buttons back off. Calling it in the opposite
                                ' order would let EnableDisable re-enable them.
                                If intGlobalUserID <> 1 Then
                                    Dim objUser As UserAccess = New UserAccess(intGlobalUserID, strDatatbaseType)
                                    objUser.UserVsForm_Restriction(Me, "DEVADMIN", intGlobalUserID, "SQL")
                                End If
                                cboDeviceName.Enabled = False
                            Else
                                btnConnect.Text = "&Connect"
                                lblMessage.Text = "Sorry could not connect to device...!"
                                btnConnect.Image = My.Resources.connect_creating__1_
                                lblMessage.ForeColor = System.Drawing.Color.Red
                                MessageBox.Show("Could not connect to device...!", "Please try again.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                cboDeviceName.Enabled = True
                            End If
                            df.Dispose()

                        Else
                            ' The disconnect path never contacts the device. It only resets the
                            ' caption, message, image and controls, and unlocks the combo box.
                            df.show_data("Please Wait ...")
                            btnConnect.Text = "&Connect"
                            lblMessage.Text = "Device disconnected successfully...!"
                            lblMessage.ForeColor = System.Drawing.Color.Red
                            lblMessage.Refresh()
                            btnConnect.Image = My.Resources.connect_creating__1_
                            Call EnableDisable(False)
                            cboDeviceName.Enabled = True
                            df.Dispose()
                        End If
                    Else
                        MessageBox.Show("Offline device could not perform operation...!", "Device is offline.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If

            End If
        Catch ex As Exception
            ' df exists here only if the device was online when the exception occurred.
            df.Dispose()
            ModGeneral.ShowErrorMessage(ex)
        End Try

    End Sub
#End Region

#Region "EnableDisable Control"
    ''' <summary>
    ''' Switches every device-operation button and the tab control together. It is called with True
    ''' after a successful connection test, and with False on disconnect or when a device is found
    ''' offline.
    ''' </summary>
    Private Sub EnableDisable(ByVal binVal As Boolean)
        btnGetDevInfo.Enabled() = binVal
        btnGetDevTime.Enabled() = binVal
        btnUpdateDevTime.Enabled() = binVal
        btnUploadEmp.Enabled() = binVal
        btnDownloadEmp.Enabled() = binVal
        btnClearPunch.Enabled() = binVal
        btnDelEmp.Enabled() = binVal
        btnGetCompany.Enabled() = binVal
        btnSetCompany.Enabled() = binVal
        tcDevice.Enabled = binVal
        btnPermission.Enabled = binVal
        btnUploadName.Enabled = binVal
        btnEmptyUser.Enabled = binVal
        btn_ClearLog.Enabled = binVal
    End Sub
#End Region

#Region "Get Device Time"
    ''' <summary>
    ''' Connects for this click only, shows just the time tab and passes the live SDK control to
    ''' Get_Time. The connection is then disconnected and disposed whether or not Get_Time
    ''' succeeded. No progress window is shown for this operation.
    ''' </summary>
    Private Sub btnGetDevTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetDevTime.Click
        Dim result As Boolean
        Dim dotNet As frmDeviceSdk, dotNet1 As frmDeviceSdk
        Try
            If strDevStatus.ToUpper = "ONLINE" Then
                If strBrand = "Standard" Or strBrand = "Picture" Or strBrand = "Face and Finger" Then
                    dotNet = New frmDeviceSdk
                    dotNet.AxSBXPC.DotNET()
                    ' A failed connection sets blnDevConStat to False and leaves the handler
                    ' without any message, so the tabs stay as they were.
                    result = ModDev.Connect_SecurEye(dotNet.AxSBXPC, strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)
                    If result = False Then
                        blnDevConStat = False : dotNet.Dispose() : Exit Sub
                    ElseIf result = True Then
                        ' Tabs are swapped only after the connection succeeds, so a failed
                        ' connection leaves the current tab visible.
                        tcDevice.TabPages.Clear()
                        tcDevice.TabPages.Add(tpDevTime)
                        If Get_Time(dotNet.AxSBXPC) Then
                            MessageBox.Show("Get Device Time successfully", "Success", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        Else
                            MessageBox.Show("Sorry... Operation Fail", "Try Again", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        End If
                        dotNet.AxSBXPC.Disconnect() : dotNet.Dispose()
                    Else
                        Exit Sub
                    End If
                ElseIf strBrand = "Cloud" Then
                    dotNet1 = New frmDeviceSdk
                    dotNet1.AxSBXPC.DotNET()
                    Dim result1 = ModDev.Connect_SecurEye(dotNet1.AxSBXPC, strUniqueId, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)
                    If result1 = False Then
                        blnDevConStat = False : dotNet1.Dispose() : Exit Sub
                    ElseIf result1 = True Then
                        tcDevice.TabPages.Clear()
                        tcDevice.TabPages.Add(tpDevTime)
                        If Get_Time(dotNet1.AxSBXPC) Then
                            MessageBox.Show("Get Device Time successfully", "Success", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        Else
                            MessageBox.Show("Sorry... Operation Fail", "Try Again", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        End If
                        dotNet1.AxSBXPC.Disconnect() : dotNet1.Dispose()
                    Else
                        Exit Sub
                    End If
                ElseIf strBrand = "Face" And strCommunication = "NETWORK" Then
                    If strProduct = "S-FB5K" Then
                        Dim result2 = ModDev.Connect_Zkeeper(strCommunication, strIpAddress, intPortNum)
                        If result2 = False Then
                            blnDevConStat = False
                        ElseIf result2 = True Then
                            blnDevConStat = True : axCZKEM1.Disconnect()
                        End If
                    ElseIf strProduct = "S-F1k" Or strProduct = "S-F2k" Then
                    End If
                End If
            Else
                ' Finding the device offline here puts the form back into its disconnected state,
                ' matching the disconnect path of btnConnect_Click.
                btnConnect.Text = "&Connect"
                lblMessage.Text = "Device is offline ...!"
                lblMessage.ForeColor = System.Drawing.Color.Red
                lblMessage.Refresh()
                btnConnect.Image = My.Resources.connect_creating__1_
                Call EnableDisable(False)
                cboDeviceName.Enabled = True
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Maps day numbers with Sunday as 1: for example, 1 gives "Sunday", 4 gives "Wednesday" and 7
    ''' gives "Saturday". The argument is passed ByRef but is never modified.
    ''' </summary>
    Private Function GetWeekDay(ByRef anDay As Integer) As String
        Select Case anDay
            Case 1
                Return "Sunday"
            Case 2 : Return "Monday"
            Case 3 : Return "Tuesday"
            Case 4 : Return "Wednesday"
            Case 5 : Return "Thursday"
            Case 6 : Return "Friday"
            Case 7 : Return "Saturday"
            ' Any value outside 1 to 7, such as 0 or 8, returns an empty string instead of
            ' throwing.
            Case Else
                Return ""
        End Select
    End Function

#End Region

End Class
