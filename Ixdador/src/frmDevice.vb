' Windows form that creates, edits or displays one device record, chosen by the mode string passed
' to its second constructor (NEW, MODIFY or VIEW). Load fills the fixed pick lists and the branch
' list, then either fetches the next device id or copies the passed record into the controls. The
' category, model and connection type combos cascade through their change handlers: the category
' picks the model list, the model picks the connection list, and the connection type enables,
' clears or defaults the address, port, password, COM port and baud fields. Save validates with
' CheckControl, resolves the branch id, then builds a one-row Device table for AddDevice or
' UpdateDevice and writes a transaction log entry either way.
Imports BCLEFM
Public Class frmDevice
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set in Load from the mode: NEW sets blnNew, MODIFY sets blnEdit, and VIEW leaves both False,
    ''' so btnSave_Click has no branch to run.
    ''' </summary>
    Private blnNew, blnEdit As Boolean
    Private objDevice As TORMENEXDevice
    Private objCompany As TORMENEXCompany
    ''' <summary>
    ''' Kept at form level rather than as a local so the Catch blocks of AddDevice and UpdateDevice
    ''' can still pass its Device table to the failure log.
    ''' </summary>
    Private objDataSet As DataSet
    ''' <summary>
    ''' In NEW mode this is the next id from LoadMaxDeviceID; in MODIFY and VIEW it is the Dev_Id of
    ''' the passed record. It becomes the saved row's id and is passed to both duplicate checks.
    ''' </summary>
    Private intMaxDevId As Integer
    ''' <summary>
    ''' intBranchId is resolved from the branch name just before saving; a name with no match falls
    ''' back to 1.
    ''' </summary>
    Private intCompany_Id, intBranchId As Integer
    Private Dt_Company, Dt_Branch, Dt_ProductName, Dt_Brand, Dt_Drection, Dt_Communication, Dt_Boud, Dt_DevStat, Dt_DevFor As DataTable
    ''' <summary>
    ''' Record the form was opened with. Fill_Data reads only its first row, and UpdateDevice passes
    ''' it to the log alongside the new row.
    ''' </summary>
    Private Dt_Selected_Record As New DataTable
    ''' <summary>
    ''' strBrand and strProduct mirror the category and model combos so later handlers can branch on
    ''' them. strPrvsCode is the device code as loaded in MODIFY mode and goes out as Dev_PrvsCode.
    ''' </summary>
    Private strMode, strPrvsCode, strBrand, strProduct, strCommunication, strDatabaseType As String
    ''' <summary>
    ''' Returns True only when every check passes. Each Exit Function leaves the Boolean at its
    ''' default False, so the first failing check stops the rest and is the only error shown. The
    ''' blink style makes the error provider icon flash constantly while it is set.
    ''' </summary>
    Public Function CheckControl() As Boolean
        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink

        If Not IsFieldFilled(txtCode, ep, "Device Code is Required", "Require!") Then Exit Function 'code is required
        If Not IsFieldFilled(txtName, ep, "Device Name is Required !", "Require!") Then Exit Function ' name is required
        If Not IsFieldFilled(txtSortNm, ep, "Device Short Name is Required !", "Require!") Then Exit Function ' short name is required
        If Not IsFieldFilled(cboDirection, ep, "Device Direction is Required!", "Require!") Then Exit Function
        If Not IsFieldFilled(cboConnectionType, ep, "Connection Type is Required !", "Require!") Then Exit Function
        If Not IsFieldFilled(cboCategory, ep, "Device category is Required!", "Require!") Then Exit Function
        If Not IsFieldFilled(cbo_product, ep, "Model is Required !", "Require!") Then Exit Function
        If Not IsFieldFilled(ddl_branch, ep, "Device Location is Required!", "Require!") Then Exit Function

        ' Connection-specific fields: NETWORK needs IP, port and password, COMM PORT needs COM
        ' port and baud rate, and USB needs none of them.
        If cboConnectionType.Text.Trim.ToUpper = "NETWORK" Then
            If Not IsFieldFilled(txtIp, ep, "Device IP Address is Required!", "Require!") Then Exit Function
            If Not IsFieldFilled(txtPortNum, ep, "Port Number is Required!", "Require!") Then Exit Function
            If Not IsFieldFilled(txtPass, ep, "Password is Required!", "Require!") Then Exit Function
        ElseIf cboConnectionType.Text.Trim.ToUpper = "COMM PORT" Then
            If Not IsFieldFilled(txtComPort, ep, "COMM Port Number is Required!", "Require!") Then Exit Function
            If Not IsFieldFilled(cboBaud, ep, "Baud Rate is Required!", "Require!") Then Exit Function
        End If

        ' The device code must be numeric for every category except CLOUD and CLOUD CAMERA, which
        ' accept any text; the empty branch is the pass case.
        If cboCategory.Text.Trim.ToUpper = "CLOUD" Or cboCategory.Text.Trim.ToUpper = "CLOUD CAMERA" Then

        Else
            If Not IsNumeric(txtCode.Text.ToString()) Then

                MessageBox.Show("Please Check Device Code....", "Invalid Device Code")
                txtCode.Focus()
                Exit Function
            End If
        End If

        ' Matches the model handler, which enables the unique number box only for the Cloud
        ' category.
        If cboCategory.Text.Trim.ToUpper = "CLOUD" Then
            If Not IsFieldFilled(txtUniqueNo, ep, "Unique No is required for category Cloud", "Require!") Then Exit Function

        End If

        If cboCategory.Text.Trim.ToUpper = "FACE" Then
            If Not IsFieldFilled(txt_ServerIP, ep, "Server IP Address is Required!", "Require!") Then Exit Function

        End If

        ' Name duplicates are checked before code duplicates, so when both clash only the name
        ' message appears. The current device id is passed along with each lookup.
        If IsAlreadyExistDeviceName(txtName.Text.Trim(), intMaxDevId) Then
            MessageBox.Show("Please Check Device Name....", "Duplicate Device/Controller Name", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtName.Focus()
            Exit Function
        ElseIf IsAlreadyExistDevice_Code(txtCode.Text.Trim(), intMaxDevId) Then
            MessageBox.Show("Please Check Device Code....", "Duplicate Device/Controller Code", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCode.Focus()
            Exit Function
        End If
        Return True
    End Function
    ''' <summary>
    ''' Runs validation first, then looks up the branch id by its display name, then takes the add
    ''' or update path by mode. The form closes only after a successful save.
    ''' </summary>
    Public Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Not CheckControl() Then Exit Sub
        ' Single quotes in the name are doubled so the DataTable filter expression stays valid;
        ' for example, a branch called O'Neil becomes name='O''Neil'.
        Dim R() As DataRow = Dt_Branch.Select("name='" & ddl_branch.Text.Trim().Replace("'", "''") & "'")

        If R.Length > 0 Then
            intBranchId = R(0)("id")
        Else
            ' With no matching branch the device is saved against branch id 1.
            intBranchId = 1

        End If

        If blnNew Then
            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                If AddDevice() Then
                    MessageBox.Show(ResultMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                Else
                    MessageBox.Show("Error Saving !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        ElseIf blnEdit Then
            ' In wizard mode the update goes ahead without the Yes/No prompt; outside it, any
            ' answer other than Yes cancels.
            If blnWizardOn Then

            Else
                If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            End If

            If UpdateDevice() Then
                MessageBox.Show(ResultMessage(MessageBoxMessage.Update), GetCaption(Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
            Else
                MessageBox.Show("Error Updating !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Opens its own device data object for a single call. On an exception it shows the message and
    ''' falls out of the Using, so the function returns 0.
    ''' </summary>
    Public Function LoadMaxDeviceID() As Integer
        Using objDevice As New TORMENEXDevice(G_ConString, 0, strDatabaseType)
            Try
                Return objDevice.GetMaxDeviceID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString())
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Builds one new row in the Device table from the controls and hands the data set to the data
    ''' object's AddDevice. Returns True only if that reports success; otherwise it returns False
    ''' after the error is shown and a Failed log entry is written.
    ''' </summary>
    Public Function AddDevice() As Boolean
        Try
            Using objDevice As New TORMENEXDevice(G_ConString, 0, strDatabaseType)
                objDataSet = objDevice.GetNewDeviceDS()
                Dim dr As DataRow = objDataSet.Tables("Device").NewRow()
                ' The id is fetched again at save time, replacing the one Load fetched, so the
                ' value written is the one current when the save runs.
                intMaxDevId = Me.LoadMaxDeviceID()
                dr("Dev_Id") = intMaxDevId
                dr("Dev_Code") = Trim(txtCode.Text)
                dr("Dev_Name") = Trim(txtName.Text)
                dr("Dev_SortName") = Trim(txtSortNm.Text)
                dr("Dev_Location") = intBranchId
                dr("Dev_Direction") = Trim(cboDirection.Text)
                dr("Dev_ConType") = Trim(cboConnectionType.Text)
                dr("Dev_Type") = Trim(cboCategory.Text)
                dr("server_ip") = Trim(txt_ServerIP.Text)
                ' Empty optional fields are stored as fixed fallbacks: a blank unique id or IP
                ' becomes an empty string, and a blank port, baud, password or COM port becomes 0.
                ' So a USB device saves port "0" and baud 0.
                If Trim(txtUniqueNo.Text) = String.Empty Then
                    dr("UniqueId") = ""
                Else
                    dr("UniqueId") = Trim(txtUniqueNo.Text)
                End If
                If Trim(txtIp.Text) = String.Empty Then
                    dr("Dev_Ip") = ""
                Else
                    dr("Dev_Ip") = Trim(txtIp.Text)
                End If

                If Trim(txtPortNum.Text) = String.Empty Then
                    dr("Dev_PortNum") = "0"
                Else
                    dr("Dev_PortNum") = Trim(txtPortNum.Text)
                End If
                If Trim(cboBaud.Text) = String.Empty Then
                    dr("Dev_BaudRate") = 0
                Else
                    dr("Dev_BaudRate") = Trim(cboBaud.Text)
                End If
                If Trim(txtPass.Text) = String.Empty Then
                    dr("Dev_Pwd") = 0
                Else
                    dr("Dev_Pwd") = Trim(txtPass.Text)
                End If
                If Trim(txtComPort.Text) = String.Empty Then
                    dr("Dev_ComPort") = 0
                Else
                    dr("Dev_ComPort") = Trim(txtComPort.Text)
                End If
                ' Fixed placeholder for the last log download, written on every save.
                dr("Dev_LastLogDown") = "01/01/1900"
                dr("Dev_WorkingStat") = Trim(cboDevStat.Text)
                dr("Product") = Trim(cbo_product.Text)
                dr("dev_sno") = Trim(txtDevSno.Text)
                ' Dev For falls back to Attendance when its combo is blank.
                If Trim(cboDevFor.Text) = String.Empty Then
                    dr("dev_for") = "Attendance"
                Else
                    dr("dev_for") = Trim(cboDevFor.Text)
                End If
                ' Installation place and tag type are fixed values, not taken from any control.
                dr("device_installed") = "SCHOOL"
                dr("tag_type") = "BIOMETRIC"
                objDataSet.Tables("Device").Rows.Add(dr)

                ' A False result is turned into an exception so the single Catch handles both
                ' kinds of failure and writes the Failed log entry.
                If objDevice.AddDevice(objDataSet, strDatabaseType) = False Then
                    Throw New Exception("Insert Device Failed")
                End If
                AddDevice = True
                Call Transaction_log(intMaxDevId, strMode, strBtnName, Me.Name.ToString(), "Success", "", objDataSet.Tables("Device"), Nothing, Nothing, strDatabaseType)
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
            Call Transaction_log(intMaxDevId, strMode, strBtnName, Me.Name.ToString(), "Failed", ex.Message.ToString(), objDataSet.Tables("Device"), Nothing, Nothing, strDatabaseType)
        End Try
    End Function
    ''' <summary>
    ''' Both duplicate checks open a short-lived data object and return its answer for the given
    ''' value and device id.
    ''' </summary>
    Public Function IsAlreadyExistDeviceName(ByVal DeviceNm As String, ByVal Dev_Id As Int32) As Boolean
        Using objDevice As New TORMENEXDevice(G_ConString, 0, strDatabaseType)
            Return objDevice.IsAlreadyDevice(DeviceNm, Dev_Id, strDatabaseType)
        End Using
    End Function
    Public Function IsAlreadyExistDevice_Code(ByVal DeviceCode As String, ByVal Dev_Id As Int32) As Boolean
        Using objDevice As New TORMENEXDevice(G_ConString, 0, strDatabaseType)
            Return objDevice.IsAlreadyDevice_Code(DeviceCode, Dev_Id, strDatabaseType)
        End Using
    End Function
    ''' <summary>
    ''' Same row building as AddDevice, but the stored id is kept and an extra Dev_PrvsCode column
    ''' carries the code as it was when the form opened, so the data layer receives both the old and
    ''' the new code.
    ''' </summary>
    Public Function UpdateDevice() As Boolean
        Try
            Using objDevice As New TORMENEXDevice(G_ConString, 0, strDatabaseType)
                objDataSet = objDevice.GetNewDeviceDS()
                ' The column is added to the table returned by GetNewDeviceDS before the row is
                ' created, so the new row has a slot for the previous code.
                objDataSet.Tables("Device").Columns.Add("Dev_PrvsCode")
                Dim dr As DataRow = objDataSet.Tables("Device").NewRow()

                dr("Dev_ID") = intMaxDevId
                dr("Dev_Code") = Trim(txtCode.Text)
                dr("Dev_Name") = Trim(txtName.Text)
                dr("Dev_SortName") = Trim(txtSortNm.Text)
                dr("Dev_Location") = intBranchId
                dr("Dev_Direction") = Trim(cboDirection.Text)
                dr("Dev_ConType") = Trim(cboConnectionType.Text)
                dr("Dev_Type") = Trim(cboCategory.Text)
                dr("server_ip") = Trim(txt_ServerIP.Text)
                If Trim(txtUniqueNo.Text) = String.Empty Then
                    dr("UniqueId") = ""
                Else
                    dr("UniqueId") = Trim(txtUniqueNo.Text)
                End If
                If Trim(txtIp.Text) = String.Empty Then
                    dr("Dev_Ip") = ""
                Else
                    dr("Dev_Ip") = Trim(txtIp.Text)
                End If
                If Trim(txtPortNum.Text) = String.Empty Then
                    dr("Dev_PortNum") = "0"
                Else
                    dr("Dev_PortNum") = Trim(txtPortNum.Text)
                End If
                If Trim(cboBaud.Text) = String.Empty Then
                    dr("Dev_BaudRate") = 0
                Else
                    dr("Dev_BaudRate") = Trim(cboBaud.Text)
                End If
                If Trim(txtPass.Text) = String.Empty Then
                    dr("Dev_Pwd") = 0
                Else
                    dr("Dev_Pwd") = Trim(txtPass.Text)
                End If
                If Trim(txtComPort.Text) = String.Empty Then
                    dr("Dev_ComPort") = 0
                Else
                    dr("Dev_ComPort") = Trim(txtComPort.Text)
                End If
                dr("Dev_LastLogDown") = "01/01/1900"
                dr("Dev_WorkingStat") = Trim(cboDevStat.Text)
                dr("Product") = Trim(cbo_product.Text)
                dr("Dev_PrvsCode") = strPrvsCode
                dr("dev_sno") = Trim(txtDevSno.Text)
                If Trim(cboDevFor.Text) = String.Empty Then
                    dr("dev_for") = "Attendance"
                Else
                    dr("dev_for") = Trim(cboDevFor.Text)
                End If

                dr("device_installed") = "SCHOOL"
                dr("tag_type") = "BIOMETRIC"
                objDataSet.Tables("Device").Rows.Add(dr)

                ' As in AddDevice, a failure from the data object becomes an exception so logging
                ' stays in one place.
                If Not objDevice.UpdateDevice(objDataSet, strDatabaseType) Then
                    Throw New Exception("Update Company Failed")
                End If
                UpdateDevice = True
                ' The success entry also carries the record the form was opened with, next to the
                ' new row.
                Call Transaction_log(intMaxDevId, strMode, strBtnName, Me.Name.ToString(), "Success", "", objDataSet.Tables("Device"), Dt_Selected_Record, Nothing, strDatabaseType)
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
            Call Transaction_log(intMaxDevId, strMode, strBtnName, Me.Name.ToString(), "Failed", ex.Message.ToString(), objDataSet.Tables("Device"), Dt_Selected_Record, Nothing, strDatabaseType)
        End Try
    End Function
    ''' <summary>
    ''' Loads the branch master list and binds it to ddl_branch with name and id as its source
    ''' columns. Dt_Branch is kept for the name-to-id lookup in btnSave_Click.
    ''' </summary>
    Private Sub Fill_CompanyCombo_DataTable()
        Try
            Dt_Branch = New DataTable

            Using objCommon As New TORMENEXCommonMaster(G_ConString, "BRANCH", strDatabaseType, intGlobalUserID)
                Dt_Branch = objCommon.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using

            ' The selection and items are cleared before rebinding so no earlier entry stays
            ' selected.
            ddl_branch.SelectedIndex = -1
            ddl_branch.Items.Clear()
            ddl_branch.LoadingType = CustomComboBox.CaricamentoCombo.PropertySourceData
            ddl_branch.SourceDataString = New String() {"name", "id"}
            ddl_branch.SourceDataTable = Dt_Branch
            ' Only a new device gets the first branch preselected; an edit keeps the location set
            ' later by Fill_Data.
            If blnNew = True And Dt_Branch.Rows.Count > 0 Then
                ddl_branch.Text = Dt_Branch.Rows(0)("name").ToString
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Parameterless constructor for the designer. It leaves strMode unset, while Load and
    ''' Fill_DefaultValue read strMode, so the form is meant to be opened through the other
    ''' constructor.
    ''' </summary>
    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub
    ''' <summary>
    ''' strMode_Apply selects NEW, MODIFY or VIEW in Load (compared case-insensitively), intId seeds
    ''' the device id, Dt_Record supplies the values shown in MODIFY and VIEW, and strDbtype is
    ''' passed on to every data call.
    ''' </summary>
    Sub New(ByVal strMode_Apply As String, ByVal intId As Integer, Dt_Record As DataTable, strDbtype As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        strMode = strMode_Apply
        intMaxDevId = intId
        Dt_Selected_Record = Dt_Record
        strDatabaseType = strDbtype
    End Sub

    ''' <summary>
    ''' Copies the first row of the passed record into the controls; with no rows it does nothing
    ''' and the controls keep their defaults.
    ''' </summary>
    Private Sub Fill_Data()
        Try
            If Dt_Selected_Record.Rows.Count > 0 Then

                ' The stored id replaces the constructor's id, so an update writes back to the row
                ' actually loaded.
                intMaxDevId = Dt_Selected_Record.Rows(0)("Dev_Id")
                txtPortNum.Text = Trim(Dt_Selected_Record.Rows(0)("Dev_PortNum"))
                cboBaud.Text = Trim(Dt_Selected_Record.Rows(0)("Dev_BaudRate"))
                cboDevStat.Text = Trim(Dt_Selected_Record.Rows(0)("Dev_WorkingStat"))
                cboDirection.Text = Trim(Dt_Selected_Record.Rows(0)("Dev_Direction"))
                txtComPort.Text = Trim(Dt_Selected_Record.Rows(0)("Dev_ComPort"))
                txtCode.Text = Trim(Dt_Selected_Record.Rows(0)("Dev_Code"))
                txtName.Text = Trim(Dt_Selected_Record.Rows(0)("Dev_Name"))
                txtSortNm.Text = Trim(Dt_Selected_Record.Rows(0)("Dev_SortName"))
                ddl_branch.Text = Trim(Dt_Selected_Record.Rows(0)("Dev_Location"))
                ' The category is set before the model because its change handler rebuilds the
                ' model list; a model set first would be lost.
                cboCategory.Text = Trim(Dt_Selected_Record.Rows(0)("Dev_Type"))


                txtIp.Text = Trim(Dt_Selected_Record.Rows(0)("Dev_Ip"))
                txtPass.Text = Trim(Dt_Selected_Record.Rows(0)("Dev_Pwd"))
                ' A missing model falls back to S-B100.
                cbo_product.Text = If(IsDBNull(Dt_Selected_Record.Rows(0)("Product")), "S-B100", Trim(Dt_Selected_Record.Rows(0)("Product")))
                ' Choosing the model refills the connection types with none chosen, so the
                ' connection type is set after it. Its change handler only clears the fields the
                ' type does not use and fills empty ones with defaults.
                cboConnectionType.Text = Trim(Dt_Selected_Record.Rows(0)("Dev_ConType"))
                cboDevStat.Text = Trim(Dt_Selected_Record.Rows(0)("Dev_WorkingStat"))
                txt_ServerIP.Text = Trim(Dt_Selected_Record.Rows(0)("server_ip").ToString)
                txtUniqueNo.Text = Trim(Dt_Selected_Record.Rows(0)("UniqueId").ToString)
                txtDevSno.Text = Trim(Dt_Selected_Record.Rows(0)("dev_sno").ToString)
                cboDevFor.Text = Trim(Dt_Selected_Record.Rows(0)("dev_for").ToString)

            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Order matters: the pick lists and the branch list must be bound before the mode branch sets
    ''' selections or copies the record into them.
    ''' </summary>
    Private Sub frmDevice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            m_Variable.strProdSerial = "S81569505"
            Fill_DefaultValue()
            Fill_CompanyCombo_DataTable()

            If strMode.ToUpper = "NEW" Then
                blnNew = True
                blnEdit = False

                intMaxDevId = Me.LoadMaxDeviceID()
                ddl_branch.SelectedIndex = 0
                cboDirection.SelectedIndex = 0
                cboConnectionType.SelectedIndex = 1
                cboDevFor.SelectedIndex = 0
                txtCode.Focus()
            ElseIf strMode.ToUpper = "MODIFY" Then
                blnNew = False
                blnEdit = True
                Fill_Data()
                ' Keeps the COM port and baud boxes disabled for network devices, the same state
                ' the connection handler sets.
                If cboConnectionType.Text.Trim.ToUpper = "NETWORK" Then
                    txtComPort.Enabled = False
                    cboBaud.Enabled = False
                End If
                ' Captured right after loading so it holds the code before any edit, for
                ' UpdateDevice to send as the previous code.
                strPrvsCode = txtCode.Text.Trim

            ElseIf strMode.ToUpper = "VIEW" Then
                blnNew = False
                blnEdit = False
                Fill_Data()
                ' View mode disables the form's controls and the save button so nothing can be
                ' changed.
                Enable_False(Me)
                btnSave.Enabled = False

            End If
            ' The serial is assigned just above, so this test matches and the Dev For label and
            ' combo are shown.
            If m_Variable.strProdSerial.ToUpper = "S81569505" Or m_Variable.strProdSerial.ToUpper = "S81352245" Then
                LblDevfor.Visible = True
                cboDevFor.Visible = True
            End If

            ' Outside the wizard the form draws its own border and repaints it on resize; inside
            ' the wizard the save and exit buttons are hidden instead.
            If Not blnWizardOn Then
                AddHandler Me.Paint, New PaintEventHandler(AddressOf BorderPaint)
                AddHandler Me.Resize, New EventHandler(AddressOf Invalidate)
            Else
                btnSave.Visible = False
                btnExit.Visible = False
            End If

            ' The combos are switched to list-only selection after their values have been filled
            ' in.
            ddl_branch.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            cboCategory.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            cboConnectionType.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            cbo_product.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            cboDirection.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            cboDevStat.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            cboBaud.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            cboDevFor.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Turns Enter into Tab so the keyboard moves on to the next control.
    ''' </summary>
    Private Sub cboDirection_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Draws a one-pixel blue frame round the form. The rectangle is one pixel smaller than the
    ''' form because DrawRectangle covers width plus one pixels; for a 400 by 300 form it runs from
    ''' 0,0 to 399,299, the last visible pixels.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs) 'Draw border on Form
        Dim ctl As Control = DirectCast(sender, Control)
        If ctl.Name = Me.Name Then
            Using borderPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Wired to Resize in Load so the whole form repaints and the border is drawn at the new size
    ''' rather than leaving stale edges.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub
    ''' <summary>
    ''' Windows message and hit-test values sent together to make a mouse press count as a press on
    ''' the title bar.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    <System.Runtime.InteropServices.DllImportAttribute("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, _
    ByVal Msg As Integer, ByVal wParam As Integer, ByVal _
    lParam As Integer) As Integer
    End Function
    <System.Runtime.InteropServices.DllImportAttribute("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function
    ''' <summary>
    ''' Lets the header label and panel move the window. Releasing mouse capture and sending a
    ''' non-client left-button press on the caption hands the drag to Windows as if the title bar
    ''' were grabbed. Skipped in wizard mode.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(sender As Object, e As MouseEventArgs) Handles lbl_Header.MouseDown, pnl_Header.MouseDown
        If blnWizardOn Then Exit Sub
        ReleaseCapture()
        SendMessage(Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)

    End Sub
    ''' <summary>
    ''' Rebuilds the model list for the given category; an unknown category leaves it empty.
    ''' Matching is exact and case-sensitive against the category names built in Fill_DefaultValue.
    ''' </summary>
    Private Sub Fill_Product(ByVal strBrandNm As String)
        Try
            Dt_ProductName = New DataTable
            Dt_ProductName.Columns.Add("name", GetType(String))

            With Dt_ProductName.Rows
                If strBrandNm = "Standard" Then

                    .Add("S-B300")
                    .Add("S-B250")
                    .Add("S-B100")
                    .Add("S-B90")
                    .Add("S-B80")
                    .Add("S-B75")
                    .Add("S-B70")
                    .Add("S-B40")
                    .Add("S-B30")
                    .Add("S-B20")
                    .Add("S-B7C")
                ElseIf strBrandNm = "Picture" Then

                    .Add("S-B500")
                ElseIf strBrandNm = "Cloud" Then
                    .Add("Standard")
                    .Add("Picture")
                    .Add("SC-FB4K")
                ElseIf strBrandNm = "Face" Then
                    .Add("S-F1K")
                    .Add("S-F2K")
                    .Add("S-FB5K")
                ElseIf strBrandNm = "Face and Finger" Then

                    .Add("S-FB4K")
                End If

            End With

            ' Clearing before rebinding drops the previous category's models. In NEW mode the
            ' first model is then selected, which runs the model handler and so refills the
            ' connection types.
            cbo_product.SelectedIndex = -1
            cbo_product.Items.Clear()
            cbo_product.LoadingType = CustomComboBox.CaricamentoCombo.PropertySourceData
            cbo_product.SourceDataString = New String() {"name"}
            cbo_product.SourceDataTable = Dt_ProductName
            If strMode.ToUpper = "NEW" And cbo_product.Items.Count > 0 Then
                cbo_product.SelectedIndex = 0
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the connection type list for the given category and model. Two specific combinations
    ''' get USB and NETWORK only; every other one also gets COMM PORT. No entry is selected
    ''' afterwards, so a connection type must be chosen again after each model change.
    ''' </summary>
    Private Sub Fill_Communication(ByVal strBrandNm As String, ByVal strProductNm As String)
        Try
            Dt_Communication = New DataTable
            Dt_Communication.Columns.Add("name", GetType(String))

            With Dt_Communication.Rows
                If strBrandNm = "SecurEye" And strProductNm = "Cloud Biometric" Then
                    .Add("USB")
                    .Add("NETWORK")
                ElseIf strBrandNm = "SecurEye" And strProductNm = "Cloud Picture Biometric" Then
                    .Add("USB")
                    .Add("NETWORK")
                Else
                    .Add("USB")
                    .Add("NETWORK")
                    .Add("COMM PORT")
                End If
            End With

            cboConnectionType.SelectedIndex = -1
            cboConnectionType.Items.Clear()
            cboConnectionType.LoadingType = CustomComboBox.CaricamentoCombo.PropertySourceData
            cboConnectionType.SourceDataString = New String() {"name"}
            cboConnectionType.SourceDataTable = Dt_Communication
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Builds the fixed lists for category, direction, baud rate, working status and Dev For, and
    ''' binds each to its combo. In NEW mode the first category and first status are selected, and
    ''' the category selection starts the category, model and connection handler chain.
    ''' </summary>
    Private Sub Fill_DefaultValue()
        Try
            'to fill source data table
            Dt_Brand = New DataTable
            Dt_Brand.Columns.Add("name", GetType(String))
            With Dt_Brand.Rows
                .Add("Standard")
                .Add("Picture")
                .Add("Cloud")
                .Add("Face")
                .Add("Face and Finger")
            End With
            Dt_Brand.AcceptChanges()


            ' Create ComboBox
            cboCategory.SelectedIndex = -1
            cboCategory.Items.Clear()
            cboCategory.LoadingType = CustomComboBox.CaricamentoCombo.PropertySourceData
            cboCategory.SourceDataString = New String() {"name"}
            cboCategory.SourceDataTable = Dt_Brand
            If strMode.ToUpper = "NEW" And cboCategory.Items.Count > 0 Then
                cboCategory.SelectedIndex = 0
            End If

            'to fill source data table------as a default
            Dt_Drection = New DataTable
            Dt_Drection.Columns.Add("name", GetType(String))

            With Dt_Drection.Rows
                .Add("IN/OUT")
                .Add("IN")
                .Add("OUT")
            End With
            ' Create ComboBox
            cboDirection.SelectedIndex = -1
            cboDirection.Items.Clear()
            cboDirection.LoadingType = CustomComboBox.CaricamentoCombo.PropertySourceData
            cboDirection.SourceDataString = New String() {"name"}
            cboDirection.SourceDataTable = Dt_Drection

            'to fill source data table------as a default

            Dt_Boud = New DataTable
            Dt_Boud.Columns.Add("name", GetType(String))

            With Dt_Boud.Rows
                ' The "0" entry matches the baud value stored when the field is left blank.
                .Add("0")
                .Add("9600")
                .Add("19200")
                .Add("38400")
                .Add("57600")
                .Add("115200")
            End With
            ' Create ComboBox
            cboBaud.SelectedIndex = -1
            cboBaud.Items.Clear()
            cboBaud.LoadingType = CustomComboBox.CaricamentoCombo.PropertySourceData
            cboBaud.SourceDataString = New String() {"name"}
            cboBaud.SourceDataTable = Dt_Boud

            Dt_DevStat = New DataTable
            Dt_DevStat.Columns.Add("name", GetType(String))

            With Dt_DevStat.Rows
                .Add("ONLINE")
                .Add("OFFLINE")
            End With
            ' Create ComboBox
            cboDevStat.SelectedIndex = -1
            cboDevStat.Items.Clear()
            cboDevStat.LoadingType = CustomComboBox.CaricamentoCombo.PropertySourceData
            cboDevStat.SourceDataString = New String() {"name"}
            cboDevStat.SourceDataTable = Dt_DevStat

            If strMode.ToUpper = "NEW" And cboDevStat.Items.Count > 0 Then
                cboDevStat.SelectedIndex = 0
            End If

            '...................................Attendance Kiosk Punchlog Case

            Dt_DevFor = New DataTable
            Dt_DevFor.Columns.Add("name", GetType(String))

            With Dt_DevFor.Rows
                .Add("Attendance")
                .Add("Punchlog")

            End With
            ' Create ComboBox
            cboDevFor.SelectedIndex = -1
            cboDevFor.Items.Clear()
            cboDevFor.LoadingType = CustomComboBox.CaricamentoCombo.PropertySourceData
            cboDevFor.SourceDataString = New String() {"name"}
            cboDevFor.SourceDataTable = Dt_DevFor

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Records the category in strBrand for the later handlers, then refills the models. The server
    ''' IP box is enabled only for Face with S-F1K or S-F2K selected; the model handler, which runs
    ''' during Fill_Product, applies its own wider rule that also covers S-FB5K.
    ''' </summary>
    Private Sub cbo_brand_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCategory.SelectedIndexChanged
        Try
            strBrand = cboCategory.Text.Trim
            Call Fill_Product(strBrand)
            If strBrand.Trim.ToUpper = "FACE" And (cbo_product.Text.Trim.ToUpper = "S-F1K" Or cbo_product.Text.Trim.ToUpper = "S-F2K") Then
                txt_ServerIP.Enabled = True
            Else
                txt_ServerIP.Enabled = False
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Compares the exact combo text. USB clears and disables every address field; COMM PORT clears
    ''' and disables the network fields and enables COM port and baud; NETWORK does the reverse,
    ''' then fills only the still-empty network fields with category defaults.
    ''' </summary>
    Private Sub cboConnectionType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboConnectionType.SelectedIndexChanged
        Try
            strCommunication = cboConnectionType.Text
            If strCommunication = "USB" Then
                txtIp.Clear()
                txtIp.Enabled = False
                txtPortNum.Clear()
                txtPortNum.Enabled = False
                txtPass.Clear()
                txtPass.Enabled = False
                txtComPort.Clear()
                txtComPort.Enabled = False
                cboBaud.Text = ""
                cboBaud.Enabled = False
                txtPass.Clear()
                txt_ServerIP.Clear()

            ElseIf strCommunication = "COMM PORT" Then
                txtIp.Clear()
                txtIp.Enabled = False
                txtPortNum.Clear()
                txtPortNum.Enabled = False
                txtPass.Clear()
                txtPass.Enabled = False
                txtComPort.Enabled = True
                cboBaud.Enabled = True
                txtPass.Text = String.Empty
                txt_ServerIP.Clear()
            ElseIf strCommunication = "NETWORK" Then
                txtIp.Enabled = True
                txtPortNum.Enabled = True
                txtPass.Enabled = True
                txtComPort.Enabled = False
                cboBaud.Enabled = False
                txtComPort.Clear()
                cboBaud.Text = ""

                If strBrand = "Standard" And strCommunication = "NETWORK" Then
                    If Me.txtIp.Text = String.Empty Then
                        Me.txtIp.Text = "192.168.1.224"
                    End If

                    If Me.txtPortNum.Text = String.Empty Then
                        Me.txtPortNum.Text = "5005"
                    End If

                    If Me.txtPass.Text = String.Empty Then
                        Me.txtPass.Text = "0"
                    End If

                ElseIf strBrand = "Cloud" And strCommunication = "NETWORK" Then

                    If Me.txtIp.Text = String.Empty Then
                        Me.txtIp.Text = "192.168.1.224"
                    End If

                    If Me.txtPortNum.Text = String.Empty Then
                        Me.txtPortNum.Text = "4000"
                    End If

                    If Me.txtPass.Text = String.Empty Then
                        Me.txtPass.Text = "0"
                    End If
                ElseIf strBrand = "Face" And strCommunication = "NETWORK" Then
                    ' strProduct comes from the model handler, so these IP defaults depend on the
                    ' model having been chosen first.
                    If strProduct = "S-FB5K" Then
                        If Me.txtIp.Text = String.Empty Then
                            Me.txtIp.Text = "192.168.1.201"
                        End If

                    ElseIf strProduct = "S-F1K" Then
                        If Me.txtIp.Text = String.Empty Then
                            Me.txtIp.Text = "192.168.1.201"
                        End If
                    ElseIf strProduct = "S-F2K" Then

                        If Me.txtIp.Text = String.Empty Then
                            Me.txtIp.Text = "192.168.1.201"
                        End If

                    End If


                    If Me.txtPass.Text = String.Empty Then
                        Me.txtPass.Text = "0"
                    End If

                    If Me.txtPortNum.Text = String.Empty Then
                        Me.txtPortNum.Text = "4370"
                    End If
                End If


            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Records the model, then rebuilds the connection types from strBrand and strProduct, so the
    ''' category handler must have run before this. The server IP box is enabled for the three Face
    ''' models and cleared otherwise; the unique number box is enabled only for Cloud and cleared
    ''' for every other category.
    ''' </summary>
    Private Sub cbo_product_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_product.SelectedIndexChanged
        Try
            strProduct = cbo_product.Text.Trim
            Fill_Communication(strBrand, strProduct)

            If strBrand.Trim.ToUpper = "FACE" And (cbo_product.Text.Trim.ToUpper = "S-F1K" Or cbo_product.Text.Trim.ToUpper = "S-F2K" Or cbo_product.Text.Trim.ToUpper = "S-FB5K") Then
                txt_ServerIP.Enabled = True
            Else
                txt_ServerIP.Clear()
                txt_ServerIP.Enabled = False

            End If


            ' Compared case-insensitively against CLOUD, the same test CheckControl uses to
            ' require the unique number.
            If strBrand.Trim.ToUpper = "Cloud".ToUpper Then
                txtUniqueNo.Enabled = True
            Else
                txtUniqueNo.Clear()
                txtUniqueNo.Enabled = False
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub


End Class
