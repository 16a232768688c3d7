' Wraps a native device communication library so the rest of the program can send text commands to
' a face device reached over IP and read its text replies. GetDeviceInfo builds the connection
' descriptor. The string-based HwDev_Execute copies a command into unmanaged memory, calls the
' native HwDev_Execute, copies the reply out and then releases it with HwDev_Finish. The connect,
' log download, backup, restore, admin reset and name upload routines each build a descriptor,
' send one or more commands through that wrapper and judge the reply. Only the connect routine
' uses the module-level descriptor, command, reply and length fields; the other routines declare
' locals with the same names, which hide those fields.
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.IO
Module mHanFace
    ' -----------------------------------------------------------------------------------------------------------------
    ''' <param name="pSizeInput">CUInt(Marshal.SizeOf(pInputInfo))</param>
    Public Declare Function HDCP_Base64Decode Lib "HDCP_Utils.dll" (ByVal pInputInfo As String, ByRef pSizeInput As UInt32) As String
    ''' <param name="pDevInfoBuf">设备信息的字符串</param>
    ''' <param name="nDevInfoLen">"pDevInfoBuf" 的长度</param>
    ''' <param name="pSendBuf">发到设备上的指令数据</param>
    ''' <param name="nSendLen">"pSendBuf" 的长度</param>
    ''' <param name="pRecvBuf">from the device</param>
    ''' <param name="pRecvLen">The length of "pRecvBuf"</param>
    ''' <param name="pFuncTotalDone">该函数用于获得已完成的百分比 (可以为空)</param>
    ''' <remarks>调用一次执行一次指令,可以向设备发出获取考勤记录,下载用户,设置参数等指令</remarks>
    Declare Function HwDev_Execute Lib "HwDevComm.dll" (ByVal pDevInfoBuf As String, _
                                                            ByVal nDevInfoLen As Integer, _
                                                            ByVal pSendBuf As IntPtr, _
                                                            ByVal nSendLen As Integer, _
                                                            ByRef pRecvBuf As IntPtr, _
                                                            ByRef pRecvLen As UInt32, _
                                                            ByVal pFuncTotalDone As CallBack) As Integer
    ''' <param name="nSwith">0 is off, and 1 is on</param>
    ''' <param name="pServerInfo">the string of the "Server Info" </param>
    ''' <param name="nServerInfoLen">The length of signal "pServerInfo" </param>
    ''' <param name="pFuncProcessData">The function could receive the returning message</param>
    ''' <remarks>the function could receive the returning message from the device, enable/disable the service model 
    ''' during the serving period, and cannot execute other instruction </remarks>
    Declare Function HwDev_Server Lib "HwDevComm.dll" (ByVal nSwith As Integer, _
                                         ByVal pServerInfo As String, _
                                         ByVal nServerInfoLen As Integer, _
                                         ByVal pFuncProcessData As FuncProcessData) As Integer
    ''' <param name="pRecvBuf">pRecvBuf which is returned by the function HwDev_Execute</param>
    Declare Function HwDev_Finish Lib "HwDevComm.dll" (ByRef pRecvBuf As IntPtr) As Integer
    ' -----------------------------------------------------------------------------------------------------------------
    Declare Function GlobalAlloc Lib "kernel32.dll" Alias "GlobalAlloc" (ByVal uFlags As Int32, ByVal dwBytes As Int32) As IntPtr
    Declare Function GlobalFree Lib "kernel32.dll" Alias "GlobalFree" (ByVal hMem As IntPtr) As IntPtr
    Declare Function GlobalLock Lib "kernel32.dll" Alias "GlobalLock" (ByVal hMem As IntPtr) As IntPtr
    Declare Function GlobalUnlock Lib "kernel32.dll" Alias "GlobalUnlock" (ByVal hMem As IntPtr) As Boolean

    ''' <summary>
    ''' Neither ret nor retlen is read in this module; the connect routine declares its own local
    ''' ret, so only retlen here receives the reply length from that routine.
    ''' </summary>
    Private ret As IntPtr = IntPtr.Zero
    Private retlen As UInt32 = 0
    Private devInfo As String
    Private cmdStr As String
    Private retStr As String
    ''' <summary>
    ''' Held in a module field so the delegate handed to native code stays referenced after the call
    ''' that created it returns.
    ''' </summary>
    Private myCallBack As CallBack

