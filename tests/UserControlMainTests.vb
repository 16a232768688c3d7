Imports System.Data.SqlClient
Imports Ixdador

''' <summary>
''' The list panel that the master menu items open, on a database made from the program's scripts.
''' </summary>
<Collection("SqlServer")>
Public Class UserControlMainTests
    Private ReadOnly fixture As SqlServerFixture

    Public Sub New(ByVal fixture As SqlServerFixture)
        Me.fixture = fixture
    End Sub

    <Fact>
    Public Sub Department_list_fills_from_GetMaster_and_the_search_box_narrows_it()
        Dim strCon As String = fixture.NewDatabase()
        Using con As New SqlConnection(strCon)
            con.Open()
            For Each strSql As String In {
                    "insert into emp_common_master (id,name,tag_type,disp_name,remarks) values (1,'Accounts','DEPARTMENT','Acc','main office')",
                    "insert into emp_common_master (id,name,tag_type,disp_name,remarks) values (2,'Admin','DEPARTMENT','Adm','branch')",
                    "insert into emp_common_master (id,name,tag_type,disp_name,remarks) values (3,'Sales','DEPARTMENT','Sal','market')",
                    "insert into emp_common_master (id,name,tag_type,disp_name,remarks) values (4,'Clerk','DESIGNATION','Clk','')"}
                Using cmd As New SqlCommand(strSql, con)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
        m_Variable.G_ConString = strCon
        m_Variable.blnSqlServer = True
        m_Variable.intGlobalUserID = 1

        Using frm As New Form()
            Dim uc As New UserControlMain("DEPARTMENT", "Department")
            frm.Controls.Add(uc)
            frm.Show()
            Application.DoEvents()
            Dim dgv As DataGridView = uc.DgvMain
            Dim txt As TextBox = uc.txt_Search
            Assert.Equal(3, dgv.RowCount)

            ' The search runs on the column whose cell was entered last, keystroke after keystroke.
            dgv.CurrentCell = dgv("remarks", 1)
            txt.Text = "m"
            Assert.Equal(2, dgv.RowCount)
            txt.Text = "ma"
            Assert.Equal(2, dgv.RowCount)
            Assert.Equal("Accounts", dgv("name", 0).Value)
            Assert.Equal("Sales", dgv("name", 1).Value)

            txt.Text = ""
            Assert.Equal(3, dgv.RowCount)
        End Using
    End Sub

    ' After New or Modify the list is refilled and the grid takes the focus, as its Refresh item
    ' does: the search then runs on a shown column (Country Name), never on the hidden id.
    <Fact>
    Public Sub A_refilled_list_is_searched_by_name()
        Dim strCon As String = fixture.NewDatabase()
        Using cmd As New SqlCommand("insert into country_state_city (id,name,parent_id,tag_type) values (1,'India',0,'COUNTRY'); " &
                                    "insert into country_state_city (id,name,parent_id,tag_type) values (2,'Nepal',0,'COUNTRY')", New SqlConnection(strCon))
            cmd.Connection.Open()
            cmd.ExecuteNonQuery()
            cmd.Connection.Close()
        End Using
        m_Variable.G_ConString = strCon
        m_Variable.blnSqlServer = True
        m_Variable.intGlobalUserID = 1

        Using frm As New Form()
            Dim uc As New UserControlMain("COUNTRY", "Country")
            frm.Controls.Add(uc)
            frm.Show()
            Application.DoEvents()
            uc.txt_Search.Focus()
            uc.RefreshToolStripMenuItem.PerformClick()
            Application.DoEvents()

            uc.txt_Search.Text = "Ne"
            Assert.Equal("Search On Country Name", uc.lbl_Search.Text)
            Assert.Equal(1, uc.DgvMain.RowCount)
            Assert.Equal("Nepal", uc.DgvMain("name", 0).Value)
        End Using
    End Sub
End Class
