' Stand-in for the zkemkeeper SDK (a terminal maker's COM library): Connect_Net links to the
' terminal kept as files in the folder "<IP address>_<port>" under the device root (see
' Terminal.vb), and the calls read and write its users, card numbers and fingerprint and face
' templates there. Only the members the program calls are here.
Public Class CZKEM
    Private objTerminal As Terminal
    Private lstUsers As List(Of TerminalUser)
    Private intNextUser As Integer
    ''' <summary>The user last read by SSR_GetAllUserInfo or written by SSR_SetUserInfo.</summary>
    Private strCurrentUser As String

    Public Function Connect_Net(ByVal IPAdd As String, ByVal Portl As Integer) As Boolean
        objTerminal = Terminal.Open(IPAdd & "_" & Portl)
        Return objTerminal IsNot Nothing
    End Function

    Public Sub Disconnect()
        objTerminal = Nothing
        lstUsers = Nothing
    End Sub

    Private Function Linked() As Boolean
        Return objTerminal IsNot Nothing AndAlso objTerminal.Present
    End Function

    ''' <summary>Locks (False) or frees (True) the terminal's keypad while it is worked on.</summary>
    Public Function EnableDevice(ByVal dwMachineNumber As Integer, ByVal bFlag As Boolean) As Boolean
        Return Linked()
    End Function

    ''' <summary>Reads the user list that SSR_GetAllUserInfo then walks.</summary>
    Public Function ReadAllUserID(ByVal dwMachineNumber As Integer) As Boolean
        If Not Linked() Then Return False
        lstUsers = objTerminal.Users()
        intNextUser = 0
        Return True
    End Function

    Public Function ReadAllTemplate(ByVal dwMachineNumber As Integer) As Boolean
        Return Linked()
    End Function

    Public Function SSR_GetAllUserInfo(ByVal dwMachineNumber As Integer, ByRef dwEnrollNumber As String, ByRef Name As String, ByRef Password As String, ByRef Privilege As Integer, ByRef Enabled As Boolean) As Boolean
        If Not Linked() OrElse lstUsers Is Nothing OrElse intNextUser >= lstUsers.Count Then Return False
        Dim objUser As TerminalUser = lstUsers(intNextUser)
        intNextUser += 1
        strCurrentUser = objUser.EnrollNo
        dwEnrollNumber = objUser.EnrollNo
        Name = objUser.Name
        Password = objUser.Password
        Privilege = objUser.Privilege
        Enabled = objUser.Enabled
        Return True
    End Function

    ''' <summary>The card number of the current user.</summary>
    Public Function GetStrCardNumber(ByRef ACardNumber As String) As Boolean
        If Not Linked() OrElse strCurrentUser Is Nothing Then Return False
        Dim objUser As TerminalUser = objTerminal.Users().Find(Function(u) u.EnrollNo = strCurrentUser)
        If objUser Is Nothing Then Return False
        ACardNumber = objUser.Card
        Return True
    End Function

    Private Function FindTemplate(ByVal strEnrollNo As String, ByVal intIndex As Integer) As TerminalTemplate
        If Not Linked() Then Return Nothing
        Return objTerminal.Templates().Find(Function(t) t.EnrollNo = strEnrollNo AndAlso t.Index = intIndex)
    End Function

    Public Function GetUserTmpExStr(ByVal dwMachineNumber As Integer, ByVal dwEnrollNumber As String, ByVal dwFingerIndex As Integer, ByRef Flag As Integer, ByRef TmpData As String, ByRef TmpLength As Integer) As Boolean
        Dim objTemplate As TerminalTemplate = FindTemplate(dwEnrollNumber, dwFingerIndex)
        If objTemplate Is Nothing Then Return False
        Flag = objTemplate.Flag
        TmpData = objTemplate.Data
        TmpLength = objTemplate.Data.Length
        Return True
    End Function

    Public Function GetUserFaceStr(ByVal dwMachineNumber As Integer, ByVal dwEnrollNumber As String, ByVal dwFaceIndex As Integer, ByRef TmpData As String, ByRef TmpLength As Integer) As Boolean
        Dim objTemplate As TerminalTemplate = FindTemplate(dwEnrollNumber, dwFaceIndex)
        If objTemplate Is Nothing Then Return False
        TmpData = objTemplate.Data
        TmpLength = objTemplate.Data.Length
        Return True
    End Function

    ''' <summary>Adds the user, or changes the one with this number; it becomes the current user.</summary>
    Public Function SSR_SetUserInfo(ByVal dwMachineNumber As Integer, ByVal dwEnrollNumber As String, ByVal Name As String, ByVal Password As String, ByVal Privilege As Integer, ByVal Enabled As Boolean) As Boolean
        If Not Linked() OrElse String.IsNullOrEmpty(dwEnrollNumber) Then Return False
        Dim lst As List(Of TerminalUser) = objTerminal.Users()
        Dim objUser As TerminalUser = lst.Find(Function(u) u.EnrollNo = dwEnrollNumber)
        If objUser Is Nothing Then
            objUser = New TerminalUser With {.EnrollNo = dwEnrollNumber, .Card = ""}
            lst.Add(objUser)
        End If
        objUser.Name = If(Name, "")
        objUser.Password = If(Password, "")
        objUser.Privilege = Privilege
        objUser.Enabled = Enabled
        objTerminal.SaveUsers(lst)
        strCurrentUser = dwEnrollNumber
        Return True
    End Function

    ''' <summary>Sets the card number of the current user.</summary>
    Public Function SetStrCardNumber(ByVal ACardNumber As String) As Boolean
        If Not Linked() OrElse strCurrentUser Is Nothing Then Return False
        Dim lst As List(Of TerminalUser) = objTerminal.Users()
        Dim objUser As TerminalUser = lst.Find(Function(u) u.EnrollNo = strCurrentUser)
        If objUser Is Nothing Then Return False
        objUser.Card = If(ACardNumber, "")
        objTerminal.SaveUsers(lst)
        Return True
    End Function

    Private Function SaveTemplate(ByVal strEnrollNo As String, ByVal intIndex As Integer, ByVal intFlag As Integer, ByVal strData As String) As Boolean
        If Not Linked() OrElse String.IsNullOrEmpty(strData) Then Return False
        Dim lst As List(Of TerminalTemplate) = objTerminal.Templates()
        lst.RemoveAll(Function(t) t.EnrollNo = strEnrollNo AndAlso t.Index = intIndex)
        lst.Add(New TerminalTemplate With {.EnrollNo = strEnrollNo, .Index = intIndex, .Flag = intFlag, .Data = strData})
        objTerminal.SaveTemplates(lst)
        Return True
    End Function

    Public Function SetUserTmpExStr(ByVal dwMachineNumber As Integer, ByVal dwEnrollNumber As String, ByVal dwFingerIndex As Integer, ByVal Flag As Integer, ByVal TmpData As String) As Boolean
        Return SaveTemplate(dwEnrollNumber, dwFingerIndex, Flag, TmpData)
    End Function

    Public Function SetUserFaceStr(ByVal dwMachineNumber As Integer, ByVal dwEnrollNumber As String, ByVal dwFaceIndex As Integer, ByVal TmpData As String, ByVal TmpLength As Integer) As Boolean
        Return SaveTemplate(dwEnrollNumber, dwFaceIndex, 0, TmpData)
    End Function

    ''' <summary>Makes the terminal take up the data written to it; the files already hold it.</summary>
    Public Function RefreshData(ByVal dwMachineNumber As Integer) As Boolean
        Return Linked()
    End Function
End Class

''' <summary>The class behind CZKEM, as the COM library names it.</summary>
Public Class CZKEMClass
    Inherits CZKEM
End Class
