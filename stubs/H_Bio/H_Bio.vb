' Stand-in for H_Bio, the wrapper over a terminal maker's native SDK that ModDev calls: a connect
' call links to the terminal kept as files in a folder under the device root (see Terminal.vb):
' "<IP address>_<port>" for CmdOpenDevice, "COM<n>" for OpenCom, "USB" for CmdOpenDeviceByUsb. The
' other calls read and write that terminal's users, card numbers, passwords, fingerprint
' templates (up to 5 a user, kept as hex), punch log and clock. As the native calls do, they
' answer 0 on success and 1 on failure. Only the members the program calls are here.
Imports System.Globalization
Imports System.Reflection.Emit
Imports System.Runtime.InteropServices

Public Module H_Bio

    ''' <summary>The network address CmdOpenDevice takes, copied to unmanaged memory by the caller.</summary>
    <StructLayout(LayoutKind.Sequential)>
    Public Structure DevInfo
        Public IsTCP As Byte
        Public port As Integer
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=4)> Public IpAddr() As Byte
    End Structure

    Public Structure SyFingerTemplate
        Public data() As Byte
    End Structure

    Public Structure SyUserInfo
        Public wUserID As UInt16
        Public strName As String
        ''' <summary>0 a common user, 1 to 3 an administrator.</summary>
        Public sUserType As Byte
        Public cVerifyType As Byte
        Public sEnrollStatus As Byte
        Public cValidTime() As Byte
        ''' <summary>Template slots 1 to 5: the slot number where a template is stored, else 0.</summary>
        Public MbIndex() As UInt16
    End Structure

    Public Structure SyUserInfoExt
        Public sUserInfo As SyUserInfo
        Public dwCardID As UInt32
        Public dwPws As UInt32
    End Structure

    Public Structure SySystemInfo
        Public cSerialNum() As Byte
        Public cManuName() As Byte
        Public cDevName() As Byte
        Public cAlgVer() As Byte
        Public cFirmwareVer() As Byte
        Public wAttLogCnt As UInt16
    End Structure

    Public devInfoArray As DevInfo

    Private Const TemplateSize As Integer = 512
    Private objTerminal As Terminal

    Private Function Link(ByVal strAddress As String, ByVal intPassword As Long) As Integer
        objTerminal = Terminal.Open(strAddress)
        If objTerminal IsNot Nothing AndAlso Not objTerminal.Accepts(intPassword) Then objTerminal = Nothing
        Return If(objTerminal Is Nothing, 1, 0)
    End Function

    Private Function Linked() As Boolean
        Return objTerminal IsNot Nothing AndAlso objTerminal.Present
    End Function

    Public Function CmdOpenDeviceByUsb(ByVal strDevice As String, ByVal nDevNo As Long, ByVal nPassword As UInt32, ByVal nTimeOut As Integer) As Integer
        Return Link("USB", nPassword)
    End Function

    ''' <summary>pDevInfo points at a DevInfo with the terminal's IP address and port.</summary>
    Public Function CmdOpenDevice(ByVal nType As Integer, ByVal pDevInfo As IntPtr, ByVal nDevNo As Long, ByVal nPassword As UInt32, ByVal nTimeOut As Integer) As Integer
        Dim objInfo As DevInfo = DirectCast(Marshal.PtrToStructure(pDevInfo, GetType(DevInfo)), DevInfo)
        Return Link(String.Join(".", objInfo.IpAddr.Select(Function(b) b.ToString()).ToArray()) & "_" & objInfo.port, nPassword)
    End Function

    Public Function OpenCom(ByVal nPort As Integer, ByVal nDevNo As Long, ByVal nBaudRate As Integer) As Boolean
        Return Link("COM" & nPort, 0) = 0
    End Function

    Public Function CmdTestConn2Device() As Integer
        Return If(Linked(), 0, 1)
    End Function

    Public Sub CloseCom()
        objTerminal = Nothing
    End Sub

    ''' <summary>Fills the four bytes of an IPv4 address; 1 when the text is not one.</summary>
    Public Function pubIPAddrToByteArray(ByVal strIPAddr As String, ByVal arrBytes() As Byte) As Integer
        Dim ip As Net.IPAddress = Nothing
        If Not Net.IPAddress.TryParse(strIPAddr, ip) OrElse ip.AddressFamily <> Net.Sockets.AddressFamily.InterNetwork Then Return 1
        Array.Copy(ip.GetAddressBytes(), arrBytes, 4)
        Return 0
    End Function

    Public Function HexByte2Char(ByVal b As Byte) As String
        Return b.ToString("X2")
    End Function

    Public Function CmdSetDeviceTime(ByVal nYear As Integer, ByVal nMonth As Byte, ByVal nDay As Byte, ByVal nDayOfWeek As Byte, ByVal nHour As Byte, ByVal nMinute As Byte, ByVal nSecond As Byte) As Integer
        If Not Linked() Then Return 1
        objTerminal.Clock = New DateTime(nYear, nMonth, nDay, nHour, nMinute, nSecond)
        Return 0
    End Function

    Public Function CmdClearAllDailyEntry() As Integer
        If Not Linked() Then Return 1
        objTerminal.ClearLog()
        Return 0
    End Function

    ''' <summary>The serial number and the punch count, into the arrays the caller sized.</summary>
    Public Function CmdGetSystemInfo(ByRef tInfo As SySystemInfo) As Integer
        If Not Linked() Then Return 1
        Dim arrSerial() As Byte = Text.Encoding.ASCII.GetBytes(objTerminal.SerialNumber)
        If tInfo.cSerialNum IsNot Nothing Then Array.Copy(arrSerial, tInfo.cSerialNum, Math.Min(arrSerial.Length, tInfo.cSerialNum.Length))
        tInfo.wAttLogCnt = CUShort(Math.Min(objTerminal.Log().Count, UInt16.MaxValue))
        Return 0
    End Function

    Private Function UserIds() As List(Of UInt16)
        Dim lst As New List(Of UInt16)
        Dim intId As UInt16
        For Each objUser In objTerminal.Users()
            If UInt16.TryParse(objUser.EnrollNo, intId) AndAlso intId > 0 AndAlso intId < UInt16.MaxValue Then lst.Add(intId)
        Next
        Return lst
    End Function

    Public Function CmdGetCount(ByRef nCount As UInt16) As Integer
        If Not Linked() Then Return 1
        nCount = CUShort(UserIds().Count)
        Return 0
    End Function

    ''' <summary>
    ''' Writes up to nCount user ids into the caller's array, from the element passed as
    ''' wFirstUserID on (the native call's WORD pointer).
    ''' </summary>
    Public Function CmdGetAllValidUserID(ByRef wFirstUserID As UInt16, ByVal nCount As UInt16) As Integer
        If Not Linked() Then Return 1
        StoreWords(wFirstUserID, UserIds().Take(nCount).ToArray())
        Return 0
    End Function

    ' Stepping from an array element passed ByRef to the next ones needs pointer arithmetic on a
    ' managed reference, which Visual Basic has no words for: this small method is emitted at run
    ' time; it stores values(i) at the i-th UInt16 after "first" (the GC keeps the reference valid).
    Private Delegate Sub WordStore(ByRef first As UInt16, ByVal values() As UInt16)
    Private ReadOnly StoreWords As WordStore = MakeWordStore()

    Private Function MakeWordStore() As WordStore
        Dim dm As New DynamicMethod("StoreWords", Nothing, {GetType(UInt16).MakeByRefType(), GetType(UInt16())}, GetType(H_Bio).Module)
        Dim il As ILGenerator = dm.GetILGenerator()
        Dim i As LocalBuilder = il.DeclareLocal(GetType(Integer))
        Dim lblTest As Label = il.DefineLabel(), lblBody As Label = il.DefineLabel()
        il.Emit(OpCodes.Br, lblTest)
        il.MarkLabel(lblBody)
        il.Emit(OpCodes.Ldarg_0) : il.Emit(OpCodes.Ldloc, i) : il.Emit(OpCodes.Conv_I) : il.Emit(OpCodes.Ldc_I4_2) : il.Emit(OpCodes.Mul) : il.Emit(OpCodes.Add)
        il.Emit(OpCodes.Ldarg_1) : il.Emit(OpCodes.Ldloc, i) : il.Emit(OpCodes.Ldelem_U2)
        il.Emit(OpCodes.Stind_I2)
        il.Emit(OpCodes.Ldloc, i) : il.Emit(OpCodes.Ldc_I4_1) : il.Emit(OpCodes.Add) : il.Emit(OpCodes.Stloc, i)
        il.MarkLabel(lblTest)
        il.Emit(OpCodes.Ldloc, i) : il.Emit(OpCodes.Ldarg_1) : il.Emit(OpCodes.Ldlen) : il.Emit(OpCodes.Conv_I4) : il.Emit(OpCodes.Blt, lblBody)
        il.Emit(OpCodes.Ret)
        Return DirectCast(dm.CreateDelegate(GetType(WordStore)), WordStore)
    End Function

    Private Function Number(ByVal strValue As String) As UInt32
        Dim intValue As UInt32
        UInt32.TryParse(strValue, intValue)
        Return intValue
    End Function

    Public Function CmdGetUserInfo(ByRef tUser As SyUserInfoExt, ByVal wUserID As UInt16) As Integer
        If Not Linked() Then Return 1
        Dim objUser As TerminalUser = objTerminal.Users().Find(Function(u) u.EnrollNo = wUserID.ToString())
        If objUser Is Nothing Then Return 1
        Dim lstSlots As List(Of Integer) = objTerminal.Templates().FindAll(Function(t) t.EnrollNo = objUser.EnrollNo).ConvertAll(Function(t) t.Index)
        tUser.dwCardID = Number(objUser.Card)
        tUser.dwPws = Number(objUser.Password)
        tUser.sUserInfo.wUserID = wUserID
        tUser.sUserInfo.strName = objUser.Name
        tUser.sUserInfo.sUserType = CByte(objUser.Privilege)
        tUser.sUserInfo.cValidTime = New Byte(2) {}
        tUser.sUserInfo.MbIndex = New UInt16(4) {}
        For i As Integer = 0 To 4
            If lstSlots.Contains(i + 1) Then tUser.sUserInfo.MbIndex(i) = CUShort(i + 1)
        Next
        Return 0
    End Function

    ''' <summary>Adds the user, or changes name, type, card and password of the one with this id.</summary>
    Public Function CmdSetUserInfo(ByRef tUser As SyUserInfoExt, ByVal wUserID As UInt16) As Integer
        If Not Linked() OrElse wUserID = 0 Then Return 1
        Dim lst As List(Of TerminalUser) = objTerminal.Users()
        Dim objUser As TerminalUser = lst.Find(Function(u) u.EnrollNo = wUserID.ToString())
        If objUser Is Nothing Then
            objUser = New TerminalUser With {.EnrollNo = wUserID.ToString(), .Enabled = True}
            lst.Add(objUser)
        End If
        objUser.Name = If(tUser.sUserInfo.strName, "").Trim()
        objUser.Privilege = tUser.sUserInfo.sUserType
        objUser.Card = If(tUser.dwCardID = 0, "", tUser.dwCardID.ToString())
        objUser.Password = If(tUser.dwPws = 0, "", tUser.dwPws.ToString())
        objTerminal.SaveUsers(lst)
        Return 0
    End Function

    ''' <summary>Registers a user without templates (card or password only).</summary>
    Public Function CmdReg(ByRef tUser As SyUserInfoExt, ByVal nVerifyMode As Byte) As Integer
        Return CmdSetUserInfo(tUser, tUser.sUserInfo.wUserID)
    End Function

    ''' <summary>Template slot nIndex (1 to 5) of the user, as 512 bytes.</summary>
    Public Function CmdGetUserFingerPrint(ByRef tTemplate As SyFingerTemplate, ByVal wUserID As UInt16, ByVal nIndex As UInt16) As Integer
        If Not Linked() Then Return 1
        Dim objTemplate As TerminalTemplate = objTerminal.Templates().Find(Function(t) t.EnrollNo = wUserID.ToString() AndAlso t.Index = nIndex)
        If objTemplate Is Nothing Then Return 1
        tTemplate.data = New Byte(TemplateSize - 1) {}
        For i As Integer = 0 To Math.Min(objTemplate.Data.Length \ 2, TemplateSize) - 1
            tTemplate.data(i) = Byte.Parse(objTemplate.Data.Substring(i * 2, 2), NumberStyles.HexNumber)
        Next
        Return 0
    End Function

    ''' <summary>Stores the template in slot nIndex (1 to 5) of the user.</summary>
    Public Function CmdSetUserFingerPrint(ByRef tTemplate As SyFingerTemplate, ByVal wUserID As UInt16, ByVal nIndex As UInt16) As Integer
        If Not Linked() OrElse nIndex < 1 OrElse nIndex > 5 OrElse tTemplate.data Is Nothing Then Return 1
        Dim lst As List(Of TerminalTemplate) = objTerminal.Templates()
        lst.RemoveAll(Function(t) t.EnrollNo = wUserID.ToString() AndAlso t.Index = nIndex)
        ' Trailing zero bytes are the unused end of the template; reading pads them back.
        Dim intUsed As Integer = Array.FindLastIndex(tTemplate.data, Function(b) b <> 0) + 1
        lst.Add(New TerminalTemplate With {.EnrollNo = wUserID.ToString(), .Index = nIndex, .Data = String.Concat(tTemplate.data.Take(intUsed).Select(Function(b) HexByte2Char(b)))})
        objTerminal.SaveTemplates(lst)
        Return 0
    End Function

    ''' <summary>Keeps the user's first nCount template slots, dropping those above.</summary>
    Public Function CmdSetCountOfUserFingerPrint(ByVal wUserID As UInt16, ByVal nCount As UInt16) As Integer
        If Not Linked() OrElse nCount > 5 Then Return 1
        Dim lst As List(Of TerminalTemplate) = objTerminal.Templates()
        lst.RemoveAll(Function(t) t.EnrollNo = wUserID.ToString() AndAlso t.Index > nCount)
        objTerminal.SaveTemplates(lst)
        Return 0
    End Function

End Module
