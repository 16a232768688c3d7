' Runs the license registration form, which activates or deactivates a product key against a
' remote license database and stores the returned license on the local machine. On load, an
' activation record in the registry decides whether the form opens in activate or deactivate mode.
' The Verify button looks up the key and fills the form, and it sets the key, connection-mode and
' license-count fields that the Activate button reads later. ProcessResult handles both the
' activate and the deactivate reply by writing an encrypted caret-joined record to the registry
' and to a file. In server mode the same record is also copied into the application database,
' where client installations read it back.
Imports System.Net.NetworkInformation
Imports System.Management
Imports BCLEFM

Public Class frmRegistration
    Dim objDevice As TORMENEXDevice
    Dim strLic, strDatabaseType As String
    Dim dtActivation, dtValid, dtSurrDt As Date
    Dim strEdition, strSerial, strKey, strOrg, strOrgEmail, strOrgPhone, strOrgAdd1, strOrgAdd2 As String
    Dim strOrgCountry, strOrgState, strOrgCity, strOrgPin, strContName, strContEmail, strContMobile As String
    ''' <summary>
    ''' strValid holds the encrypted record built by ProcessResult, and UpdateDatabaseLic reads it
    ''' after ProcessResult returns. strConModeStatus is "Server" or "Client" and is set only by
    ''' btnVerify_Click, so Activate depends on Verify having run first.
    ''' </summary>
    Dim strSql, strLicpath, strActStatus, strValidStatus, strValid, strWinActStatus, strWinValidStatus, strDbVerify, strConModeStatus As String
    Dim strSerialType As String
    ''' <summary>
    ''' The same DataSet field is replaced by each query in Load, DeActivateLicense and
    ''' btnVerify_Click, so its contents always belong to the last query run.
    ''' </summary>
    Dim Ds_SerialInfo As DataSet
    Dim strSplitData() As String
    Dim intActCnt As Integer
    ''' <summary>
    ''' Progress dialog created in btnVerify_Click; it is disposed on the normal path and in the
    ''' Catch blocks of both button handlers.
    ''' </summary>
    Dim df As MyProgress
    Dim TblDetail, TblTranReg, TblMstReg As String
    Dim strProdTag As String
    Dim strSqlVersion, strSqlEdition As String
    Dim StrMessage As String

    ''' <summary>
    ''' Returns True only when every required field passes IsFieldFilled. Exit Function returns the
    ''' Boolean default, so the first empty field ends the check with False, and an exception also
    ''' ends it with False after ShowErrorMessage runs.
    ''' </summary>
    Function CheckControl() As Boolean
        Try
            ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            If IsFieldFilled(txtKey, ep, "Please enter product key !", "Product key required") = False Then Exit Function
            If IsFieldFilled(txtOrg, ep, "Please enter organisation name !", "Organisation name is Required") = False Then Exit Function
            ' The organisation address and contact fields are required only when activating.
            ' Deactivation needs only the key, the organisation and the contact-person fields.
            If btnAct.Text = "&Activate" Then
                If IsFieldFilled(txtOrgEmail, ep, "Please enter organisation e-mail !", "Organisation e-mail is Required") = False Then Exit Function
                If IsFieldFilled(txtOrgPhone, ep, "Please enter organisation phone !", "Organisation phone is Required") = False Then Exit Function
                If IsFieldFilled(txtOrgAdd1, ep, "Please enter organisation address !", "Organisation address is Required") = False Then Exit Function
                If IsFieldFilled(cboOrgCountry, ep, "Please enter country name !", "Country name is Required") = False Then Exit Function
                If IsFieldFilled(cboOrgState, ep, "Please enter state name !", "State name is Required") = False Then Exit Function
                If IsFieldFilled(cboOrgCity, ep, "Please enter city name !", "City name is Required") = False Then Exit Function
                If IsFieldFilled(txtOrgPin, ep, "Please enter pincode !", "Pincode is Required") = False Then Exit Function
            End If
            If IsFieldFilled(txtContPerson, ep, "Please enter contact person name !", "Contact person name is Required") = False Then Exit Function
            If IsFieldFilled(txtContEmail, ep, "Please enter contact person e-mail !", "Contact person e-mail is Required") = False Then Exit Function
            If IsFieldFilled(txtContMobile, ep, "Please enter contact person mobile !", "Contact person mobile is Required") = False Then Exit Function
            Return True
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Function
    ''' <summary>
    ''' Joins the serial number of every Win32_BaseBoard instance returned by WMI. For example,
    ''' boards "A" and "B" build ", A, B", and Substring(2) strips the leading separator to give "A,
    ''' B". When there are no boards the result is an empty string, and when an error occurs a
    ''' message box is shown and Nothing is returned.
    ''' </summary>
    Private Function SystemSerialNumber() As String
        Try
            Dim objMB, retCollection, objBoard As Object
            Dim strResult As String
            objMB = GetObject("WinMgmts:")
            strResult = ""
            retCollection = objMB.InstancesOf("Win32_BaseBoard")
            For Each objBoard In retCollection
                strResult &= ", " & objBoard.SerialNumber
            Next
            If strResult.Length > 0 Then
                strResult = strResult.Substring(2)
            End If
            Return strResult
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString())
        End Try
    End Function
    ''' <summary>
    ''' Picks the form's mode. When a registry record exists, its activation details decide between
    ''' activate and deactivate mode. When no record exists, an internet connection is required and
    ''' only the serial, key and connection-mode controls stay usable. In every case the Activate
    ''' button stays disabled until Verify succeeds.
    ''' </summary>
    Private Sub frmRegistration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            btnAct.Enabled = False
            ' This overwrites the database type passed to the constructor, so every later query
            ' and version lookup on this form uses "SQL".
            strDatabaseType = "SQL"
            strLicpath = G_AplPath
            If LicRegConfig.CheckRegistry(strRegPathG) Then
                Dim lstRecds As List(Of KeyValuePair(Of String, String)) = LicRegConfig.ReadRegistry(strRegPathG)
                ' Registry entry 7 holds either "NA" or an encrypted caret-joined record in the
                ' layout ProcessResult writes: serial at index 0, activation status at 3, validity
                ' at 4, and so on.
                Dim objActDet As Object = lstRecds.Item(7).Value.ToString()
                Dim strSplit() As String = {"NA"}
                If objActDet <> "NA" Then
                    strSplit = EncDec.DecryptString(objActDet).Split("^")
                End If
                ' The "NA" value leaves a one-element array, so this guard keeps the previous
                ' strProdSerial and strActStatus values instead of indexing past the end.
                If strSplit.Length > 1 Then
                    strProdSerial = Convert.ToString(strSplit(0))
                    strActStatus = Convert.ToString(strSplit(3))
                End If

                txtSerial.Text = strProdSerial
                ' Only an activated ("A"), non-trial serial puts the form into deactivate mode.
                ' Here only the key box stays editable, and the connection mode is locked because
                ' it came from the earlier activation.
                If strActStatus = "A" And strProdSerial <> "Trial" Then
                    btnAct.Text = "&De-Activate"
                    txtKey.Text = String.Empty
                    rbtDeact.Enabled = True
                    rbtDeact.Checked = True
                    rbtAct.Enabled = False
                    rbtAct.Checked = False
                    Enable_False(Me)
                    txtKey.Enabled = True
                    gbConMode.Enabled = False
                    rbtServer.Enabled = False
                    rbtClient.Enabled = False
                Else
                    btnAct.Text = "&Activate"
                    txtSerial.Text = String.Empty
                    txtKey.Text = String.Empty
                    rbtDeact.Enabled = False
                    rbtDeact.Checked = False
                    rbtAct.Enabled = True
                    rbtAct.Checked = True
                    Enable_true(Me)
                    txtSerial.Enabled = False
                    txtOrg.Enabled = False
                    gbConMode.Enabled = True
                    rbtServer.Enabled = True
                    rbtClient.Enabled = True
                End If
                ' Placeholder shown when no serial is known; btnVerify_Click applies the same rule
                ' after its lookup.
                If txtSerial.Text.Trim = "" Then
                    txtSerial.Text = "xxxxxxx-xxxxxxxxx-xxxxx"
                End If
            Else
                If Not NetworkInterface.GetIsNetworkAvailable() Then
                    MessageBox.Show("You must be connected to the internet to registration of this software.", "Internet connection not detected", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    MessageBox.Show("Please re-establish connection to the Internet and try again, thank you.")
                    Exit Sub
                Else
                    Enable_False(Me)
                    rbtAct.Enabled = True
                    rbtDeact.Enabled = False
                    rbtAct.Checked = True
                    btnAct.Enabled = False
                    txtSerial.Enabled = True
                    txtKey.Enabled = True
                    gbConMode.Enabled = True
                    rbtServer.Enabled = True
                    rbtClient.Enabled = True
                End If

            End If
            btnAct.Enabled = False
            ' strAppVersion is filled from the assembly version only when it is empty, so a value
            ' set elsewhere takes precedence. The Verify query uses it as the default for a
            ' missing AppVersion.
            If strAppVersion = "" Then
                strAppVersion = My.Application.Info.Version.ToString.Trim()
            End If
            If strDatabaseType = "SQL" Then
                Ds_SerialInfo = New DataSet
                ' Takes the first four characters of the server's ProductVersion and maps them to
                ' a release label, then appends the edition. For example, a version starting with
                ' "12.0" yields "Sql Server 2014,  " followed by the edition. A prefix that is not
                ' listed yields only ",  " followed by the edition. ActivateLicense sends the
                ' result as DbVersion.
                strSql = "Declare @ProdVersion nvarchar(50),@Edition nvarchar(50);" & _
                         "SELECT @ProdVersion=substring(cast(SERVERPROPERTY('ProductVersion') as varchar),1,4) " & _
                         "SELECT @Edition=cast(SERVERPROPERTY('Edition') as varchar) " & _
                         "SELECT SqlVersion=case @ProdVersion when '10.0' then 'Sql Server 2008' " & _
                            "when '10.5' then 'Sql Server 2008 R2' " & _
                            "when '11.0' then 'Sql Server 2012' " & _
                            "when '12.0' then 'Sql Server 2014' " & _
                            "when '13.0' then 'Sql Server 2016' " & _
                            "when '14.0' then 'Sql Server 2017' else '' end+',  '+@Edition;"
                Ds_SerialInfo = GetdataSet(strSql, G_ConString, strDatabaseType)
                If Ds_SerialInfo.Tables(0).Rows.Count > 0 Then
                    strSqlVersion = Ds_SerialInfo.Tables(0).Rows(0).Item("SqlVersion").ToString()
                End If
            Else
                strSqlVersion = strDatabaseType
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString())
        End Try
    End Sub
    ''' <summary>
    ''' Returns the MAC address of the first IP-enabled adapter with its colons removed; for
    ''' example, "00:1A:2B:3C:4D:5E" becomes "001A2B3C4D5E". Once an address has been found, later
    ''' adapters are skipped. The function returns an empty string when no adapter is IP-enabled,
    ''' and Nothing after an error message.
    ''' </summary>
    Friend Function GetMACAddress() As String
        Dim mc As ManagementClass
        Dim moc As ManagementObjectCollection
        Dim mo As ManagementObject
        Dim macAddress As String
        Dim strMACaddress As String

        Try
            mc = New ManagementClass("Win32_NetworkAdapterConfiguration")
            moc = mc.GetInstances()
            macAddress = String.Empty
            For Each mo In moc
                ' Only objects seen while no address has been found yet are disposed. The Replace
                ' call runs on every pass, but it changes the text only once.
                If macAddress.Equals(String.Empty) Then
                    If CBool(mo("IPEnabled")) Then macAddress = mo("MacAddress").ToString()
                    mo.Dispose()
                End If
                macAddress = macAddress.Replace(":", String.Empty)
            Next
            strMACaddress = macAddress
            Return strMACaddress
        Catch Ex As Exception
            MessageBox.Show(Ex.Message.ToString())
        End Try
    End Function
    ''' <summary>
    ''' Reads the VolumeSerialNumber of a logical disk through WMI. strDriveLetter is a bare letter
    ''' such as "C", and the code turns it into the device id "C:". On failure a message is shown
    ''' and Nothing is returned.
    ''' </summary>
    Friend Function GetVolumeSerial(Optional ByVal strDriveLetter As String = "C") As String
        Dim strVol As String
        Try

            Dim disk As ManagementObject = New ManagementObject(String.Format("win32_logicaldisk.deviceid=""{0}:""", strDriveLetter))

            disk.Get()

            strVol = disk("VolumeSerialNumber").ToString()
            Return strVol
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString())
        End Try
    End Function
    ''' <summary>
    ''' "D" quits the whole application, while an empty or "A" status closes only this form. Any
    ''' other status value leaves the form open.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        If strActStatus = "D" Then
            Application.Exit()
        Else
            If strActStatus = String.Empty Then
                Me.Close()
            Else
                If strActStatus = "A" Then
                    Me.Close()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Handles a reply table from either registration procedure. Column "Status" equal to 1 means
    ''' success, and any other value shows the text in column 1. On success the function builds a
    ''' 16-field caret-joined record, encrypts it into the form's strValid field, and writes it to
    ''' the registry and to m_Variable.strWindowPath. Any exception, including a non-numeric Status,
    ''' returns False without a message.
    ''' </summary>
    Private Function ProcessResult(ByVal result As DataTable) As Boolean
        Dim myStatus As Integer
        Dim dtValidFrom, dtValidTill As Date
        Dim intValidMachine, intValidEmp, intValidStud As Integer
        ' These locals shadow the form fields with the same names, so ProcessResult does not
        ' change the form's strActStatus or strWinActStatus.
        Dim strProdSerial, strConMode, strActStatus, strValStatus, strWinActStatus As String
        Try
            myStatus = result.Rows(0)("Status").ToString()
            If myStatus = 1 Then
                dtValidFrom = result.Rows(0)("ValidFrom").ToString
                strProdSerial = result.Rows(0)("ProductSerial").ToString
                dtValidTill = result.Rows(0)("ValidTill").ToString
                strActStatus = result.Rows(0)("ActiveStatus").ToString
                strValStatus = result.Rows(0)("ValidStatus").ToString
                intValidMachine = result.Rows(0)("ValidMachine").ToString
                intValidEmp = result.Rows(0)("ValidEmployee").ToString
                intValidStud = result.Rows(0)("ValidStudent").ToString
                strConMode = result.Rows(0)("ConnectionMode").ToString
                strWinActStatus = "ACTIVE"
                ' Field order matters, because Load and VerifyClientLicActivation read fixed
                ' indexes from this record. Index 0 is the serial, 3 the activation status, 4 the
                ' validity status, 5 the machine count, 6 the employee count and 7 the student
                ' count. Indexes 10–15 hold the machine details from m_Variable.
                Dim strValidDetail As String = strProdSerial & "^" & dtValidFrom.ToString("yyyy-MM-dd") & "^" & dtValidTill.ToString("yyyy-MM-dd HH:mm:ss") & "^" & strActStatus & "^" & strValStatus & "^" & intValidMachine & "^" & intValidEmp & "^" & intValidStud & "^" & strConMode & "^" & strWinActStatus & "^" & m_Variable.strSysName & "^" & m_Variable.strOSName & "^" & m_Variable.strProcessorSerial & "^" & m_Variable.strMBSerial & "^" & m_Variable.strHDSerial & "^" & m_Variable.strTotMemory
                strValid = EncDec.EncryptData(strValidDetail)
            End If
            If myStatus = 1 Then
                LicRegConfig.WriteRegistry(strRegPathG, strProdSerial, dtValidFrom, dtValidTill, intValidMachine, intValidEmp, intValidStud, strWinActStatus, strValid)
                ' Deleting the existing file first means SaveEncriptFile always writes a fresh
                ' copy. If the save fails, the registry has already been updated but the method
                ' still returns False.
                If IO.File.Exists(m_Variable.strWindowPath) Then
                    IO.File.Delete(m_Variable.strWindowPath)
                End If
                If IOFunction.SaveEncriptFile(m_Variable.strWindowPath, strValid) Then
                    Return True
                Else
                    MessageBox.Show("License configuration not applied... Contact system administrator!", "Try again", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
            Else
                MessageBox.Show("Product Activation Failed : " + result.Rows(0)(1).ToString(), "Prodcut Activation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Sends one row of registration data to the udpRegisterLicense procedure on the license
    ''' database as a single table parameter named "LicenseInfo". The reply then goes through
    ''' ProcessResult. LicRegConfig.DeviceInformation runs before the row is built, and the row then
    ''' reads the machine fields from m_Variable.
    ''' </summary>
    Public Sub ActivateLicense()
        Try
            LicRegConfig.DeviceInformation()
            ' The 25 column names must match what udpRegisterLicense expects, since the table is
            ' passed whole and columns are matched by name.
            Dim strCntrls As String() = {"KeyNumber", "Organization", "ActivationDate", "Email", "Phone", "Address1", "Address2", "Country", "State", "City", "Pincode", "SysName", "OsName", "OsVersion", "Processor", "MacAddress", "MotherBoard", "HardDisk", "Ram", "ContactPerson", "ContactEmail", "ContactMobile", "AppVersion", "DbType", "DbVersion"}
            Dim dtbl As DataTable
            Dim drow As DataRow
            Dim lstParameters As List(Of KeyValuePair(Of String, Object))
            Dim Result As DataTable

            dtbl = New DataTable
            For Each strVal As String In strCntrls
                dtbl.Columns.Add(New DataColumn(strVal))
            Next

            drow = dtbl.NewRow()

            drow("KeyNumber") = txtKey.Text.Trim
            drow("Organization") = txtOrg.Text.Trim
            ' The timestamp uses a fixed yyyy-MM-dd HH:mm:ss format so it does not depend on the
            ' client's regional date settings.
            drow("ActivationDate") = Date.Now.ToString("yyyy-MM-dd HH:mm:ss")
            drow("Email") = txtOrgEmail.Text.Trim.ToLower
            drow("Phone") = txtOrgPhone.Text.Trim
            drow("Address1") = txtOrgAdd1.Text.Trim
            drow("Address2") = txtOrgAdd2.Text.Trim
            drow("Country") = cboOrgCountry.Text.Trim
            drow("State") = cboOrgState.Text.Trim
            drow("City") = cboOrgCity.Text.Trim
            drow("Pincode") = txtOrgPin.Text.Trim
            drow("SysName") = m_Variable.strSysName
            drow("OsName") = m_Variable.strOSName
            drow("OsVersion") = m_Variable.strOSVersion
            drow("Processor") = m_Variable.strProcessorSerial
            drow("MacAddress") = m_Variable.strMACSerial
            drow("MotherBoard") = m_Variable.strMBSerial
            drow("HardDisk") = m_Variable.strHDSerial
            drow("Ram") = m_Variable.strTotMemory
            drow("ContactPerson") = txtContPerson.Text.Trim
            drow("ContactEmail") = txtContEmail.Text.Trim
            drow("ContactMobile") = txtContMobile.Text.Trim
            drow("AppVersion") = m_Variable.strAppVersion
            drow("DbType") = strDatabaseType
            drow("DbVersion") = strSqlVersion
            dtbl.Rows.Add(drow)

            lstParameters = New List(Of KeyValuePair(Of String, Object))

            lstParameters.Add(New KeyValuePair(Of String, Object)("LicenseInfo", dtbl))
            Result = TORMENEXCommonMaster.ExecuteCommandWithDataTable("udpRegisterLicense", m_Variable.strLicConString, lstParameters)

            ' The server-mode copy must come after ProcessResult, because UpdateDatabaseLic writes
            ' the strValid value that ProcessResult has just set.
            If ProcessResult(Result) Then
                If strConModeStatus = "Server" Then
                    UpdateDatabaseLic(strValid)
                End If
                btnAct.Enabled = False
            End If
            ' The reply message in column 1 is shown even when activation failed. In that case the
            ' user sees it twice, because ProcessResult has already shown it as an error.
            StrMessage = Result.Rows(0)(1).ToString()
            MessageBox.Show(StrMessage, "Activation Status", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Deactivation follows the same reply handling as activation. The serial, with single quotes
    ''' doubled, is passed to udpDeactivateLicense. ProcessResult then rewrites the local registry
    ''' and file with whatever status the procedure returns.
    ''' </summary>
    Private Sub DeActivateLicense()
        Try
            Ds_SerialInfo = New DataSet
            strSql = "Exec [udpDeactivateLicense] '" & txtSerial.Text.Trim().Replace("'", "''") & "' "

            Ds_SerialInfo = GetdataSet(strSql, m_Variable.strLicConString, "SQL")

            If ProcessResult(Ds_SerialInfo.Tables(0)) Then
                If strConModeStatus = "Server" Then
                    UpdateDatabaseLic(strValid)
                End If
                btnAct.Enabled = False
            End If
            StrMessage = Ds_SerialInfo.Tables(0).Rows(0)(1).ToString()
            MessageBox.Show(StrMessage, "Deactivation Status", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Allows a client activation only when the server installation's license copy exists, is
    ''' active and valid, and has the same employee, machine and student counts as this key's
    ''' ProductDetails row. The checks run in that order, and the first failure sets the message
    ''' shown. If the key has no ProductDetails row, Rows(0) throws and the method returns False
    ''' without a message.
    ''' </summary>
    Private Function VerifyClientLicActivation() As Boolean
        Dim Ds As DataSet
        Dim Ds1 As DataSet
        Dim intClientValEmp, intClientValMac, intClientValStu As Integer
        Dim strMessageHeader As String
        Try
            StrMessage = ""
            strMessageHeader = ""
            Ds = New DataSet
            ' strKey comes from the Verify lookup, so this query reflects the key that was
            ' verified, not later edits to the text box.
            Ds = GetdataSet("select Top 1 isnull(ValidEmployee,0) Valid_Emp,isnull(ValidMachine,0) Valid_Machine,isnull(ValidStudent,0) Valid_Stu from ProductDetails where KeyNumber='" & strKey.Replace("'", "''") & "' ", m_Variable.strLicConString, "SQL")
            intClientValEmp = Ds.Tables(0).Rows(0)("Valid_Emp").ToString()
            intClientValMac = Ds.Tables(0).Rows(0)("Valid_Machine").ToString()
            intClientValStu = Ds.Tables(0).Rows(0)("Valid_Stu").ToString()
            Ds1 = New DataSet
            ' Row id 1 of company_rules is where UpdateDatabaseLic stores a server activation, so
            ' an empty value or a missing row means the server was never activated.
            Ds1 = GetdataSet("select value from company_rules where id=1", G_ConString, strDatabaseType)
            If Ds1.Tables(0).Rows.Count > 0 Then
                strDbVerify = Ds1.Tables(0).Rows(0).Item(0).ToString()
                If strDbVerify <> String.Empty Then
                    strDbVerify = EncDec.DecryptString(strDbVerify)
                    ' Uses the ProcessResult layout: index 3 is the activation status, 4 the
                    ' validity, and 5–7 the machine, employee and student counts. The shared
                    ' intValid_* variables are overwritten with the server's counts.
                    Dim strSplitData() As String = strDbVerify.Split("^")
                    strActStatus = strSplitData(3)
                    strValidStatus = strSplitData(4)
                    intValid_Machine = strSplitData(5)
                    intValid_Emp = strSplitData(6)
                    intValid_Stu = strSplitData(7)
                    If strActStatus = "D" Or strValidStatus = "I" Then
                        StrMessage = "Sorry could not activate client License because Server licence De-activated or invalid. Please try again.!"
                        strMessageHeader = "Please Activate Server"
                    ElseIf intClientValEmp <> intValid_Emp Then
                        StrMessage = "Sorry could not activate client License because Valid Employee mismatch with server. Please try again.!"
                        strMessageHeader = "Please upgrade Server/Client"
                    ElseIf intClientValMac <> intValid_Machine Then
                        StrMessage = "Sorry could not activate client License because Valid Device mismatch with server. Please try again.!"
                        strMessageHeader = "Please upgrade Server/Client"
                    ElseIf intClientValStu <> intValid_Stu Then
                        StrMessage = "Sorry could not activate client License because Valid Student mismatch with server. Please try again.!"
                        strMessageHeader = "Please upgrade Server/Client"
                    End If
                Else
                    StrMessage = "Sorry could not activate client License because Server license De-activated or invalid. Please try again...!"
                    strMessageHeader = "Please Activate Server"
                End If
            Else
                StrMessage = "Sorry could not activate client License because Server license De-activated or invalid. Please try again....!"
                strMessageHeader = "Please Activate Server"
            End If
            If StrMessage <> "" Then
                MessageBox.Show(StrMessage, strMessageHeader, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Writes the form's strValid record into company_rules row id 1 through DeleteBackup on a
    ''' TORMENEXDevice that is opened on the application database. The Using block disposes the
    ''' device even when the statement fails.
    ''' </summary>
    Private Sub UpdateDatabaseLic(ByVal strVal As String)
        Try
            Using objDev As New TORMENEXDevice(G_ConString, 0, strDatabaseType)
                objDev.DeleteBackup("Update company_rules set value='" & strValid & "' where id=1", strDatabaseType)
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Validates the fields and the network, then acts on the button caption that Load or Verify
    ''' set. In client mode, activation runs only after VerifyClientLicActivation accepts the
    ''' server's license copy.
    ''' </summary>
    Private Sub btnAct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAct.Click
        Try
            If CheckControl() = False Then
                Exit Sub
            Else
                If Not NetworkInterface.GetIsNetworkAvailable() Then
                    MessageBox.Show("You must be connected to the internet to registration of this software.", "Internet connection not detected", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    MessageBox.Show("Please re-establish connection to the Internet and try again, thank you.")
                    Exit Sub
                Else
                    If btnAct.Text = "&Activate" Then
                        If strConModeStatus = "Client" Then
                            If VerifyClientLicActivation() = False Then Exit Sub
                        End If
                        Call ActivateLicense()
                    ElseIf btnAct.Text = "&De-Activate" Then
                        Call DeActivateLicense()
                    End If
                End If
            End If
        Catch ex As Exception
            df.Dispose()
            MessageBox.Show(ex.Message.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the entered key and prepares the form for activation or deactivation. The first
    ''' query checks that the key is sold, active and belongs to a product whose Tag matches
    ''' intGlobalAppType. The second query loads the stored registration details, fills the form and
    ''' the m_Variable machine fields, and enables the Activate button with the right caption.
    ''' </summary>
    Private Sub btnVerify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerify.Click
        Dim sPath As String
        Try
            sPath = Application.StartupPath & "\"
            If Not NetworkInterface.GetIsNetworkAvailable() Then
                MessageBox.Show("You must be connected to the internet to registration of this software.", "Internet connection not detected", MessageBoxButtons.OK, MessageBoxIcon.Error)
                MessageBox.Show("Please re-establish connection to the Internet and try again, thank you.")
                Exit Sub
            Else
                ' Only keys exactly 19 characters long reach the database. Anything else disables
                ' Activate and returns focus to the key box.
                If txtKey.Text = String.Empty Or txtKey.Text.Length <> 19 Then
                    MessageBox.Show("Invalid Product Key. Please try again...!", "Please enter valid Key", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    btnAct.Enabled = False
                    txtKey.Focus()
                    Exit Sub
                Else
                    df = New MyProgress()
                    df.show_data("Please Wait ...Validating License")
                    Ds_SerialInfo = New DataSet
                    ' The SaleDate condition excludes keys still holding the sentinel date that
                    ' marks an unsold key, and IsActive=1 excludes disabled keys.
                    strSql = "select a.KeyNumber,a.ProductSerial,b.Tag from ProductDetails a inner join  Products b on a.ProductId=b.ProductId where a.KeyNumber='" & txtKey.Text.Trim().Replace("'", "''") & "' and a.SaleDate<>'1900-01-01' and a.IsActive=1"

                    Ds_SerialInfo = GetdataSet(strSql, m_Variable.strLicConString, "SQL")
                    df.Dispose()
                    If Ds_SerialInfo.Tables(0).Rows.Count > 0 Then
                        strProdTag = Ds_SerialInfo.Tables(0).Rows(0)("Tag").ToString()
                    Else
                        strProdTag = m_Variable.strAppTag
                    End If
                    m_Variable.strLicCate = ""
                    ' App types 1, 2 and 3 accept only the tags "SSA", "SCA" and "SIA"
                    ' respectively. Any other app type skips the tag check.
                    If intGlobalAppType = 1 And strProdTag <> "SSA" Then
                        m_Variable.strLicCate = "IVALID"
                    ElseIf intGlobalAppType = 2 And strProdTag <> "SCA" Then
                        m_Variable.strLicCate = "IVALID"
                    ElseIf intGlobalAppType = 3 And strProdTag <> "SIA" Then
                        m_Variable.strLicCate = "IVALID"
                    End If
                    If Ds_SerialInfo.Tables(0).Rows.Count = 0 Or m_Variable.strLicCate = "IVALID" Then
                        MessageBox.Show("Invalid Product Key, Not found...!", "Please enter valid Product Key", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    MessageBox.Show("Product Key verified successfully. Congratulations...!", "Valid Product Key", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    txtKey.Enabled = False
                    btnVerify.Enabled = False
                    txtOrg.Focus()
                    ' The LEFT JOIN lets a key with no registration history still return a row,
                    ' with blank details. Missing limits default to 1 machine, 500 employees, 1000
                    ' students and Server mode. A missing AppVersion defaults to the running
                    ' strAppVersion.
                    strSql = "select c.Edition,isnull(b.ActivationDate,'1900-01-01') as ActivationDt,isnull(b.ValidDate,'1900-01-01') as ValidDt,isnull(b.SurrenderDate,'1900-01-01') as SurrenderDt,a.ProductSerial,a.KeyNumber," & _
                     "isnull(a.Organization,'') as Organisation,isnull(b.Email,'') as Email,isnull(b.Phone,'') as Phone,isnull(b.Address1,'') as Address1,isnull(b.Address2,'') as Address2," & _
                     "isnull(b.Country,'') as Country,isnull(b.State,'') as State,isnull(b.City,'') as City,isnull(b.Pincode,'') as Pincode,isnull(b.SysName,'') as SysName,isnull(b.OsName,'') as OsName," & _
                     "isnull(b.OsVersion,'') as OsVersion,isnull(b.Processor,'') as Processor,isnull(b.MacAddress,'') as MacAddress,isnull(b.MotherBoard,'') as MotherBoard,isnull(b.HardDisk,'') as HardDisk," & _
                     "isnull(b.Ram,'') as Ram,isnull(b.ContactPerson,'') as ContPerson,isnull(b.ContactEmail,'') as ContEmail,isnull(b.ContactMobile,'') as ContMobile,a.status,isnull(a.valid,'V') as valid," & _
                     "isnull(a.Saledate,'1900-01-01') as Saledate,isnull(a.ValidMachine,1) as Valid_Machine,isnull(a.ValidEmployee,500) as Valid_Emp,isnull(a.ValidStudent,1000) as Valid_Stu,isnull(a.ConnectionMode,'Server') as Con_Mode," & _
                     "isnull(b.AppVersion,'" & strAppVersion & "') as App_Version, isnull(b.DbType,'SQL') as Db_Type,isnull(b.DbVersion,'SQL') as DbVersion " & _
                     "from ProductDetails a Left outer join TranRegistrationDetail b on a.ProductDetailId=b.ProductDetailId inner join  Products c on a.ProductId=c.ProductId where a.KeyNumber='" & txtKey.Text.Trim().Replace("'", "''") & "' "

                    Ds_SerialInfo = New DataSet
                    Ds_SerialInfo = GetdataSet(strSql, m_Variable.strLicConString, "SQL")
                    ' A Debug.txt file next to the executable turns on these trace message boxes
                    ' at fixed points in the lookup.
                    If IO.File.Exists(sPath & "Debug.txt") Then
                        MsgBox("Before Ds")
                    End If
                    If Ds_SerialInfo Is Nothing Then
                        df.Dispose()
                        Exit Sub
                    End If
                    If Ds_SerialInfo.Tables(0).Rows.Count - 1 >= 0 Then
                        ' A SaleDate equal to the sentinel date is treated as an expired license,
                        ' and Activate stays disabled.
                        If Ds_SerialInfo.Tables(0).Rows(0)("Saledate") = "01/01/1900" Then
                            df.Dispose()
                            btnAct.Enabled = False
                            MessageBox.Show("License validity period is expired...!", "Please contact support team", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        Else
                            If IO.File.Exists(sPath & "Debug.txt") Then
                                MsgBox("Enable True")
                            End If
                            Enable_true(Me)
                            txtSerial.Enabled = False
                            strEdition = Ds_SerialInfo.Tables(0).Rows(0)("Edition")
                            dtActivation = Ds_SerialInfo.Tables(0).Rows(0)("ActivationDt")
                            dtValid = Ds_SerialInfo.Tables(0).Rows(0)("ValidDt")
                            dtSurrDt = Ds_SerialInfo.Tables(0).Rows(0)("SurrenderDt")
                            strSerial = Ds_SerialInfo.Tables(0).Rows(0)("ProductSerial")
                            strKey = Ds_SerialInfo.Tables(0).Rows(0)("KeyNumber")
                            strOrg = Ds_SerialInfo.Tables(0).Rows(0)("Organisation")
                            strOrgEmail = Ds_SerialInfo.Tables(0).Rows(0)("Email")
                            strOrgPhone = Ds_SerialInfo.Tables(0).Rows(0)("Phone")
                            strOrgAdd1 = Ds_SerialInfo.Tables(0).Rows(0)("Address1")
                            strOrgAdd2 = Ds_SerialInfo.Tables(0).Rows(0)("Address2")
                            strOrgCountry = Ds_SerialInfo.Tables(0).Rows(0)("Country")
                            strOrgState = Ds_SerialInfo.Tables(0).Rows(0)("State")
                            strOrgCity = Ds_SerialInfo.Tables(0).Rows(0)("City")
                            strOrgPin = Ds_SerialInfo.Tables(0).Rows(0)("Pincode")
                            ' These assignments replace the m_Variable machine details with the
                            ' ones stored at the last registration. CompareSystemInformation below
                            ' then checks them, and ActivateLicense sends them.
                            m_Variable.strSysName = Ds_SerialInfo.Tables(0).Rows(0)("SysName")
                            m_Variable.strOSName = Ds_SerialInfo.Tables(0).Rows(0)("OsName")
                            m_Variable.strOSVersion = Ds_SerialInfo.Tables(0).Rows(0)("OsVersion")
                            m_Variable.strProcessorSerial = Ds_SerialInfo.Tables(0).Rows(0)("Processor")
                            m_Variable.strMACSerial = Ds_SerialInfo.Tables(0).Rows(0)("MacAddress")
                            m_Variable.strMBSerial = Ds_SerialInfo.Tables(0).Rows(0)("MotherBoard")
                            m_Variable.strHDSerial = Ds_SerialInfo.Tables(0).Rows(0)("HardDisk")
                            m_Variable.strTotMemory = Ds_SerialInfo.Tables(0).Rows(0)("Ram")
                            strContName = Ds_SerialInfo.Tables(0).Rows(0)("ContPerson")
                            strContEmail = Ds_SerialInfo.Tables(0).Rows(0)("ContEmail")
                            strContMobile = Ds_SerialInfo.Tables(0).Rows(0)("ContMobile")
                            strActStatus = Ds_SerialInfo.Tables(0).Rows(0)("status")
                            strValidStatus = Ds_SerialInfo.Tables(0).Rows(0)("valid")
                            intValid_Machine = Ds_SerialInfo.Tables(0).Rows(0)("Valid_Machine")
                            intValid_Emp = Ds_SerialInfo.Tables(0).Rows(0)("Valid_Emp")
                            strConModeStatus = Ds_SerialInfo.Tables(0).Rows(0)("Con_Mode")
                            If strConModeStatus = "Server" Then
                                rbtServer.Checked = True
                                rbtClient.Checked = False
                            Else
                                rbtServer.Checked = False
                                rbtClient.Checked = True
                            End If
                            intValid_Stu = Ds_SerialInfo.Tables(0).Rows(0)("Valid_Stu")
                            If IO.File.Exists(sPath & "Debug.txt") Then
                                MsgBox("Before Lic Act status")
                            End If

                            ' A key that is not deactivated ("D") and was registered on different
                            ' hardware is refused. Key entry is re-enabled so another key can be
                            ' tried. A key with no stored serial skips this check and does not
                            ' fill the form.
                            If strSerial.Length > 0 Then
                                If strActStatus <> "D" Then
                                    If Not LicRegConfig.CompareSystemInformation(m_Variable.strSysName, m_Variable.strOSName, m_Variable.strProcessorSerial, m_Variable.strMBSerial, m_Variable.strHDSerial, m_Variable.strTotMemory) Then
                                        MessageBox.Show("This license aready activated, Please deactivate from previous system", "Contact with calvitra innovations support team", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                        txtKey.Enabled = True
                                        btnVerify.Enabled = True
                                        Exit Sub
                                    End If
                                End If
                                txtSerial.Text = strSerial
                                txtKey.Text = strKey
                                txtOrg.Text = strOrg
                                txtOrgEmail.Text = strOrgEmail
                                txtOrgPhone.Text = strOrgPhone
                                txtOrgAdd1.Text = strOrgAdd1
                                txtOrgAdd2.Text = strOrgAdd2
                                cboOrgCountry.Text = strOrgCountry
                                cboOrgState.Text = strOrgState
                                cboOrgCity.Text = strOrgCity
                                txtOrgPin.Text = strOrgPin
                                txtContPerson.Text = strContName
                                txtContEmail.Text = strContEmail
                                txtContMobile.Text = strContMobile
                            End If

                            ' Deactivate mode is chosen only when the surrender date is still the
                            ' sentinel and the status is "A", meaning the key is activated and
                            ' never surrendered. Every other combination offers activation.
                            If Date.Compare(dtSurrDt, "01/01/1900") = 0 And strActStatus = "A" Then
                                txtOrg.Enabled = False
                                rbtDeact.Enabled = True
                                rbtDeact.Checked = True
                                rbtAct.Checked = False
                                rbtAct.Enabled = False
                                btnAct.Enabled = True
                                btnAct.Text = "&De-Activate"
                            Else
                                rbtDeact.Checked = False
                                rbtDeact.Enabled = False
                                rbtAct.Enabled = True
                                rbtAct.Checked = True
                                btnAct.Enabled = True
                                btnAct.Text = "&Activate"
                            End If
                        End If
                    End If
                    If txtSerial.Text.Trim() = "" Then
                        txtSerial.Text = "xxxxxxx-xxxxxxxxx-xxxxx"
                    End If
                    df.Dispose()
                End If
            End If
        Catch ex As Exception
            df.Dispose()
            MessageBox.Show(ex.Message.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' The database type is stored before InitializeComponent, but frmRegistration_Load later
    ''' replaces it with "SQL".
    ''' </summary>
    Public Sub New(Optional ByVal strDbType As String = "SQL")
        strDatabaseType = strDbType
        InitializeComponent()
    End Sub
End Class
