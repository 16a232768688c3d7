Imports System.ComponentModel
Imports Grid = CustomGridView.CustomGridView.CustomGridView

''' <summary>
''' The maker's grid shows a bound table through the columns the forms create, in the order of
''' the Create… calls.
''' </summary>
<Collection("SqlServer")>
Public Class CustomGridViewTests
    Private ReadOnly fixture As SqlServerFixture

    Public Sub New(ByVal fixture As SqlServerFixture)
        Me.fixture = fixture
    End Sub

    Private Shared Function ShiftTable() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("id", GetType(Integer))
        dt.Columns.Add("shift_name")
        dt.Columns.Add("shift_start", GetType(Date))
        dt.Rows.Add(1, "Morning", #1/1/1900 9:00:00 AM#)
        dt.Rows.Add(2, "Night", #1/1/1900 9:30:00 PM#)
        Return dt
    End Function

    <Fact>
    Public Sub CreateTextBoxColumnsShowTheBoundTableRows()
        Using frm As New Form
            Dim dgv As New Grid(New Container) With {.AllowUserToAddRows = False}
            frm.Controls.Add(dgv)

            dgv.DataSource = ShiftTable()
            dgv.CreateTextBox("id", "id", 0, True, False)
            dgv.CreateTextBox("shift_name", "Shift Name", 100, True, True)

            Assert.Equal(2, dgv.Columns.Count)
            Assert.Equal(2, dgv.Rows.Count)
            Assert.Equal("Night", dgv("shift_name", 1).Value)
            Assert.Equal(2, dgv("id", 1).Value)
            Assert.False(dgv.Columns("id").Visible)
        End Using
    End Sub

    ' Forms refill a grid by binding again and creating the same columns again; handlers find the
    ' columns by the index of their Create… call.
    <Fact>
    Public Sub ColumnsCreatedAgainAfterRebindingKeepTheirPlaces()
        Using frm As New Form
            Dim dgv As New Grid(New Container) With {.AllowUserToAddRows = False}
            frm.Controls.Add(dgv)
            For intFill As Integer = 1 To 2
                dgv.DataSource = Nothing
                dgv.DataSource = ShiftTable()
                dgv.CreateTextBox("id", "id", 0, True, False)
                dgv.CreateCheckBox("chk", "", 30, False, True, False, False)
                dgv.CreateTextBox("shift_name", "Shift Name", 100, True, True)
            Next

            Assert.Equal(3, dgv.Columns.Count)
            Assert.Equal(2, dgv.Columns("shift_name").Index)
            Assert.Equal("Morning", dgv(2, 0).Value)
        End Using
    End Sub

    ' Work Status of a processed day (frmPunch_Correction) lists emp_common_master's names: the cell
    ' shows the name of its id, the list opens on it, and a name picked stores its id.
    <Fact>
    Public Sub TableComboShowsTheNameAndStoresTheId()
        Dim strCon As String = fixture.NewDatabase()
        Using con As New SqlClient.SqlConnection(strCon), cmd As New SqlClient.SqlCommand("insert into emp_common_master (id,name,tag_type,disp_name) values (20,'Casual Leave','LEAVETYPE','CL')" & vbLf &
                                                                                         "insert into emp_common_master (id,name,tag_type,disp_name) values (1005,'Present','DAYSTATUS','P')", con)
            con.Open()
            cmd.ExecuteNonQuery()
        End Using
        Using frm As New Form
            Dim dgv As New Grid(New Container) With {.AllowUserToAddRows = False}
            frm.Controls.Add(dgv)
            Dim dt As New DataTable
            dt.Columns.Add("work_id", GetType(Integer))
            dt.Rows.Add(20)
            dgv.DataSource = dt
            dgv.CreateCombo("work_id", "Work Status", "emp_common_master", "disp_name", "id", strCon, "  where tag_type='leavetype' or  tag_type='daystatus' order by id desc", 100, False, True, "S")
            frm.Show()
            Assert.Equal("CL", dgv("work_id", 0).FormattedValue)

            Dim combo As ComboBox = Nothing
            AddHandler dgv.EditingControlShowing, Sub(sender, e) combo = CType(e.Control, ComboBox)
            dgv.CurrentCell = dgv("work_id", 0)
            Assert.True(dgv.BeginEdit(True))
            Assert.Equal("CL", combo.Text)
            combo.SelectedIndex = combo.FindStringExact("P")
            dgv.EndEdit()
            Assert.Equal(1005, dt.Rows(0)("work_id"))
        End Using
    End Sub

    ' A time column (format "HH:mm") edited with its DateTimePicker keeps the date part it does
    ' not show.
    <Fact>
    Public Sub DatePickerEditChangesOnlyWhatTheFormatShows()
        Using frm As New Form
            Dim dgv As New Grid(New Container) With {.AllowUserToAddRows = False}
            frm.Controls.Add(dgv)
            Dim dt As DataTable = ShiftTable()
            dgv.DataSource = dt
            dgv.CreateTextBox("shift_name", "Shift Name", 100, True, True)
            dgv.CreateDatePicker("shift_start", "Start Time", 100, False, True, "HH:mm")
            frm.Show()
            Dim picker As DateTimePicker = Nothing
            AddHandler dgv.EditingControlShowing, Sub(sender, e) picker = CType(e.Control, DateTimePicker)

            dgv.CurrentCell = dgv("shift_start", 0)
            Assert.True(dgv.BeginEdit(True))
            Assert.Equal("HH:mm", picker.CustomFormat)
            picker.Value = #1/1/1900 10:15:00 AM#
            dgv.EndEdit()

            Assert.Equal(#1/1/1900 10:15:00 AM#, dt.Rows(0)("shift_start"))
            Assert.Equal("10:15", dgv("shift_start", 0).FormattedValue)
        End Using
    End Sub

    ' Hands a key to the focused control as Mono's message loop does (PreProcessMessage, then
    ' WndProc), with the character a digit or Return types, then the key's release.
    Friend Shared Sub PressKey(ByVal frm As Form, ByVal key As Keys)
        Dim ctl As Control = frm
        While Not ctl.Focused
            ctl = ctl.Controls.Cast(Of Control)().First(Function(c) c.ContainsFocus)
        End While
        Dim wndProc As Reflection.MethodInfo = GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim msg As Message = Message.Create(ctl.Handle, &H100, New IntPtr(key), IntPtr.Zero)
        If Not ctl.PreProcessMessage(msg) Then wndProc.Invoke(ctl, {msg})
        If ctl.IsDisposed Then Exit Sub
        If (key >= Keys.D0 AndAlso key <= Keys.D9) OrElse key = Keys.Enter Then wndProc.Invoke(ctl, {Message.Create(ctl.Handle, &H102, New IntPtr(AscW(ChrW(key))), IntPtr.Zero)})
        wndProc.Invoke(ctl, {Message.Create(ctl.Handle, &H101, New IntPtr(key), IntPtr.Zero)})
    End Sub

    ' Clicks the middle of a cell as Mono's message loop hands the grid a press and its release.
    Friend Shared Sub ClickCell(ByVal dgv As DataGridView, ByVal intColumn As Integer, ByVal intRow As Integer)
        Dim rect As Rectangle = dgv.GetCellDisplayRectangle(intColumn, intRow, False)
        Dim lParam As New IntPtr(((rect.Y + rect.Height \ 2) << 16) Or (rect.X + rect.Width \ 2))
        Dim wndProc As Reflection.MethodInfo = GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        wndProc.Invoke(dgv, {Message.Create(dgv.Handle, &H201, New IntPtr(1), lParam)})
        wndProc.Invoke(dgv, {Message.Create(dgv.Handle, &H202, IntPtr.Zero, lParam)})
    End Sub

    ' A punch time is corrected from the keyboard: F2, Right to the hour, digits and Up change it;
    ' Enter commits it and takes the editor away.
    <Fact>
    Public Sub DatePickerCellTakesTypedKeys()
        Using frm As New Form
            Dim dgv As New Grid(New Container) With {.AllowUserToAddRows = False}
            frm.Controls.Add(dgv)
            Dim dt As DataTable = ShiftTable()
            dt.Rows(0)("shift_start") = #3/6/2024 9:58:00 AM#
            dgv.DataSource = dt
            dgv.CreateDatePicker("shift_start", "Punch Time", 160, False, True, "dd/MM/yyyy HH:mm")
            frm.Show()
            dgv.CurrentCell = dgv("shift_start", 0)
            dgv.Focus()

            For Each key As Keys In {Keys.F2, Keys.Right, Keys.Right, Keys.Right, Keys.D1, Keys.D1, Keys.Up, Keys.Enter}
                PressKey(frm, key)
            Next

            Assert.Equal(#3/6/2024 12:58:00 PM#, dt.Rows(0)("shift_start"))
            Assert.False(dgv.Controls.OfType(Of DateTimePicker)().Any(Function(picker) picker.Visible))
        End Using
    End Sub
End Class
