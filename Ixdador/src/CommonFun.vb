Imports System
Imports System.Collections.Generic
Imports System.Text.RegularExpressions


Friend Class CommonFun

    ' 判定是否成功
    Public Shared Function isCmdExecSuccess(resultStr As String) As Boolean
        Dim firstPos As Integer = resultStr.IndexOf("success")
        If firstPos >= 0 Then
            Return True
        End If
        Return False
    End Function


    ' 获取温湿窗时间
    Public Shared Function getHWDeviceTime(resultStr As String) As String
        ' Adding 6 skips the five characters of "time=" and one more. For time="081530" the result
        ' is 081530.
        Dim firstPos As Integer = resultStr.IndexOf("time=")
        Dim subTime As String = resultStr.Substring(firstPos + 6)
        Dim secondPos As Integer = subTime.IndexOf("""")
        Return subTime.Substring(0, secondPos)
    End Function

    ''' <summary>
    ''' The result keeps the "start_time=" label and everything up to "end_time=". If "end_time="
    ''' comes first or is missing, the length is negative and Substring throws.
    ''' </summary>
    Public Shared Function getDayLightStartTime(resultStr As String) As String
        Dim firstPos As Integer = resultStr.IndexOf("start_time=")
        Dim secondPos As Integer = resultStr.IndexOf("end_time=")
        Dim timeStr As String = resultStr.Substring(firstPos, secondPos - firstPos)
        Return timeStr
    End Function

    ''' <summary>
    ''' The result keeps the "end_time=" label. The first " )" has to come after it, otherwise
    ''' Substring throws.
    ''' </summary>
    Public Shared Function getDayLightEndTime(resultStr As String) As String
        Dim firstPos As Integer = resultStr.IndexOf("end_time=")
        Dim secondPos As Integer = resultStr.IndexOf(" )")
        Dim timeStr As String = resultStr.Substring(firstPos, secondPos - firstPos)
        Return timeStr
    End Function

    ''' <summary>
    ''' The status starts 9 characters past "success" and ends at the first ")" in the whole reply,
    ''' so that ")" must lie further on.
    ''' </summary>
    Public Shared Function getWorkStatus(resultStr As String) As String
        Dim firstPos As Integer = resultStr.IndexOf("success") + 9
        Dim secondPos As Integer = resultStr.IndexOf(")")
        Dim workStatus As String = resultStr.Substring(firstPos, secondPos - firstPos)

        Return workStatus
    End Function

    ''' <summary>
    ''' In a VB string a backslash is ordinary text, so to the regex \" is simply a quote.
    ''' </summary>
    Public Shared Function getAllEmployeeID(resultStr As String) As List(Of String)
        Dim mcs As Text.RegularExpressions.MatchCollection
        Dim patternStr As String = "id=\""([0-9]+)\"""
        mcs = Regex.Matches(resultStr, patternStr)
        Dim listEmployee As New List(Of String)
        Dim intLen As Integer
        Dim employeeID As String

        For Each ma As Match In mcs
            intLen = ma.Value.Length
            ' Drops the four characters of id=" and the closing quote. id="1024" has length 9, so
            ' Substring(4, 4) gives 1024.
            employeeID = ma.Value.Substring(4, intLen - 5)
            listEmployee.Add(employeeID)
        Next

        Return listEmployee
    End Function

    Public Shared Function getAllPicName(strResult As String) As List(Of String)
        Dim listPicName As New List(Of String)
        Dim fileName As String
        Dim pos As Integer
        Dim posSubStr As Integer
        ' Each pass cuts the text at the closing quote, so the loop ends once no name=" is left.
        ' An opening name=" without a closing quote makes Substring throw.
        While (strResult.IndexOf("name=""") <> -1)
            posSubStr = strResult.IndexOf("name=""") + ("name=""").Length
            strResult = strResult.Substring(posSubStr)

            pos = strResult.IndexOf("""")

            fileName = strResult.Substring(0, pos)
            listPicName.Add(fileName)

            '截取掉图片名
            strResult = strResult.Substring(pos)
        End While

        Return listPicName
    End Function

    Public Shared Function getPicNameFromPath(strPicPathName As String) As String
        ' With no backslash, LastIndexOf gives -1 and pos becomes 0, so the whole string is
        ' returned. For pics\a.jpg the result is a.jpg.
        Dim pos As Integer = strPicPathName.LastIndexOf("\"c) + 1
        Dim strPicName As String = strPicPathName.Substring(pos, strPicPathName.Length - pos)

        Return strPicName
    End Function

    Public Shared Function isValidIPPort(strIPPort As String) As Boolean
        If Regex.IsMatch(strIPPort, "^[0-9]{1,6}$") Then
            ' Accepts 1025 to 65534, because both bounds are exclusive and &HFFFF is 65535.
            If Integer.Parse(strIPPort) > 1024 AndAlso Integer.Parse(strIPPort) < &HFFFF Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    Public Shared Function isValidPassword(strPwd As String) As Boolean
        ' An empty password is accepted.
        If strPwd = "" Then
            Return True
        End If
        If Regex.IsMatch(strPwd, "^[0-9]{1,8}$") Then
            Return True
        End If

        Return False
    End Function

    Public Shared Function isValidIP(ip As String) As Boolean
        '判断是否有4段
        If Regex.IsMatch(ip, "^[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}$") Then
            ' The anchored pattern already ensures four parts of one to three digits, so Parse
            ' cannot fail here. The range check rejects parts such as 256 or 999.
            Dim strNums As String() = ip.Split("."c)
            '能分割成4段
            If strNums.Length = 4 Then
                Dim num1 As Integer = Integer.Parse(strNums(0))
                Dim num2 As Integer = Integer.Parse(strNums(1))
                Dim num3 As Integer = Integer.Parse(strNums(2))
                Dim num4 As Integer = Integer.Parse(strNums(3))

                '每一段都等于属于0到255之间
                If (num1 >= 0 AndAlso num1 <= 255) AndAlso (num2 >= 0 AndAlso num2 <= 255) AndAlso (num3 >= 0 AndAlso num3 <= 255) AndAlso (num4 >= 0 AndAlso num4 <= 255) Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    ' 补齐三位
    Public Shared Function formatIPAddress(ip As String) As String
        Dim formatIP As String = ""
        Dim strNums As String() = ip.Split("."c)
        Dim i As Integer
        For i = 0 To 4 - 1
            If strNums(i).Length <> 3 Then
                If strNums(i).Length = 1 Then
                    strNums(i) = "00" + strNums(i)
                Else
                    strNums(i) = "0" + strNums(i)
                End If
            Else
                strNums(i) = strNums(i)
            End If
        Next
        formatIP = strNums(0) + "." + strNums(1) + "." + strNums(2) + "." + strNums(3)

        Return formatIP
    End Function

    ''' <summary>
    ''' Joins the parts with no separator. Applied to formatIPAddress output, the result is always
    ''' 12 digits, e.g. 010000012255.
    ''' </summary>
    Public Shared Function removeIPDot(ip As String) As String
        Dim i As Integer
        Dim strNums As String() = ip.Split("."c)
        Dim formatip As String = ""

        For i = 0 To strNums.Length - 1 Step 1
            formatip += strNums(i)
        Next
        Return formatip
    End Function
End Class
