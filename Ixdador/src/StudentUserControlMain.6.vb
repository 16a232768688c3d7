' Keeps the class and section drop-downs in step. Choosing a class first refilters the master grid
' and records, then resolves the class id by name. It then reloads that class's sections from the
' CLASSSECTION master into the section drop-down. Choosing a section runs the same two filters in
' the same order.
Imports System.Data.OleDb
Imports BCLEFM
Partial Public Class StudentUserControlMain
    Inherits System.Windows.Forms.UserControl

    Public Delegate Sub MyClosingEventHandler()

    Private Sub ddl_Class_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Class.SelectedIndexChanged
        Try
            Filter_MasterGrid()
            Filter_Record()

            ' Single quotes in the class name are doubled so the Select expression stays valid;
            ' for example, O'Neil becomes 'O''Neil'.
            Dim drCLass As DataRow() = Dt_Class.Select("class_name='" & ddl_Class.Text.Trim.Replace("'", "''") & "'")

            If drCLass.Length > 0 Then
                intClassId = Val(drCLass(0).Item("id"))
            Else
                ' A class name with no matching row falls back to id 1.
                intClassId = 1
            End If

            Dt_Section = New DataTable

            Using clsCommonmaster As New TORMENEXCommonMaster(m_Variable.G_ConString, "CLASSSECTION", strDbtype, m_Variable.intGlobalUserID)
                Dt_Section = clsCommonmaster.GetMaster(intClassId, strDbtype).Tables("Master_info")
            End Using

            ' If the class has no sections, one "All" row with id 0 is added.
            If Dt_Section.Rows.Count = 0 Then
                Dim rowAll As DataRow
                rowAll = Dt_Section.NewRow
                rowAll("id") = 0
                rowAll("Name") = "All"
                Dt_Section.Rows.Add(rowAll)
                SortTable(Dt_Section, "id")
            End If

            ddl_Section.SelectedIndex = -1
            ddl_Section.Items.Clear()

            ddl_Section.LoadingType = CustomComboBox.CaricamentoCombo.Manuale
            With ddl_Section
                .SourceDataString = New String(1) {"Name", "id"}
                .SourceDataTable = Dt_Section
                If ddl_Section.Items.Count > 0 Then
                    ddl_Section.SelectedIndex = 0
                End If
            End With
        Catch ex As Exception
            ' Any failure while looking up or loading is shown to the user instead of being
            ' rethrown.
            ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub ddl_Section_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_Section.SelectedIndexChanged
        Filter_MasterGrid()
        Filter_Record()
    End Sub

End Class
