' Part of the device SDK stand-ins (zkemkeeper, SBXPCLib, H_Bio), compiled into each of them: a
' time-attendance terminal kept as plain text files that a person can read and write, in a folder
' named by the terminal's address ("192.168.1.201_5005" for an IP address and port, "COM3" for a
' serial port, "USB", or a cloud id) under the device root: the DEVICE_ROOT environment variable,
' or "devices" beside the program. A terminal without a folder does not answer, like one that is
' switched off. The files (tab-separated, "#" starts a comment line, missing trailing fields take
' their defaults):
'   users.txt      EnrollNo  Name  Privilege(0)  Password  Card  Enabled(1)
'   templates.txt  EnrollNo  Index  Flag(0)  Data          fingerprint/face templates, as text
'   log.txt        EnrollNo  yyyy-MM-dd HH:mm:ss  VerifyMode(1)      the punch log
'   clock.txt      yyyy-MM-dd HH:mm:ss   the terminal's time when the file was written; it runs
'                  on from there (no file: the terminal shows this machine's time)
'   info.txt       Key=Value: SerialNumber, CompanyName, Password (communication password),
'                  DeviceInfo1..DeviceInfo13 (settings), ...
'   photos\<EnrollNo>.jpg   user photos
Imports System.Globalization
Imports System.Text