#Region "Returning an informed string to the Device "
    ''' <summary>
    ''' A password of "0" is mapped to an empty string before it goes into the descriptor, so "0"
    ''' and "" reach the device the same way.
    ''' </summary>
    Public Function GetDeviceInfo(ByVal ip_addr As String, _
                                    ByVal devPort As Integer, _
                                    ByVal password As String) As String
        ' ------------------------------------------------------------
        If password = "0" Then password = ""
        ' The port is added afterwards by inserting it just before the closing parenthesis. For
        ' example, with devPort = 9922 the string ends with password = "" port_number = "9922").
        Dim s As String = "DeviceInfo( dev_id = " & Chr(34) & "1" & Chr(34) & " dev_type = " & Chr(34) & "HW_HDCP" & Chr(34) & " comm_type = " & Chr(34) & "ip" & Chr(34) & " ip_address = " & Chr(34) & ip_addr & Chr(34) & " password = " & Chr(34) & password & Chr(34) & ")"
        '
        s = s.Insert(s.Length - 1, " port_number = " & Chr(34) & devPort & Chr(34))
        '
        Return (s)
    End Function
#End Region

#Region "Intialising the Handshake Function "

    ''' <summary>
    ''' Progress callback for the native call: it ignores nTotal and nDone and always returns 0.
    ''' </summary>
    Function BeCalled(ByVal nTotal As UInt32, ByVal nDone As UInt32) As Integer
        Return (0)
    End Function

#End Region

#Region "Execute methods for verious operation "
    ''' <summary>
    ''' Overloads the native declaration by taking the command as a String. The inner call passes an
    ''' IntPtr, so it binds to the Declare rather than recursing into this method.
    ''' </summary>
    Public Function HwDev_Execute(ByVal pDevInfoBuf As String, _
                                  ByVal nDevInfoLen As Integer, _
                                  ByVal pSendBuf As String, _
                                  ByVal nSendLen As Integer, _
                                  ByRef pRecvBuf As String, _
                                  ByRef pRecvLen As UInt32, _
                                  ByVal pFuncTotalDone As CallBack) As Integer
        Dim byteArray As Byte()
        Dim pSendGlobalBuf As IntPtr = IntPtr.Zero
        Dim pRecvGlobalBuf As IntPtr = IntPtr.Zero
        Dim retValue As Integer = 0

        Try
            'initialize send data format 
            byteArray = Encoding.Default.GetBytes(pSendBuf)
            Dim SendLen As Integer = byteArray.Length
            pSendGlobalBuf = GlobalAlloc(0, SendLen)
            If pSendGlobalBuf = IntPtr.Zero Then
                Return (-1)
            End If
            'send order to device

            pSendGlobalBuf = GlobalLock(pSendGlobalBuf)
            If pSendGlobalBuf = IntPtr.Zero Then
                Return (-1)
            End If

            ' With flags 0, GlobalAlloc returns fixed memory, so GlobalLock gives back the same
            ' address and the Finally block unlocks and frees the block that was allocated. The
            ' native call is given pDevInfoBuf.Length and the encoded byte count rather than the
            ' caller's nDevInfoLen and nSendLen. The reply is copied by PtrToStringAnsi before
            ' HwDev_Finish releases the native buffer, and that order has to stay.
            Marshal.Copy(byteArray, 0, pSendGlobalBuf, SendLen)
            '
            retValue = HwDev_Execute(pDevInfoBuf, pDevInfoBuf.Length, pSendGlobalBuf, SendLen, _
                           pRecvGlobalBuf, pRecvLen, pFuncTotalDone)
            '
            ' get returning string from device and convert to string 
            pRecvBuf = Marshal.PtrToStringAnsi(pRecvGlobalBuf)
            '
            ' free memory
            HwDev_Finish(pRecvGlobalBuf)
            '
        Catch ex As Exception
            retValue = -1
            ' Callers see every failure as an OperationCanceledException that carries only the
            ' original message, not the original exception.
            Throw New OperationCanceledException(ex.Message)
        Finally
            ' This block also runs after the early Return (-1) exits and after the rethrow.
            GlobalUnlock(pSendGlobalBuf)
            GlobalFree(pSendGlobalBuf)
            byteArray = Nothing
        End Try
        Return (retValue)
    End Function
#End Region

#Region " Connect Handvon Face Device "
    ''' <summary>
    ''' Success here rests only on the native return code being 0. The device's reply to
    ''' GetDeviceInfo() stays in the module field retStr.
    ''' </summary>
    Public Function Connect_hanvon(ByVal strIpAddress As String, ByVal intPortNum As Integer, ByVal strPassword As String) As Boolean
        retStr = ""
        devInfo = GetDeviceInfo(strIpAddress, intPortNum, strPassword)
        cmdStr = "GetDeviceInfo()"

        myCallBack = New CallBack(AddressOf BeCalled)
        Dim ret As Integer = HwDev_Execute(devInfo, devInfo.Length, cmdStr, cmdStr.Length, retStr, retlen, myCallBack)

        If ret = 0 Then 'retStr can Return with the Output 
            Return True
        Else
            Return False
        End If
    End Function
#End Region

#Region " Download  LOg Updated Device Hanvon face Function "

    ''' <summary>
    ''' The start and end strings are inserted into the command exactly as given, so they must
    ''' already be in the form the device expects.
    ''' </summary>
    Public Function Download_hanvonLog(ByVal strIpAddress As String, ByVal intPortNum As Integer, ByVal strPassword As String, ByVal strStDt As String, ByVal strEndDt As String) As Boolean
        Dim retStr As String = ""
        Dim retlens As IntPtr = IntPtr.Zero

        Dim retlen1 As UInt32 = 0
        Dim devInfo As String = GetDeviceInfo(strIpAddress, intPortNum, strPassword)

        Dim strGetRecord As String
        ' There is no space between the closing quote of start_time and end_time.
        strGetRecord = "GetRecord(start_time= """ + strStDt + """end_time=""" + strEndDt + """)"
        
        myCallBack = New CallBack(AddressOf BeCalled)
        ' A null progress callback is passed here, unlike in the connect routine.
        Dim ret As Integer = HwDev_Execute(devInfo, devInfo.Length, strGetRecord, strGetRecord.Length, retStr, retlen1, Nothing)

        If ret = 0 Then
            ' The whole reply text is written to disk only when the return code is 0.
            writeAllDeviceRecord(retStr)
            Return True
        Else
            Return False
        End If
    End Function

    Public Sub writeAllDeviceRecord(ByVal resultStr As String)
        ' FileMode.Create truncates the file, so each download overwrites the previous log under
        ' G_AplPath.
        Dim fs As New FileStream(G_AplPath & "/GetAllDeviceLog.txt", FileMode.Create)
        Dim sw As New StreamWriter(fs)
        sw.WriteLine(resultStr)
        sw.Flush()
        sw.Close()
        fs.Close()
    End Sub

#End Region

#Region " Backup Handvon Face Device "
    ''' <summary>
    ''' Lists employee IDs first and then fetches each employee one at a time. It adds one row per
    ''' successful fetch and returns True whenever the ID listing succeeded, even if some fetches
    ''' fail. Success is judged from the reply text, not from the native return code.
    ''' </summary>
    Public Function Backup_HanvonFace(ByVal strDeviceCode As String, ByVal strIpAddress As String, ByVal intPortNum As Integer, ByVal strPassword As String, ByVal dbFaceTble As DataTable) As Boolean
        Dim retStr As String = ""
        Dim retlen1 As IntPtr = IntPtr.Zero
        Dim retlen As UInt32 = 0
    
        Dim devInfo As String = GetDeviceInfo(strIpAddress, intPortNum, strPassword)

        Dim strCmd As String
        strCmd = "GetEmployeeID()"
    
        myCallBack = New CallBack(AddressOf BeCalled)
        Dim ret As Integer = HwDev_Execute(devInfo, devInfo.Length, strCmd, strCmd.Length, retStr, retlen, Nothing)

        If CommonFun.isCmdExecSuccess(retStr) = True Then
            FileAces.writeAllEmployeeInfo(retStr)

            Dim employeeIDList As List(Of String) = CommonFun.getAllEmployeeID(retStr)
            For Each empID As String In employeeIDList
                strCmd = "GetEmployee(id="""
                strCmd = strCmd & empID & """)"
                retlen1 = IntPtr.Zero
                retlen = 0

                Dim ret1 As Integer = HwDev_Execute(devInfo, devInfo.Length, strCmd, strCmd.Length, retStr, retlen, Nothing)

                If (CommonFun.isCmdExecSuccess(retStr) = True) Then
                    Dim strFaceAtt As String
                    ' Drops the first 23 characters and the last one. For example, a 100-character
                    ' reply keeps characters 23 through 98, which is 76 characters.
                    strFaceAtt = retStr.Substring(23, retStr.Length - 24)

                    ' Splitting on the double quote puts the text between the third and fourth
                    ' quote at index 3. For example, a="x" b="y" splits into a=, x, b=, y and an
                    ' empty string, so index 3 is y.
                    Dim strEmpName() As String = retStr.ToString().Split(""""c)

                    Dim RowFace As DataRow
                    RowFace = dbFaceTble.NewRow
                    RowFace("Dev_Id") = strDeviceCode
                    RowFace("Card_No") = strEmpName(3).ToString
                    RowFace("Face_Data") = strFaceAtt
                    ' Rebuilds today's date from its parts, so the stored value has no time
                    ' portion.
                    RowFace("Backup_Date") = New Date(Date.Today().Year, Date.Today().Month, Date.Today().Day)
                    dbFaceTble.Rows.Add(RowFace)
                    ' AcceptChanges leaves every added row in the Unchanged state, so later
                    ' adapter updates will not see these rows as inserts.
                    dbFaceTble.AcceptChanges()
                End If
            Next
            Return True
        Else
            Return False
        End If

    End Function
