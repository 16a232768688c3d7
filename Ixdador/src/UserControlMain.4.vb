Imports System.Data
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.Runtime.InteropServices.Marshal
Imports BCLEFM
Imports BCLEFM.TORMENEXCommonMaster
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Math
Imports System.ServiceProcess
Imports System.Xml


Partial Public Class UserControlMain
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Builds DgvMain for the screen named by strFrmTag. Each tag branch binds the data, creates
    ''' its columns and sets strHeaderNm. DEVICE, CONTROLLER, LEAVE_ENTRY and USER skip the common
    ''' master path and load from their own sources further down. Every path that reaches the end
    ''' gets the same header styling and record count.
    ''' </summary>
    Private Sub Fill_MasterGrid()
        Try
            ' Stays True while the grid and combos are rebuilt and is cleared at the end.
            ' HOLIDAYMST is the only branch that clears it early, just before it picks the first
            ' year.
            blnLoad = True
            ' The search box is emptied before any data is fetched, so a term typed on the
            ' previous screen is not left in the box once the grid shows a different table. This
            ' also happens on the LEAVE_ENTRY path when it leaves early for lack of a leave group.
            txt_Search.Clear()
            ' These four tags are excluded here because each has its own block below. Any other
            ' tag goes through TORMENEXCommonMaster.GetMaster, even if no ElseIf below matches it.
            If strFrmTag.ToUpper() <> "DEVICE" And strFrmTag.ToUpper() <> "LEAVE_ENTRY" And strFrmTag.ToUpper() <> "USER" And strFrmTag.ToUpper() <> "CONTROLLER" Then
                ' This is the default header. Branches that never set strHeaderNm, such as
                ' EMP_TEMPLATE, STU_TEMPLATE and REPORTTEMPLATE, keep this value.
                strHeaderNm = "Device Details"
                ' The Using block disposes the master object when the block ends, whether the
                ' inner Try finishes normally or its Catch handles an error. The tag passed in is
                ' the same strFrmTag that picks the branch below, so the columns each branch
                ' builds belong to the data fetched for that same tag.
                Using Master As New TORMENEXCommonMaster(G_ConString, strFrmTag, strDbtype, intGlobalUserID)
                    ' Errors raised between here and the matching Catch are shown in a MessageBox,
                    ' and the method then still applies the common styling and sets blnLoad back
                    ' to False.
                    Try
                        ' Every tag comparison in this method upper-cases strFrmTag first, so a
                        ' tag in any letter case picks the same branch. The COUNTRY, STATE and
                        ' CITY headers use strFrmTag directly and so keep the casing the tag was
                        ' passed with.
                        If strFrmTag.ToUpper() = "EMPMST" Then
                            ' For EMPMST the id sent to GetMaster is taken from
                            ' intMaster_Filter1_Id, and intMaster_Id keeps that value afterwards.
                            intMaster_Id = intMaster_Filter1_Id
                        End If
                        ' The whole dataset is replaced, so tables from the previous screen are no
                        ' longer reachable through objMasterDataSet. If the returned dataset has
                        ' no table named Master_info, the Tables lookup returns Nothing and the
                        ' grid is left unbound. The first later use of that table, such as the
                        ' Copy into Dt_Record, then throws into the inner Catch.
                        objMasterDataSet = Master.GetMaster(intMaster_Id, strDbtype)
                        ' Unbinding first detaches the previous screen's table before the new one
                        ' is attached.
                        DgvMain.DataSource = Nothing
                        ' At this point every common master screen is bound to the fetched table
                        ' itself. EMPMST, ONDUTY_ENTRY and HOLIDAYMST rebind further down. Every
                        ' other branch only adds columns to this binding.
                        DgvMain.DataSource = objMasterDataSet.Tables("Master_info")
                        ' The same dd/MM/yyyy grid date format is set for every data source in
                        ' this method, so dates shown through this setting read day first, then
                        ' month, then the four-digit year.
                        DgvMain.GridDateFormat = "dd/MM/yyyy"
                        ' EMPMST and ONDUTY_ENTRY both show the same Working, Left, All status
                        ' combo and both bind the grid to a copy of the fetched table. They differ
                        ' in their column names and in whether deleting is turned off.
                        If strFrmTag.ToUpper = "EMPMST" Then
                            ' This method only ever sets the status label and combo to visible.
                            ' None of its branches sets them back to hidden.
                            ddl_EmpStatus.Visible = True
                            lbl_EmpStatus.Visible = True

                            ' Item order is Working, Left, All. Index 0 (Working) is selected
                            ' after loading.
                            Dim Status(2) As MTGCComboBoxItem
                            ' Each item is built from a display text followed by three empty
                            ' strings. An item's position in this array becomes its SelectedIndex
                            ' in the combo.
                            Status(0) = New MTGCComboBoxItem("Working", "", "", "")
                            Status(1) = New MTGCComboBoxItem("Left", "", "", "")
                            Status(2) = New MTGCComboBoxItem("All", "", "", "")
                            ' The selection is cleared before the items are removed, so no index
                            ' points into a list that is being rebuilt.
                            ddl_EmpStatus.SelectedIndex = -1
                            ' Clearing first means a repeated call to this method does not stack a
                            ' second set of three items onto the first.
                            ddl_EmpStatus.Items.Clear()
                            ' The items are supplied by hand through AddRange below. This is
                            ' unlike ddl_Show for HOLIDAYMST, which is filled from a data table.
                            ddl_EmpStatus.LoadingType = CustomComboBox.CaricamentoCombo.DatiPassatiDallUtente
                            ' AddRange appends the items in array order, so right after this line
                            ' the combo holds exactly the three items of Status.
                            ddl_EmpStatus.Items.AddRange(Status)
                            If ddl_EmpStatus.Items.Count > 0 Then
                                ddl_EmpStatus.SelectedIndex = 0
                            End If
                            ddl_EmpStatus.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList


                            Dt_FilterEmployee = New DataTable
                            Dt_FilterEmployeeA = New DataTable
                            ' The employee list works on a copy, so filtering does not touch
                            ' objMasterDataSet. After the next line both Dt_FilterEmployee and
                            ' Dt_FilterEmployeeA refer to this same copied table.
                            Dt_FilterEmployeeA = objMasterDataSet.Tables("Master_info").Copy()
                            ' After this assignment both fields name one table. A row removed or
                            ' changed through either field is seen through the other as well.
                            Dt_FilterEmployee = Dt_FilterEmployeeA


                            DgvMain.DataSource = Nothing
                            ' The grid is rebound from Master_info to the copy, so later filtering
                            ' acts on the copy.
                            DgvMain.DataSource = Dt_FilterEmployee

                            strHeaderNm = "Employee Information"

                            ' EMPMST is the only branch that sets AutoGenerateColumns. It sets it
                            ' to False before its columns are created. The other branches leave
                            ' the property as it was.
                            DgvMain.AutoGenerateColumns = False

                            ' The first argument is the column name that later lookups such as
                            ' DgvMain.Columns("...") use. Names containing spaces must be kept
                            ' exactly as written.
                            DgvMain.CreateTextBox("Employee Code", "Employee Code", 120, True, True)
                            DgvMain.CreateTextBox("Card No", "Card No", 110, True, True)

                            DgvMain.CreateTextBox("Employee Name", "Name", 200, True, True)
                            DgvMain.CreateTextBox("Father Name", "Father's Name", 200, True, True)

                            DgvMain.CreateTextBox("Branch", "Branch/Location", 150, True, True)
                            DgvMain.CreateTextBox("Department", "Department", 150, True, True)
                            DgvMain.CreateTextBox("Designation", "Designation", 150, True, True)
                            ' On this screen the Category column is headed Group. ONDUTY_ENTRY and
                            ' LEAVE_ENTRY use the lower-case name category with the header Emp.
                            ' Group. Code that looks this column up by name must use the name of
                            ' the screen in use.
                            DgvMain.CreateTextBox("Category", "Group", 120, True, True)
                            DgvMain.CreateTextBox("Birth Date", "Birth Date", 110, True, True)
                            DgvMain.CreateTextBox("Joining Date", "Joining Date", 110, True, True)
                            ' The gender column is named EMP Gender here but Gender on
                            ' ONDUTY_ENTRY and LEAVE_ENTRY, so the same lookup-by-name caution
                            ' applies.
                            DgvMain.CreateTextBox("EMP Gender", "Gender", 50, True, True)
                            DgvMain.CreateTextBox("Employment Type", "Employment Type", 120, True, True)
                            ' Left Date gets width 0 on this screen, while the on-duty and
                            ' leave-entry lists create it with width 90.
                            DgvMain.CreateTextBox("Left Date", "Left Date", 0, True, False)
                            DgvMain.CreateCheckBox("is_active", "Is Active ?", 100, True, False, False, False)
                            ' On this screen comp_id and employee_id are created as checkbox
                            ' columns of width 0. ONDUTY_ENTRY and LEAVE_ENTRY create the same
                            ' fields as text columns named comp_id and Employee_id, with a capital
                            ' E.
                            DgvMain.CreateCheckBox("comp_id", "comp_id", 0, False, False, False, False)
                            DgvMain.CreateCheckBox("employee_id", "employee_id", 0, False, False, False, False)
                            ' row_num is 50 wide here, while ONDUTY_ENTRY and LEAVE_ENTRY create
                            ' it with width 0.
                            DgvMain.CreateTextBox("row_num", "row_num", 50, False, False)

                        ElseIf strFrmTag.ToUpper = "DEPARTMENT" Or strFrmTag.ToUpper = "DESIGNATION" Or strFrmTag.ToUpper = "GRADE" Or strFrmTag.ToUpper = "QUALIFICATION" Or strFrmTag.ToUpper = "BLOODGROUP" Or strFrmTag.ToUpper = "RELIGION" Or strFrmTag.ToUpper = "NATIONALITY" Or strFrmTag.ToUpper = "SOCIALSTATUS" Or strFrmTag.ToUpper = "LEAVETYPE" Or strFrmTag.ToUpper = "LEAVE_APPROVAL" Or strFrmTag.ToUpper = "REPORTGROUPMASTER" Or strFrmTag.ToUpper = "OCCUPATION" Then

                            ' Tags whose names join two words get a fixed header text. Every other
                            ' tag in the group falls through to the proper-case rule in Case Else.
                            Select Case strFrmTag.ToUpper()
                                Case "BLOODGROUP"
                                    strHeaderNm = "Blood Group"
                                Case "SOCIALSTATUS"
                                    strHeaderNm = "Social Status"
                                Case "LEAVETYPE"
                                    strHeaderNm = "Leave Type"
                                Case "LEAVE_APPROVAL"
                                    strHeaderNm = "Leave Approver"
                                Case "USERACCESS"
                                    strHeaderNm = "Role Name"
                                Case "REPORTGROUPMASTER"
                                    strHeaderNm = "Report Group"
                                Case "OCCUPATION"
                                    strHeaderNm = "Occupation"
                                Case Else
                                    ' Proper-case conversion makes the header independent of the
                                    ' tag's casing. For example, "DEPARTMENT" or "department" both
                                    ' give "Department Name".
                                    strHeaderNm = StrConv(strFrmTag, vbProperCase).ToString() + " Name"
                            End Select

                            ' The name column takes the screen header as its own header text. For
                            ' LEAVETYPE it reads Leave Type, and for GRADE the Case Else rule
                            ' gives Grade Name.
                            DgvMain.CreateTextBox("name", strHeaderNm, 100, True, True)
                            ' Each screen in this group carries its id as a width-0 column,
                            ' created right after name.
                            DgvMain.CreateTextBox("id", "ID", 0, True, False)
                            If strFrmTag.ToUpper = "LEAVETYPE" Then
                                ' Only LEAVETYPE shows the display name. The other tags in this
                                ' group create the column with width 0.
                                DgvMain.CreateTextBox("disp_name", "Display Name", 150, True, True)
                            Else
                                DgvMain.CreateTextBox("disp_name", "Display Name", 0, True, False)
                            End If

                            ' Remarks gets a fixed width of 500. The Fill set on name below lets
                            ' name take whatever width the grid has left over.
                            DgvMain.CreateTextBox("remarks", "Remarks", 500, True, True)

                            ' These two columns are created for every screen in this group, not
                            ' only for LEAVETYPE.
                            DgvMain.CreateTextBox("without_pay", "without_pay", 0, True, False)
                            DgvMain.CreateTextBox("is_maternity", "is_maternity", 0, True, False)
                            ' The lookup is by the first argument given to CreateTextBox. Renaming
                            ' "name" at 109 makes this line throw, and the Catch at 608 reports
                            ' it.
                            DgvMain.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                        ElseIf strFrmTag.ToUpper() = "ROLE" Then
                            ' ROLE builds its header the same way as the default case of the group
                            ' above, so the tag ROLE gives Role Name. It has no without_pay or
                            ' is_maternity columns and adds two link columns instead.
                            strHeaderNm = StrConv(strFrmTag, vbProperCase).ToString() + " Name"
                            DgvMain.CreateTextBox("name", strHeaderNm, 100, True, True)
                            DgvMain.CreateTextBox("id", "ID", 0, True, False)
                            DgvMain.CreateTextBox("disp_name", "Display Name", 0, True, False)
                            DgvMain.CreateTextBox("remarks", "Remarks", 500, True, True)
                            ' The two link columns are added after the data columns. Their names,
                            ' assign and view_rights, are the keys for finding them in
                            ' DgvMain.Columns.
                            DgvMain.CreateLinkButton("assign", "Assign", "Assign Rights", 100, False, True, 3)
                            DgvMain.CreateLinkButton("view_rights", "View", "View Rights", 100, False, True, 3)
                            DgvMain.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                        ElseIf strFrmTag.ToUpper() = "BRANCH" Then
                            ' BRANCH sets no per-column Fill, so its columns keep the widths
                            ' passed here unless a grid-wide Fill is already in effect on DgvMain.
                            strHeaderNm = "Branch Details"

                            DgvMain.CreateTextBox("id", "ID", 0, True, False)
                            ' Name, phones, email, address and remarks are the columns created
                            ' with a non-zero width. The separate address parts, location ids and
                            ' numbering settings that follow are all created at width 0.
                            DgvMain.CreateTextBox("name", "Name", 150, True, True)
                            DgvMain.CreateTextBox("branch_phoneno", "Phone No", 120, True, True)
                            DgvMain.CreateTextBox("branch_mobileno", "Mobile No", 120, True, True)
                            DgvMain.CreateTextBox("branch_email", "Email", 150, True, True)
                            DgvMain.CreateTextBox("address", "Address", 400, True, True)
                            DgvMain.CreateTextBox("addressL1", "addressL1", 0, True, False)
                            DgvMain.CreateTextBox("addressL2", "addressL2", 0, True, False)
                            DgvMain.CreateTextBox("country_id", "country_id", 0, True, False)
                            DgvMain.CreateTextBox("state_id", "state_id", 0, True, False)
                            DgvMain.CreateTextBox("city_id", "city_id", 0, True, False)
                            DgvMain.CreateTextBox("pin_code", "pin_code", 0, True, False)
                            DgvMain.CreateTextBox("remarks", "Remarks", 150, True, True)
                            DgvMain.CreateTextBox("auto_series", "auto_series", 0, True, False)
                            DgvMain.CreateTextBox("prefix", "prefix", 0, True, False)
                            DgvMain.CreateTextBox("suffix", "suffix", 0, True, False)
                            DgvMain.CreateTextBox("start_no", "start_no", 0, True, False)
                            DgvMain.CreateTextBox("numeric_width", "numeric_width", 0, True, False)
                            DgvMain.CreateTextBox("pad_char", "pad_char", 0, True, False)
                            DgvMain.CreateTextBox("card_length", "card_length", 0, True, False)

                        ElseIf strFrmTag.ToUpper() = "COUNTRY" Or strFrmTag.ToUpper() = "STATE" Or strFrmTag.ToUpper() = "CITY" Then
                            ' The three tags share one ElseIf only to group them. Each inner
                            ' branch builds its own columns, and only COUNTRY and STATE set Fill
                            ' on remarks.
                            If strFrmTag.ToUpper() = "COUNTRY" Then
                                ' The tag is used as it was passed. A tag of "Country" gives
                                ' "Country Details", while "COUNTRY" gives "COUNTRY Details".
                                strHeaderNm = strFrmTag + " Details"
                                DgvMain.CreateTextBox("id", "ID", 0, True, False)
                                ' Each level names its own column name, and STATE and CITY also
                                ' carry the names of the levels above them. That is why the CITY
                                ' list has both a state and a country column.
                                DgvMain.CreateTextBox("name", "Country Name", 200, True, True)
                                DgvMain.CreateTextBox("remarks", "Remarks", 500, True, True)
                                DgvMain.Columns("remarks").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                            ElseIf strFrmTag.ToUpper() = "STATE" Then
                                strHeaderNm = strFrmTag + " Details"
                                DgvMain.CreateTextBox("id", "ID", 0, True, False)
                                DgvMain.CreateTextBox("name", "State Name", 200, True, True)
                                DgvMain.CreateTextBox("country", "Country Name", 200, True, True)
                                DgvMain.CreateTextBox("remarks", "Remarks", 400, True, True)
                                DgvMain.Columns("remarks").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                            ElseIf strFrmTag.ToUpper() = "CITY" Then
                                strHeaderNm = strFrmTag + " Details"
                                DgvMain.CreateTextBox("id", "ID", 0, True, False)
                                DgvMain.CreateTextBox("name", "City Name", 150, True, True)
                                DgvMain.CreateTextBox("pin_code", "Pin Code", 100, True, True)
                                DgvMain.CreateTextBox("std_code", "STD Code", 100, True, True)
                                DgvMain.CreateTextBox("state", "State Name", 150, True, True)
                                DgvMain.CreateTextBox("country", "Country Name", 150, True, True)
                                ' CITY sets no Fill column, unlike COUNTRY and STATE, so its
                                ' remarks column keeps the width of 300 passed here.
                                DgvMain.CreateTextBox("remarks", "Remarks", 300, True, True)
                            End If
                        ElseIf strFrmTag.ToUpper() = "SHIFTMASTER" Then
                            ' SHIFTMASTER mixes text columns with time pickers. halfday_end and
                            ' the grace and half-day fields after it are created with False as the
                            ' fifth argument, as most width-0 fields in this method are.
                            strHeaderNm = "Shift Details"
                            DgvMain.CreateTextBox("id", "ID", 0, True, False)
                            DgvMain.CreateTextBox("name", "Name", 100, True, True)
                            DgvMain.CreateTextBox("disp_name", "Short Name", 100, True, True)
                            ' HH:mm shows only the time of day of the shift start and end.
                            DgvMain.CreateDatePicker("shift_start", "Start Time", 100, True, True, "HH:mm")
                            DgvMain.CreateDatePicker("shift_end", "End Time", 100, True, True, "HH:mm")
                            DgvMain.CreateTextBox("shift_minute", "Total Minute", 100, True, True)
                            DgvMain.CreateTextBox("expected_minute", "expected_minute", 0, True, False)
                            DgvMain.CreateTextBox("totalbreak_no", "Total Break", 100, True, True)
                            DgvMain.CreateTextBox("apply_month", "apply_mont", 100, True, False)
                            DgvMain.CreateTextBox("shift_status", "Shift Status", 90, True, True)

                            ' halfday_end uses the same HH:mm pattern as the start and end
                            ' pickers, so it also shows only the time of day.
                            DgvMain.CreateDatePicker("halfday_end", "halfday_end", 100, True, False, "HH:mm")
                            DgvMain.CreateTextBox("halfday_minwork", "halfday_minwork", 0, True, False)
                            DgvMain.CreateTextBox("grace_before", "grace_before", 0, True, False)
                            DgvMain.CreateTextBox("grace_after", "grace_after", 0, True, False)

                            DgvMain.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                        ElseIf strFrmTag.ToUpper() = "SHIFTGROUP" Then

                            ' SHIFTGROUP creates name before id, the reverse of most branches. The
                            ' columns are added in the order of these calls.
                            strHeaderNm = "Shift Group Details"
                            DgvMain.CreateTextBox("name", "Group Name", 120, True, True)
                            DgvMain.CreateTextBox("id", "ID", 0, True, False)
                            DgvMain.CreateTextBox("disp_name", "Short Name", 300, True, True)

                            ' MMM/yyyy shows only the month and year.
                            DgvMain.CreateDatePicker("applicable_month", "Applicable Month", 300, True, True, "MMM/yyyy")
                            DgvMain.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                        ElseIf strFrmTag.ToUpper() = "ROSTERMASTER" Then
                            ' ROSTERMASTER sets no Fill column, so each column keeps the width
                            ' passed to it here.
                            strHeaderNm = "Roster Details"

                            DgvMain.CreateTextBox("id", "ID", 0, True, False)
                            DgvMain.CreateTextBox("name", "Roster Name", 130, True, True)
                            DgvMain.CreateTextBox("id", "ID", 0, True, False)
                            DgvMain.CreateTextBox("category_name", "Employee Group", 130, True, True)
                            DgvMain.CreateTextBox("shift_grp_name", "Shift Group Name", 130, True, True)
                            DgvMain.CreateTextBox("pattern_type", "Shift Pattern Type", 130, True, True)
                            ' The start and end dates use date pickers with the same dd/MM/yyyy
                            ' pattern as the grid date format set after binding.
                            DgvMain.CreateDatePicker("start_date", "Start Date", 110, True, True, "dd/MM/yyyy")
                            DgvMain.CreateDatePicker("end_date", "End Date", 110, True, True, "dd/MM/yyyy")
                            DgvMain.CreateTextBox("applicable_date", "applicable_date", 0, False, False)
                            DgvMain.CreateTextBox("first_weekly_off", "First Weekly Off", 130, True, True)
                            DgvMain.CreateTextBox("second_weekly_off", "Second Weekly Off", 130, True, True)
                            ' The field on_days is headed Second Weekly No, so the header and the
                            ' field name differ. Lookups by name use on_days.
                            DgvMain.CreateTextBox("on_days", "Second Weekly No", 130, True, True)
                            DgvMain.CreateTextBox("days_status", "Day Status", 130, True, True)
                        ElseIf strFrmTag.ToUpper() = "LEAVEGROUP" Then
                            ' Fill goes to group_name because this screen creates no column called
                            ' name. Asking Columns for name here would return Nothing.
                            strHeaderNm = "Leave Group Details"

                            DgvMain.CreateTextBox("id", "ID", 0, True, False)
                            DgvMain.CreateTextBox("group_name", "Group Name", 100, True, True)
                            ' Applicable From shows month and year, while Year Start below shows
                            ' only the month name.
                            DgvMain.CreateDatePicker("start_month", "Applicable From", 120, True, True, "MMM/yyyy")

                            ' MMMM shows only the month name, so the year of the year start is not
                            ' displayed.
                            DgvMain.CreateDatePicker("year_start_month", "Year Start", 110, True, True, "MMMM")

                            DgvMain.CreateTextBox("remarks", "Remarks", 500, True, True)
                            DgvMain.Columns("group_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                        ElseIf strFrmTag.ToUpper() = "HOLIDAYMST" Then
                            strHeaderNm = "Holiday Details"
                            Lbl_Show.Visible = True
                            ' The holiday screens use fixed positions for the label and combo.
                            ' HOLIDAYGROUP repeats the same coordinates.
                            Lbl_Show.Location = New System.Drawing.Point(370, 2)
                            Lbl_Show.Text = "Holiday for Year"
                            ddl_Show.Visible = True
                            ' The label starts at x 370 and the combo 104 pixels to its right at x
                            ' 474. The combo is sized 90 by 20, and HOLIDAYGROUP repeats both
                            ' values.
                            ddl_Show.Size = New System.Drawing.Size(90, 20)
                            ddl_Show.Location = New System.Drawing.Point(474, 0)

                            ' Unlike EMPMST, this binds Master_info itself, not a copy. Any change
                            ' made through Dt_FilterEmployee here also changes objMasterDataSet.
                            Dt_FilterEmployee = objMasterDataSet.Tables("Master_info")


                            DgvMain.DataSource = Nothing
                            ' The grid is rebound to the same Master_info table it was bound to
                            ' just above, now reached through Dt_FilterEmployee.
                            DgvMain.DataSource = Dt_FilterEmployee

                            DgvMain.CreateTextBox("id", "ID", 0, True, False)
                            DgvMain.CreateTextBox("name", "Name", 200, True, True)
                            DgvMain.CreateTextBox("holiday_date", "Holiday Date", 120, True, True)
                            DgvMain.CreateTextBox("holiday_day", "Day Name", 100, True, True)
                            DgvMain.CreateTextBox("category", "Holiday Category", 150, True, True)

                            DgvMain.CreateTextBox("remarks", "Remarks", 300, True, True)
                            ' holiday_year is carried in the grid at width 0, so each holiday row
                            ' keeps its year alongside the visible columns.
                            DgvMain.CreateTextBox("holiday_year", "holiday_year", 0, True, False)
                            DgvMain.Columns("remarks").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                            ' A second TORMENEXCommonMaster with the HOLIDAY_YEAR tag reads the list of
                            ' years. The Using block disposes it as soon as the table is taken.
                            Using Master1 As New TORMENEXCommonMaster(G_ConString, "HOLIDAY_YEAR", strDbtype, 1)
                                ' Only the Master_info table of the year dataset is kept.
                                ' Dt_HolidayYear holds a reference to it after the Using disposes
                                ' Master1.
                                Dt_HolidayYear = Master1.GetMaster(0, strDbtype).Tables("Master_info")
                            End Using

                            ' The year combo follows the same order as the status combos:
                            ' deselect, empty, set the loading type, then attach the source.
                            ddl_Show.SelectedIndex = -1
                            ddl_Show.Items.Clear()
                            ddl_Show.LoadingType = CustomComboBox.CaricamentoCombo.WindowsFormDataBase
                            ' Names the column of Dt_HolidayYear that the combo shows. It must
                            ' match the column name in that table.
                            ddl_Show.SourceDataString = New String(0) {"holiday_year"}
                            ' The item count is tested only after the table is attached. An empty
                            ' Dt_HolidayYear leaves no year selected, and blnLoad stays True until
                            ' the shared styling at the end resets it.
                            ddl_Show.SourceDataTable = Dt_HolidayYear
                            If ddl_Show.Items.Count > 0 Then
                                ' The flag is dropped before the first year is selected. Anything
                                ' that checks blnLoad during this selection sees loading as
                                ' finished, unlike every other branch, where it stays True until
                                ' the end.
                                blnLoad = False
                                ddl_Show.SelectedIndex = 0
                            End If

                        ElseIf strFrmTag.ToUpper() = "HOLIDAYGROUP" Then
                            ' HOLIDAYGROUP shows the same label and combo as HOLIDAYMST, but it
                            ' neither clears nor fills ddl_Show, so the combo keeps the items it
                            ' already held. The grid stays bound to Master_info itself, and Fill
                            ' goes to group_name rather than remarks.
                            strHeaderNm = "Holiday Group Details"
                            Lbl_Show.Visible = True
                            Lbl_Show.Location = New System.Drawing.Point(370, 2)
                            Lbl_Show.Text = "Holiday for Year"
                            ddl_Show.Visible = True
                            ddl_Show.Size = New System.Drawing.Size(90, 20)
                            ddl_Show.Location = New System.Drawing.Point(474, 0)

                            DgvMain.CreateTextBox("id", "ID", 0, True, False)
                            DgvMain.CreateTextBox("group_name", "Group Name", 100, True, True)
                            DgvMain.CreateTextBox("remarks", "Remarks", 500, True, True)
                            DgvMain.Columns("group_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                        ElseIf strFrmTag.ToUpper() = "CATEGORY" Then
                            ' CATEGORY and STUCATEGORY build the same columns and use the same
                            ' header text, Employee Group Details.
                            strHeaderNm = "Employee Group Details"
                            DgvMain.CreateTextBox("id", "ID", 0, True, False)
                            DgvMain.CreateTextBox("name", "Group Name", 150, True, True)
                            ' The applicable date uses the full dd/MM/yyyy pattern, while
                            ' att_start_date below uses dd only.
                            DgvMain.CreateDatePicker("applicable_date", "Applicable Date", 120, True, True, "dd/MM/yyyy")
                            DgvMain.CreateTextBox("first_weekly_off", "Weekly Off-I", 120, True, True)
                            DgvMain.CreateTextBox("second_weekly_off", "Weekly Off-II", 120, True, True)
                            DgvMain.CreateTextBox("remarks", "Remarks", 400, True, True)
                            ' The "dd" pattern shows only the day of the month.
                            DgvMain.CreateDatePicker("att_start_date", "att_start_date", 0, True, False, "dd")
                            DgvMain.Columns("remarks").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill


                        ElseIf strFrmTag.ToUpper() = "COMPMST" Then
                            ' COMPMST sets no Fill column. Apart from code, name, address, phone,
                            ' email and website, every field from addressl1 on is created at width
                            ' 0.
                            strHeaderNm = "Company Details"
                            DgvMain.CreateTextBox("id", "ID", 0, True, False)
                            DgvMain.CreateTextBox("code", "Code", 130, True, True)
                            DgvMain.CreateTextBox("company_nm", "Name", 150, True, True)
                            DgvMain.CreateTextBox("address", "Address", 400, True, True)
                            DgvMain.CreateTextBox("addressl1", "addressL1", 0, True, False)
                            DgvMain.CreateTextBox("addressl2", "addressL2", 0, True, False)
                            DgvMain.CreateTextBox("country_nm", "Country", 0, True, False)
                            DgvMain.CreateTextBox("state_nm", "State", 0, True, False)
                            DgvMain.CreateTextBox("city_nm", "City", 0, True, False)
                            DgvMain.CreateTextBox("pin_code", "Pin", 0, True, False)
                            DgvMain.CreateTextBox("phone_no", "Phone No", 130, True, True)
                            DgvMain.CreateTextBox("email_id", "Email ID", 130, True, True)
                            DgvMain.CreateTextBox("website", "Website", 150, True, True)
                            DgvMain.CreateTextBox("tin_no", "Tin No.", 0, True, False)
                            DgvMain.CreateTextBox("pan_no", "pan_no", 0, True, False)
                            DgvMain.CreateTextBox("comp_tag", "comp_tag", 0, True, False)
                            DgvMain.CreateTextBox("user_id", "user_id", 0, True, False)
                            DgvMain.CreateTextBox("user_name", "user_name", 0, True, False)
                        ElseIf strFrmTag.ToUpper = "ONDUTY_ENTRY" Then
                            ' ONDUTY_ENTRY repeats the EMPMST status combo and copy binding, with
                            ' its own column names, and it also turns deleting off.
                            strHeaderNm = "Employee List for On Duty Entry"
                            lbl_EmpStatus.Visible = True
                            ddl_EmpStatus.Visible = True
                            Dim Status(2) As MTGCComboBoxItem
                            Status(0) = New MTGCComboBoxItem("Working", "", "", "")
                            Status(1) = New MTGCComboBoxItem("Left", "", "", "")
                            Status(2) = New MTGCComboBoxItem("All", "", "", "")
                            ddl_EmpStatus.SelectedIndex = -1
                            ddl_EmpStatus.Items.Clear()
                            ddl_EmpStatus.LoadingType = CustomComboBox.CaricamentoCombo.DatiPassatiDallUtente
                            ddl_EmpStatus.Items.AddRange(Status)
                            If ddl_EmpStatus.Items.Count > 0 Then
                                ddl_EmpStatus.SelectedIndex = 0
                            End If
                            ddl_EmpStatus.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList


                            Dt_FilterEmployee = New DataTable
                            Dt_FilterEmployeeA = New DataTable
                            ' The grid shows this copy, while Dt_Record gets a second, separate
                            ' copy after the branches. Filtering the grid's table therefore does
                            ' not change Dt_Record.
                            Dt_FilterEmployeeA = objMasterDataSet.Tables("Master_info").Copy()
                            Dt_FilterEmployee = Dt_FilterEmployeeA


                            DgvMain.DataSource = Nothing
                            DgvMain.DataSource = Dt_FilterEmployee

                            ' Column names here differ from EMPMST. For example, card_no is used
                            ' instead of Card No and Gender instead of EMP Gender, so a name
                            ' lookup written for one screen does not find the column on the other.
                            DgvMain.CreateTextBox("Employee Code", "Employee Code", 100, True, True)
                            DgvMain.CreateTextBox("card_no", "Card No", 80, True, True)
                            DgvMain.CreateTextBox("Employee Name", "Employee Name", 180, True, True)
                            DgvMain.CreateTextBox("Father Name", "Father's Name", 130, True, True)
                            DgvMain.CreateTextBox("Branch", "Branch", 100, True, True)
                            DgvMain.CreateTextBox("Department", "Department", 100, True, True)
                            DgvMain.CreateTextBox("Designation", "Designation", 100, True, True)
                            DgvMain.CreateTextBox("category", "Emp. Group", 100, True, True)
                            DgvMain.CreateTextBox("Gender", "Gender", 70, True, True)
                            DgvMain.CreateTextBox("Birth Date", "Birth Date", 90, True, True)
                            DgvMain.CreateTextBox("Joining Date", "Joining Date", 90, True, True)
                            DgvMain.CreateTextBox("Left Date", "Left Date", 90, True, False)
                            DgvMain.CreateTextBox("comp_id", "comp_id", 0, True, False)
                            DgvMain.CreateTextBox("Employee_id", "Employee_id", 0, True, False)
                            DgvMain.CreateTextBox("row_num", "row_num", 0, True, False)
                            ' Deleting is turned off for this employee list. This method itself
                            ' never turns it back on.
                            DeleteAltDToolStripMenuItem.Enabled = False
                            btn_Delete.Enabled = False
                        ElseIf strFrmTag.ToUpper = "SCHEDULER" Then
                            ' SCHEDULER fills the grid as a whole, not a single column, so all
                            ' four of its columns share the width.
                            strHeaderNm = "Scheduler List"

                            DgvMain.CreateTextBox("id", "id", 0, True, False)
                            DgvMain.CreateTextBox("name", "Scheduler Name", 180, True, True)
                            DgvMain.CreateTextBox("short_name", "Short Name", 100, True, True)
                            DgvMain.CreateTextBox("type", "Type", 70, True, True)
                            ' This sets Fill for the whole grid, not for one column as the other
                            ' branches do.
                            DgvMain.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

                        ElseIf strFrmTag.ToUpper = "USERPERMISSION" Then
                            ' The screen header is Login Name, while the visible column is headed
                            ' User Name. Fill goes to login_name, the only column here with a
                            ' non-zero width.
                            strHeaderNm = "Login Name"
                            DgvMain.CreateTextBox("userid", "userid", 0, True, False)
                            DgvMain.CreateTextBox("login_name", "User Name", 150, True, True)
                            DgvMain.Columns("login_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill


                        ElseIf strFrmTag.ToUpper = "TEMPLATE_MST" Then
                            ' Fill goes to name, so Template Name grows with the grid, while the
                            ' details and remarks columns keep their fixed widths.
                            strHeaderNm = "Memo Template List"

                            DgvMain.CreateTextBox("id", "Template Id", 0, True, False)
                            DgvMain.CreateTextBox("name", "Template Name", 100, True, True)
                            DgvMain.CreateTextBox("from_date", "From Date", 100, True, True)
                            DgvMain.CreateTextBox("to_date", "To Date", 100, True, True)
                            DgvMain.CreateTextBox("template_details", "Details", 500, True, True)
                            DgvMain.CreateTextBox("remarks", "Remarks", 200, True, True)
                            DgvMain.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                        ElseIf strFrmTag.ToUpper() = "REPORTGROUPCONFIG" Then
                            ' REPORTGROUPCONFIG follows the pattern of the generic group: the name
                            ' column takes the screen header, here Report Group, as its own header
                            ' text.
                            strHeaderNm = "Report Group"

                            DgvMain.CreateTextBox("name", strHeaderNm, 100, True, True)
                            DgvMain.CreateTextBox("id", "ID", 0, True, False)
                            DgvMain.CreateTextBox("shortname", "Short Name", 500, True, True)
                            DgvMain.CreateTextBox("reportconfig_id", "reportconfig_id Name", 0, True, False)
                            DgvMain.CreateTextBox("empconfig_id", "empconfig_id", 0, True, False)
                            ' "d" is the short date pattern of the current culture.
                            DgvMain.CreateDatePicker("withdate", "withdate", 0, True, False, "d")
                            DgvMain.CreateTextBox("tag_type", "tag_type", 0, True, False)
                            DgvMain.CreateTextBox("row_num", "row_num", 0, True, False)
                            DgvMain.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill


                        ElseIf strFrmTag.ToUpper() = "EMAILCONFIQ" Then
                            ' EMAILCONFIQ disables the New and Delete menu items but leaves
                            ' btn_Delete as it is. ONDUTY_ENTRY and LEAVE_ENTRY turn the button
                            ' off too.
                            strHeaderNm = "Email Setup"
                            DgvMain.CreateTextBox("id", "id", 0, True, False)
                            DgvMain.CreateTextBox("sender", "Sender", 160, True, True)
                            DgvMain.CreateTextBox("mformat", "Format", 160, True, True)
                            DgvMain.CreateTextBox("host", "Host", 200, True, False)
                            DgvMain.CreateTextBox("username", "User Name", 200, True, True)
                            DgvMain.CreateTextBox("password", "Password", 100, True, False)
                            DgvMain.CreateTextBox("fromAdress", "fromAdress", 150, True, False)
                            DgvMain.CreateTextBox("smtp_server", "SMTP Server", 200, True, True)
                            DgvMain.CreateTextBox("smtp_port", "SMTP Port", 150, True, True)
                            DgvMain.CreateTextBox("is_default", "Default", 50, True, True)
                            DgvMain.Columns("username").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                            NewAltNToolStripMenuItem.Enabled = False
                            DeleteAltDToolStripMenuItem.Enabled = False

                        ElseIf strFrmTag.ToUpper() = "REPORTGROUPEMP" Then
                            ' This method only ever sets the grid-wide AutoSizeColumnsMode to
                            ' Fill, here and in a few other branches. It never sets any other
                            ' value for it.
                            strHeaderNm = "Employee Report Group"

                            DgvMain.CreateTextBox("id", "id", 0, True, False)
                            DgvMain.CreateTextBox("name", "Name", 100, True, True)
                            DgvMain.CreateTextBox("shortname", "Short Name", 180, True, True)
                            DgvMain.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

                        ElseIf strFrmTag.ToUpper() = "REPORTCONFIGTRA" Then
                            ' Only name and shortname get a non-zero width. The other fields are
                            ' created at width 0, and the grid-wide Fill spreads the two visible
                            ' ones.
                            strHeaderNm = "Report Group Transaction"

                            DgvMain.CreateTextBox("report_groupid", "report_groupid", 0, True, False)
                            DgvMain.CreateTextBox("name", "Name", 100, True, True)
                            DgvMain.CreateTextBox("shortname", "Short Name", 180, True, True)
                            DgvMain.CreateTextBox("weekdayno", "weekdayno", 0, True, False)
                            DgvMain.CreateTextBox("tag_type", "tag_type", 0, True, False)
                            DgvMain.CreateTextBox("filterby", "filterby", 0, True, False)
                            DgvMain.CreateTextBox("leavetype", "leavetype", 0, True, False)
                            DgvMain.CreateTextBox("groupby", "groupby", 0, True, False)
                            DgvMain.CreateTextBox("attdevice", "attdevice", 0, True, False)
                            DgvMain.CreateTextBox("punchstatus", "punchstatus", 0, True, False)
                            DgvMain.CreateTextBox("punchfrom", "punchfrom", 0, True, False)

                            DgvMain.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

                        ElseIf strFrmTag.ToUpper() = "APPROVER" Then
                            ' Fill goes to UserName. sno is created 130 wide but with False as the
                            ' fifth argument.
                            strHeaderNm = "Approver Details"
                            DgvMain.CreateTextBox("sno", "Sno.", 130, True, False)
                            DgvMain.CreateTextBox("emp_userid", "emp_userid", 0, True, False)
                            DgvMain.CreateTextBox("UserName", "User Name", 300, True, True)
                            DgvMain.CreateTextBox("ApprovelType", "Approver Type", 200, True, True)
                            DgvMain.CreateTextBox("UserType", "User Type", 200, True, True)
                            DgvMain.CreateTextBox("RoleType", "Role Type", 200, True, True)
                            DgvMain.CreateTextBox("parent_id", "parent_id", 0, True, False)
                            DgvMain.CreateTextBox("under", "under", 0, True, False)
                            DgvMain.Columns("UserName").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                        ElseIf strFrmTag.ToUpper() = "SMSCONFIQ" Then
                            ' SMSCONFIQ fills name. Its process, template and authentication
                            ' columns keep their width of 100 each.
                            strHeaderNm = "SMS Configuration"

                            DgvMain.CreateTextBox("id", "Id", 0, True, False)
                            DgvMain.CreateTextBox("name", "Template Name", 100, True, True)
                            DgvMain.CreateTextBox("short_name", "Short Name", 100, True, True)


                            DgvMain.CreateTextBox("Process_name", "Process", 100, True, True)
                            DgvMain.CreateTextBox("Template_tag", "Template Type", 100, True, True)
                            DgvMain.CreateTextBox("Process_Tag", "Process Type", 100, True, True)
                            DgvMain.CreateTextBox("Authentication_tag", "Authentication", 100, True, True)
                            DgvMain.CreateTextBox("sms_body", "SMS Body", 300, True, False)
                            DgvMain.CreateTextBox("remarks", "Remarks", 300, True, True)
                            DgvMain.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                        ElseIf strFrmTag.ToUpper() = "EMP_TEMPLATE" Or strFrmTag.ToUpper() = "STU_TEMPLATE" Then

                            ' The two template screens share one column set. After the columns are
                            ' built they turn off the New and Delete menu items, as EMAILCONFIQ
                            ' does.
                            DgvMain.CreateTextBox("id", "id", 0, True, False)
                            DgvMain.CreateTextBox("name", "Template Name", 200, True, True)
                            DgvMain.CreateTextBox("short_name", "Short Name", 200, True, True)


                            DgvMain.CreateTextBox("Process_name", "Process", 150, True, True)
                            DgvMain.CreateTextBox("Template_tag", "Template Type", 150, True, True)
                            DgvMain.CreateTextBox("Process_Tag", "Process For", 150, True, True)
                            DgvMain.CreateTextBox("mailheader", "Mail Header", 200, True, False)
                            DgvMain.CreateTextBox("remarks", "Remarks", 330, True, True)
                            DgvMain.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                            NewAltNToolStripMenuItem.Enabled = False
                            DeleteAltDToolStripMenuItem.Enabled = False
                        ElseIf strFrmTag.ToUpper() = "SMSAPI" Then
                            ' SMSAPI fills name. The api and message columns are 250 wide and are
                            ' created with False as the fifth argument.
                            strHeaderNm = "SMS API List"
                            DgvMain.CreateTextBox("id", "id", 0, True, False)
                            DgvMain.CreateTextBox("name", "API Name", 100, True, True)
                            DgvMain.CreateTextBox("short_name", "Short Name", 200, True, True)
                            DgvMain.CreateTextBox("api", "API Message", 250, True, False)
                            DgvMain.CreateTextBox("message", "Message", 250, True, False)
                            DgvMain.CreateTextBox("remarks", "Remarks", 400, True, True)
                            DgvMain.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                        ElseIf strFrmTag.ToUpper() = "REPORTTEMPLATE" Then


                            ' The Fill lookup below uses Name with a capital N, matching the name
                            ' given to CreateTextBox here.
                            DgvMain.CreateTextBox("sno", "sno", 0, True, False)
                            DgvMain.CreateTextBox("template_id", "template_id", 0, True, False)
                            DgvMain.CreateTextBox("Name", "Template Name", 100, True, True)
                            DgvMain.CreateTextBox("SortName", "Short Name", 200, True, True)
                            DgvMain.CreateTextBox("Report_type", "Report Type", 250, True, True)
                            DgvMain.CreateTextBox("remarks", "Remarks", 250, True, True)

                            DgvMain.CreateTextBox("Header", "Header", 250, True, False)
                            DgvMain.CreateTextBox("Subheader", "Subheader", 200, True, False)
                            DgvMain.Columns("Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                        ElseIf strFrmTag.ToUpper() = "CLASS_MST" Then
                            ' CLASS_MST fills disp_name rather than class_name.
                            strHeaderNm = "Class Master"
                            DgvMain.CreateTextBox("id", "id", 0, True, False)
                            DgvMain.CreateTextBox("class_name", "Class Name", 150, True, True)
                            DgvMain.CreateTextBox("disp_name", "Display Name", 100, True, True)
                            DgvMain.CreateTextBox("tot_student", "Total Student", 120, True, True)
                            DgvMain.CreateTextBox("total_duration", "Duration(In Month)", 130, True, True)
                            DgvMain.CreateTextBox("seniority", "Seniority", 100, True, True)
                            DgvMain.CreateTextBox("min_age", "min_age", 0, True, False)
                            DgvMain.CreateTextBox("duration_type", "Duration Type", 100, True, True)
                            DgvMain.Columns("disp_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                        ElseIf strFrmTag.ToUpper() = "SESSION_MST" Then
                            ' SESSION_MST creates its start and end dates as text columns, not as
                            ' date pickers as ROSTERMASTER does.
                            strHeaderNm = "Session Master"
                            DgvMain.CreateTextBox("id", "id", 0, True, False)
                            DgvMain.CreateTextBox("session_name", "Session Name", 120, True, True)
                            DgvMain.CreateTextBox("start_date", "Start Date", 100, True, True)
                            DgvMain.CreateTextBox("end_date", "End Date", 100, True, True)
                            DgvMain.CreateTextBox("total_duration", "Duration(In Month)", 130, True, True)
                            DgvMain.CreateTextBox("max_duration", "max_duration", 0, True, False)
                            DgvMain.CreateTextBox("remarks", "remarks", 0, True, False)
                            DgvMain.CreateTextBox("is_default", "Default", 120, True, True)
                            DgvMain.Columns("session_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                        ElseIf strFrmTag.ToUpper() = "STUCATEGORY" Then
                            strHeaderNm = "Employee Group Details"
                            DgvMain.CreateTextBox("id", "ID", 0, True, False)
                            DgvMain.CreateTextBox("name", "Group Name", 150, True, True)
                            DgvMain.CreateDatePicker("applicable_date", "Applicable Date", 120, True, True, "dd/MM/yyyy")
                            DgvMain.CreateTextBox("first_weekly_off", "Weekly Off-I", 120, True, True)
                            DgvMain.CreateTextBox("second_weekly_off", "Weekly Off-II", 120, True, True)
                            DgvMain.CreateTextBox("remarks", "Remarks", 400, True, True)
                            DgvMain.CreateDatePicker("att_start_date", "att_start_date", 0, True, False, "dd")
                            DgvMain.Columns("remarks").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                        ElseIf strFrmTag.ToUpper() = "SCHOOLMST" Then

                            ' SCHOOLMST leaves the header text empty.
                            strHeaderNm = ""
                            ' Many SCHOOLMST columns have empty header text or the header id, and
                            ' most of them get False as the fifth argument. Only the grid-wide
                            ' Fill below adjusts their widths.
                            DgvMain.CreateTextBox("id", "id", 0, True, False)
                            DgvMain.CreateTextBox("code", "Code", 200, True, True)
                            DgvMain.CreateTextBox("school_nm", "Name", 0, True, True)
                            DgvMain.CreateTextBox("address", "Address", 300, True, True)
                            DgvMain.CreateTextBox("addressL1", "", 0, True, False)
                            DgvMain.CreateTextBox("addressL2", "", 0, True, False)
                            DgvMain.CreateTextBox("country_nm", "", 300, True, False)
                            DgvMain.CreateTextBox("state_nm", "", 0, True, False)
                            DgvMain.CreateTextBox("city_nm", "id", 0, True, False)
                            DgvMain.CreateTextBox("pin_code", "", 0, True, False)
                            DgvMain.CreateTextBox("phone_no", "", 300, True, False)
                            DgvMain.CreateTextBox("email_id", "Email", 0, True, True)
                            DgvMain.CreateTextBox("website", "Website", 300, True, True)
                            DgvMain.CreateTextBox("school_tag", "", 0, True, False)
                            DgvMain.CreateTextBox("establish_date", "", 300, True, False)
                            DgvMain.CreateTextBox("principle_nm", "", 300, True, False)
                            DgvMain.CreateTextBox("board_nm", "", 300, True, False)
                            DgvMain.CreateTextBox("reg_no", "", 0, True, False)
                            DgvMain.CreateTextBox("afl_validity", "", 300, True, False)
                            DgvMain.CreateTextBox("school_category", "", 0, True, False)
                            DgvMain.CreateTextBox("title", "id", 0, True, False)
                            DgvMain.CreateTextBox("School_Logo", "id", 0, True, False)
                            DgvMain.CreateTextBox("Latitude", "id", 0, True, False)
                            DgvMain.CreateTextBox("Longitude", "", 300, True, False)

                            DgvMain.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

                        ElseIf strFrmTag.ToUpper() = "SUBJECTMST" Then
                            ' name and IsDiscriptiveAllow are created at width 0 with the header
                            ' Remarks. The grid-wide Fill spreads the visible subject columns.
                            strHeaderNm = "Subject List"

                            DgvMain.CreateTextBox("id", "id", 0, True, False)
                            DgvMain.CreateTextBox("sub_name", "Subject Name", 300, True, True)
                            DgvMain.CreateTextBox("disp_name", "Short Name", 250, True, True)
                            DgvMain.CreateTextBox("sub_type", "Subject Type", 300, True, True)
                            DgvMain.CreateTextBox("remarks", "Remarks", 250, True, True)

                            DgvMain.CreateTextBox("name", "Remarks", 0, True, False)
                            DgvMain.CreateTextBox("IsDiscriptiveAllow", "Remarks", 0, True, False)

                            DgvMain.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

                        ElseIf strFrmTag.ToUpper() = "EMAILSMS" Then

                            ' The four punch-window columns use HH:mm pickers, so each start and
                            ' end shows only the time of day.
                            strHeaderNm = "Email/SMS Interval"
                            DgvMain.CreateTextBox("group_name", "Student Group", 100, True, True)
                            DgvMain.CreateTextBox("id", "id", 100, False, False)
                            DgvMain.CreateTextBox("stu_group_id", "stu_group_id", 100, False, False)
                            DgvMain.CreateDatePicker("in_start_time", "In Punch Start Time", 200, True, True, "HH:mm")
                            DgvMain.CreateDatePicker("in_end_time", "In Punch End Time", 200, True, True, "HH:mm")
                            DgvMain.CreateDatePicker("out_start_time", "Out Punch Start Time", 200, True, True, "HH:mm")
                            DgvMain.CreateDatePicker("out_end_time", "Out Punch End Time", 200, True, True, "HH:mm")
                            DgvMain.CreateTextBox("in_interval", "Punch Interval", 100, True, True)
                            DgvMain.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
                        End If
                        ' A full copy of the fetched table, taken after the columns are built. It
                        ' is independent of whatever table the grid is bound to, including a
                        ' filter copy.
                        Dt_Record = objMasterDataSet.Tables("Master_info").Copy()
                    Catch ex As Exception
                        ' An error in any master branch is shown here and the method continues to
                        ' the shared styling. The grid keeps whatever columns were created before
                        ' the failure.
                        MessageBox.Show(ex.Message.ToString())

                    End Try
                End Using
            End If

            ' DEVICE, CONTROLLER, LEAVE_ENTRY and USER are tested in separate If blocks rather
            ' than ElseIf. The tag can equal only one of them, so at most one of these blocks
            ' runs.
            If strFrmTag.ToUpper() = "DEVICE" Then
                ' btn_Status is made visible only for DEVICE. This method never sets it back to
                ' hidden.
                btn_Status.Visible = True
                ' strDevTag is a field, so the kind of device chosen here stays set after the
                ' method returns. CONTROLLER sets it to RFID.
                strDevTag = "BIOMETRIC"
                ' The device object is created with id 0 and disposed when the Using ends, also
                ' after an error handled by the inner Catch.
                Using ObjDevice As New TORMENEXDevice(G_ConString, 0, strDbtype)
                    Try
                        ' The header is set before the fetch, so it reads Device Details even if
                        ' GetDevice fails.
                        strHeaderNm = "Device Details"
                        ' Device data comes in a table named Device, not Master_info, so every
                        ' lookup in this block uses that name.
                        objMasterDataSet = ObjDevice.GetDevice(strDbtype, strDevTag)
                        ' The device table gets a chk column here so the checkbox column created
                        ' below has a field to bind to.
                        objMasterDataSet.Tables("Device").Columns.Add("chk")
                        ' The chk column is added without a type, so it is a string column.
                        ' DefaultValue is set after the column was added to a table that already
                        ' holds the fetched rows. The default applies to rows created from now on,
                        ' and the fetched rows keep the value they got when the column was added.
                        objMasterDataSet.Tables("Device").Columns("chk").DefaultValue = 1
                        DgvMain.DataSource = Nothing
                        DgvMain.DataSource = objMasterDataSet.Tables("Device")
                        DgvMain.GridDateFormat = "dd/MM/yyyy"
                        ' chk is the first column created here. It is 50 wide and has an empty
                        ' header.
                        DgvMain.CreateCheckBox("chk", "", 50, False, True, False, False)
                        DgvMain.CreateTextBox("Dev_Id", "Dev Id", 120, True, False)
                        DgvMain.CreateTextBox("Dev_Code", "Code", 110, True, True)
                        DgvMain.CreateTextBox("Dev_Name", "Name", 150, True, True)
                        DgvMain.CreateTextBox("Dev_SortName", "Short Name", 100, True, True)
                        DgvMain.CreateTextBox("Dev_Location", "Location", 150, True, True)
                        DgvMain.CreateTextBox("Dev_Type", "Category", 100, True, True)

                        DgvMain.CreateTextBox("Product", "Product", 100, True, True)
                        DgvMain.CreateTextBox("Dev_Direction", "Direction", 80, True, True)
                        DgvMain.CreateTextBox("Dev_ConType", "Connection Type", 120, True, True)
                        DgvMain.CreateTextBox("Dev_Ip", "IP Address", 110, True, True)
                        DgvMain.CreateTextBox("Dev_PortNum", "Port Number", 100, True, True)
                        DgvMain.CreateTextBox("Dev_Pwd", "Password", 80, True, False)
                        DgvMain.CreateTextBox("Dev_ComPort", "Comm. Port", 100, True, True)
                        DgvMain.CreateTextBox("Dev_BaudRate", "Baud Rate", 100, True, True)
                        DgvMain.CreateTextBox("Dev_LastLogDown", "Dev_LastLogDown", 80, True, False)
                        DgvMain.CreateTextBox("Dev_WorkingStat", "Status", 80, True, True)
                        ' server_ip is headed server_id and kept at width 0. The controller list
                        ' creates the same pair.
                        DgvMain.CreateTextBox("server_ip", "server_id", 0, True, False)
                        DgvMain.CreateTextBox("UniqueId", "Unique Id", 100, True, True)
                        DgvMain.CreateTextBox("dev_sno", "Serial No", 100, True, True)
                        DgvMain.CreateTextBox("dev_for", "Device For", 100, True, True)
                        DgvMain.CreateTextBox("dev_location_id", "dev_location_id", 0, False, False)
                        DgvMain.CreateTextBox("row_num", "row_num", 100, True, False)
                        ' The copy is taken after chk was added, so the copy also has that column.
                        Dt_Record = objMasterDataSet.Tables("Device").Copy()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message.ToString())

                    End Try
                End Using
            End If

            ' CONTROLLER reads the same Device table as DEVICE. It sets its header before the
            ' fetch, so the header stays Controller Details even if GetDevice fails.
            If strFrmTag.ToUpper() = "CONTROLLER" Then
                ' Controllers use the same device query with a different tag and get no chk
                ' column.
                strDevTag = "RFID"
                Using ObjDevice As New TORMENEXDevice(G_ConString, 0, strDbtype)
                    Try
                        strHeaderNm = "Controller Details"
                        objMasterDataSet = ObjDevice.GetDevice(strDbtype, strDevTag)
                        DgvMain.DataSource = Nothing
                        DgvMain.DataSource = objMasterDataSet.Tables("Device")
                        DgvMain.GridDateFormat = "dd/MM/yyyy"
                        ' Compared with the device list, more columns here take False as the fifth
                        ' argument. The serial and purpose fields are named Dev_sno and Dev_for,
                        ' with a capital D.
                        DgvMain.CreateTextBox("Dev_Id", "Dev Id", 120, True, False)
                        DgvMain.CreateTextBox("Dev_Code", "Code", 200, True, True)
                        DgvMain.CreateTextBox("Dev_Name", "Name", 200, True, True)
                        DgvMain.CreateTextBox("Dev_SortName", "Short Name", 200, True, True)
                        DgvMain.CreateTextBox("Dev_Location", "Location", 200, True, True)
                        DgvMain.CreateTextBox("Dev_Type", "Category", 100, True, False)

                        DgvMain.CreateTextBox("Product", "Product", 100, True, False)
                        DgvMain.CreateTextBox("Dev_Direction", "Direction", 80, True, False)
                        DgvMain.CreateTextBox("Dev_ConType", "Connection Type", 120, True, False)
                        DgvMain.CreateTextBox("Dev_Ip", "IP Address", 200, True, True)
                        DgvMain.CreateTextBox("Dev_PortNum", "Port Number", 160, True, True)
                        DgvMain.CreateTextBox("Dev_Pwd", "Password", 80, True, False)
                        DgvMain.CreateTextBox("Dev_sno", "Dev_sno", 80, True, False)
                        DgvMain.CreateTextBox("Dev_for", "Dev_for", 80, True, False)
                        DgvMain.CreateTextBox("Dev_ComPort", "Comm. Port", 100, True, False)
                        DgvMain.CreateTextBox("Dev_BaudRate", "Baud Rate", 100, True, False)
                        DgvMain.CreateTextBox("Dev_LastLogDown", "Dev_LastLogDown", 80, True, False)
                        DgvMain.CreateTextBox("Dev_WorkingStat", "Status", 80, True, False)
                        DgvMain.CreateTextBox("server_ip", "server_id", 0, True, False)
                        DgvMain.CreateTextBox("UniqueId", "Unique Id", 100, True, False)
                        DgvMain.CreateTextBox("dev_location_id", "dev_location_id", 0, False, False)
                        DgvMain.CreateTextBox("row_num", "row_num", 100, True, False)
                        ' For controllers Dt_Record copies a Device table that has no chk column.
                        Dt_Record = objMasterDataSet.Tables("Device").Copy()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message.ToString())

                    End Try
                End Using
            End If

            If strFrmTag.ToUpper() = "LEAVE_ENTRY" Then
                ' Without a leave group the method returns here, before the shared styling at the
                ' end. blnLoad stays True, and the grid keeps the binding, columns and record
                ' count of the previous screen. txt_Search has already been cleared by this point.
                If int_LeaveGroup = 0 Then Exit Sub

                ' This block uses the LEAVE_ENTRY_GROUP tag, and it calls GetMasterById with the
                ' leave group id and a date instead of GetMaster with intMaster_Id.
                Using Master1 As New TORMENEXCommonMaster(G_ConString, "LEAVE_ENTRY_GROUP", strDbtype, intGlobalUserID)
                    Try
                        ' Rolls an old applicable date forward in whole years until it falls in
                        ' the current year. This only happens when its year is past and its month
                        ' is not later than the current month. For example, month 3 of two years
                        ' back, seen in month 6, becomes month 3 of this year. Month 11 of last
                        ' year, seen in month 6, is left as it is. AddYears turns 29 February into
                        ' 28 February in a non-leap year.
                        If date_Applicable.Year < Now.Year And date_Applicable.Month <= Now.Month Then
                            ' Each pass adds one year, so a date three years back takes three
                            ' passes. The loop stops as soon as the year equals the current year.
                            While date_Applicable.Year < Now.Year
                                date_Applicable = date_Applicable.AddYears(1)
                            End While

                        End If


                        ' The possibly rolled-forward date is what is sent with the group id, and
                        ' date_Applicable keeps the new value afterwards.
                        objMasterDataSet = Master1.GetMasterById(int_LeaveGroup, date_Applicable, strDbtype)
                        ' The grid is first bound to Master_info and then, further down, rebound
                        ' to a copy of it.
                        DgvMain.DataSource = Nothing
                        DgvMain.DataSource = objMasterDataSet.Tables("Master_info")
                        DgvMain.GridDateFormat = "dd/MM/yyyy"
                        strHeaderNm = "Employee List for Leave Entry"
                        ' ddl_Show and Lbl_Show are reused here with the label text Leave. This
                        ' branch sets neither their location nor their size, so they keep whatever
                        ' placement they already have.
                        ddl_Show.Visible = True
                        Lbl_Show.Visible = True
                        Lbl_Show.Text = "Leave"
                        ' Status(1) declares two elements, at indexes 0 and 1, one for each choice
                        ' in the combo.
                        Dim Status(1) As MTGCComboBoxItem
                        Status(0) = New MTGCComboBoxItem("Assigned", "", "", "")
                        Status(1) = New MTGCComboBoxItem("Unassigned", "", "", "")
                        ' Clearing ddl_Show here also drops any year items that a holiday screen
                        ' loaded into the same combo.
                        ddl_Show.SelectedIndex = -1
                        ddl_Show.Items.Clear()
                        ' The loading type is set back to user-supplied items, because HOLIDAYMST
                        ' sets this same combo to load from a data table.
                        ddl_Show.LoadingType = CustomComboBox.CaricamentoCombo.DatiPassatiDallUtente
                        ddl_Show.Items.AddRange(Status)
                        If ddl_Show.Items.Count > 0 Then
                            ' The index follows the order of the Status array above: 0 is Assigned
                            ' and 1 is Unassigned. Reordering the items changes what blnAssignNot
                            ' selects.
                            If blnAssignNot = False Then
                                ddl_Show.SelectedIndex = 0
                            Else
                                ddl_Show.SelectedIndex = 1
                            End If
                        End If

                        ' The employee-status combo is set up as on EMPMST and ONDUTY_ENTRY, and
                        ' Working is selected.
                        ddl_EmpStatus.Visible = True
                        lbl_EmpStatus.Visible = True

                        Dim Status1(2) As MTGCComboBoxItem
                        Status1(0) = New MTGCComboBoxItem("Working", "", "", "")
                        Status1(1) = New MTGCComboBoxItem("Left", "", "", "")
                        Status1(2) = New MTGCComboBoxItem("All", "", "", "")
                        ddl_EmpStatus.SelectedIndex = -1
                        ddl_EmpStatus.Items.Clear()
                        ddl_EmpStatus.LoadingType = CustomComboBox.CaricamentoCombo.DatiPassatiDallUtente
                        ddl_EmpStatus.Items.AddRange(Status1)
                        If ddl_EmpStatus.Items.Count > 0 Then
                            ddl_EmpStatus.SelectedIndex = 0
                        End If
                        ' The drop-down style is set after the items are loaded, for both combos.
                        ddl_Show.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
                        ddl_EmpStatus.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList


                        Dt_FilterEmployee = New DataTable
                        ' As with EMPMST, the grid is bound to a copy, and Dt_Record below is
                        ' copied separately from the original table.
                        Dt_FilterEmployee = objMasterDataSet.Tables("Master_info").Copy()




                        DgvMain.DataSource = Nothing
                        DgvMain.DataSource = Dt_FilterEmployee


                        ' Compared with ONDUTY_ENTRY, this list adds the visible columns opening,
                        ' taken and balance, and the width-0 fields leave_group and assigned.
                        DgvMain.CreateTextBox("Employee Code", "Employee Code", 100, True, True)
                        DgvMain.CreateTextBox("card_no", "Card No", 80, True, True)
                        DgvMain.CreateTextBox("Employee Name", "Employee Name", 150, True, True)
                        DgvMain.CreateTextBox("Father Name", "Father's Name", 130, True, True)
                        DgvMain.CreateTextBox("Branch", "Branch", 100, True, True)
                        DgvMain.CreateTextBox("Department", "Department", 100, True, True)
                        DgvMain.CreateTextBox("Designation", "Designation", 100, True, True)
                        DgvMain.CreateTextBox("category", "Emp. Group", 90, True, True)
                        DgvMain.CreateTextBox("Gender", "Gender", 60, True, True)
                        DgvMain.CreateTextBox("Birth Date", "Birth Date", 70, True, True)
                        DgvMain.CreateTextBox("Joining Date", "Joining Date", 90, True, True)
                        DgvMain.CreateTextBox("opening", "Opening", 60, True, True)
                        DgvMain.CreateTextBox("taken", "Taken", 50, True, True)
                        DgvMain.CreateTextBox("balance", "Balance", 60, True, True)
                        DgvMain.CreateTextBox("leave_group", "leave_group", 0, True, False)
                        DgvMain.CreateTextBox("comp_id", "comp_id", 0, True, False)
                        DgvMain.CreateTextBox("assigned", "assigned", 0, True, False)


                        DgvMain.CreateTextBox("Left Date", "Left Date", 90, True, False)
                        DgvMain.CreateTextBox("Employee_id", "Employee_id", 0, True, False)
                        DgvMain.CreateTextBox("row_num", "row_num", 0, True, False)
                        ' Deleting is turned off for this list, as on ONDUTY_ENTRY, and this
                        ' method does not turn it back on.
                        DeleteAltDToolStripMenuItem.Enabled = False
                        btn_Delete.Enabled = False

                        ' Dt_Record is a copy separate from the one the grid shows, so later
                        ' changes to Dt_FilterEmployee do not reach it.
                        Dt_Record = objMasterDataSet.Tables("Master_info").Copy()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message.ToString())

                    End Try
                End Using
            End If

            If strFrmTag.ToUpper() = "USER" Then
                ' This block has no Try of its own. A failure jumps to the outer Catch, which
                ' skips the styling, the record count and the reset of blnLoad.
                Using Master As New TORMENEXUser(G_ConString, strDbtype)
                    ' User data comes from a table named Users_info. TORMENEXUser is given only
                    ' the connection string and the database type.
                    objMasterDataSet = Master.GetUser_Info(strDbtype)
                    DgvMain.DataSource = Nothing
                    DgvMain.DataSource = objMasterDataSet.Tables("Users_info")
                    strHeaderNm = "User Details"
                    DgvMain.GridDateFormat = "dd/MM/yyyy"
                    DgvMain.CreateTextBox("login_name", "User Name", 150, True, True)
                    DgvMain.CreateTextBox("Id", "ID", 0, True, False)
                    DgvMain.CreateTextBox("user_password", "user_password", 50, True, False)
                    DgvMain.CreateTextBox("mobile_no", "Mobile No", 200, True, True)
                    DgvMain.CreateTextBox("user_emailid", "Email Id", 300, True, True)
                    DgvMain.CreateTextBox("login_type", "User Type", 100, True, True)
                    DgvMain.CreateTextBox("permission_id", "permission_id", 20, True, False)
                    DgvMain.CreateTextBox("img_data", "img_data", 20, True, False)
                    DgvMain.CreateTextBox("emp_id", "emp_id", 20, True, False)
                    DgvMain.CreateTextBox("address", "Address", 200, True, False)
                    DgvMain.CreateTextBox("remarks", "Remarks", 200, True, False)
                    DgvMain.CreateTextBox("is_active", "is_active", 20, True, False)
                    DgvMain.CreateTextBox("tag_type", "tag_type", 20, True, False)
                    DgvMain.Columns("login_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    ' As for the other sources, Dt_Record gets its own copy of the user table.
                    Dt_Record = objMasterDataSet.Tables("Users_info").Copy()
                End Using
            End If
            ' Everything from here on applies to every screen that reaches this point.
            DgvMain.MultiSelect = False
            DgvMain.DefaultCellStyle.BackColor = Color.White
            ' Loading ends here for every path that reaches this line. The combo selections made
            ' earlier in this method happened while blnLoad was True, apart from the first
            ' HOLIDAYMST year.
            blnLoad = False

            ' Header BackColor and ForeColor only take effect once visual styles for headers are
            ' turned off.
            DgvMain.EnableHeadersVisualStyles = False

            'use the cell style of the DataGridView itself and change the ForeColor and BackColor
            With DgvMain.ColumnHeadersDefaultCellStyle
                ' Header cells get white text on black, left-aligned and centered vertically.
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.Black
                .ForeColor = Color.White
                ' This keeps the current font family and style flags, adds Bold and sets the size
                ' to 8 points.
                .Font = New Font(.Font.FontFamily, 8, .Font.Style Or FontStyle.Bold,
                        GraphicsUnit.Point)
            End With

            ' Headers set to AutoSize ignore a height that is assigned in code. Switching to
            ' EnableResizing first lets the height of 25 apply whatever the previous mode was, and
            ' DisableResizing then locks it.
            DgvMain.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            DgvMain.ColumnHeadersHeight = 25
            DgvMain.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing

            ' Alternating rows use zero-based indexes. Rows 1, 3, 5 and so on are painted Bisque,
            ' while rows 0, 2, 4 keep the White set above.
            DgvMain.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque

            ' RowCount counts the rows of the bound table at this moment. If the grid allows
            ' adding rows, it also counts the blank new row.
            lbl_TotalRecord.Text = DgvMain.RowCount
            ' Repaints the label immediately rather than waiting for the next paint cycle.
            lbl_TotalRecord.Refresh()


        Catch ex As Exception
            ' This is reached by errors outside the inner Try blocks, for example in the USER
            ' block or the shared styling. blnLoad is left True in that case.
            Call ShowErrorMessage(ex)
        End Try
    End Sub

End Class
