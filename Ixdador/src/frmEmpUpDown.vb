' Moves employee enrollment records between the database and an attendance device in one of five
' modes, BACKUP, RESTORE, DELETE, UPLOAD or ADMIN, chosen by the operation string given to the
' constructor. The constructor stores the connection settings in fields. The Load handler then
' builds the grid for the mode and connects to the device where the mode needs it.
' btnOperation_Click turns the ticked rows (the Sel column) into Dt_Temp and passes them to the
' matching device or database routine. Device paths host the SDK control in a throwaway
' frmDeviceSdk, disable the device with EnableDevice(...,0) while working and call
' EnableDevice(...,-1) before disconnecting. dsEnrolls and Ds_Permission hold the grid data that
' the load, click, search and permission methods share.
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Public Class frmEmpUpDown

    ''' <summary>
    ''' Filled in the Load handler with the first table from GetDeviceEmployee. Grid_Dataset
    ''' declares a local table with the same name, so that method never touches this field.
    ''' </summary>
    Private Dt_Emp As New Data.DataTable
    ''' <summary>
    ''' Holds the ticked rows that btnOperation_Click copies out of the grid. Set_Permission and the
    ''' parameterless Set_EmployeeName read this field instead of taking a parameter, so it must be
    ''' filled before they run.
    ''' </summary>
    Private Dt_Temp As New Data.DataTable
    ''' <summary>
    ''' Every Using block below declares its own local objDevice, which hides this field inside that
    ''' block.
    ''' </summary>
    Private objDevice As BCLEFM.TORMENEXDevice
    ''' <summary>
    ''' Name of the grid column the user last entered, set by dgvDisp_CellEnter.
    ''' txt_Search_TextChanged builds its LIKE filter on this column, so searching depends on a cell
    ''' having been entered first.
    ''' </summary>
    Private strFieldNm As String
    ''----------------------------------------------
    Const NAMESIZE As Short = 24 * 2 + 6
    Const DATASIZE As Short = 354
    ''' <summary>
    ''' Upper bound of the two arrays below. VB array bounds are inclusive and the Double is
    ''' converted to an integer bound. gTemplngEnrollData therefore gets 6918 Integer elements, and
    ''' gbytEnrollData, bounded by 6917 * 5 = 34585, gets 34586 bytes.
    ''' </summary>
    Const DATASIZE_FACE As Double = 6917
    '
    Dim gGetState As Boolean

    ''' <summary>
    ''' Passed as the final argument of each GetEnrollData1 call in Get_permission, after the pinned
    ''' buffer address.
    ''' </summary>
    Dim glngEnrollPData As Integer
    '
    '
    Dim gTemplngEnrollData(DATASIZE_FACE) As Integer
    Dim gbytEnrollData(DATASIZE_FACE * 5) As Byte
    '
    Private mMachineNumber As Integer
    Private mDeviceKind As Integer
    Private mDeviceVer As Integer
    Private mConvKind As Integer
    ''-----------------------------------------

    Private intEmp_Id As Integer
    ''' <summary>
    ''' Column index that the search handler restores as the current cell after re-filtering. It is
    ''' kept as a field so the previous index survives when the grid is empty and has no current
    ''' cell.
    ''' </summary>
    Private vCurCelId As Integer
    ''' <summary>
    ''' Grid data for every mode except ADMIN. Its first table is replaced by Grid_Dataset, by
    ''' GetEmpStuForPunchDown in UPLOAD, and by a copy of the backup employee table in RESTORE. In
    ''' ADMIN it is reloaded by Fill_PermissionGrid so that Get_permission can look up employees by
    ''' CardNo.
    ''' </summary>
    Private dsEnrolls As Data.DataSet
    ''' <summary>
    ''' Grid data for ADMIN mode. Grid_Permission rebuilds it empty, and Get_permission fills it one
    ''' row per device user.
    ''' </summary>
    Private Ds_Permission As Data.DataSet
    ''' <summary>
    ''' Mode string from the constructor, compared case-sensitively with BACKUP, RESTORE, DELETE,
    ''' UPLOAD and ADMIN. Any other value leaves the grid unbound and makes the operation button do
    ''' nothing, because neither the Load handler nor the click handler has an Else branch.
    ''' </summary>
    Private strOpTag As String
    Private intDeviceId As Integer
    ''' <summary>
    ''' Receives the EmpMst table from the backup data set in RESTORE mode. The grid is bound to a
    ''' copy of it, so grid edits do not reach this table.
    ''' </summary>
    Private dtEmpBack As New Data.DataTable
    ''' <summary>
    ''' Receives the Backup_Dt table from the same backup data set as dtEmpBack.
    ''' </summary>
    Private dtBackDt As New Data.DataTable
    Private Dt_Search As New Data.DataTable
    Private objMasterDataSet As Data.DataSet
    ''' <summary>
    ''' Database kind passed to every TORMENEXDevice call; it defaults to SQL in the constructor.
    ''' btnOperation_Click upper-cases it and compares it with SQL and ACCESS to choose how a backup
    ''' is finished.
    ''' </summary>
    Private strDatabaseType As String
    ''' <summary>
    ''' Scratch values that Get_permission fills from the employee whose card matches the current
    ''' device user, just before it builds that user's permission row.
    ''' </summary>
    Dim strEmpCode, strEmpCard, strEmpName As String
    ''' <summary>
    ''' The matching employee's dev_admin value. Get_permission shows it as the user type when the
    ''' device does not flag the user as an administrator.
    ''' </summary>
    Dim strEmpDevType As String
    ''' <summary>
    ''' Written into Dev_Code of permission rows in place of the device's own number when blnCloud
    ''' is set.
    ''' </summary>
    Dim strCloudId As String
    ''' <summary>
    ''' True only while the Load handler is running. DataBindingComplete and CellEnter test it so
    ''' that the bindings made during setup do not recolour rows or change the search column.
    ''' </summary>
    Private blnLoad As Boolean
    ''' <summary>
    ''' Chooses the cloud branch when RESTORE data is loaded and the Dev_Code value written by
    ''' Get_permission.
    ''' </summary>
    Private blnCloud As Boolean

    ''' <summary>
    ''' Device code as text; non-cloud paths convert it with CInt to get the machine number, so it
    ''' must be numeric for those brands. For Cloud devices, Fill_Existing_Employee, Get_permission
    ''' and Set_Permission overwrite it with strUniqueId, so after they run it no longer holds the
    ''' constructor's value.
    ''' </summary>
    Dim strDevCode, strDevSortNm, strDevLocation, strDevDirection, strDevCate As String
    ''' <summary>
    ''' strCommunication receives the connection-type argument of the constructor. The Face branches
    ''' act only when it equals NETWORK.
    ''' </summary>
    Dim strConnType, strIpAddress, strDevStatus, strCommunication, strBrand, strProduct, strUniqueId As String
    ''' <summary>
    ''' Connection settings passed unchanged to every Connect, Connect_SecurEye and Connect_Zkeeper
    ''' call.
    ''' </summary>
    Dim intPortNum, intPassword, intCommPort, intbaudRate As Integer
    ''' <summary>
    ''' Table handed to Backup_Employee and Restore_Employee paths. In BACKUP and DELETE loading it
    ''' starts as dsEnrolls.Tables(0), the table the grid is bound to, and is then replaced by
    ''' whatever Backup_Employee returns.
    ''' </summary>
    Private dbEnrollTble As Data.DataTable

    ''' <summary>
    ''' Only initialises the designer controls. strOpTag and the connection fields stay Nothing, so
    ''' the Load handler matches no mode.
    ''' </summary>
    Public Sub New()
        Me.InitializeComponent()
    End Sub

    ''' <summary>
    ''' Copies every argument into its field before the form loads, because the Load handler reads
    ''' them immediately. strConnType1 goes into strCommunication. strOperation picks the mode, and
    ''' strDbtype falls back to SQL when omitted.
    ''' </summary>
    Public Sub New(ByVal strDevCode1 As String, ByVal strConnType1 As String, ByVal strIpAddress1 As String, ByVal intPortNum1 As Integer, ByVal intPassword1 As Integer, ByVal intCommPort1 As Integer, ByVal intbaudRate1 As Integer, ByVal strDevStatus1 As String, ByVal strBrand1 As String, ByVal strProduct1 As String, ByVal strOperation As String, ByVal strUniqueId1 As String, Optional ByVal strDbtype As String = "SQL")
        Me.InitializeComponent()
        strDevCode = strDevCode1
        strCommunication = strConnType1
        strIpAddress = strIpAddress1
        strDevStatus = strDevStatus1
        intPortNum = intPortNum1
        intPassword = intPassword1
        intCommPort = intCommPort1
        intbaudRate = intbaudRate1
        strBrand = strBrand1
        strProduct = strProduct1
        strOpTag = strOperation
        strUniqueId = strUniqueId1
        strDatabaseType = strDbtype
    End Sub

    ''' <summary>
    ''' Replaces Ds_Permission with a new data set holding one empty table. Fill_PermissionGrid
    ''' binds its columns by name and Get_permission adds rows to it. Because the old set is
    ''' discarded, ADMIN apply calls this before reading the device again, so earlier rows do not
    ''' stay alongside the fresh ones.
    ''' </summary>
    Private Sub Grid_Permission()
        Ds_Permission = New Data.DataSet
        Dim Dt_Per As New Data.DataTable
        Dt_Per.Columns.Add("Sel", GetType(System.Boolean))
        Dt_Per.Columns.Add("Dev_Code", GetType(System.String))
        Dt_Per.Columns.Add("Emp_Code", GetType(System.String))
        Dt_Per.Columns.Add("Emp_Name", GetType(System.String))
        Dt_Per.Columns.Add("Emp_Card", GetType(System.String))
        Dt_Per.Columns.Add("Finger_No", GetType(System.Int32))
        Dt_Per.Columns.Add("User_Type", GetType(System.String))
        Ds_Permission.Tables.Add(Dt_Per)
    End Sub

    ''' <summary>
    ''' Replaces dsEnrolls with a new data set holding an empty enrollment table. Fill_grid,
    ''' Fill_DeleteGrid and the BACKUP click path all refer to these column names. BACKUP later
    ''' drops Emp_Name, Sel and tag_type, and the remaining columns go to the bulk insert into
    ''' Temp_Mst_DevBackup.
    ''' </summary>
    Private Sub Grid_Dataset()
        dsEnrolls = New Data.DataSet
        ' This local hides the Dt_Emp field, so the list loaded in the Load handler is left as it
        ' was.
        Dim Dt_Emp As New Data.DataTable
        Dt_Emp.Columns.Add("Sel", GetType(System.Boolean))
        Dt_Emp.Columns.Add("Device_Id", GetType(System.String))
        Dt_Emp.Columns.Add("Enroll_No", GetType(System.Int32))
        Dt_Emp.Columns.Add("Emp_Name", GetType(System.String))
        Dt_Emp.Columns.Add("Finger_No", GetType(System.Int32))
        Dt_Emp.Columns.Add("Privilige", GetType(System.Int32))
        Dt_Emp.Columns.Add("Password", GetType(System.Int32))
        Dt_Emp.Columns.Add("FP_Data", GetType(System.Byte()))
        Dt_Emp.Columns.Add("Backup_Date", GetType(System.DateTime))
        Dt_Emp.Columns.Add("tag_type", GetType(System.String))
        dsEnrolls.Tables.Add(Dt_Emp)
    End Sub

    ''' <summary>
    ''' Reloads dsEnrolls with the employee list from GetDeviceEmployee, which Get_permission later
    ''' filters on CardNo to find each device user's employee. It then binds the grid to the
    ''' permission table instead. The two data sets therefore stay separate, and only Ds_Permission
    ''' is shown and searched in ADMIN mode.
    ''' </summary>
    Private Sub Fill_PermissionGrid()
        Using objDevice As New BCLEFM.TORMENEXDevice(G_ConString, 0, strDatabaseType)
            dsEnrolls = objDevice.GetDeviceEmployee(strDatabaseType)
        End Using
        With dgvDisp
            .DataSource = Nothing
            .DataSource = Ds_Permission.Tables(0)
            .GridDateFormat = "dd/MM/yyyy"
            ' The column names given here must match those created in Grid_Permission.
            .CreateCheckBox("Sel", "", 50, False, True, False, False)
            .CreateTextBox("Dev_Code", "Dev. Code", 100, True, True)
            .CreateTextBox("Emp_Code", "Emp. Code", 100, True, True)
            .CreateTextBox("Emp_Name", "Emp. Name", 200, True, True)
            .CreateTextBox("Emp_Card", "Card No.", 100, True, True)
            .CreateTextBox("Finger_No", "Finger No.", 100, True, True)
            .CreateTextBox("User_Type", "User Type", 100, True, True)
            .Columns("Emp_Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        End With
    End Sub

    ''' <summary>
    ''' Binds the BACKUP grid to the empty table from Grid_Dataset and sets alternating row colours.
    ''' Any exception, such as dsEnrolls being Nothing, is shown in a message box instead of being
    ''' raised to the Load handler.
    ''' </summary>
    Private Sub Fill_grid()
        Try
            With dgvDisp
                .DataSource = Nothing
                .DataSource = dsEnrolls.Tables(0)
                .GridDateFormat = "dd/MM/yyyy"
                .CreateCheckBox("Sel", "", 50, False, True, False, False)
                ' Column names here must match those created in Grid_Dataset.
                .CreateTextBox("Device_Id", "Device Code", 100, True, False)
                .CreateTextBox("Enroll_No", "Card No", 100, True, True)
                .CreateTextBox("Emp_Name", "Employee Name", 200, True, True)
                .CreateTextBox("tag_type", "Card Type", 100, True, True)
                .CreateTextBox("Finger_No", "Finger No", 100, True, True)
                .CreateTextBox("Privilige", "Privilige", 100, True, True)
                .CreateTextBox("Password", "Password", 100, True, True)
                .CreateTextBox("FP_Data", "Finger data", 250, True, False)
                .CreateTextBox("Backup_Date", "Date", 50, True, False)
                .Columns("Emp_Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                With .RowsDefaultCellStyle
                    .BackColor = Color.Bisque
                End With
                With .AlternatingRowsDefaultCellStyle
                    .BackColor = Color.Beige
                End With
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Same layout as Fill_grid, used for DELETE mode, except that the name column is 100 wide
    ''' instead of 200.
    ''' </summary>
    Private Sub Fill_DeleteGrid()
        Try
            With dgvDisp
                .DataSource = Nothing
                .DataSource = dsEnrolls.Tables(0)
                .GridDateFormat = "dd/MM/yyyy"
                .CreateCheckBox("Sel", "", 50, False, True, False, False)
                .CreateTextBox("Device_id", "Device Code", 100, True, False)
                .CreateTextBox("Enroll_No", "Card No", 100, True, True)
                .CreateTextBox("Emp_Name", "Employee Name", 100, True, True)
                .CreateTextBox("tag_type", "Card Type", 100, True, True)
                .CreateTextBox("Finger_No", "Finger No", 100, True, True)
                .CreateTextBox("Privilige", "Privilige", 100, True, True)
                .CreateTextBox("Password", "Password", 100, True, True)
                .CreateTextBox("FP_data", "Finger data", 250, True, False)
                .CreateTextBox("Backup_date", "Date", 50, True, False)
                .Columns("Emp_Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                With .RowsDefaultCellStyle
                    .BackColor = Color.Bisque
                End With
                With .AlternatingRowsDefaultCellStyle
                    .BackColor = Color.Beige
                End With
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Loads database employees through GetEmpStuForPunchDown and binds them for UPLOAD mode.
    ''' Errors while fetching or binding are shown in a message box.
    ''' </summary>
    Private Sub Fill_UploadGrid()
        Try
            Using objDevice As New BCLEFM.TORMENEXDevice(G_ConString, 0, strDatabaseType)
                dsEnrolls = objDevice.GetEmpStuForPunchDown("SELECT_USER", strDatabaseType)
            End Using
            ' The status column is added to the freshly fetched table, so it starts as DBNull in
            ' every row. ResetRow_Status treats DBNull as editable, and Fill_Existing_Employee
            ' then sets True or False per row.
            dsEnrolls.Tables(0).Columns.Add("status", GetType(System.Boolean))
            With dgvDisp
                .DataSource = Nothing
                .DataSource = dsEnrolls.Tables(0)
                .GridDateFormat = "dd/MM/yyyy"
                .CreateCheckBox("Sel", "", 50, False, True, False, False)
                .CreateTextBox("Company Name", "Company Name", 0, True, False)
                .CreateTextBox("CardNo", "Card No", 100, True, True)
                .CreateTextBox("Employee Code", "Emp. Code", 100, True, False)
                .CreateTextBox("Employee Name", "Employee Name", 150, True, True)
                .CreateTextBox("Father Name", "Father Name", 150, True, False)
                .CreateTextBox("Designation", "Designation", 100, True, True)
                .CreateTextBox("Department", "Department", 100, True, True)
                .CreateTextBox("Branch", "Branch", 100, True, True)
                .CreateTextBox("tag_type", "Card Type", 100, True, True)
                .CreateTextBox("employee_id", "employee_id", 0, True, False)
                .CreateTextBox("comp_id", "comp_id", 0, True, False)
                .CreateTextBox("Dev_Admin", "Dev_Admin", 100, True, False)
                .CreateTextBox("status", "status", 0, True, False)
                .CreateTextBox("start_day", "start_day", 0, True, False)
                .CreateTextBox("row_num", "row_num", 0, True, False)
                .CreateTextBox("shift_id", "shift_id", 0, True, False)
                .Columns("Employee Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                With .RowsDefaultCellStyle
                    .BackColor = Color.Bisque
                End With
                With .AlternatingRowsDefaultCellStyle
                    .BackColor = Color.Beige
                End With
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Binds the RESTORE grid to dsEnrolls.Tables(0), which the Load handler has just replaced with
    ''' a copy of EmpMst. Every column named here, including comp_id, must exist in that backup
    ''' table.
    ''' </summary>
    Private Sub Fill_RestoreGrid()
        Try
            With dgvDisp
                .DataSource = Nothing
                .DataSource = dsEnrolls.Tables(0)
                .GridDateFormat = "dd/MM/yyyy"
                .CreateCheckBox("Sel", "", 50, False, True, False, False)
                .CreateTextBox("Device_Id", "Device Code", 100, True, False)
                .CreateTextBox("Enroll_No", "Card No", 100, True, True)
                .CreateTextBox("Emp_Name", "Employee Name", 200, True, True)
                .CreateTextBox("tag_type", "Card Type", 100, True, True)
                .CreateTextBox("Finger_No", "Finger No", 100, True, True)
                .CreateTextBox("Privilige", "Privilige", 100, True, True)
                .CreateTextBox("Password", "Password", 100, True, True)
                .CreateTextBox("FP_Data", "Finger data", 250, True, False)
                .CreateTextBox("Backup_Date", "Date", 50, True, False)
                .CreateTextBox("comp_id", "comp_id", 0, True, False)
                .Columns("Emp_Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                With .RowsDefaultCellStyle
                    .BackColor = Color.Bisque
                End With
                With .AlternatingRowsDefaultCellStyle
                    .BackColor = Color.Beige
                End With
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs once when the form opens. It fetches the employee list, then sets up the button and
    ''' grid for the mode in strOpTag, connecting to the device where the mode needs data from it.
    ''' blnLoad stays True through all setup so grid events skip their work. An exception jumps to
    ''' ShowErrorMessage and skips the closing steps, leaving blnLoad True and the paint and resize
    ''' handlers unattached.
    ''' </summary>
    Private Sub frmEmpUpDown_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            blnLoad = True
            cbAdmin.Visible = False
            Using objDevice As New BCLEFM.TORMENEXDevice(G_ConString, 0, strDatabaseType)
                Dt_Emp = objDevice.GetDeviceEmployee(strDatabaseType).Tables(0)
            End Using
            If strOpTag = "BACKUP" Then
                btnOperation.Text = "&Save"
                btnOperation.Image = Global.Ixdador.My.Resources.Resources.Save_icon
                ' ToUpper makes the status test case-insensitive. An offline device still gets the
                ' Save button, but dsEnrolls is not filled, and btnOperation_Click reports that as
                ' a failed connection.
                If strDevStatus.ToUpper = "ONLINE" Then
                    ' Standard, Picture and Face and Finger share one path that addresses the
                    ' device by its numeric code. Cloud connects by strUniqueId instead and takes
                    ' ModDev.intDeviceCode as the machine number.
                    If strBrand = "Standard" Or strBrand = "Picture" Or strBrand = "Face and Finger" Then
                        ' The form is created only to host the SDK control. DotNET() is called on
                        ' the control before connecting, as in every device path here.
                        Dim frmdevsdk As New frmDeviceSdk
                        frmdevsdk.AxSBXPC.DotNET()
                        Dim blnConnected As Boolean = Connect_SecurEye(frmdevsdk.AxSBXPC, strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)
                        ' A failed connection does nothing further, so dsEnrolls stays Nothing and
                        ' the later Save click stops with the connection warning.
                        If blnConnected = False Then
                        ElseIf blnConnected = True Then
                            ' The empty grid is built and bound before Backup_Employee runs, so
                            ' dsEnrolls is not Nothing once the connection succeeds, even if the
                            ' read adds nothing.
                            Grid_Dataset()
                            Fill_grid()
                            dbEnrollTble = New Data.DataTable
                            dbEnrollTble = dsEnrolls.Tables(0)
                            ' CInt on strDevCode throws for a non-numeric code, and the Load
                            ' handler's Catch reports it.
                            dbEnrollTble = Backup_Employee(frmdevsdk.AxSBXPC, dbEnrollTble, CInt(strDevCode), "", False, strDatabaseType)
                            frmdevsdk.AxSBXPC.Disconnect()
                        End If
                        ' Disposed whether or not the connection succeeded; Disconnect is called
                        ' only when it did.
                        frmdevsdk.Dispose()
                    ElseIf strBrand = "Cloud" Then
                        Dim frmdevsdk As New frmDeviceSdk
                        frmdevsdk.AxSBXPC.DotNET()
                        Dim blnConnected As Boolean = Connect_SecurEye(frmdevsdk.AxSBXPC, strUniqueId, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)
                        If blnConnected = False Then
                        ElseIf blnConnected = True Then
                            Grid_Dataset()
                            Fill_grid()
                            dbEnrollTble = New Data.DataTable
                            dbEnrollTble = dsEnrolls.Tables(0)
                            ' The cloud call passes strDevCode as the text argument and True as
                            ' the flag, where the other brands pass an empty string and False.
                            dbEnrollTble = Backup_Employee(frmdevsdk.AxSBXPC, dbEnrollTble, ModDev.intDeviceCode, strDevCode, True, strDatabaseType)
                            frmdevsdk.AxSBXPC.Disconnect()
                        End If
                        frmdevsdk.Dispose()
                    ElseIf strBrand = "Face" And strCommunication = "NETWORK" Then
                        ' Only this product code connects through Connect_Zkeeper, and nothing is
                        ' read from it here. The other two product codes reach an empty branch.
                        If strProduct = "S-FB5K" Then
                            Dim blnConnected As Boolean = ModDev.Connect_Zkeeper(strCommunication, strIpAddress, intPortNum)
                            If blnConnected = False Then
                            ElseIf blnConnected = True Then
                                dbEnrollTble = New Data.DataTable
                                dbEnrollTble = dsEnrolls.Tables(0)
                            Else
                            End If
                        ElseIf strProduct = "S-F1k" Or strProduct = "S-F2k" Then
                        
                        End If

                    End If
                End If
            ElseIf strOpTag = "RESTORE" Then
                btnOperation.Text = "&Restore"
                btnOperation.Image = Global.Ixdador.My.Resources.Resources.Save_icon

                ' Both branches read the backup data set by device code and keep its EmpMst and
                ' Backup_Dt tables in fields.
                Dim DsTemp As New Data.DataSet
                Using objDevice As New BCLEFM.TORMENEXDevice(G_ConString, 0, strDatabaseType)
                    If blnCloud = True Then
                        DsTemp = objDevice.GetDeviceBackupEmployee(strDevCode, strDatabaseType)
                        dtEmpBack = DsTemp.Tables("EmpMst")
                        dtBackDt = DsTemp.Tables("Backup_Dt")
                    Else
                        DsTemp = objDevice.GetDeviceBackupEmployee(Convert.ToString(strDevCode), strDatabaseType)
                        dtEmpBack = DsTemp.Tables("EmpMst")
                        dtBackDt = DsTemp.Tables("Backup_Dt")
                    End If

                End Using
                ' A copy is added because a DataTable can belong to only one DataSet and EmpMst
                ' already belongs to DsTemp. It also keeps ticks and filters made in the grid away
                ' from dtEmpBack.
                dsEnrolls = New Data.DataSet
                dsEnrolls.Tables.Add(dtEmpBack.Copy)
                Fill_RestoreGrid()
            ElseIf strOpTag = "DELETE" Then
                btnOperation.Text = "&Delete"
                btnOperation.Image = Global.Ixdador.My.Resources.Resources.delete
                ' DELETE builds and binds its empty grid first, whatever the device status, then
                ' fills it through Backup_Employee, the same routine BACKUP uses, when the device
                ' is online.
                Grid_Dataset()
                Fill_DeleteGrid()
                If strDevStatus.ToUpper = "ONLINE" Then
                    If strBrand = "Standard" Or strBrand = "Picture" Or strBrand = "Face and Finger" Then

                        Dim frmdevsdk As New frmDeviceSdk
                        frmdevsdk.AxSBXPC.DotNET()
                        Dim blnConnected As Boolean = Connect_SecurEye(frmdevsdk.AxSBXPC, strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)
                        If blnConnected = False Then
                        ElseIf blnConnected = True Then

                            dbEnrollTble = New Data.DataTable
                            dbEnrollTble = dsEnrolls.Tables(0)
                            ' Unlike BACKUP, this path does not call Grid_Dataset again after
                            ' connecting, so the table filled here is the one already bound above.
                            dbEnrollTble = Backup_Employee(frmdevsdk.AxSBXPC, dbEnrollTble, CInt(strDevCode), "", False, strDatabaseType)
                            frmdevsdk.AxSBXPC.Disconnect()
                        End If
                        frmdevsdk.Dispose()
                    ElseIf strBrand = "Cloud" Then
                        Dim frmdevsdk As New frmDeviceSdk
                        frmdevsdk.AxSBXPC.DotNET()
                        Dim blnConnected As Boolean = Connect_SecurEye(frmdevsdk.AxSBXPC, strUniqueId, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)
                        If blnConnected = False Then
                        ElseIf blnConnected = True Then

                            dbEnrollTble = New Data.DataTable
                            dbEnrollTble = dsEnrolls.Tables(0)
                            dbEnrollTble = Backup_Employee(frmdevsdk.AxSBXPC, dbEnrollTble, ModDev.intDeviceCode, strDevCode, True, strDatabaseType)
                            frmdevsdk.AxSBXPC.Disconnect()
                        End If
                        frmdevsdk.Dispose()
                    End If
                End If
            ElseIf strOpTag = "UPLOAD" Then
                btnOperation.Text = "&Upload"
                btnOperation.Image = Global.Ixdador.My.Resources.Resources.button_upload_01
                ' Fill_UploadGrid must run first because Fill_Existing_Employee walks
                ' dsEnrolls.Tables(0) and writes into the status column it adds. During loading,
                ' Fill_Existing_Employee sends every listed name to the device and locks the rows
                ' whose name could not be set.
                Fill_UploadGrid()
                Fill_Existing_Employee()
            ElseIf strOpTag = "ADMIN" Then
                btnOperation.Text = "&Apply"
                ' The admin checkbox is shown only in this mode, and its state decides the
                ' privilege that Set_Permission writes.
                cbAdmin.Visible = True
                btnOperation.Image = Global.Ixdador.My.Resources.Resources.button_upload_01
                ' Grid_Permission must come before Fill_PermissionGrid, which binds
                ' Ds_Permission.Tables(0), and Get_permission then fills that table from the
                ' device.
                Grid_Permission()
                Fill_PermissionGrid()
                Get_permission()
            End If
            ' Cleared only after all mode setup, so the bindings made above do not run
            ' ResetRow_Status or change strFieldNm.
            blnLoad = False
            ' Paint draws the blue border, and Resize invalidates the whole form so the border is
            ' redrawn at the new size.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate
            ' Runs after the mode's columns are created, so every column of the bound grid becomes
            ' sortable.
            For Each dg As DataGridViewColumn In dgvDisp.Columns
                dg.SortMode = DataGridViewColumnSortMode.Automatic
            Next
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the date combo from the backup_date column of the given table and selects the first
    ''' entry when there is one. The selection is reset before the items are cleared so no old
    ''' choice survives.
    ''' </summary>
    Private Sub Fill_Backupdate(ByVal DtRecord As DataTable)
        cboDt.SelectedIndex = -1
        cboDt.Items.Clear()
        cboDt.LoadingType = CustomComboBox.CaricamentoCombo.ComboDinamico
        cboDt.SourceDataString = New String() {"backup_date"}
        cboDt.SourceDataTable = DtRecord
        If cboDt.Items.Count > 0 Then
            cboDt.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Deletes each row of the passed table from a device the caller has already connected, using
    ''' the row's Enroll_No and Finger_No. On Error Resume Next keeps the loop going past a bad row
    ''' value or a failing SDK call, and the label ends showing only the last row's result. The
    ''' device is disabled first and re-enabled and disconnected at the end.
    ''' </summary>
    Public Sub Delete_Employee(ByVal AxSBXPC As AxSBXPCLib.AxSBXPC, ByVal intDevId As Integer, ByVal dbEnrollTble As Data.DataTable)
        On Error Resume Next
        Dim nErrorCode As Integer
        Dim i, row As Integer
        Dim vEnrollNumber As Integer
        Dim vFingerNumber As Integer
        Dim vres As Boolean
        lblMessage.Text = "Working..."
        vres = AxSBXPC.EnableDevice(intDevId, 0)
       
        ' Recorded in the shared field, while the SDK calls in this method use intDevId instead.
        mMachineNumber = CInt(strDevCode)
        ' If the device cannot be disabled, nothing is deleted and the connection is closed here.
        If vres = False Then
            lblMessage.Text = gstrNoDevice
            AxSBXPC.Disconnect()
            Exit Sub
        End If
        For i = 0 To dbEnrollTble.Rows.Count - 1
            vEnrollNumber = dbEnrollTble.Rows(i).Item("Enroll_No")
            vFingerNumber = dbEnrollTble.Rows(i).Item("Finger_No")
            ' intDevId is passed both as the machine number and as the third argument.
            vres = AxSBXPC.DeleteEnrollData(intDevId, vEnrollNumber, intDevId, vFingerNumber)
            If vres = True Then
                lblMessage.Text = "Employee " & vEnrollNumber.ToString() & " Deleted"
            Else
                AxSBXPC.GetLastError(nErrorCode)
                lblMessage.Text = ErrorPrint(nErrorCode)
            End If
        Next
        ' -1 re-enables the device that the call with 0 disabled before the loop.
        AxSBXPC.EnableDevice(intDevId, -1)
        AxSBXPC.Disconnect()
    End Sub
    ''' <summary>
    ''' Opens its own connection through ModDev.Connect and deletes one enrollment and finger. The
    ''' Standard and Picture brands use the numeric device code, and Cloud uses strUniqueId with
    ''' ModDev.intDeviceCode. Other brands take no branch.
    ''' </summary>
    Private Sub Delete_Employee(ByVal vEnrollNumber As Integer, ByVal vFingerNumber As Integer)
        ''******************************************************************************************
        'Purpose            : To Delete Employees From Device
        ''******************************************************************************************
        On Error Resume Next
        Dim frmdevsdk As New frmDeviceSdk
        frmdevsdk.AxSBXPC.DotNET()
        ' intDevID is never assigned, so it keeps its default 0 in the DeleteEnrollData and
        ' EnableDevice calls below.
        Dim nErrorCode, intDevID As Integer
        Dim vres As Boolean
        lblMessage.Text = "Working..."
        If strBrand = "Standard" Or strBrand = "Picture" Then
            Dim blnConnected As Boolean = ModDev.Connect(frmdevsdk.AxSBXPC, strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand, strProduct)
            If blnConnected = False Then
                frmdevsdk.Dispose()
                Exit Sub
            ElseIf blnConnected = True Then
                vres = frmdevsdk.AxSBXPC.EnableDevice(strDevCode, 0)
                mMachineNumber = CInt(strDevCode)
                If vres = False Then
                    lblMessage.Text = gstrNoDevice
                    frmdevsdk.AxSBXPC.Disconnect()
                    frmdevsdk.Dispose()
                    Exit Sub
                End If
                vres = frmdevsdk.AxSBXPC.DeleteEnrollData(mMachineNumber, vEnrollNumber, intDevID, vFingerNumber)
                If vres = True Then
                    lblMessage.Text = "Employee " & vEnrollNumber.ToString() & " Deleted"
                Else
                    frmdevsdk.AxSBXPC.GetLastError(nErrorCode)
                    lblMessage.Text = ErrorPrint(nErrorCode)
                End If
                frmdevsdk.AxSBXPC.EnableDevice(intDevID, -1)
                frmdevsdk.AxSBXPC.Disconnect()
                frmdevsdk.Dispose()
                Exit Sub
            Else
                Exit Sub
            End If
        ElseIf strBrand = "Cloud" Then
            ' For Cloud, a failed connection takes the empty branch and falls through to the
            ' Dispose at the end.
            Dim blnConnected As Boolean = ModDev.Connect(frmdevsdk.AxSBXPC, strUniqueId, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand, strProduct)
            If blnConnected = False Then
            ElseIf blnConnected = True Then
                vres = frmdevsdk.AxSBXPC.EnableDevice(ModDev.intDeviceCode, 0)
                mMachineNumber = ModDev.intDeviceCode
                If vres = False Then
                    lblMessage.Text = gstrNoDevice
                    frmdevsdk.AxSBXPC.Disconnect()
                    frmdevsdk.Dispose()
                    Exit Sub
                End If
                vres = frmdevsdk.AxSBXPC.DeleteEnrollData(mMachineNumber, vEnrollNumber, intDevID, vFingerNumber)
                If vres = True Then
                    lblMessage.Text = "Employee " & vEnrollNumber.ToString() & " Deleted"
                Else
                    frmdevsdk.AxSBXPC.GetLastError(nErrorCode)
                    lblMessage.Text = ErrorPrint(nErrorCode)
                End If
                frmdevsdk.AxSBXPC.EnableDevice(intDevID, -1)
                frmdevsdk.AxSBXPC.Disconnect()
                frmdevsdk.Dispose()
                Exit Sub
            Else
                Exit Sub
            End If
            frmdevsdk.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Carries out the mode chosen at load on the rows the user ticked. Each mode calls
    ''' AcceptChanges, copies the table, filters the copy's view on Sel and turns it into Dt_Temp
    ''' with ToTable. The device and database calls therefore see only the ticked rows, in the order
    ''' the view gives them.
    ''' </summary>
    Private Sub btnOperation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOperation.Click
        ' Dt_Temp is later replaced by a new table from ToTable, so rows from an earlier click
        ' never carry over.
        Dt_Temp.Clear()
        Dim dtTemp As New Data.DataTable
        Dim intCount As Integer


        If strOpTag = "BACKUP" Then
            ' Nothing here means the Load handler never reached a connected device, whether
            ' because it was offline, the connection failed or the brand was not handled.
            If dsEnrolls Is Nothing Then
                MessageBox.Show("Could not connect to device...!", ModGeneral.GetCaption(m_Variable.Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' AcceptChanges ends any row edit still pending, so a box ticked in the current row is
            ' included in the copy and the count.
            dsEnrolls.Tables(0).AcceptChanges()

            dtTemp.Clear()
            dtTemp = dsEnrolls.Tables(0).Copy
            ' count(Sel) with the filter Sel=True counts ticked rows only. For example, 3 ticked
            ' rows out of 10 give 3, and rows left DBNull are not counted.
            intCount = dtTemp.Compute("count(Sel)", "Sel=True")
            If intCount = 0 Then
                MessageBox.Show("Please Select Employee...", ModGeneral.GetCaption(m_Variable.Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Save), GetCaption(Caption.Save), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                ' Ticked rows are selected through the view. Emp_Name, Sel and tag_type are
                ' dropped so that Dt_Temp keeps only the enrollment columns used for the bulk
                ' insert.
                dtTemp.DefaultView.RowFilter = "Sel=true"
                dtTemp.Columns.Remove("Emp_Name")
                dtTemp.Columns.Remove("Sel")
                dtTemp.Columns.Remove("tag_type")
                Dt_Temp.Clear()

                Dt_Temp = dtTemp.DefaultView.ToTable()
                Using objdevice As New BCLEFM.TORMENEXDevice(G_ConString, 0, strDatabaseType)
                    ' BulkRecordInsert returns a row count. Only a positive count goes on to the
                    ' backup procedure and the success message; zero shows the no-data message.
                    Dim intInserted As Integer = objdevice.BulkRecordInsert(Dt_Temp, "Temp_Mst_DevBackup", strDatabaseType)

                    If intInserted > 0 Then
                        Using objTempDev As New BCLEFM.TORMENEXDevice(G_ConString, 0, strDatabaseType)
                            ' The database kind chooses the follow-up call. SQL runs the procedure
                            ' with exec through DeleteBackup, ACCESS calls InsertDeviceBackUP, and
                            ' any other kind passes the procedure name without exec.
                            If strDatabaseType.ToUpper = "SQL" Then
                                objTempDev.DeleteBackup("exec sp_InsertDeviceBackUP", "SQL")
                            ElseIf strDatabaseType.ToUpper = "ACCESS" Then
                                objTempDev.InsertDeviceBackUP("InsertDeviceBackUP", strDatabaseType, "")
                            Else
                                objTempDev.DeleteBackup("sp_InsertDeviceBackUP", strDatabaseType)
                            End If
                        End Using
                        MessageBox.Show("BackUp Successfully taken", "Save", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    Else
                        MessageBox.Show("Sorry, Fingures data is not available", "No Records Found", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                End Using

                ' The form closes after a confirmed backup whatever the insert count; answering No
                ' leaves it open for another try.
                Me.Close()
            End If

        ElseIf strOpTag = "RESTORE" Then

            ' RESTORE counts ticks on the live table, before AcceptChanges runs.
            intCount = dsEnrolls.Tables(0).Compute("count(Sel)", "Sel=True")
            If intCount = 0 Then
                MessageBox.Show("Please Select Employee...", ModGeneral.GetCaption(m_Variable.Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            If MessageBox.Show("Are you sure you want to restore Fingerprint ?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Dim blnRestored As Boolean = False

                dsEnrolls.Tables(0).AcceptChanges()
                dtTemp.Clear()
                dtTemp = dsEnrolls.Tables(0).Copy

                ' The copy's view keeps only the ticked rows, and Dt_Temp becomes the table that
                ' Restore_Employee writes back to the device.
                dtTemp.DefaultView.RowFilter = "Sel=1"

                Dt_Temp = dtTemp.DefaultView.ToTable()

                If strBrand = "Standard" Or strBrand = "Picture" Or strBrand = "Face and Finger" Then
                    Dim frmdevsdk As New frmDeviceSdk
                    frmdevsdk.AxSBXPC.DotNET()

                    Dim blnConnected As Boolean = Connect_SecurEye(frmdevsdk.AxSBXPC, strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)
                    If blnConnected = False Then
                    ElseIf blnConnected = True Then
                        Dim dtError As New Data.DataTable
                        dbEnrollTble = New Data.DataTable
                        dbEnrollTble = dsEnrolls.Tables(0)
                        ' Restore_Employee receives the ticked rows and an empty error table.
                        ' Success is judged only by the returned table being non-Nothing and
                        ' empty, so a failed connection or an unhandled brand leaves blnRestored
                        ' False and the failure message is shown.
                        dtError = Restore_Employee(frmdevsdk.AxSBXPC, CInt(strDevCode), Dt_Temp.DefaultView.Table, dtError, False)
                        blnRestored = (dtError IsNot Nothing AndAlso dtError.Rows.Count = 0)
                        frmdevsdk.AxSBXPC.Disconnect()

                    End If
                    frmdevsdk.Dispose()
                ElseIf strBrand = "Cloud" Then

                    Dim frmdevsdk As New frmDeviceSdk
                    frmdevsdk.AxSBXPC.DotNET()

                    Dim blnConnected As Boolean = Connect_SecurEye(frmdevsdk.AxSBXPC, strUniqueId, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)
                    If blnConnected = False Then
                    ElseIf blnConnected = True Then
                        Dim dtError As New Data.DataTable
                        dbEnrollTble = New Data.DataTable
                        dbEnrollTble = dsEnrolls.Tables(0)
                        dtError = Restore_Employee(frmdevsdk.AxSBXPC, ModDev.intDeviceCode, Dt_Temp.DefaultView.Table, dtError, True)
                        blnRestored = (dtError IsNot Nothing AndAlso dtError.Rows.Count = 0)
                        frmdevsdk.AxSBXPC.Disconnect()

                    End If
                    frmdevsdk.Dispose()
                ElseIf strBrand = "Face" And strCommunication = "NETWORK" Then
                    ' This product code only connects, and the other two product codes do nothing,
                    ' so blnRestored stays False for Face devices.
                    If strProduct = "S-FB5K" Then
                        Dim blnConnected As Boolean = ModDev.Connect_Zkeeper(strCommunication, strIpAddress, intPortNum)
                        If blnConnected = False Then
                        ElseIf blnConnected = True Then
                            dbEnrollTble = New Data.DataTable
                            dbEnrollTble = dsEnrolls.Tables(0)
                        Else
                        End If
                    ElseIf strProduct = "S-F1k" Or strProduct = "S-F2k" Then
                    End If

                End If
                If blnRestored Then
                    MessageBox.Show("Selected Fingerprint Restore Successfully...!", "Record Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("Selected Fingerprint could not be restored.", "Restore", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
                ' Closes after a confirmed restore whether or not it succeeded; answering No
                ' leaves the form open.
                Me.Close()
            End If
        ElseIf strOpTag = "DELETE" Then

            dsEnrolls.Tables(0).AcceptChanges()
            dtTemp.Clear()
            dtTemp = dsEnrolls.Tables(0).Copy
            ' The count is taken on the copy after AcceptChanges, so a tick still being edited is
            ' included.
            intCount = dtTemp.Compute("count(Sel)", "Sel=True")

            If intCount = 0 Then
                MessageBox.Show("Please Select Employee...", ModGeneral.GetCaption(m_Variable.Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            If intCount = 0 Then
                MessageBox.Show("Please Select Employee...", ModGeneral.GetCaption(m_Variable.Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            If MessageBox.Show(ConfirmationMessage(MessageBoxMessage.Delete), GetCaption(Caption.Delete), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                dtTemp.DefaultView.RowFilter = "Sel=1"

                Dt_Temp.Clear()
                Dt_Temp = dtTemp.DefaultView.ToTable()
                ' The device is reconnected here even though loading connected before, because
                ' each load path disconnected when it finished.
                If strBrand = "Standard" Or strBrand = "Picture" Or strBrand = "Face and Finger" Then
                    Dim frmdevsdk As New frmDeviceSdk
                    frmdevsdk.AxSBXPC.DotNET()
                    Dim blnConnected As Boolean = Connect_SecurEye(frmdevsdk.AxSBXPC, strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)
                 
                    If blnConnected = False Then
                    ElseIf blnConnected = True Then
                        ' Passes the ticked rows to the overload that works on an already open
                        ' connection. That overload re-enables and disconnects the device itself.
                        Delete_Employee(frmdevsdk.AxSBXPC, CInt(strDevCode), Dt_Temp.DefaultView.Table)
                        frmdevsdk.AxSBXPC.Disconnect()
                    Else
                    End If
                    frmdevsdk.Dispose()
                ElseIf strBrand = "Cloud" Then

                    Dim frmdevsdk As New frmDeviceSdk
                    frmdevsdk.AxSBXPC.DotNET()
                    Dim blnConnected As Boolean = Connect_SecurEye(frmdevsdk.AxSBXPC, strUniqueId, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)

                    If blnConnected = False Then
                    ElseIf blnConnected = True Then
                        Delete_Employee(frmdevsdk.AxSBXPC, ModDev.intDeviceCode, Dt_Temp.DefaultView.Table)
                        frmdevsdk.AxSBXPC.Disconnect()
                    Else
                    End If
                    frmdevsdk.Dispose()
                ElseIf strBrand = "Face" And strCommunication = "NETWORK" Then
                    If strProduct = "S-FB5K" Then

                    ElseIf strProduct = "S-F1k" Or strProduct = "S-F2k" Then
                    End If
                End If

            End If
            ' In DELETE mode the form is closed whether or not the user confirmed.
            Me.Close()
        ElseIf strOpTag = "UPLOAD" Then

            ' The count is taken on the live table after AcceptChanges; the copy is used only for
            ' filtering.
            dsEnrolls.Tables(0).AcceptChanges()
            dtTemp.Clear()
            dtTemp = dsEnrolls.Tables(0).Copy
            intCount = dsEnrolls.Tables(0).Compute("count(Sel)", "Sel=True")
            If intCount = 0 Then
                MessageBox.Show("Please Select Employee...", ModGeneral.GetCaption(m_Variable.Caption.Require), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            If MessageBox.Show("Are you sure you want to Upload Name?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                ' Rows locked during loading cannot be ticked by chk_All, but a tick already set
                ' on them would still pass this filter.
                dtTemp.DefaultView.RowFilter = "Sel=1"
               
                Dt_Temp.Clear()
                Dt_Temp = dtTemp.DefaultView.ToTable()

                If strBrand = "Standard" Or strBrand = "Picture" Or strBrand = "Face and Finger" Then
                    Dim frmdevsdk As New frmDeviceSdk
                    frmdevsdk.AxSBXPC.DotNET()
                    Dim blnConnected As Boolean = Connect_SecurEye(frmdevsdk.AxSBXPC, strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)
                    If blnConnected = False Then
                    ElseIf blnConnected = True Then
                        ' Dt_Temp here comes from the upload grid, so each row carries the CardNo
                        ' and Employee Name columns that Set_EmployeeName reads.
                        Set_EmployeeName(frmdevsdk.AxSBXPC, CInt(strDevCode), Dt_Temp.DefaultView.Table)
                        frmdevsdk.AxSBXPC.Disconnect()
                    End If
                    frmdevsdk.Dispose()
                ElseIf strBrand = "Cloud" Then

                    Dim frmdevsdk As New frmDeviceSdk
                    frmdevsdk.AxSBXPC.DotNET()
                    Dim blnConnected As Boolean = Connect_SecurEye(frmdevsdk.AxSBXPC, strUniqueId, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand)
                    If blnConnected = False Then
                    ElseIf blnConnected = True Then
                        Set_EmployeeName(frmdevsdk.AxSBXPC, ModDev.intDeviceCode, Dt_Temp.DefaultView.Table)
                        frmdevsdk.AxSBXPC.Disconnect()
                    End If
                    frmdevsdk.Dispose()
                ElseIf strBrand = "Face" And strCommunication = "NETWORK" Then
                    If strProduct = "S-FB5K" Then
                    ElseIf strProduct = "S-F1k" Or strProduct = "S-F2k" Then
                    End If
                End If
                
            End If
            ' In UPLOAD mode the form is closed whether or not the user confirmed.
            Me.Close()

        ElseIf strOpTag = "ADMIN" Then
            ' ADMIN keeps the form open. After the change, the permission table is rebuilt from
            ' the device so the grid shows the device's state instead of the user's ticks.
            Ds_Permission.Tables(0).AcceptChanges()
            dtTemp.Clear()
            dtTemp = Ds_Permission.Tables(0).Copy
            dtTemp.DefaultView.RowFilter = "Sel=1"
            Dt_Temp.Clear()
            Dt_Temp = dtTemp.DefaultView.ToTable
            ' Checked grants privilege 1 and unchecked passes 0, for every ticked row alike.
            If cbAdmin.Checked = True Then
                Set_Permission(1)
            Else
                Set_Permission(0)
            End If
            Grid_Permission()
            Fill_PermissionGrid()
            Get_permission()
        End If
    End Sub

    Private Sub cboDt_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDt.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Closes without touching the device or the database.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes each row's Employee Name to the device for its CardNo on a connection the caller
    ''' already opened, counting successes for the closing message. SetUserName1 receives
    ''' mMachineNumber, the value last stored by another method (in UPLOAD that is
    ''' Fill_Existing_Employee during loading), while EnableDevice uses intDevId.
    ''' </summary>
    Public Sub Set_EmployeeName(ByVal AxSBXPC As AxSBXPCLib.AxSBXPC, ByVal intDevId As Integer, ByVal dbEnrollTble As Data.DataTable)

        On Error Resume Next
        Dim nErrorCode As Integer
        Dim i, intCardNo, intCount, row As Integer
        Dim strEmpName As String
        Dim vres As Boolean
        lblMessage.Text = "Working..."

        vres = AxSBXPC.EnableDevice(intDevId, 0)
        If vres = False Then
            lblMessage.Text = gstrNoDevice
            AxSBXPC.Disconnect()
            Exit Sub
        End If

        ' On Error Resume Next keeps the loop going past a row whose CardNo does not convert to
        ' Integer. With two rows, one accepted and one rejected, the message reports a total of 1.
        For row = 0 To dbEnrollTble.Rows.Count - 1

            intCardNo = dbEnrollTble.Rows(row).Item("CardNo")
            strEmpName = dbEnrollTble.Rows(row).Item("Employee Name").ToString()
            vres = AxSBXPC.SetUserName1(mMachineNumber, intCardNo, strEmpName)

            If vres = True Then

                lblMessage.Text = "SetUserName OK"
                intCount += 1

            Else
                AxSBXPC.GetLastError(nErrorCode)
                lblMessage.Text = ErrorPrint(nErrorCode)
            End If
        Next
        ' No message appears when every name fails; the label then shows the last error.
        If intCount > 0 Then
            MessageBox.Show("Total " & intCount.ToString() & " name update successfully", ModGeneral.GetCaption(m_Variable.Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        AxSBXPC.EnableDevice(intDevId, -1)
        AxSBXPC.Disconnect()


    End Sub


    ''' <summary>
    ''' Opens its own connection with ModDev.Connect and chooses the machine number by brand, as the
    ''' other device methods do, then writes names from Dt_Temp. Unlike the public overload, a
    ''' failed name updates no label.
    ''' </summary>
    Private Sub Set_EmployeeName()

        On Error Resume Next
        Dim nErrorCode As Integer
        Dim i, intCardNo, intCount, row As Integer
        Dim frmdevsdk As New frmDeviceSdk
        frmdevsdk.AxSBXPC.DotNET()
        Dim strEmpName As String
        Dim vres As Boolean
        lblMessage.Text = "Working..."

        Dim blnConnected As Boolean = ModDev.Connect(frmdevsdk.AxSBXPC, strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand, strProduct)
        If blnConnected = False Then
            frmdevsdk.Dispose()
            Exit Sub
        ElseIf blnConnected = True Then
            If strBrand = "Cloud" Then
                vres = frmdevsdk.AxSBXPC.EnableDevice(ModDev.intDeviceCode, 0)
                mMachineNumber = ModDev.intDeviceCode
            Else
                vres = frmdevsdk.AxSBXPC.EnableDevice(CInt(strDevCode), 0)
                mMachineNumber = CInt(strDevCode)
            End If

            If vres = False Then
                lblMessage.Text = gstrNoDevice
                frmdevsdk.AxSBXPC.Disconnect()
                frmdevsdk.Dispose()
                Exit Sub
            End If

            ' Reads Dt_Temp, so btnOperation_Click must have filled it with upload rows before
            ' this runs.
            For row = 0 To Dt_Temp.Rows.Count - 1

                intCardNo = Dt_Temp.Rows(row).Item("CardNo")
                strEmpName = Dt_Temp.Rows(row).Item("Employee Name")
                vres = frmdevsdk.AxSBXPC.SetUserName1(mMachineNumber, intCardNo, strEmpName)

                If vres = True Then

                    lblMessage.Text = "SetUserName OK"
                    intCount += 1

                Else
                    frmdevsdk.AxSBXPC.GetLastError(nErrorCode)
                    
                End If
            Next
            If intCount > 0 Then
                MessageBox.Show("Total " & intCount.ToString() & " name update successfully", ModGeneral.GetCaption(m_Variable.Caption.Save), MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            frmdevsdk.AxSBXPC.EnableDevice(mMachineNumber, -1)
            frmdevsdk.AxSBXPC.Disconnect()
            frmdevsdk.Dispose()
            Exit Sub
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Recolours upload rows after each rebinding, such as the ones caused by a new search filter
    ''' or a sort, so locked rows keep their grey. It is skipped while the form is loading.
    ''' </summary>
    Private Sub dgvDisp_DataBindingComplete(ByVal sender As Object, ByVal e As DataGridViewBindingCompleteEventArgs) Handles dgvDisp.DataBindingComplete
        If strOpTag = "UPLOAD" AndAlso Not blnLoad Then ResetRow_Status()
    End Sub
    ''' <summary>
    ''' A null or False status leaves the row editable. Any other value makes the row read-only
    ''' and grey.
    ''' </summary>
    Private Sub ResetRow_Status()

        Dim i As Integer
        Dim strStatus As String


        Try
            For i = 0 To dgvDisp.Rows.Count - 1

                ' IIf evaluates both of its values before choosing one. DBNull becomes "0", and a
                ' Boolean False becomes the text "False" through implicit conversion, so both
                ' leave the row editable.
                strStatus = IIf(IsDBNull(dgvDisp("status", i).Value), "0", dgvDisp("status", i).Value)
                If strStatus = "0" Or strStatus = "False" Then
                    dgvDisp.Rows(i).ReadOnly = False
                Else
                    dgvDisp.Rows(i).ReadOnly = True
                End If
                ' Only locked rows are recoloured here. Editable rows keep whatever background
                ' they already have.
                If dgvDisp.Rows(i).ReadOnly = True Then

                    dgvDisp.Rows(i).DefaultCellStyle.BackColor = Color.Silver

                End If
            Next
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Used while loading UPLOAD mode. It connects, calls SetUserName1 for each row of the view in
    ''' view order, and uses the result to unlock the grid row at the same index (status False) or
    ''' to lock and grey it (status True). This depends on grid rows lining up with view positions,
    ''' which they do right after binding, before any filter or sort.
    ''' </summary>
    Private Sub Fill_Existing_Employee()
        Dim frmdevsdk As New frmDeviceSdk
        frmdevsdk.AxSBXPC.DotNET()
        Dim intCount As Integer
        Dim strCode, strCardNo, strEmpName, strFName As String
        Dim nErrorCode As Integer
        ' A String here, so each SDK result is stored as text and compared with False and True
        ' through implicit conversion.
        Dim vres As String
        Try
            ' For Cloud, the device code field is replaced by the unique id before connecting, and
            ' it stays replaced for later methods.
            If strBrand = "Cloud" Then
                strDevCode = strUniqueId
            End If

            Dim blnConnected As Boolean = ModDev.Connect(frmdevsdk.AxSBXPC, strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand, strProduct)
            If blnConnected = False Then
                frmdevsdk.Dispose()
                Exit Sub
            ElseIf blnConnected = True Then
                If strBrand = "Cloud" Then
                    vres = frmdevsdk.AxSBXPC.EnableDevice(ModDev.intDeviceCode, 0)
                    mMachineNumber = ModDev.intDeviceCode
                Else
                    vres = frmdevsdk.AxSBXPC.EnableDevice(CInt(strDevCode), 0)
                    mMachineNumber = CInt(strDevCode)
                End If

                If vres = False Then
                    lblMessage.Text = gstrNoDevice
                    frmdevsdk.AxSBXPC.Disconnect()
                    frmdevsdk.Dispose()
                    Exit Sub
                End If

                ' Row intCount of the grid is assumed to be row intCount of the view, which is why
                ' this runs before any search or sort.
                For intCount = 0 To dsEnrolls.Tables(0).DefaultView.Count - 1
                    strCardNo = dsEnrolls.Tables(0).DefaultView(intCount).Item("CardNo")
                    strEmpName = dsEnrolls.Tables(0).DefaultView(intCount).Item("Employee Name")
                    vres = frmdevsdk.AxSBXPC.SetUserName1(mMachineNumber, strCardNo, strEmpName)
                    If vres = True Then
                        dgvDisp.Rows(intCount).ReadOnly = False
                        dgvDisp("status", intCount).Value = False
                    Else
                        dgvDisp.Rows(intCount).ReadOnly = True
                        dgvDisp("status", intCount).Value = True
                        dgvDisp.Rows(intCount).DefaultCellStyle.BackColor = Color.Silver
                    End If
                Next
                frmdevsdk.AxSBXPC.EnableDevice(mMachineNumber, -1)
                frmdevsdk.AxSBXPC.Disconnect()
                frmdevsdk.Dispose()
                Exit Sub
            Else
                Exit Sub
            End If
        Catch ex As Exception
            ' On an exception the connection is closed and the host form is disposed, so the
            ' device is not left connected.
            ModGeneral.ShowErrorMessage(ex)
            frmdevsdk.AxSBXPC.Disconnect()
            frmdevsdk.Dispose()

        End Try
    End Sub

    ''' <summary>
    ''' Reads every user record from the device and adds one Ds_Permission row for each user and
    ''' finger whose card matches an employee in dsEnrolls. ReadAllUserID prepares the list.
    ''' GetAllUserID is then called repeatedly and returns -1 while it yields a record, and the loop
    ''' ends on the first other value. The enroll buffer stays pinned for the whole read, and
    ''' Finally frees the pin on every way out.
    ''' </summary>
    Private Sub Get_permission()
        Dim frmdevsdk As New frmDeviceSdk
        frmdevsdk.AxSBXPC.DotNET()
        Dim nID, nCount, nCreditDiscount, nTotal, nEnable As Integer
        Dim intCount As Integer
        Dim strCode, strCardNo, strFName As String
        Dim gEnrollPtr As IntPtr
        Dim gHandleEnrollData As Runtime.InteropServices.GCHandle
        Dim gcounting As Boolean
        Dim nErrorCode As Integer
        Dim vres As Integer
        Dim vstr As String = ""
        Dim dtRow As DataRow
        Dim dtTriger As DataRow

        ' Pinning stops the garbage collector from moving the array while the SDK holds its
        ' address, so the address taken on the next line stays valid until Free.
        gHandleEnrollData = Runtime.InteropServices.GCHandle.Alloc(gTemplngEnrollData, Runtime.InteropServices.GCHandleType.Pinned)
        gEnrollPtr = gHandleEnrollData.AddrOfPinnedObject()

      
        Try


            ' For Cloud, the unique id replaces the device code before connecting, and the field
            ' keeps that value afterwards.
            If strBrand = "Cloud" Then
                strDevCode = strUniqueId
            End If
            Dim filter As String
            Dim blnConnected As Boolean = ModDev.Connect(frmdevsdk.AxSBXPC, strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand, strProduct)
            If blnConnected = False Then
                frmdevsdk.Dispose()
                Exit Sub
            ElseIf blnConnected = True Then
                If strBrand = "Cloud" Then
                    vres = frmdevsdk.AxSBXPC.EnableDevice(ModDev.intDeviceCode, 0)
                    mMachineNumber = ModDev.intDeviceCode
                Else
                    vres = frmdevsdk.AxSBXPC.EnableDevice(CInt(strDevCode), 0)
                    mMachineNumber = CInt(strDevCode)
                End If
                ' vres is an Integer here, so a Boolean True from EnableDevice is stored as -1 and
                ' False as 0. That is why this method tests 0 and -1 where the others test False
                ' and True.
                If vres = 0 Then
                    lblMessage.Text = gstrNoDevice
                    frmdevsdk.AxSBXPC.Disconnect()
                    frmdevsdk.Dispose()
                    Exit Sub
                End If
                vres = frmdevsdk.AxSBXPC.ReadAllUserID(mMachineNumber)
                If vres = -1 Then
                    lblMessage.Text = "ReadAllUserID OK"
                Else
                    frmdevsdk.AxSBXPC.GetLastError(nErrorCode)
                    lblMessage.Text = ErrorPrint(nErrorCode)
                    frmdevsdk.AxSBXPC.EnableDevice(mMachineNumber, -1)
                    frmdevsdk.AxSBXPC.Disconnect()
                    frmdevsdk.Dispose()
                    Exit Sub
                End If
                ' The wait cursor is restored on normal completion and on Cancel. The other exits
                ' leave it as set here.
                Cursor = Cursors.WaitCursor
                nCreditDiscount = 0
                nTotal = 0
                gcounting = False
                gGetState = True

                While True
                    vres = frmdevsdk.AxSBXPC.GetAllUserID(mMachineNumber, nID, nCount, nCreditDiscount, nTotal, nEnable)

                    If vres <> -1 Then
                        frmdevsdk.AxSBXPC.EnableDevice(mMachineNumber, -1)
                        frmdevsdk.AxSBXPC.Disconnect()
                        frmdevsdk.Dispose()
                        Exit While
                    End If
                    gcounting = True
                    Do
                        ' Finger numbers of 50 or more skip the record. Continue While goes
                        ' straight to the next GetAllUserID call without reading enroll data or
                        ' adding a row; for example, nCreditDiscount = 50 is skipped.
                        If nCreditDiscount >= 50 Then
                            Continue While
                        End If
                        ' ToInt32 passes the pinned address as a 32-bit value. In a 64-bit
                        ' process, an address outside the Int32 range makes it throw
                        ' OverflowException, which the Catch reports.
                        vres = frmdevsdk.AxSBXPC.GetEnrollData1(mMachineNumber, nID, nCreditDiscount, nTotal, gEnrollPtr.ToInt32, glngEnrollPData)

                        dtTriger = Ds_Permission.Tables(0).NewRow
                        ' -1 means the data was read and leaves the inner loop. Any other result
                        ' asks whether to continue: Yes retries, Cancel stops the whole read, and
                        ' No falls through and builds the row anyway.
                        If vres = -1 Then
                            Exit Do
                        End If
                        gcounting = False
                        vstr = "GetEnrollData"
                        frmdevsdk.AxSBXPC.GetLastError(nErrorCode)
                        vres = MsgBox(ErrorPrint(nErrorCode) & ": Continue ?", MsgBoxStyle.YesNoCancel, "GetEnrollData")
                    Loop While vres = vbYes
                    If vres = vbCancel Then
                        Cursor = Cursors.Default
                        frmdevsdk.AxSBXPC.EnableDevice(mMachineNumber, -1)
                        frmdevsdk.AxSBXPC.Disconnect()
                        frmdevsdk.Dispose()
                        gGetState = False
                        Exit Sub
                    End If
                    For Each dtRow In Ds_Permission.Tables(0).Rows
                        ' Duplicate guard: when an existing row has the same card and finger and
                        ' the returned nCount equals mMachineNumber, the record is skipped by
                        ' jumping to the label at the end of the While body.
                        If dtRow("Emp_Card") = nID And mMachineNumber = nCount And dtRow("Finger_No") = nCreditDiscount Then
                            lblMessage.Text = "Double ID"
                               

                            GoTo continuefor
                        End If
                    Next


                    ' Filters dsEnrolls on CardNo as text, so device users without a matching
                    ' employee get no row. The filter is left in place after the loop ends.
                    dsEnrolls.Tables(0).DefaultView.RowFilter = "CardNo='" & nID & "'"
                    If dsEnrolls.Tables(0).DefaultView.ToTable().Rows.Count > 0 Then
                        intEmp_Id = dsEnrolls.Tables(0).DefaultView.ToTable().Rows(0).Item("employee_id")
                        strEmpCode = Trim(dsEnrolls.Tables(0).DefaultView.ToTable().Rows(0).Item("Employee Code").ToString())
                        strEmpCard = Trim(dsEnrolls.Tables(0).DefaultView.ToTable().Rows(0).Item("CardNo").ToString())
                        strEmpName = Trim(dsEnrolls.Tables(0).DefaultView.ToTable().Rows(0).Item("Employee Name").ToString())
                        strEmpDevType = Trim(dsEnrolls.Tables(0).DefaultView.ToTable().Rows(0).Item("dev_admin").ToString())
                        dtTriger("sel") = 0
                        If blnCloud = True Then
                            dtTriger("Dev_Code") = strCloudId
                        Else
                            dtTriger("Dev_Code") = nCount
                        End If
                        dtTriger("Emp_Code") = strEmpCode
                        dtTriger("Emp_Name") = strEmpName
                        dtTriger("Emp_Card") = strEmpCard
                        ' A positive nTotal from GetAllUserID marks the user as ADMIN; otherwise
                        ' the employee's dev_admin value from the database is shown.
                        If nTotal > 0 Then
                            dtTriger("User_Type") = "ADMIN"
                        Else
                            dtTriger("User_Type") = strEmpDevType
                        End If
                        dtTriger("Finger_No") = nCreditDiscount
                        Ds_Permission.Tables(0).Rows.Add(dtTriger)

                    End If

                    ' Refreshes the grid after each record so the rows appear while the read is
                    ' still running.
                    dgvDisp.Refresh()
continuefor:
                End While

                ' Marks the added rows as unchanged before the pin is released. Finally checks
                ' IsAllocated so it does not free the handle a second time.
                Ds_Permission.AcceptChanges()
                gHandleEnrollData.Free()
                gGetState = False
                Cursor = Cursors.Default
                If gcounting Then
                    lblMessage.Text = "GetAllUserID OK"

                Else
                    lblMessage.Text = vstr & ":" & ErrorPrint(nErrorCode)
                End If
                ' The label is cleared straight after being set, so neither the success text nor
                ' the error text stays visible.
                lblMessage.Text = ""
                Exit Sub
            Else
                Exit Sub
            End If

        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
            frmdevsdk.AxSBXPC.Disconnect()
            frmdevsdk.Dispose()
        Finally
            If gHandleEnrollData.IsAllocated Then
                gHandleEnrollData.Free()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Writes privilege intAdmin (1 from a checked cbAdmin, 0 otherwise) to the device for each
    ''' ticked row in Dt_Temp. After each device success it sets dev_admin to ADMIN or USER in the
    ''' employees table for that card. On Error Resume Next is in force, so Err is cleared before
    ''' each row is read, and a row whose card or finger cannot be read is skipped.
    ''' </summary>
    Private Sub Set_Permission(ByVal intAdmin As Integer)
        On Error Resume Next
        Dim frmdevsdk As New frmDeviceSdk
        frmdevsdk.AxSBXPC.DotNET()
        Dim nErrorCode, vEnrollNumber, vFingerNumber As Integer
        Dim vres As Boolean
        Dim vEnrollBrush As Integer
        Dim intCount As Integer
        lblMessage.Text = "Working..."

        If strBrand = "Cloud" Then
            strDevCode = strUniqueId
        End If
        Dim blnConnected As Boolean = ModDev.Connect(frmdevsdk.AxSBXPC, strDevCode, strIpAddress, strCommunication, intPortNum, intPassword, intCommPort, intbaudRate, strBrand, strProduct)
        If blnConnected = False Then
            frmdevsdk.Dispose()
            Exit Sub
        ElseIf blnConnected = True Then
            If strBrand = "Cloud" Then
                vres = frmdevsdk.AxSBXPC.EnableDevice(ModDev.intDeviceCode, 0)
                mMachineNumber = ModDev.intDeviceCode
                ' vEnrollBrush carries the machine number into the third argument of
                ' ModifyPrivilege and into the final EnableDevice call.
                vEnrollBrush = mMachineNumber
            Else
                vres = frmdevsdk.AxSBXPC.EnableDevice(CInt(strDevCode), 0)
                mMachineNumber = CInt(strDevCode)
                vEnrollBrush = mMachineNumber
            End If

            If vres = False Then
                lblMessage.Text = gstrNoDevice
                frmdevsdk.AxSBXPC.Disconnect()
                frmdevsdk.Dispose()
                Exit Sub
            End If
            ' This view filter is set during the update and cleared afterwards. The rows acted on
            ' come from Dt_Temp, not from this view.
            Ds_Permission.Tables(0).DefaultView.RowFilter = "Sel=1"
            For i As Integer = 0 To Dt_Temp.Rows.Count - 1
                vres = False
                Err.Clear()
                vEnrollNumber = Dt_Temp.Rows(i).Item("Emp_Card")
                vFingerNumber = Dt_Temp.Rows(i).Item("Finger_No")
                If Err.Number <> 0 Then Continue For
                vres = frmdevsdk.AxSBXPC.ModifyPrivilege(mMachineNumber, vEnrollNumber, vEnrollBrush, vFingerNumber, intAdmin)
                If vres = True Then
                    intCount += 1
                    ' Each success opens a new database object fixed to SQL, whatever
                    ' strDatabaseType holds, and disposes it after the single update.
                    Dim objDatabase As New BCLEFM.TORMENEXDevice(G_ConString, 0, "SQL")
                    If intAdmin = 1 Then
                        objDatabase.DeleteBackup("Update employees set dev_admin='ADMIN' where CARD_NO='" & vEnrollNumber & "' ", "SQL")
                    Else
                        objDatabase.DeleteBackup("Update employees set dev_admin='USER' where CARD_NO='" & vEnrollNumber & "' ", "SQL")
                    End If
                    objDatabase.Dispose()
                Else
                    frmdevsdk.AxSBXPC.GetLastError(nErrorCode)
                    lblMessage.Text = ErrorPrint(nErrorCode)
                End If
            Next
            ' The success count covers device changes only. A row whose database update fails is
            ' still counted once the device accepted it.
            If intCount > 0 Then
                MessageBox.Show("Total " & intCount.ToString() & " Employee Update.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            Ds_Permission.Tables(0).DefaultView.RowFilter = ""
            frmdevsdk.AxSBXPC.EnableDevice(vEnrollBrush, -1)
            frmdevsdk.AxSBXPC.Disconnect()
            frmdevsdk.Dispose()
            Exit Sub
        Else
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Ticks or unticks column 0 in every row the user may edit, skipping read-only rows such as
    ''' upload rows locked during loading. The value assigned to the Boolean cell is 1 or 0.
    ''' </summary>
    Private Sub chk_All_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_All.CheckedChanged
        Dim intSel As Integer
        Dim row As Integer
        Try
            If chk_All.Checked = True Then
                intSel = 1
            Else
                intSel = 0
            End If
            ' Rows.Count covers only the rows visible under the current search filter, so only
            ' those rows are ticked or unticked.
            For row = 0 To (dgvDisp.Rows.Count - 1)
                If dgvDisp.Rows(row).ReadOnly = False Then
                    dgvDisp(0, row).Value = intSel
                End If
            Next

        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Remembers the column the user is in and shows its header as the search target. Nothing
    ''' changes while the form is loading.
    ''' </summary>
    Private Sub dgvDisp_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDisp.CellEnter
        If blnLoad Then Exit Sub
        strFieldNm = dgvDisp.Columns(e.ColumnIndex).Name
        Me.lbl_Search.Text = "Search On " + dgvDisp.Columns(e.ColumnIndex).HeaderText
    End Sub

    ''' <summary>
    ''' Typing while the grid has focus edits the search text. Backspace drops the last character
    ''' (for example "ab" becomes "a"), Tab, Escape and Enter are ignored, and any other key is
    ''' appended. Each change raises txt_Search_TextChanged, which re-filters the grid.
    ''' </summary>
    Private Sub dgvDisp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgvDisp.KeyPress
        Try
            Dim intLen As Integer = txt_Search.Text.Length
            If e.KeyChar = Chr(Keys.Tab) Or e.KeyChar = Chr(Keys.Escape) Then
                Exit Sub
            ElseIf e.KeyChar = Chr(Keys.Return) Then
                Exit Sub
            ElseIf e.KeyChar = Chr(Keys.Back) Then
                If intLen > 0 Then
                    txt_Search.Text = txt_Search.Text.Substring(0, intLen - 1)
                End If
            Else
                txt_Search.Text = txt_Search.Text & e.KeyChar
            End If
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws a one-pixel blue rectangle just inside the form's edges. Width - 1 and Height - 1 keep
    ''' the right and bottom lines inside the drawable area. The name check limits the border to the
    ''' form itself.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        ' Here the sender is the form
        Dim c As Control = CType(sender, Control)

        If c.Name = Me.Name Then
            ' Draw a border around the form
            Using borderPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(borderPen, _
                 New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
        System.GC.Collect()
    End Sub

    ''' <summary>
    ''' Takes event-handler parameters so it can be attached to Resize, and forwards to the base
    ''' Invalidate to repaint the whole form.
    ''' </summary>
    Private Sub Invalidate(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Invalidate()
    End Sub

    ''' <summary>
    ''' Releasing mouse capture and sending WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat a
    ''' press on the header panel as a press on a title bar, so dragging the panel moves the form.
    ''' </summary>
    Private Sub lbl_Header_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    'Allows Form to move
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    ''' <summary>
    ''' The Win32 SendMessage from user32, declared with Integer message arguments to match the call
    ''' in the header handler.
    ''' </summary>
    <DllImportAttribute("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, _
        ByVal Msg As Integer, ByVal wParam As Integer, _
        ByVal lParam As Integer) As Integer
    End Function

    ''' <summary>
    ''' The Win32 ReleaseCapture from user32; it must run before SendMessage so the mouse is free
    ''' for the window manager's move loop.
    ''' </summary>
    <DllImportAttribute("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    ''' <summary>
    ''' Clearing the text raises TextChanged, which removes the row filter.
    ''' </summary>
    Private Sub btn_Clear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Clear.Click
        txt_Search.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Only the arrow keys are passed on to ModGeneral.GridCol_TextSerch. Every other key returns
    ''' at once, and typed text is handled by TextChanged.
    ''' </summary>
    Private Sub txt_Search_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txt_Search.KeyDown
        Try
            If e.KeyCode <> Keys.Right And e.KeyCode <> Keys.Left And e.KeyCode <> Keys.Up And e.KeyCode <> Keys.Down Then
                Exit Sub
            End If
            ModGeneral.GridCol_TextSerch(sender, dgvDisp, e)
        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Filters the active table's view to rows whose strFieldNm column, converted to text, starts
    ''' with the typed text. ADMIN filters Ds_Permission and the other modes filter dsEnrolls.
    ''' Single quotes become spaces, and the rest goes through EscapeLikeValue before the trailing %
    ''' wildcard is added. For example, typing 10 on the CardNo column keeps 101 and 1099 but drops
    ''' 210.
    ''' </summary>
    Private Sub txt_Search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Search.TextChanged
        Try
            If dsEnrolls Is Nothing Then
                Exit Sub
            End If
            ' The current column is saved before filtering so that the cursor can return to it.
            ' With an empty grid there may be no current cell, so the earlier index is kept.
            If dgvDisp.RowCount - 1 < 0 Then
                vCurCelId = vCurCelId
            ElseIf dgvDisp.RowCount - 1 = 0 Then
                vCurCelId = dgvDisp.CurrentCell.ColumnIndex
            Else
                vCurCelId = dgvDisp.CurrentCell.ColumnIndex
            End If

            ' Whitespace-only text counts as empty and removes the filter instead of matching
            ' every row.
            If txt_Search.Text.Trim.Length > 0 Then
                If strOpTag = "ADMIN" Then
                    If Ds_Permission.Tables(0).Rows.Count <= 0 Then
                        Exit Sub
                    End If
                    Ds_Permission.Tables(0).DefaultView.RowFilter = " Convert([" + strFieldNm + "],'System.String') Like '" + EscapeLikeValue(Replace(txt_Search.Text.Trim, "'", " ")) + "%'  "
                Else
                    If dsEnrolls.Tables(0).Rows.Count <= 0 Then
                        Exit Sub
                    End If
                    dsEnrolls.Tables(0).DefaultView.RowFilter = " Convert([" + strFieldNm + "],'System.String') Like '" + EscapeLikeValue(Replace(txt_Search.Text.Trim, "'", " ")) + "%'  "
                End If

            Else
                If strOpTag = "ADMIN" Then
                    Ds_Permission.Tables(0).DefaultView.RowFilter = ""
                Else
                    dsEnrolls.Tables(0).DefaultView.RowFilter = ""
                End If
            End If
            ' After filtering, the current cell moves to the first remaining row in the saved
            ' column; this is skipped when no rows are left.
            If dgvDisp.RowCount - 1 < 0 Then Exit Sub
            dgvDisp.CurrentCell = dgvDisp.Item(vCurCelId, 0)

        Catch ex As Exception
            ModGeneral.ShowErrorMessage(ex)
        End Try
    End Sub

    
End Class