#End Region

#Region " Restore Handvon Face Device "
    ''' <summary>
    ''' Sends each row's Face_Data as the body of a SetEmployee command. Rows whose reply is not
    ''' judged a success are copied into Dt_Emp_Failed, and that same table is returned. An empty
    ''' dbEnrollTble returns it untouched.
    ''' </summary>
    Public Function Restore_HanvonFace(ByVal strDeviceCode As String, ByVal strIpAddress As String, ByVal intPortNum As Integer, ByVal strPassword As String, ByVal dbEnrollTble As DataTable, ByVal Dt_Emp_Failed As DataTable) As DataTable
        Dim retStr As String = ""
        Dim retlen1 As IntPtr = IntPtr.Zero
        Dim retlen As UInt32 = 0
    
        Dim devInfo As String = GetDeviceInfo(strIpAddress, intPortNum, strPassword)
        If (dbEnrollTble.Rows.Count <> 0) Then
            Dim strFaceName As String
            Dim strCmd As String
            For Each row As DataRow In dbEnrollTble.Rows
                strFaceName = row("Face_Data")

                strCmd = "SetEmployee(" + strFaceName + ")"
                retlen1 = IntPtr.Zero
                retlen = 0


                Dim ret1 As Integer = HwDev_Execute(devInfo, devInfo.Length, strCmd, strCmd.Length, retStr, retlen, Nothing)

                If CommonFun.isCmdExecSuccess(retStr) = False Then

                    Dim values = row.ItemArray

                    Dim rowFace As DataRow
                    rowFace = Dt_Emp_Failed.NewRow
                    ' Copying by ItemArray requires Dt_Emp_Failed to have the same column order
                    ' and compatible types as dbEnrollTble.
                    rowFace.ItemArray = values
                    Dt_Emp_Failed.Rows.Add(rowFace)
                    Dt_Emp_Failed.AcceptChanges()
                End If
            Next
        End If
        Return Dt_Emp_Failed
    End Function
#End Region

#Region " Delete  Admin Handvon Face Device "
    Public Function DelAdmin_HanvonFace(ByVal strDeviceCode As String, ByVal strIpAddress As String, ByVal intPortNum As Integer, ByVal strPassword As String) As Boolean
        Dim retStr As String = ""
        Dim retlen1 As IntPtr = IntPtr.Zero
        Dim retlen As UInt32 = 0

        Dim devInfo As String = GetDeviceInfo(strIpAddress, intPortNum, strPassword)
    
        Dim cmdStr As String
        cmdStr = "InitDeviceAdmin()"
    
        ' The result depends only on the reply text; the return code in ret is not checked.
        Dim ret As Integer = HwDev_Execute(devInfo, devInfo.Length, cmdStr, cmdStr.Length, retStr, retlen, Nothing)

        If (CommonFun.isCmdExecSuccess(retStr)) Then
            Return True
        Else
            Return False
        
        End If
    End Function
#End Region

#Region " Restore Face With Name Handvon Face Device "
    Public Function SetName_HanvonFace(ByVal strDeviceCode As String, ByVal strIpAddress As String, ByVal intPortNum As Integer, ByVal strPassword As String, ByVal DSEnrollTble As DataSet, ByVal Dt_Emp_Failed As DataTable) As DataTable
        Dim retStr As String = ""
        Dim retlen1 As IntPtr = IntPtr.Zero
        Dim retlen As UInt32 = 0

        Dim devInfo As String = GetDeviceInfo(strIpAddress, intPortNum, strPassword)

        If (DSEnrollTble.Tables(0).Rows.Count <> 0) Then
            Dim strFaceName As String
            Dim strCmd As String
            Dim row As DataRow 
            Dim i As Integer
            For i = 0 To DSEnrollTble.Tables(0).Rows.Count - 1
                row = DSEnrollTble.Tables(0).Rows(i)

                Dim cardid As String = DSEnrollTble.Tables(0).Rows(i)("card_no")
                Dim employName As String = DSEnrollTble.Tables(0).Rows(i)("name")
                ' strFaceName starts as Nothing, which concatenation treats as empty, and it grows
                ' on every pass. Row 1 sends C1="N1", and row 2 then sends C1="N1" C2="N2", so
                ' each command carries every pair up to the current row.
                strFaceName = strFaceName + cardid + "=""" + employName + """ "

                strCmd = "SetNameTable(" + strFaceName + ")"
                retlen1 = IntPtr.Zero
                retlen = 0


                Dim ret1 As Integer = HwDev_Execute(devInfo, devInfo.Length, strCmd, strCmd.Length, retStr, retlen, Nothing)

                ' A failure is recorded against the current row only, even though the command also
                ' resent the earlier pairs.
                If CommonFun.isCmdExecSuccess(retStr) = False Then

                    Dim values = row.ItemArray

                    Dim rowFace As DataRow
                    rowFace = Dt_Emp_Failed.NewRow
                    rowFace.ItemArray = values
                    Dt_Emp_Failed.Rows.Add(rowFace)
                    Dt_Emp_Failed.AcceptChanges()
                End If
            Next
        End If
        ' The failed-rows table passed in is returned, with any failures from this call appended.
        Return Dt_Emp_Failed

    End Function
#End Region

End Module
