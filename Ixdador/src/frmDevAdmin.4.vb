' Lets this form read and set a device's clock and organisation name, and opens the employee
' backup, restore and delete dialog. Each device button checks that the selected device is online
' and picks a connection path by brand. For SDK brands it makes a new frmDeviceSdk to host the
' AxSBXPC control, connects it through Connect_SecurEye, calls the Set_ and Get_ helpers in order,
' then disconnects and disposes that form. Each helper calls EnableDevice with 0 before its device
' call and with -1 on every exit after that first call succeeds. Helpers report through
' lblMessage. They share form-level fields such as strBrand, strDevCode, intDeviceCode and
' strDevStatus, which are read here but not assigned.
Partial Public Class frmDevAdmin
    Inherits System.Windows.Forms.Form

#Region "Set & Get Device Time"

    ''' <summary>
    ''' Reads the device clock into lblCurrentTime and the weekday into lblCurDay. Returns True only
    ''' when both EnableDevice(…, 0) and GetDeviceTime succeed. GetDeviceTime fills the day, month,
    ''' year, hour, minute, second and weekday through ByRef arguments. The callers here run it
    ''' after Set_Time, so the labels show what the device holds after the write.
    ''' </summary>
    Private Overloads Function Get_Time(ByVal AxSBXPC As AxSBXPCLib.AxSBXPC) As Boolean
        Try
            Dim strDevTime As String
            Dim intDay As Integer
            Dim intErr As Integer
            Dim intYear As Integer
            Dim intMonth As Integer
            Dim intHour As Integer
            Dim intMin As Integer
            Dim intSec As Integer
            Dim intweek As Integer
            Dim ret As Boolean
            lblMessage.Text = "Working..."

            ' Cloud devices are addressed by the numeric intDeviceCode field. Every other brand is
            ' addressed by strDevCode parsed as an integer, so a non-numeric strDevCode raises a
            ' FormatException at this point.
            If strBrand.ToUpper = "CLOUD" Then
                ret = AxSBXPC.EnableDevice(intDeviceCode, 0)
            Else
                ret = AxSBXPC.EnableDevice(Integer.Parse(strDevCode), 0)
            End If
            ' A False here returns without the matching -1 call and shows the gstrNoDevice text in
            ' lblMessage.
            If ret = False Then
                lblMessage.Text = gstrNoDevice
                Return False
            End If

            If strBrand.ToUpper = "CLOUD" Then
                ret = AxSBXPC.GetDeviceTime(intDeviceCode, intDay, intMonth, intYear, intHour, intMin, intSec, intweek)
            Else
                ret = AxSBXPC.GetDeviceTime(Integer.Parse(strDevCode), intDay, intMonth, intYear, intHour, intMin, intSec, intweek)
            End If
            If ret Then
                ' A weekday of 0 becomes 7 before GetWeekDay is called, while 1 to 6 pass through
                ' unchanged. For example, 0 is looked up as 7 and 3 stays 3.
                If intweek = 0 Then
                    intweek = 7
                End If
                ' Only the time parts are padded by the "0#" format. Hour 9, minute 5 and second
                ' 30 print as 09:05:30, while month 3 and day 5 print as /3/5. With the default
                ' Label mnemonic handling, the doubled ampersand shows as a single &.
                strDevTime = "Current Date && Time = " & intYear & "/" & intMonth & "/" & intDay & " " & Format(intHour, "0#") & ":" & Format(intMin, "0#") & ":" & Format(intSec, "0#")
                lblCurrentTime.Text = strDevTime
                lblCurDay.Text = "Current Day = " & GetWeekDay(intweek)
            Else
                ' GetLastError fills intErr by reference and ErrorPrint turns it into message
                ' text. The -1 call then runs before False is returned, so a failed read still
                ' undoes the earlier 0 call.
                AxSBXPC.GetLastError(intErr)
                lblMessage.Text = ErrorPrint(intErr)
                If strBrand.ToUpper = "CLOUD" Then
                    AxSBXPC.EnableDevice(intDeviceCode, -1)
                Else
                    AxSBXPC.EnableDevice(Integer.Parse(strDevCode), -1)
                End If
                Return False
            End If
            ' The success path makes the same -1 call, so the 0 call is undone whether the read
            ' succeeds or fails.
            If strBrand.ToUpper = "CLOUD" Then
                AxSBXPC.EnableDevice(intDeviceCode, -1)
            Else
                AxSBXPC.EnableDevice(Integer.Parse(strDevCode), -1)
            End If
            lblMessage.Text = "Success!"
            Return True
        Catch ex As Exception
            ' Any exception, including one raised by the ActiveX calls, is shown through
            ' ShowErrorMessage. The -1 call is still attempted before False is returned.
            ShowErrorMessage(ex)
            If strBrand.ToUpper = "CLOUD" Then
                AxSBXPC.EnableDevice(intDeviceCode, -1)
            Else
                AxSBXPC.EnableDevice(Integer.Parse(strDevCode), -1)
            End If
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes the connected device's clock and returns True on success. SetDeviceTime receives only
    ''' the device number, so this code passes no time value; the control decides what time is
    ''' written. It keeps the same order as Get_Time: the 0 call, the operation, then the -1 call. A
    ''' failure shows the GetLastError code through ErrorPrint.
    ''' </summary>
    Private Overloads Function Set_Time(ByVal AxSBXPC As AxSBXPCLib.AxSBXPC) As Boolean
        Try
            Dim ret As Boolean
            Dim intErr As Integer
            lblMessage.Text = "Working..."

            If strBrand.ToUpper = "CLOUD" Then
                ret = AxSBXPC.EnableDevice(intDeviceCode, 0)
            Else
                ret = AxSBXPC.EnableDevice(Integer.Parse(strDevCode), 0)
            End If
            If ret = False Then
                lblMessage.Text = gstrNoDevice
                Return False
            End If

            If strBrand.ToUpper = "CLOUD" Then
                ret = AxSBXPC.SetDeviceTime(intDeviceCode)
            Else
                ret = AxSBXPC.SetDeviceTime(Integer.Parse(strDevCode))
            End If
            ' The message set here is overwritten by the same text after the -1 call below.
            If ret Then
                lblMessage.Text = "Success!"
            Else
                AxSBXPC.GetLastError(intErr)
                lblMessage.Text = ErrorPrint(intErr)
                If strBrand.ToUpper = "CLOUD" Then
                    AxSBXPC.EnableDevice(intDeviceCode, -1)
                Else
                    AxSBXPC.EnableDevice(Integer.Parse(strDevCode), -1)
                End If
                Return False
            End If
            If strBrand.ToUpper = "CLOUD" Then
                AxSBXPC.EnableDevice(intDeviceCode, -1)
            Else
                AxSBXPC.EnableDevice(Integer.Parse(strDevCode), -1)
            End If
            lblMessage.Text = "Success!"
            Return True
        Catch ex As Exception
            ShowErrorMessage(ex)
            If strBrand.ToUpper = "CLOUD" Then
                AxSBXPC.EnableDevice(intDeviceCode, -1)
            Else
                AxSBXPC.EnableDevice(Integer.Parse(strDevCode), -1)
            End If
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sets the selected device's clock, then reads it back to confirm. The online test ignores
    ''' case, but the brand tests compare exact text. So a brand stored as "CLOUD" or "standard"
    ''' matches neither SDK branch and goes on to the Face test.
    ''' </summary>
    Private Sub btnUpdateDevTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateDevTime.Click
        ' blnEnable only ever holds True, so comparing blnCheck with it is the same as testing
        ' blnCheck for True.
        Dim blnEnable As Boolean = True
        Try
            If strDevStatus.ToUpper = "ONLINE" Then
                If strBrand = "Standard" Or strBrand = "Picture" Or strBrand = "Face and Finger" Then
                    ' A new frmDeviceSdk is created on each click only to host the AxSBXPC ActiveX
                    ' control. It is not shown here and is disposed on both the failed-connect
                    ' path and the finished path.
                    Dim frmSbxpc As New frmDeviceSdk

                    ' DotNET() is called on the control before Connect_SecurEye, and every SDK
                    ' branch in this file keeps that order.
                    frmSbxpc.AxSBXPC.DotNET()
                    ' Standard, Picture and Face and Finger devices connect with strDevCode. The
                    ' Cloud branch below connects with strUniqueId, while the helpers address
                    ' cloud devices by intDeviceCode.
                    Dim blnCheck As Boolean = Connect_SecurEye(frmSbxpc.AxSBXPC, strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)
                    If blnCheck = False Then
                        ' A failed connect clears blnDevConStat and returns before the tabs are
                        ' changed.
                        blnDevConStat = False
                        frmSbxpc.Dispose()
                        Exit Sub
                    ElseIf blnCheck = blnEnable Then
                        ' The tab control is cut down to the time page, so the labels Get_Time
                        ' writes are the ones on screen.
                        tcDevice.TabPages.Clear()
                        tcDevice.TabPages.Add(tpDevTime)
                        ' Get_Time runs only when Set_Time returns True. A False from either
                        ' helper chooses a different message box, but both outcomes fall through
                        ' to Disconnect and Dispose.
                        If Set_Time(frmSbxpc.AxSBXPC) Then
                            If Get_Time(frmSbxpc.AxSBXPC) = True Then
                                MessageBox.Show("Device time update successfully", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Else
                                MessageBox.Show("Sorry could not get time from device...!", "Please try again...!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        Else
                            MessageBox.Show("Sorry could not set device time...!", "Please try again...!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                        ' Disconnect runs before Dispose, so the session is closed while the
                        ' control still exists.
                        frmSbxpc.AxSBXPC.Disconnect()
                        frmSbxpc.Dispose()
                        Exit Sub
                    Else
                        Exit Sub
                    End If
                Else

                    ' Cloud is matched by exact text and follows the same set-then-read flow, with
                    ' strUniqueId as the connection identifier.
                    If strBrand = "Cloud" Then
                        Dim frmSbxpc As New frmDeviceSdk

                        frmSbxpc.AxSBXPC.DotNET()
                        Dim blnCheck As Boolean = Connect_SecurEye(frmSbxpc.AxSBXPC, strUniqueId, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)
                        If blnCheck = False Then
                            blnDevConStat = False
                            frmSbxpc.Dispose()
                            Exit Sub
                        ElseIf blnCheck = blnEnable Then
                            tcDevice.TabPages.Clear()
                            tcDevice.TabPages.Add(tpDevTime)
                            If Set_Time(frmSbxpc.AxSBXPC) Then
                                If Get_Time(frmSbxpc.AxSBXPC) = True Then
                                    MessageBox.Show("Device time update successfully", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Else
                                    MessageBox.Show("Sorry could not get time from device...!", "Please try again...!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                End If
                            Else
                                MessageBox.Show("Sorry could not set device time...!", "Please try again...!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                            frmSbxpc.AxSBXPC.Disconnect()
                            frmSbxpc.Dispose()
                            Exit Sub
                        Else
                            Exit Sub
                        End If
                    End If
                End If

                ' For network Face devices of product S-FB5K, only a Connect_Zkeeper connection is
                ' made. blnDevConStat records the result and axCZKEM1 is disconnected again, with
                ' no clock call on this path.
                If strBrand = "Face" And strCommunication = "NETWORK" Then
                    If strProduct = "S-FB5K" Then
                        Dim blnCheck As Boolean = Connect_Zkeeper(strCommunication, strIpAddress, intPortNum)
                        If blnCheck = False Then
                            blnDevConStat = False
                            Exit Sub
                        ElseIf blnCheck = blnEnable Then
                            blnDevConStat = True
                            axCZKEM1.Disconnect()
                        Else
                            Exit Sub
                        End If

                    ElseIf strProduct = "S-F1k" Or strProduct = "S-F2k" Then

                    End If
                End If
            Else
                ' For an offline device, the connect button's caption and icon are reset and a red
                ' message is shown. EnableDisable(False) turns off the device controls, and
                ' cboDeviceName is left enabled so another device can be chosen.
                btnConnect.Text = "&Connect"
                lblMessage.Text = "Device is offline ...!"
                lblMessage.ForeColor = Color.Red
                ' Refresh repaints the label at once instead of waiting for the next paint cycle.
                lblMessage.Refresh()
                btnConnect.Image = My.Resources.connect_creating__1_
                EnableDisable(False)
                cboDeviceName.Enabled = True
                Exit Sub
            End If
        Catch ex As Exception
            ' Exceptions from connecting, the helpers' own handling aside, or from the message
            ' boxes end here and are shown through ShowErrorMessage.
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "Set & Get Device Company Name 1,2,3"

    ''' <summary>
    ''' Writes the organisation name from txtComp to the device and reads it back into txtCompDisp.
    ''' It uses the same online check, brand dispatch, connect, disconnect and dispose steps as the
    ''' time button. This handler shows grpBxCompNm; the Get button handler hides it.
    ''' </summary>
    Private Sub btnSetCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetCompany.Click
        Dim blnEnable As Boolean = True
        Try
            If strDevStatus.ToUpper = "ONLINE" Then
                If strBrand = "Standard" Or strBrand = "Picture" Or strBrand = "Face and Finger" Then
                    Dim frmSbxpc As New frmDeviceSdk

                    frmSbxpc.AxSBXPC.DotNET()
                    Dim blnCheck As Boolean = Connect_SecurEye(frmSbxpc.AxSBXPC, strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)
                    If blnCheck = False Then
                        blnDevConStat = False
                        frmSbxpc.Dispose()
                        Exit Sub
                    ElseIf blnCheck = blnEnable Then
                        tcDevice.TabPages.Clear()
                        tcDevice.TabPages.Add(tpCompNm)
                        grpBxCompNm.Visible = True
                        ' Get_Company is reached only when Set_Company returns True, so
                        ' txtCompDisp shows the device's value after the write.
                        If Set_Company(frmSbxpc.AxSBXPC) Then
                            If Get_Company(frmSbxpc.AxSBXPC) = True Then
                                MessageBox.Show("Organisation name update successfully", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Else
                                MessageBox.Show("Sorry could not get organisation name from device...!", "Please try again...!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        Else
                            MessageBox.Show("Sorry could not set organisation name...!", "Please try again...!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                        frmSbxpc.AxSBXPC.Disconnect()
                        frmSbxpc.Dispose()
                        Exit Sub
                    Else
                        Exit Sub
                    End If
                Else

                    ' Cloud devices connect with strUniqueId here as well, and then go through the
                    ' same set-then-read sequence.
                    If strBrand = "Cloud" Then
                        Dim frmSbxpc As New frmDeviceSdk

                        frmSbxpc.AxSBXPC.DotNET()
                        Dim blnCheck As Boolean = Connect_SecurEye(frmSbxpc.AxSBXPC, strUniqueId, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)
                        If blnCheck = False Then
                            blnDevConStat = False
                            frmSbxpc.Dispose()
                            Exit Sub
                        ElseIf blnCheck = blnEnable Then
                            tcDevice.TabPages.Clear()
                            tcDevice.TabPages.Add(tpCompNm)
                            grpBxCompNm.Visible = True
                            If Set_Company(frmSbxpc.AxSBXPC) Then
                                If Get_Company(frmSbxpc.AxSBXPC) = True Then
                                    MessageBox.Show("Organisation name update successfully", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Else
                                    MessageBox.Show("Sorry could not get organisation name from device...!", "Please try again...!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                End If
                            Else
                                MessageBox.Show("Sorry could not set organisation name...!", "Please try again...!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                            frmSbxpc.AxSBXPC.Disconnect()
                            frmSbxpc.Dispose()
                            Exit Sub
                        Else
                            Exit Sub
                        End If
                    End If
                End If

                ' Same connect-and-disconnect handling for S-FB5K network Face devices as in the
                ' time handler, with no name call.
                If strBrand = "Face" And strCommunication = "NETWORK" Then
                    If strProduct = "S-FB5K" Then
                        Dim blnCheck As Boolean = Connect_Zkeeper(strCommunication, strIpAddress, intPortNum)
                        If blnCheck = False Then
                            blnDevConStat = False
                            Exit Sub
                        ElseIf blnCheck = blnEnable Then
                            blnDevConStat = True
                            axCZKEM1.Disconnect()
                        Else
                            Exit Sub
                        End If

                    ElseIf strProduct = "S-F1k" Or strProduct = "S-F2k" Then

                    End If
                End If
            Else
                ' Same offline reset of the connect button, message and controls as in the time
                ' handler.
                btnConnect.Text = "&Connect"
                lblMessage.Text = "Device is offline ...!"
                lblMessage.ForeColor = Color.Red
                lblMessage.Refresh()
                btnConnect.Image = My.Resources.connect_creating__1_
                EnableDisable(False)
                cboDeviceName.Enabled = True
                Exit Sub
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the organisation name without writing it. The connect flow is the same, grpBxCompNm is
    ''' hidden, and Get_Company alone fills txtCompDisp.
    ''' </summary>
    Private Sub btnGetCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetCompany.Click
        Dim blnEnable As Boolean = True
        Try
            If strDevStatus.ToUpper = "ONLINE" Then
                If strBrand = "Standard" Or strBrand = "Picture" Or strBrand = "Face and Finger" Then
                    Dim frmSbxpc As New frmDeviceSdk

                    frmSbxpc.AxSBXPC.DotNET()
                    Dim blnCheck As Boolean = Connect_SecurEye(frmSbxpc.AxSBXPC, strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)
                    If blnCheck = False Then
                        blnDevConStat = False
                        frmSbxpc.Dispose()
                        Exit Sub
                    ElseIf blnCheck = blnEnable Then
                        tcDevice.TabPages.Clear()
                        tcDevice.TabPages.Add(tpCompNm)
                        grpBxCompNm.Visible = False
                        ' A False here covers both an EnableDevice failure and a GetCompanyName1
                        ' failure; lblMessage holds the detail from the helper.
                        If Get_Company(frmSbxpc.AxSBXPC) = True Then
                            MessageBox.Show("Get Organisation name successfully", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            MessageBox.Show("Sorry... Operation Fail", "Try Again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If

                        frmSbxpc.AxSBXPC.Disconnect()
                        frmSbxpc.Dispose()
                        Exit Sub
                    Else
                        Exit Sub
                    End If
                Else

                    ' Cloud read path, connecting with strUniqueId and then calling only
                    ' Get_Company.
                    If strBrand = "Cloud" Then
                        Dim frmSbxpc As New frmDeviceSdk

                        frmSbxpc.AxSBXPC.DotNET()
                        Dim blnCheck As Boolean = Connect_SecurEye(frmSbxpc.AxSBXPC, strUniqueId, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)
                        If blnCheck = False Then
                            blnDevConStat = False
                            frmSbxpc.Dispose()
                            Exit Sub
                        ElseIf blnCheck = blnEnable Then
                            tcDevice.TabPages.Clear()
                            tcDevice.TabPages.Add(tpCompNm)
                            grpBxCompNm.Visible = False
                            If Get_Company(frmSbxpc.AxSBXPC) = True Then
                                MessageBox.Show("Get Organisation name successfully", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Else
                                MessageBox.Show("Sorry... Operation Fail", "Try Again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                            frmSbxpc.AxSBXPC.Disconnect()
                            frmSbxpc.Dispose()
                            Exit Sub
                        Else
                            Exit Sub
                        End If
                    End If
                End If

                ' Same S-FB5K connection-only handling as the other two device buttons.
                If strBrand = "Face" And strCommunication = "NETWORK" Then
                    If strProduct = "S-FB5K" Then
                        Dim blnCheck As Boolean = Connect_Zkeeper(strCommunication, strIpAddress, intPortNum)
                        If blnCheck = False Then
                            blnDevConStat = False
                            Exit Sub
                        ElseIf blnCheck = blnEnable Then
                            blnDevConStat = True
                            axCZKEM1.Disconnect()
                        Else
                            Exit Sub
                        End If

                    ElseIf strProduct = "S-F1k" Or strProduct = "S-F2k" Then

                    End If
                End If
            Else
                ' Same offline reset as in the other device buttons.
                btnConnect.Text = "&Connect"
                lblMessage.Text = "Device is offline ...!"
                lblMessage.ForeColor = Color.Red
                lblMessage.Refresh()
                btnConnect.Image = My.Resources.connect_creating__1_
                EnableDisable(False)
                cboDeviceName.Enabled = True
                Exit Sub
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Sends the organisation name through SetCompanyName1, using the same EnableDevice 0 and -1
    ''' calls as the clock helpers, and returns True on success. The second argument is always the
    ''' fixed value 1.
    ''' </summary>
    Private Overloads Function Set_Company(ByVal AxSBXPC As AxSBXPCLib.AxSBXPC) As Boolean
        Try
            Dim ret As Boolean
            Dim intErr As Integer
            Dim strCompanyName As String

            lblMessage.Text = "Working..."

            If strBrand.ToUpper = "CLOUD" Then
                ret = AxSBXPC.EnableDevice(intDeviceCode, 0)
            Else
                ret = AxSBXPC.EnableDevice(Integer.Parse(strDevCode), 0)
            End If
            If ret = False Then
                lblMessage.Text = gstrNoDevice
                Return False
            End If

            ' Only an exactly empty text box falls back to the name "SecurEye"; text made of
            ' spaces is sent as it stands.
            If txtComp.Text = String.Empty Then
                strCompanyName = "SecurEye"
            Else
                strCompanyName = txtComp.Text
            End If

            If strBrand.ToUpper = "CLOUD" Then
                ret = AxSBXPC.SetCompanyName1(intDeviceCode, 1, strCompanyName)
            Else
                ret = AxSBXPC.SetCompanyName1(Integer.Parse(strDevCode), 1, strCompanyName)
            End If
            If ret Then
                ' This message is replaced by Success! once the -1 call below completes.
                lblMessage.Text = "Company Name Update successfully"
            Else
                ' On failure the GetLastError code is shown through ErrorPrint and the device gets
                ' the -1 call before False is returned.
                AxSBXPC.GetLastError(intErr)
                lblMessage.Text = ErrorPrint(intErr)
                If strBrand.ToUpper = "CLOUD" Then
                    AxSBXPC.EnableDevice(intDeviceCode, -1)
                Else
                    AxSBXPC.EnableDevice(Integer.Parse(strDevCode), -1)
                End If
                Return False
            End If
            If strBrand.ToUpper = "CLOUD" Then
                AxSBXPC.EnableDevice(intDeviceCode, -1)
            Else
                AxSBXPC.EnableDevice(Integer.Parse(strDevCode), -1)
            End If
            lblMessage.Text = "Success!"
            Return True
        Catch ex As Exception
            ShowErrorMessage(ex)
            If strBrand.ToUpper = "CLOUD" Then
                AxSBXPC.EnableDevice(intDeviceCode, -1)
            Else
                AxSBXPC.EnableDevice(Integer.Parse(strDevCode), -1)
            End If
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads the organisation name through GetCompanyName1, which fills strCompanyName by
    ''' reference. The name is copied into txtCompDisp only on success, so on failure txtCompDisp
    ''' keeps its previous text.
    ''' </summary>
    Private Overloads Function Get_Company(ByVal AxSBXPC As AxSBXPCLib.AxSBXPC) As Boolean
        Try
            ' Starts as Nothing so the variable is assigned before it is passed by reference.
            Dim strCompanyName As String = Nothing
            Dim intErr As Integer
            Dim ret As Boolean
            lblMessage.Text = "Working..."

            If strBrand.ToUpper = "CLOUD" Then
                ret = AxSBXPC.EnableDevice(intDeviceCode, 0)
            Else
                ret = AxSBXPC.EnableDevice(Integer.Parse(strDevCode), 0)
            End If
            If ret = False Then
                lblMessage.Text = gstrNoDevice
                Return False
            End If


            If strBrand.ToUpper = "CLOUD" Then
                ret = AxSBXPC.GetCompanyName1(intDeviceCode, strCompanyName)
            Else
                ret = AxSBXPC.GetCompanyName1(Integer.Parse(strDevCode), strCompanyName)
            End If
            If ret Then
                txtCompDisp.Text = strCompanyName
            Else
                ' Failure path: error text from GetLastError, then the -1 call, then False.
                AxSBXPC.GetLastError(intErr)
                lblMessage.Text = ErrorPrint(intErr)
                If strBrand.ToUpper = "CLOUD" Then
                    AxSBXPC.EnableDevice(intDeviceCode, -1)
                Else
                    AxSBXPC.EnableDevice(Integer.Parse(strDevCode), -1)
                End If
                Return False
            End If
            If strBrand.ToUpper = "CLOUD" Then
                AxSBXPC.EnableDevice(intDeviceCode, -1)
            Else
                AxSBXPC.EnableDevice(Integer.Parse(strDevCode), -1)
            End If
            lblMessage.Text = "Success!"
            Return True
        Catch ex As Exception
            ShowErrorMessage(ex)
            If strBrand.ToUpper = "CLOUD" Then
                AxSBXPC.EnableDevice(intDeviceCode, -1)
            Else
                AxSBXPC.EnableDevice(Integer.Parse(strDevCode), -1)
            End If
            Return False
        End Try
    End Function
#End Region

#Region "Download & Upload Employee Data on Device"
    ''' <summary>
    ''' Opens frmEmpUpDown modally in BACKUP mode, passing this form's connection settings, brand,
    ''' product, unique id and database type. Only the mode string differs between the backup,
    ''' restore and delete buttons.
    ''' </summary>
    Private Sub btnDownloadEmp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownloadEmp.Click
        Dim frmEmpTrasfer As New frmEmpUpDown(strDevCode, strCommunication, strIpAddress, intPortNum, intPassword, intCommPort, intbaudRate, strDevStatus, strBrand, strProduct, "BACKUP", strUniqueId, strDatatbaseType)
        frmEmpTrasfer.ShowDialog()
        ' A form shown with ShowDialog is hidden, not disposed, when it closes, so it is disposed
        ' here.
        frmEmpTrasfer.Dispose()
    End Sub
    Private Sub btnUploadEmp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUploadEmp.Click
        ' Of the three employee buttons, only this one catches exceptions, and it shows just the
        ' message text in a MsgBox.
        Try
            Dim frmEmpTrasfer As New frmEmpUpDown(strDevCode, strCommunication, strIpAddress, intPortNum, intPassword, intCommPort, intbaudRate, strDevStatus, strBrand, strProduct, "RESTORE", strUniqueId, strDatatbaseType)
            frmEmpTrasfer.ShowDialog()
            frmEmpTrasfer.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Opens the same dialog in DELETE mode. There is no Try block, so an exception from the dialog
    ''' leaves this click handler.
    ''' </summary>
    Private Sub btnDelEmp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelEmp.Click
        Dim frmEmpTrasfer As New frmEmpUpDown(strDevCode, strCommunication, strIpAddress, intPortNum, intPassword, intCommPort, intbaudRate, strDevStatus, strBrand, strProduct, "DELETE", strUniqueId, strDatatbaseType)
        frmEmpTrasfer.ShowDialog()
        frmEmpTrasfer.Dispose()
    End Sub

End Class
