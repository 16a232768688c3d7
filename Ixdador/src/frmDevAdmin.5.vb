' Runs device administration from a WinForms form: it wipes enrollment, card or attendance data on
' a connected terminal, opens employee upload and permission dialogs, reads one user photo, and
' filters the device list by branch. Most actions follow one fixed order: confirm with the user,
' check that the device is online, connect through a fresh frmDeviceSdk host, send EnableDevice 0,
' perform the SDK call, send EnableDevice -1, then disconnect and dispose. The form-level
' connection fields (strBrand, strDevCode, intDeviceCode, intPortNum and others) drive every
' branch, and "Cloud" devices are addressed by intDeviceCode where other brands parse strDevCode.
' Clearing the attendance log also writes one audit row to the devlog_deleted table.
Imports BCLEFM
Imports System.Runtime.InteropServices
Imports zkemkeeper
Imports System.IO

Partial Public Class frmDevAdmin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Buffers of 355 integers and 1771 bytes, since VB array bounds are inclusive; nothing in the
    ''' code shown here reads or writes them.
    ''' </summary>
    Private gTemplngEnrollData(354) As Integer
    Private gbytEnrollData(1770) As Byte
    ''' <summary>
    ''' Clears stored keeper data on the selected device after the user confirms, writing the SDK
    ''' result or error text to lblMessage.
    ''' </summary>
    Private Sub btnClearPunch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearPunch.Click
        Dim bln_success As Boolean
        Dim err As Integer
        Dim status As Boolean = True

        Try
            If (MessageBox.Show("Are you sure you want to Clear All Fingerprint, Card Information..?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
                ' The device must already be marked online; otherwise the form is put back into
                ' its disconnected state and nothing is sent.
                If strDevStatus.ToUpper() = "ONLINE" Then
                    If (strBrand = "Standard") Or (strBrand = "Picture") Or (strBrand = "Cloud") Or (strBrand = "Face and Finger") Then
                        ' Each click creates its own frmDeviceSdk to host the AxSBXPC control, so
                        ' the connection lives only as long as this handler and is disposed on
                        ' every exit from the success and failure cases.
                        Dim frmDeviceSdk1 As New frmDeviceSdk
                        frmDeviceSdk1.AxSBXPC.DotNET()
                        ' For Cloud devices the shared strDevCode field is overwritten with
                        ' strUniqueId before connecting, and the value stays changed after this
                        ' handler returns.
                        If strBrand.ToUpper() = "CLOUD" Then
                            strDevCode = strUniqueId
                        End If
                        ' The Boolean result is matched against False and against status, which
                        ' holds True.
                        Select Case ModDev.Connect_SecurEye(frmDeviceSdk1.AxSBXPC, strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)
                            Case False
                                ' On a failed connect only the flag is cleared and the host form
                                ' is released; no device call is made.
                                blnDevConStat = False
                                frmDeviceSdk1.Dispose()
                            Case status
                                tcDevice.TabPages.Clear()
                                If strBrand.ToUpper() = "CLOUD" Then
                                    ' 0 and -1 are the VB integer forms of False and True, so this
                                    ' call switches the device off for the operation and the later
                                    ' -1 calls switch it back on.
                                    bln_success = frmDeviceSdk1.AxSBXPC.EnableDevice(intDeviceCode, 0)
                                Else
                                    bln_success = frmDeviceSdk1.AxSBXPC.EnableDevice(Integer.Parse(strDevCode), 0)
                                End If
                                ' If the device cannot be disabled, the handler stops before
                                ' touching any data and only disconnects.
                                If bln_success = False Then
                                    lblMessage.Text = gstrNoDevice
                                    frmDeviceSdk1.AxSBXPC.Disconnect()
                                    frmDeviceSdk1.Dispose()
                                    Exit Sub
                                End If
                                If strBrand.ToUpper() = "CLOUD" Then
                                    ' Cloud devices are addressed by intDeviceCode; other brands
                                    ' convert strDevCode, and a non-numeric code throws into the
                                    ' Catch below.
                                    bln_success = frmDeviceSdk1.AxSBXPC.ClearKeeperData(intDeviceCode)
                                Else
                                    bln_success = frmDeviceSdk1.AxSBXPC.ClearKeeperData(Convert.ToInt32(strDevCode))
                                End If
                                If bln_success = True Then
                                    lblMessage.Text = "Success!"
                                Else
                                    ' GetLastError fills err by reference, and ErrorPrint turns
                                    ' that code into the text shown to the user.
                                    frmDeviceSdk1.AxSBXPC.GetLastError(err)
                                    lblMessage.Text = ErrorPrint(err)
                                    If strBrand.ToUpper() = "CLOUD" Then
                                        frmDeviceSdk1.AxSBXPC.EnableDevice(intDeviceCode, -1)
                                    Else
                                        frmDeviceSdk1.AxSBXPC.EnableDevice(Convert.ToInt32(strDevCode), -1)
                                    End If

                                    frmDeviceSdk1.AxSBXPC.Disconnect()
                                    frmDeviceSdk1.Dispose()

                                End If
                                ' Re-enables the device once the clear call has returned.
                                If strBrand.ToUpper() = "CLOUD" Then
                                    frmDeviceSdk1.AxSBXPC.EnableDevice(intDeviceCode, -1)
                                Else
                                    frmDeviceSdk1.AxSBXPC.EnableDevice(Convert.ToInt32(strDevCode), -1)
                                End If
                                frmDeviceSdk1.AxSBXPC.Disconnect()
                                frmDeviceSdk1.Dispose()
                            Case Else
                                Exit Sub
                        End Select
                    ElseIf (strBrand = "Face" And strCommunication = "NETWORK") Then
                        If strProduct = "S-FB5K" Then
                            Select Case ModDev.Connect_Zkeeper(strCommunication, strIpAddress, intPortNum)
                                Case False
                                    blnDevConStat = False
                                Case status
                                    blnDevConStat = True
                                    axCZKEM1.Disconnect()
                                Case Else
                                    Exit Sub
                            End Select
                        ElseIf (strProduct = "S-F1k" Or strProduct = "S-F2k") Then
                        End If
                    End If
                Else
                    ' Resets the UI to disconnected: the ampersand makes C the access key, Refresh
                    ' paints the red message at once, and the device combo is re-enabled so
                    ' another device can be chosen.
                    btnConnect.Text = "&Connect"
                    lblMessage.Text = "Device is offline ...!"
                    lblMessage.ForeColor = Color.Red
                    lblMessage.Refresh()
                    btnConnect.Image = My.Resources.connect_creating__1_
                    EnableDisable(False)
                    cboDeviceName.Enabled = True
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Follows btnClearPunch_Click step for step, with a different prompt and EmptyEnrollData in
    ''' place of ClearKeeperData.
    ''' </summary>
    Private Sub btnEmptyUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmptyUser.Click
        Dim bln_success As Boolean
        Dim err As Integer
        Dim status As Boolean = True
        Try
            If (MessageBox.Show("Are you sure you want to clear all attendance Information and Fingerprint..?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
                If strDevStatus.ToUpper() = "ONLINE" Then
                    If (strBrand = "Standard") Or (strBrand = "Picture") Or (strBrand = "Cloud") Or (strBrand = "Face and Finger") Then
                        Dim frmDeviceSdk1 As New frmDeviceSdk
                        frmDeviceSdk1.AxSBXPC.DotNET()
                        If strBrand.ToUpper() = "CLOUD" Then
                            strDevCode = strUniqueId
                        End If
                        Select Case ModDev.Connect_SecurEye(frmDeviceSdk1.AxSBXPC, strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)
                            Case False
                                blnDevConStat = False
                                frmDeviceSdk1.Dispose()
                            Case status
                                tcDevice.TabPages.Clear()
                                If strBrand.ToUpper() = "CLOUD" Then
                                    bln_success = frmDeviceSdk1.AxSBXPC.EnableDevice(intDeviceCode, 0)
                                Else
                                    bln_success = frmDeviceSdk1.AxSBXPC.EnableDevice(Integer.Parse(strDevCode), 0)
                                End If
                                If bln_success = False Then
                                    lblMessage.Text = gstrNoDevice
                                    frmDeviceSdk1.AxSBXPC.Disconnect()
                                    frmDeviceSdk1.Dispose()
                                    Exit Sub
                                End If
                                If strBrand.ToUpper() = "CLOUD" Then
                                    ' EmptyEnrollData is called with the same device-number rule
                                    ' as the other SDK calls: intDeviceCode for Cloud, the parsed
                                    ' strDevCode otherwise.
                                    bln_success = frmDeviceSdk1.AxSBXPC.EmptyEnrollData(intDeviceCode)
                                Else
                                    bln_success = frmDeviceSdk1.AxSBXPC.EmptyEnrollData(Convert.ToInt32(strDevCode))
                                End If
                                If bln_success = True Then
                                    lblMessage.Text = "Success!"
                                Else
                                    frmDeviceSdk1.AxSBXPC.GetLastError(err)
                                    lblMessage.Text = ErrorPrint(err)
                                    If strBrand.ToUpper() = "CLOUD" Then
                                        frmDeviceSdk1.AxSBXPC.EnableDevice(intDeviceCode, -1)
                                    Else
                                        frmDeviceSdk1.AxSBXPC.EnableDevice(Convert.ToInt32(strDevCode), -1)
                                    End If

                                    frmDeviceSdk1.AxSBXPC.Disconnect()
                                    frmDeviceSdk1.Dispose()

                                End If
                                If strBrand.ToUpper() = "CLOUD" Then
                                    frmDeviceSdk1.AxSBXPC.EnableDevice(intDeviceCode, -1)
                                Else
                                    frmDeviceSdk1.AxSBXPC.EnableDevice(Convert.ToInt32(strDevCode), -1)
                                End If
                                frmDeviceSdk1.AxSBXPC.Disconnect()
                                frmDeviceSdk1.Dispose()
                            Case Else
                                Exit Sub
                        End Select
                    ElseIf (strBrand = "Face" And strCommunication = "NETWORK") Then
                        If strProduct = "S-FB5K" Then
                            Select Case ModDev.Connect_Zkeeper(strCommunication, strIpAddress, intPortNum)
                                Case False
                                    blnDevConStat = False
                                Case status
                                    blnDevConStat = True
                                    axCZKEM1.Disconnect()
                                Case Else
                                    Exit Sub
                            End Select
                        ElseIf (strProduct = "S-F1k" Or strProduct = "S-F2k") Then
                        End If
                    End If
                Else
                    btnConnect.Text = "&Connect"
                    lblMessage.Text = "Device is offline ...!"
                    lblMessage.ForeColor = Color.Red
                    lblMessage.Refresh()
                    btnConnect.Image = My.Resources.connect_creating__1_
                    EnableDisable(False)
                    cboDeviceName.Enabled = True
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the employee transfer dialog in "UPLOAD" mode with the current connection settings;
    ''' the dialog makes its own connection from them.
    ''' </summary>
    Private Sub btnUploadName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUploadName.Click
        Dim frm As New frmEmpUpDown(strDevCode, strCommunication, strIpAddress, intPortNum, intPassword, intCommPort, intbaudRate, strDevStatus, strBrand, strProduct, "UPLOAD", strUniqueId, strDatatbaseType)
        ' A form shown with ShowDialog is not disposed when it closes, which is why Dispose
        ' follows.
        frm.ShowDialog()
        frm.Dispose()
    End Sub
    ''' <summary>
    ''' Opens the same dialog as btnUploadName_Click; only the mode string "ADMIN" differs.
    ''' </summary>
    Private Sub btnPermission_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPermission.Click
        Dim frm As New frmEmpUpDown(strDevCode, strCommunication, strIpAddress, intPortNum, intPassword, intCommPort, intbaudRate, strDevStatus, strBrand, strProduct, "ADMIN", strUniqueId, strDatatbaseType)
        frm.ShowDialog()
        frm.Dispose()
    End Sub
    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Paint handler that outlines the form in blue, and only when the sender's Name matches the
    ''' form's own Name.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim pnlDev As Control = sender
        If pnlDev.Name = Me.Name Then
            Dim g As Graphics = e.Graphics
            Dim p As New Pen(Color.Blue)
            ' Width - 1 and Height - 1 keep the right and bottom edges visible, since a 1-pixel
            ' pen covers one pixel past the rectangle; a 300 by 200 form is outlined from (0,0) to
            ' (299,199).
            Dim r As New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
            g.DrawRectangle(p, r)
        End If
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Has an EventHandler-shaped signature so it can be attached to events, and repaints the whole
    ''' form through the base class so the border is redrawn.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.Invalidate()
    End Sub
    ''' <summary>
    ''' Despite its name, it handles MouseDown on pnl_Header.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ' make the form almost work like a title bar when it is moved using the control
        'ReleaseCapture API function
        ReleaseCapture()
        ' send a WM_NCLBUTTONDOWN event to the title bar
        Call SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub
#Region " Clear User Picture "
    ''' <summary>
    ''' Builds the opening XML fields of a request by appending REQUEST, MSGTYPE and MachineID to
    ''' one string in that order; callers then add their own fields to the returned string.
    ''' </summary>
    Public Function MakeXMLCommandHeader(ByVal request As String) As String
        Dim reqStr As String = ""
        ' Uses the default instance of frmDeviceSdk, not a per-click host, so it shares that
        ' instance's control with Button1_Click.
        frmDeviceSdk.AxSBXPC.XML_AddString(reqStr, "REQUEST", request)
        frmDeviceSdk.AxSBXPC.XML_AddString(reqStr, "MSGTYPE", "request")
        ' set XML Command Header, also add the ID of the object
        frmDeviceSdk.AxSBXPC.XML_AddInt(reqStr, "MachineID", 1)
        MakeXMLCommandHeader = reqStr
    End Function
    ''' <summary>
    ''' Fetches one user's photo from the device through an XML request, saves it to gTempPhotoFile
    ''' and shows it in PictureBox1.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim pic_data As IntPtr
        Dim success As Boolean
        Dim hnd As GCHandle
        Dim FileStream As FileStream
        Dim rtval As Long
        Dim I As Long
        Dim reqStr As String
        Dim buf As Byte()
        Dim status As Integer

        I = 1111
        rtval = 1
        lblMessage.Text = "Working..."
        Application.DoEvents()
        ' Makes no connect call and works through the default frmDeviceSdk instance, so it
        ' operates on whatever session that instance already holds.
        If strBrand.ToUpper() = "CLOUD" Then
            success = frmDeviceSdk.AxSBXPC.EnableDevice(intDeviceCode, 0)
        Else
            success = frmDeviceSdk.AxSBXPC.EnableDevice(Integer.Parse(strDevCode), 0)
        End If
        If success = False Then
            lblMessage.Text = gstrNoDevice
            Exit Sub
        End If
        ' The request string is passed by reference, so after GeneralOperationXML it also holds
        ' the reply that XML_ParseBinaryLong reads below.
        reqStr = MakeXMLCommandHeader("GetUserPhotoData")
        frmDeviceSdk.AxSBXPC.XML_AddLong(reqStr, "UserID", I)
        success = frmDeviceSdk.AxSBXPC.GeneralOperationXML(reqStr)
        If success = False Then
            frmDeviceSdk.AxSBXPC.GetLastError(status)
            lblMessage.Text = ErrorPrint(status)
            MsgBox(ErrorPrint(status))
            ' On failure the error is shown both in the label and in a message box, and any photo
            ' already displayed is cleared.
            Call ClearUserPhoto()
        Else
            lblMessage.Text = "GetUserPhotoData OK"
            ' ReDim with an upper bound of gCompressPhotoSize - 1 gives exactly gCompressPhotoSize
            ' bytes.
            ReDim buf(gCompressPhotoSize - 1)
            ' The buffer is pinned so the garbage collector cannot move it while the control
            ' writes into it through the raw address.
            hnd = GCHandle.Alloc(buf, GCHandleType.Pinned)
            pic_data = hnd.AddrOfPinnedObject()
            success = frmDeviceSdk.AxSBXPC.XML_ParseBinaryLong(reqStr, "PhotoData", pic_data.ToInt32(), gCompressPhotoSize)
            ' Disposing the old image first releases the lock Image.FromFile holds on
            ' gTempPhotoFile, which the File.Delete below needs.
            Call ClearUserPhoto()
            If success = False Then
                lblMessage.Text = "GetGlogPhotoData - XML Parse Error"
            Else
                ' save data into a regular (temp) file
                If File.Exists(gTempPhotoFile) = True Then
                    File.Delete(gTempPhotoFile)
                End If
                ' Writes the whole gCompressPhotoSize-byte buffer, whatever the photo's real
                ' length, then closes the stream so FromFile can open the file.
                FileStream = File.Create(gTempPhotoFile)
                FileStream.Write(buf, 0, gCompressPhotoSize)
                FileStream.Close()
                FileStream.Dispose()
                FileStream = Nothing
                ' Image.FromFile keeps gTempPhotoFile locked until this image is disposed through
                ' ClearUserPhoto.
                PictureBox1.Image = Image.FromFile(gTempPhotoFile)
                PictureBox1.Text = gTempPhotoFile
            End If
        End If
        ' Re-enables the device on both the success and the failure path.
        If strBrand.ToUpper() = "CLOUD" Then
            success = frmDeviceSdk.AxSBXPC.EnableDevice(intDeviceCode, -1)
        Else
            success = frmDeviceSdk.AxSBXPC.EnableDevice(Integer.Parse(strDevCode), -1)
        End If
    End Sub
    Private Sub ClearUserPhoto()

        ' On Error Resume Next lets the Image reference be cleared even when no image is loaded
        ' and Dispose fails on Nothing.
        On Error Resume Next
        PictureBox1.Image.Dispose()
        PictureBox1.Image = Nothing

    End Sub
#End Region
    ''' <summary>
    ''' The database type is stored before InitializeComponent and defaults to "SQL"; ClearAttLog
    ''' compares it with "ACCESS" without regard to case.
    ''' </summary>
    Public Sub New(Optional ByVal strDbtype As String = "SQL")
        strDatatbaseType = strDbtype
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Private Sub btn_VideoHelp_Click(sender As System.Object, e As System.EventArgs) Handles btn_VideoHelp.Click
        Dim objForm As frmVideo
        ' "DEVICE_ADMIN" is the key passed to frmVideo for this screen.
        objForm = New frmVideo("DEVICE_ADMIN")
        objForm.ShowInTaskbar = True
        objForm.ShowDialog()
    End Sub
    ''' <summary>
    ''' Flashes the help button: each tick swaps yellow-on-black with white-on-red, and any other
    ''' starting colour goes to yellow first.
    ''' </summary>
    Private Sub Timer_VidoHelp_Tick(sender As System.Object, e As System.EventArgs) Handles Timer_VidoHelp.Tick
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
    ''' Filters the device table by the chosen branch and reloads the device combo from the filtered
    ''' rows.
    ''' </summary>
    Private Sub ddl_Branch_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ddl_Branch.SelectedIndexChanged
        Try
            Dim dtrData() As System.Data.DataRow
            ' Blank text returns early, leaving the current filter and combo contents as they are.
            If ddl_Branch.Text.Trim.Length = 0 Then
                Return
            End If
            ' Single quotes are doubled for the filter expression, so a branch named O'Neil is
            ' matched as 'O''Neil'.
            dtrData = Dt_Branch.Select("name='" & ddl_Branch.Text.Trim.Replace("'", "''") & "'")
            If dtrData.Length > 0 Then
                intBranchId = dtrData(0)("id")
            Else
                intBranchId = "0"
            End If
            ' An unknown branch sets intBranchId to zero, and the filter then falls back to every
            ' device with a positive dev_id.
            If intBranchId > 0 Then
                Dt_Device.DefaultView.RowFilter = "dev_location_id=" & intBranchId.ToString & " "
            Else
                Dt_Device.DefaultView.RowFilter = "dev_id>0 "
            End If
            cboDeviceName.Items.Clear()
            cboDeviceName.LoadingType = CustomComboBox.CaricamentoCombo.DA_DB
            ' The combo is bound to the Dev_Name, Dev_Code and Dev_Id columns of a copy of the
            ' filtered view; the first row is selected when one exists.
            cboDeviceName.SourceDataString = New String(2) {"Dev_Name", "Dev_Code", "Dev_Id"}
            cboDeviceName.SourceDataTable = Dt_Device.DefaultView.ToTable
            If Dt_Device.DefaultView.ToTable.Rows.Count > 0 Then
                cboDeviceName.SelectedIndex = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Clears the device's attendance log after the user confirms; the SDK calls and the audit
    ''' record are handled in ClearAttLog.
    ''' </summary>
    Private Sub btn_ClearLog_Click(sender As System.Object, e As System.EventArgs) Handles btn_ClearLog.Click
        Dim status As Boolean = True
        Try
            If (MessageBox.Show("Are you sure you want to Clear All Attendance Log..?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
                If strDevStatus.ToUpper() = "ONLINE" Then
                    If (strBrand = "Standard") Or (strBrand = "Picture") Or (strBrand = "Cloud") Or (strBrand = "Face and Finger") Then
                        Dim frmDeviceSdk1 As New frmDeviceSdk
                        frmDeviceSdk1.AxSBXPC.DotNET()
                        ' A local value is used here instead of overwriting strDevCode, so
                        ' ClearAttLog still records the stored device code in dev_code for Cloud
                        ' devices.
                        Dim strDevVal As String
                        If strBrand.ToUpper() = "CLOUD" Then
                            strDevVal = strUniqueId
                        Else
                            strDevVal = strDevCode
                        End If
                        ' This Select has no Case Else; a failed connect only clears the flag and
                        ' disposes the host.
                        Select Case ModDev.Connect_SecurEye(frmDeviceSdk1.AxSBXPC, strDevVal, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)
                            Case False
                                blnDevConStat = False
                                frmDeviceSdk1.Dispose()
                            Case status
                                tcDevice.TabPages.Clear()
                                If ClearAttLog(frmDeviceSdk1.AxSBXPC) Then
                                    MessageBox.Show("Device attendance log deleted successfully", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Else
                                    MessageBox.Show("Sorry... Operation Fail", "Try Again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                End If
                                frmDeviceSdk1.AxSBXPC.Disconnect()
                                frmDeviceSdk1.Dispose()
                        End Select
                    End If
                Else
                    btnConnect.Text = "&Connect"
                    lblMessage.Text = "Device is offline ...!"
                    lblMessage.ForeColor = Color.Red
                    lblMessage.Refresh()
                    btnConnect.Image = My.Resources.connect_creating__1_
                    EnableDisable(False)
                    cboDeviceName.Enabled = True
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Disables the device, reads a status value into intAttCount and the serial number, empties
    ''' the general log, re-enables the device, and then records the count in devlog_deleted;
    ''' returns True only when that whole sequence completes.
    ''' </summary>
    Private Function ClearAttLog(AxSBXPC As AxSBXPCLib.AxSBXPC) As Boolean
        Dim err As Integer
        Dim isSuccess As Boolean
        Try
            lblMessage.Text = "Working..."
            If strBrand.ToUpper() = "CLOUD" Then
                isSuccess = AxSBXPC.EnableDevice(intDeviceCode, 0)
            Else
                isSuccess = AxSBXPC.EnableDevice(Integer.Parse(strDevCode), 0)
            End If
            If Not isSuccess Then
                lblMessage.Text = gstrNoDevice
                Return False
            End If

            ' intAttCount is reset so a failed status read cannot leave the previous device's
            ' count behind.
            intAttCount = 0
            If strBrand.ToUpper() = "CLOUD" Then
                ' The log is emptied only if this status read succeeds; a failed read goes
                ' straight to the error path without clearing anything.
                isSuccess = AxSBXPC.GetDeviceStatus(intDeviceCode, 6, intAttCount)
            Else
                isSuccess = AxSBXPC.GetDeviceStatus(Integer.Parse(strDevCode), 6, intAttCount)
            End If

            If isSuccess Then
                ' strDevSerial is reset before the read so a failed GetSerialNumber does not carry
                ' over an earlier serial; its return value is not checked.
                strDevSerial = ""
                If strBrand.ToUpper() = "CLOUD" Then
                    AxSBXPC.GetSerialNumber(intDeviceCode, strDevSerial)
                Else
                    AxSBXPC.GetSerialNumber(Integer.Parse(strDevCode), strDevSerial)
                End If

                If strBrand.ToUpper() = "CLOUD" Then
                    isSuccess = AxSBXPC.EmptyGeneralLogData(intDeviceCode)
                Else
                    isSuccess = AxSBXPC.EmptyGeneralLogData(Integer.Parse(strDevCode))
                End If
            End If

            ' A failure at any step reports the SDK error, re-enables the device and returns
            ' False.
            If Not isSuccess Then
                AxSBXPC.GetLastError(err)
                lblMessage.Text = ErrorPrint(err)
                If strBrand.ToUpper() = "CLOUD" Then
                    AxSBXPC.EnableDevice(intDeviceCode, -1)
                Else
                    AxSBXPC.EnableDevice(Integer.Parse(strDevCode), -1)
                End If
                Return False
            End If
            If strBrand.ToUpper() = "CLOUD" Then
                AxSBXPC.EnableDevice(intDeviceCode, -1)
            Else
                AxSBXPC.EnableDevice(Integer.Parse(strDevCode), -1)
            End If
            lblMessage.Text = "Success!"

            ' Record the cleared log count in devlog_deleted
            If intAttCount > 0 Then
                ' One audit row is written only when the count read before clearing was positive;
                ' for example, a count of 250 produces a row with rec_count 250, the device id,
                ' code and serial, and intGlobalUserID as del_by.
                Grid_DataTable()
                Dim dr As DataRow
                dr = Dt_AttLog.NewRow
                dr("dev_id") = intDevId
                dr("dev_code") = strDevCode
                dr("dev_sno") = strDevSerial
                dr("rec_count") = intAttCount
                dr("del_by") = intGlobalUserID
                ' For Access databases del_time is filled here; for other types the column is left
                ' empty in the row, and sno is never set.
                If strDatatbaseType.ToUpper = "ACCESS" Then dr("del_time") = Date.Now ' Date can't take value from function NOW() in Access
                Dt_AttLog.Rows.Add(dr)
                ' The insert runs after the device log is already emptied, so an exception here
                ' lands in the Catch and the function returns False for a log that has in fact
                ' been cleared.
                Using objDev As New BCLEFM.TORMENEXDevice(G_ConString, 0, strDatatbaseType)
                    objDev.BulkRecordInsert(Dt_AttLog, "devlog_deleted", strDatatbaseType)
                End Using
            End If
            Return True
        Catch ex As Exception
            ' Shows the error and re-enables the device before returning False.
            ShowErrorMessage(ex)
            If strBrand.ToUpper() = "CLOUD" Then
                AxSBXPC.EnableDevice(intDeviceCode, -1)
            Else
                AxSBXPC.EnableDevice(Integer.Parse(strDevCode), -1)
            End If
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Recreates Dt_AttLog with the devlog_deleted columns on every call, so each bulk insert
    ''' carries only the row just added; rec_count is Int64 and the other numeric columns are Int32.
    ''' </summary>
    Private Sub Grid_DataTable()
        Try
            Dt_AttLog = New DataTable
            Dt_AttLog.Columns.Add("sno", Type.GetType("System.Int32"))
            Dt_AttLog.Columns.Add("dev_id", Type.GetType("System.Int32"))
            Dt_AttLog.Columns.Add("dev_code", Type.GetType("System.String"))
            Dt_AttLog.Columns.Add("dev_sno", Type.GetType("System.String"))
            Dt_AttLog.Columns.Add("rec_count", Type.GetType("System.Int64"))
            Dt_AttLog.Columns.Add("del_by", Type.GetType("System.Int32"))
            Dt_AttLog.Columns.Add("del_time", Type.GetType("System.DateTime"))

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString())
        End Try
    End Sub
End Class
