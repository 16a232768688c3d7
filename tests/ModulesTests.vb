Imports System.Data.SqlClient
Imports System.IO
Imports Ixdador

''' <summary>
''' The settings and licence files the start path reads, and the licence string it decodes.
''' </summary>
Public Class StartupFileTests

    ' The seven fields Time.Admin_Load takes from start_up.ini, in its order.
    <Fact>
    Public Sub StartUpIniSavedEncodedReadsBackIntoTheSevenFields()
        Dim strPath As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & "start_up.ini")
        Try
            Assert.True(IOFunction.SaveEncriptFile(strPath, "SQL^SQL^NO^127.0.0.1,1433^sa^Campus#2024^Server"))
            Assert.DoesNotContain("Campus#2024", File.ReadAllText(strPath))

            Dim strSplitData() As String = IOFunction.ReadDecriptFile(strPath).ToString.Split("^")

            Assert.Equal({"SQL", "SQL", "NO", "127.0.0.1,1433", "sa", "Campus#2024", "Server"}, strSplitData)
        Finally
            File.Delete(strPath)
        End Try
    End Sub

    ' The trial licence as Save_DemoLic joins it and ValidateActivatedLic splits and reads it.
    <Fact>
    Public Sub TrialLicenceStringDecodesToItsFieldsAndDates()
        Dim dtFrom As New DateTime(2024, 2, 27, 9, 15, 0)
        Dim dtTill As DateTime = dtFrom.Date.AddDays(7).AddHours(23).AddMinutes(59).AddSeconds(59)
        Dim strLicData As String = "Trial^" & dtFrom.ToString("yyyy-MM-dd") & "^" & dtTill.ToString("yyyy-MM-dd HH:mm:ss") & "^A^V^10^150^500^Server^Trial^HOST-01^Microsoft Windows 10 Pro|C:\WINDOWS^BFEBFBFF000906EA^/7QX2L42/CN1296^WD-WX11A ^17054031872"

        Dim str() As String = EncDec.DecryptString(EncDec.EncryptData(strLicData)).Split(Chr(94))

        Assert.Equal(16, str.Length)
        Assert.Equal("Microsoft Windows 10 Pro|C:\WINDOWS", str(11))
        Assert.Equal("WD-WX11A ", str(14))
        Assert.Equal(dtFrom.Date, ModGeneral.stringToDate(str(1), "yyyy-MM-dd"))
        Assert.Equal(New DateTime(2024, 3, 5, 23, 59, 59), ModGeneral.stringToDate(str(2), "yyyy-MM-dd HH:mm:ss"))
    End Sub

    ' frmLogin compares EncryptData of the typed password with login_info.user_password, where
    ' the seeded administrator holds the encoding of "admin".
    <Fact>
    Public Sub PasswordEncodingIsStableAndMatchesTheSeededAdministrator()
        Assert.Equal("pkpnpwpspx", EncDec.EncryptData("admin"))
        Assert.NotEqual(EncDec.EncryptData("admin"), EncDec.EncryptData("Admin"))
    End Sub

    ' ValidateActivatedLic reports REGDEL when the registry value cannot be decoded.
    <Fact>
    Public Sub ForeignTextIsNotTakenForALicence()
        Assert.ThrowsAny(Of Exception)(Function() EncDec.DecryptString("Trial^2024-01-01"))
    End Sub

End Class

''' <summary>
''' The lists the report and attendance screens pass to SortTable and Custom_Date.
''' </summary>
Public Class ListAndRangeTests

    ' Fill_Master_Filter_Combo appends an "All" row with id 0 and sorts so that index 0 is "All".
    <Fact>
    Public Sub SortTablePutsTheAllRowFirstInTheSameTable()
        Dim Dt_Branch As New DataTable
        Dt_Branch.Columns.Add("id", GetType(Integer))
        Dt_Branch.Columns.Add("name", GetType(String))
        Dt_Branch.Rows.Add(12, "Pune")
        Dt_Branch.Rows.Add(3, "Delhi")
        Dt_Branch.Rows.Add(0, "All")
        Dim dtBound As DataTable = Dt_Branch

        ModGeneral.SortTable(Dt_Branch, "id")

        Assert.Same(dtBound, Dt_Branch)
        Assert.Equal({"All", "Delhi", "Pune"}, Dt_Branch.AsEnumerable().Select(Function(r) r.Field(Of String)("name")).ToArray())
    End Sub

    ' frmLevEntry sorts the month list on LMonth, numbers, not text: 2 before 10.
    <Fact>
    Public Sub SortTableOrdersMonthsByNumber()
        Dim Dt_MonthCombo As New DataTable
        Dt_MonthCombo.Columns.Add("LYear", GetType(Integer))
        Dt_MonthCombo.Columns.Add("LMonth", GetType(Integer))
        Dt_MonthCombo.Columns.Add("MName", GetType(String))
        Dt_MonthCombo.Rows.Add(2024, 10, "October")
        Dt_MonthCombo.Rows.Add(2024, 2, "February")
        Dt_MonthCombo.Rows.Add(0, 0, "All")

        ModGeneral.SortTable(Dt_MonthCombo, "LMonth")

        Assert.Equal({"All", "February", "October"}, Dt_MonthCombo.AsEnumerable().Select(Function(r) r.Field(Of String)("MName")).ToArray())
    End Sub

    ' The report callers filter Dt_EmpList by the ticked branches and search it with the same
    ' table; the report takes the ticked rows the view shows.
    <Fact>
    Public Sub SearchNarrowsTheBranchFilterAndClearingGivesItBack()
        Dim Dt_EmpList As New DataTable
        Dt_EmpList.Columns.Add("chk", GetType(Integer))
        Dt_EmpList.Columns.Add("branch_id", GetType(Integer))
        Dt_EmpList.Columns.Add("Employee Name", GetType(String))
        Dt_EmpList.Rows.Add(1, 1, "Ravi")
        Dt_EmpList.Rows.Add(1, 1, "Asha")
        Dt_EmpList.Rows.Add(1, 2, "Rani")
        Dt_EmpList.DefaultView.RowFilter = "branch_id in (1) "
        Dim Names = Function() Dt_EmpList.DefaultView.ToTable().AsEnumerable().Select(Function(r) r.Field(Of String)("Employee Name")).ToArray()

        Using dgv_EmpList As New DataGridView, txt_Search As New TextBox
            txt_Search.Text = "Ra"
            ModGeneral.Search_Master_TextChanged(Dt_EmpList, dgv_EmpList, "Employee Name", txt_Search, Dt_EmpList)
            Assert.Equal({"Ravi"}, Names())

            txt_Search.Text = "R"
            ModGeneral.Search_Master_TextChanged(Dt_EmpList, dgv_EmpList, "Employee Name", txt_Search, Dt_EmpList)
            Assert.Equal({"Ravi"}, Names())

            txt_Search.Text = ""
            ModGeneral.Search_Master_TextChanged(Dt_EmpList, dgv_EmpList, "Employee Name", txt_Search, Dt_EmpList)
            Assert.Equal({"Ravi", "Asha"}, Names())
        End Using
    End Sub

    ' A month-wise report runs from the 1st to what Custom_Date gives for it.
    <Fact>
    Public Sub MonthWiseRangeEndsOnTheMonthsLastDay()
        Assert.Equal(New Date(2024, 2, 29), ModGeneral.Custom_Date(New Date(2024, 2, 1), "M", "F"))
        Assert.Equal(New Date(2023, 12, 31), ModGeneral.Custom_Date(New Date(2023, 12, 1), "M", "F"))
    End Sub

