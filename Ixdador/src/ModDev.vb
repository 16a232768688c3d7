' Talks to biometric attendance devices through three native interfaces: the AxSBXPC control
' (Connect, Connect_SecurEye, Backup_Employee, Backup_Employee_FaceFinger, Restore_Employee,
' Get_permission), zkemkeeper (Connect_Zkeeper) and H_Bio (the _Hseries methods). Each operation
' reads or writes user records and maps them to or from DataTable rows keyed by Device_Id,
' Enroll_No and Finger_No. Finger_No also decides whether a row carries a template, a password or
' a card number. The AxSBXPC operations wrap their work between EnableDevice(index, 0) and
' EnableDevice(index, -1). The H_Bio entry points open the device through Connect_HSeries and
' close it with H_Bio.CloseCom, while LogCount_Hseries runs inside a connection its caller already
' opened. Templates are stored as five bytes per 32-bit word; the backup methods build that layout
' and Restore_Employee reverses it.
Imports BCLEFM
Imports System.Drawing.Printing
Imports System.Text
Imports System.IO
Imports System.Runtime.InteropServices
Imports NotificationWindow


Module ModDev

    ''' <summary>
    ''' Shared zkemkeeper object; Connect_Zkeeper replaces it with a new instance on every call, so
    ''' a reference held from an earlier call is no longer the module's current one.
    ''' </summary>
    Public axCZKEM1 As zkemkeeper.CZKEM
    ''' <summary>
    ''' Filled by the ConnectP2p calls in Connect and Connect_SecurEye. Connect passes it to
    ''' ErrorPrint when the cloud connect fails.
    ''' </summary>
    Public m_intErrorCode As Int32
    ''' <summary>
    ''' Holds the value ConnectP2p returned on the last cloud connect. The connect methods compare
    ''' it against 5 to decide success.
    ''' </summary>
    Public intDeviceCode As Integer

    ''' <summary>
    ''' Maps SDK error codes 0 to 8 to fixed names. Any other code, including negative ones, yields
    ''' an empty string, so a message built from it can come out blank.
    ''' </summary>
    Function ErrorPrint(ByRef aErrorCode As Int32) As String
        Dim strTemp As String
        Select Case aErrorCode
            Case 0
                strTemp = "SUCCESS"
            Case 1
                strTemp = "ERR_COMPORT_ERROR"
            Case 2
                strTemp = "ERR_WRITE_FAIL"
            Case 3
                strTemp = "ERR_READ_FAIL"
            Case 4
                strTemp = "ERR_INVALID_PARAM"
            Case 5
                strTemp = "ERR_NON_CARRYOUT"
            Case 6
                strTemp = "ERR_LOG_END"
            Case 7
                strTemp = "ERR_MEMORY"
            Case 8
                strTemp = "ERR_MULTIUSER"
            Case Else
                strTemp = ""
        End Select
        Return strTemp
    End Function

    ''' <summary>
    ''' Resolves the host name and tries a TCP connect to the first address returned, using an IPv4
    ''' stream socket. A connect failure surfaces as a SocketException and returns False whatever
    ''' its error code. Name-resolution exceptions are raised outside the Try and reach the caller.
    ''' </summary>
    Public Function CheckPortOpen(ByVal hostname As String, ByVal portnum As Integer) As Boolean
        Dim IPs() As System.Net.IPAddress = System.Net.Dns.GetHostAddresses(hostname)
        Dim IP As System.Net.IPAddress = IPs(0)
        Dim socket As System.Net.Sockets.Socket = Nothing
        Try
            socket = New System.Net.Sockets.Socket(System.Net.Sockets.AddressFamily.InterNetwork, System.Net.Sockets.SocketType.Stream, System.Net.Sockets.ProtocolType.Tcp)
            socket.Connect(IP, portnum)
            If socket.Connected Then
                socket.Close()
                socket = Nothing
                Return True
            End If
        Catch ex As System.Net.Sockets.SocketException
            If socket IsNot Nothing Then socket.Close()

            If ex.ErrorCode = 10061 Then
                Return False
            End If

            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns False without pinging when the machine reports no network, so a False result does
    ''' not distinguish "offline" from "host did not answer".
    ''' </summary>
    Public Function CheckPortOpen1(ByVal hostname As String) As Boolean
        If My.Computer.Network.IsAvailable Then
            If My.Computer.Network.Ping(hostname) Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    'Create XML Command Header
    Public Function MakeXMLCommandHeader(ByVal request As String, ByVal intDevId As Long) As String
        Dim XMLHeaderStr As String = ""
        ' The XML is built by appending to the ByRef string through the AxSBXPC control on the
        ' frmDeviceSdk form instance, so that form must exist when this runs. Fields are added in
        ' the order REQUEST, MSGTYPE, MachineID.
        frmDeviceSdk.AxSBXPC.XML_AddString(XMLHeaderStr, "REQUEST", request)
        frmDeviceSdk.AxSBXPC.XML_AddString(XMLHeaderStr, "MSGTYPE", "request")
        ' The Long device id is narrowed with CInt, so an id outside the Int32 range throws
        ' OverflowException here.
        frmDeviceSdk.AxSBXPC.XML_AddInt(XMLHeaderStr, "MachineID", CInt(intDevId))
        Return XMLHeaderStr
    End Function

    ''' <summary>
    ''' Chooses the connection library from the brand name. Four brand values go through AxSBXPC,
    ''' with "Cloud" using a peer-to-peer connect and the others the transport named in
    ''' strCommunicationType. One brand, transport and product combination goes through zkemkeeper.
    ''' Any other combination, or an unknown transport, leaves the function without a Return, so it
    ''' yields the default False.
    ''' </summary>
    Public Function Connect(ByVal AxSBXPC As AxSBXPCLib.AxSBXPC, ByVal strDeviceCode As String, ByVal strIpAddress As String, ByVal strCommunicationType As String, ByVal intPortNum As Integer, ByVal intPassword As Integer, ByVal intCommPort As Integer, ByVal intbaudRate As Integer, ByVal strBrandNm As String, ByVal strProductNm As String) As Boolean
        Try
            Dim flg As Boolean = True
            If strBrandNm = "Standard" Or strBrandNm = "Picture" Or strBrandNm = "Cloud" Or strBrandNm = "Face and Finger" Then
                If strBrandNm = "Cloud" Then
                    ' ConnectP2p's result is turned into a string and implicitly back into the
                    ' Integer field. A value above 5 counts as connected, so results 0 to 5 are
                    ' treated as failure codes and reported through ErrorPrint.
                    intDeviceCode = Convert.ToString(AxSBXPC.ConnectP2p(strDeviceCode, strIpAddress, intPortNum, intPassword, m_intErrorCode))
                    If intDeviceCode > 5 Then
                        Return True ' InitFlag = True
                    Else
                        MsgBox(ErrorPrint(m_intErrorCode).ToString)
                        Return False
                    End If
                Else
                    ' The transport name is upper-cased before matching, so "usb" or "Network" are
                    ' accepted. The cases themselves must match exactly, including the space in
                    ' "COMM PORT".
                    Dim strCommType As String = strCommunicationType.ToUpper()
                    Select Case strCommType
                        Case ("USB")
                            ' USB goes through the serial connect with port 0 and baud rate 0.
                            ' Convert.ToInt16 on the device code throws for non-numeric text or
                            ' values outside -32768..32767, and the outer Catch turns that into
                            ' False.
                            Dim USBFlag As Boolean = AxSBXPC.ConnectSerial(Convert.ToInt16(strDeviceCode), 0, 0)
                            If USBFlag = False Then
                                Return False
                            ElseIf USBFlag = flg Then
                                Return True
                            End If
                        Case ("NETWORK")
                            Dim TCPIPFlag As Boolean = AxSBXPC.ConnectTcpip(Convert.ToInt16(strDeviceCode), strIpAddress, intPortNum, intPassword)
                            If TCPIPFlag = False Then
                                Return False
                            ElseIf TCPIPFlag = flg Then
                                Return True
                            End If
                        Case ("COMM PORT")
                            Dim SerialFlag As Boolean = AxSBXPC.ConnectSerial(Convert.ToInt16(strDeviceCode), intCommPort, intbaudRate)
                            If SerialFlag = False Then
                                Return False
                            ElseIf SerialFlag = flg Then
                                Return True
                            End If
                    End Select
                End If
            ElseIf strBrandNm = "Face" And strCommunicationType = "NETWORK" AndAlso strProductNm = "S-FB5K" Then
                Dim blnStatus As Boolean = Connect_Zkeeper(strCommunicationType, strIpAddress, intPortNum)
                If blnStatus = False Then
                    Return False
                ElseIf blnStatus = flg Then
                    Return True
                End If
            End If

        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same AxSBXPC connect logic as the non-zkemkeeper branch of Connect. It skips the brand
    ''' whitelist, so any brand other than "Cloud" goes straight to the transport switch. On cloud
    ''' failure it returns False without showing a message.
    ''' </summary>
    Public Function Connect_SecurEye(ByVal AxSBXPC As AxSBXPCLib.AxSBXPC, ByVal strDeviceCode As String, ByVal strIpAddress As String, ByVal strCommunicationType As String, ByVal intPortNum As Integer, ByVal intPassword As Integer, ByVal intCommPort As Integer, ByVal intbaudRate As Integer, ByVal strBrandNm As String) As Boolean
        Try
            Dim flg As Boolean = True

            If strBrandNm = "Cloud" Then
                intDeviceCode = Convert.ToString(AxSBXPC.ConnectP2p(strDeviceCode, strIpAddress, intPortNum, intPassword, m_intErrorCode))
                If intDeviceCode > 5 Then
                    Return True ' InitFlag = True
                Else
                    Return False
                End If
            Else
                Dim strCommType As String = strCommunicationType.ToUpper()
                Select Case strCommType
                    Case ("USB")
                        Dim USBFlag As Boolean = AxSBXPC.ConnectSerial(Convert.ToInt16(strDeviceCode), 0, 0)
                        If USBFlag = False Then
                            Return False
                        ElseIf USBFlag = flg Then
                            Return True
                        End If
                    Case ("NETWORK")
                        Dim TCPIPFlag As Boolean = AxSBXPC.ConnectTcpip(Convert.ToInt16(strDeviceCode), strIpAddress, intPortNum, intPassword)
                        If TCPIPFlag = False Then
                            Return False
                        ElseIf TCPIPFlag = flg Then
                            Return True
                        End If
                    Case ("COMM PORT")
                        Dim SerialFlag As Boolean = AxSBXPC.ConnectSerial(Convert.ToInt16(strDeviceCode), intCommPort, intbaudRate)
                        If SerialFlag = False Then
                            Return False
                        ElseIf SerialFlag = flg Then
                            Return True
                        End If
                End Select
            End If

        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' strCommunicationType is not consulted; the connection is always made over the network with
    ''' Connect_Net to the given address and port. The new CZKEM object stays in axCZKEM1 for later
    ''' zkemkeeper calls.
    ''' </summary>
    Public Function Connect_Zkeeper(ByVal strCommunicationType As String, ByVal strIpAddress As String, ByVal intPortNum As Integer) As Boolean
        Try
            Dim flg As Boolean = True
            axCZKEM1 = New zkemkeeper.CZKEM
            Dim blnConnect As Boolean = axCZKEM1.Connect_Net(strIpAddress, intPortNum)
            If blnConnect = False Then
                Return False
            ElseIf blnConnect = flg Then
                Return True
            Else
                Return False
            End If


        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads every user and template from an AxSBXPC device and appends one row per enrollment to
    ''' dbEnrollTble, which is returned. Employee names and tag types are looked up by card number
    ''' in the employee data set. On Error Resume Next means a failing statement is skipped rather
    ''' than raised. The early exits return Nothing and leave dbEnrollTble unchanged.
    ''' </summary>
    Public Function Backup_Employee(ByVal AxSBXPC As AxSBXPCLib.AxSBXPC, ByVal dbEnrollTble As DataTable, ByVal intDevId As Integer, Optional ByVal strCloudId As String = "", Optional ByVal blnCloud As Boolean = False, Optional ByVal strDbType As String = "SQL") As DataTable
        On Error Resume Next

        Dim pOffset As IntPtr
        ' Word buffer shared with the native GetEnrollData1 call. It holds up to 6918 Int32
        ' values; the largest template (index 17) uses 6917 of them.
        Dim data() As Int32 = New Int32(6917) {}
        ' Byte buffer for the encoded template. 6917 words × 5 bytes = 34585 bytes, which covers
        ' the index-17 case.
        Dim fingerdatainfo() As Byte = New Byte(34585) {}
        Dim gch As System.Runtime.InteropServices.GCHandle
        ' The word array is pinned so its address stays fixed while the native code writes through
        ' pOffset. Every exit path after this point must call gch.Free, or the array stays pinned.
        gch = System.Runtime.InteropServices.GCHandle.Alloc(data, Runtime.InteropServices.GCHandleType.Pinned)
        pOffset = gch.AddrOfPinnedObject()
        Dim ErrCode As Integer
        Dim drLoadEnroll As DataRow
        Dim nMC_No As Int32, nUserID As Int32, nFingerIndex As Int32
        Dim i As Integer
        Dim intPrivate As Integer
        Dim m_nDeviceIndex As Integer
        Dim dwPassword As Integer
        Dim nEnrollNumber As Integer
        Dim strEmpnme As String
        Dim strEmpId As String
        Dim strLastError As String = ""
        Dim strEnrollNumber As String
        Dim intError As Integer

        m_nDeviceIndex = intDevId

        Application.DoEvents()
        ' A result of 0 aborts before anything is read. The matching EnableDevice(index, -1) calls
        ' at the exits restore the device.
        intError = AxSBXPC.EnableDevice(m_nDeviceIndex, 0)
        If intError = 0 Then
            gch.Free()
            Exit Function
        End If

        intError = AxSBXPC.ReadAllUserID(m_nDeviceIndex) 'to read all user ID 
        ' Only -1 counts as success (the value a VB True converts to). Any other result is treated
        ' as a failed read, and the device is re-enabled and disconnected.
        If intError <> -1 Then ' Read Failed
            AxSBXPC.GetLastError(ErrCode)
            AxSBXPC.EnableDevice(m_nDeviceIndex, -1)
            AxSBXPC.Disconnect()
            gch.Free()
            Exit Function
        End If

        'Read All User ID and Fingerprint template and passwords from the device
        Dim dsEmployee As New DataSet
        Using objBackupData As New TORMENEXDevice(m_Variable.G_ConString, 0, strDbType)
            dsEmployee = objBackupData.GetEmpStuForPunchDown("SELECT_USER", strDbType)
        End Using

        Cursor.Current = Cursors.WaitCursor
        Dim flg_start As Boolean = False
        Dim bln_Cancel As Boolean = True
        ' Enumerates users one enrollment at a time. GetAllUserID fills nMC_No (enroll number),
        ' nEnrollNumber, nFingerIndex and intPrivate ByRef, and the loop ends on the first non -1
        ' result, which is also how the end of the list is detected.
        Do
            intError = AxSBXPC.GetAllUserID(m_nDeviceIndex, nMC_No, nEnrollNumber, nFingerIndex, intPrivate, nUserID)
            If intError <> -1 Then
                Exit Do
            End If
            flg_start = True

            ' Enrollment indices of 50 and above are skipped entirely, so they never produce a
            ' row.
            If nFingerIndex < 50 Then
                intError = AxSBXPC.GetEnrollData1(m_nDeviceIndex, nMC_No, nFingerIndex, intPrivate, pOffset.ToInt32, dwPassword)   'to get enroll data
                If intError <> -1 Then 'Read Failed
                    flg_start = False
                    strLastError = "GetEnrollData"
                    AxSBXPC.GetLastError(ErrCode)
                Else

                    ' Looks for an existing row with the same enroll number, device and finger.
                    ' drLoadEnroll is reassigned to a fresh row right after, so the match only
                    ' sets strEnrollNumber in the non-cloud case, and a new row is appended either
                    ' way.
                    For Each drLoadEnroll In dbEnrollTble.Rows

                        If blnCloud = True Then
                            If (drLoadEnroll("Enroll_No") = nMC_No And drLoadEnroll("Device_Id") = strCloudId And drLoadEnroll("Finger_No") = nFingerIndex) Then
                                Exit For
                            End If
                        Else
                            If (drLoadEnroll("Enroll_No") = nMC_No And drLoadEnroll("Device_Id") = nEnrollNumber And drLoadEnroll("Finger_No") = nFingerIndex) Then

                                strEnrollNumber = drLoadEnroll("Enroll_No").ToString

                                Exit For
                            End If
                        End If

                    Next

                    ' The filter stays set on the table's DefaultView until the next assignment.
                    ' ToTable copies the filtered rows, so the first match supplies the name and
                    ' tag_type. With no match both fall back to "NA".
                    dsEmployee.Tables(0).DefaultView.RowFilter = "CardNo='" & nMC_No & "'"

                    If dsEmployee.Tables(0).DefaultView.ToTable.Rows.Count > 0 Then
                        strEmpnme = dsEmployee.Tables(0).DefaultView.ToTable.Rows(0).Item("Employee Name").ToString
                        strEmpId = dsEmployee.Tables(0).DefaultView.ToTable.Rows(0).Item("tag_type").ToString
                    Else
                        strEmpnme = "NA"
                        strEmpId = "NA"
                    End If

                    drLoadEnroll = dbEnrollTble.NewRow
                    If blnCloud = True Then
                        drLoadEnroll("Device_Id") = strCloudId
                    Else
                        drLoadEnroll("Device_Id") = nEnrollNumber
                    End If

                    drLoadEnroll("Enroll_No") = nMC_No
                    drLoadEnroll("Emp_Name") = strEmpnme
                    drLoadEnroll("Finger_No") = nFingerIndex
                    drLoadEnroll("Privilige") = intPrivate
                    drLoadEnroll("tag_type") = strEmpId
                    ' Indices 10, 11 and 15 store the device password and no template. Index 17
                    ' stores the long 6917-word template. All other indices below 50 store the
                    ' 354-word template, with Password set to 0.
                    If nFingerIndex = 10 Then
                        drLoadEnroll("Password") = dwPassword       'passward
                    ElseIf nFingerIndex = 15 Then
                        drLoadEnroll("Password") = dwPassword       'passward
                    ElseIf nFingerIndex = 11 Then
                        drLoadEnroll("Password") = dwPassword       'passward
                    Else
                        If nFingerIndex = 17 Then
                            drLoadEnroll("Password") = 0      'passward

                            ' Each word becomes five bytes: a sign byte (1 for non-negative, 0 for
                            ' negative), then the absolute value's four bytes, most significant
                            ' first. Example: -300 gives 0, 0, 0, 1, 44, because 300 = 1 × 256 +
                            ' 44. Restore_Employee reverses this.
                            For i = 0 To 6916
                                fingerdatainfo(i * 5) = 1
                                If (data(i) < 0) Then
                                    fingerdatainfo(i * 5) = 0
                                    ' The buffer entry is overwritten with its absolute value, so
                                    ' data no longer holds the device's signed words after
                                    ' encoding.
                                    data(i) = System.Math.Abs(data(i))
                                End If
                                fingerdatainfo(i * 5 + 1) = CInt(data(i) \ &H10000 \ &H100)
                                fingerdatainfo(i * 5 + 2) = CInt(data(i) \ &H10000 Mod &H100)
                                fingerdatainfo(i * 5 + 3) = CInt(data(i) \ &H100 Mod &H100)
                                fingerdatainfo(i * 5 + 4) = CInt(data(i) Mod &H100)
                            Next
                            ' The row gets a copy of exactly 34585 bytes, so later reuse of
                            ' fingerdatainfo for the next user does not change this row's FP_Data.
                            Dim ByteFingerData() As Byte = New Byte(34584) {}
                            For i = 0 To 34584
                                ByteFingerData(i) = fingerdatainfo(i)
                            Next
                            drLoadEnroll("FP_Data") = ByteFingerData        'Finger Data
                            ' Only the date part is stored; the time of day is zero.
                            drLoadEnroll("Backup_Date") = New DateTime(DateTime.Today.Year, DateTime.Today.Month, DateTime.Today.Day)
                        Else
                            drLoadEnroll("Password") = 0      'passward
                            ' The short template is 354 words, which encodes to 354 × 5 = 1770
                            ' bytes (indices 0 to 1769) copied into the row.
                            For i = 0 To 353
                                fingerdatainfo(i * 5) = 1
                                If (data(i) < 0) Then
                                    fingerdatainfo(i * 5) = 0
                                    data(i) = System.Math.Abs(data(i))
                                End If
                                fingerdatainfo(i * 5 + 1) = CInt(data(i) \ &H10000 \ &H100)
                                fingerdatainfo(i * 5 + 2) = CInt(data(i) \ &H10000 Mod &H100)
                                fingerdatainfo(i * 5 + 3) = CInt(data(i) \ &H100 Mod &H100)
                                fingerdatainfo(i * 5 + 4) = CInt(data(i) Mod &H100)
                            Next


                            Dim ByteFingerData() As Byte = New Byte(1769) {}
                            For i = 0 To 1769
                                ByteFingerData(i) = fingerdatainfo(i)
                            Next
                            drLoadEnroll("FP_Data") = ByteFingerData        'Finger Data
                            drLoadEnroll("Backup_Date") = New DateTime(DateTime.Today.Year, DateTime.Today.Month, DateTime.Today.Day)
                        End If
                    End If

                    dbEnrollTble.Rows.Add(drLoadEnroll)
                    ' AcceptChanges marks each appended row as Unchanged. A caller that saves
                    ' through a DataAdapter will not see these rows as inserts.
                    dbEnrollTble.AcceptChanges()
                End If
                ' Lets the UI repaint between users, since the whole scan runs on the calling
                ' thread.
                Application.DoEvents()
            End If
        Loop

        ' The pinned handle is released only after the last GetEnrollData1 call, because the
        ' native side writes into data through pOffset.
        gch.Free()

        bln_Cancel = False

        Cursor.Current = Cursors.Default

        Application.DoEvents()

        AxSBXPC.EnableDevice(m_nDeviceIndex, -1)
        AxSBXPC.Disconnect()
        Return dbEnrollTble

    End Function

    ''' <summary>
    ''' Same scan as Backup_Employee, but only 354-word templates are encoded. There is no
    ''' index 17 case and no tag_type, and names come from GetDeviceEmployee.
    ''' </summary>
    Public Function Backup_Employee_FaceFinger(ByVal AxSBXPC As AxSBXPCLib.AxSBXPC, ByVal dbEnrollTble As DataTable, ByVal intDevId As Integer, Optional ByVal strCloudId As String = "", Optional ByVal blnCloud As Boolean = False, Optional ByVal strDbType As String = "SQL") As DataTable
        ' On Error Resume Next applies here too. The two early exits return Nothing without
        ' freeing gch, so the word array stays pinned on those paths.
        On Error Resume Next
        Dim pOffset As IntPtr
        ' The word buffer takes up to 6917 words, as in Backup_Employee; 1771 bytes cover 354 × 5 =
        ' 1770 encoded bytes.
        Dim data() As Int32 = New Int32(6917) {}
        Dim fingerdatainfo() As Byte = New Byte(1770) {}

        Dim flg_start As Boolean = False
        Dim bln_Cancel As Boolean = True

        Dim gch As System.Runtime.InteropServices.GCHandle
        gch = System.Runtime.InteropServices.GCHandle.Alloc(data, Runtime.InteropServices.GCHandleType.Pinned)
        pOffset = gch.AddrOfPinnedObject()
        Dim ErrCode As Integer
        Dim drLoadEnroll As DataRow
        Dim nMC_No As Int32, nUserID As Int32, nFingerIndex As Int32
        Dim i As Integer
        Dim intPrivate As Integer
        Dim m_nDeviceIndex As Integer
        Dim dwPassword As Integer
        Dim nEnrollNumber As Integer
        Dim strEmpnme As String
        Dim strLastError As String = ""
        Dim strEnrollNumber As String
        Dim intError As Integer

        m_nDeviceIndex = intDevId

        Application.DoEvents()
        intError = AxSBXPC.EnableDevice(m_nDeviceIndex, 0)
        If intError = 0 Then Exit Function

        intError = AxSBXPC.ReadAllUserID(m_nDeviceIndex) 'to read all user ID 
        If intError <> -1 Then ' Read Failed
            AxSBXPC.GetLastError(ErrCode)
            AxSBXPC.EnableDevice(m_nDeviceIndex, -1)
            AxSBXPC.Disconnect()
            Exit Function
        End If

        'Read All User ID and Fingerprint template and passwords from the device
        Dim dsEmployee As New DataSet
        Using objBackupData As New TORMENEXDevice(m_Variable.G_ConString, 0, strDbType)
            ' Names come from a separate employee query; only the "Employee Name" column of the
            ' first CardNo match is used.
            dsEmployee = objBackupData.GetDeviceEmployee(strDbType)
        End Using

        Cursor.Current = Cursors.WaitCursor

        Do
            intError = AxSBXPC.GetAllUserID(m_nDeviceIndex, nMC_No, nEnrollNumber, nFingerIndex, intPrivate, nUserID)
            If intError <> -1 Then
                Exit Do
            End If
            flg_start = True

            If nFingerIndex < 50 Then
                intError = AxSBXPC.GetEnrollData1(m_nDeviceIndex, nMC_No, nFingerIndex, intPrivate, pOffset.ToInt32, dwPassword)   'to get enroll data
                If intError <> -1 Then 'Read Failed
                    flg_start = False
                    strLastError = "GetEnrollData"
                    AxSBXPC.GetLastError(ErrCode)
                Else

                    For Each drLoadEnroll In dbEnrollTble.Rows

                        If blnCloud = True Then
                            If (drLoadEnroll("Enroll_No") = nMC_No And drLoadEnroll("Device_Id") = strCloudId And drLoadEnroll("Finger_No") = nFingerIndex) Then
                                Exit For
                            End If
                        Else
                            If (drLoadEnroll("Enroll_No") = nMC_No And drLoadEnroll("Device_Id") = nEnrollNumber And drLoadEnroll("Finger_No") = nFingerIndex) Then

                                strEnrollNumber = drLoadEnroll("Enroll_No").ToString

                                Exit For
                            End If

                        End If

                    Next

                    dsEmployee.Tables(0).DefaultView.RowFilter = "CardNo='" & nMC_No & "'"

                    If dsEmployee.Tables(0).DefaultView.ToTable.Rows.Count > 0 Then
                        strEmpnme = dsEmployee.Tables(0).DefaultView.ToTable.Rows(0).Item("Employee Name").ToString
                    Else
                        strEmpnme = "NA"
                    End If

                    drLoadEnroll = dbEnrollTble.NewRow
                    If blnCloud = True Then
                        drLoadEnroll("Device_Id") = strCloudId
                    Else
                        drLoadEnroll("Device_Id") = nEnrollNumber
                    End If
                    drLoadEnroll("Enroll_No") = nMC_No
                    drLoadEnroll("Emp_Name") = strEmpnme
                    drLoadEnroll("Finger_No") = nFingerIndex
                    drLoadEnroll("Privilige") = intPrivate
                    ' Only indices 10 and 11 store the password. Every other index below 50,
                    ' including 15 and 17, is encoded as a 354-word template into 1770 bytes.
                    If nFingerIndex = 10 Then
                        drLoadEnroll("Password") = dwPassword       'passward
                    ElseIf nFingerIndex = 11 Then
                        drLoadEnroll("Password") = dwPassword       'passward
                    Else
                        drLoadEnroll("Password") = 0      'passward
                        ' Same five-byte sign-and-magnitude layout as Backup_Employee, so
                        ' Restore_Employee can decode these rows with its short-template branch.
                        For i = 0 To 353
                            fingerdatainfo(i * 5) = 1
                            If (data(i) < 0) Then
                                fingerdatainfo(i * 5) = 0
                                data(i) = System.Math.Abs(data(i))
                            End If
                            fingerdatainfo(i * 5 + 1) = CInt(data(i) \ &H10000 \ &H100)
                            fingerdatainfo(i * 5 + 2) = CInt(data(i) \ &H10000 Mod &H100)
                            fingerdatainfo(i * 5 + 3) = CInt(data(i) \ &H100 Mod &H100)
                            fingerdatainfo(i * 5 + 4) = CInt(data(i) Mod &H100)
                        Next
                        Dim ByteFingerData() As Byte = New Byte(1769) {}
                        For i = 0 To 1769
                            ByteFingerData(i) = fingerdatainfo(i)
                        Next
                        drLoadEnroll("FP_Data") = ByteFingerData        'Finger Data
                        drLoadEnroll("Backup_Date") = New DateTime(DateTime.Today.Year, DateTime.Today.Month, DateTime.Today.Day)

                    End If
                    dbEnrollTble.Rows.Add(drLoadEnroll)
                    dbEnrollTble.AcceptChanges()
                End If
                Application.DoEvents()
            End If
        Loop

        gch.Free()

        bln_Cancel = False

        Cursor.Current = Cursors.Default

        Application.DoEvents()

        AxSBXPC.EnableDevice(m_nDeviceIndex, -1)
        AxSBXPC.Disconnect()
        Return dbEnrollTble

    End Function

    ''' <summary>
    ''' Uploads each row of dbEnrollTble to an AxSBXPC device with SetEnrollData1. Every row the
    ''' device rejects is copied into Dt_Emp_Failed, which is returned. On Error Resume Next keeps
    ''' going after a failing statement. A zero result from EnableDevice exits early and returns
    ''' Nothing. The device is re-enabled at the end but not disconnected.
    ''' </summary>
    Public Function Restore_Employee(ByVal AxSBXPC As AxSBXPCLib.AxSBXPC, ByVal intDevId As Int32, ByVal dbEnrollTble As DataTable, ByVal Dt_Emp_Failed As DataTable, Optional ByVal blnCloud As Boolean = False) As DataTable
        On Error Resume Next
        Dim drLoadEnroll As DataRow
        Dim data() As Int32 = New Int32(6917) {}
        Dim fingerdatainfo() As Byte = New Byte(34585) {}
        Dim gch As System.Runtime.InteropServices.GCHandle
        Dim m_nDeviceIndex As Integer
        Dim i As Integer
        Dim dwPassword As Integer
        Dim intError As Integer
        Dim strLastError As String
        Dim blnCancel As Boolean
        m_nDeviceIndex = intDevId

        Application.DoEvents()

        intError = AxSBXPC.EnableDevice(m_nDeviceIndex, 0)
        If intError = 0 Then
            Exit Function
        End If
        blnCancel = False
        Dim blnError As Boolean = True
        Cursor.Current = Cursors.WaitCursor
        Dim deviceid As Integer
        Dim nMC_No As Integer
        Dim fingerno As Integer
        Dim p_nPrivilege As Integer

        Dim intCount As Integer = 0
        If dbEnrollTble.Rows.Count <> 0 Then
            For Each drLoadEnroll In dbEnrollTble.Rows
                If blnCloud = True Then
                    ' In cloud mode every row is written under this device index rather than the
                    ' row's own Device_Id.
                    deviceid = m_nDeviceIndex
                Else
                    deviceid = Convert.ToInt32(drLoadEnroll("Device_Id"))
                End If
                nMC_No = Convert.ToInt32(drLoadEnroll("Enroll_No"))
                fingerno = Convert.ToInt32(drLoadEnroll("Finger_No"))
                p_nPrivilege = Convert.ToInt32(drLoadEnroll("Privilige"))
                dwPassword = Convert.ToInt32(drLoadEnroll("Password"))

                intCount = intCount + 1
                ' Finger 17 rows are decoded as 6917 words and indices below 10 as 354 words.
                ' Indices 10, 11 and 15 carry a password instead of template bytes, so no decode
                ' is done for them.
                If (fingerno = 17) Then

                    fingerdatainfo = DirectCast(drLoadEnroll("FP_Data"), [Byte]())
                    For i = 0 To 6916
                        ' Rebuilds each word from bytes 1 to 4 most significant first, then
                        ' negates it when the sign byte is 0. Example: bytes 0, 0, 0, 1, 44 give 1
                        ' × 256 + 44 = 300, then -300.
                        data(i) = fingerdatainfo(i * 5 + 1)
                        data(i) = data(i) * &H100 + fingerdatainfo(i * 5 + 2)
                        data(i) = data(i) * &H100 + fingerdatainfo(i * 5 + 3)
                        data(i) = data(i) * &H100 + fingerdatainfo(i * 5 + 4)
                        If fingerdatainfo(i * 5) = 0 Then
                            data(i) = -data(i)
                        End If
                    Next i

                ElseIf fingerno < 10 Then
                    fingerdatainfo = DirectCast(drLoadEnroll("FP_Data"), [Byte]())
                    For i = 0 To 353
                        data(i) = fingerdatainfo(i * 5 + 1)
                        data(i) = data(i) * &H100 + fingerdatainfo(i * 5 + 2)
                        data(i) = data(i) * &H100 + fingerdatainfo(i * 5 + 3)
                        data(i) = data(i) * &H100 + fingerdatainfo(i * 5 + 4)
                        If fingerdatainfo(i * 5) = 0 Then
                            data(i) = -data(i)
                        End If
                    Next i
                End If
                ' The array is pinned only for the duration of SetEnrollData1 and released
                ' straight after, so each row gets its own short-lived handle.
                gch = System.Runtime.InteropServices.GCHandle.Alloc(data, Runtime.InteropServices.GCHandleType.Pinned)
                Dim pOffset As IntPtr = gch.AddrOfPinnedObject()

                intError = AxSBXPC.SetEnrollData1(m_nDeviceIndex, nMC_No, fingerno, p_nPrivilege, pOffset.ToInt32, dwPassword)
                gch.Free()
                'To upload the restored data into Device              
                If (intError <> -1) Then  'To upload the given data in device 
                    blnCancel = False
                    strLastError = "SetEnrollData"
                    Dim objItems As Object = drLoadEnroll.ItemArray
                    Dim drNewRow As DataRow = Dt_Emp_Failed.NewRow()
                    drNewRow.ItemArray = objItems
                    Dt_Emp_Failed.Rows.Add(drNewRow)
                    Dt_Emp_Failed.AcceptChanges()

                End If
                Application.DoEvents()


            Next
        End If

        Cursor.Current = Cursors.Default
        blnError = False
        Application.DoEvents()

        AxSBXPC.EnableDevice(m_nDeviceIndex, -1)
        Return Dt_Emp_Failed
    End Function

    ''' <summary>
    ''' Lists the users on an AxSBXPC device as rows of Ds_Permission for the grid, joining device
    ''' records to dsEnrolls by card number. A failed template read asks the user whether to
    ''' continue: Yes and No both go on to the next user, and Cancel re-enables and disconnects the
    ''' device and returns Nothing.
    ''' </summary>
    Public Function Get_permission(ByVal AxSBXPC As AxSBXPCLib.AxSBXPC, ByVal dgvDisp As CustomGridView.CustomGridView.CustomGridView, ByVal dsEnrolls As DataSet, ByVal Ds_Permission As DataSet, ByVal intDevId As Int32, Optional ByVal strCloudId As String = "", Optional ByVal blnCloud As Boolean = False) As DataSet
        On Error Resume Next
        Dim pOffset As IntPtr
        Dim data() As Int32 = New Int32(6917) {}
        Dim ByteFingerData() As Byte = New Byte(34585) {}
        Dim gch As System.Runtime.InteropServices.GCHandle
        Dim m_nDeviceIndex As Integer
        Dim nEnrollNumber As Integer, fingerindex As Integer
        Dim privilege As Integer, dwPassword As Integer, nDeviceID As Integer, intError As Integer
        Dim strLastError As String = ""
        Dim blnCancel As Boolean

        Dim nuser As Integer
        Dim admin_type As Integer
        Dim intDeviceId As Integer
        Dim dr_Permission As DataRow
        Dim dr_Permissions As DataRow
        Dim Location As String
        Dim Device_Admin As String
        Dim Name As String
        Dim empcode As String
        Dim empid As Integer

        gch = System.Runtime.InteropServices.GCHandle.Alloc(data, Runtime.InteropServices.GCHandleType.Pinned)
        pOffset = gch.AddrOfPinnedObject()

        m_nDeviceIndex = intDevId

        Application.DoEvents()
        intError = AxSBXPC.EnableDevice(m_nDeviceIndex, 0)
        If intError = 0 Then
            gch.Free()
            Exit Function
        End If

        intError = AxSBXPC.ReadAllUserID(m_nDeviceIndex) 'to read all user ID 
        If intError <> -1 Then ' Read Failed
            AxSBXPC.GetLastError(nuser)
            AxSBXPC.EnableDevice(m_nDeviceIndex, -1)
            AxSBXPC.Disconnect()
            gch.Free()
            Exit Function
        End If


        Cursor.Current = Cursors.WaitCursor

        Dim flg_start As Boolean = False
        blnCancel = True
        Do
            intError = AxSBXPC.GetAllUserID(m_nDeviceIndex, nDeviceID, nEnrollNumber, fingerindex, privilege, admin_type)
            If intError <> -1 Then
                Exit Do
            End If
            flg_start = True

            ' GetEnrollData1 is called even though the template is not kept, because its result
            ' decides whether the user gets a row. A new row is created before that check but only
            ' added on success.
            If fingerindex < 50 Then

                intError = AxSBXPC.GetEnrollData1(m_nDeviceIndex, nDeviceID, fingerindex, privilege, pOffset.ToInt32, dwPassword)   'to get enroll data
                dr_Permissions = Ds_Permission.Tables(0).NewRow

                If intError <> -1 Then 'Read Failed
                    flg_start = False
                    strLastError = "GetEnrollData"
                    AxSBXPC.GetLastError(nuser)

                    intError = MsgBox(ErrorPrint(nuser) & ": Continue ?", vbYesNoCancel, "GetEnrollData")
                    If intError = vbYes Then ' begin to select continue or exit
                    ElseIf intError = vbNo Then
                    Else
                        AxSBXPC.EnableDevice(m_nDeviceIndex, -1)
                        AxSBXPC.Disconnect()
                        blnCancel = False
                        gch.Free()
                        Exit Function
                    End If
                Else

                    ' The loop only stops at a matching row and leaves dr_Permission unused
                    ' afterwards, so it has no effect on the row being built.
                    For Each dr_Permission In Ds_Permission.Tables(0).Rows

                        If (dr_Permission("card_no") = nDeviceID And m_nDeviceIndex = nEnrollNumber) Then
                            Exit For
                        End If

                    Next

                    ' This filter is left set on the caller's dsEnrolls DefaultView after the
                    ' method returns. Anyone reading that view afterwards sees only the last card
                    ' number filtered.
                    dsEnrolls.Tables(0).DefaultView.RowFilter = "CardNo='" & nDeviceID & "'"
                    If dsEnrolls.Tables(0).DefaultView.ToTable.Rows.Count > 0 Then
                        empid = dsEnrolls.Tables(0).DefaultView.ToTable.Rows(0).Item("employee_id")
                        empcode = dsEnrolls.Tables(0).DefaultView.ToTable.Rows(0).Item("Employee Code").ToString
                        intDeviceId = dsEnrolls.Tables(0).DefaultView.ToTable.Rows(0).Item("CardNo").ToString()
                        Name = dsEnrolls.Tables(0).DefaultView.ToTable.Rows(0).Item("Employee Name").ToString
                        Device_Admin = dsEnrolls.Tables(0).DefaultView.ToTable.Rows(0).Item("dev_admin").ToString()
                        Location = dsEnrolls.Tables(0).DefaultView.ToTable.Rows(0).Item("Branch").ToString()
                    Else
                        empid = 0
                        empcode = "0"
                        intDeviceId = nDeviceID
                        Name = "NA"
                        Location = Nothing
                        Device_Admin = Nothing

                    End If

                    dr_Permissions("chk") = 0
                    dr_Permissions("Employee_Code") = empcode
                    dr_Permissions("Name") = Name
                    dr_Permissions("card_no") = nDeviceID
                    dr_Permissions("Location") = Location
                    ' A non-zero device privilege always shows "ADMIN". Otherwise the value comes
                    ' from the database's dev_admin column, and it is Nothing when the card has no
                    ' database match.
                    If (privilege > 0) Then
                        dr_Permissions("dev_admin") = "ADMIN"
                    Else
                        dr_Permissions("dev_admin") = Device_Admin
                    End If

                    ' One row is added per enrollment, so a user with several fingers or a
                    ' password appears several times.
                    Ds_Permission.Tables(0).Rows.Add(dr_Permissions)
                    dgvDisp.Refresh()

                End If
                Application.DoEvents()
            End If
        Loop

        gch.Free()

        blnCancel = False
        Cursor.Current = Cursors.Default
        Application.DoEvents()
        AxSBXPC.EnableDevice(m_nDeviceIndex, -1)
        AxSBXPC.Disconnect()
        Return Ds_Permission


    End Function

    'HSeries
    Public Function Connect_HSeries(ByVal lngDeviceCode As Long, ByVal strIpAddress As String, ByVal strCommunicationType As String, ByVal intPortNum As Integer, ByVal intPassword As UInt32, ByVal intCommPort As Integer, ByVal intbaudRate As Integer, ByVal strBrandNm As String) As Boolean
        Try
            Dim port, a As Int32
            Dim nType As Int32
            Dim flg As Boolean = True
            Dim strIP As String
            Dim infoPtr As IntPtr
            Dim maxBuffLen As Integer
            port = 1
            nType = 2
            Dim strCommType As String = strCommunicationType.ToUpper()
            Select Case strCommType
                Case ("USB")
                    Dim strPort As String = "Finger Module USB Device"
                    ' USB opens by a fixed device-name string. Only result 0 returns True.
                    a = H_Bio.CmdOpenDeviceByUsb(strPort, lngDeviceCode, intPassword, 0)
                    Select Case a
                        Case 0
                            Return True

                        Case 1
                            Return False
                    End Select

                Case ("NETWORK")

                    ' The network path fills the shared H_Bio.devInfoArray structure (TCP flag,
                    ' port, four-byte IP), copies it into unmanaged memory and passes the pointer
                    ' with connection type 2. A successful open must also pass CmdTestConn2Device
                    ' before True is returned.
                    maxBuffLen = Marshal.SizeOf(H_Bio.devInfoArray)
                    Try
                        H_Bio.devInfoArray.IsTCP = 1
                        H_Bio.devInfoArray.port = intPortNum
                        H_Bio.devInfoArray.IpAddr = New Byte(3) {}
                        a = H_Bio.pubIPAddrToByteArray(strIpAddress, H_Bio.devInfoArray.IpAddr)
                        strIP = strIpAddress
                        infoPtr = Marshal.AllocHGlobal(Marshal.SizeOf(H_Bio.devInfoArray))
                        Marshal.StructureToPtr(H_Bio.devInfoArray, infoPtr, False)
                        a = H_Bio.CmdOpenDevice(nType, infoPtr, lngDeviceCode, intPassword, 0)

                        If a = 0 Then

                            a = H_Bio.CmdTestConn2Device()
                            If a = 0 Then
                                Return True
                            Else
                                Return False
                            End If
                        Else
                            Return False
                        End If
                    Finally
                        ' The unmanaged copy is freed on every exit from the network branch,
                        ' including the Return statements inside the Try.
                        Marshal.FreeHGlobal(infoPtr)
                    End Try
                Case ("COMM PORT")
                    Dim flagSerial As Boolean = H_Bio.OpenCom(intCommPort, lngDeviceCode, intbaudRate)
                    If flagSerial = False Then
                        Return False
                    ElseIf flagSerial = flg Then
                        Return True
                    End If
            End Select

        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Connects, sends the local clock to the device and closes the connection. nRet = (nRet = 0)
    ''' stores True as -1 or False as 0 in the Integer, and the Return converts that back to
    ''' Boolean. Example: a device result of 0 gives -1 and so True.
    ''' </summary>
    Public Function SetTime_Hseries(ByVal lngDeviceCode As Long, ByVal strIpAddress As String, ByVal strCommunicationType As String, ByVal intPortNum As Integer, ByVal intPassword As UInt32, ByVal intCommPort As Integer, ByVal intbaudRate As Integer, ByVal strBrandNm As String) As Boolean
        Dim nDay, nMonth, nHour, nMin As Byte
        Dim nSec, wDayOfWeek As Byte
        Dim nYear As Integer
        Dim dDateTime As DateTime = Now
        Application.DoEvents()

        Dim nRet As Integer
        If Connect_HSeries(lngDeviceCode, strIpAddress, strCommunicationType, intPortNum, intPassword, intCommPort, intbaudRate, strBrandNm) Then
            nYear = dDateTime.Year
            nMonth = CByte(dDateTime.Month)
            nDay = CByte(dDateTime.Day)
            nHour = CByte(dDateTime.Hour)
            nMin = CByte(dDateTime.Minute)
            nSec = CByte(dDateTime.Second)
            ' DayOfWeek counts from Sunday = 0, and that value is sent as-is.
            wDayOfWeek = CByte(dDateTime.DayOfWeek)
            nRet = H_Bio.CmdSetDeviceTime(nYear, nMonth, nDay, wDayOfWeek, nHour, nMin, nSec)
            H_Bio.CloseCom()
            nRet = (nRet = 0)
        Else
            nRet = False
        End If
        Application.DoEvents()
        Return nRet
    End Function

    ''' <summary>
    ''' Returns the attendance-log count read just before clearing. It returns 0 if the clear fails
    ''' or the connection cannot be opened, so a caller cannot tell an empty log from a failure.
    ''' </summary>
    Public Function EmptyLog_Hseries(ByVal lngDeviceCode As Long, ByVal strIpAddress As String, ByVal strCommunicationType As String, ByVal intPortNum As Integer, ByVal intPassword As UInt32, ByVal intCommPort As Integer, ByVal intbaudRate As Integer, ByVal strBrandNm As String) As Double
        Application.DoEvents()
        Dim dblLogCount As Double
        If Connect_HSeries(lngDeviceCode, strIpAddress, strCommunicationType, intPortNum, intPassword, intCommPort, intbaudRate, strBrandNm) Then
            dblLogCount = LogCount_Hseries()
            Dim i As Int32 = H_Bio.CmdClearAllDailyEntry()
            If i <> 0 Then
                dblLogCount = 0
            End If
            H_Bio.CloseCom()
        End If
        Application.DoEvents()
        Return dblLogCount
    End Function

    ''' <summary>
    ''' Reads the attendance-log count through CmdGetSystemInfo on the connection the caller already
    ''' opened. The fixed-length arrays in the structure are sized first, since the native call
    ''' fills them. It returns 0 when the call result is non-zero.
    ''' </summary>
    Public Function LogCount_Hseries() As Double
        Dim tLogData As H_Bio.SySystemInfo
        ' ReDim takes the upper bound, so these arrays hold 13, 16, 8, 16 and 24 bytes.
        ReDim tLogData.cSerialNum(12)
        ReDim tLogData.cManuName(15)
        ReDim tLogData.cDevName(7)
        ReDim tLogData.cAlgVer(15)
        ReDim tLogData.cFirmwareVer(23)
        Application.DoEvents()
        Dim dblLogCount As Double
        Dim lngLogCount As Long
        Dim objEncoding As Encoding
        dblLogCount = 66
        objEncoding = Encoding.GetEncoding(20936)
        Try
            dblLogCount = H_Bio.CmdGetSystemInfo(tLogData)
        Finally

        End Try
        If dblLogCount = 0 Then
            ' The count is formatted right-aligned in six characters and parsed back, which leaves
            ' the number unchanged. Example: 42 becomes "    42" and then 42.
            lngLogCount = CLng(Convert.ToDouble(String.Format("{0, 6:D}", tLogData.wAttLogCnt)))
        Else
            lngLogCount = 0
        End If
        Return lngLogCount
    End Function

    ''' <summary>
    ''' Reads every user from an H_Bio device into dbEnrollTble. Each user produces up to seven
    ''' rows: Finger_No 11 for a card (card ID in Password), 10 for a password, and 0 to 4 for each
    ''' occupied fingerprint slot. The table is returned even when the connect fails.
    ''' </summary>
    Public Function Backup_Hseries(ByVal dbEnrollTble As DataTable, ByVal lngDeviceCode As Long, ByVal strIpAddress As String, ByVal strCommunicationType As String, ByVal intPortNum As Integer, ByVal intPassword As UInt32, ByVal intCommPort As Integer, ByVal intbaudRate As Integer, ByVal strBrandNm As String, Optional ByVal strDbType As String = "SQL") As DataTable
        Dim ret As Integer = 0
        Dim nCount As UInt16 = 0 'nCount = Number of fingerprints or users
        Dim FPdata As H_Bio.SyFingerTemplate = New H_Bio.SyFingerTemplate
        Dim EnrollNo As UShort
        Dim findrows() As DataRow = Nothing
        System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
        Application.DoEvents()

        Dim drLoadEnroll As DataRow
        Dim dsEmployee As New DataSet

        Using objBackupData As New TORMENEXDevice(m_Variable.G_ConString, 0, strDbType)
            dsEmployee = objBackupData.GetDeviceEmployee(strDbType)
        End Using

        If Connect_HSeries(lngDeviceCode, strIpAddress, strCommunicationType, intPortNum, intPassword, intCommPort, intbaudRate, strBrandNm) Then


            ret = H_Bio.CmdGetCount(nCount)

            If nCount > 0 And ret = 0 Then
                ' The array holds nCount + 1 entries, all zeroed, and CmdGetAllValidUserID fills
                ' from its first element. The extra trailing zero lets the loop below stop at
                ' EnrollNo = 0.
                Dim enrollnumlist(nCount) As UInt16
                Array.Clear(enrollnumlist, 0, enrollnumlist.Length)
                ret = H_Bio.CmdGetAllValidUserID(enrollnumlist(0), nCount)

                Dim userinfo As New H_Bio.SyUserInfoExt
                Dim rowcount As Integer = 1
                For j As Integer = 0 To nCount
                    ' The list is UInt16, so the >= 0 branch always applies and EnrollNo takes the
                    ' value directly.
                    If enrollnumlist(j) >= 0 Then
                        EnrollNo = enrollnumlist(j)
                    ElseIf enrollnumlist(j) < 0 Then
                        EnrollNo = 65536 + enrollnumlist(j)
                    End If

                    ' Only ids 1 to 65534 are fetched. A failed CmdGetUserInfo skips the user
                    ' without any row.
                    If EnrollNo < 65535 And EnrollNo > 0 Then
                        ret = H_Bio.CmdGetUserInfo(userinfo, EnrollNo)
                        If ret <> 0 Then Continue For

                        'Backup Card No                                   
                        If userinfo.dwCardID <> 0 Then
                            dsEmployee.Tables(0).DefaultView.RowFilter = "CardNo='" & EnrollNo & "'"
                            Dim strEmpnme As String
                            If dsEmployee.Tables(0).DefaultView.ToTable.Rows.Count > 0 Then
                                strEmpnme = dsEmployee.Tables(0).DefaultView.ToTable.Rows(0).Item("Employee Name").ToString
                            Else
                                strEmpnme = "NA"
                            End If


                            drLoadEnroll = dbEnrollTble.NewRow
                            drLoadEnroll("Device_Id") = lngDeviceCode
                            drLoadEnroll("Enroll_No") = EnrollNo
                            drLoadEnroll("Finger_No") = 11
                            drLoadEnroll("Privilige") = userinfo.sUserInfo.sUserType
                            drLoadEnroll("Password") = userinfo.dwCardID
                            drLoadEnroll("FP_Data") = FPdata.data        'Finger Data

                            drLoadEnroll("Backup_Date") = New DateTime(DateTime.Today.Year, DateTime.Today.Month, DateTime.Today.Day)
                            dbEnrollTble.Rows.Add(drLoadEnroll)
                            dbEnrollTble.AcceptChanges()
                        End If

                        'Backup Password
                        If userinfo.dwPws <> 0 Then


                            dsEmployee.Tables(0).DefaultView.RowFilter = "CardNo='" & EnrollNo & "'"
                            Dim strEmpnme As String
                            If dsEmployee.Tables(0).DefaultView.ToTable.Rows.Count > 0 Then
                                strEmpnme = dsEmployee.Tables(0).DefaultView.ToTable.Rows(0).Item("Employee Name").ToString
                            Else
                                strEmpnme = "NA"
                            End If

                            drLoadEnroll = dbEnrollTble.NewRow
                            drLoadEnroll("Device_Id") = lngDeviceCode
                            drLoadEnroll("Enroll_No") = EnrollNo
                            drLoadEnroll("Finger_No") = 10
                            drLoadEnroll("Privilige") = userinfo.sUserInfo.sUserType
                            drLoadEnroll("Password") = userinfo.dwPws
                            drLoadEnroll("FP_Data") = FPdata.data        'Finger Data

                            drLoadEnroll("Backup_Date") = New DateTime(DateTime.Today.Year, DateTime.Today.Month, DateTime.Today.Day)
                            dbEnrollTble.Rows.Add(drLoadEnroll)
                            dbEnrollTble.AcceptChanges()
                        End If

                        'Backup Finger Data
                        For finger_index As Integer = 0 To 4
                            If userinfo.sUserInfo.MbIndex(finger_index) > 0 Then
                                ' The device numbers fingerprint slots from 1, while the row
                                ' stores the 0-based slot in Finger_No. Restore_Hseries later
                                ' uploads templates with its own 1-based counter.
                                ret = H_Bio.CmdGetUserFingerPrint(FPdata, EnrollNo, CUShort(finger_index + 1))


                                dsEmployee.Tables(0).DefaultView.RowFilter = "CardNo='" & EnrollNo & "'"
                                Dim strEmpnme As String
                                If dsEmployee.Tables(0).DefaultView.ToTable.Rows.Count > 0 Then
                                    strEmpnme = dsEmployee.Tables(0).DefaultView.ToTable.Rows(0).Item("Employee Name").ToString
                                Else
                                    strEmpnme = "NA"
                                End If

                                drLoadEnroll = dbEnrollTble.NewRow
                                drLoadEnroll("Device_Id") = lngDeviceCode
                                drLoadEnroll("Enroll_No") = EnrollNo
                                drLoadEnroll("Finger_No") = finger_index
                                drLoadEnroll("Privilige") = userinfo.sUserInfo.sUserType
                                drLoadEnroll("Password") = 0
                                drLoadEnroll("FP_Data") = FPdata.data        'Finger Data

                                drLoadEnroll("Backup_Date") = New DateTime(DateTime.Today.Year, DateTime.Today.Month, DateTime.Today.Day)
                                dbEnrollTble.Rows.Add(drLoadEnroll)
                                dbEnrollTble.AcceptChanges()
                            End If
                        Next
                        rowcount += 1
                    End If

                    ' The first zero id ends the scan, and the trailing zeroed slot guarantees
                    ' this on the last pass.
                    If EnrollNo = 0 Then Exit For
                    Application.DoEvents()
                Next
            End If
        End If
        System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
        H_Bio.CloseCom()
        Return dbEnrollTble
    End Function

    ''' <summary>
    ''' Groups consecutive rows of dbEnrollTble by Enroll_No and writes each group to an H_Bio
    ''' device as one user. Rows must be sorted or grouped by enroll number, because a repeat that
    ''' is not adjacent becomes a separate upload. An empty table throws at Rows(0); the Catch
    ''' closes the connection, shows the message and returns Dt_Emp_Failed.
    ''' </summary>
    Public Function Restore_Hseries(ByVal lngDeviceCode As Long, ByVal strIpAddress As String, ByVal strCommunicationType As String, ByVal intPortNum As Integer, ByVal intPassword As UInteger, ByVal intCommPort As Integer, ByVal intbaudRate As Integer, ByVal strBrandNm As String, ByVal dbEnrollTble As DataTable, ByVal Dt_Emp_Failed As DataTable) As DataTable
        Try
            Dim ret As Int32 = 0
            Dim intCnt As Int32 = 0
            Dim PasswordVerifyMode As Byte = 0
            Dim getfingerfromsql As New List(Of String)
            Dim i As Int32
            Dim delstrfingerdata As String = ""
            Dim dr As DataRow = Nothing
            Dim FPdata As H_Bio.SyFingerTemplate = New H_Bio.SyFingerTemplate
            Dim strLogTime As String = "15:30:45"
            Dim intCardno As Integer
            Dim NUM_FINGER As Byte = 0
            Dim NUM_PWD As Int32
            Dim NUM_CARD As Byte = 0
            Dim NUM_FACE As Byte = 0
            Dim VERIFY_MODE As Byte = 0
            Dim UserInfo As New H_Bio.SyUserInfoExt


            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
            If Connect_HSeries(lngDeviceCode, strIpAddress, strCommunicationType, intPortNum, intPassword, intCommPort, intbaudRate, strBrandNm) Then
                Dim fcount As UShort
                fcount = Convert.ToUInt16(dbEnrollTble.Rows(0).Item("Enroll_No"))
                Dim incount As Integer = 0

                ' Runs one step past the last row. When incount equals Rows.Count, dr stays on the
                ' last row and the Else branch flushes the final group.
                While incount <= dbEnrollTble.Rows.Count
                    If incount <> dbEnrollTble.Rows.Count Then
                        dr = dbEnrollTble.Rows(incount)
                    End If
                    Dim nMC_No As Integer = dr("Device_Id")
                    Dim nEnrollNumber As Integer = dr("Enroll_No")
                    Dim iFinger As Integer = dr("Finger_No")
                    Dim intPrivate As Integer = dr("Privilige")
                    Dim nPassword As Integer = dr("Password")
                    Dim strUname As String = dr("Name")


                    ' A row with the current enroll number is collected and incount advances. A
                    ' different number flushes the collected user without advancing, so that row
                    ' is read again as the first row of the next group. Example: enroll numbers 5,
                    ' 5, 7 collect rows 0 and 1, flush user 5 at row 2, collect row 2, then flush
                    ' user 7 at the extra step.
                    If fcount = Convert.ToUInt16(nEnrollNumber) And Not incount = dbEnrollTble.Rows.Count Then
                        If iFinger = 10 Then NUM_PWD = 0
                        If iFinger = 11 Then intCardno = 0
                        If iFinger = 10 Then
                            If nPassword <> 0 Then
                                NUM_PWD = nPassword
                            End If
                        End If


                        If iFinger = 11 Then
                            If dr("Password") <> 0 Then
                                intCardno = nPassword
                            End If
                        End If

                        delstrfingerdata = ""
                        ' Only slots below 5 carry templates. Each template is turned into a
                        ' string of H_Bio.HexByte2Char pieces, and the upload below decodes that
                        ' string back into bytes.
                        If dr("Finger_No") < 5 Then
                            FPdata.data = CType(dr("FP_Data"), Byte())

                            For i = 0 To FPdata.data.Length - 1
                                delstrfingerdata = delstrfingerdata + H_Bio.HexByte2Char(FPdata.data(i))
                            Next


                            getfingerfromsql.Add(delstrfingerdata)

                        End If

                        incount += 1

                    Else
                        'Reset User Value
                        UserInfo.dwCardID = 0
                        UserInfo.dwPws = 0
                        ' Name and privilege come from the previous row, incount - 1, which is the
                        ' last row of the group being flushed.
                        UserInfo.sUserInfo.strName = CStr(dbEnrollTble.Rows(incount - 1).Item("name"))
                        UserInfo.sUserInfo.cValidTime = New Byte(2) {}
                        UserInfo.sUserInfo.MbIndex = New UInt16(4) {}
                        UserInfo.sUserInfo.wUserID = fcount                       'UserID or EnrollNum
                        UserInfo.sUserInfo.sUserType = CByte(dbEnrollTble.Rows(incount - 1).Item("Privilige"))          'Priority: Common User(0)/Admin 1~3
                        UserInfo.sUserInfo.cVerifyType = CByte(intPrivate)        'VerifyStyle: Card-only(1)/Fp-only(4)/CardOrFp(5)
                        Try
                            UserInfo.dwCardID = intCardno                         'CardNum
                        Catch ex As Exception
                        End Try


                        Try
                            UserInfo.dwPws = NUM_PWD                               'PWD
                        Catch ex As Exception

                        End Try

                        If getfingerfromsql.Count > 0 Then
                            ret = H_Bio.CmdSetCountOfUserFingerPrint(UserInfo.sUserInfo.wUserID, CType(getfingerfromsql.Count, UInt16))
                            If ret = 0 Then
                                Dim delstrfingerdata2 As String = ""
                                For index As Int32 = 0 To getfingerfromsql.Count - 1
                                    delstrfingerdata2 = getfingerfromsql(index).ToString
                                    ' Each template is rebuilt as 512 bytes by reading two
                                    ' characters per byte as hexadecimal. Positions the string
                                    ' does not reach are padded with 0. Templates are uploaded
                                    ' with 1-based indices after the count is set.
                                    FPdata.data = New Byte(511) {}
                                    For fIndex As Integer = 0 To 511
                                        If delstrfingerdata2.Length >= (fIndex + 1) * 2 Then
                                            FPdata.data(fIndex) = Convert.ToByte(delstrfingerdata2.Substring(fIndex * 2, 2), 16)
                                        Else
                                            FPdata.data(fIndex) = 0
                                        End If
                                    Next

                                    ret = H_Bio.CmdSetUserFingerPrint(FPdata, UserInfo.sUserInfo.wUserID, CUShort(index + 1))


                                Next
                            End If
                        End If


                        NUM_FINGER = getfingerfromsql.Count

                        PasswordVerifyMode = 0
                        NUM_CARD = 0
                        VERIFY_MODE = 0
                        ' Verify mode is 0 by default, 2 with a password, and 3 with a card, which
                        ' overrides the password value.
                        If UserInfo.dwPws > 0 Then
                            PasswordVerifyMode = 1
                            VERIFY_MODE = 2
                        End If
                        If UserInfo.dwCardID > 0 Then
                            NUM_CARD = 1
                            VERIFY_MODE = 3
                        End If

                        NUM_FACE = 3

                        ' CmdReg is only called for users without fingerprints. The short sleep
                        ' follows it before the user info is written.
                        If getfingerfromsql.Count < 1 Then
                            ret = H_Bio.CmdReg(UserInfo, VERIFY_MODE)
                            System.Threading.Thread.Sleep(50)
                        End If

                        ' Packs the enroll status into one byte: fingers + 16 × password flag + 32
                        ' × card flag + 64 × face count. Example: 2 fingers, password and card
                        ' give 2 + 16 + 32 + 192 = 242.
                        UserInfo.sUserInfo.sEnrollStatus = CByte(NUM_FINGER + PasswordVerifyMode * 16 + NUM_CARD * 32 + NUM_FACE * 64)

                        ret = H_Bio.CmdSetUserInfo(UserInfo, UserInfo.sUserInfo.wUserID)

                        'Increment Copied User
                        intCnt += 1
                        getfingerfromsql.Clear()
                        NUM_PWD = 0
                        intCardno = 0
                        ' Resets the per-user state and switches the current group to the row that
                        ' triggered the flush.
                        fcount = nEnrollNumber

                        ' After the final flush this pushes incount past Rows.Count so the While
                        ' ends.
                        If incount = dbEnrollTble.Rows.Count Then
                            incount = incount + 1
                        End If

                    End If
                    Application.DoEvents()
                End While
            End If
            System.Windows.Forms.Cursor.Current = Cursors.Default
            H_Bio.CloseCom()
            Return Dt_Emp_Failed

        Catch ex As Exception
            H_Bio.CloseCom()

            MsgBox(ex.Message.ToString)
            Return Dt_Emp_Failed
        End Try
    End Function
    ''' <summary>
    ''' For each permission row, reads the device user by card number, sets its user type to
    ''' vPermission and writes it back. A successful write is mirrored to the employees table as
    ''' ADMIN when vPermission is 1 and USER otherwise. A failed read or write copies the permission
    ''' row into Dt_Emp_Failed.
    ''' </summary>
    Public Function SetAdmin_Hseries(ByVal lngDeviceCode As Long, ByVal strIpAddress As String, ByVal strCommunicationType As String, ByVal intPortNum As Integer, ByVal intPassword As UInt32, ByVal intCommPort As Integer, ByVal intbaudRate As Integer, ByVal strBrandNm As String, ByVal Ds_Permission As DataSet, ByVal Dt_Emp_Failed As DataTable, ByVal vPermission As Int32, ByVal strDatabaseType As String) As DataTable
        If Connect_HSeries(lngDeviceCode, strIpAddress, strCommunicationType, intPortNum, intPassword, intCommPort, intbaudRate, strBrandNm) Then
            Dim i As Integer
            Dim Cardno As Integer
            For i = 0 To Ds_Permission.Tables(0).Rows.Count - 1
                Cardno = Ds_Permission.Tables(0).Rows(i).Item("card_no")
                Dim intUserType As Integer = 0
                Dim nCommandType As Integer = 1
                Dim nRet As Integer
                Application.DoEvents()

                Dim tUser As H_Bio.SyUserInfoExt = New H_Bio.SyUserInfoExt
                tUser.dwCardID = 0
                tUser.dwPws = 0
                tUser.sUserInfo.strName = "        "
                tUser.sUserInfo.cValidTime = New Byte(2) {}
                tUser.sUserInfo.MbIndex = New UInt16(4) {}
                nRet = H_Bio.CmdGetUserInfo(tUser, Cardno)
                If nRet = 0 Then
                    tUser.sUserInfo.sUserType = CByte(vPermission)
                    nCommandType = 1

                    nRet = H_Bio.CmdSetUserInfo(tUser, Cardno)
                    If nRet = 0 Then
                        Using objEmpadmin As New TORMENEXDevice(m_Variable.G_ConString, 0, strDatabaseType)
                            If vPermission = 1 Then
                                ' The statement is run through the DeleteBackup method of
                                ' TORMENEXDevice, with the Integer card number placed into the SQL
                                ' text.
                                objEmpadmin.DeleteBackup("Update employees set dev_admin='ADMIN' where CARD_NO='" & Cardno & "' ", strDatabaseType)
                            Else
                                objEmpadmin.DeleteBackup("Update employees set dev_admin='USER' where CARD_NO='" & Cardno & "' ", strDatabaseType)

                            End If
                        End Using
                    Else
                        Dim drNewRow As DataRow = Dt_Emp_Failed.NewRow()
                        Dim objItems As Object = Ds_Permission.Tables(0).Rows(i).ItemArray
                        drNewRow.ItemArray = objItems
                        Dt_Emp_Failed.Rows.Add(drNewRow)
                    End If
                Else
                    Dim drNewRow As DataRow = Dt_Emp_Failed.NewRow()
                    Dim objItems As Object = Ds_Permission.Tables(0).Rows(i).ItemArray
                    drNewRow.ItemArray = objItems
                    Dt_Emp_Failed.Rows.Add(drNewRow)
                End If
            Next
            H_Bio.CloseCom()
        End If
        Return Dt_Emp_Failed
    End Function

    ''' <summary>
    ''' Reads all users from an H_Bio device and adds display rows to Ds_Permission, joined to
    ''' dsEnrolls by card number. A user gets one row for a card, one for a password and one per
    ''' occupied fingerprint slot, so the same user can appear up to seven times. The DefaultView
    ''' filter on dsEnrolls is left set afterwards.
    ''' </summary>
    Public Function DelAdmin_Hseries(ByVal dgvDisp As CustomGridView.CustomGridView.CustomGridView, ByVal lngDeviceCode As Long, ByVal strIpAddress As String, ByVal strCommunicationType As String, ByVal intPortNum As Integer, ByVal intPassword As UInt32, ByVal intCommPort As Integer, ByVal intbaudRate As Integer, ByVal strBrandNm As String, ByVal dsEnrolls As DataSet, ByVal Ds_Permission As DataSet, ByVal strDbType As String) As DataSet
        Dim nCount As UInt16 = 0 'nCount = Number of fingerprints or users
        Dim FPdata As H_Bio.SyFingerTemplate = New H_Bio.SyFingerTemplate
        Dim EnrollNo As UShort
        Dim findrows() As DataRow = Nothing
        Dim ret As Integer = 0
        System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
        Application.DoEvents()
        If Connect_HSeries(lngDeviceCode, strIpAddress, strCommunicationType, intPortNum, intPassword, intCommPort, intbaudRate, strBrandNm) Then
            ret = H_Bio.CmdGetCount(nCount)
            If nCount > 0 And ret = 0 Then
                Dim enrollnumlist(nCount) As UInt16
                Array.Clear(enrollnumlist, 0, enrollnumlist.Length)
                ret = H_Bio.CmdGetAllValidUserID(enrollnumlist(0), nCount)
                Dim userinfo As New H_Bio.SyUserInfoExt
                Dim rowcount As Integer = 1
                Dim strDeviceId As String
                Dim dr_Permissions As DataRow
                Dim Location As String
                Dim Device_Admin As String
                Dim Name As String
                Dim empcode As String
                Dim empid As Integer
                ' Uses the same scan as Backup_Hseries: nCount + 1 zeroed entries, ids 1 to 65534
                ' processed, and the loop ends at the first zero id.
                For j As Integer = 0 To nCount
                    If enrollnumlist(j) >= 0 Then
                        EnrollNo = enrollnumlist(j)
                    ElseIf enrollnumlist(j) < 0 Then
                        EnrollNo = 65536 + enrollnumlist(j)
                    End If

                    If EnrollNo < 65535 And EnrollNo > 0 Then
                        ret = H_Bio.CmdGetUserInfo(userinfo, EnrollNo)
                        If ret <> 0 Then Continue For
                        ' Location is cleared per user so an unmatched card does not inherit the
                        ' previous user's branch. The other lookup fields are not cleared, so an
                        ' unmatched user keeps the previous user's values in them.
                        Location = Nothing

                        If userinfo.dwCardID <> 0 Then
                            dsEnrolls.Tables(0).DefaultView.RowFilter = "CardNo='" & EnrollNo & "'"
                            If dsEnrolls.Tables(0).DefaultView.ToTable.Rows.Count > 0 Then
                                empid = dsEnrolls.Tables(0).DefaultView.ToTable.Rows(0).Item("employee_id")
                                empcode = dsEnrolls.Tables(0).DefaultView.ToTable.Rows(0).Item("Employee Code").ToString
                                strDeviceId = dsEnrolls.Tables(0).DefaultView.ToTable.Rows(0).Item("CardNo").ToString()
                                Name = dsEnrolls.Tables(0).DefaultView.ToTable.Rows(0).Item("Employee Name").ToString
                                Device_Admin = dsEnrolls.Tables(0).DefaultView.ToTable.Rows(0).Item("dev_admin").ToString()
                                Location = dsEnrolls.Tables(0).DefaultView.ToTable.Rows(0).Item("Branch").ToString()
                            Else
                                empid = 0
                                empcode = "0"
                                strDeviceId = EnrollNo.ToString
                                Name = "NA"

                            End If


                            dr_Permissions = Ds_Permission.Tables(0).NewRow

                            dr_Permissions("chk") = 0
                            dr_Permissions("Employee_Code") = empcode
                            dr_Permissions("Name") = Name
                            dr_Permissions("card_no") = strDeviceId
                            dr_Permissions("Location") = Location
                            ' Any non-zero device user type is shown as "ADMIN" and zero as
                            ' "USER", regardless of the database's dev_admin value.
                            If (Convert.ToInt16(userinfo.sUserInfo.sUserType) > 0) Then
                                dr_Permissions("dev_admin") = "ADMIN"
                            Else
                                dr_Permissions("dev_admin") = "USER"
                            End If

                            Ds_Permission.Tables(0).Rows.Add(dr_Permissions)
                            dgvDisp.Refresh()

                        End If

                        If userinfo.dwPws <> 0 Then
                            dsEnrolls.Tables(0).DefaultView.RowFilter = "CardNo='" & EnrollNo & "'"

                            If dsEnrolls.Tables(0).DefaultView.ToTable.Rows.Count > 0 Then
                                empid = dsEnrolls.Tables(0).DefaultView.ToTable.Rows(0).Item("employee_id")
                                empcode = dsEnrolls.Tables(0).DefaultView.ToTable.Rows(0).Item("Employee Code").ToString
                                strDeviceId = dsEnrolls.Tables(0).DefaultView.ToTable.Rows(0).Item("CardNo").ToString()
                                Name = dsEnrolls.Tables(0).DefaultView.ToTable.Rows(0).Item("Employee Name").ToString
                                Device_Admin = dsEnrolls.Tables(0).DefaultView.ToTable.Rows(0).Item("dev_admin").ToString()
                                Location = dsEnrolls.Tables(0).DefaultView.ToTable.Rows(0).Item("Branch").ToString()
                            Else
                                empid = 0
                                empcode = "0"
                                strDeviceId = EnrollNo.ToString
                                Name = "NA"

                            End If


                            dr_Permissions = Ds_Permission.Tables(0).NewRow

                            dr_Permissions("chk") = 0
                            dr_Permissions("Employee_Code") = empcode
                            dr_Permissions("Name") = Name
                            dr_Permissions("card_no") = strDeviceId
                            dr_Permissions("Location") = Location
                            If (Convert.ToInt16(userinfo.sUserInfo.sUserType) > 0) Then
                                dr_Permissions("dev_admin") = "ADMIN"
                            Else
                                dr_Permissions("dev_admin") = "USER"
                            End If

                            Ds_Permission.Tables(0).Rows.Add(dr_Permissions)
                            dgvDisp.Refresh()

                        End If

                        For i As Integer = 0 To 4
                            If userinfo.sUserInfo.MbIndex(i) > 0 Then
                                dsEnrolls.Tables(0).DefaultView.RowFilter = "CardNo='" & EnrollNo & "'"

                                If dsEnrolls.Tables(0).DefaultView.ToTable.Rows.Count > 0 Then
                                    empid = dsEnrolls.Tables(0).DefaultView.ToTable.Rows(0).Item("employee_id")
                                    empcode = dsEnrolls.Tables(0).DefaultView.ToTable.Rows(0).Item("Employee Code").ToString
                                    strDeviceId = dsEnrolls.Tables(0).DefaultView.ToTable.Rows(0).Item("CardNo").ToString()
                                    Name = dsEnrolls.Tables(0).DefaultView.ToTable.Rows(0).Item("Employee Name").ToString
                                    Device_Admin = dsEnrolls.Tables(0).DefaultView.ToTable.Rows(0).Item("dev_admin").ToString()
                                    Location = dsEnrolls.Tables(0).DefaultView.ToTable.Rows(0).Item("Branch").ToString()
                                Else
                                    empid = 0
                                    empcode = "0"
                                    strDeviceId = EnrollNo.ToString
                                    Name = "NA"

                                End If


                                dr_Permissions = Ds_Permission.Tables(0).NewRow

                                dr_Permissions("chk") = 0
                                dr_Permissions("Employee_Code") = empcode
                                dr_Permissions("Name") = Name
                                dr_Permissions("card_no") = strDeviceId
                                dr_Permissions("Location") = Location
                                If (Convert.ToInt16(userinfo.sUserInfo.sUserType) > 0) Then
                                    dr_Permissions("dev_admin") = "ADMIN"
                                Else
                                    dr_Permissions("dev_admin") = "USER"
                                End If

                                Ds_Permission.Tables(0).Rows.Add(dr_Permissions)
                                dgvDisp.Refresh()

                            End If
                        Next
                        rowcount += 1
                    End If

                    If EnrollNo = 0 Then Exit For
                    Application.DoEvents()
                Next

            End If
        End If
        System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
        H_Bio.CloseCom()

        Return Ds_Permission
    End Function

    ''' <summary>
    ''' Writes a name and card number for each row of dbEnrollTble to an H_Bio device, using card_No
    ''' as both user id and card ID. Rows the device rejects are copied to Dt_Emp_Failed. On an
    ''' exception the message is shown and the function falls out of the Catch, returning Nothing.
    ''' </summary>
    Public Function SetEmpName_Hseries(ByVal lngDeviceCode As Long, ByVal strIpAddress As String, ByVal strCommunicationType As String, ByVal intPortNum As Integer, ByVal intPassword As UInt32, ByVal intCommPort As Integer, ByVal intbaudRate As Integer, ByVal strBrandNm As String, ByVal dbEnrollTble As DataTable, ByVal Dt_Emp_Failed As DataTable) As DataTable
        Try
            Dim dr As DataRow = Nothing
            Dim intCnt As Int32 = 0
            Dim coutnumemp As Integer = 0
            Dim ret As Int32 = 0
            ' One structure is reused for every row. Fields not set in the loop keep whatever the
            ' previous CmdSetUserInfo call left in them.
            Dim UserInfo As New H_Bio.SyUserInfoExt
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
            If Connect_HSeries(lngDeviceCode, strIpAddress, strCommunicationType, intPortNum, intPassword, intCommPort, intbaudRate, strBrandNm) Then
                While coutnumemp < dbEnrollTble.Rows.Count
                    dr = dbEnrollTble.Rows(coutnumemp)
                    Dim nMC_No As Integer = CInt(lngDeviceCode)
                    Dim nEnrollNumber As Integer = dr("card_No")
                    UserInfo.dwCardID = 0
                    ' card_No must fit the user id field. Conversion errors there are not caught
                    ' locally and reach the outer Catch, which ends the loop.
                    UserInfo.sUserInfo.wUserID = CInt(nEnrollNumber)
                    UserInfo.sUserInfo.strName = CStr(dr("name"))                                 'UserName 
                    Try
                        UserInfo.dwCardID = nEnrollNumber                             'CardNum
                    Catch ex As Exception

                    End Try


                    ret = H_Bio.CmdSetUserInfo(UserInfo, UserInfo.sUserInfo.wUserID)
                    If ret <> 0 Then 'Read Failed
                        Dim drNewRow As DataRow = Dt_Emp_Failed.NewRow()
                        Dim objItems As Object = dbEnrollTble.Rows(coutnumemp).ItemArray
                        drNewRow.ItemArray = objItems
                        Dt_Emp_Failed.Rows.Add(drNewRow)
                    End If
                    coutnumemp = coutnumemp + 1
                    Application.DoEvents()
                End While
            End If
            Cursor.Current = Cursors.Default
            H_Bio.CloseCom()
            Return Dt_Emp_Failed
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try

    End Function

End Module
