Imports System.Data.SqlClient
Imports BCLEFM
Imports Ixdador

''' <summary>
''' The masters of the Master menu: the list panel (UserControlMain) each item opens, its New,
''' Modify and Delete buttons and the forms they open, on a database made from the program's scripts.
''' </summary>
<Collection("SqlServer")>
Public Class MasterTests
    Private ReadOnly fixture As SqlServerFixture
    Private strCon As String

    Public Sub New(ByVal fixture As SqlServerFixture)
        Me.fixture = fixture
    End Sub

    Private Sub NewDatabase(ByVal ParamArray statements() As String)
        strCon = fixture.NewDatabase()
        Exec(statements)
        m_Variable.G_ConString = strCon
        m_Variable.blnSqlServer = True
        m_Variable.intGlobalUserID = 1
    End Sub

    Private Sub Exec(ByVal ParamArray statements() As String)
        Using con As New SqlConnection(strCon)
            con.Open()
            For Each strSql As String In statements
                Using cmd As New SqlCommand(strSql, con)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    Private Function Query(ByVal strSql As String) As DataTable
        Dim dt As New DataTable
        Using da As New SqlDataAdapter(strSql, strCon)
            da.Fill(dt)
        End Using
        Return dt
    End Function

    ''' <summary>
    ''' Runs act (a click that opens a dialog of type T), fills that dialog with onForm once it is
    ''' shown, and answers every message box with Yes; returns the message boxes' captions.
    ''' </summary>
    Private Shared Function Driving(Of T As Form)(ByVal act As Action, ByVal onForm As Action(Of T), Optional ByVal strFile As String = Nothing) As List(Of String)
        Dim captions As New List(Of String)
        Dim blnDone As Boolean
        Dim frmDialog As Form = Nothing
        Dim intTicks, intFileTicks As Integer
        Using tmr As New Timer()
            tmr.Interval = 50
            AddHandler tmr.Tick, Sub()
                                     ' A dialog still open 10 seconds after it was filled is closed, so the test fails rather than waits.
                                     If frmDialog IsNot Nothing Then intTicks += 1
                                     If intTicks = 200 Then frmDialog.Close()
                                     For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                         If frm.GetType().Name = "MessageBoxForm" Then
                                             captions.Add(frm.Text)
                                             frm.DialogResult = DialogResult.Yes
                                         ElseIf frm.GetType().Name = "DialogForm" AndAlso strFile IsNot Nothing AndAlso frm.Visible Then
                                             ' A file dialog, once shown: the file name goes into its editable combo, then Open or
                                             ' Save; still open 10 seconds later, Cancel, so the test fails rather than waits.
                                             intFileTicks += 1
                                             Dim strName As String = strFile
                                             Dim cboName As ComboBox = frm.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                                             Dim btnOk As Button = frm.Controls.OfType(Of Button)().First(Function(c) If(intFileTicks = 1, c.Text = "Open" Or c.Text = "Save", c.Text = "Cancel"))
                                             If intFileTicks = 1 OrElse intFileTicks = 200 Then
                                                 frm.BeginInvoke(Sub()
                                                                     cboName.Text = strName
                                                                     btnOk.PerformClick()
                                                                 End Sub)
                                             End If
                                         ElseIf TypeOf frm Is T AndAlso Not blnDone AndAlso frm.Visible Then
                                             blnDone = True
                                             frmDialog = frm
                                             frm.BeginInvoke(Sub() onForm(CType(frm, T)))
                                         End If
                                     Next
                                 End Sub
            tmr.Start()
            act()
            tmr.Stop()
        End Using
        ' The dialog closes itself without being disposed, as the list panel leaves it.
        If frmDialog IsNot Nothing Then frmDialog.Dispose()
        Return captions
    End Function

    ''' <summary>Runs act, answering every message box it shows with Yes; returns their captions.</summary>
    Private Shared Function Answering(ByVal act As Action) As List(Of String)
        Return Driving(Of MessageBoxAnswered)(act, Sub(frm)
                                                   End Sub)
    End Function

    Private Class MessageBoxAnswered
        Inherits Form
    End Class

    ''' <summary>The list panel the menu item opens, shown on a form.</summary>
    Private Shared Function OpenList(ByVal strTag As String) As UserControlMain
        Dim frm As New Form()
        Dim uc As New UserControlMain(strTag, strTag)
        frm.Controls.Add(uc)
        frm.Show()
        Application.DoEvents()
        Return uc
    End Function

    ''' <summary>Makes the row whose strColumn reads strValue the list's current record.</summary>
    Private Shared Sub SelectRow(ByVal uc As UserControlMain, ByVal strColumn As String, ByVal strValue As String)
        For Each row As DataGridViewRow In uc.DgvMain.Rows
            If row.Cells(strColumn).Value.ToString = strValue Then
                uc.DgvMain.CurrentCell = Nothing
                uc.DgvMain.CurrentCell = row.Cells(strColumn)
                Exit Sub
            End If
        Next
        Throw New InvalidOperationException(strValue & " is not listed")
    End Sub

    Private Shared Function Listed(ByVal uc As UserControlMain, ByVal strColumn As String) As List(Of String)
        Return uc.DgvMain.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(strColumn).Value.ToString).ToList()
    End Function

    Private Shared Sub Close(ByVal uc As UserControlMain)
        uc.FindForm().Dispose()
    End Sub

    <Fact>
    Public Sub Sundry_master_is_added_and_modified_from_its_list()
        NewDatabase()
        Dim uc As UserControlMain = OpenList("RELIGION")
        Assert.Empty(Listed(uc, "name"))

        Driving(Of frm_CommonMaster)(AddressOf uc.btn_New.PerformClick,
                                     Sub(frm)
                                         frm.txt_Name.Text = "Hindu"
                                         frm.txt_Remarks.Text = "first"
                                         frm.btn_Save.PerformClick()
                                     End Sub)
        Driving(Of frm_CommonMaster)(AddressOf uc.btn_New.PerformClick,
                                     Sub(frm)
                                         frm.txt_Name.Text = "Sikh"
                                         frm.btn_Save.PerformClick()
                                     End Sub)
        Assert.Equal({"Hindu", "Sikh"}, Listed(uc, "name"))

        Dim strShown As String = ""
        SelectRow(uc, "name", "Sikh")
        Driving(Of frm_CommonMaster)(AddressOf uc.btn_Modify.PerformClick,
                                     Sub(frm)
                                         strShown = frm.txt_Name.Text
                                         frm.txt_Name.Text = "Jain"
                                         frm.btn_Save.PerformClick()
                                     End Sub)
        Assert.Equal("Sikh", strShown)
        Assert.Equal({"Hindu", "Jain"}, Listed(uc, "name"))
        Assert.Equal(2, Query("select * from emp_common_master where tag_type='RELIGION'").Rows.Count)
        Close(uc)
    End Sub

    <Fact>
    Public Sub Sundry_master_form_refuses_an_empty_or_a_taken_name()
        NewDatabase("insert into emp_common_master (id,name,tag_type,disp_name,remarks) values (1,'B+','BLOODGROUP','','')")
        Dim uc As UserControlMain = OpenList("BLOODGROUP")
        Dim blnOpen As Boolean

        Dim captions As List(Of String) = Driving(Of frm_CommonMaster)(AddressOf uc.btn_New.PerformClick,
                                     Sub(frm)
                                         frm.btn_Save.PerformClick()
                                         frm.txt_Name.Text = "B+"
                                         frm.btn_Save.PerformClick()
                                         blnOpen = frm.Visible
                                         frm.btn_Exit.PerformClick()
                                     End Sub)

        Assert.Equal({"Name is Required", "Name Already Exist   "}, captions.ToArray())
        Assert.True(blnOpen)
        Assert.Equal({"B+"}, Listed(uc, "name"))
        Close(uc)
    End Sub

    <Fact>
    Public Sub Delete_removes_a_free_master_and_refuses_one_in_use()
        NewDatabase("insert into emp_common_master (id,name,tag_type,disp_name,remarks) values (1,'Accounts','DEPARTMENT','','')",
                    "insert into emp_common_master (id,name,tag_type,disp_name,remarks) values (2,'Stores','DEPARTMENT','','')",
                    "insert into emp_common_master (id,name,tag_type,disp_name,remarks) values (3,'Library','DEPARTMENT','','')",
                    "insert into employees (employee_id,employee_code,employee_fname,department_id) values (7,'7','Asha',1)",
                    "insert into parent_detail (student_id,m_department) values (9,3)")
        Dim uc As UserControlMain = OpenList("DEPARTMENT")

        SelectRow(uc, "name", "Accounts")
        Dim captions As List(Of String) = Answering(AddressOf uc.btn_Delete.PerformClick)
        Assert.Equal({"Delete not completed  "}, captions.ToArray())

        ' A department a student's parent works in is in use too.
        SelectRow(uc, "name", "Library")
        Assert.Equal({"Delete not completed  "}, Answering(AddressOf uc.btn_Delete.PerformClick).ToArray())

        SelectRow(uc, "name", "Stores")
        captions = Answering(AddressOf uc.btn_Delete.PerformClick)
        Assert.Equal({"Delete"}, captions.ToArray())
        Assert.Equal({"Accounts", "Library"}, Listed(uc, "name"))
        Close(uc)
    End Sub

    <Fact>
    Public Sub Delete_checks_the_record_current_when_the_list_opens_once_the_list_is_clicked()
        NewDatabase("insert into emp_common_master (id,name,tag_type,disp_name,remarks) values (1,'Accounts','DEPARTMENT','','')",
                    "insert into employees (employee_id,employee_code,employee_fname,department_id) values (7,'7','Asha',1)")
        Dim uc As UserControlMain = OpenList("DEPARTMENT")
        uc.txt_Search.Focus()
        uc.DgvMain.Focus()
        Assert.Equal({"Delete not completed  "}, Answering(AddressOf uc.btn_Delete.PerformClick).ToArray())
        Close(uc)
    End Sub

    <Fact>
    Public Sub Country_state_and_city_are_added_each_under_its_parent()
        NewDatabase()
        Dim uc As UserControlMain = OpenList("COUNTRY")
        Driving(Of frm_CountryStateCity)(AddressOf uc.btn_New.PerformClick,
                                         Sub(frm)
                                             frm.txt_Name.Text = "India"
                                             frm.btn_Save.PerformClick()
                                         End Sub)
        Assert.Equal({"India"}, Listed(uc, "name"))
        Close(uc)

        uc = OpenList("STATE")
        Dim captions As List(Of String) = Driving(Of frm_CountryStateCity)(AddressOf uc.btn_New.PerformClick,
                                         Sub(frm)
                                             frm.txt_Name.Text = "Kerala"
                                             frm.btn_Save.PerformClick()
                                             frm.ddl_Parent.SelectedIndex = 0
                                             frm.btn_Save.PerformClick()
                                         End Sub)
        Assert.Equal({"Country is Required", "Save", "Save"}, captions.ToArray())
        Assert.Equal({"India"}, Listed(uc, "country"))
        Close(uc)

        uc = OpenList("CITY")
        Driving(Of frm_CountryStateCity)(AddressOf uc.btn_New.PerformClick,
                                         Sub(frm)
                                             frm.ddl_Parent.SelectedIndex = 0
                                             frm.txt_Name.Text = "Kochi"
                                             frm.txt_PinCode.Text = "682001"
                                             frm.txt_StdCode.Text = "0484"
                                             frm.btn_Save.PerformClick()
                                         End Sub)
        Dim strParent As String = ""
        SelectRow(uc, "name", "Kochi")
        Driving(Of frm_CountryStateCity)(AddressOf uc.btn_Modify.PerformClick,
                                         Sub(frm)
                                             strParent = frm.ddl_Parent.Text
                                             frm.txt_PinCode.Text = "682011"
                                             frm.btn_Save.PerformClick()
                                         End Sub)
        Assert.Equal("Kerala", strParent)
        Dim dt As DataTable = Query("select a.name, a.pin_code, a.std_code, b.name as state from country_state_city a inner join country_state_city b on a.parent_id=b.id where a.tag_type='CITY'")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal({"Kochi", "682011", "0484", "Kerala"}, dt.Rows(0).ItemArray.Select(Function(o) o.ToString).ToArray())
        Close(uc)
    End Sub
    <Fact>
    Public Sub College_is_added_and_its_logo_kept_in_tbl_image_and_shown_again()
        NewDatabase()
        Dim strLogo As String = IO.Path.Combine(IO.Path.GetTempPath(), "college-logo-" & Guid.NewGuid().ToString("N") & ".png")
        Using bmp As New Bitmap(8, 8)
            bmp.SetPixel(1, 1, Color.Red)
            bmp.Save(strLogo, Imaging.ImageFormat.Png)
        End Using
        Dim uc As UserControlMain = OpenList("SCHOOLMST")
        Driving(Of frm_SchoolMaster)(AddressOf uc.btn_New.PerformClick,
                                     Sub(frm)
                                         frm.txt_code.Text = "C1"
                                         frm.txt_name.Text = "City College"
                                         frm.txt_address1.Text = "MG Road"
                                         frm.txt_PhoneNo.Text = "0484 2345678"
                                         frm.txt_email.Text = "office@city.edu"
                                         frm.btn_Save.PerformClick()
                                     End Sub)
        Assert.Equal({"City College"}, Listed(uc, "school_nm"))

        Dim blnLogo As Boolean = True
        SelectRow(uc, "school_nm", "City College")
        Driving(Of frm_SchoolMaster)(AddressOf uc.btn_Modify.PerformClick,
                                     Sub(frm)
                                         blnLogo = frm.pic_SchoolLogo.Image IsNot Nothing
                                         GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.LinkLbl_Logo, {New LinkLabelLinkClickedEventArgs(frm.LinkLbl_Logo.Links(0))})
                                         frm.btn_Save.PerformClick()
                                     End Sub, strLogo)
        Assert.False(blnLogo)
        Assert.Equal(IO.File.ReadAllBytes(strLogo), CType(Query("select img_data from tbl_image where emp_id=1 and img_tag='School_Logo'").Rows(0)(0), Byte()))

        ' Saved again without a new logo, the college keeps the one it has.
        SelectRow(uc, "school_nm", "City College")
        Driving(Of frm_SchoolMaster)(AddressOf uc.btn_Modify.PerformClick,
                                     Sub(frm)
                                         blnLogo = frm.pic_SchoolLogo.Image IsNot Nothing
                                         frm.txt_website.Text = "city.edu"
                                         frm.btn_Save.PerformClick()
                                     End Sub)
        Assert.True(blnLogo)
        SelectRow(uc, "school_nm", "City College")
        Driving(Of frm_SchoolMaster)(AddressOf uc.btn_View.PerformClick,
                                     Sub(frm)
                                         blnLogo = frm.pic_SchoolLogo.Image IsNot Nothing
                                         frm.btn_Exit.PerformClick()
                                     End Sub)
        Assert.True(blnLogo)
        Assert.Equal("city.edu", Query("select website from school_master").Rows(0)(0))
        Close(uc)
        IO.File.Delete(strLogo)
    End Sub
    <Fact>
    Public Sub Branch_is_added_with_its_place_and_modified()
        NewDatabase("insert into country_state_city (id,name,parent_id,tag_type) values (1,'India',0,'COUNTRY')",
                    "insert into country_state_city (id,name,parent_id,tag_type) values (2,'Kerala',1,'STATE')",
                    "insert into country_state_city (id,name,parent_id,tag_type) values (3,'Kochi',2,'CITY')")
        Dim uc As UserControlMain = OpenList("BRANCH")
        Driving(Of frm_BranchMaster)(AddressOf uc.btn_New.PerformClick,
                                     Sub(frm)
                                         frm.txt_Branch.Text = "Kochi Campus"
                                         frm.ddl_Country.Text = "India"
                                         frm.ddl_State.Text = "Kerala"
                                         frm.ddl_City.Text = "Kochi"
                                         frm.txt_PhoneNo.Text = "0484 111"
                                         frm.btn_Save.PerformClick()
                                     End Sub)
        SelectRow(uc, "name", "Kochi Campus")
        Driving(Of frm_BranchMaster)(AddressOf uc.btn_Modify.PerformClick,
                                     Sub(frm)
                                         frm.txt_Remarks.Text = "main"
                                         frm.btn_Save.PerformClick()
                                     End Sub)
        Assert.Equal({"Kochi Campus"}, Listed(uc, "name"))
        Assert.Equal({"0484 111", "Kochi Kerala  India", "India", "main"}, {Listed(uc, "branch_phoneno")(0), Listed(uc, "address")(0), Listed(uc, "country_id")(0), Listed(uc, "remarks")(0)})
        Close(uc)
    End Sub

    <Fact>
    Public Sub Employee_group_keeps_its_rules_and_second_weekly_off_as_the_attendance_code_reads_them()
        NewDatabase("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (1,1,0,'Duplicate Check Minute',0,'')",
                    "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (2,2,0,'Consider Last IN Punch as Missed Punch',0,'')",
                    "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (15,15,0,'If Employee Comes Late beyond Permitted Time, Deduct',0,'')")
        Dim uc As UserControlMain = OpenList("CATEGORY")
        Driving(Of frm_CategoryMaster)(AddressOf uc.btn_New.PerformClick,
                                       Sub(frm)
                                           frm.txt_Name.Text = "Teaching"
                                           frm.dtp_ApplicableDate.Value = #4/1/2025#
                                           frm.dtp_StartDay.Value = #1/26/1900#
                                           frm.ddl_SecondWeeklyOff.SelectedIndex = 6
                                           frm.dgv_WeeklyII_Status.Item("chk", 1).Value = 1
                                           frm.dgv_WeeklyII_Status.Item("chk", 5).Value = 1
                                           frm.dgv_Rules.Item("applied", 0).Value = 1
                                           frm.dgv_Rules.Item("time_value", 0).Value = 5
                                           frm.dgv_Rules.Item("applied", 2).Value = 1
                                           frm.dgv_Rules.Item("deduct_value", 2).Value = "Half Day"
                                           frm.btn_Save.PerformClick()
                                       End Sub)
        Assert.Equal({"Teaching"}, Listed(uc, "name"))
        Assert.Equal({"Saturday"}, Listed(uc, "second_weekly_off"))

        Dim dtRules As DataTable = Query("select rule_id, applied, time_value, deduct_value, first_weekly_off, day(att_start_date) from category_master_tra where id=1 order by rule_id")
        Assert.Equal({"1 1 5  Sunday 26", "2 0 0  Sunday 26", "15 1 0 Half Day Sunday 26"},
                     dtRules.Rows.Cast(Of DataRow)().Select(Function(r) String.Join(" ", r.ItemArray)).ToArray())
        Assert.Equal(3, Query("select * from category_master where id=1 and applicable_date='2025-04-01'").Rows.Count)
        Assert.Equal({"2", "100"}, Query("select weekday_no from secondweeklyoff_tra where category_id=1 and date_apply='2025-04-01' order by weekday_no").Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString).ToArray())

        ' Modified: the rules are replaced, the second weekly off weeks too, and the group's
        ' combo for the employee master lists it once.
        SelectRow(uc, "name", "Teaching")
        Dim blnWeek As Boolean
        Driving(Of frm_CategoryMaster)(AddressOf uc.btn_Modify.PerformClick,
                                       Sub(frm)
                                           blnWeek = CInt(frm.dgv_WeeklyII_Status.Item("chk", 5).Value) = 1
                                           frm.dgv_WeeklyII_Status.Item("chk", 5).Value = 0
                                           frm.dgv_Rules.Item("applied", 0).Value = 0
                                           frm.btn_Save.PerformClick()
                                       End Sub)
        Assert.True(blnWeek)
        Assert.Equal(0, CInt(Query("select sum(applied) from category_master_tra where id=1 and rule_id=1").Rows(0)(0)))
        Assert.Equal(1, Query("select * from secondweeklyoff_tra where category_id=1").Rows.Count)
        Using objCombo As New TORMENEXCommonMaster(strCon, "EMPCATEGORY_COMBO", "SQL", 1)
            Assert.Equal({"Teaching"}, objCombo.GetMaster(0, "SQL").Tables("Master_info").Rows.Cast(Of DataRow)().Select(Function(r) r("name").ToString).ToArray())
        End Using
        Close(uc)
    End Sub

    <Fact>
    Public Sub Holiday_and_holiday_group_are_listed_by_year_and_a_holiday_in_a_group_is_kept()
        NewDatabase()
        Dim uc As UserControlMain = OpenList("HOLIDAYMST")
        For Each objHoliday In {New With {.Name = "Republic Day", .Day = #1/26/2025#}, New With {.Name = "Onam", .Day = #9/5/2025#}, New With {.Name = "Onam", .Day = #8/26/2026#}}
            Driving(Of frm_HolidayMaster)(AddressOf uc.btn_New.PerformClick,
                                          Sub(frm)
                                              frm.txt_Name.Text = objHoliday.Name
                                              frm.dtp_Date.Value = objHoliday.Day
                                              frm.btn_Save.PerformClick()
                                          End Sub)
        Next
        ' The same holiday on the same date is refused.
        Dim captions As List(Of String) = Driving(Of frm_HolidayMaster)(AddressOf uc.btn_New.PerformClick,
                                          Sub(frm)
                                              frm.txt_Name.Text = "Onam"
                                              frm.dtp_Date.Value = #9/5/2025#
                                              frm.btn_Save.PerformClick()
                                              frm.btn_Exit.PerformClick()
                                          End Sub)
        Assert.Equal({"Duplicate Holiday   "}, captions.ToArray())
        Assert.Equal({"2026", "2025"}, uc.ddl_Show.Items.Cast(Of Object)().Select(Function(o) o.ToString).ToArray())
        uc.ddl_Show.SelectedIndex = 1
        Assert.Equal({"26/01/2025", "05/09/2025"}, Listed(uc, "holiday_date"))
        Assert.Equal({"Sunday", "Friday"}, Listed(uc, "holiday_day"))
        Close(uc)

        uc = OpenList("HOLIDAYGROUP")
        uc.ddl_Show.SelectedIndex = 1
        Driving(Of frm_HolidayGroup)(AddressOf uc.btn_New.PerformClick,
                                     Sub(frm)
                                         frm.txt_GroupName.Text = "Kerala"
                                         frm.dgv_Holiday.Item("chk", 1).Value = 1
                                         frm.btn_Save.PerformClick()
                                     End Sub)
        Assert.Equal({"Kerala"}, Listed(uc, "group_name"))
        ' The next year's holiday joins the group, whose name changes for all its years.
        uc.ddl_Show.SelectedIndex = 0
        SelectRow(uc, "group_name", "Kerala")
        Driving(Of frm_HolidayGroup)(AddressOf uc.btn_Modify.PerformClick,
                                     Sub(frm)
                                         frm.txt_GroupName.Text = "Kerala Staff"
                                         frm.dgv_Holiday.Item("chk", 0).Value = 1
                                         frm.btn_Save.PerformClick()
                                     End Sub)
        Assert.Equal({"Kerala Staff"}, Listed(uc, "group_name"))
        Assert.Equal({"2:Kerala Staff", "3:Kerala Staff"}, Query("select holiday_id, group_name from holidaygroup_master order by holiday_id").Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString & ":" & r(1).ToString).ToArray())
        Close(uc)

        ' Onam of 2025 belongs to the group, so it can't be deleted; Republic Day can.
        uc = OpenList("HOLIDAYMST")
        uc.ddl_Show.SelectedIndex = 1
        SelectRow(uc, "holiday_date", "05/09/2025")
        Assert.Equal({"Delete not completed  "}, Answering(AddressOf uc.btn_Delete.PerformClick).ToArray())
        SelectRow(uc, "holiday_date", "26/01/2025")
        Assert.Equal({"Delete"}, Answering(AddressOf uc.btn_Delete.PerformClick).ToArray())
        Assert.Equal({"Onam", "Onam"}, Query("select name from holiday_master").Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString).ToArray())
        Close(uc)
    End Sub
    <Fact>
    Public Sub List_exports_the_rows_it_shows_to_the_chosen_file()
        NewDatabase("insert into emp_common_master (id,name,tag_type,disp_name,remarks) values (1,'Graduate','QUALIFICATION','','degree')",
                    "insert into emp_common_master (id,name,tag_type,disp_name,remarks) values (2,'Diploma','QUALIFICATION','','')")
        Dim strFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "qualification-" & Guid.NewGuid().ToString("N") & ".xlsx")
        Dim uc As UserControlMain = OpenList("QUALIFICATION")
        SelectRow(uc, "name", "Diploma")
        uc.txt_Search.Text = "Gr"

        Assert.Equal({"Export"}, Driving(Of MessageBoxAnswered)(AddressOf uc.btn_Export.PerformClick, Sub(frm)
                                                                                                  End Sub, strFile).ToArray())
        Assert.Equal({"QUALIFICATION,", "Qualification Name,Remarks", "Graduate,degree"}, IO.File.ReadAllLines(strFile).Select(Function(l) l.TrimStart(ChrW(&HFEFF))).ToArray())
        Close(uc)
        IO.File.Delete(strFile)
    End Sub
End Class
