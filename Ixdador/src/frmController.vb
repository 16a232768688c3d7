' Edits one network access-control device record in a form opened in New, Modify or View mode,
' with the mode passed through the parameterised constructor. Load reads that mode, fills the
' branch combo and copies the selected record into the text boxes. It sets blnNew or blnEdit, and
' these flags decide which path Save takes. Save validates the fields with CheckControl, turns the
' branch name into an id, then builds a single-row Device table that TORMENEXDevice inserts or
' updates. Each save attempt is recorded with Transaction_log. When the wizard flag is off, the
' form draws its own border and can be dragged by its header.
Imports BCLEFM
Imports BCLEFM.TORMENEXDevice

Public Class frmController

    ''' <summary>
    ''' Set only in Load. In View mode both blnNew and blnEdit are False, so btnSave_Click does
    ''' nothing after validating.
    ''' </summary>
    Private blnNew As Boolean
    Private blnEdit As Boolean
    Dim objDevice As TORMENEXDevice
    Dim objCompany As TORMENEXCompany
    Dim objDataSet As DataSet
    ''' <summary>
    ''' In New mode this holds the next id from the backend. In Modify and View mode it holds the
    ''' record's Dev_Id, copied from Dt_Selected_Record. The duplicate checks pass it to the backend
    ''' and the saved row uses it as Dev_Id.
    ''' </summary>
    Dim intMaxDevId As Integer
    ''' <summary>
    ''' Resolved from the combo text at each save. Falls back to 1 when no branch name matches.
    ''' </summary>
    Dim intBranchId As Integer
    Dim Dt_Branch As DataTable
    Dim Dt_Selected_Record As DataTable = New DataTable
    Dim strMode As String
    ''' <summary>
    ''' The device code as loaded in Modify mode, captured before any edit. UpdateDevice sends it to
    ''' the backend as Dev_PrvsCode.
    ''' </summary>
    Dim strPrvsCode As String
    Dim strDatabaseType As String

    Private Sub frmDevice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' strMode comes only from the parameterised constructor. Comparisons use ToUpper, so
            ' "modify" and "Modify" behave the same.
            If strMode.ToUpper = "NEW" Then
                blnNew = True
                blnEdit = False
                intMaxDevId = LoadMaxDeviceID()
                txtCode.Focus()
                Call Fill_CompanyCombo_DataTable()
            ElseIf strMode.ToUpper = "MODIFY" Then
                ' The combo is filled before Fill_Data so that assigning ddl_branch.Text there can
                ' match a loaded item.
                Call Fill_CompanyCombo_DataTable()
                blnNew = False
                blnEdit = True
                Call Fill_Data()
                ' Captured after Fill_Data has put the stored code into txtCode, so it holds the
                ' value from before the user edits it.
                strPrvsCode = Me.txtCode.Text.Trim

            ElseIf strMode.ToUpper = "VIEW" Then
                Call Fill_CompanyCombo_DataTable()
                blnNew = False
                blnEdit = False
                Call Fill_Data()
                Enable_False(Me)
                btnSave.Enabled = False
            End If
            ' In wizard mode the host drives the form, so Save and Exit are hidden and no border
            ' or resize handlers are attached.
            If m_Variable.blnWizardOn = False Then
                AddHandler Me.Paint, AddressOf BorderPaint
                AddHandler Me.Resize, AddressOf Invalidate
            Else
                btnSave.Visible = False
                btnExit.Visible = False
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Checks the fields in order and stops at the first failure, which gets the error provider
    ''' mark or a message box. The function returns True only when all checks pass; on any failure
    ''' it ends without a Return, so a VB Boolean function yields False.
    ''' </summary>
    Function CheckControl() As Boolean
        ' To check the controls before saving the data
        ep.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
        If IsFieldFilled(txtCode, ep, "Device Code is Required", "Require!") = False Then
        ElseIf IsFieldFilled(txtName, ep, "Device Name is Required !", "Require!") = False Then
        ElseIf IsFieldFilled(txtSortNm, ep, "Device Short Name is Required !", "Require!") = False Then
        ElseIf IsFieldFilled(ddl_branch, ep, "Device Location is Required!", "Require!") = False Then
        ElseIf IsFieldFilled(txtIp, ep, "Device IP Address is Required!", "Require!") = False Then
        ElseIf IsFieldFilled(txtPortNum, ep, "Port Number is Required!", "Require!") = False Then

        ElseIf IsAlreadyExistDeviceName(txtName.Text.Trim, intMaxDevId) = True Then
            MessageBox.Show("Please Check Controller Name....", "Duplicate Device/Controller Name", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtName.Focus()
        ElseIf IsAlreadyExistDevice_Code(txtCode.Text.Trim, intMaxDevId) = True Then
            MessageBox.Show("Please Check Controller Code....", "Duplicate Device/Controller Code", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCode.Focus()
        Else
            Return True
        End If

    End Function

    Private Sub Fill_CompanyCombo_DataTable()
        Try
            Dt_Branch = New DataTable
            Using BranchMaster As TORMENEXCommonMaster = New TORMENEXCommonMaster(G_ConString, "BRANCH", strDatabaseType, intGlobalUserID)
                ' The backend returns a DataSet, and the branches are read from its "Master_info"
                ' table.
                Dt_Branch = BranchMaster.GetMaster(0, strDatabaseType).Tables("Master_info")
            End Using
            ' The selection is reset and the items cleared before rebinding, so reloading the
            ' combo does not stack duplicate entries.
            ddl_branch.SelectedIndex = -1
            ddl_branch.Items.Clear()
            ddl_branch.LoadingType = CustomComboBox.CaricamentoCombo.PreLoad
            ' The array has an upper bound of 1, so it holds two elements: the "name" column and
            ' the "id" column.
            ddl_branch.SourceDataString = New String(1) {"name", "id"}
            ddl_branch.SourceDataTable = Dt_Branch
            ' Only a new record gets the first branch preselected. In Modify and View mode
            ' Fill_Data sets the text instead.
            If blnNew And ddl_branch.Items.Count > 0 Then
                ddl_branch.SelectedIndex = 0
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If CheckControl() = False Then
            Exit Sub
        End If

        ' Single quotes are doubled to escape them in the DataTable filter. For example, a branch
        ' named St. Mary's becomes name='St. Mary''s'.
        Dim drBranch As DataRow() = Dt_Branch.Select("name='" & ddl_branch.Text.Trim().Replace("'", "''") & "'")
        If drBranch.Length > 0 Then
            intBranchId = CInt(drBranch(0)("id"))
        Else
            intBranchId = 1
        End If

        If blnNew Then
            If MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Save), GetCaption(m_Variable.Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                If AddDevice() = True Then
                    MessageBox.Show(ResultMessage(m_Variable.MessageBoxMessage.Save), GetCaption(m_Variable.Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                Else
                    MessageBox.Show("Error Saving !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If

        ElseIf blnEdit Then

            ' When the wizard is on, the update runs without asking for confirmation. A new record
            ' is always confirmed.
            If Not m_Variable.blnWizardOn Then
                If MessageBox.Show(ConfirmationMessage(m_Variable.MessageBoxMessage.Update), GetCaption(m_Variable.Caption.Update), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                    Exit Sub
                End If
            End If
            If UpdateDevice() Then
                MessageBox.Show(ResultMessage(m_Variable.MessageBoxMessage.Update), GetCaption(m_Variable.Caption.Update), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
            Else
                MessageBox.Show("Error Updating !", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens its own TORMENEXDevice for this one query. If the query throws, it shows the message
    ''' and returns the Integer default of 0.
    ''' </summary>
    Function LoadMaxDeviceID() As Integer

        'Function to get the maximum Controller ID 

        Using objDevice = New TORMENEXDevice(G_ConString, 0, strDatabaseType)

            Try
                Return objDevice.GetMaxDeviceID(strDatabaseType)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Builds the row from the schema the backend supplies, fills fixed defaults for fields the
    ''' form does not show, and inserts it. It returns True only after the backend reports success;
    ''' any exception is shown and logged, and the function returns False.
    ''' </summary>
    Function AddDevice() As Boolean

        'function to add the device information to the database

        Try
            Using objDevice = New TORMENEXDevice(G_ConString, 0, strDatabaseType)

                objDataSet = objDevice.GetNewDeviceDS ' Get the Schema Of Device

                Dim newRow As DataRow = objDataSet.Tables("Device").NewRow()

                ' The max id is fetched again right before insert, so Dev_Id reflects the database
                ' at save time rather than when the form opened.
                intMaxDevId = LoadMaxDeviceID()
                newRow("Dev_Id") = intMaxDevId
                newRow("Dev_Code") = Trim(Me.txtCode.Text)
                newRow("Dev_Name") = Trim(Me.txtName.Text)
                newRow("Dev_SortName") = Trim(Me.txtSortNm.Text)
                newRow("Dev_Location") = intBranchId
                ' This form only creates network devices, so the serial-port fields (baud rate,
                ' COM port) are set to 0 and the connection type is fixed.
                newRow("Dev_ConType") = "NETWORK"
                newRow("Dev_Type") = ""
                newRow("server_ip") = ""
                newRow("UniqueId") = ""
                newRow("Dev_BaudRate") = 0
                newRow("Dev_Pwd") = 0
                newRow("Dev_ComPort") = 0
                If Trim(txtIp.Text) = String.Empty Then
                    newRow("Dev_Ip") = ""
                Else
                    newRow("Dev_Ip") = Trim(txtIp.Text)
                End If
                If Trim(txtPortNum.Text) = String.Empty Then
                    newRow("Dev_PortNum") = "0"
                Else
                    newRow("Dev_PortNum") = Trim(txtPortNum.Text)
                End If
                newRow("dev_sno") = ""
                newRow("product") = ""
                newRow("dev_for") = "Attendance"
                newRow("dev_direction") = "IN/OUT"

                newRow("Dev_WorkingStat") = "ONLINE"

                newRow("device_installed") = "SCHOOL"
                newRow("tag_type") = "RFID"
                objDataSet.Tables("Device").Rows.Add(newRow)

                ' A False return from the backend is turned into an exception so that it goes
                ' through the same error display and failure logging as a thrown error.
                If (objDevice.AddDevice(objDataSet, strDatabaseType)) = False Then
                    Throw New Exception("Insert Controller Failed")
                End If
                AddDevice = True
                ' A success entry logs the inserted Device table with no old record, unlike
                ' UpdateDevice, which also passes Dt_Selected_Record.
                Call Transaction_log(intMaxDevId, strMode, strBtnName, Name.ToString, "Success", "", objDataSet.Tables("Device"), Nothing, Nothing, strDatabaseType)
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
            ' objDataSet is a form field, so the failure is logged only when a schema DataSet has
            ' been assigned to it.
            If objDataSet IsNot Nothing Then
                Call Transaction_log(intMaxDevId, strMode, strBtnName, Name.ToString, "Failed", ex.Message.ToString, objDataSet.Tables("Device"), Nothing, Nothing, strDatabaseType)
            End If
        End Try
    End Function

    Function IsAlreadyExistDeviceName(ByVal DeviceNm As String, ByVal Dev_Id As Integer) As Boolean

        'Function to check if the Device corresponding to the deviceNm passed as the parameter 
        'already exist ot not

        Using objDevice = New TORMENEXDevice(G_ConString, 0, strDatabaseType)
            Return (objDevice.IsAlreadyDevice(DeviceNm, Dev_Id, strDatabaseType))
        End Using
    End Function

    Function IsAlreadyExistDevice_Code(ByVal DeviceCode As String, ByVal Dev_Id As Integer) As Boolean

        'Function to check if the Device corresponding to the deviceCode passed as the parameter 
        'already exist ot not

        Using objDevice = New TORMENEXDevice(G_ConString, 0, strDatabaseType)
            Return (objDevice.IsAlreadyDevice_Code(DeviceCode, Dev_Id, strDatabaseType))
        End Using
    End Function

    ''' <summary>
    ''' Mirrors AddDevice but keeps the existing Dev_Id and calls UpdateDevice on the backend. The
    ''' log gets both the new row and Dt_Selected_Record as the old values.
    ''' </summary>
    Function UpdateDevice() As Boolean

        'Function to update the Device in the database

        Try
            Using objDevice = New TORMENEXDevice(G_ConString, 0, strDatabaseType)

                objDataSet = objDevice.GetNewDeviceDS ' Get the Schema Of Device
                ' Dev_PrvsCode is not part of the schema the backend returns. It is added here so
                ' the row can carry the code the record had when the form opened.
                objDataSet.Tables("Device").Columns.Add("Dev_PrvsCode")

                Dim newRow As DataRow = objDataSet.Tables("Device").NewRow()

                newRow("Dev_Id") = intMaxDevId
                newRow("Dev_Code") = Trim(Me.txtCode.Text)
                newRow("Dev_Name") = Trim(Me.txtName.Text)
                newRow("Dev_SortName") = Trim(Me.txtSortNm.Text)
                newRow("Dev_Location") = intBranchId
                newRow("Dev_ConType") = "NETWORK"
                newRow("Dev_Type") = ""
                newRow("server_ip") = ""
                newRow("UniqueId") = ""
                newRow("Dev_BaudRate") = 0
                newRow("Dev_Pwd") = 0
                newRow("Dev_ComPort") = 0
                If Trim(txtIp.Text) = String.Empty Then
                    newRow("Dev_Ip") = ""
                Else
                    newRow("Dev_Ip") = Trim(txtIp.Text)
                End If
                If Trim(txtPortNum.Text) = String.Empty Then
                    newRow("Dev_PortNum") = "0"
                Else
                    newRow("Dev_PortNum") = Trim(txtPortNum.Text)
                End If
                newRow("dev_sno") = ""
                newRow("product") = ""
                newRow("dev_for") = "Attendance"
                newRow("dev_direction") = "IN/OUT"

                newRow("Dev_WorkingStat") = "ONLINE"

                newRow("device_installed") = "SCHOOL"
                newRow("tag_type") = "RFID"
                newRow("Dev_PrvsCode") = strPrvsCode
                objDataSet.Tables("Device").Rows.Add(newRow)

                If (objDevice.UpdateDevice(objDataSet, strDatabaseType)) = False Then
                    Throw New Exception("Update Controller Failed")
                End If
                UpdateDevice = True
                Call Transaction_log(intMaxDevId, strMode, strBtnName, Name.ToString, "Success", "", objDataSet.Tables("Device"), Dt_Selected_Record, Nothing, strDatabaseType)
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
            If objDataSet IsNot Nothing Then
                Call Transaction_log(intMaxDevId, strMode, strBtnName, Name.ToString, "Failed", ex.Message.ToString, objDataSet.Tables("Device"), Dt_Selected_Record, Nothing, strDatabaseType)
            End If
        End Try
    End Function
    ''' <summary>
    ''' Sets none of the mode fields. Load reads strMode, which only the other constructor assigns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' strMode_Apply selects New, Modify or View. intId seeds intMaxDevId, and Fill_Data later
    ''' replaces it with the record's own Dev_Id. Dt_Record supplies the row to show and serves as
    ''' the old values in the update log.
    ''' </summary>
    Public Sub New(ByVal strMode_Apply As String, ByVal intId As Integer, ByVal Dt_Record As DataTable, ByVal strDbtype As String)
        InitializeComponent()
        strMode = strMode_Apply
        intMaxDevId = intId
        Dt_Selected_Record = Dt_Record
        strDatabaseType = strDbtype
    End Sub

    Private Sub Fill_Data()

        'fills the textboxes with that current record that is needed to be viewed/updated

        Try

            ' Only the first row is used. An empty table leaves all the fields blank.
            If Dt_Selected_Record.Rows.Count > 0 Then

                intMaxDevId = CInt(Dt_Selected_Record.Rows(0)("Dev_Id"))
                txtCode.Text = Trim(CStr(Dt_Selected_Record.Rows(0)("Dev_Code")))
                txtName.Text = Trim(CStr(Dt_Selected_Record.Rows(0)("Dev_Name")))
                txtSortNm.Text = Trim(CStr(Dt_Selected_Record.Rows(0)("Dev_SortName")))
                txtIp.Text = Trim(CStr(Dt_Selected_Record.Rows(0)("Dev_Ip")))
                txtPortNum.Text = Trim(CStr(Dt_Selected_Record.Rows(0)("Dev_PortNum")))
                ' Assigning Text makes the combo show the stored location value. btnSave_Click
                ' later turns that text back into an id by matching it against the branch names.
                ddl_branch.Text = Trim(CStr(Dt_Selected_Record.Rows(0)("Dev_Location")))
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Draws a one-pixel blue border inside the form's bounds. The rectangle is one pixel smaller
    ''' because DrawRectangle covers width plus one pixel; for a 400 by 300 form it uses 399 by 299,
    ''' which reaches pixels 0 to 399.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim thisControl As Control = CType(sender, Control)
        If thisControl.Name = Me.Name Then
            Using borderPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        System.GC.Collect()
    End Sub

    ''' <summary>
    ''' Hooked to Resize so the whole form repaints and the border is redrawn at the new size.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

    ' These modules enable this form to be dragged any where within the screen
    Declare Auto Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As System.IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    ''' <summary>
    ''' Windows message for a mouse press in a window's non-client area.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN = &HA1
    ''' <summary>
    ''' Hit-test code for the title bar.
    ''' </summary>
    Public Const HT_CAPTION = &H2

    ''' <summary>
    ''' The header label and the header panel both handle this event. Releasing the mouse capture
    ''' and then sending a non-client press on the caption makes Windows start a normal window move.
    ''' In wizard mode this is skipped so the form stays in place.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl_Header.MouseDown, pnl_Header.MouseDown
        If m_Variable.blnWizardOn Then
            Exit Sub
        Else
            ReleaseCapture()
            SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
        End If
    End Sub
End Class
