' Creates, stores and checks a software license kept in three places: the current user's registry,
' an encrypted file at m_Variable.strWindowPath and, for server licenses, a database row.
' Save_DemoLic first has DeviceInformation put machine identifiers into shared m_Variable fields.
' It then builds a '^'-delimited license record, encrypts it, and writes it both through
' WriteRegistry and to the file. ValidateActivatedLic later uses CheckRegistry and ReadRegistry to
' fetch that record, decrypts and splits it, compares the copies, rechecks the hardware through
' CompareSystemInformation, and returns a status code string while setting license flags in
' m_Variable. Dates kept as separate registry values pass through Date2Milliseconds and
' Milliseconds2Date, which count milliseconds from the start of 1970.
Imports System.IO
Imports System
Imports System.Data.OleDb
Imports System.Security.Permissions
Imports System.ComponentModel
Imports System.Reflection
Imports Microsoft.Win32
Imports System.Security.Cryptography

''' <summary>
''' The module keeps no state of its own; everything shared between its methods lives in m_Variable.
''' </summary>
Module LicRegConfig

    ''' <summary>
    ''' Update data into software registry locations so subsequent calls will get the same information
    ''' </summary>
    Public Sub WriteRegistry(ByVal RegPath As String, ByVal ProductId As String, ByVal ValidFrom As DateTime, ByVal ValidTill As DateTime, ByVal ValidMachine As Integer, ByVal ValidEmployee As Integer, ByVal ValidStudent As Integer, ByVal LicenseStatus As String, ByVal strValColl As String)
        Try
            ' A Debug.txt file in the application folder turns on step-by-step message boxes; the
            ' same check recurs throughout the module.
            If File.Exists(m_Variable.G_AplPath & "\Debug.txt") = True Then
                MsgBox("Registration 1")
            End If

            ' These eight names, in this order, match the array in ReadRegistry, so positions in
            ' ReadRegistry's result (COLL at index 7, which ValidateActivatedLic reads) depend on
            ' both arrays staying identical.
            Dim sRegValues() As String = {"PId", "VF", "VT", "VM", "VS", "VE", "LC", "COLL"}
            ' CreateSubKey opens the key when it already exists, so a second call overwrites the
            ' same values instead of failing.
            Dim rkTmp As Microsoft.Win32.RegistryKey = Registry.CurrentUser.CreateSubKey(RegPath)
            Dim sKey As String
            For Each sKey In sRegValues
                Dim strData As String = String.Empty
                Select Case sKey
                    Case "PId"
                        strData = ProductId
                    Case "VF"
                        ' Dates are stored as millisecond counts written as text; for example,
                        ' midnight at the start of 1970-01-02 is stored as "86400000".
                        Dim ms2 As Double = Date2Milliseconds(ValidFrom)
                        strData = ms2.ToString
                    Case "VT"
                        Dim ms2 As Double = Date2Milliseconds(ValidTill)
                        strData = ms2.ToString
                    Case "VM"
                        strData = ValidMachine.ToString
                    Case "VS"
                        strData = ValidStudent.ToString
                    Case "VE"
                        strData = ValidEmployee.ToString
                    Case "LC"
                        strData = LicenseStatus
                    Case "COLL"
                        strData = strValColl
                End Select
                ' Every value is written as a string, numeric ones included, so readers always get
                ' text back.
                rkTmp.SetValue(sKey, strData) ' Save info to registry
            Next
            rkTmp.Close()
        Catch ex As Exception
            ' Values already written before a failure stay in the registry; nothing is rolled
            ' back.
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Converts given date to Milliseconds
    ''' </summary>
    Public Function Date2Milliseconds(ByVal d As DateTime) As Double
        Try
            ' The start point has an unspecified DateTimeKind and no time zone conversion is made,
            ' so the count is taken from whatever clock d was read from; dates before 1970 give
            ' negative results.
            Dim st As New DateTime(1970, 1, 1) 'January 1st, 1970 is our starting point
            ' ts is typed Object, so TotalMilliseconds is resolved late-bound on the TimeSpan
            ' returned by Subtract.
            Dim ts As Object = d.Subtract(st) 'Here we calculate the difference in time between date d and st
            Return ts.TotalMilliseconds 'return the result
        Catch ex As Exception
            ShowErrorMessage(ex)
            ' Returning 0 on error maps back to the very start of 1970 if passed to
            ' Milliseconds2Date.
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' CheckRegistry
    ''' 1. Check the license details in the register
    ''' </summary>
    Public Function CheckRegistry(ByVal path As String) As Boolean
        Try
            ' The key is opened read-only only to test whether it exists, and it is closed
            ' straight away.
            Dim rk As RegistryKey = Registry.CurrentUser.OpenSubKey(path)
            If rk Is Nothing Then
                Return False
            Else
                rk.Close()
                Return True
            End If
        Catch ex As Exception
            ' After an error the function falls through and returns the Boolean default, False.
            ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' Reads data from soft registry locations and returns a list of keypairs
    ''' </summary>
    ''' <param name="path">Registery sub key path.</param>
    Public Function ReadRegistry(ByVal path As String) As List(Of KeyValuePair(Of String, String))
        Try
            ' Each name is looked up in turn, so the list always has exactly these eight entries,
            ' in this order, whenever the key exists.
            Dim sRegValues() As String = {"PId", "VF", "VT", "VM", "VS", "VE", "LC", "COLL"}
            Dim lstValues As New List(Of KeyValuePair(Of String, String))
            Dim rkTmp As RegistryKey = Registry.CurrentUser.OpenSubKey(path)
            Dim sTmp As String = ""
            ' When the key is missing, an empty list is returned; callers that index by position
            ' must first confirm the key with CheckRegistry, as ValidateActivatedLic does.
            If rkTmp IsNot Nothing Then
                For Each sKey As String In sRegValues
                    ' A missing value becomes the text "NA". IIf evaluates both branches, so
                    ' GetValue runs twice, and the result is converted to String on assignment.
                    sTmp = IIf(rkTmp.GetValue(sKey) Is Nothing, "NA", rkTmp.GetValue(sKey))
                    lstValues.Add(New KeyValuePair(Of String, String)(sKey, sTmp))
                Next
                rkTmp.Close()
            End If
            Return lstValues
        Catch ex As Exception
            ' After an error the function returns Nothing rather than an empty list.
            ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' Validates application usage by comparing data in the registry.
    ''' </summary>
    Public Function CheckApplicationValidity(ByVal data As List(Of KeyValuePair(Of String, String))) As Boolean
        Try
            Dim valid As Boolean = True
            Dim strValidFrom As String = ""
            Dim strValidTill As String = ""
            Dim strLicStatus As String = ""
            Dim strValidFor As String = ""
            ' Values are picked out by the keys "i", "l", "r" and "t"; when a key appears more
            ' than once, the last one wins.
            For Each sTmp As KeyValuePair(Of String, String) In data
                If sTmp.Key = "i" Then
                    strValidFrom = sTmp.Value
                End If
                If sTmp.Key = "l" Then
                    strValidTill = sTmp.Value
                End If
                If sTmp.Key = "r" Then
                    strValidFor = sTmp.Value
                End If
                If sTmp.Key = "t" Then
                    strLicStatus = sTmp.Value
                End If
            Next
            Dim dtValidFrom As DateTime = Milliseconds2Date(Convert.ToDouble(strValidFrom))
            Dim dtValidTill As DateTime = Milliseconds2Date(Convert.ToDouble(strValidTill))
            ' The checks only ever lower valid, so any one failing condition is enough to make the
            ' result False.
            If dtValidFrom > dtValidTill Then valid = False
            ' This check compares against UtcNow, while the next one uses local Now.
            If dtValidFrom > DateTime.UtcNow Then valid = False
            ' Example: with a start 3 days ago and "r" = "10", start plus 10 days lies 7 days
            ' ahead of now, so valid becomes False; with "r" = "2" it lies 1 day in the past and
            ' valid stays True.
            If dtValidFrom.AddDays(Convert.ToInt32(strValidFor)) > DateTime.Now Then valid = False
            Return valid
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' Milliseconds to date
    ''' </summary>
    Public Function Milliseconds2Date(ByVal d As Double) As DateTime
        Try
            ' This is the inverse of Date2Milliseconds; for example, 86400000 gives midnight at
            ' the start of 1970-01-02.
            Dim ts As TimeSpan = TimeSpan.FromMilliseconds(d) 'We get a Timespan object from the amount of milliseconds
            Dim st As New DateTime(1970, 1, 1)
            Return st + ts 'Added to our start point
        Catch ex As Exception
            ' Values too large for TimeSpan or DateTime throw; the function then returns the
            ' DateTime default, DateTime.MinValue.
            ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' Checks if user has administrative privilege or not
    ''' </summary>
    Function IsAdministrator() As Boolean
        Try
            ' Checks whether the current Windows identity belongs to the built-in Administrators
            ' role; after an error the result is the default, False.
            Dim identity = Security.Principal.WindowsIdentity.GetCurrent()
            Dim principal = New Security.Principal.WindowsPrincipal(identity)
            Return principal.IsInRole(Security.Principal.WindowsBuiltInRole.Administrator)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' Check if the serial number is blocked or not
    ''' </summary>
    Public Function CheckBlockedLicenseStatus() As String
        Try
            Dim licensestatus As String = ""
            Dim dtLic As New DataTable
            ' Apostrophes in the serial are doubled so it stays inside the single-quoted argument
            ' of the stored procedure; only the first result table is read.
            dtLic = GetdataSet("exec udpCheckLicenseStatus '" & Replace(m_Variable.strProdSerial, "'", "''") & "'", m_Variable.strLicConString, "SQL").Tables(0)
            ' Any returned row counts as a block: the first column's text is shown and the
            ' application is asked to exit. Application.Exit returns to the caller, so the status
            ' is still returned.
            If dtLic.Rows.Count > 0 Then
                licensestatus = dtLic.Rows(0).Item(0).ToString
                MessageBox.Show(licensestatus, "Validated", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Application.Exit()
            End If
            Return licensestatus
        Catch ex As Exception
            ' Errors, including a failed database call, give an empty string, which is the same
            ' result as no row at all.
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Validate registry data.
    ''' </summary>
    Public Function ValidateActivatedLic() As String
        ' The result is one of these status codes: TRIALEXPIRED, INVALIDDATE, DEACTIVE,
        ' REGWINFAIL, MISMATCHCLIENTSERVER, REGDBFAIL, SYSINFO, LICEXPIRED, VALID, REGDEL or
        ' GETTRIAL. A Trial license that passes every check returns an empty string.
        Try
            Dim licensestatus As String = ""
            Dim strFilePath As String = Application.StartupPath & "\"
            Dim strArrDateTime() As String
            Dim dtvalid_file As String = ""
            Dim dtvalid_data As String = ""
            Dim strFileContent As String = ""
            ' CheckRegistry must succeed before ReadRegistry, because positional indexing below
            ' needs the full eight-entry list.
            If CheckRegistry(m_Variable.strRegPathG) Then
                Dim listTmp As List(Of KeyValuePair(Of String, String)) = ReadRegistry(m_Variable.strRegPathG)
                Dim sTmp As KeyValuePair(Of String, String)
                ' Index 7 is the COLL value, the encrypted license record saved by Save_DemoLic.
                sTmp = listTmp(7)
                Dim data As Object
                data = sTmp.Value.ToString
                Dim str() As String = {"NA"}
                If data <> "NA" Then
                    ' The record is split on '^'. When COLL is "NA", str keeps its single element,
                    ' and the Length test below sends control to the REGDEL/GETTRIAL decision.
                    str = EncDec.DecryptString(data).Split(Chr(94))
                End If
                If str.Length > 1 Then
                    ' Fields are read by position in the order Save_DemoLic writes them; the last
                    ' six are the machine identifiers that are later passed to
                    ' CompareSystemInformation in the same order.
                    m_Variable.strProdSerial = Convert.ToString(str(0))
                    Dim dtValidFrom As DateTime = stringToDate(str(1), "yyyy-MM-dd")
                    m_Variable.dtValidity = stringToDate(str(2), "yyyy-MM-dd HH:mm:ss")
                    Dim licactive As String = Convert.ToString(str(3))
                    Dim licvalid As String = Convert.ToString(str(4))
                    ' Integer.Parse throws on non-numeric fields; the outer catch then returns
                    ' "REGDEL".
                    m_Variable.intValid_Machine = Integer.Parse(str(5))
                    m_Variable.intValid_Emp = Integer.Parse(str(6))
                    m_Variable.intValid_Stu = Integer.Parse(str(7))
                    Dim valLicStatus As String = Convert.ToString(str(8))
                    m_Variable.strLicType = Convert.ToString(str(9))
                    Dim strCName As String = Convert.ToString(str(10))
                    Dim strMPName As String = Convert.ToString(str(11))
                    Dim strMBSName As String = Convert.ToString(str(12))
                    Dim strHDSName As String = Convert.ToString(str(13))
                    Dim strRTMSName As String = Convert.ToString(str(14))
                    Dim strTMName As String = Convert.ToString(str(15))
                    ' A trial fails when its end date is before today or its start date is after
                    ' today; only calendar dates are compared here, not times.
                    If m_Variable.strLicType = "Trial" And (m_Variable.dtValidity.Date < DateTime.Now.Date Or dtValidFrom.Date > DateTime.Now.Date) Then
                        licensestatus = "TRIALEXPIRED"
                        Return licensestatus
                    End If
                    ' A non-trial license marked "V" whose start date lies in the future is
                    ' flagged valid, yet the function returns INVALIDDATE immediately.
                    If m_Variable.strLicType <> "Trial" And licvalid = "V" And dtValidFrom.Date > DateTime.Now.Date Then
                        m_Variable.blnValidLic = True
                        licensestatus = "INVALIDDATE"
                        Return licensestatus
                    End If
                    ' "D" in the active field stops validation; any other value falls through, and
                    ' the license is marked active on the next line.
                    If licactive = "D" Then
                        m_Variable.blnActiveLic = False
                        licensestatus = "DEACTIVE"
                        Return licensestatus
                    End If
                    m_Variable.blnActiveLic = True
                    ' The file copy is read through IOFunction and then decrypted again, so it can
                    ' be compared with the decrypted registry record as plain text.
                    If IO.File.Exists(m_Variable.strWindowPath) Then
                        strFileContent = IOFunction.ReadDecriptFile(m_Variable.strWindowPath)
                        strFileContent = EncDec.DecryptString(strFileContent)
                    Else
                        strFileContent = ""
                    End If
                    ' Only non-trial Server licenses load the database copy from company_rules row
                    ' 1; in every other case dtvalid_file stays empty.
                    If valLicStatus = "Server" And m_Variable.strLicType <> "Trial" Then
                        Dim dS As DataSet = GetdataSet("select value from company_rules where id=1", m_Variable.G_ConString, "SQL")
                        If dS.Tables(0).Rows.Count > 0 Then
                            dtvalid_file = dS.Tables(0).Rows(0).Item(0).ToString
                        End If
                        If dtvalid_file.Length > 0 Then
                            dtvalid_file = EncDec.DecryptString(dtvalid_file)
                        Else
                            dtvalid_file = ""
                        End If
                    End If
                    dtvalid_data = EncDec.DecryptString(data)
                    ' For Client licenses, the registry and file copies must match exactly
                    ' whenever either one is present.
                    If valLicStatus = "Client" Then
                        If dtvalid_data.Length > 0 Or strFileContent.Length > 0 Then
                            If dtvalid_data <> strFileContent Then
                                licensestatus = "REGWINFAIL"
                                Return licensestatus
                            End If
                            ' The comparison copy is split on '^' like the registry record, and
                            ' fields at the same index are compared.
                            strArrDateTime = dtvalid_file.Split(Chr(94))
                            Dim strArrDateTimeR() As String = dtvalid_data.Split(Chr(94))
                            ' Index 3 holds the active flag; "D", in any case, means the
                            ' comparison copy is deactivated.
                            If strArrDateTime(3).ToUpper = "D" Then
                                MessageBox.Show("License at server is De-activated. Please activate server license and try again", "Contact with support team", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                licensestatus = "MISMATCHCLIENTSERVER"
                                Return licensestatus
                            End If
                            ' Indexes 5, 6 and 7 hold the three licensed count fields; after
                            ' trimming, each must match the registry record.
                            If strArrDateTime(5).Trim <> strArrDateTimeR(5).Trim Then
                                MessageBox.Show("Use of valid device mismatch for Server and Client license", "Contact with support team", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                licensestatus = "MISMATCHCLIENTSERVER"
                                Return licensestatus
                            End If
                            If strArrDateTime(6).Trim <> strArrDateTimeR(6).Trim Then
                                MessageBox.Show("Use of valid employee mismatch for Server and Client license", "Contact with support team", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                licensestatus = "MISMATCHCLIENTSERVER"
                                Return licensestatus
                            End If
                            If strArrDateTime(7).Trim <> strArrDateTimeR(7).Trim Then
                                MessageBox.Show("Use of valid Student mismatch for Server and Client license", "Contact with support team", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                licensestatus = "MISMATCHCLIENTSERVER"
                                Return licensestatus
                            End If
                        End If
                    Else
                        ' For non-Client licenses, matching registry and file copies go straight
                        ' to the hardware check; a mismatch is REGWINFAIL.
                        If dtvalid_data.Length > 0 Or strFileContent.Length > 0 Then
                            If dtvalid_data = strFileContent Then
                                GoTo CheckSys
                            Else
                                licensestatus = "REGWINFAIL"
                                Return licensestatus
                            End If
                        Else
                            ' This branch is reached only when both the registry and file copies
                            ' are empty; a non-trial license is then compared against the database
                            ' copy.
                            If (dtvalid_data.Length > 0 Or dtvalid_file.Length > 0) And m_Variable.strLicType <> "Trial" Then
                                If dtvalid_data <> dtvalid_file Then
                                    licensestatus = "REGDBFAIL"
                                    Return licensestatus
                                End If
                            End If
                        End If
                    End If
CheckSys:
                    ' If any of the six stored identifiers differs from the current machine,
                    ' validation stops with SYSINFO.
                    If CompareSystemInformation(strCName, strMPName, strMBSName, strHDSName, strRTMSName, strTMName) = False Then
                        licensestatus = "SYSINFO"
                        Return licensestatus
                    End If
                    ' LICEXPIRED covers a license marked "I" or one whose end date is before
                    ' today.
                    If m_Variable.strLicType <> "Trial" And (licvalid = "I" Or m_Variable.dtValidity.Date < DateTime.Now.Date) Then
                        m_Variable.blnValidLic = False
                        licensestatus = "LICEXPIRED"
                    ElseIf m_Variable.strLicType <> "Trial" And licvalid = "V" And m_Variable.dtValidity >= DateTime.Now Then
                        m_Variable.blnValidLic = True
                        licensestatus = "VALID"
                    End If
                Else
                    ' A malformed or missing record with the file copy still present is reported
                    ' as REGDEL; with no file copy, GETTRIAL.
                    If IO.File.Exists(m_Variable.strWindowPath) Then
                        licensestatus = "REGDEL"
                    Else
                        licensestatus = "GETTRIAL"
                    End If
                End If
            Else
                ' With no registry key, the same file-presence rule decides between REGDEL and
                ' GETTRIAL.
                If IO.File.Exists(m_Variable.strWindowPath) Then
                    licensestatus = "REGDEL"
                Else
                    licensestatus = "GETTRIAL"
                End If
            End If
            Return licensestatus
        Catch ex As Exception
            ' Every exception, including indexing past the split fields, is reported as REGDEL.
            Return "REGDEL"
        End Try
    End Function

    ''' <summary>
    ''' Check OS Name and Lic Machine Name
    ''' </summary>
    Public Function CompareSystemInformation(ByVal strSysName As String, ByVal strOSName As String, ByVal strProcessorSerial As String, ByVal strMBSerial As String, ByVal strHDSerial As String, ByVal strTotMemory As String) As Boolean
        Try
            ' Each WMI class is read the same way DeviceInformation reads it, so on an unchanged
            ' machine the values match what was stored when the license was saved.
            Dim mos As New Management.ManagementObjectSearcher("SELECT * FROM Win32_OperatingSystem")
            Dim strOSName1 As String
            Dim strOSVersion As String
            Dim strSysName1 As String
            Dim strProcessorSerial1 As String
            Dim strMBSerial1 As String
            Dim strHDSerial1 As String
            Dim strMACSerial As String
            Dim strTotMemory1 As String
            ' For classes that return several instances, the loop overwrites on each pass, so the
            ' last instance's value is kept; an empty value becomes "NONE".
            For Each OS As Management.ManagementObject In mos.Get
                If Convert.ToString(OS("name")) = String.Empty Then
                    strOSName1 = "NONE"
                Else
                    strOSName1 = Convert.ToString(OS("name"))
                End If
                If Convert.ToString(OS("version")) = String.Empty Then
                    strOSVersion = "NONE"
                Else
                    strOSVersion = Convert.ToString(OS("version"))
                End If
                If Convert.ToString(OS("csname")) = String.Empty Then
                    strSysName1 = "NONE"
                Else
                    strSysName1 = Convert.ToString(OS("csname"))
                End If
            Next
            mos = New Management.ManagementObjectSearcher("select * from Win32_Processor")
            For Each OS As Management.ManagementObject In mos.Get
                If Convert.ToString(OS("ProcessorId")) = String.Empty Then
                    strProcessorSerial1 = "NONE"
                Else
                    strProcessorSerial1 = Convert.ToString(OS("ProcessorId"))
                End If
            Next

            'mac address
            If Convert.ToString(getMacAddress) = String.Empty Then
                ' getMacAddress is called once for the emptiness test and again for the value.
                strMACSerial = "NONE"
            Else
                strMACSerial = Convert.ToString(getMacAddress)
            End If

            mos = New Management.ManagementObjectSearcher("select * from Win32_BaseBoard")
            For Each OS As Management.ManagementObject In mos.Get
                ' The emptiness test trims the serial, but the value kept is not trimmed, matching
                ' DeviceInformation.
                If Convert.ToString(OS("SerialNumber")).Trim = String.Empty Then
                    strMBSerial1 = "NONE"
                Else
                    strMBSerial1 = Convert.ToString(OS("SerialNumber"))
                End If
            Next

            If File.Exists(m_Variable.G_AplPath & "\Debug.txt") = True Then
                MsgBox("Get HDisk Info")
            End If
            ' A failing disk query does not abort the comparison; the disk serial becomes "NONE"
            ' and the remaining queries continue.
            Try
                strHDSerial1 = ""
                mos = New Management.ManagementObjectSearcher("SELECT * FROM Win32_PhysicalMedia")
                ' Only the first physical medium is used; Exit For leaves after the first
                ' instance, whether or not it is empty.
                For Each OS As Management.ManagementObject In mos.Get
                    If Convert.ToString(OS("SerialNumber")) = String.Empty Then
                        strHDSerial1 = "NONE"
                        Exit For
                    Else
                        strHDSerial1 = Convert.ToString(OS("SerialNumber"))
                        Exit For
                    End If
                Next

                If File.Exists(m_Variable.G_AplPath & "\Debug.txt") = True Then
                    MsgBox(strHDSerial1)
                End If
            Catch ex As Exception
                strHDSerial1 = "NONE"
                ShowErrorMessage(ex)
            End Try

            mos = New Management.ManagementObjectSearcher("SELECT * FROM Win32_ComputerSystem")
            For Each OS As Management.ManagementObject In mos.Get
                If Convert.ToString(OS("totalphysicalmemory")) = String.Empty Then
                    strTotMemory1 = "NONE"
                Else
                    strTotMemory1 = Convert.ToString(OS("totalphysicalmemory"))
                End If
            Next
            ' All six identifiers must match exactly, case included; any single difference shows
            ' the mismatch message and returns False.
            If strOSName1 <> strOSName Or strSysName1 <> strSysName Or strProcessorSerial1 <> strProcessorSerial Or strMBSerial1 <> strMBSerial Or strHDSerial1 <> strHDSerial Or strTotMemory1 <> strTotMemory Then
                MessageBox.Show("System information mismatched, Please verify...", "Contact with your system administrator", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            Else
                Return True

            End If
        Catch ex As Exception
            ' Errors in the WMI queries make the machine count as mismatched.
            Return False
        End Try
    End Function

    ''' <summary>
    ''' To save demo license at the time of installation session and registry session
    ''' To overwrite current license with trial license and update registry
    ''' </summary>
    Public Function Save_DemoLic() As Boolean
        Try
            If File.Exists(m_Variable.G_AplPath & "\Debug.txt") = True Then
                MsgBox("Trial Setup")
            End If

            ' Today's local time is rebuilt without its fractional seconds.
            Dim TodayDate As DateTime = New DateTime(Date.Now.Year, Date.Now.Month, Date.Now.Day, Date.Now.Hour, Date.Now.Minute, Date.Now.Second)
            Dim DateValidFrom As DateTime = TodayDate.Date
            ' For example, a run on day D at 14:30:15 gives a start of D at 00:00 and an end of
            ' D+7 at 23:59:59.
            Dim DateValid As DateTime = DateValidFrom.AddDays(7).AddHours(23).AddMinutes(59).AddSeconds(59)
            Dim strValidFrom As DateTime = TodayDate
            Dim strLicType As String = "Trial"
            Dim strValidTill As DateTime = DateValid
            Dim strActive As String = "A"
            Dim strLicStatus As String = "V"
            ' The string literals are converted to Integer on assignment, giving 10, 150 and 500.
            Dim strValidFor As Integer = "10"
            Dim strValidMachine As Integer = "150"
            Dim strValidStudent As Integer = "500"
            Dim strSerialCheck As String = "Server"
            Dim strProdSerial As String = "Trial"
            ' DeviceInformation must run first, because the record below reads the machine
            ' identifiers it stores in m_Variable.
            DeviceInformation()
            ' The sixteen '^'-separated fields are in the order ValidateActivatedLic indexes, with
            ' "Trial" in both positions 0 and 9.
            Dim licdata As String = strLicType & "^" & strValidFrom.ToString("yyyy-MM-dd") & "^" & strValidTill.ToString("yyyy-MM-dd HH:mm:ss") & "^" & strActive & "^" & strLicStatus & "^" & strValidFor & "^" & strValidMachine & "^" & strValidStudent & "^" & strSerialCheck & "^" & strProdSerial & "^" & m_Variable.strSysName & "^" & m_Variable.strOSName & "^" & m_Variable.strProcessorSerial & "^" & m_Variable.strMBSerial & "^" & m_Variable.strHDSerial & "^" & m_Variable.strTotMemory
            Dim strLicString As String = EncDec.EncryptData(licdata)
            ' Arguments are matched by position: VM receives 10, VE receives 150, VS receives 500,
            ' LC receives "Trial", and COLL receives the encrypted record.
            WriteRegistry(m_Variable.strRegPathG, strLicType, strValidFrom, strValidTill, strValidFor, strValidMachine, strValidStudent, strProdSerial, strLicString)
            ' Any earlier file copy is deleted, so afterwards the file and the registry COLL value
            ' hold the same encrypted text, which is what ValidateActivatedLic compares.
            If File.Exists(m_Variable.strWindowPath) Then
                IO.File.Delete(m_Variable.strWindowPath)
            End If
            If File.Exists(m_Variable.G_AplPath & "\Debug.txt") = True Then
                MsgBox("Registration 2")
            End If

            ' A failed file save returns False, even though the registry has already been updated.
            If IOFunction.SaveEncriptFile(m_Variable.strWindowPath, strLicString) = False Then
                MessageBox.Show("Trial License configuration not applied... Contact system administrator!", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            ' Any exception is shown as a plain message box, and False is returned.
            MsgBox(ex.Message.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' To Capture the Machine information
    ''' </summary>
    Public Sub DeviceInformation()
        Try
            If File.Exists(m_Variable.G_AplPath & "\Debug.txt") = True Then
                MsgBox("Get OS Info")
            End If
            ' Results go into shared m_Variable fields, which Save_DemoLic then reads. Each empty
            ' WMI value is stored as "NONE" so the saved record never holds an empty field.
            Dim mos As New Management.ManagementObjectSearcher("SELECT * FROM Win32_OperatingSystem")
            For Each OS As Management.ManagementObject In mos.Get
                If Convert.ToString(OS("name")) = String.Empty Then
                    m_Variable.strOSName = "NONE"
                Else
                    m_Variable.strOSName = Convert.ToString(OS("name"))
                End If
                If Convert.ToString(OS("version")) = String.Empty Then
                    m_Variable.strOSVersion = "NONE"
                Else
                    m_Variable.strOSVersion = Convert.ToString(OS("version"))
                End If

                If Convert.ToString(OS("csname")) = String.Empty Then
                    m_Variable.strSysName = "NONE"
                Else
                    m_Variable.strSysName = Convert.ToString(OS("csname"))
                End If
            Next

            If File.Exists(m_Variable.G_AplPath & "\Debug.txt") = True Then
                MsgBox("Get Processor Info")
            End If
            mos = New Management.ManagementObjectSearcher("select * from Win32_Processor")
            ' On machines with several processors, the last processor's ID is kept.
            For Each OS As Management.ManagementObject In mos.Get
                If Convert.ToString(OS("ProcessorId")) = String.Empty Then
                    m_Variable.strProcessorSerial = "NONE"
                Else
                    m_Variable.strProcessorSerial = Convert.ToString(OS("ProcessorId"))
                End If
            Next

            'mac address
            If File.Exists(m_Variable.G_AplPath & "\Debug.txt") = True Then
                MsgBox("Get MAC Info")
            End If
            If Convert.ToString(getMacAddress) = String.Empty Then
                m_Variable.strMACSerial = "NONE"
            Else
                m_Variable.strMACSerial = Convert.ToString(getMacAddress)
            End If

            If File.Exists(m_Variable.G_AplPath & "\Debug.txt") = True Then
                MsgBox("Get MBoard Info")
            End If
            mos = New Management.ManagementObjectSearcher("select * from Win32_BaseBoard")
            ' Emptiness is judged on the trimmed serial, but the untrimmed serial is what gets
            ' stored.
            For Each OS As Management.ManagementObject In mos.Get
                If Convert.ToString(OS("SerialNumber")).Trim = String.Empty Then
                    m_Variable.strMBSerial = "NONE"
                Else
                    m_Variable.strMBSerial = Convert.ToString(OS("SerialNumber"))
                End If
            Next

            If File.Exists(m_Variable.G_AplPath & "\Debug.txt") = True Then
                MsgBox("Get HDisk Info")
            End If
            Try
                ' The disk serial is cleared first, so if the query returns no media it stays an
                ' empty string instead of "NONE".
                m_Variable.strHDSerial = ""
                mos = New Management.ManagementObjectSearcher("SELECT * FROM Win32_PhysicalMedia")
                ' Only the first physical medium is read; Exit For leaves after the first
                ' instance.
                For Each OS As Management.ManagementObject In mos.Get
                    If Convert.ToString(OS("SerialNumber")) = String.Empty Then
                        m_Variable.strHDSerial = "NONE"
                        Exit For
                    Else
                        m_Variable.strHDSerial = Convert.ToString(OS("SerialNumber"))
                        Exit For
                    End If
                Next

                If File.Exists(m_Variable.G_AplPath & "\Debug.txt") = True Then
                    MsgBox(m_Variable.strHDSerial)
                End If
            Catch ex As Exception
                ' A failing disk query sets "NONE" and lets the memory query still run.
                m_Variable.strHDSerial = "NONE"
                ShowErrorMessage(ex)
            End Try

            If File.Exists(m_Variable.G_AplPath & "\Debug.txt") = True Then
                MsgBox("Get Memory Info")
            End If
            mos = New Management.ManagementObjectSearcher("SELECT * FROM Win32_ComputerSystem")
            For Each OS As Management.ManagementObject In mos.Get
                If Convert.ToString(OS("totalphysicalmemory")) = String.Empty Then
                    m_Variable.strTotMemory = "NONE"
                Else
                    m_Variable.strTotMemory = Convert.ToString(OS("totalphysicalmemory"))
                End If
            Next
        Catch ex As Exception
            ' An error outside the disk query skips every later query, leaving those m_Variable
            ' fields with their previous values.
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub

End Module
