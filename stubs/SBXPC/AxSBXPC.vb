' Stand-in for the SBXPC terminal SDK (an ActiveX control, AxSBXPCLib.AxSBXPC over SBXPCLib): a
' connect call links to the terminal kept as files in a folder under the device root (see
' Terminal.vb): "<IP address>_<port>" for ConnectTcpip, "COM<n>" for ConnectSerial ("USB" for
' port 0), the cloud id for ConnectP2p. The other calls read and write that terminal's users, card
' numbers, passwords, templates, punch log, clock and settings. As the SDK does, calls answer True
' or False and GetLastError gives the code of the last failure (the codes ModDev.ErrorPrint
' names). Only the members the program calls are here.
Imports System.ComponentModel
Imports System.Globalization
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Text.RegularExpressions
Imports SBXPCLib

Namespace Global.AxSBXPCLib

    Public Class AxSBXPC
        Inherits Control
        Implements ISupportInitialize

        Private Const ERR_COMPORT_ERROR As Integer = 1, ERR_INVALID_PARAM As Integer = 4, ERR_LOG_END As Integer = 6

        ' The link belongs to the process, not to one control: the program connects through one
        ' frmDeviceSdk and goes on through another (frmDevAdmin, frmAutoDown).
        Private Shared objTerminal As Terminal
        Private Shared intLastError As Integer
        Private Shared intLinks As Integer = 5
        Private Shared queEntries As New Queue(Of Integer())
        Private Shared quePunches As New Queue(Of TerminalPunch)

        ''' <summary>The ActiveX state a designer stores; the stand-in has none to restore.</summary>
        Public Property OcxState As AxHost.State

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>Tells the SDK it is hosted by a .NET program; nothing to set up here.</summary>
        Public Sub DotNET()
        End Sub

        Private Shared Function Fail(ByVal intCode As Integer) As Boolean
            intLastError = intCode
            Return False
        End Function

        Private Shared Function Done() As Boolean
            intLastError = 0
            Return True
        End Function

        Private Shared Function Linked() As Boolean
            If objTerminal Is Nothing OrElse Not objTerminal.Present Then Return Fail(ERR_COMPORT_ERROR)
            Return True
        End Function

        Private Shared Function Link(ByVal strAddress As String, ByVal lngPassword As Long) As Boolean
            objTerminal = Terminal.Open(strAddress)
            If objTerminal IsNot Nothing AndAlso Not objTerminal.Accepts(lngPassword) Then objTerminal = Nothing
            If objTerminal Is Nothing Then Return Fail(ERR_COMPORT_ERROR)
            Return Done()
        End Function

        Public Function ConnectTcpip(ByVal dwMachineNumber As Integer, ByVal lpszIPAddress As String, ByVal dwPortNumber As Integer, ByVal dwPassWord As Integer) As Boolean
            Return Link(lpszIPAddress & "_" & dwPortNumber, dwPassWord)
        End Function

        Public Function ConnectSerial(ByVal dwMachineNumber As Integer, ByVal dwCommPort As Integer, ByVal dwBaudRate As Integer) As Boolean
            Return Link(If(dwCommPort = 0, "USB", "COM" & dwCommPort), 0)
        End Function

        ''' <summary>
        ''' Links to a cloud terminal by its id; answers the link number (above 5) that later calls
        ''' take as machine number, or 0 with the error code in dwError.
        ''' </summary>
        Public Function ConnectP2p(ByVal lpszDeviceId As String, ByVal lpszServerIP As String, ByVal dwPortNumber As Integer, ByVal dwPassWord As Integer, ByRef dwError As Integer) As Integer
            Dim blnLinked As Boolean = Link(lpszDeviceId, dwPassWord)
            dwError = intLastError
            If Not blnLinked Then Return 0
            intLinks += 1
            Return intLinks
        End Function

        Public Sub Disconnect()
            objTerminal = Nothing
            queEntries.Clear()
            quePunches.Clear()
        End Sub

        Public Sub GetLastError(ByRef dwErrorCode As Integer)
            dwErrorCode = intLastError
        End Sub

        ''' <summary>Locks (0) or frees (other values) the terminal's keypad while it is worked on.</summary>
        Public Function EnableDevice(ByVal dwMachineNumber As Integer, ByVal bFlag As Integer) As Boolean
            If Not Linked() Then Return False
            Return Done()
        End Function

