Imports Ixdador

''' <summary>
''' The program's combo gives back the row the user selected, whether the forms fill it with
''' MTGCComboBoxItem rows or from a table.
''' </summary>
Public Class CustomComboBoxTests

    <Fact>
    Public Sub ComboFilledWithItemsGivesBackTheSelectedValue()
        Dim ddl As New CustomComboBox With {.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList}
        ddl.Items.Clear()
        ddl.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
        ddl.Items.AddRange(New MTGCComboBoxItem() {New MTGCComboBoxItem("Male", "", "", ""), New MTGCComboBoxItem("Female", "", "", "")})

        ddl.SelectedIndex = 1
        Assert.Equal("Female", ddl.SelectedValue)
        Assert.Equal("Female", ddl.Text)

        ddl.SelectedValue = "Male"
        Assert.Equal(0, ddl.SelectedIndex)
        ddl.SelectedIndex = -1
        Assert.Equal("", ddl.SelectedValue)
    End Sub

    ' As frm_MultiInOut fills its device list (with LoadingType NONE) and frm_RosterAssign reads the
    ' id from Col2.
    <Fact>
    Public Sub TableRowsBecomeItemsWithTheColumnsOfSourceDataString()
        Dim dt As New DataTable
        dt.Columns.Add("id", GetType(Integer))
        dt.Columns.Add("name")
        dt.Rows.Add(7, "General")
        dt.Rows.Add(9, "Night")
        Dim ddl As New CustomComboBox
        ddl.Items.Clear()
        ddl.LoadingType = CustomComboBox.CaricamentoCombo.NONE
        ddl.SourceDataString = {"name", "id"}
        ddl.SourceDataTable = dt

        ddl.SelectedIndex = 1
        Assert.Equal(2, ddl.Items.Count)
        Assert.Equal("Night", ddl.SelectedValue)
        Assert.Equal(9, Integer.Parse(ddl.SelectedItem.Col2))
    End Sub

    ' A row chosen with the arrow keys in an editable combo stays chosen when Return is pressed.
    <Fact>
    Public Sub RowChosenWithTheKeysStaysAfterReturn()
        Using frm As New Form
            Dim ddl As New CustomComboBox With {.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDown}
            ddl.Items.Clear()
            ddl.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
            ddl.Items.AddRange(New MTGCComboBoxItem() {New MTGCComboBoxItem("Sales", "3", "", ""), New MTGCComboBoxItem("Stores", "4", "", "")})
            frm.Controls.Add(ddl)
            frm.Show()
            ddl.Focus()

            For Each key As Keys In {Keys.Down, Keys.Enter}
                CustomGridViewTests.PressKey(frm, key)
            Next

            Assert.Equal("3", ddl.SelectedItem.Col2)
        End Using
    End Sub
End Class
