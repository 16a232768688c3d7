' Re-activates a license already installed on this machine, against a central license database. On
' load it reads an encrypted settings file to build the license-server connection string, then
' reads the encrypted Lic.ini record. It checks that record against the shorter status file at
' strWindowPath and against the live hardware. The activate button validates the serial and key in
' VerifyLicense, which also loads the server's record into the shared fields. The serial's first
' letter then selects ActDeAct_NewLic for the newer tables, or the rest of btnAct_Click for the
' older ones. Both paths refresh the hardware values, write registration rows on the server, store
' an encrypted status locally and rewrite Lic.ini; because Load, VerifyLicense and
' DeviceInformation all fill the same fields in turn, that call order matters.
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO
Imports System.Management
Public Class frmUpdateLic
    Dim objDevice As BCLEFM.TORMENEXDevice
    ''' <summary>
    ''' Full caret-separated license record that is written to Lic.ini at the end of activation. Its
    ''' field order is the order frmRegistration_Load reads back by index: three dates, edition,
    ''' serial, key, organisation and contact data, hardware values, the two status letters, the two
    ''' limits, connection mode and database kind.
    ''' </summary>
    Dim strLic As String
    ''' <summary>
    ''' Holds "SQL", "ACCESS" or "ORACLE". Access uses the company_rules column value_data and every
    ''' other kind uses value. SQL gets MM/dd/yyyy dates in the TraRegDtl inserts, while the other
    ''' kinds get yyyy/MM/dd.
    ''' </summary>
    Dim strDatabaseType As String
    Dim strSystemCode As String
    ''' <summary>
    ''' Activation timestamp. It comes from Lic.ini, then from the server row in VerifyLicense, and
    ''' on a first activation it is replaced by the server clock when the status file exists.
    ''' </summary>
    Dim dtActivation As DateTime
    ''' <summary>
    ''' End of the license period. Comparing its date part with the server date decides whether the
    ''' validity letter is V or I.
    ''' </summary>
    Dim dtValid As DateTime
    ''' <summary>
    ''' Surrender date. The value 01/01/1900 is the sentinel for "not surrendered", both in the SQL
    ''' isnull defaults and in the check in VerifyLicense.
    ''' </summary>
    Dim stSurrDt As DateTime
    Dim strEdition As String
    ''' <summary>
    ''' License serial. btnAct_Click requires exactly 9 characters, and the first letter (S or F)
    ''' picks the old or the new table family in VerifyLicense.
    ''' </summary>
    Dim strSerial As String
    ''' <summary>
    ''' License key. It must be 19 characters long and must equal the uppercase result of
    ''' IOFunction.Sno_validate for the serial.
    ''' </summary>
    Dim strKey As String
    Dim strOrg As String
    Dim strOrgEmail As String
    Dim strOrgPhone As String
    Dim strOrgAdd1 As String
    Dim strOrgAdd2 As String
    Dim strOrgCountry As String
    Dim strOrgState As String
    Dim strOrgCity As String
    Dim strOrgPin As String
    ''' <summary>
    ''' The hardware fields from here to strTotMemory are filled three times in turn. First they
    ''' come from Lic.ini on load, then from the server record in VerifyLicense, then from the live
    ''' machine in DeviceInformation, just before they are written back.
    ''' </summary>
    Dim strSysName As String
    Dim strOSName As String
    Dim strOSVersion As String
    Dim strProcessorSerial As String
    Dim strMACSerial As String
    Dim strMBSerial As String
    Dim strHDSerial As String
    Dim strTotMemory As String
    Dim strContName As String
    Dim strContEmail As String
    Dim strContMobile As String

    Dim strSql As String
    Dim strLicpath As String
    ''' <summary>
    ''' Activation status letter: "A", "D" or empty. btnExit_Click uses it to decide between closing
    ''' the form and exiting the application.
    ''' </summary>
    Dim strActStatus As String
    ''' <summary>
    ''' Validity letter, "V" or "I". Both activation paths recompute it from dtValid against the
    ''' server date.
    ''' </summary>
    Dim strValidStatus As String
    ''' <summary>
    ''' Seven-field status record: "A", validity date, validity letter, machine limit, employee
    ''' limit, serial, connection mode. It is saved to the file at strWindowPath and, in server
    ''' mode, encrypted into company_rules row 1.
    ''' </summary>
    Dim strValid As String
    ''' <summary>
    ''' These fields, down to strSerialType, are filled from the status file only when no
    ''' registration row exists for the serial yet.
    ''' </summary>
    Dim strWinActStatus As String
    Dim strWinValidStatus As String
    Dim strDbVerify As String
    ''' <summary>
    ''' Holds "Server" or "Client". Server mode writes the status into the local company_rules row.
    ''' Client mode instead requires an active, valid server status already stored there.
    ''' </summary>
    Dim strConModeStatus As String
    Dim strSerialType As String
    ''' <summary>
    ''' Connection string for the Product_Lic database on the license server. It is built in Load
    ''' from LicServer.ini and used for every server query and for Insert_Multiple_Tran.
    ''' </summary>
    Dim strConString As String
    Dim Ds_SerialInfo As DataSet
    Dim strSplitData() As String
    Dim strCol() As String
    ''' <summary>
    ''' Number of existing registration rows for the serial. Zero selects the first-activation
    ''' branch, which inserts a new row instead of surrendering and replacing the current one.
    ''' </summary>
    Dim intActCnt As Integer
    ''' <summary>
    ''' Progress window created in btnAct_Click before VerifyLicense runs. The activation paths
    ''' dispose it before showing their outcome messages, so it must exist before either path
    ''' starts.
    ''' </summary>
    Dim df As MyProgress
    ''' <summary>
    ''' Machine identifier and its type label, worked out in Load. They are written into MstLicReq
    ''' when the old-table path registers a serial that has no request row yet.
    ''' </summary>
    Dim strCurrSysId As String
    Dim strCurrSysIdType As String
    ''' <summary>
    ''' System id and id type stored on the server for the serial. They are read in VerifyLicense
    ''' and stay blank for old-table serials, because that query selects empty literals.
    ''' </summary>
    Dim strLicSysId As String
    Dim strLicSysIdType As String

    ''' <summary>
    ''' Paint handler that outlines the form in blue. It is attached only after Load has passed all
    ''' of its license checks.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim obj As Control = DirectCast(sender, Control)
        ' Handles paint events for the form itself only, matched by name.
        If obj.Name = Me.Name Then
            ' Uses Width-1 and Height-1 so that the right and bottom edges of the one-pixel
            ' rectangle fall inside the drawable area rather than just outside it.
            e.Graphics.DrawRectangle(New Pen(Color.Blue), New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End If
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Resize handler. The border depends on the form size, so the whole surface is invalidated to
    ''' repaint it at the new edges. MyBase is used because this private overload shares the Control
    ''' method's name.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.Invalidate()
    End Sub
    ''' <summary>
    ''' Sending this message with the caption hit-test code makes Windows treat a press as a left
    ''' click on a title bar, which starts the system's own window-move loop.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN = &HA1
    Public Const HT_CAPTION = &H2
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    ''' <summary>
    ''' Lets the borderless form be dragged by its header panel, except while blnWizardOn is set.
    ''' The mouse capture the panel takes on MouseDown is released first, so that Windows can run
    ''' the move loop.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        If blnWizardOn Then Exit Sub
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0&)
    End Sub
    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted SQL literal, and turns Nothing into
    ''' an empty string. For example, it's becomes it''s.
    ''' </summary>
    Private Function SqlText(ByVal strValue As String) As String
        Return If(strValue, "").Replace("'", "''")
    End Function
    ''' <summary>
    ''' Overwrites the shared hardware fields with live values from WMI. Activation paths call it so
    ''' the rows and files they write describe this machine rather than the values on record. Each
    ''' empty value becomes NONE, the same marker the load-time tamper check produces.
    ''' </summary>
    Private Sub DeviceInformation()
        ' Store serial numbers of hardware devices 
        Try
            Dim moSearcher As ManagementObjectSearcher
            ' OPERATING SYSTEM INFO
            moSearcher = New ManagementObjectSearcher("SELECT * FROM Win32_OperatingSystem")
            ' Every matching instance is visited and each one overwrites the fields, so when there
            ' are several the last one returned wins.
            For Each moOperatingSys As ManagementObject In moSearcher.Get()
                ' Convert.ToString turns a null WMI property into an empty string, so a missing
                ' value and a blank value both end up as NONE.
                If Convert.ToString(moOperatingSys("name")) = String.Empty Then
                    strOSName = "NONE"
                Else
                    strOSName = Convert.ToString(moOperatingSys("name"))
                End If
                If Convert.ToString(moOperatingSys("version")) = String.Empty Then
                    strOSVersion = "NONE"
                Else
                    strOSVersion = Convert.ToString(moOperatingSys("version"))
                End If

                If Convert.ToString(moOperatingSys("csname")) = String.Empty Then
                    strSysName = "NONE"
                Else
                    strSysName = Convert.ToString(moOperatingSys("csname"))
                End If
            Next

            ' With more than one processor the loop keeps the last ProcessorId returned.
            moSearcher = New ManagementObjectSearcher("select * from Win32_Processor")
            For Each mo As ManagementObject In moSearcher.Get()
                If Convert.ToString(mo("ProcessorId")) = String.Empty Then
                    strProcessorSerial = "NONE"
                Else
                    strProcessorSerial = Convert.ToString(mo("ProcessorId"))
                End If

            Next
            ' GetMACAddress runs once to test for emptiness and again to fetch the value. It
            ' yields the first IP-enabled adapter's address without colons.
            If Convert.ToString(GetMACAddress()) = String.Empty Then
                strMACSerial = "NONE"
            Else
                strMACSerial = Convert.ToString(GetMACAddress())
            End If

            moSearcher = New ManagementObjectSearcher("select * from Win32_BaseBoard")
            For Each mo As ManagementObject In moSearcher.Get()
                ' The emptiness test trims whitespace, so an all-blank board serial becomes NONE,
                ' but a non-blank serial is stored untrimmed.
                If Convert.ToString(mo("SerialNumber")).Trim = String.Empty Then
                    strMBSerial = "NONE"
                Else
                    strMBSerial = Convert.ToString(mo("SerialNumber"))
                End If

            Next
            ' Only the first disk returned is used, because both branches leave the loop after one
            ' instance.
            moSearcher = New ManagementObjectSearcher("SELECT * FROM Win32_DiskDrive")
            For Each mo As ManagementObject In moSearcher.Get()
                If Convert.ToString(mo("SerialNumber")) = String.Empty Then
                    strHDSerial = "NONE"
                    Exit For
                Else
                    strHDSerial = Convert.ToString(mo("SerialNumber"))
                    Exit For
                End If
            Next
            ' Total physical memory in bytes, stored as text, so a changed amount of RAM shows up
            ' as a string mismatch.
            moSearcher = New ManagementObjectSearcher("SELECT * FROM Win32_ComputerSystem")
            For Each mo As ManagementObject In moSearcher.Get()
                If Convert.ToString(mo("totalphysicalmemory")) = String.Empty Then
                    strTotMemory = "NONE"
                Else
                    strTotMemory = Convert.ToString(mo("totalphysicalmemory"))
                End If

            Next

        Catch ex As Exception
            ' On a WMI failure only a message is shown. The fields set before the failure keep
            ' their new values and the rest keep their earlier ones.
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Builds a machine identity string from WMI without touching the shared hardware fields,
    ''' because its locals shadow them. It returns "UUID*" followed by product UUID, processor, MAC,
    ''' board, disk, memory and BIOS serial joined by tildes, with all dashes removed. If anything
    ''' throws, the error is shown and Nothing is returned.
    ''' </summary>
    Private Function GetSystemCode() As String
        Try
            Dim strCurrSystem As String
            Dim strUUID As String = ""
            Dim strProcessorSerial As String = ""
            Dim strMACSerial As String = ""
            Dim strMBSerial As String = ""
            Dim strHDSerial As String = ""
            Dim strTotMemory As String = ""
            Dim strBiosSerial As String = ""
            Dim moSearcher As ManagementObjectSearcher
            Dim moc As ManagementObjectCollection
            Dim mc As ManagementClass = New ManagementClass("Win32_ComputerSystemProduct")
            moc = mc.GetInstances()
            ' Only the first product instance is read. A null UUID value makes Trim throw, which
            ' leads to the error path.
            For Each mo As ManagementObject In moc
                strUUID = (mo.Properties("UUID").Value.Trim()).ToString()
                Exit For
            Next
            ' An all-F or all-zero UUID is cleared to an empty field instead of being used in the
            ' identity.
            If strUUID.ToUpper = "FFFFFFFF-FFFF-FFFF-FFFF-FFFFFFFFFFFF" Or strUUID.ToUpper = "00000000-0000-0000-0000-000000000000" Then
                strUUID = ""
            End If

            moSearcher = New ManagementObjectSearcher("select * from Win32_Processor")
            For Each mo As ManagementObject In moSearcher.Get()
                If Convert.ToString(mo("ProcessorId")).Trim = String.Empty Then
                    strProcessorSerial = ""
                Else
                    strProcessorSerial = Convert.ToString(mo("ProcessorId"))
                End If
            Next
            If Convert.ToString(GetMACAddress()) = String.Empty Then
                strMACSerial = ""
            Else
                strMACSerial = Convert.ToString(GetMACAddress())
            End If
            moSearcher = New ManagementObjectSearcher("select * from Win32_BaseBoard")
            For Each mo As ManagementObject In moSearcher.Get()
                If Convert.ToString(mo("SerialNumber")).Trim = String.Empty Then
                    strMBSerial = ""
                Else
                    strMBSerial = Convert.ToString(mo("SerialNumber"))
                End If
            Next
            ' An empty disk serial becomes NONE here, while the other empty parts become empty
            ' strings, so the identity layout stays fixed either way.
            moSearcher = New ManagementObjectSearcher("SELECT * FROM Win32_DiskDrive")
            For Each mo As ManagementObject In moSearcher.Get()
                If Convert.ToString(mo("SerialNumber")) = String.Empty Then
                    strHDSerial = "NONE"
                    Exit For
                Else
                    strHDSerial = Convert.ToString(mo("SerialNumber"))
                    Exit For
                End If
            Next
            moSearcher = New ManagementObjectSearcher("SELECT * FROM Win32_ComputerSystem")
            For Each mo As ManagementObject In moSearcher.Get()
                If Convert.ToString(mo("totalphysicalmemory")) = String.Empty Then
                    strTotMemory = ""
                Else
                    strTotMemory = Convert.ToString(mo("totalphysicalmemory"))
                End If
            Next
            moSearcher = New ManagementObjectSearcher("select * from Win32_BIOS")
            For Each mo As ManagementObject In moSearcher.Get()
                If Convert.ToString(mo("SerialNumber")).Trim = String.Empty Then
                    strBiosSerial = ""
                Else
                    strBiosSerial = Convert.ToString(mo("SerialNumber"))
                End If
            Next
            ' Example layout with dashes still present: uuid~cpu~mac~board~disk~memory~bios. Empty
            ' parts leave adjacent tildes, such as uuid~~mac.
            strCurrSystem = strUUID & "~" & strProcessorSerial & "~" & strMACSerial & "~" & strMBSerial & "~" & strHDSerial & "~" & strTotMemory & "~" & strBiosSerial
            ' Removing every dash keeps Load's later Split on "-" at exactly three parts, because
            ' the only dashes left are the two that Load adds itself.
            strCurrSystem = Replace(strCurrSystem, "-", "")
            ' The asterisk separates a fixed prefix from the device data, which lets Load split
            ' the two apart.
            strCurrSystem = "UUID" & "*" & strCurrSystem
            Return strCurrSystem
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Function
    ''' <summary>
    ''' Folds the digits of strKey into a Long, doubling the running total at each step, then adds
    ''' ONtime_ and returns the sum as text. If an exception occurs, ShowErrorMessage is called and
    ''' the function returns Nothing.
    ''' </summary>
    Public Function GetSerial(ByVal strKey As String, ByVal ONtime_ As Integer) As String
        Dim strSerialNo As String
        Try
            strSerialNo = ""
            strSerialNo = strKey
            Dim Serial As Long = 0
            Dim PosV As Integer = 1
            For Each Curr As Char In strSerialNo
                If Char.IsDigit(Curr) Then
                    ' Serial += Serial + x means Serial = 2*Serial + x. For digit d at position
                    ' PosV, x is d*2*PosV. Example "12": '1' gives 0*2+1*2=2, then '2' gives
                    ' 2*2+2*4=12.
                    Serial += Serial + (Int32.Parse(Curr) * (PosV * 2))
                ElseIf Char.IsLetter(Curr) Then
                    Select Case Curr.ToString.ToUpper
                        Case "A"""
                            Serial += Serial + (10 * (PosV * 2))
                        Case "B"""
                            Serial += Serial + (11 * (PosV * 2))
                        Case "C"""
                            Serial += Serial + (12 * (PosV * 2))
                        Case "D"""
                            Serial += Serial + (13 * (PosV * 2))
                        Case "E"""
                            Serial += Serial + (14 * (PosV * 2))
                        Case "F"""
                            Serial += Serial + (15 * (PosV * 2))
                        Case "F"""
                            Serial += Serial + (15 * (PosV * 2))
                    End Select
                End If
                ' The position advances for every character, so characters that add nothing still
                ' raise the weight of the characters after them.
                PosV += 1
            Next
            ' The Long sum plus ONtime_ is converted implicitly to the String return type. For the
            ' "12" example with ONtime_ 5, the result is "17".
            Return Serial + ONtime_
        Catch ex As Exception
            Call ShowErrorMessage(ex)
        End Try
    End Function
    ''' <summary>
    ''' Maps each character to the digit sum of its offset from 'A', after uppercasing, and
    ''' concatenates the sums. Example "ABK": A gives 0, so the loop is skipped and "0" is added; B
    ''' gives 1; K gives 10, so 1+0=1. The result is "011".
    ''' </summary>
    Public Function ConvertAlphaToNumber(ByVal key As String) As String
        Dim intDigit As Integer
        Dim tmpsum As Integer
        Dim intTmp As Integer
        Dim Commer As String
        tmpsum = 0
        Commer = ""
        For Each Curr As Char In key.ToUpper
            ' Characters at or below 'A', such as digits and punctuation, give an offset of zero
            ' or less, so they skip the loop and contribute "0".
            intTmp = Asc(Curr) - 65
            ' Adds the decimal digits of the offset. For example, Z has offset 25, so 5+2=7.
            Do While intTmp > 0
                intDigit = intTmp Mod 10
                tmpsum = tmpsum + intDigit
                intTmp = Int(intTmp / 10)
            Loop
            ' Each character contributes its own sum, so the output has one or more digits per
            ' input character. Offsets 1 to 25 give exactly one digit each.
            Commer += tmpsum.ToString
            tmpsum = 0
        Next
        Return Commer
    End Function

    ''' <summary>
    ''' Works out this machine's identifier, picks the database kind, and builds the license-server
    ''' connection. It then loads Lic.ini into the shared fields and checks it against the status
    ''' file and the live hardware. Every failure path exits before the border handlers are
    ''' attached, so only a fully checked load shows the blue frame.
    ''' </summary>
    Private Sub frmRegistration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' If GetSystemCode fails it returns Nothing, and the Split below then throws into the
            ' outer catch, which shows the message.
            Dim strEnCriptSystem As String = GetSystemCode()
            Dim strSameMachCode() As String = strEnCriptSystem.Split("*")
            ' Part 0 is the fixed prefix placed before the asterisk, turned into digits. Part 1 is
            ' the tilde-joined device data, kept as is.
            Dim strNumUuid As String = ConvertAlphaToNumber(strSameMachCode(0).Replace("*", ""))
            Dim strNumPrd As String = ConvertAlphaToNumber("Ixdador")
            Dim strsysDevice As String = strSameMachCode(1).ToString
            Dim strTemp As String
            ' Layout: digits-for-prefix - device data - digits-for-product-name. Both digit parts
            ' come from ConvertAlphaToNumber.
            strTemp = strNumUuid & "-" & strsysDevice & "-" & strNumPrd
            strTemp = strTemp.Trim

            ' Inserts the product name's seven letters at indexes 2, 5, 8, ..., 20. Each index is
            ' measured in the string as already grown by the earlier inserts, so the string must
            ' have at least 20 characters by the last insert.
            Dim intStrTemp As Integer = 2
            For Each Curr As Char In "Ixdador"
                strTemp = strTemp.Insert(intStrTemp, Curr)
                intStrTemp += 3
            Next

            ' The value is encrypted and decrypted straight back. Only the decrypted result is
            ' used from here on.
            Dim strEnCriptedSno1 As String = EncDec.EncryptDataTest(strTemp)
            Dim strDecriptedSno As String = EncDec.DecryptStringTest(strEnCriptedSno1)

            ' Replace removes every occurrence of each letter, case-sensitively, so matching
            ' characters that were already in the device data are removed too.
            For Each Curr As Char In "Ixdador"
                strDecriptedSno = strDecriptedSno.Replace(Curr, "")
            Next
            ' The split yields the prefix code, the device data and the product code, because
            ' GetSystemCode already removed the dashes.
            Dim strConvSno() As String = strDecriptedSno.Split("-")
            ' The prefix code is matched against three fixed codes to choose a type label, and
            ' BOARD is the fallback for any other value.
            Dim strDeviceInfo As String = IIf(strConvSno(0) = "2283", "UUID", IIf(strConvSno(0) = "6852", "Processor", IIf(strConvSno(0) = "1859", "BIOS", "BOARD")))
            strCurrSysId = strConvSno(1)
            strCurrSysIdType = strDeviceInfo

            ' The global flags override the type passed to the constructor. When neither flag is
            ' set, ORACLE is chosen.
            If blnSqlServer Then
                strDatabaseType = "SQL"
            ElseIf blnAccess Then
                strDatabaseType = "ACCESS"
            Else
                strDatabaseType = "ORACLE"
            End If
            strLicpath = G_AplPath
            ' Without LicServer.ini there is no way to reach the license server, so the form
            ' closes immediately.
            If File.Exists(strLicpath & "\" & "LicServer.ini") = False Then
                MessageBox.Show("sorry could not register with the License server", "configure file is missing", MessageBoxButtons.OK)
                Me.Close()
                Exit Sub
            End If
            Dim strToDecriptedServer As String = IOFunction.ReadDecriptFile(G_AplPath & "\" & "LicServer.ini").ToString
            ' The decrypted settings are caret-separated: server, port, user id and password. They
            ' are joined as Server=host,port against the Product_Lic database.
            Dim strServerSetting() As String = strToDecriptedServer.Split("^")
            If strServerSetting.Length > 0 Then
                strConString = "Server=" & strServerSetting(0).ToString & "," & strServerSetting(1).ToString & ";Database=Product_Lic;User Id=" & strServerSetting(2).ToString & ";Password=" & strServerSetting(3).ToString & ";"
            End If

            ' Lic.ini must already exist, since this form updates an installed license. Its
            ' absence is handled in the Else branch below.
            If File.Exists(strLicpath & "\" & "Lic.ini") = True Then

                strSplitData = IOFunction.ReadDecriptFile(strLicpath & "\" & "Lic.ini").ToString.Split("^")
                If strSplitData.Length > 0 Then
                    ' Dates are parsed with the fixed MM/dd/yyyy HH:mm:ss pattern, the same
                    ' pattern the activation paths write with the invariant culture.
                    dtActivation = stringToDate(strSplitData(0), "MM/dd/yyyy HH:mm:ss")
                    dtValid = stringToDate(strSplitData(1), "MM/dd/yyyy HH:mm:ss")
                    stSurrDt = stringToDate(strSplitData(2), "MM/dd/yyyy HH:mm:ss")
                    strEdition = Convert.ToString(strSplitData(3))
                    strSerial = Convert.ToString(strSplitData(4))
                    strKey = Convert.ToString(strSplitData(5))
                    strOrg = Convert.ToString(strSplitData(6))
                    strOrgEmail = Convert.ToString(strSplitData(7))
                    strOrgPhone = Convert.ToString(strSplitData(8))
                    strOrgAdd1 = Convert.ToString(strSplitData(9))
                    strOrgAdd2 = Convert.ToString(strSplitData(10))
                    strOrgCountry = Convert.ToString(strSplitData(11))
                    strOrgState = Convert.ToString(strSplitData(12))
                    strOrgCity = Convert.ToString(strSplitData(13))
                    strOrgPin = Convert.ToString(strSplitData(14))
                    strSysName = Convert.ToString(strSplitData(15))
                    strOSName = Convert.ToString(strSplitData(16))
                    strOSVersion = Convert.ToString(strSplitData(17))
                    strProcessorSerial = Convert.ToString(strSplitData(18))
                    strMACSerial = Convert.ToString(strSplitData(19))
                    strMBSerial = Convert.ToString(strSplitData(20))
                    strHDSerial = Convert.ToString(strSplitData(21))
                    strTotMemory = Convert.ToString(strSplitData(22))
                    strContName = Convert.ToString(strSplitData(23))
                    strContEmail = Convert.ToString(strSplitData(24))
                    strContMobile = Convert.ToString(strSplitData(25))
                    strActStatus = Convert.ToString(strSplitData(26))
                    strValidStatus = Convert.ToString(strSplitData(27))
                    ' Fields 28 and 29 are the machine and employee limits. A non-numeric value
                    ' makes Integer.Parse throw into the outer catch.
                    intValid_Machine = Integer.Parse(strSplitData(28))
                    intValid_Emp = Integer.Parse(strSplitData(29))
                    ' Records with exactly 30 fields have no connection-mode entry and default to
                    ' Server. Longer records carry the mode in field 30.
                    If strSplitData.Length = 30 Then
                        strConModeStatus = "Server"
                    Else
                        strConModeStatus = strSplitData(30)
                    End If
                    ' The status file must agree with Lic.ini. The expected content is rebuilt in
                    ' strValid's layout, using the Lic.ini status letter in place of the literal
                    ' "A", and then compared as text.
                    If IO.File.Exists(strWindowPath) Then
                        Dim strVal As String
                        Dim strChkValid As String
                        strVal = IOFunction.ReadDecriptFile(strWindowPath)
                        strChkValid = strActStatus & "^" & CDate(dtValid).ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "^" & strValidStatus & "^" & intValid_Machine.ToString & "^" & intValid_Emp.ToString & "^" & strSerial.ToString & "^" & strConModeStatus
                        If strVal <> strChkValid Then
                            MessageBox.Show("Sorry invalid license information...! Try Again.", "Contact support team.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            ' A mismatch stops the load here, leaving the handlers unattached and
                            ' the activate button enabled.
                            Exit Sub
                        End If
                    End If
                    '' Code verify Tampering
                    Try
                        Dim moSearcher As ManagementObjectSearcher
                        ' OPERATING SYSTEM INFO
                        Dim strOs As String
                        Dim strCurSysInfo As String
                        Dim strCurSysName As String
                        Dim strProc As String
                        Dim strAddMa As String
                        Dim strDiskDrv As String
                        Dim strBaseBoard As String
                        Dim strCurMemory As String

                        ' The current machine values are re-read into locals so that they can be
                        ' compared with the hardware stored in Lic.ini.
                        moSearcher = New ManagementObjectSearcher("SELECT * FROM Win32_OperatingSystem")
                        For Each moOperatingSys As ManagementObject In moSearcher.Get()
                            If Convert.ToString(moOperatingSys("name")) = String.Empty Then
                                strOs = "NONE"
                            Else
                                strOs = Convert.ToString(moOperatingSys("name"))
                            End If
                            If Convert.ToString(moOperatingSys("version")) = String.Empty Then
                                strCurSysInfo = "NONE"
                            Else
                                strCurSysInfo = Convert.ToString(moOperatingSys("version"))
                            End If

                            If Convert.ToString(moOperatingSys("csname")) = String.Empty Then
                                strCurSysName = "NONE"
                            Else
                                strCurSysName = Convert.ToString(moOperatingSys("csname"))
                            End If
                        Next

                        moSearcher = New ManagementObjectSearcher("select * from Win32_Processor")
                        For Each mo As ManagementObject In moSearcher.Get()
                            If Convert.ToString(mo("ProcessorId")) = String.Empty Then
                                strProc = "NONE"
                            Else
                                strProc = Convert.ToString(mo("ProcessorId"))
                            End If

                        Next
                        If Convert.ToString(GetMACAddress()) = String.Empty Then
                            strAddMa = "NONE"
                        Else
                            strAddMa = Convert.ToString(GetMACAddress())
                        End If

                        moSearcher = New ManagementObjectSearcher("select * from Win32_BaseBoard")
                        For Each mo As ManagementObject In moSearcher.Get()
                            If Convert.ToString(mo("SerialNumber")).Trim = String.Empty Then
                                strBaseBoard = "NONE"
                            Else
                                strBaseBoard = Convert.ToString(mo("SerialNumber"))
                            End If

                        Next
                        moSearcher = New ManagementObjectSearcher("SELECT * FROM Win32_DiskDrive")
                        For Each mo As ManagementObject In moSearcher.Get()
                            If Convert.ToString(mo("SerialNumber")) = String.Empty Then
                                strDiskDrv = "NONE"
                                Exit For
                            Else
                                strDiskDrv = Convert.ToString(mo("SerialNumber"))
                                Exit For
                            End If
                        Next
                        moSearcher = New ManagementObjectSearcher("SELECT * FROM Win32_ComputerSystem")
                        For Each mo As ManagementObject In moSearcher.Get()
                            If Convert.ToString(mo("totalphysicalmemory")) = String.Empty Then
                                strCurMemory = "NONE"
                            Else
                                strCurMemory = Convert.ToString(mo("totalphysicalmemory"))
                            End If

                        Next
                        ' Any difference in OS name, OS version, computer name, processor id,
                        ' board serial, first disk serial or memory size is treated as a different
                        ' machine, and the load stops.
                        If strOs <> strOSName Or strCurSysInfo <> strOSVersion Or strCurSysName <> strSysName Or strProc <> strProcessorSerial Or strBaseBoard <> strMBSerial Or strDiskDrv <> strHDSerial Or strCurMemory <> strTotMemory Then
                            MessageBox.Show("Invalid License Activity. Please try again...!", "Please contact support team", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    Catch ex As Exception
                        ' A WMI exception here is shown and then ignored, so the load continues
                        ' and attaches the handlers.
                        MessageBox.Show(ex.Message.ToString)
                    End Try
                End If
            Else
                ' With no local license there is nothing to update, so the activate button is
                ' disabled.
                MessageBox.Show("This license is not activated at this system...", "License file missing", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                btnAct.Enabled = False
                Exit Sub

            End If
            ' Attaching the handlers is the last step, so the blue frame appears only when every
            ' check above has passed.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the MAC address of the first IP-enabled adapter with colons removed; for example,
    ''' AA:BB:CC:DD:EE:FF becomes AABBCCDDEEFF. It returns an empty string when no adapter
    ''' qualifies, and Nothing after showing a message if WMI throws.
    ''' </summary>
    Friend Function GetMACAddress() As String
        Try
            Dim moc As ManagementObjectCollection
            Dim mc As ManagementClass = New ManagementClass("Win32_NetworkAdapterConfiguration")
            Dim strMac As String
            moc = mc.GetInstances()
            strMac = ""
            For Each mo As ManagementObject In moc
                ' Once an address has been found, the later adapters are skipped. Only the
                ' adapters checked up to that point are disposed.
                If strMac.Equals(String.Empty) Then
                    If CBool(mo("IPEnabled")) Then
                        strMac = mo("MacAddress").ToString()
                    End If
                    mo.Dispose()
                End If
                ' Running Replace on every pass is harmless, because once the colons are gone it
                ' has nothing left to change.
                strMac = strMac.Replace(":", "")
            Next
            Return strMac
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Reads the volume serial number of a logical drive, C by default, by binding directly to the
    ''' WMI path win32_logicaldisk.deviceid="C:". It returns Nothing after showing the error if the
    ''' drive is absent or WMI fails.
    ''' </summary>
    Friend Function GetVolumeSerial(Optional ByVal strDriveLetter As String = "C") As String
        Dim disk As ManagementObject
        Try

            disk = New ManagementObject(String.Format("win32_logicaldisk.deviceid=""{0}:""", strDriveLetter))
            disk.Get()
            Return disk("VolumeSerialNumber").ToString()
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Status D exits the whole application. An empty status, including Nothing, because VB treats
    ''' Nothing as equal to an empty string, or status A closes only this form. Any other letter
    ''' leaves the form open.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        If strActStatus = "D" Then
            Application.Exit()
        ElseIf strActStatus = String.Empty Then
            Me.Close()
        ElseIf strActStatus = "A" Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Activation path for serials in the newer table family (first letter F). It refreshes
    ''' hardware, reads the server date and product limits, applies client-mode rules, and then
    ''' takes one of three branches. These are first activation, re-activation with the surrender
    ''' date unset, and re-activation of a surrendered row. Each branch writes server rows, the
    ''' local status and the status file, and the first and third continue to Final to rewrite
    ''' Lic.ini.
    ''' </summary>
    Private Sub ActDeAct_NewLic()
        Try
            ' Replaces the hardware values loaded by VerifyLicense with the current machine's
            ' values, so that the rows written below describe this machine.
            DeviceInformation()
            Dim dsInt As New DataSet
            dsInt = GetdataSet("select * from TraRegDtlNew where SerialNo='" & SqlText(strSerial) & "' ", strConString, "SQL")

            Dim Ds_Cnt As New DataSet
            ' All date decisions use the server's clock instead of the local one. The first cell
            ' is converted to text and then back to Date.
            Ds_Cnt = GetdataSet("select getdate() ", strConString, "SQL")
            Dim stdate As Date = Ds_Cnt.Tables(0).Rows(0)(0).ToString
            Dim dsC As New DataSet
            ' Takes the product's employee and machine limits from the server, with missing values
            ' defaulting to 0. Client mode requires its locally stored limits to equal these.
            dsC = GetdataSet("select Top 1 isnull(Valid_Emp,0) Valid_Emp,isnull(Valid_Machine,0) Valid_Machine from MstProdCustDetail where SerialNo='" & SqlText(strSerial) & "' ", strConString, "SQL")
            Dim tmpValEmp, tmpValMach As Integer
            tmpValEmp = dsC.Tables(0).Rows(0)("Valid_Emp").ToString
            tmpValMach = dsC.Tables(0).Rows(0)("Valid_Machine").ToString
            ' The number of registration rows for the serial chooses the branch later on: zero
            ' means first activation.
            If dsInt.Tables(0).Rows.Count > 0 Then
                intActCnt = dsInt.Tables(0).Rows.Count
            Else
                intActCnt = 0
                ' The server timestamp becomes the activation time only when the local status file
                ' exists. Otherwise dtActivation keeps the value loaded from the server record.
                If IO.File.Exists(strWindowPath) Then
                    strDbVerify = IOFunction.ReadDecriptFile(strWindowPath)
                    strCol = strDbVerify.Split("^")
                    If strCol.Length > 0 Then
                        strWinActStatus = strCol(0)
                        strWinValidStatus = strCol(2)
                        strSerialType = strCol(5)
                        dtActivation = stdate
                    End If
                End If
                If strConModeStatus = "Server" Then
                    ' In server mode validity is one year less a day, ending at 23:59:59. For
                    ' example, activation on the 15th of a month at 10:20 gives the 14th of that
                    ' month a year later at 23:59:59.
                    dtValid = dtActivation.AddYears(1).AddDays(-1).Date.AddHours(23).AddMinutes(59).AddSeconds(59)
                End If
            End If
            ' A client may activate only when a valid, active status with matching limits is
            ' already stored in row 1 of the local company_rules table.
            If strConModeStatus = "Client" Then
                Dim ds As New DataSet
                If strDatabaseType.ToUpper = "ACCESS" Then
                    ' Access keeps the status in the value_data column, and the other database
                    ' kinds keep it in value.
                    ds = GetdataSet("select value_data from company_rules where id=1", G_ConString, strDatabaseType)
                Else
                    ds = GetdataSet("select value from company_rules where id=1", G_ConString, strDatabaseType)
                End If

                If ds.Tables(0).Rows.Count > 0 Then

                    strDbVerify = ds.Tables(0).Rows(0)(0).ToString
                    If strDbVerify <> String.Empty Then
                        ' The decrypted status is in strValid's layout: index 0 is the status, 2
                        ' the validity letter, 3 the machine limit and 4 the employee limit.
                        strDbVerify = EncDec.DecryptString(strDbVerify)
                        strCol = strDbVerify.Split("^")
                        If strCol.Length > 0 Then
                            strActStatus = strCol(0)
                            strValidStatus = strCol(2)
                            intValid_Machine = strCol(3)
                            intValid_Emp = strCol(4)
                            ' A deactivated or invalid server status blocks client activation.
                            If strActStatus = "D" Or strValidStatus = "I" Then
                                df.Dispose()
                                MessageBox.Show("Sorry could not activate client License because Ixdador Server licence De-activated or invalid. Please try again.!", "Please Activate Ixdador Server", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Exit Sub
                            Else
                                ' The client's limits must equal the server's product limits. If
                                ' either differs the activation stops, so that client and server
                                ' stay in step.
                                If tmpValEmp <> intValid_Emp Then
                                    df.Dispose()
                                    MessageBox.Show("Sorry could not activate client License because Valid Employee mismatch with server. Please try again.!", "Please upgrade Ixdador Server/Client", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    Exit Sub
                                End If
                                If tmpValMach <> intValid_Machine Then
                                    df.Dispose()
                                    MessageBox.Show("Sorry could not activate client License because Valid Device mismatch with server. Please try again.!", "Please upgrade Ixdador Server/Client", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    Exit Sub
                                End If
                            End If
                        Else
                            df.Dispose()
                            MessageBox.Show("Sorry could not activate client License because Ixdador Server licence De-activated or invalid. Please try again..!", "Please Activate Ixdador Server", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    Else
                        df.Dispose()
                        MessageBox.Show("Sorry could not activate client License because Ixdador Server licence De-activated or invalid. Please try again...!", "Please Activate Ixdador Server", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                Else
                    df.Dispose()
                    MessageBox.Show("Sorry could not activate client License because Ixdador Server licence De-activated or invalid. Please try again....!", "Please Activate Ixdador Server", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If
            ' From here the license is marked active, and validity is decided by the date part
            ' only. A license ending on the server's current day still counts as V.
            strActStatus = "A"
            If dtValid.Date < stdate.Date Then
                strValidStatus = "I"
            Else
                strValidStatus = "V"
            End If

            ' Same field order as Lic.ini as read in Load, with the database kind appended as a
            ' final field.
            strLic = dtActivation.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "^" & dtValid.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "^" & stSurrDt.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "^" & strEdition & "^" & strSerial & "^" & strKey & "^" & strOrg & "^" & strOrgEmail & "^" & strOrgPhone & "^" & strOrgAdd1 & "^" & strOrgAdd2 & "^" & strOrgCountry & "^" & strOrgState & "^" & strOrgCity & "^" & strOrgPin & "^" & strSysName & "^" & strOSName & "^" & strOSVersion & "^" & strProcessorSerial & "^" & strMACSerial & "^" & strMBSerial & "^" & strHDSerial & "^" & strTotMemory & "^" & strContName & "^" & strContEmail & "^" & strContMobile & "^" & strActStatus & "^" & strValidStatus & "^" & intValid_Machine.ToString & "^" & intValid_Emp.ToString & "^" & strConModeStatus & "^" & strLicDbType
            strValid = "A" & "^" & dtValid.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "^" & strValidStatus & "^" & intValid_Machine.ToString & "^" & intValid_Emp.ToString & "^" & strSerial.ToString & "^" & strConModeStatus
            ' First activation: update the customer row, copy the request row into history, update
            ' the request, and insert a new registration row.
            If intActCnt = 0 Then
                Dim alSQLQuery As New ArrayList
                alSQLQuery.Add("Update MstProdCustDetailNew set Organisation='" & SqlText(strOrg) & "', Status='A',valid='" & SqlText(strValidStatus) & "',Con_Mode='" & SqlText(strConModeStatus) & "' where SerialNo='" & SqlText(strSerial) & "'")
                alSQLQuery.Add("Insert into MstLicReqHis (Dev_Sno,System_Id,SysIdType,SerialNo,App_Version,Db_Type,Organisation,Email,PhoneNo,ContactPerson,Req_Time,Email_Send,Send_Time,ActDate) Select Dev_Sno,System_Id,SysIdType,SerialNo,App_Version,Db_Type,Organisation,Email,PhoneNo,ContactPerson,Req_Time,Email_Send,Send_Time,ActDate from MstLicReq where SerialNo='" & SqlText(strSerial) & "' ")
                alSQLQuery.Add("update MstLicReq set Organisation='" & SqlText(strOrg) & "',App_Version=' " & SqlText(strVersion) & "',Db_Type='" & SqlText(strDatabaseType) & "',ActDate='" & dtActivation.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' where SerialNo='" & SqlText(strSerial) & "' ")
                ' The registration dates are formatted according to the local database kind, while
                ' the statements themselves go to the license server.
                If strDatabaseType.ToUpper = "SQL" Then

                    alSQLQuery.Add("Insert into TraRegDtlNew VALUES ('" & SqlText(strSerial) & "','" & dtActivation.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "','" & dtValid.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "','01/01/1900','" & SqlText(strOrgEmail) & "','" & SqlText(strOrgPhone) & "','" & SqlText(strOrgAdd1) & "','" & SqlText(strOrgAdd2) & "','" & SqlText(strOrgCountry) & "','" & SqlText(strOrgState) & "','" & SqlText(strOrgCity) & "','" & SqlText(strOrgPin) & "','" & SqlText(strSysName) & "','" & SqlText(strOSName) & "','" & SqlText(strOSVersion) & "','" & SqlText(strProcessorSerial) & "','" & SqlText(strMACSerial) & "','" & SqlText(strMBSerial) & "','" & SqlText(strHDSerial) & "','" & SqlText(strTotMemory) & "','" & SqlText(strContName) & "','" & SqlText(strContEmail) & "','" & SqlText(strContMobile) & "'," & intValid_Machine & "," & intValid_Emp & ",'" & SqlText(strConModeStatus) & "')")
                Else
                    alSQLQuery.Add("Insert into TraRegDtlNew VALUES ('" & SqlText(strSerial) & "','" & dtActivation.ToString("yyyy/MM/dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "','" & dtValid.ToString("yyyy/MM/dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "','1900-01-01','" & SqlText(strOrgEmail) & "','" & SqlText(strOrgPhone) & "','" & SqlText(strOrgAdd1) & "','" & SqlText(strOrgAdd2) & "','" & SqlText(strOrgCountry) & "','" & SqlText(strOrgState) & "','" & SqlText(strOrgCity) & "','" & SqlText(strOrgPin) & "','" & SqlText(strSysName) & "','" & SqlText(strOSName) & "','" & SqlText(strOSVersion) & "','" & SqlText(strProcessorSerial) & "','" & SqlText(strMACSerial) & "','" & SqlText(strMBSerial) & "','" & SqlText(strHDSerial) & "','" & SqlText(strTotMemory) & "','" & SqlText(strContName) & "','" & SqlText(strContEmail) & "','" & SqlText(strContMobile) & "'," & intValid_Machine & "," & intValid_Emp & ",'" & SqlText(strConModeStatus) & "')")
                End If
                ' All of the collected statements are passed together to Insert_Multiple_Tran with
                ' the license-server connection.
                Insert_Multiple_Tran(strConString, alSQLQuery, "SQL")
                Try
                    ' In server mode, the encrypted status, with its quotes escaped, is written
                    ' into local company_rules row 1 through the device object's DeleteBackup
                    ' call. Clients later check this row.
                    If strConModeStatus = "Server" Then
                        Dim obj As New BCLEFM.TORMENEXDevice(G_ConString, 0, strDatabaseType)
                        Using obj
                            If strDatabaseType.ToUpper = "ACCESS" Then
                                obj.DeleteBackup("Update company_rules set value_data='" & SqlText(EncDec.EncryptData(strValid)) & "' where id=1", strDatabaseType)
                            Else
                                obj.DeleteBackup("Update company_rules set value='" & SqlText(EncDec.EncryptData(strValid)) & "' where id=1", strDatabaseType)
                            End If
                        End Using
                    End If
                    ' The old status file is deleted before the new one is saved, so that the file
                    ' ends up holding only the new record.
                    If IO.File.Exists(strWindowPath) Then
                        File.Delete(strWindowPath)
                    End If
                    ' If the status file cannot be saved, the activation stops before Lic.ini is
                    ' rewritten.
                    If Not IOFunction.SaveEncriptFile(strWindowPath, strValid) Then
                        df.Dispose()
                        MessageBox.Show("Sorry...! Database Settings not applied..Please Contact system administrator!", "Try again", MessageBoxButtons.OK)
                        Exit Sub
                    Else
                        ' blnActiveLic records the outcome for code outside this form. It is set
                        ' to False in the catch below.
                        blnActiveLic = True
                        df.Dispose()
                        MessageBox.Show("License Updated    ", "Confirmation", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Catch Exex As Exception
                    df.Dispose()
                    Try
                    Catch sqlExcep As SqlException
                    End Try
                    blnActiveLic = False
                    MessageBox.Show("An exception of type " _
                    + Exex.GetType().ToString() + _
                    "was encountered while inserting the data.")
                    MessageBox.Show("Product not registred. Try Again...!", "Please contact support team", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                Finally
                End Try
                ' Skips both re-activation branches and goes straight to rewriting Lic.ini.
                GoTo Final
            End If
            If dtValid.Date < stdate.Date Then
                strValidStatus = "I"
            Else
                strValidStatus = "V"
            End If
            ' The existing row counts as unsurrendered when its SurrenderDt text equals the
            ' 01/01/1900 sentinel.
            If dsInt.Tables(0).Rows(0)("SurrenderDt").ToString = "01/01/1900" Then
                ' Built without zero padding: month 3, day 5, hour 9, minute 7 and second 4 give
                ' 3/5/yyyy 9:7:4, with yyyy being the year. This becomes both the surrender time
                ' of the current row and the activation time of the new row.
                Dim strSurrDt As String = stdate.Month & "/" & stdate.Day & "/" & stdate.Year & " " & stdate.Hour & ":" & stdate.Minute & ":" & stdate.Second
                ' Lic.ini gets the new activation time in place of dtActivation, so the local
                ' record matches the registration row inserted below.
                strLic = strSurrDt & "^" & dtValid.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "^" & stSurrDt.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "^" & strEdition & "^" & strSerial & "^" & strKey & "^" & strOrg & "^" & strOrgEmail & "^" & strOrgPhone & "^" & strOrgAdd1 & "^" & strOrgAdd2 & "^" & strOrgCountry & "^" & strOrgState & "^" & strOrgCity & "^" & strOrgPin & "^" & strSysName & "^" & strOSName & "^" & strOSVersion & "^" & strProcessorSerial & "^" & strMACSerial & "^" & strMBSerial & "^" & strHDSerial & "^" & strTotMemory & "^" & strContName & "^" & strContEmail & "^" & strContMobile & "^" & strActStatus & "^" & strValidStatus & "^" & intValid_Machine.ToString & "^" & intValid_Emp.ToString & "^" & strConModeStatus.ToString & "^" & strLicDbType
                strValid = "A" & "^" & dtValid.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "^" & strValidStatus & "^" & intValid_Machine.ToString & "^" & intValid_Emp.ToString & "^" & strSerial.ToString & "^" & strConModeStatus
                Dim alNewSQLQuery As New ArrayList
                alNewSQLQuery.Add("Update MstProdCustDetailNew set Organisation='" & SqlText(strOrg) & "',valid='" & SqlText(strValidStatus) & "',Con_Mode='" & SqlText(strConModeStatus) & "' where SerialNo='" & SqlText(strSerial) & "'")
                alNewSQLQuery.Add("Insert into MstLicReqHis (Dev_Sno,System_Id,SysIdType,SerialNo,App_Version,Db_Type,Organisation,Email,PhoneNo,ContactPerson,Req_Time,Email_Send,Send_Time,ActDate) Select Dev_Sno,System_Id,SysIdType,SerialNo,App_Version,Db_Type,Organisation,Email,PhoneNo,ContactPerson,Req_Time,Email_Send,Send_Time,ActDate from MstLicReq where SerialNo='" & SqlText(strSerial) & "' ")
                alNewSQLQuery.Add("update MstLicReq set Organisation='" & SqlText(strOrg) & "',App_Version=' " & SqlText(strVersion) & "',Db_Type='" & SqlText(strDatabaseType) & "',ActDate='" & dtActivation.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' where SerialNo='" & SqlText(strSerial) & "' ")
                ' Stamps the current row with the surrender time and mode before it is archived
                ' and replaced.
                alNewSQLQuery.Add("Update TraRegDtlNew set SurrenderDt = '" & strSurrDt & "',Con_Mode='" & SqlText(strConModeStatus) & "' where SerialNo='" & SqlText(strSerial) & "'")
                alNewSQLQuery.Add("Insert into MstRegDtlNew VALUES (select isnull(max(sno),0)+1 as a from MstRegDtlNew,select * from from TraRegDtlNew where SerialNo='" & SqlText(strSerial) & "')")
                alNewSQLQuery.Add("delete from from TraRegDtlNew where SerialNo='" & SqlText(strSerial) & "')")
                If strDatabaseType.ToUpper = "SQL" Then

                    ' The replacement row starts at strSurrDt, keeps the same validity end, and
                    ' has the 01/01/1900 surrender sentinel.
                    alNewSQLQuery.Add("Insert into TraRegDtlNew VALUES ('" & SqlText(strSerial) & "','" & strSurrDt & "','" & dtValid.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "','01/01/1900','" & SqlText(strOrgEmail) & "','" & SqlText(strOrgPhone) & "','" & SqlText(strOrgAdd1) & "','" & SqlText(strOrgAdd2) & "','" & SqlText(strOrgCountry) & "','" & SqlText(strOrgState) & "','" & SqlText(strOrgCity) & "','" & SqlText(strOrgPin) & "','" & SqlText(strSysName) & "','" & SqlText(strOSName) & "','" & SqlText(strOSVersion) & "','" & SqlText(strProcessorSerial) & "','" & SqlText(strMACSerial) & "','" & SqlText(strMBSerial) & "','" & SqlText(strHDSerial) & "','" & SqlText(strTotMemory) & "','" & SqlText(strContName) & "','" & SqlText(strContEmail) & "','" & SqlText(strContMobile) & "' , " & intValid_Machine.ToString & ", " & intValid_Emp.ToString & ",'" & SqlText(strConModeStatus) & "')")
                Else
                    alNewSQLQuery.Add("Insert into TraRegDtlNew VALUES ('" & SqlText(strSerial) & "','" & strSurrDt & "','" & dtValid.ToString("yyyy/MM/dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "','1900-01-01','" & SqlText(strOrgEmail) & "','" & SqlText(strOrgPhone) & "','" & SqlText(strOrgAdd1) & "','" & SqlText(strOrgAdd2) & "','" & SqlText(strOrgCountry) & "','" & SqlText(strOrgState) & "','" & SqlText(strOrgCity) & "','" & SqlText(strOrgPin) & "','" & SqlText(strSysName) & "','" & SqlText(strOSName) & "','" & SqlText(strOSVersion) & "','" & SqlText(strProcessorSerial) & "','" & SqlText(strMACSerial) & "','" & SqlText(strMBSerial) & "','" & SqlText(strHDSerial) & "','" & SqlText(strTotMemory) & "','" & SqlText(strContName) & "','" & SqlText(strContEmail) & "','" & SqlText(strContMobile) & "' , " & intValid_Machine.ToString & ", " & intValid_Emp.ToString & ",'" & SqlText(strConModeStatus) & "')")
                End If
                Insert_Multiple_Tran(strConString, alNewSQLQuery, "SQL")
                Try
                    If strConModeStatus = "Server" Then
                        Dim obj As New BCLEFM.TORMENEXDevice(G_ConString, 0, strDatabaseType)
                        Using obj
                            If strDatabaseType.ToUpper = "ACCESS" Then
                                obj.DeleteBackup("Update company_rules set value_data='" & SqlText(EncDec.EncryptData(strValid)) & "' where id=1", strDatabaseType)
                            Else
                                obj.DeleteBackup("Update company_rules set value='" & SqlText(EncDec.EncryptData(strValid)) & "' where id=1", strDatabaseType)
                            End If
                        End Using
                    End If

                    If IO.File.Exists(strWindowPath) Then
                        File.Delete(strWindowPath)
                    End If
                    If Not IOFunction.SaveEncriptFile(strWindowPath, strValid) Then
                        df.Dispose()
                        MessageBox.Show("Sorry...! Database Settings not applied..Please Contact system administrator!", "Try again", MessageBoxButtons.OK)
                        Exit Sub
                    Else
                        df.Dispose()
                        blnActiveLic = True
                        MessageBox.Show("License Updated    ")
                    End If
                Catch Exex As Exception
                    df.Dispose()
                    Try
                    Catch sqlExcep As SqlException
                    End Try
                    MessageBox.Show("An exception of type " _
                    + Exex.GetType().ToString() + _
                    "was encountered while inserting the data.")
                    MessageBox.Show("Product not registred. Try Again...!", "Please contact support team", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    blnActiveLic = False
                    Exit Sub
                Finally
                End Try
            Else
                If dtValid.Date < stdate.Date Then
                    strValidStatus = "I"
                Else
                    strValidStatus = "V"
                End If

                Dim strSurrDt As String = stdate.Month & "/" & stdate.Day & "/" & stdate.Year & " " & stdate.Hour & ":" & stdate.Minute & ":" & stdate.Second
                strLic = strSurrDt & "^" & dtValid.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "^" & stSurrDt.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "^" & strEdition & "^" & strSerial & "^" & strKey & "^" & strOrg & "^" & strOrgEmail & "^" & strOrgPhone & "^" & strOrgAdd1 & "^" & strOrgAdd2 & "^" & strOrgCountry & "^" & strOrgState & "^" & strOrgCity & "^" & strOrgPin & "^" & strSysName & "^" & strOSName & "^" & strOSVersion & "^" & strProcessorSerial & "^" & strMACSerial & "^" & strMBSerial & "^" & strHDSerial & "^" & strTotMemory & "^" & strContName & "^" & strContEmail & "^" & strContMobile & "^" & strActStatus & "^" & strValidStatus & "^" & intValid_Machine.ToString & "^" & intValid_Emp.ToString & "^" & strConModeStatus & "^" & strLicDbType
                strValid = "A" & "^" & dtValid.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "^" & strValidStatus & "^" & intValid_Machine.ToString & "^" & intValid_Emp.ToString & "^" & strSerial.ToString & "^" & strConModeStatus
                Dim alNewSQLQuerySurr As New ArrayList
                alNewSQLQuerySurr.Add("Update MstProdCustDetailNew set Organisation='" & SqlText(strOrg) & "',Status='A',valid='" & SqlText(strValidStatus) & "',Con_Mode='" & SqlText(strConModeStatus) & "' where SerialNo='" & SqlText(strSerial) & "'")
                alNewSQLQuerySurr.Add("Insert into MstLicReqHis (Dev_Sno,System_Id,SysIdType,SerialNo,App_Version,Db_Type,Organisation,Email,PhoneNo,ContactPerson,Req_Time,Email_Send,Send_Time,ActDate) Select Dev_Sno,System_Id,SysIdType,SerialNo,App_Version,Db_Type,Organisation,Email,PhoneNo,ContactPerson,Req_Time,Email_Send,Send_Time,ActDate from MstLicReq where SerialNo='" & SqlText(strSerial) & "' ")
                alNewSQLQuerySurr.Add("update MstLicReq set Organisation='" & SqlText(strOrg) & "',App_Version=' " & SqlText(strVersion) & "',Db_Type='" & SqlText(strDatabaseType) & "',ActDate='" & dtActivation.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' where SerialNo='" & SqlText(strSerial) & "' ")
                ' The archived copy gets the next number: the largest sno plus one, or 1 when the
                ' archive is empty. For example, with a largest sno of 7 the copy gets 8.
                alNewSQLQuerySurr.Add("Insert into MstRegDtlNew select (select isnull(max(sno),0)+1 as a from MstRegDtlNew), * from TraRegDtlNew where SerialNo='" & SqlText(strSerial) & "'")
                ' Deleting after archiving leaves one live registration row for the serial before
                ' the new insert.
                alNewSQLQuerySurr.Add("delete from TraRegDtlNew where SerialNo='" & SqlText(strSerial) & "'")
                ' This branch always uses the MM/dd/yyyy layout, whatever the database kind.
                alNewSQLQuerySurr.Add("Insert into TraRegDtlNew VALUES ('" & SqlText(strSerial) & "','" & strSurrDt & "','" & dtValid.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "','01/01/1900','" & SqlText(strOrgEmail) & "','" & SqlText(strOrgPhone) & "','" & SqlText(strOrgAdd1) & "','" & SqlText(strOrgAdd2) & "','" & SqlText(strOrgCountry) & "','" & SqlText(strOrgState) & "','" & SqlText(strOrgCity) & "','" & SqlText(strOrgPin) & "','" & SqlText(strSysName) & "','" & SqlText(strOSName) & "','" & SqlText(strOSVersion) & "','" & SqlText(strProcessorSerial) & "','" & SqlText(strMACSerial) & "','" & SqlText(strMBSerial) & "','" & SqlText(strHDSerial) & "','" & SqlText(strTotMemory) & "','" & SqlText(strContName) & "','" & SqlText(strContEmail) & "','" & SqlText(strContMobile) & "', " & intValid_Machine.ToString & "," & intValid_Emp.ToString & ",'" & SqlText(strConModeStatus) & "')")
                Insert_Multiple_Tran(strConString, alNewSQLQuerySurr, "SQL")

                Try
                    If strConModeStatus = "Server" Then
                        Dim obj As New BCLEFM.TORMENEXDevice(G_ConString, 0, strDatabaseType)
                        Using obj
                            If strDatabaseType.ToUpper = "ACCESS" Then
                                obj.DeleteBackup("Update company_rules set value_data='" & SqlText(EncDec.EncryptData(strValid)) & "' where id=1", strDatabaseType)
                            Else
                                obj.DeleteBackup("Update company_rules set value='" & SqlText(EncDec.EncryptData(strValid)) & "' where id=1", strDatabaseType)
                            End If
                        End Using
                    End If
                    If IO.File.Exists(strWindowPath) Then
                        File.Delete(strWindowPath)
                    End If
                    If Not IOFunction.SaveEncriptFile(strWindowPath, strValid) Then
                        df.Dispose()
                        MessageBox.Show("Sorry...! Database Settings not applied..Please Contact system administrator!", "Try again", MessageBoxButtons.OK)
                        Exit Sub
                    Else
                        df.Dispose()
                        blnActiveLic = True
                    End If
                Catch Exex As Exception
                    df.Dispose()
                    Try
                    Catch sqlExcep As SqlException
                    End Try
                    MessageBox.Show("An exception of type " _
                    + Exex.GetType().ToString() + _
                    "was encountered while inserting the data.")
                    MessageBox.Show("Product not registred. Try Again...!", "Please contact support team", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    blnActiveLic = False
                    Exit Sub
                Finally
                End Try

            End If
' Rewrites Lic.ini with strLic and, on success, exits the application so that the next start reads
' the updated license.
Final:
            If IO.File.Exists(strLicpath & "\" & "Lic.ini") = True Then File.Delete(strLicpath & "\" & "Lic.ini")
            df.Dispose()
            If IOFunction.SaveEncriptFile(strLicpath & "\" & "Lic.ini", strLic) = True Then
                MessageBox.Show("License Updated    ", "Record saved", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Application.Exit()
            Else
                ' If Lic.ini cannot be saved the application stays open. The server rows and
                ' status file already written are left as they are.
                MessageBox.Show("Error...! During License activation...!", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            Call ShowErrorMessage(ex)

        End Try
    End Sub
    ''' <summary>
    ''' Validates the serial and key offline, then loads the server's record for the serial into the
    ''' shared fields. For an active, unsurrendered license it also checks that this machine matches
    ''' the recorded hardware. Every early Exit Function returns the default False, so True means
    ''' all checks passed.
    ''' </summary>
    Private Function VerifyLicense() As Boolean
        Try
            Dim strCurrLicpath As String = Application.StartupPath & "\"
            ' S selects the older table family and F the newer one. Any other first letter is
            ' rejected.
            If strSerial.Substring(0, 1).ToUpper = "S" Then
                strLicCate = "OLD"
            ElseIf strSerial.Substring(0, 1).ToUpper = "F" Then
                strLicCate = "NEW"
            Else
                MessageBox.Show("Invalid License Serial. Please try again...!", "Please enter valid serial", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If
            Dim strSyntSno As String = strSerial
            If strSyntSno.Length > 0 Then
                ' Drops the first four characters before validation. btnAct_Click enforces a
                ' 9-character serial, so five characters remain.
                strSyntSno = strSyntSno.ToString.Substring(4, Convert.ToInt16(strSyntSno.Length - 4))
            End If
            Dim strCalsno As String = IOFunction.Sno_validate(strSyntSno, strLicCate)
            ' The key must equal IOFunction.Sno_validate's result for the remaining serial text,
            ' compared in upper case.
            If strCalsno <> strKey.ToUpper Then
                df.Dispose()
                MessageBox.Show("Invalid License Activity. Please try again...!", "Please enter valid serial & Key", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If

            If strLicCate = "OLD" Then
                ' Old family: customer detail joined with registration and product. Null columns
                ' fall back to defaults such as 01/01/1900, V, 1 machine, 500 employees and
                ' Server, and System_Id and SysIdType are blank literals.
                strSql = "select c.Edition,isnull(b.ActivationDt,'01/01/1900') as ActivationDt,isnull(b.ValidDt,'01/01/1900') as ValidDt,isnull(b.SurrenderDt,'01/01/1900') as SurrenderDt,a.SerialNo,a.KeyNo,isnull(a.Organisation,'') as Organisation,isnull(b.Email,'') as Email,isnull(b.Phone,'') as Phone,isnull(b.Address1,'') as Address1,isnull(b.Address2,'') as Address2,isnull(b.Country,'') as Country,isnull(b.State,'') as State,isnull(b.City,'') as City,isnull(b.Pincode,'') as Pincode,isnull(b.SysName,'') as SysName,isnull(b.OsName,'') as OsName,isnull(b.OsVersion,'') as OsVersion,isnull(b.Processor,'') as Processor,isnull(b.MacAddress,'') as MacAddress,isnull(b.MotherBoard,'') as MotherBoard,isnull(b.HardDisk,'') as HardDisk,isnull(b.Ram,'') as Ram,isnull(b.ContPerson,'') as ContPerson,isnull(b.ContEmail,'') as ContEmail,isnull(b.ContMobile,'') as ContMobile,a.status,isnull(a.valid,'V') as valid,isnull(a.Saledate,'01/01/1900') as Saledate,isnull(a.Valid_Machine,1) as Valid_Machine ,isnull(a.Valid_Emp,500) as Valid_Emp, isnull(a.Con_Mode,'Server') as Con_Mode,'' as System_Id,'' as SysIdType from MstProdCustDetail a Left outer join TraRegDtl b on a.SerialNo=b.SerialNo inner join  MstProduct c on a.Edition=c.sno where a.SerialNo = '" & SqlText(strSerial) & "'"
            ElseIf strLicCate = "NEW" Then
                ' New family: the same columns from the newer tables, plus System_Id and SysIdType
                ' taken from the request row for the serial.
                strSql = "select c.Edition,isnull(b.ActivationDt,'01/01/1900') as ActivationDt,isnull(b.ValidDt,'01/01/1900') as ValidDt,isnull(b.SurrenderDt,'01/01/1900') as SurrenderDt,a.SerialNo,a.KeyNo,isnull(a.Organisation,'') as Organisation,isnull(b.Email,'') as Email,isnull(b.Phone,'') as Phone,isnull(b.Address1,'') as Address1,isnull(b.Address2,'') as Address2,isnull(b.Country,'') as Country,isnull(b.State,'') as State,isnull(b.City,'') as City,isnull(b.Pincode,'') as Pincode,isnull(b.SysName,'') as SysName,isnull(b.OsName,'') as OsName,isnull(b.OsVersion,'') as OsVersion,isnull(b.Processor,'') as Processor,isnull(b.MacAddress,'') as MacAddress,isnull(b.MotherBoard,'') as MotherBoard,isnull(b.HardDisk,'') as HardDisk,isnull(b.Ram,'') as Ram,isnull(b.ContPerson,'') as ContPerson,isnull(b.ContEmail,'') as ContEmail,isnull(b.ContMobile,'') as ContMobile,a.status,isnull(a.valid,'V') as valid,isnull(a.Saledate,'01/01/1900') as Saledate,isnull(a.Valid_Machine,1) as Valid_Machine ,isnull(a.Valid_Emp,500) as Valid_Emp, isnull(a.Con_Mode,'Server') as Con_Mode,ISNULL(d.System_Id,'') as System_Id,ISNULL(d.SysIdType,'') as SysIdType from MstProdCustDetailNew a Left outer join TraRegDtlNew b on a.SerialNo=b.SerialNo inner join MstProduct c on a.Edition=c.sno left join MstLicReq d on d.SerialNo=a.SerialNo where a.SerialNo = '" & SqlText(strSerial) & "'"
            End If
            Ds_SerialInfo = New DataSet
            Ds_SerialInfo = GetdataSet(strSql, strConString, "SQL")
            ' When a Debug.txt file exists beside the executable, message boxes trace how far this
            ' method gets.
            If File.Exists(strCurrLicpath & "Debug.txt") Then MsgBox("Before Ds")
            If Ds_SerialInfo Is Nothing Then
                df.Dispose()
                Exit Function
            End If
            If Ds_SerialInfo.Tables(0).Rows.Count - 1 >= 0 Then
                ' A sale date still at the 01/01/1900 default is treated as expired, and
                ' activation is disabled.
                If Ds_SerialInfo.Tables(0).Rows(0)("Saledate") = "01/01/1900" Then
                    df.Dispose()
                    btnAct.Enabled = False
                    MessageBox.Show("License validity period is expired...!", "Please contact support team", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function
                Else
                    If File.Exists(strCurrLicpath & "Debug.txt") Then MsgBox("Enable True")
                    ' These assignments convert the database values implicitly; the isnull
                    ' defaults in the query keep nulls out of most of them.
                    strEdition = Ds_SerialInfo.Tables(0).Rows(0)("Edition")
                    dtActivation = Ds_SerialInfo.Tables(0).Rows(0)("ActivationDt")
                    dtValid = Ds_SerialInfo.Tables(0).Rows(0)("ValidDt")
                    stSurrDt = Ds_SerialInfo.Tables(0).Rows(0)("SurrenderDt")
                    strSerial = Ds_SerialInfo.Tables(0).Rows(0)("SerialNo")
                    strKey = Ds_SerialInfo.Tables(0).Rows(0)("KeyNo")
                    strOrg = Ds_SerialInfo.Tables(0).Rows(0)("Organisation")
                    strOrgEmail = Ds_SerialInfo.Tables(0).Rows(0)("Email")
                    strOrgPhone = Ds_SerialInfo.Tables(0).Rows(0)("Phone")
                    strOrgAdd1 = Ds_SerialInfo.Tables(0).Rows(0)("Address1")
                    strOrgAdd2 = Ds_SerialInfo.Tables(0).Rows(0)("Address2")
                    strOrgCountry = Ds_SerialInfo.Tables(0).Rows(0)("Country")
                    strOrgState = Ds_SerialInfo.Tables(0).Rows(0)("State")
                    strOrgCity = Ds_SerialInfo.Tables(0).Rows(0)("City")
                    strOrgPin = Ds_SerialInfo.Tables(0).Rows(0)("Pincode")
                    strSysName = Ds_SerialInfo.Tables(0).Rows(0)("SysName")
                    strOSName = Ds_SerialInfo.Tables(0).Rows(0)("OsName")
                    strOSVersion = Ds_SerialInfo.Tables(0).Rows(0)("OsVersion")
                    strProcessorSerial = Ds_SerialInfo.Tables(0).Rows(0)("Processor")
                    strMACSerial = Ds_SerialInfo.Tables(0).Rows(0)("MacAddress")
                    strMBSerial = Ds_SerialInfo.Tables(0).Rows(0)("MotherBoard")
                    strHDSerial = Ds_SerialInfo.Tables(0).Rows(0)("HardDisk")
                    strTotMemory = Ds_SerialInfo.Tables(0).Rows(0)("Ram")
                    strContName = Ds_SerialInfo.Tables(0).Rows(0)("ContPerson")
                    strContEmail = Ds_SerialInfo.Tables(0).Rows(0)("ContEmail")
                    strContMobile = Ds_SerialInfo.Tables(0).Rows(0)("ContMobile")
                    strActStatus = Ds_SerialInfo.Tables(0).Rows(0)("status")
                    strValidStatus = Ds_SerialInfo.Tables(0).Rows(0)("valid")
                    intValid_Machine = Ds_SerialInfo.Tables(0).Rows(0)("Valid_Machine")
                    intValid_Emp = Ds_SerialInfo.Tables(0).Rows(0)("Valid_Emp")
                    strConModeStatus = Ds_SerialInfo.Tables(0).Rows(0)("Con_Mode")
                    strLicSysId = Ds_SerialInfo.Tables(0).Rows(0)("System_Id")
                    strLicSysIdType = Ds_SerialInfo.Tables(0).Rows(0)("SysIdType")
                    If File.Exists(strCurrLicpath & "Debug.txt") Then MsgBox("Before Lic Act status")
                    ' The hardware check applies only to a license that is active and not
                    ' surrendered, that is, one still held by some machine.
                    If stSurrDt = CDate("01/01/1900") And strActStatus = "A" Then
                        Try

                            Dim strCurOSName As String
                            Dim strCurOSVersion As String
                            Dim strCurSysName As String
                            Dim strCurProcessor As String
                            Dim strCurMAC As String
                            Dim strCurMB As String
                            Dim strCurHD As String
                            Dim strCurMemory As String

                            Dim moSearcher As ManagementObjectSearcher
                            ' OPERATING SYSTEM INFO
                            moSearcher = New ManagementObjectSearcher("SELECT * FROM Win32_OperatingSystem")
                            For Each moOperatingSys As ManagementObject In moSearcher.Get()
                                If File.Exists(strCurrLicpath & "Debug.txt") Then MsgBox("OS")
                                If Convert.ToString(moOperatingSys("name")) = String.Empty Then
                                    strCurOSName = "NONE"
                                Else
                                    strCurOSName = Convert.ToString(moOperatingSys("name"))
                                End If
                                If File.Exists(strCurrLicpath & "Debug.txt") Then MsgBox("Version")
                                If Convert.ToString(moOperatingSys("version")) = String.Empty Then
                                    strCurOSVersion = "NONE"
                                Else
                                    strCurOSVersion = Convert.ToString(moOperatingSys("version"))
                                End If
                                If File.Exists(strCurrLicpath & "Debug.txt") Then MsgBox("Sys Nm")
                                If Convert.ToString(moOperatingSys("csname")) = String.Empty Then
                                    strCurSysName = "NONE"
                                Else
                                    strCurSysName = Convert.ToString(moOperatingSys("csname"))
                                End If
                            Next
                            moSearcher = New ManagementObjectSearcher("select * from Win32_Processor")
                            For Each mo As ManagementObject In moSearcher.Get()
                                If File.Exists(strCurrLicpath & "Debug.txt") Then MsgBox("Pro")
                                If Convert.ToString(mo("ProcessorId")) = String.Empty Then
                                    strCurProcessor = "NONE"
                                Else
                                    strCurProcessor = Convert.ToString(mo("ProcessorId"))
                                End If

                            Next
                            If File.Exists(strCurrLicpath & "Debug.txt") Then MsgBox("Mak")
                            If Convert.ToString(GetMACAddress()) = String.Empty Then
                                strCurMAC = "NONE"
                            Else
                                strCurMAC = Convert.ToString(GetMACAddress())
                            End If
                            If File.Exists(strCurrLicpath & "Debug.txt") Then MsgBox("MB")
                            moSearcher = New ManagementObjectSearcher("select * from Win32_BaseBoard")
                            For Each mo As ManagementObject In moSearcher.Get()
                                If Convert.ToString(mo("SerialNumber")).Trim = String.Empty Then
                                    strCurMB = "NONE"
                                Else
                                    strCurMB = Convert.ToString(mo("SerialNumber"))
                                End If

                            Next
                            If File.Exists(strCurrLicpath & "Debug.txt") Then MsgBox("HD")
                            moSearcher = New ManagementObjectSearcher("SELECT * FROM Win32_DiskDrive")
                            If File.Exists(strCurrLicpath & "Debug.txt") Then MsgBox("HD1")
                            For Each mo As ManagementObject In moSearcher.Get()
                                If Convert.ToString(mo("SerialNumber")) = String.Empty Then
                                    strCurHD = "NONE"
                                    Exit For
                                Else
                                    strCurHD = Convert.ToString(mo("SerialNumber"))
                                    Exit For
                                End If
                            Next
                            If File.Exists(strCurrLicpath & "Debug.txt") Then MsgBox("ME")
                            moSearcher = New ManagementObjectSearcher("SELECT * FROM Win32_ComputerSystem")
                            For Each mo As ManagementObject In moSearcher.Get()
                                If Convert.ToString(mo("totalphysicalmemory")) = String.Empty Then
                                    strCurMemory = "NONE"
                                Else
                                    strCurMemory = Convert.ToString(mo("totalphysicalmemory"))
                                End If

                            Next
                            ' At least two of disk serial, MAC address and memory size must match
                            ' the recorded values. For example, same disk and same memory with a
                            ' new network card passes the second test, while matching disk alone
                            ' fails.
                            If strHDSerial = strCurHD And strMACSerial = strCurMAC Then
                            ElseIf strHDSerial = strCurHD And strTotMemory = strCurMemory Then
                            ElseIf strTotMemory = strCurMemory And strMACSerial = strCurMAC Then
                            Else
                                df.Dispose()
                                btnAct.Enabled = False
                                MessageBox.Show("Already used or mismatch License information. Please try again with valid License...!", "Please contact support team", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Exit Function
                            End If
                        Catch exg As Exception
                            df.Dispose()
                            MessageBox.Show(exg.Message.ToString)
                            ' A WMI failure during the hardware check fails verification.
                            Return False
                        End Try
                    End If
                End If
            End If

        Catch ex As Exception
            df.Dispose()
            MessageBox.Show(ex.Message.ToString)
            Return False
        End Try
        ' Reached after every check passed, and also when the query returned no rows.
        Return True
    End Function
    ''' <summary>
    ''' Entry point for activation. It checks the network, the serial length and the key length,
    ''' shows the progress window and runs VerifyLicense. F serials are handed to ActDeAct_NewLic.
    ''' Other serials continue here through the same three branches as ActDeAct_NewLic, but against
    ''' the older tables, and also create or update the request row in MstLicReq.
    ''' </summary>
    Private Sub btnAct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAct.Click
        Try
            ' Only checks that some network is available, not that the license server can be
            ' reached.
            If System.Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable <> True Then
                MessageBox.Show("You must be connected to the internet to registration of this software.", "Internet connection not detected", MessageBoxButtons.OK, MessageBoxIcon.Error)
                MessageBox.Show("Please re-establish connection to the Internet and try again, thank you.")
                Exit Sub
            End If
            ' Serial and key come from the fields loaded in Load, so these checks apply to the
            ' values stored in Lic.ini.
            If strSerial = String.Empty Or strSerial.Length <> 9 Then
                MessageBox.Show("Invalid License Serial. Please try again...!", "Please enter valid serial", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If strKey = String.Empty Or strKey.Length <> 19 Then
                MessageBox.Show("Invalid License Key. Please try again...!", "Please enter valid Key", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The progress window must exist before VerifyLicense and the activation paths run,
            ' because they dispose it.
            df = New MyProgress
            df.show_data("Please Wait ...")
            If VerifyLicense() = False Then
                Exit Sub
            End If
            ' Newer-family serials take their own path and return, so everything below applies to
            ' the older tables only.
            If strLicCate = "NEW" Then
                ActDeAct_NewLic()
                Exit Sub
            End If
            ' Replaces the server hardware values with the live machine values before any rows are
            ' written.
            DeviceInformation()
            Dim dsInt As New DataSet
            dsInt = GetdataSet("select * from TraRegDtl where SerialNo='" & SqlText(strSerial) & "' ", strConString, "SQL")

            Dim dsLic As New DataSet
            ' A missing request row marks a new customer. One is then inserted with this machine's
            ' identifier, instead of being copied to history and updated.
            dsLic = GetdataSet("select * from MstLicReq where SerialNo='" & SqlText(strSerial) & "' ", strConString, "SQL")
            Dim blnNewCust As Boolean
            If dsLic.Tables(0).Rows.Count = 0 Then
                blnNewCust = True
            Else
                blnNewCust = False
            End If

            Dim Ds_Cnt As New DataSet
            Ds_Cnt = GetdataSet("select getdate() ", strConString, "SQL")
            ' The server clock is used as the reference date here too, in the same way as
            ' ActDeAct_NewLic.
            Dim stdate As Date = Ds_Cnt.Tables(0).Rows(0)(0).ToString
            Dim dsC As New DataSet
            dsC = GetdataSet("select Top 1 isnull(Valid_Emp,0) Valid_Emp,isnull(Valid_Machine,0) Valid_Machine from MstProdCustDetail where SerialNo='" & SqlText(strSerial) & "' ", strConString, "SQL")
            Dim tmpValEmp, tmpValMach As Integer
            tmpValEmp = dsC.Tables(0).Rows(0)("Valid_Emp").ToString
            tmpValMach = dsC.Tables(0).Rows(0)("Valid_Machine").ToString
            If dsInt.Tables(0).Rows.Count > 0 Then
                intActCnt = dsInt.Tables(0).Rows.Count
            Else
                intActCnt = 0
                If IO.File.Exists(strWindowPath) Then
                    strDbVerify = IOFunction.ReadDecriptFile(strWindowPath)
                    strCol = strDbVerify.Split("^")
                    If strCol.Length > 0 Then
                        strWinActStatus = strCol(0)
                        strWinValidStatus = strCol(2)
                        strSerialType = strCol(5)
                        dtActivation = stdate
                    End If
                End If
                If strConModeStatus = "Server" Then
                    ' In server mode, a first activation gets one year less a day, ending at
                    ' 23:59:59.
                    dtValid = dtActivation.AddYears(1).AddDays(-1).Date.AddHours(23).AddMinutes(59).AddSeconds(59)
                End If
            End If
            ' A client may activate only when the local company_rules row holds an active, valid
            ' server status with the same limits as the product record.
            If strConModeStatus = "Client" Then
                Dim ds As New DataSet
                If strDatabaseType.ToUpper = "ACCESS" Then
                    ds = GetdataSet("select value_data from company_rules where id=1", G_ConString, strDatabaseType)
                Else
                    ds = GetdataSet("select value from company_rules where id=1", G_ConString, strDatabaseType)
                End If

                If ds.Tables(0).Rows.Count > 0 Then

                    strDbVerify = ds.Tables(0).Rows(0)(0).ToString
                    If strDbVerify <> String.Empty Then
                        strDbVerify = EncDec.DecryptString(strDbVerify)
                        strCol = strDbVerify.Split("^")
                        If strCol.Length > 0 Then
                            strActStatus = strCol(0)
                            strValidStatus = strCol(2)
                            intValid_Machine = strCol(3)
                            intValid_Emp = strCol(4)
                            If strActStatus = "D" Or strValidStatus = "I" Then
                                df.Dispose()
                                MessageBox.Show("Sorry could not activate client License because Ixdador Server licence De-activated or invalid. Please try again.!", "Please Activate Ixdador Server", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Exit Sub
                            Else
                                If tmpValEmp <> intValid_Emp Then
                                    df.Dispose()
                                    MessageBox.Show("Sorry could not activate client License because Valid Employee mismatch with server. Please try again.!", "Please upgrade Ixdador Server/Client", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    Exit Sub
                                End If
                                If tmpValMach <> intValid_Machine Then
                                    df.Dispose()
                                    MessageBox.Show("Sorry could not activate client License because Valid Device mismatch with server. Please try again.!", "Please upgrade Ixdador Server/Client", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    Exit Sub
                                End If
                            End If
                        Else
                            df.Dispose()
                            MessageBox.Show("Sorry could not activate client License because Ixdador Server licence De-activated or invalid. Please try again..!", "Please Activate Ixdador Server", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    Else
                        df.Dispose()
                        MessageBox.Show("Sorry could not activate client License because Ixdador Server licence De-activated or invalid. Please try again...!", "Please Activate Ixdador Server", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                Else
                    df.Dispose()
                    MessageBox.Show("Sorry could not activate client License because Ixdador Server licence De-activated or invalid. Please try again....!", "Please Activate Ixdador Server", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If
            strActStatus = "A"
            If dtValid.Date < stdate.Date Then
                strValidStatus = "I"
            Else
                strValidStatus = "V"
            End If

            strLic = dtActivation.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "^" & dtValid.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "^" & stSurrDt.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "^" & strEdition & "^" & strSerial & "^" & strKey & "^" & strOrg & "^" & strOrgEmail & "^" & strOrgPhone & "^" & strOrgAdd1 & "^" & strOrgAdd2 & "^" & strOrgCountry & "^" & strOrgState & "^" & strOrgCity & "^" & strOrgPin & "^" & strSysName & "^" & strOSName & "^" & strOSVersion & "^" & strProcessorSerial & "^" & strMACSerial & "^" & strMBSerial & "^" & strHDSerial & "^" & strTotMemory & "^" & strContName & "^" & strContEmail & "^" & strContMobile & "^" & strActStatus & "^" & strValidStatus & "^" & intValid_Machine.ToString & "^" & intValid_Emp.ToString & "^" & strConModeStatus & "^" & strLicDbType
            strValid = "A" & "^" & dtValid.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "^" & strValidStatus & "^" & intValid_Machine.ToString & "^" & intValid_Emp.ToString & "^" & strSerial.ToString & "^" & strConModeStatus
            ' First activation on the older tables: update the customer row, create or update the
            ' request row, and insert the registration row.
            If intActCnt = 0 Then
                Dim alSQLQuery As New ArrayList
                alSQLQuery.Add("Update MstProdCustDetail set Organisation='" & SqlText(strOrg) & "', Status='A',valid='" & SqlText(strValidStatus) & "',Con_Mode='" & SqlText(strConModeStatus) & "' where SerialNo='" & SqlText(strSerial) & "'")
                If blnNewCust = True Then
                    ' The request row records the machine identifier and type label worked out in
                    ' Load, along with the version and the database kind.
                    alSQLQuery.Add("insert into MstLicReq (System_Id,SysIdType,SerialNo,App_Version,Db_Type,Organisation,Email,PhoneNo,ContactPerson,ActDate) values ('" & SqlText(strCurrSysId) & "','" & SqlText(strCurrSysIdType) & "','" & SqlText(strSerial) & "',' " & SqlText(strVersion) & "','" & SqlText(strDatabaseType) & "','" & SqlText(strOrg) & "','" & SqlText(strOrgEmail) & "','" & SqlText(strOrgPhone) & "','" & SqlText(strContName) & "','" & dtActivation.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' )")
                Else
                    alSQLQuery.Add("Insert into MstLicReqHis (Dev_Sno,System_Id,SysIdType,SerialNo,App_Version,Db_Type,Organisation,Email,PhoneNo,ContactPerson,Req_Time,Email_Send,Send_Time,ActDate) Select Dev_Sno,System_Id,SysIdType,SerialNo,App_Version,Db_Type,Organisation,Email,PhoneNo,ContactPerson,Req_Time,Email_Send,Send_Time,ActDate from MstLicReq where SerialNo='" & SqlText(strSerial) & "' ")
                    alSQLQuery.Add("update MstLicReq set Organisation='" & SqlText(strOrg) & "',App_Version=' " & SqlText(strVersion) & "',Db_Type='" & SqlText(strDatabaseType) & "',ActDate='" & dtActivation.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' where SerialNo='" & SqlText(strSerial) & "' ")
                End If

                If strDatabaseType.ToUpper = "SQL" Then

                    alSQLQuery.Add("Insert into TraRegDtl VALUES ('" & SqlText(strSerial) & "','" & dtActivation.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "','" & dtValid.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "','01/01/1900','" & SqlText(strOrgEmail) & "','" & SqlText(strOrgPhone) & "','" & SqlText(strOrgAdd1) & "','" & SqlText(strOrgAdd2) & "','" & SqlText(strOrgCountry) & "','" & SqlText(strOrgState) & "','" & SqlText(strOrgCity) & "','" & SqlText(strOrgPin) & "','" & SqlText(strSysName) & "','" & SqlText(strOSName) & "','" & SqlText(strOSVersion) & "','" & SqlText(strProcessorSerial) & "','" & SqlText(strMACSerial) & "','" & SqlText(strMBSerial) & "','" & SqlText(strHDSerial) & "','" & SqlText(strTotMemory) & "','" & SqlText(strContName) & "','" & SqlText(strContEmail) & "','" & SqlText(strContMobile) & "'," & intValid_Machine & "," & intValid_Emp & ",'" & SqlText(strConModeStatus) & "')")
                Else
                    alSQLQuery.Add("Insert into TraRegDtl VALUES ('" & SqlText(strSerial) & "','" & dtActivation.ToString("yyyy/MM/dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "','" & dtValid.ToString("yyyy/MM/dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "','1900-01-01','" & SqlText(strOrgEmail) & "','" & SqlText(strOrgPhone) & "','" & SqlText(strOrgAdd1) & "','" & SqlText(strOrgAdd2) & "','" & SqlText(strOrgCountry) & "','" & SqlText(strOrgState) & "','" & SqlText(strOrgCity) & "','" & SqlText(strOrgPin) & "','" & SqlText(strSysName) & "','" & SqlText(strOSName) & "','" & SqlText(strOSVersion) & "','" & SqlText(strProcessorSerial) & "','" & SqlText(strMACSerial) & "','" & SqlText(strMBSerial) & "','" & SqlText(strHDSerial) & "','" & SqlText(strTotMemory) & "','" & SqlText(strContName) & "','" & SqlText(strContEmail) & "','" & SqlText(strContMobile) & "'," & intValid_Machine & "," & intValid_Emp & ",'" & SqlText(strConModeStatus) & "')")
                End If
                ' All of the collected statements are passed together to Insert_Multiple_Tran with
                ' the license-server connection.
                Insert_Multiple_Tran(strConString, alSQLQuery, "SQL")
                Try
                    ' In server mode the encrypted status goes into local company_rules row 1, and
                    ' the status file is then replaced with strValid.
                    If strConModeStatus = "Server" Then
                        Dim obj As New BCLEFM.TORMENEXDevice(G_ConString, 0, strDatabaseType)
                        Using obj
                            If strDatabaseType.ToUpper = "ACCESS" Then
                                obj.DeleteBackup("Update company_rules set value_data='" & SqlText(EncDec.EncryptData(strValid)) & "' where id=1", strDatabaseType)
                            Else
                                obj.DeleteBackup("Update company_rules set value='" & SqlText(EncDec.EncryptData(strValid)) & "' where id=1", strDatabaseType)
                            End If
                        End Using
                    End If
                    If IO.File.Exists(strWindowPath) Then
                        File.Delete(strWindowPath)
                    End If
                    If Not IOFunction.SaveEncriptFile(strWindowPath, strValid) Then
                        df.Dispose()
                        MessageBox.Show("Sorry...! Database Settings not applied..Please Contact system administrator!", "Try again", MessageBoxButtons.OK)
                        Exit Sub
                    Else
                        blnActiveLic = True
                        df.Dispose()
                        MessageBox.Show("License Updated    ", "Confirmation", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Catch Exex As Exception
                    df.Dispose()
                    Try
                    Catch sqlExcep As SqlException
                    End Try
                    blnActiveLic = False
                    MessageBox.Show("An exception of type " _
                    + Exex.GetType().ToString() + _
                    "was encountered while inserting the data.")
                    MessageBox.Show("Product not registred. Try Again...!", "Please contact support team", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                Finally
                End Try
                ' Skips both re-activation branches and goes to rewriting Lic.ini.
                GoTo Final
            End If
            If dtValid.Date < stdate.Date Then
                strValidStatus = "I"
            Else
                strValidStatus = "V"
            End If
            ' An existing row with the 01/01/1900 sentinel is stamped with a surrender time, then
            ' replaced by a row activated at that same time.
            If dsInt.Tables(0).Rows(0)("SurrenderDt").ToString = "01/01/1900" Then
                ' Unpadded month/day/year hour:minute:second taken from the server date. For
                ' example, month 12, day 1, hour 0, minute 5 and second 9 give 12/1/yyyy 0:5:9.
                Dim strSurrDt As String = stdate.Month & "/" & stdate.Day & "/" & stdate.Year & " " & stdate.Hour & ":" & stdate.Minute & ":" & stdate.Second
                strLic = strSurrDt & "^" & dtValid.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "^" & stSurrDt.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "^" & strEdition & "^" & strSerial & "^" & strKey & "^" & strOrg & "^" & strOrgEmail & "^" & strOrgPhone & "^" & strOrgAdd1 & "^" & strOrgAdd2 & "^" & strOrgCountry & "^" & strOrgState & "^" & strOrgCity & "^" & strOrgPin & "^" & strSysName & "^" & strOSName & "^" & strOSVersion & "^" & strProcessorSerial & "^" & strMACSerial & "^" & strMBSerial & "^" & strHDSerial & "^" & strTotMemory & "^" & strContName & "^" & strContEmail & "^" & strContMobile & "^" & strActStatus & "^" & strValidStatus & "^" & intValid_Machine.ToString & "^" & intValid_Emp.ToString & "^" & strConModeStatus.ToString & "^" & strLicDbType
                strValid = "A" & "^" & dtValid.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "^" & strValidStatus & "^" & intValid_Machine.ToString & "^" & intValid_Emp.ToString & "^" & strSerial.ToString & "^" & strConModeStatus
                Dim alSQLQuerySurr As New ArrayList
                alSQLQuerySurr.Add("Update MstProdCustDetail set Organisation='" & SqlText(strOrg) & "',valid='" & SqlText(strValidStatus) & "',Con_Mode='" & SqlText(strConModeStatus) & "' where SerialNo='" & SqlText(strSerial) & "'")
                If blnNewCust = True Then
                    alSQLQuerySurr.Add("insert into MstLicReq (System_Id,SysIdType,SerialNo,App_Version,Db_Type,Organisation,Email,PhoneNo,ContactPerson,ActDate) values ('" & SqlText(strCurrSysId) & "','" & SqlText(strCurrSysIdType) & "','" & SqlText(strSerial) & "',' " & SqlText(strVersion) & "','" & SqlText(strDatabaseType) & "','" & SqlText(strOrg) & "','" & SqlText(strOrgEmail) & "','" & SqlText(strOrgPhone) & "','" & SqlText(strContName) & "','" & dtActivation.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' )")
                Else
                    alSQLQuerySurr.Add("Insert into MstLicReqHis (Dev_Sno,System_Id,SysIdType,SerialNo,App_Version,Db_Type,Organisation,Email,PhoneNo,ContactPerson,Req_Time,Email_Send,Send_Time,ActDate) Select Dev_Sno,System_Id,SysIdType,SerialNo,App_Version,Db_Type,Organisation,Email,PhoneNo,ContactPerson,Req_Time,Email_Send,Send_Time,ActDate from MstLicReq where SerialNo='" & SqlText(strSerial) & "' ")
                    alSQLQuerySurr.Add("update MstLicReq set Organisation='" & SqlText(strOrg) & "',App_Version=' " & SqlText(strVersion) & "',Db_Type='" & SqlText(strDatabaseType) & "',ActDate='" & dtActivation.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' where SerialNo='" & SqlText(strSerial) & "' ")
                End If

                ' Stamps the current row with the surrender time and mode before it is replaced.
                alSQLQuerySurr.Add("Update TraRegDtl set SurrenderDt = '" & strSurrDt & "',Con_Mode='" & SqlText(strConModeStatus) & "' where SerialNo='" & SqlText(strSerial) & "'")
                alSQLQuerySurr.Add("Insert into MstRegDtl VALUES (select isnull(max(sno),0)+1 as a from MstRegDtl,select * from from TraRegDtl where SerialNo='" & SqlText(strSerial) & "')")
                alSQLQuerySurr.Add("delete from from TraRegDtl where SerialNo='" & SqlText(strSerial) & "')")
                If strDatabaseType.ToUpper = "SQL" Then

                    alSQLQuerySurr.Add("Insert into TraRegDtl VALUES ('" & SqlText(strSerial) & "','" & strSurrDt & "','" & dtValid.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "','01/01/1900','" & SqlText(strOrgEmail) & "','" & SqlText(strOrgPhone) & "','" & SqlText(strOrgAdd1) & "','" & SqlText(strOrgAdd2) & "','" & SqlText(strOrgCountry) & "','" & SqlText(strOrgState) & "','" & SqlText(strOrgCity) & "','" & SqlText(strOrgPin) & "','" & SqlText(strSysName) & "','" & SqlText(strOSName) & "','" & SqlText(strOSVersion) & "','" & SqlText(strProcessorSerial) & "','" & SqlText(strMACSerial) & "','" & SqlText(strMBSerial) & "','" & SqlText(strHDSerial) & "','" & SqlText(strTotMemory) & "','" & SqlText(strContName) & "','" & SqlText(strContEmail) & "','" & SqlText(strContMobile) & "' , " & intValid_Machine.ToString & ", " & intValid_Emp.ToString & ",'" & SqlText(strConModeStatus) & "')")
                Else
                    alSQLQuerySurr.Add("Insert into TraRegDtl VALUES ('" & SqlText(strSerial) & "','" & strSurrDt & "','" & dtValid.ToString("yyyy/MM/dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "','1900-01-01','" & SqlText(strOrgEmail) & "','" & SqlText(strOrgPhone) & "','" & SqlText(strOrgAdd1) & "','" & SqlText(strOrgAdd2) & "','" & SqlText(strOrgCountry) & "','" & SqlText(strOrgState) & "','" & SqlText(strOrgCity) & "','" & SqlText(strOrgPin) & "','" & SqlText(strSysName) & "','" & SqlText(strOSName) & "','" & SqlText(strOSVersion) & "','" & SqlText(strProcessorSerial) & "','" & SqlText(strMACSerial) & "','" & SqlText(strMBSerial) & "','" & SqlText(strHDSerial) & "','" & SqlText(strTotMemory) & "','" & SqlText(strContName) & "','" & SqlText(strContEmail) & "','" & SqlText(strContMobile) & "' , " & intValid_Machine.ToString & ", " & intValid_Emp.ToString & ",'" & SqlText(strConModeStatus) & "')")
                End If
                Insert_Multiple_Tran(strConString, alSQLQuerySurr, "SQL")

                Try
                    If strConModeStatus = "Server" Then
                        Dim obj As New BCLEFM.TORMENEXDevice(G_ConString, 0, strDatabaseType)
                        Using obj
                            If strDatabaseType.ToUpper = "ACCESS" Then
                                obj.DeleteBackup("Update company_rules set value_data='" & SqlText(EncDec.EncryptData(strValid)) & "' where id=1", strDatabaseType)
                            Else
                                obj.DeleteBackup("Update company_rules set value='" & SqlText(EncDec.EncryptData(strValid)) & "' where id=1", strDatabaseType)
                            End If
                        End Using
                    End If
                    If IO.File.Exists(strWindowPath) Then
                        File.Delete(strWindowPath)
                    End If
                    If Not IOFunction.SaveEncriptFile(strWindowPath, strValid) Then
                        df.Dispose()
                        MessageBox.Show("Sorry...! Database Settings not applied..Please Contact system administrator!", "Try again", MessageBoxButtons.OK)
                        Exit Sub
                    Else
                        df.Dispose()
                        blnActiveLic = True
                        MessageBox.Show("License Updated    ")
                    End If
                Catch Exex As Exception
                    df.Dispose()
                    Try
                    Catch sqlExcep As SqlException
                    End Try
                    MessageBox.Show("An exception of type " _
                    + Exex.GetType().ToString() + _
                    "was encountered while inserting the data.")
                    MessageBox.Show("Product not registred. Try Again...!", "Please contact support team", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    blnActiveLic = False
                    Exit Sub
                Finally
                End Try

            Else
                ' An already surrendered row: set the customer row active again, archive the row
                ' with the next number, delete it and insert a fresh one.
                If dtValid.Date < stdate.Date Then
                    strValidStatus = "I"
                Else
                    strValidStatus = "V"
                End If

                Dim strSurrDt As String = stdate.Month & "/" & stdate.Day & "/" & stdate.Year & " " & stdate.Hour & ":" & stdate.Minute & ":" & stdate.Second
                strLic = strSurrDt & "^" & dtValid.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "^" & stSurrDt.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "^" & strEdition & "^" & strSerial & "^" & strKey & "^" & strOrg & "^" & strOrgEmail & "^" & strOrgPhone & "^" & strOrgAdd1 & "^" & strOrgAdd2 & "^" & strOrgCountry & "^" & strOrgState & "^" & strOrgCity & "^" & strOrgPin & "^" & strSysName & "^" & strOSName & "^" & strOSVersion & "^" & strProcessorSerial & "^" & strMACSerial & "^" & strMBSerial & "^" & strHDSerial & "^" & strTotMemory & "^" & strContName & "^" & strContEmail & "^" & strContMobile & "^" & strActStatus & "^" & strValidStatus & "^" & intValid_Machine.ToString & "^" & intValid_Emp.ToString & "^" & strConModeStatus & "^" & strLicDbType
                strValid = "A" & "^" & dtValid.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "^" & strValidStatus & "^" & intValid_Machine.ToString & "^" & intValid_Emp.ToString & "^" & strSerial.ToString & "^" & strConModeStatus
                Dim alSQLQuerySurr As New ArrayList
                alSQLQuerySurr.Add("Update MstProdCustDetail set Organisation='" & SqlText(strOrg) & "',Status='A',valid='" & SqlText(strValidStatus) & "',Con_Mode='" & SqlText(strConModeStatus) & "' where SerialNo='" & SqlText(strSerial) & "'")
                If blnNewCust = True Then
                    alSQLQuerySurr.Add("insert into MstLicReq (System_Id,SysIdType,SerialNo,App_Version,Db_Type,Organisation,Email,PhoneNo,ContactPerson,ActDate) values ('" & SqlText(strCurrSysId) & "','" & SqlText(strCurrSysIdType) & "','" & SqlText(strSerial) & "',' " & SqlText(strVersion) & "','" & SqlText(strDatabaseType) & "','" & SqlText(strOrg) & "','" & SqlText(strOrgEmail) & "','" & SqlText(strOrgPhone) & "','" & SqlText(strContName) & "','" & dtActivation.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' )")

                Else
                    alSQLQuerySurr.Add("Insert into MstLicReqHis (Dev_Sno,System_Id,SysIdType,SerialNo,App_Version,Db_Type,Organisation,Email,PhoneNo,ContactPerson,Req_Time,Email_Send,Send_Time,ActDate) Select Dev_Sno,System_Id,SysIdType,SerialNo,App_Version,Db_Type,Organisation,Email,PhoneNo,ContactPerson,Req_Time,Email_Send,Send_Time,ActDate from MstLicReq where SerialNo='" & SqlText(strSerial) & "' ")
                    alSQLQuerySurr.Add("update MstLicReq set Organisation='" & SqlText(strOrg) & "',App_Version=' " & SqlText(strVersion) & "',Db_Type='" & SqlText(strDatabaseType) & "',ActDate='" & dtActivation.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "' where SerialNo='" & SqlText(strSerial) & "' ")
                End If

                ' The archived copy takes the largest sno plus one, or 1 if MstRegDtl is empty.
                alSQLQuerySurr.Add("Insert into MstRegDtl select (select isnull(max(sno),0)+1 as a from MstRegDtl), * from TraRegDtl where SerialNo='" & SqlText(strSerial) & "'")
                alSQLQuerySurr.Add("delete from TraRegDtl where SerialNo='" & SqlText(strSerial) & "'")
                alSQLQuerySurr.Add("Insert into TraRegDtl VALUES ('" & SqlText(strSerial) & "','" & strSurrDt & "','" & dtValid.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "','01/01/1900','" & SqlText(strOrgEmail) & "','" & SqlText(strOrgPhone) & "','" & SqlText(strOrgAdd1) & "','" & SqlText(strOrgAdd2) & "','" & SqlText(strOrgCountry) & "','" & SqlText(strOrgState) & "','" & SqlText(strOrgCity) & "','" & SqlText(strOrgPin) & "','" & SqlText(strSysName) & "','" & SqlText(strOSName) & "','" & SqlText(strOSVersion) & "','" & SqlText(strProcessorSerial) & "','" & SqlText(strMACSerial) & "','" & SqlText(strMBSerial) & "','" & SqlText(strHDSerial) & "','" & SqlText(strTotMemory) & "','" & SqlText(strContName) & "','" & SqlText(strContEmail) & "','" & SqlText(strContMobile) & "', " & intValid_Machine.ToString & "," & intValid_Emp.ToString & ",'" & SqlText(strConModeStatus) & "')")
                Insert_Multiple_Tran(strConString, alSQLQuerySurr, "SQL")

                Try
                    If strConModeStatus = "Server" Then
                        Dim obj As New BCLEFM.TORMENEXDevice(G_ConString, 0, strDatabaseType)
                        Using obj
                            If strDatabaseType.ToUpper = "ACCESS" Then
                                obj.DeleteBackup("Update company_rules set value_data='" & SqlText(EncDec.EncryptData(strValid)) & "' where id=1", strDatabaseType)
                            Else
                                obj.DeleteBackup("Update company_rules set value='" & SqlText(EncDec.EncryptData(strValid)) & "' where id=1", strDatabaseType)
                            End If
                        End Using
                    End If
                    If IO.File.Exists(strWindowPath) Then
                        File.Delete(strWindowPath)
                    End If
                    If Not IOFunction.SaveEncriptFile(strWindowPath, strValid) Then
                        df.Dispose()
                        MessageBox.Show("Sorry...! Database Settings not applied..Please Contact system administrator!", "Try again", MessageBoxButtons.OK)
                        Exit Sub
                    Else
                        df.Dispose()
                        blnActiveLic = True
                    End If
                Catch Exex As Exception
                    df.Dispose()
                    Try
                    Catch sqlExcep As SqlException
                    End Try
                    MessageBox.Show("An exception of type " _
                    + Exex.GetType().ToString() + _
                    "was encountered while inserting the data.")
                    MessageBox.Show("Product not registred. Try Again...!", "Please contact support team", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    blnActiveLic = False
                    Exit Sub
                Finally
                End Try
            End If
' Rewrites Lic.ini with the new strLic. On success the application exits, so the next start loads
' the updated license.
Final:
            If IO.File.Exists(strLicpath & "\" & "Lic.ini") = True Then File.Delete(strLicpath & "\" & "Lic.ini")
            df.Dispose()
            If IOFunction.SaveEncriptFile(strLicpath & "\" & "Lic.ini", strLic) = True Then
                MessageBox.Show("License Updated                     ", "Ixdador Attendance Software", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Application.Exit()
            Else
                MessageBox.Show("Error...! During License activation...!", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        Catch ex As Exception
            df.Dispose()
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' The database kind can be passed in, but frmRegistration_Load replaces it from the global
    ''' flags before any query runs.
    ''' </summary>
    Sub New(Optional ByVal strDbType As String = "SQL")

        strDatabaseType = strDbType
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

End Class