Friend Class Terminal
    Friend Const TimeFormat As String = "yyyy-MM-dd HH:mm:ss"
    Friend ReadOnly Folder As String

    Private Sub New(ByVal strFolder As String)
        Folder = strFolder
    End Sub

    Friend Shared ReadOnly Property Root As String
        Get
            Dim strRoot As String = Environment.GetEnvironmentVariable("DEVICE_ROOT")
            If String.IsNullOrEmpty(strRoot) Then strRoot = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "devices")
            Return strRoot
        End Get
    End Property

    ''' <summary>The terminal at this address, or Nothing when there is none.</summary>
    Friend Shared Function Open(ByVal strAddress As String) As Terminal
        Dim strFolder As String = Path.Combine(Root, strAddress)
        If Not Directory.Exists(strFolder) Then Return Nothing
        Return New Terminal(strFolder)
    End Function

    ''' <summary>False once the terminal's folder is gone: the link is lost.</summary>
    Friend ReadOnly Property Present As Boolean
        Get
            Return Directory.Exists(Folder)
        End Get
    End Property

    ''' <summary>Whether a link with this communication password is accepted (none set: any).</summary>
    Friend Function Accepts(ByVal lngPassword As Long) As Boolean
        Dim strPassword As String = Info("Password")
        Return strPassword = "" OrElse strPassword = "0" OrElse strPassword = lngPassword.ToString()
    End Function

    Private Function Rows(ByVal strFile As String) As List(Of String())
        Dim lst As New List(Of String())
        Dim strPath As String = Path.Combine(Folder, strFile)
        If File.Exists(strPath) Then
            For Each strLine In File.ReadAllLines(strPath, Encoding.UTF8)
                If strLine.Trim() = "" OrElse strLine.TrimStart().StartsWith("#") Then Continue For
                lst.Add(strLine.Split(ControlChars.Tab))
            Next
        End If
        Return lst
    End Function

    Private Sub WriteRows(ByVal strFile As String, ByVal strHeader As String, ByVal lst As IEnumerable(Of String()))
        Dim lstLines As New List(Of String) From {"# " & strHeader.Replace(" ", ControlChars.Tab)}
        For Each arr In lst
            lstLines.Add(String.Join(ControlChars.Tab, arr))
        Next
        File.WriteAllLines(Path.Combine(Folder, strFile), lstLines, New UTF8Encoding(False))
    End Sub

    Private Shared Function Field(ByVal arr() As String, ByVal i As Integer, Optional ByVal strDefault As String = "") As String
        If i < arr.Length AndAlso arr(i).Trim() <> "" Then Return arr(i).Trim()
        Return strDefault
    End Function

    Friend Function Users() As List(Of TerminalUser)
        Return Rows("users.txt").ConvertAll(Function(a) New TerminalUser With {.EnrollNo = Field(a, 0), .Name = Field(a, 1), .Privilege = CInt(Field(a, 2, "0")), .Password = Field(a, 3), .Card = Field(a, 4), .Enabled = Field(a, 5, "1") <> "0"})
    End Function

    Friend Sub SaveUsers(ByVal lst As List(Of TerminalUser))
        WriteRows("users.txt", "EnrollNo Name Privilege Password Card Enabled", lst.ConvertAll(Function(u) New String() {u.EnrollNo, u.Name, u.Privilege.ToString(), u.Password, u.Card, If(u.Enabled, "1", "0")}))
    End Sub

    Friend Function Templates() As List(Of TerminalTemplate)
        Return Rows("templates.txt").ConvertAll(Function(a) New TerminalTemplate With {.EnrollNo = Field(a, 0), .Index = CInt(Field(a, 1, "0")), .Flag = CInt(Field(a, 2, "0")), .Data = Field(a, 3)})
    End Function

    Friend Sub SaveTemplates(ByVal lst As List(Of TerminalTemplate))
        WriteRows("templates.txt", "EnrollNo Index Flag Data", lst.ConvertAll(Function(t) New String() {t.EnrollNo, t.Index.ToString(), t.Flag.ToString(), t.Data}))
    End Sub

    Friend Function Log() As List(Of TerminalPunch)
        Return Rows("log.txt").ConvertAll(Function(a) New TerminalPunch With {.EnrollNo = Field(a, 0), .Time = DateTime.ParseExact(Field(a, 1), TimeFormat, CultureInfo.InvariantCulture), .VerifyMode = CInt(Field(a, 2, "1"))})
    End Function

    Friend Sub ClearLog()
        WriteRows("log.txt", "EnrollNo Time VerifyMode", New List(Of String()))
    End Sub

    ''' <summary>The terminal's clock.</summary>
    Friend Property Clock As DateTime
        Get
            Dim strPath As String = Path.Combine(Folder, "clock.txt")
            If Not File.Exists(strPath) Then Return DateTime.Now
            Dim dtSet As DateTime = DateTime.ParseExact(File.ReadAllLines(strPath)(0).Trim(), TimeFormat, CultureInfo.InvariantCulture)
            Return dtSet.Add(DateTime.Now - File.GetLastWriteTime(strPath))
        End Get
        Set(ByVal value As DateTime)
            File.WriteAllText(Path.Combine(Folder, "clock.txt"), value.ToString(TimeFormat, CultureInfo.InvariantCulture) & Environment.NewLine)
        End Set
    End Property

    Friend Function Info(ByVal strKey As String) As String
        Dim strPath As String = Path.Combine(Folder, "info.txt")
        If File.Exists(strPath) Then
            For Each strLine In File.ReadAllLines(strPath, Encoding.UTF8)
                Dim i As Integer = strLine.IndexOf("="c)
                If i > 0 AndAlso strLine.Substring(0, i).Trim().Equals(strKey, StringComparison.OrdinalIgnoreCase) Then Return strLine.Substring(i + 1).Trim()
            Next
        End If
        Return ""
    End Function

    Friend Sub SetInfo(ByVal strKey As String, ByVal strValue As String)
        Dim strPath As String = Path.Combine(Folder, "info.txt")
        Dim lstLines As New List(Of String)
        If File.Exists(strPath) Then lstLines.AddRange(File.ReadAllLines(strPath, Encoding.UTF8))
        lstLines.RemoveAll(Function(s) s.Contains("=") AndAlso s.Substring(0, s.IndexOf("="c)).Trim().Equals(strKey, StringComparison.OrdinalIgnoreCase))
        lstLines.Add(strKey & "=" & strValue)
        File.WriteAllLines(strPath, lstLines, New UTF8Encoding(False))
    End Sub

    ''' <summary>The serial number from info.txt, or else the terminal's address.</summary>
    Friend ReadOnly Property SerialNumber As String
        Get
            Dim strSerial As String = Info("SerialNumber")
            Return If(strSerial = "", Path.GetFileName(Folder), strSerial)
        End Get
    End Property

    Friend Function PhotoFile(ByVal strEnrollNo As String) As String
        Return Path.Combine(Path.Combine(Folder, "photos"), strEnrollNo & ".jpg")
    End Function
End Class

Friend Class TerminalUser
    Friend EnrollNo, Name, Password, Card As String
    Friend Privilege As Integer
    Friend Enabled As Boolean
End Class

Friend Class TerminalTemplate
    Friend EnrollNo, Data As String
    Friend Index, Flag As Integer
End Class

Friend Class TerminalPunch
    Friend EnrollNo As String
    Friend Time As DateTime
    Friend VerifyMode As Integer
End Class
