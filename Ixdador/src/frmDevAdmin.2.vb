' Sets up the device administration form by loading the device list and the branch list into
' custom combo boxes, and limits the form's controls for every user except ID 1. Picking a device
' filters the shared device table down to that device's row, copies its connection and status
' values into form-level fields, and then clears the filter. The device table and branch table are
' kept in form-level fields so later handlers can read them.
Partial Public Class frmDevAdmin
    Inherits System.Windows.Forms.Form

    '#####################################################################################################################
    '#############################################   SUPPORTING SUB - FUNCTION  ##########################################
    '#####################################################################################################################

    Private Sub frmDevAdmin_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

    End Sub
    Private Sub frmDevAdmin_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    ''' <summary>
    ''' The combos are filled before EnableDisable(False) runs and before the tabs are cleared, and
    ''' any exception during setup goes to ShowErrorMessage instead of stopping the form from
    ''' opening.
    ''' </summary>
    Private Sub frmDevAdmin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            lblMessage.Text = ""
            txtCompDisp.Enabled = False
            Call Fill_DeviceCombo_DataTable()
            Call EnableDisable(False)
            tcDevice.TabPages.Clear()
            AddHandler Me.Paint, AddressOf BorderPaint
            ' Each resize invalidates the form, so BorderPaint runs again and the border is
            ' redrawn to fit the new size.
            AddHandler Me.Resize, AddressOf Invalidate

            ' Only user ID 1 skips the restriction check; every other user has the form's controls
            ' limited under the "DEVADMIN" key.
            If intGlobalUserID <> 1 Then
                Dim oUserAccess As New UserAccess(intGlobalUserID, strDatatbaseType)
                oUserAccess.UserVsForm_Restriction(Me, "DEVADMIN", intGlobalUserID, strDatatbaseType)
            End If
            cboDeviceName.DropDownStyle = CustomComboBox.CustomDropDownStyle.ReadOnly
            ddl_Branch.DropDownStyle = CustomComboBox.CustomDropDownStyle.ReadOnly
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Each call replaces dsEnrolls with a new dataset that holds one empty table of six enrollment
    ''' columns.
    ''' </summary>
    Private Sub Grid_Dataset()

        dsEnrolls = New DataSet()
        Dim dtEnroll As New DataTable
        dtEnroll.Columns.Add("EMachineNumber", Type.GetType("System.Int32"))
        dtEnroll.Columns.Add("EnrollNumber", Type.GetType("System.Int32"))
        dtEnroll.Columns.Add("FingerNumber", Type.GetType("System.Int32"))
        dtEnroll.Columns.Add("Privilige", Type.GetType("System.Int32"))
        dtEnroll.Columns.Add("Password1", Type.GetType("System.Int32"))
        dtEnroll.Columns.Add("FPdata", Type.GetType("System.String"))
        dsEnrolls.Tables.Add(dtEnroll)
    End Sub

    ''' <summary>
    ''' The two Try blocks are separate, so if the device fetch fails the branch list is still
    ''' loaded.
    ''' </summary>
    Private Sub Fill_DeviceCombo_DataTable()
        Try
            Dt_Device = New DataTable()
            ' The TORMENEX object is disposed right after the fetch, and only the returned DataTable is
            ' kept.
            Using oDevice As New BCLEFM.TORMENEXDevice(G_ConString, 0, strDatatbaseType)
                Dt_Device = oDevice.GetDevice(strDatatbaseType, "BIOMETRIC").Tables("Device")
            End Using
            cboDeviceName.Items.Clear()
            cboDeviceName.LoadingType = CustomComboBox.CaricamentoCombo.PreLoaded
            ' The third column, Dev_Id, is read back as Col3 when a device is selected.
            cboDeviceName.SourceDataString = New String() {"Dev_Name", "Dev_Code", "Dev_Id"}
            cboDeviceName.SourceDataTable = Dt_Device
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try


        Try
            Dim dt_Row As DataRow
            Using oMaster As New BCLEFM.TORMENEXCommonMaster(G_ConString, "SELECT_BRANCH", strDatatbaseType, intGlobalUserID)
                Dt_Branch = oMaster.GetMaster(0, strDatatbaseType).Tables("Master_info")
            End Using
            ' An "All" row with id 0 is added before sorting, so the branch table is never empty
            ' and index 0 is always selected.
            dt_Row = Dt_Branch.NewRow()
            dt_Row("id") = 0
            dt_Row("name") = "All"
            Dt_Branch.Rows.Add(dt_Row)
            SortTable(Dt_Branch, "id")
            ddl_Branch.SelectedIndex = -1
            ddl_Branch.Items.Clear()
            ddl_Branch.LoadingType = CustomComboBox.CaricamentoCombo.PreLoaded
            ddl_Branch.SourceDataString = New String() {"name", "id"}
            ddl_Branch.SourceDataTable = Dt_Branch
            If Dt_Branch.Rows.Count > 0 Then
                ddl_Branch.SelectedIndex = 0
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub cboDeviceName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDeviceName.SelectedIndexChanged
        ' The index is -1 when there is no selection, for example while the combo is being
        ' cleared, so the handler does nothing then.
        If Me.cboDeviceName.SelectedIndex < 0 Then Exit Sub
        intDevId = CInt(cboDeviceName.SelectedItem.Col3)
        ' For example, a device ID of 7 gives the filter "Dev_id=7". Fill_DeviceRecord depends on
        ' this filter being set.
        Dt_Device.DefaultView.RowFilter = "Dev_id=" & intDevId.ToString & ""
        Call Fill_DeviceRecord()
    End Sub
    ''' <summary>
    ''' The current DefaultView filter must match at least one row, because every value is read from
    ''' row 0 of a new copy made by ToTable.
    ''' </summary>
    Private Sub Fill_DeviceRecord()
        strDevCode = Dt_Device.DefaultView.ToTable.Rows(0)("Dev_Code").ToString
        strDevSortNm = Dt_Device.DefaultView.ToTable.Rows(0)("Dev_SortName").ToString
        strDevLocation = Dt_Device.DefaultView.ToTable.Rows(0)("Dev_Location").ToString
        strDevDirection = Dt_Device.DefaultView.ToTable.Rows(0)("Dev_Direction").ToString
        strBrand = Dt_Device.DefaultView.ToTable.Rows(0)("Dev_Type").ToString
        strProduct = Dt_Device.DefaultView.ToTable.Rows(0)("Product").ToString
        strCommunication = Dt_Device.DefaultView.ToTable.Rows(0)("Dev_ConType").ToString
        strIpAddress = Dt_Device.DefaultView.ToTable.Rows(0)("Dev_Ip").ToString
        intPortNum = CInt(Dt_Device.DefaultView.ToTable.Rows(0)("Dev_PortNum"))
        intPassword = CInt(Dt_Device.DefaultView.ToTable.Rows(0)("Dev_Pwd"))
        intCommPort = CInt(Dt_Device.DefaultView.ToTable.Rows(0)("Dev_ComPort"))
        intbaudRate = CInt(Dt_Device.DefaultView.ToTable.Rows(0)("Dev_BaudRate"))
        strDevStatus = Dt_Device.DefaultView.ToTable.Rows(0)("Dev_WorkingStat").ToString
        strUniqueId = Dt_Device.DefaultView.ToTable.Rows(0)("UniqueId").ToString
        ' Clearing the filter gives back the full device list, so the next selection starts from
        ' all rows.
        Dt_Device.DefaultView.RowFilter = ""
    End Sub
End Class
