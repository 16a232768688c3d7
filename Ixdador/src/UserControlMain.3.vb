' Sets up the main list control when it loads. It picks the database type from global flags and
' uses strFrmTag to decide which filter combos, buttons and panels apply. It then fills either the
' master grid or the filter combos and applies per-user form restrictions. Main_Load drives the
' whole sequence; Fill_Master_Filter_Combo loads lookup tables into the combos, and
' intLeaveAssigned decides whether the leave process button appears. The shared flag blnLoad is
' raised while the combos are filled and lowered before the first explicit text-changed call.
Imports BCLEFM

Partial Public Class UserControlMain
    Inherits System.Windows.Forms.UserControl


    ''' <summary>
    ''' Runs once when the control loads. The order matters: the database type must be set before
    ''' any lookup, the combos must be filled before the text-changed handler runs, and restrictions
    ''' are applied after the buttons have their default states.
    ''' </summary>
    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' SQL Server and Access both take the global connection string. Any other case is
            ' treated as Oracle, which sets blnValidLic and leaves strConstring as it was.
            If blnSqlServer = True Then
                strConstring = G_ConString
                strDbtype = "SQL"
            ElseIf blnAccess = True Then
                strConstring = G_ConString
                strDbtype = "ACCESS"
            Else
                blnValidLic = True
                strDbtype = "ORACLE"
            End If
            blnLoad = True
            blnHome = True
            Me.BackColor = Color.Transparent
            ' Every filter label and combo starts hidden. Fill_Master_Filter_Combo shows them
            ' again only for the employee, leave and on-duty screens.
            lbl_Location.Visible = False
            ddl_Location.Visible = False
            lbl_Department.Visible = False
            ddl_Department.Visible = False
            lbl_Company.Visible = False
            ddl_Company.Visible = False
            lbl_Group.Visible = False
            ddl_EmpGroup.Visible = False
            Me.Dock = DockStyle.Fill
            ' These three screens skip the direct grid fill and use the filter combos instead;
            ' every other tag fills the grid here.
            If (strFrmTag.ToUpper <> "EMPMST") And (strFrmTag.ToUpper <> "LEAVE_ENTRY") And (strFrmTag.ToUpper <> "ONDUTY_ENTRY") Then
                Fill_MasterGrid()
            End If

            ' The leave screen packs the filters into one row to make room for the leave group
            ' combo. For example, the location combo at x=228 with width 100 ends at 328, just
            ' before the department label at 332, and the group combo ends at 650, before the
            ' leave group label at 655.
            If (strFrmTag.ToUpper = "LEAVE_ENTRY") Then
                ddl_Company.Size = New System.Drawing.Size(100, 21)
                lbl_Location.Location = New System.Drawing.Point(172, 3)
                ddl_Location.Location = New System.Drawing.Point(228, 3)
                ddl_Location.Size = New System.Drawing.Size(100, 21)
                lbl_Department.Location = New System.Drawing.Point(332, 3)
                ddl_Department.Location = New System.Drawing.Point(407, 3)
                ddl_Department.Size = New System.Drawing.Size(100, 21)
                lbl_Group.Location = New System.Drawing.Point(510, 3)
                ddl_EmpGroup.Location = New System.Drawing.Point(550, 3)
                ddl_EmpGroup.Size = New System.Drawing.Size(100, 21)
                lbl_LeaveGroup.Visible = True
                ddl_LeaveGroup.Visible = True
                lbl_LeaveGroup.Location = New System.Drawing.Point(655, 3)
                lbl_LeaveGroup.Text = "Leave Grp"
                ddl_LeaveGroup.Location = New System.Drawing.Point(720, 3)
                ddl_LeaveGroup.Size = New System.Drawing.Size(85, 21)
                ' The leave process button is shown only when intLeaveAssigned returns a value
                ' above zero. If that lookup fails, it returns 0 and the button stays hidden.
                If intLeaveAssigned() > 0 Then
                    btn_LeaveProcess.Visible = True
                End If
            End If

            Call Fill_Master_Filter_Combo()
            btn_New.BackColor = Color.Transparent
            ' blnLoad is cleared before the text-changed handler is called directly, so that call
            ' runs with the flag off even though no user changed anything.
            blnLoad = False
            Call ddl_Master_1_TextChanged(sender, e)
            DgvMain.Focus()
            If strFrmTag.ToUpper = "EMPMST" Then
                strHeaderNm = "Employee Information"
            End If
            If strFrmTag.ToUpper = "DEVICE" Then
                strHeaderNm = "Device Information"
                chk_AllDev.Visible = True
            ElseIf strFrmTag.ToUpper = "USERACCESS" Then
                btn_Delete.Enabled = False
                chk_AllDev.Visible = False
            ElseIf strFrmTag.ToUpper = "EMP_TEMPLATE" Or strFrmTag.ToUpper = "STU_TEMPLATE" Then
                btn_New.Enabled = False
                btn_Delete.Enabled = False
                chk_AllDev.Visible = False
            Else
                chk_AllDev.Visible = False
            End If
            ' RowCount is converted implicitly to text for the total label, so it reflects
            ' whatever the grid holds at this point, including rows added by Fill_MasterGrid.
            lbl_TotalRecord.Text = DgvMain.RowCount
            lbl_TotalRecord.Refresh()

            If strFrmTag.ToUpper = "CLASS_MST" Then
                ' The class and session screens shift the four buttons to the same positions, 82
                ' pixels apart. They widen the View button to 120 and give it a screen-specific
                ' caption.
                btn_New.Location = New System.Drawing.Point(312, 0)
                btn_Modify.Location = New System.Drawing.Point(394, 0)
                btn_Delete.Location = New System.Drawing.Point(476, 0)
                btn_View.Location = New System.Drawing.Point(558, 0)
                btn_View.Size = New Size(120, 30)
                btn_View.Text = "&Assign Section"
            ElseIf strFrmTag.ToUpper = "SESSION_MST" Then
                btn_New.Location = New System.Drawing.Point(312, 0)
                btn_Modify.Location = New System.Drawing.Point(394, 0)
                btn_Delete.Location = New System.Drawing.Point(476, 0)
                btn_View.Location = New System.Drawing.Point(558, 0)
                btn_View.Size = New Size(120, 30)
                btn_View.Text = "&Assign Class"
            End If

            ' DropDownList style is set after all combos have been filled, so the user can only
            ' pick existing entries and cannot type free text.
            ddl_Company.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_Location.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_Department.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_EmpGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_Show.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_LeaveGroup.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            DgvMain.Focus()

            ' Every user except ID 1 has form restrictions applied to this control. This step
            ' comes after the button setup above, so restrictions override the defaults set for
            ' each screen.
            If intGlobalUserID <> 1 Then
                Dim objUserAccess As New UserAccess(intGlobalUserID, strDbtype)
                objUserAccess.UserVsForm_Restriction(Me, strFrmTag, intGlobalUserID, strDbtype)
            End If

            ' For devices, the device panel takes the search panel's exact position, so the two
            ' panels swap in place and only one is visible.
            If strFrmTag.ToUpper = "DEVICE" Then
                pnlSearch.Visible = False
                pnlDev.BorderStyle = BorderStyle.FixedSingle
                pnlDev.Visible = True
                pnlDev.Location = New System.Drawing.Point(pnlSearch.Location.X, pnlSearch.Location.Y)
            Else
                pnlSearch.Visible = True
                pnlDev.Visible = False
            End If

            ' The company label text depends on the application type. For any value other than 1,
            ' 2 or 3, the label keeps its designer text.
            If intGlobalAppType = 1 Then
                lbl_Company.Text = "School"
            ElseIf intGlobalAppType = 2 Then
                lbl_Company.Text = "College"
            ElseIf intGlobalAppType = 3 Then
                lbl_Company.Text = "Institute"
            End If

        Catch ex As Exception
            df.Close()
            df.Dispose()
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a common master for ISLEAVEASSIGN and returns its GetMaxMasterID value. On an
    ''' exception it shows the message, and the function result keeps its default of 0.
    ''' </summary>
    Public Function intLeaveAssigned() As Integer
        Using Tormenex As New TORMENEXCommonMaster(G_ConString, "ISLEAVEASSIGN", strDbtype, 1)
            Try
                intLeaveAssigned = Tormenex.GetMaxMasterID(strDbtype)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString)
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Fills the filter combos that match strFrmTag. blnLoad is held True for the whole fill and
    ''' reset at the end; if an exception is thrown first, the reset is skipped, because the catch
    ''' only shows the error.
    ''' </summary>
    Private Sub Fill_Master_Filter_Combo()
        Try
            Dim Tormenex_1, Tormenex_2 As TORMENEXCommonMaster
            Dim dr1, dr2 As DataRow
            Dim dr3 As DataRow
            Dim dr5 As DataRow
            blnLoad = True
            If strFrmTag.ToUpper = "EMPMST" Or strFrmTag.ToUpper = "LEAVE_ENTRY" Or strFrmTag.ToUpper = "ONDUTY_ENTRY" Then
                lbl_Location.Visible = True
                ddl_Location.Visible = True
                lbl_Department.Visible = True
                ddl_Department.Visible = True

                lbl_Company.Visible = True
                ddl_Company.Visible = True
                lbl_Group.Visible = True
                ddl_EmpGroup.Visible = True

                ' Each lookup table gets an extra row with id 0 named All. Sorting by id then
                ' places it ahead of any positive ids, so index 0 selects All.
                Dt_Comapny = New DataTable
                Using objSchool As New TORMENEXCommonMaster(G_ConString, "SCHOOL", strDbtype, intGlobalUserID)
                    Dt_Comapny = objSchool.GetMaster(0, strDbtype).Tables("Master_info")
                End Using
                dr5 = Dt_Comapny.NewRow
                dr5("id") = 0
                dr5("school_nm") = "All"
                Dt_Comapny.Rows.Add(dr5)
                SortTable(Dt_Comapny, "id")
                ' Each combo's selection is reset and its items cleared before a new source table
                ' is bound, so reloading does not keep stale entries.
                ddl_Company.SelectedIndex = -1
                ddl_Company.Items.Clear()
                ddl_Company.LoadingType = CustomComboBox.CaricamentoCombo.DatiDaDataTable
                ddl_Company.SourceDataString = New String(1) {"school_nm", "id"}
                ddl_Company.SourceDataTable = Dt_Comapny
                If ddl_Company.Items.Count > 0 Then
                    ddl_Company.SelectedIndex = 0
                End If

                Dt_Master_1 = New DataTable
                Tormenex_1 = New TORMENEXCommonMaster(G_ConString, "BRANCH", strDbtype, intGlobalUserID)
                Try

                    'Fill Master_1
                    Dt_Master_1 = Tormenex_1.GetMaster(0, strDbtype).Tables("Master_info")
                Finally
                    ' Disposal sits in Finally so the master object is released even when
                    ' GetMaster throws. The exception still reaches the outer catch.
                    Tormenex_1.Dispose()
                End Try

                dr1 = Dt_Master_1.NewRow
                dr1("id") = 0
                dr1("name") = "All"
                Dt_Master_1.Rows.Add(dr1)
                SortTable(Dt_Master_1, "id")
                ddl_Location.SelectedIndex = -1
                ddl_Location.Items.Clear()
                ddl_Location.LoadingType = CustomComboBox.CaricamentoCombo.DatiDaDataTable
                ddl_Location.SourceDataString = New String(1) {"name", "id"}
                ddl_Location.SourceDataTable = Dt_Master_1
                ' Location gets a default selection only when it holds more than one item, meaning
                ' at least one branch besides All. The other combos only need one item.
                If ddl_Location.Items.Count > 1 Then
                    ddl_Location.SelectedIndex = 0
                End If

                'Fill DepartMent
                Dt_Master_2 = New DataTable
                Tormenex_2 = New TORMENEXCommonMaster(G_ConString, "DEPARTMENT", strDbtype, intGlobalUserID)
                Try

                    'Fill Master_2
                    Dt_Master_2 = Tormenex_2.GetMaster(0, strDbtype).Tables("Master_info")
                Finally
                    Tormenex_2.Dispose()
                End Try

                dr2 = Dt_Master_2.NewRow
                dr2("id") = 0
                dr2("name") = "All"
                Dt_Master_2.Rows.Add(dr2)
                SortTable(Dt_Master_2, "id")
                ddl_Department.SelectedIndex = -1
                ddl_Department.Items.Clear()
                ddl_Department.LoadingType = CustomComboBox.CaricamentoCombo.DatiDaDataTable
                ' Department binds only the name column, unlike the other combos, which also bind
                ' id.
                ddl_Department.SourceDataString = New String() {"name"}
                ddl_Department.SourceDataTable = Dt_Master_2
                If ddl_Department.Items.Count > 0 Then
                    ddl_Department.SelectedIndex = 0
                End If


                'fill EmpGroup
                Dt_EmpGroup = New DataTable
                Dim Tormenex_3 As New TORMENEXCommonMaster(G_ConString, "EMPCATEGORY_COMBO", strDbtype, intGlobalUserID)
                Try

                    Dt_EmpGroup = Tormenex_3.GetMaster(0, strDbtype).Tables("Master_info")
                Finally
                    Tormenex_3.Dispose()
                End Try

                dr3 = Dt_EmpGroup.NewRow
                dr3("id") = 0
                dr3("name") = "All"
                Dt_EmpGroup.Rows.Add(dr3)
                SortTable(Dt_EmpGroup, "id")
                ddl_EmpGroup.SelectedIndex = -1
                ddl_EmpGroup.Items.Clear()
                ddl_EmpGroup.LoadingType = CustomComboBox.CaricamentoCombo.DatiDaDataTable
                ddl_EmpGroup.SourceDataString = New String(1) {"name", "id"}
                ddl_EmpGroup.SourceDataTable = Dt_EmpGroup
                If ddl_EmpGroup.Items.Count > 0 Then
                    ddl_EmpGroup.SelectedIndex = 0
                End If

                ' Designations are loaded into Dt_Designation for these screens but are not bound
                ' to any combo in this method.
                Dim Tormenex_4 As New TORMENEXCommonMaster(G_ConString, "DESIGNATION", strDbtype, intGlobalUserID)
                Try

                    Dt_Designation = Tormenex_4.GetMaster(0, strDbtype).Tables("Master_info")

                Finally
                    Tormenex_4.Dispose()
                End Try

            ElseIf strFrmTag.ToUpper = "HOLIDAYGROUP" Then
                ' The holiday group screen binds holiday years to ddl_Show with no All row, so
                ' index 0 is the first year returned.
                Dim Tormenex_Holiday As New TORMENEXCommonMaster(G_ConString, "HOLIDAY_YEAR", strDbtype, 1)
                Try
                    Dt_HolidayYear = Tormenex_Holiday.GetMaster(0, strDbtype).Tables("Master_info")
                Finally
                    Tormenex_Holiday.Dispose()
                End Try

                ddl_Show.SelectedIndex = -1
                ddl_Show.Items.Clear()
                ddl_Show.LoadingType = CustomComboBox.CaricamentoCombo.DatiDaDataTable
                ddl_Show.SourceDataString = New String(0) {"holiday_year"}
                ddl_Show.SourceDataTable = Dt_HolidayYear
                If ddl_Show.Items.Count > 0 Then
                    ddl_Show.SelectedIndex = 0
                End If
            End If

            'fill Leave Group
            If strFrmTag.ToUpper = "LEAVE_ENTRY" Then
                Dim Tormenex_5 As New TORMENEXCommonMaster(G_ConString, "SELECT_LEAVEGROUP", strDbtype, intGlobalUserID)
                Try
                    Dt_LeaveGroup = Tormenex_5.GetMaster(0, strDbtype).Tables("Master_info")
                Finally
                    Tormenex_5.Dispose()
                End Try
                SortTable(Dt_LeaveGroup, "id")
                ddl_LeaveGroup.SelectedIndex = -1
                ddl_LeaveGroup.Items.Clear()
                ddl_LeaveGroup.LoadingType = CustomComboBox.CaricamentoCombo.DatiDaDataTable
                ddl_LeaveGroup.SourceDataString = New String(2) {"group_name", "start_month", "id"}
                ddl_LeaveGroup.SourceDataTable = Dt_LeaveGroup
                If ddl_LeaveGroup.Items.Count > 0 Then
                    ddl_LeaveGroup.SelectedIndex = 0
                End If
            End If

            blnLoad = False

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

End Class
