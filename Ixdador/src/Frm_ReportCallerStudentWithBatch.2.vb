' Prepares a report form on which the user picks schools, branches and classes by checkbox and a
' date range or period for a student report. The load handler limits both date pickers to whole
' months of the stored data and labels the school tab by application type. It then fills the
' session list, the school, branch and class grids and the filter combo, and wires the header
' checkbox. Get_Session must run before Fill_ClassGrid, because the class query reads the
' intSessionID that Get_ID sets. blnLoad stays True through all of this and is lowered once at the
' end.
Option Strict Off
Option Explicit On

Imports vb = Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports System.Net.Mail
Partial Public Class Frm_ReportCallerStudentWithBatch
    Inherits System.Windows.Forms.Form

#Region "Load_the_form"
    Private Sub Frm_ReportCallerStudentWithBatch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            blnLoad = True
            Lbl_Header.Text = strHeaderName
            ddl_Session.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            Using objData As New BCLEFM.TORMENEXDevice(m_Variable.G_ConString, Caller, strDbType)
                ' Both bounds are moved to the first of their month, so a stored date of 17 Mar
                ' 2021 becomes 1 Mar 2021.
                Min_date = objData.GetMax_MinDate(0, "MIN", strDbType)
                Max_date = objData.GetMax_MinDate(0, "MAX", strDbType)
                Min_date = New DateTime(Min_date.Year, Min_date.Month, 1)
                Max_date = New DateTime(Max_date.Year, Max_date.Month, 1)

                Max_date = Custom_Date(Max_date, "M", "F")
                ' The pickers are limited only when the earliest date is later than 1 Jan 1900;
                ' otherwise they keep their default range.
                If Min_date.Date > "01/01/1900" Then
                    ' From and Till get the same bounds, so neither can pick a month outside the
                    ' stored data.
                    dtp_From.MinDate = Min_date.Date
                    dtp_From.MaxDate = Max_date.Date
                    dtp_Till.MinDate = Min_date.Date
                    dtp_Till.MaxDate = Max_date.Date
                End If
            End Using
            ' Any other application type leaves the tab caption as designed.
            If m_Variable.intGlobalAppType = 1 Then
                tp_school.Text = " School "
            ElseIf m_Variable.intGlobalAppType = 2 Then
                tp_school.Text = " College "
            ElseIf m_Variable.intGlobalAppType = 3 Then
                tp_school.Text = " Institute "
            End If

            ' Runs first because Get_Session ends in Get_ID, which sets the intSessionID that
            ' Fill_ClassGrid passes to its query.
            Get_Session()
            Fill_AllGrid()
            Fill_ClassGrid()
            Fill_comboBox()
            AddHandler Me.Paint, AddressOf BorderPaint
            ' Invalidate repaints the whole form on every resize, so the Paint handler redraws the
            ' border at the new size.
            AddHandler Me.Resize, AddressOf Invalidate
            AddHeaderCheckBox()

            'Handle MouseClick and KeyUp Event of the Header CheckBox .This is done to check and uncheck all rows of the DataGridView 
            AddHandler HeaderCheckBox.KeyUp, AddressOf HeaderCheckBox_KeyUp
            AddHandler HeaderCheckBox.MouseClick, AddressOf HeaderCheckBox_MouseClick
            ' Fill_AllGrid also sets blnLoad to True without clearing it, so this is the one place
            ' it is lowered after loading.
            blnLoad = False

            chk_AllStudent.Checked = False
            ' TotalCheckBoxes is taken from the student grid's row count before the toggle below,
            ' and the checked count starts at zero.
            TotalCheckBoxes = dgv_Student.RowCount
            TotalCheckedCheckBoxes = 0
            ' Each False/True change raises CheckedChanged, so the box is checked once and then
            ' cleared; it ends unchecked and hidden.
            chk_AllStudent.Checked = True
            chk_AllStudent.Visible = False
            chk_AllStudent.Checked = False

        Catch ex As Exception
            ' Errors are shown rather than rethrown, so the form still opens with whatever was
            ' filled before the failure.
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub Fill_comboBox()
        Try

            ddl_FilterBy.Items.Clear()
            ddl_FilterBy.Items.Add("Period Wise")
            ddl_FilterBy.Items.Add("Date Wise")
            ' Index 1 makes "Date Wise" the default filter.
            ddl_FilterBy.SelectedIndex = 1

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub Get_Session()
        Try
            Using objData As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "DEFAULT_SESSION", strDbType, 1)
                Dt_Session = objData.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            ' The selection is reset before the items are cleared, and the list is then rebound to
            ' the session table by name and id.
            ddl_Session.SelectedIndex = -1
            ddl_Session.Items.Clear()

            ddl_Session.LoadingType = CustomComboBox.CaricamentoCombo.DatiDaTabella
            ddl_Session.SourceDataString = New String() {"session_name", "id"}
            ddl_Session.SourceDataTable = Dt_Session
            ' With no sessions nothing is selected, the text stays empty and Get_ID sets
            ' intSessionID to 0.
            If Dt_Session.Rows.Count > 0 Then
                ddl_Session.SelectedIndex = 0
            End If
            Get_ID()

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try

    End Sub
    Private Sub Get_ID()
        Try
            Dim arrFilter() As DataRow
            ' Single quotes are doubled so the name is a valid DataTable.Select literal; a name
            ' A'B becomes the filter session_name='A''B'.
            arrFilter = Dt_Session.Select("session_name='" & ddl_Session.Text.Replace("'", "''") & "'")
            If arrFilter.Length > 0 Then
                ' If several rows share the name, the first match gives the id.
                intSessionID = CInt(arrFilter(0)("id").ToString)
            Else
                intSessionID = 0
            End If

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub Fill_AllGrid()
        Try
            blnLoad = True
            ' The company list is fetched for the current user id.
            Using objData As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "SELECT_COMPANY", strDbType, m_Variable.intGlobalUserID)
                Dt_School = objData.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            ' The old binding is cleared before the new table is bound, and the grid's columns are
            ' then set up one by one.
            dgv_school.DataSource = Nothing
            dgv_school.DataSource = Dt_School
            dgv_school.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_school.CreateTextBox("id", "id", 0, True, False)
            dgv_school.CreateTextBox("school_nm", "Name", 200, True, True)

            dgv_school.MultiSelect = False
            dgv_school.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            dgv_school.Columns("school_nm").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            ' Copy gives an independent table, so later changes to Dt_School do not reach
            ' Dt_SearchSchool.
            Dt_SearchSchool = Dt_School.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
        ' A separate Try lets the branch grid still load when the school grid has failed.
        Try
            ' Branches are fetched for the same user id as the schools.
            Using objData As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "BRANCH_REP", strDbType, m_Variable.intGlobalUserID)
                dt_Branch = objData.GetMaster(0, strDbType).Tables("Master_info")
            End Using
            dgv_Branch.DataSource = Nothing
            dgv_Branch.DataSource = dt_Branch
            dgv_Branch.CreateCheckBox("chk", "", 30, False, True, False, False)
            dgv_Branch.CreateTextBox("name", "Name", 150, True, True)
            dgv_Branch.CreateTextBox("branch_phoneno", "Phone No", 100, True, True)
            dgv_Branch.CreateTextBox("branch_mobileno", "Mobile No", 100, True, True)
            dgv_Branch.CreateTextBox("branch_email", "", 100, True, False)
            dgv_Branch.CreateTextBox("address", "", 100, True, False)
            dgv_Branch.CreateTextBox("remarks", "", 100, True, False)
            dgv_Branch.CreateTextBox("addressL1", "", 100, True, False)
            dgv_Branch.CreateTextBox("addressL2", "", 100, True, False)
            dgv_Branch.CreateTextBox("country_id", "", 100, True, False)
            dgv_Branch.CreateTextBox("state_id", "", 100, True, False)
            dgv_Branch.CreateTextBox("city_id", "", 100, True, False)
            dgv_Branch.CreateTextBox("pin_code", "", 100, True, False)
            dgv_Branch.CreateTextBox("auto_series", "", 100, True, False)
            dgv_Branch.CreateTextBox("prefix", "", 100, True, False)
            dgv_Branch.CreateTextBox("suffix", "", 100, True, False)
            dgv_Branch.CreateTextBox("start_no", "", 100, True, False)
            dgv_Branch.CreateTextBox("numeric_width", "", 100, True, False)
            dgv_Branch.CreateTextBox("pad_char", "", 100, True, False)
            dgv_Branch.CreateTextBox("pf_no", "", 300, True, False)
            dgv_Branch.CreateTextBox("pf_alwd", "Class Name", 300, True, False)
            dgv_Branch.CreateTextBox("pf_startfrom", "Class Name", 300, True, False)
            dgv_Branch.CreateTextBox("pf_office", "Class Name", 300, True, False)
            dgv_Branch.CreateTextBox("esic_alwd", "Class Name", 300, True, False)
            dgv_Branch.CreateTextBox("esic_no", "Class Name", 300, True, False)
            dgv_Branch.CreateTextBox("esic_startfrom", "Class Name", 300, True, False)
            dgv_Branch.CreateTextBox("esic_office", "Class Name", 300, True, False)
            dgv_Branch.CreateTextBox("id", "Id", 0, True, False)
            dgv_Branch.MultiSelect = False
            dgv_Branch.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
            dgv_Branch.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            ' Dt_Searchbranch is its own copy of the branch table, so the branch grid's table and
            ' this copy change independently.
            Dt_Searchbranch = dt_Branch.Copy
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    Private Sub Fill_ClassGrid()
        Try
            Try
                ' Classes are fetched for the current session and today's date, so Get_Session
                ' must already have set intSessionID.
                Using objData As New BCLEFM.TORMENEXCommonMaster(m_Variable.G_ConString, "CLASS_SECTION", strDbType, m_Variable.intGlobalUserID)
                    Dt_class = objData.GetMasterById(intSessionID, Date.Now, strDbType).Tables("Master_info")
                End Using
                dgv_Class.DataSource = Nothing
                dgv_Class.DataSource = Dt_class
                dgv_Class.CreateCheckBox("chk", "", 30, False, True, False, False)
                dgv_Class.CreateTextBox("class_name", "Name", 80, True, True)
                dgv_Class.CreateTextBox("parent_id", "Name", 100, True, False)
                dgv_Class.CreateTextBox("disp_name", "Display Name", 200, True, True)
                dgv_Class.CreateTextBox("seniority", "Name", 100, True, False)
                dgv_Class.CreateTextBox("total_duration", "Name", 100, True, False)
                dgv_Class.CreateTextBox("tot_student", "Total Student", 100, True, True)
                dgv_Class.CreateTextBox("id", "Id", 0, True, False)
                dgv_Class.MultiSelect = False
                dgv_Class.AlternatingRowsDefaultCellStyle.BackColor = Color.Bisque
                dgv_Class.Columns("class_name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                ' As with schools and branches, the class table is copied before the user can
                ' change the grid.
                Dt_Searchclass = Dt_class.Copy

            Catch ex As Exception
                ShowErrorMessage(ex)
            End Try

        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
#End Region
End Class