#Region "Users, passwords, cards and templates"
        ' An enrollment is a user's password (backup number 10), card (11) or template (any other
        ' number: 0-9 fingers, 17 face...). Templates are arrays of 32-bit words, stored as decimal
        ' numbers separated by spaces.

        Private Shared Function User(ByVal lst As List(Of TerminalUser), ByVal intEnrollNumber As Integer) As TerminalUser
            Return lst.Find(Function(u) u.EnrollNo = intEnrollNumber.ToString())
        End Function

        Private Shared Function Number(ByVal strValue As String) As Integer
            Dim intValue As Integer
            Integer.TryParse(strValue, intValue)
            Return intValue
        End Function

        ''' <summary>Reads the list of enrollments that GetAllUserID then walks.</summary>
        Public Function ReadAllUserID(ByVal dwMachineNumber As Integer) As Boolean
            If Not Linked() Then Return False
            queEntries.Clear()
            Dim lstTemplates As List(Of TerminalTemplate) = objTerminal.Templates()
            Dim intEnroll As Integer
            For Each objUser In objTerminal.Users()
                If Not Integer.TryParse(objUser.EnrollNo, intEnroll) Then Continue For
                Dim lstBackups As New List(Of Integer)
                If Number(objUser.Password) <> 0 Then lstBackups.Add(10)
                If Number(objUser.Card) <> 0 Then lstBackups.Add(11)
                lstBackups.AddRange(lstTemplates.FindAll(Function(t) t.EnrollNo = objUser.EnrollNo).ConvertAll(Function(t) t.Index))
                lstBackups.Sort()
                For Each intBackup In lstBackups
                    queEntries.Enqueue(New Integer() {intEnroll, intBackup, objUser.Privilege, If(objUser.Enabled, 1, 0)})
                Next
            Next
            Return Done()
        End Function

        ''' <summary>The next enrollment of the list ReadAllUserID read; False after the last.</summary>
        Public Function GetAllUserID(ByVal dwMachineNumber As Integer, ByRef dwEnrollNumber As Integer, ByRef dwEnMachineNumber As Integer, ByRef dwBackupNumber As Integer, ByRef dwMachinePrivilege As Integer, ByRef dwEnable As Integer) As Boolean
            If Not Linked() Then Return False
            If queEntries.Count = 0 Then Return Fail(ERR_LOG_END)
            Dim arrEntry() As Integer = queEntries.Dequeue()
            dwEnrollNumber = arrEntry(0)
            dwEnMachineNumber = dwMachineNumber
            dwBackupNumber = arrEntry(1)
            dwMachinePrivilege = arrEntry(2)
            dwEnable = arrEntry(3)
            Return Done()
        End Function

        ''' <summary>
        ''' A password or card number comes back in dwPassWord; a template is written into the
        ''' caller's pinned Int32 array whose address is dwEnrollData (the rest of it zeroed).
        ''' </summary>
        Public Function GetEnrollData1(ByVal dwMachineNumber As Integer, ByVal dwEnrollNumber As Integer, ByVal dwBackupNumber As Integer, ByRef dwMachinePrivilege As Integer, ByVal dwEnrollData As Integer, ByRef dwPassWord As Integer) As Boolean
            If Not Linked() Then Return False
            Dim objUser As TerminalUser = User(objTerminal.Users(), dwEnrollNumber)
            If objUser Is Nothing Then Return Fail(ERR_INVALID_PARAM)
            dwMachinePrivilege = objUser.Privilege
            dwPassWord = 0
            Select Case dwBackupNumber
                Case 10
                    If Number(objUser.Password) = 0 Then Return Fail(ERR_INVALID_PARAM)
                    dwPassWord = Number(objUser.Password)
                Case 11
                    If Number(objUser.Card) = 0 Then Return Fail(ERR_INVALID_PARAM)
                    dwPassWord = Number(objUser.Card)
                Case Else
                    Dim objTemplate As TerminalTemplate = objTerminal.Templates().Find(Function(t) t.EnrollNo = objUser.EnrollNo AndAlso t.Index = dwBackupNumber)
                    If objTemplate Is Nothing Then Return Fail(ERR_INVALID_PARAM)
                    Dim intLength As Integer
                    Dim ptr As IntPtr = CallerArray(dwEnrollData, GetType(Integer), intLength)
                    If ptr = IntPtr.Zero Then Return Fail(ERR_INVALID_PARAM)
                    Dim arrWords(intLength - 1) As Integer
                    Dim arrStored() As String = objTemplate.Data.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                    For i As Integer = 0 To Math.Min(arrStored.Length, intLength) - 1
                        arrWords(i) = Integer.Parse(arrStored(i), CultureInfo.InvariantCulture)
                    Next
                    Marshal.Copy(arrWords, 0, ptr, intLength)
            End Select
            Return Done()
        End Function

        ''' <summary>
        ''' Stores a password or card number (dwPassWord) or a template read from the caller's
        ''' pinned Int32 array at dwEnrollData; a new enroll number makes a new user.
        ''' </summary>
        Public Function SetEnrollData1(ByVal dwMachineNumber As Integer, ByVal dwEnrollNumber As Integer, ByVal dwBackupNumber As Integer, ByVal dwMachinePrivilege As Integer, ByVal dwEnrollData As Integer, ByVal dwPassWord As Integer) As Boolean
            If Not Linked() Then Return False
            Dim lstUsers As List(Of TerminalUser) = objTerminal.Users()
            Dim objUser As TerminalUser = User(lstUsers, dwEnrollNumber)
            If objUser Is Nothing Then
                objUser = New TerminalUser With {.EnrollNo = dwEnrollNumber.ToString(), .Name = "", .Password = "", .Card = "", .Enabled = True}
                lstUsers.Add(objUser)
            End If
            objUser.Privilege = dwMachinePrivilege
            Select Case dwBackupNumber
                Case 10
                    objUser.Password = dwPassWord.ToString()
                Case 11
                    objUser.Card = dwPassWord.ToString()
                Case Else
                    Dim intLength As Integer
                    Dim ptr As IntPtr = CallerArray(dwEnrollData, GetType(Integer), intLength)
                    If ptr = IntPtr.Zero Then Return Fail(ERR_INVALID_PARAM)
                    Dim arrWords(intLength - 1) As Integer
                    Marshal.Copy(ptr, arrWords, 0, intLength)
                    ' Trailing zeros are the unused end of the caller's buffer.
                    Dim intUsed As Integer = Array.FindLastIndex(arrWords, Function(w) w <> 0) + 1
                    If intUsed = 0 Then Return Fail(ERR_INVALID_PARAM)
                    Dim lstTemplates As List(Of TerminalTemplate) = objTerminal.Templates()
                    lstTemplates.RemoveAll(Function(t) t.EnrollNo = objUser.EnrollNo AndAlso t.Index = dwBackupNumber)
                    lstTemplates.Add(New TerminalTemplate With {.EnrollNo = objUser.EnrollNo, .Index = dwBackupNumber, .Data = String.Join(" ", arrWords.Take(intUsed).Select(Function(w) w.ToString(CultureInfo.InvariantCulture)).ToArray())})
                    objTerminal.SaveTemplates(lstTemplates)
            End Select
            objTerminal.SaveUsers(lstUsers)
            Return Done()
        End Function

        ''' <summary>Removes one enrollment; a user left with none is removed too.</summary>
        Public Function DeleteEnrollData(ByVal dwMachineNumber As Integer, ByVal dwEnrollNumber As Integer, ByVal dwEnMachineNumber As Integer, ByVal dwBackupNumber As Integer) As Boolean
            If Not Linked() Then Return False
            Dim lstUsers As List(Of TerminalUser) = objTerminal.Users()
            Dim objUser As TerminalUser = User(lstUsers, dwEnrollNumber)
            If objUser Is Nothing Then Return Fail(ERR_INVALID_PARAM)
            Dim lstTemplates As List(Of TerminalTemplate) = objTerminal.Templates()
            Select Case dwBackupNumber
                Case 10
                    If Number(objUser.Password) = 0 Then Return Fail(ERR_INVALID_PARAM)
                    objUser.Password = ""
                Case 11
                    If Number(objUser.Card) = 0 Then Return Fail(ERR_INVALID_PARAM)
                    objUser.Card = ""
                Case Else
                    If lstTemplates.RemoveAll(Function(t) t.EnrollNo = objUser.EnrollNo AndAlso t.Index = dwBackupNumber) = 0 Then Return Fail(ERR_INVALID_PARAM)
                    objTerminal.SaveTemplates(lstTemplates)
            End Select
            If Number(objUser.Password) = 0 AndAlso Number(objUser.Card) = 0 AndAlso Not lstTemplates.Exists(Function(t) t.EnrollNo = objUser.EnrollNo) Then lstUsers.Remove(objUser)
            objTerminal.SaveUsers(lstUsers)
            Return Done()
        End Function

        ''' <summary>Removes every user with all their enrollments.</summary>
        Public Function EmptyEnrollData(ByVal dwMachineNumber As Integer) As Boolean
            If Not Linked() Then Return False
            objTerminal.SaveUsers(New List(Of TerminalUser))
            objTerminal.SaveTemplates(New List(Of TerminalTemplate))
            Return Done()
        End Function

        ''' <summary>Removes every user, enrollment and punch.</summary>
        Public Function ClearKeeperData(ByVal dwMachineNumber As Integer) As Boolean
            If Not EmptyEnrollData(dwMachineNumber) Then Return False
            objTerminal.ClearLog()
            Return Done()
        End Function

        ''' <summary>Names a user the terminal holds; an enroll number it doesn't hold fails.</summary>
        Public Function SetUserName1(ByVal dwMachineNumber As Integer, ByVal dwEnrollNumber As Integer, ByVal lpszUserName As String) As Boolean
            If Not Linked() Then Return False
            Dim lstUsers As List(Of TerminalUser) = objTerminal.Users()
            Dim objUser As TerminalUser = User(lstUsers, dwEnrollNumber)
            If objUser Is Nothing Then Return Fail(ERR_INVALID_PARAM)
            objUser.Name = If(lpszUserName, "")
            objTerminal.SaveUsers(lstUsers)
            Return Done()
        End Function

        Public Function ModifyPrivilege(ByVal dwMachineNumber As Integer, ByVal dwEnrollNumber As Integer, ByVal dwEnMachineNumber As Integer, ByVal dwBackupNumber As Integer, ByVal dwMachinePrivilege As Integer) As Boolean
            If Not Linked() Then Return False
            Dim lstUsers As List(Of TerminalUser) = objTerminal.Users()
            Dim objUser As TerminalUser = User(lstUsers, dwEnrollNumber)
            If objUser Is Nothing Then Return Fail(ERR_INVALID_PARAM)
            objUser.Privilege = dwMachinePrivilege
            objTerminal.SaveUsers(lstUsers)
            Return Done()
        End Function
#End Region

#Region "Punch log"
        ''' <summary>Reads the punch log that GetGeneralLogData then walks.</summary>
        Public Function ReadGeneralLogData(ByVal dwMachineNumber As Integer) As Boolean
            If Not Linked() Then Return False
            quePunches = New Queue(Of TerminalPunch)(objTerminal.Log().FindAll(Function(p) Number(p.EnrollNo) <> 0))
            Return Done()
        End Function

        ''' <summary>The next punch of the log ReadGeneralLogData read; False after the last.</summary>
        Public Function GetGeneralLogData(ByVal dwMachineNumber As Integer, ByRef dwTMachineNumber As Integer, ByRef dwEnrollNumber As Integer, ByRef dwEMachineNumber As Integer, ByRef dwVerifyMode As Integer, ByRef dwYear As Integer, ByRef dwMonth As Integer, ByRef dwDay As Integer, ByRef dwHour As Integer, ByRef dwMinute As Integer, ByRef dwSecond As Integer) As Boolean
            If Not Linked() Then Return False
            If quePunches.Count = 0 Then Return Fail(ERR_LOG_END)
            Dim objPunch As TerminalPunch = quePunches.Dequeue()
            dwTMachineNumber = dwMachineNumber
            dwEnrollNumber = Number(objPunch.EnrollNo)
            dwEMachineNumber = dwMachineNumber
            dwVerifyMode = objPunch.VerifyMode
            dwYear = objPunch.Time.Year
            dwMonth = objPunch.Time.Month
            dwDay = objPunch.Time.Day
            dwHour = objPunch.Time.Hour
            dwMinute = objPunch.Time.Minute
            dwSecond = objPunch.Time.Second
            Return Done()
        End Function

        Public Function EmptyGeneralLogData(ByVal dwMachineNumber As Integer) As Boolean
            If Not Linked() Then Return False
            objTerminal.ClearLog()
            Return Done()
        End Function
#End Region

#Region "Terminal status, settings and clock"
        ''' <summary>
        ''' Counts: 1 administrators, 2 users, 3 fingerprints, 4 passwords, 5 and 6 punches, 7 cards.
        ''' </summary>
        Public Function GetDeviceStatus(ByVal dwMachineNumber As Integer, ByVal dwStatus As Integer, ByRef dwValue As Integer) As Boolean
            If Not Linked() Then Return False
            Dim lstUsers As List(Of TerminalUser) = objTerminal.Users()
            Select Case dwStatus
                Case 1 : dwValue = lstUsers.FindAll(Function(u) u.Privilege > 0).Count
                Case 2 : dwValue = lstUsers.Count
                Case 3 : dwValue = objTerminal.Templates().FindAll(Function(t) t.Index < 10).Count
                Case 4 : dwValue = lstUsers.FindAll(Function(u) Number(u.Password) <> 0).Count
                Case 5, 6 : dwValue = objTerminal.Log().Count
                Case 7 : dwValue = lstUsers.FindAll(Function(u) Number(u.Card) <> 0).Count
                Case Else : Return Fail(ERR_INVALID_PARAM)
            End Select
            Return Done()
        End Function

        ''' <summary>Setting 1 to 13 from info.txt (DeviceInfo<n>); unset ones are 0, but 2, the machine number, is the one called.</summary>
        Public Function GetDeviceInfo(ByVal dwMachineNumber As Integer, ByVal dwInfo As Integer, ByRef dwValue As Integer) As Boolean
            If Not Linked() Then Return False
            If dwInfo < 1 OrElse dwInfo > 13 Then Return Fail(ERR_INVALID_PARAM)
            Dim strValue As String = objTerminal.Info("DeviceInfo" & dwInfo)
            dwValue = If(strValue = "" AndAlso dwInfo = 2, dwMachineNumber, Number(strValue))
            Return Done()
        End Function

        Public Function GetSerialNumber(ByVal dwMachineNumber As Integer, ByRef lpszSerialNumber As String) As Boolean
            If Not Linked() Then Return False
            lpszSerialNumber = objTerminal.SerialNumber
            Return Done()
        End Function

        ''' <summary>The terminal's clock; dwDayOfWeek counts from Sunday = 1.</summary>
        Public Function GetDeviceTime(ByVal dwMachineNumber As Integer, ByRef dwDay As Integer, ByRef dwMonth As Integer, ByRef dwYear As Integer, ByRef dwHour As Integer, ByRef dwMinute As Integer, ByRef dwSecond As Integer, ByRef dwDayOfWeek As Integer) As Boolean
            If Not Linked() Then Return False
            Dim dtClock As DateTime = objTerminal.Clock
            dwDay = dtClock.Day
            dwMonth = dtClock.Month
            dwYear = dtClock.Year
            dwHour = dtClock.Hour
            dwMinute = dtClock.Minute
            dwSecond = dtClock.Second
            dwDayOfWeek = dtClock.DayOfWeek + 1
            Return Done()
        End Function

        ''' <summary>Sets the terminal's clock to this machine's time.</summary>
        Public Function SetDeviceTime(ByVal dwMachineNumber As Integer) As Boolean
            If Not Linked() Then Return False
            objTerminal.Clock = DateTime.Now
            Return Done()
        End Function

        Public Function SetCompanyName1(ByVal dwMachineNumber As Integer, ByVal vKind As Integer, ByVal lpszCompanyName As String) As Boolean
            If Not Linked() Then Return False
            objTerminal.SetInfo("CompanyName", If(lpszCompanyName, ""))
            Return Done()
        End Function

        Public Function GetCompanyName1(ByVal dwMachineNumber As Integer, ByRef lpszCompanyName As String) As Boolean
            If Not Linked() Then Return False
            lpszCompanyName = objTerminal.Info("CompanyName")
            Return Done()
        End Function
#End Region

#Region "XML commands"
        ' A command is XML text made of <Tag>value</Tag> elements; GeneralOperationXML runs the one
        ' named by REQUEST and appends the answer's elements to the same text.

        Public Sub XML_AddString(ByRef lpszXML As String, ByVal lpszTag As String, ByVal lpszValue As String)
            lpszXML &= "<" & lpszTag & ">" & Security.SecurityElement.Escape(lpszValue) & "</" & lpszTag & ">"
        End Sub

        Public Sub XML_AddInt(ByRef lpszXML As String, ByVal lpszTag As String, ByVal nValue As Integer)
            XML_AddString(lpszXML, lpszTag, nValue.ToString(CultureInfo.InvariantCulture))
        End Sub

        Public Sub XML_AddLong(ByRef lpszXML As String, ByVal lpszTag As String, ByVal nValue As Integer)
            XML_AddString(lpszXML, lpszTag, nValue.ToString(CultureInfo.InvariantCulture))
        End Sub

        Private Shared Function XmlValue(ByVal strXml As String, ByVal strTag As String) As String
            Dim m As Match = Regex.Match(strXml, "<" & Regex.Escape(strTag) & ">(.*?)</" & Regex.Escape(strTag) & ">", RegexOptions.Singleline)
            If Not m.Success Then Return Nothing
            Return Net.WebUtility.HtmlDecode(m.Groups(1).Value)
        End Function

        ''' <summary>Runs GetUserPhotoData: the photo of UserID comes back as PhotoData (Base64).</summary>
        Public Function GeneralOperationXML(ByRef lpszReqNResXML As String) As Boolean
            If Not Linked() Then Return False
            Select Case XmlValue(lpszReqNResXML, "REQUEST")
                Case "GetUserPhotoData"
                    Dim strFile As String = objTerminal.PhotoFile(Number(XmlValue(lpszReqNResXML, "UserID")).ToString())
                    If Not File.Exists(strFile) Then Return Fail(ERR_INVALID_PARAM)
                    Dim arrPhoto() As Byte = File.ReadAllBytes(strFile)
                    XML_AddInt(lpszReqNResXML, "PhotoSize", arrPhoto.Length)
                    XML_AddString(lpszReqNResXML, "PhotoData", Convert.ToBase64String(arrPhoto))
                    Return Done()
                Case Else
                    Return Fail(ERR_INVALID_PARAM)
            End Select
        End Function

        ''' <summary>Copies the Base64 element lpszTag, up to dwLength bytes, into the caller's pinned byte array at dwData.</summary>
        Public Function XML_ParseBinaryLong(ByVal lpszXML As String, ByVal lpszTag As String, ByVal dwData As Integer, ByVal dwLength As Integer) As Boolean
            Dim strValue As String = XmlValue(lpszXML, lpszTag)
            If strValue Is Nothing Then Return Fail(ERR_INVALID_PARAM)
            Dim arrData() As Byte = Convert.FromBase64String(strValue)
            Dim intLength As Integer
            Dim ptr As IntPtr = CallerArray(dwData, GetType(Byte), intLength)
            If ptr = IntPtr.Zero Then Return Fail(ERR_INVALID_PARAM)
            Marshal.Copy(arrData, 0, ptr, Math.Min(arrData.Length, Math.Min(dwLength, intLength)))
            Return Done()
        End Function
#End Region

        ''' <summary>
        ''' The SDK takes the address of the caller's pinned array as a 32-bit number, as a 32-bit
        ''' program passes it. In a 64-bit process (Mono on x86-64) IntPtr.ToInt32 keeps only the
        ''' low half of the address, so the high half is looked for among this process's readable
        ''' mappings (/proc/self/maps; a large array lies apart from the small ones), and an address
        ''' is used only if an array of the same element type as a pinned array of our own is found
        ''' there; intLength gets its length. IntPtr.Zero when none is.
        ''' </summary>
        Private Shared Function CallerArray(ByVal intAddress As Integer, ByVal typElement As Type, ByRef intLength As Integer) As IntPtr
            Dim hProbe As GCHandle = GCHandle.Alloc(Array.CreateInstance(typElement, 1), GCHandleType.Pinned)
            Try
                Dim ptrProbe As IntPtr = hProbe.AddrOfPinnedObject()
                ' The array's type word sits before its length, which sits just before the data:
                ' four pointers before the data on Mono, two on the .NET Framework.
                Dim intTypeOffset As Integer = If(Type.GetType("Mono.Runtime") Is Nothing, 2, 4) * IntPtr.Size
                Dim lstCandidates As New List(Of Long)
                If IntPtr.Size = 4 Then
                    lstCandidates.Add(intAddress)
                Else
                    Dim lngLow As Long = CLng(intAddress) And &HFFFFFFFFL
                    For Each strLine As String In IO.File.ReadAllLines("/proc/self/maps")
                        Dim arrParts() As String = strLine.Split(" "c)
                        If arrParts.Length < 2 OrElse Not arrParts(1).StartsWith("r") Then Continue For
                        Dim arrRange() As String = arrParts(0).Split("-"c)
                        Dim lngStart As Long = Convert.ToInt64(arrRange(0), 16), lngEnd As Long = Convert.ToInt64(arrRange(1), 16)
                        For Each lngHigh As Long In {lngStart And &HFFFFFFFF00000000L, (lngEnd - 1) And &HFFFFFFFF00000000L}
                            Dim lngPtr As Long = lngHigh Or lngLow
                            If lngPtr - intTypeOffset >= lngStart AndAlso lngPtr < lngEnd AndAlso Not lstCandidates.Contains(lngPtr) Then lstCandidates.Add(lngPtr)
                        Next
                    Next
                End If
                For Each lngPtr As Long In lstCandidates
                    Dim ptr As New IntPtr(lngPtr)
                    If Marshal.ReadIntPtr(ptr, -intTypeOffset) <> Marshal.ReadIntPtr(ptrProbe, -intTypeOffset) Then Continue For
                    intLength = Marshal.ReadInt32(ptr, -IntPtr.Size)
                    Return ptr
                Next
                Return IntPtr.Zero
            Finally
                hProbe.Free()
            End Try
        End Function

    End Class

End Namespace