End Class

''' <summary>
''' The table of selected employees that the attendance and report screens hand to the procedures.
''' </summary>
<Collection("SqlServer")>
Public Class StaticEmployeeTableTests
    Private ReadOnly fixture As SqlServerFixture

    Public Sub New(ByVal fixture As SqlServerFixture)
        Me.fixture = fixture
    End Sub

    Private Shared Function Ids(ByVal strSql As String) As Integer()
        Dim lst As New List(Of Integer)
        Using con As New SqlConnection(m_Variable.G_ConString)
            con.Open()
            Using rdr As SqlDataReader = New SqlCommand(strSql, con).ExecuteReader()
                While rdr.Read()
                    lst.Add(rdr.GetInt32(0))
                End While
            End Using
        End Using
        Return lst.ToArray()
    End Function

    ' UserControl_Attendance passes the ticked rows' employee_id column.
    <Fact>
    Public Sub TickedEmployeesAreInTheTableNamedByStrStaticTable()
        m_Variable.G_ConString = fixture.NewDatabase()
        Dim dt_SelEmployee As New DataTable
        dt_SelEmployee.Columns.Add("employee_id", GetType(Integer))
        For Each intId As Integer In {7, 3, 12}
            dt_SelEmployee.Rows.Add(intId)
        Next

        ModGeneral.CraeteStaticBulk_EmpTable(dt_SelEmployee, "SQL")

        Assert.StartsWith("Emp_Selected_Random", m_Variable.strstaticTable)
        Assert.Equal({3, 7, 12}, Ids("select emp_id from " & m_Variable.strstaticTable & " order by emp_id"))
    End Sub

End Class
