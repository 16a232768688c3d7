' Shows attendance and employee-status bar charts in one of three MSChart controls, picked by the
' keyword the caller passes to the constructor. The constructor stores the keyword, the filter
' flag, the home-chart flag and the database type. Load then fills the chart-type combo, fills the
' company, branch and department filter combos if filtering is enabled, and draws a first chart.
' When filtering is enabled, filter combo changes rebuild a SQL query with the chosen ids and
' redraw the chart through filter_chart. blnFormLoad stays True for the whole load, so combo
' change events and filter_chart do nothing until loading ends.
Imports MSChart20Lib
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System.Data
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Drawing.Color
Imports System.Runtime.InteropServices
Imports BCLEFM

Public Class frmGraphViewer

    'Variable Declaration
    Private blnFilterReq As Boolean
    Private blnHome_Chart As Boolean
    ''' <summary>
    ''' True only while the Load handler runs. Filling the combos sets SelectedIndex, which raises
    ''' SelectedIndexChanged, and this flag keeps those events from starting chart reloads in the
    ''' middle of loading.
    ''' </summary>
    Private blnFormLoad As Boolean
    ''' <summary>
    ''' Holds the keyword from the constructor, not SQL: "TODAY_PRESENT", "WORKING_STATUS" or
    ''' anything else. The keyword is compared case-insensitively to choose both the query and which
    ''' chart control is shown.
    ''' </summary>
    Private strQuery As String
    ''' <summary>
    ''' Starts as a copy of strQuery and is replaced by the real SQL text that Fill_HomeChart
    ''' builds.
    ''' </summary>
    Private strSqlQeryString As String
    Private strDbtype As String
    Private queryFilter As String
    ''' <summary>
    ''' Ids looked up by Get_Master_Id from the selected combo text. An id of 0 means the "All" row
    ''' or no match.
    ''' </summary>
    Private intCompany_Id As Integer, intMaster_Filter1_Id As Integer, intMaster_Filter2_Id As Integer
    Private Dt_Comapny As New DataTable, Dt_Master_1 As New DataTable, Dt_Master_2 As New DataTable, Dt_Designation As New DataTable

    Dim dt_chrt, dt_chrt2, dt_chrt3 As New DataTable

    ''' <summary>
    ''' Sending WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat a mouse press as a press on the
    ''' title bar, which starts a window move.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2
    <DllImport("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, _
                ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function
    <DllImport("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    Private Sub frmGraphViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fill_HomeChart and filter_chart both run while blnFormLoad is True. At load time
        ' filter_chart returns at once, so the chart on screen comes only from fill_chart.
        Try
            blnFormLoad = True
            Call Fill_ChartTypeCombo()
            If blnFilterReq Then
                Call Fill_Master_Filter_Combo()
            End If
            ' Fill_HomeChart overwrites this copy with a generated query when the database type is
            ' SQL.
            strSqlQeryString = strQuery

            If blnHome_Chart Then
                Call Fill_HomeChart()
            Else
                'if form is called too show chart only the load chart directly
                Call fill_chart()
            End If
            blnFormLoad = False

            ' The handlers are added only after loading finishes. Resize calls the Invalidate
            ' overload below, so the whole form repaints and BorderPaint redraws the border at the
            ' new size.
            AddHandler Me.Paint, AddressOf BorderPaint
            AddHandler Me.Resize, AddressOf Invalidate

            ddl_Company.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_Master_1.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList
            ddl_Master_2.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList


            ddl_ChartType.DropDownStyle = CustomComboBox.CustomDropDownStyle.DropDownList

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the unfiltered chart from three fixed master tables. It fetches all three first, then
    ''' uses only the one that matches strQuery. Every branch places its control at (4,78) with size
    ''' 893x467 and hides the other two controls.
    ''' </summary>
    Private Sub fill_chart()
        Dim Dt_fill_att As DataTable
        Dim Dt_ChartLeave As DataTable
        Dim Dt_work_status As DataTable
        Try
            Using tormenex As New TORMENEXCommonMaster(G_ConString, "FILL_GRAPH", strDbtype, intGlobalUserID)
                ' Each GetMaster call returns a DataSet, and the chart data is read from its
                ' "Master_info" table.
                Dt_fill_att = tormenex.GetMaster(FixedMasters.FILL_GRAPH.AttendanceChart, strDbtype).Tables("Master_info")
                Dt_ChartLeave = tormenex.GetMaster(FixedMasters.FILL_GRAPH.Leave_Chart, strDbtype).Tables("Master_info")
                Dt_work_status = tormenex.GetMaster(FixedMasters.FILL_GRAPH.working_status, strDbtype).Tables("Master_info")
            End Using
            If strQuery.ToUpper = "TODAY_PRESENT" Then
                Chartshow.Visible = False
                chartshow3.Visible = False
                ''attandance chart used to be here now to be replaced with today_present 
                ChartShow2.Location = New System.Drawing.Point(4, 78)
                ChartShow2.Size = New System.Drawing.Size(893, 467)
                ChartShow2.Visible = True
                ' MSChart rows and columns start at 1 and DataTable rows start at 0, hence Rows(i
                ' - 1). Item 0 of each row is the row label, so chart column j reads data item j.
                ChartShow2.RowCount = Dt_ChartLeave.Rows.Count
                ChartShow2.ColumnCount = 2
                For i As Integer = 1 To 5
                    ChartShow2.Row = i
                    ChartShow2.RowLabel = Dt_ChartLeave.Rows(i - 1).Item(0).ToString
                    For j As Integer = 1 To 2
                        ChartShow2.Column = j
                        ChartShow2.Data = Dt_ChartLeave.Rows(i - 1).Item(j).ToString
                        ChartShow2.ColumnLabel = Dt_ChartLeave.Columns(j).ToString
                        ChartShow2.SeriesType = VtChSeriesType.VtChSeriesType2dBar
                        ChartShow2.ShowLegend = True
                        ' DataPoints(-1) addresses the whole series rather than one point, so each
                        ' setting applies to every bar in series j.
                        ChartShow2.Plot.SeriesCollection(j).DataPoints(-1).Marker.Visible = False
                        ChartShow2.Plot.SeriesCollection(j).DataPoints(-1).DataPointLabel.LocationType = VtChLabelLocationType.VtChLabelLocationTypeInside
                    Next
                Next
                ChartShow2.Repaint = True
            ElseIf strQuery.ToUpper = "WORKING_STATUS" Then
                Chartshow.Visible = False
                chartshow3.Visible = True
                ChartShow2.Visible = False
                ''attandance chart used to be here now to be replaced with today_present 
                chartshow3.Location = New System.Drawing.Point(4, 78)
                chartshow3.Size = New System.Drawing.Size(893, 467)
                chartshow3.RowCount = Dt_work_status.Rows.Count
                ' The working-status data has one value column after the label, so this chart has
                ' a single series.
                chartshow3.ColumnCount = 1
                For i As Integer = 1 To Dt_work_status.Rows.Count
                    chartshow3.Row = i
                    chartshow3.RowLabel = Dt_work_status.Rows(i - 1).Item("ObjName").ToString
                    For j As Integer = 1 To 1
                        chartshow3.Column = j
                        chartshow3.Data = Dt_work_status.Rows(i - 1).Item(j).ToString
                        chartshow3.ColumnLabel = Dt_work_status.Columns(j).ToString
                        chartshow3.Plot.SeriesCollection(j).DataPoints(-1).Marker.Visible = False
                        chartshow3.Plot.SeriesCollection(j).DataPoints(-1).DataPointLabel.LocationType = VtChLabelLocationType.VtChLabelLocationTypeInside
                    Next
                Next
                chartshow3.Repaint = True

            Else
                Chartshow.Visible = True
                chartshow3.Visible = False
                ChartShow2.Visible = False

                Chartshow.Location = New System.Drawing.Point(4, 78)
                Chartshow.Size = New System.Drawing.Size(893, 467)
                Chartshow.RowCount = Dt_fill_att.Rows.Count
                Chartshow.ColumnCount = 2
                For i As Integer = 1 To Dt_fill_att.Rows.Count
                    Chartshow.Row = i
                    Chartshow.RowLabel = Dt_fill_att.Rows(i - 1)("ObjName").ToString
                    For j As Integer = 1 To 2
                        Chartshow.Column = j
                        Chartshow.Data = Dt_fill_att.Rows(i - 1).Item(j).ToString
                        Chartshow.ColumnLabel = Dt_fill_att.Columns(j).ToString
                        Chartshow.Plot.SeriesCollection(j).DataPoints(-1).Marker.Visible = False
                        Chartshow.Plot.SeriesCollection(j).DataPoints(-1).DataPointLabel.LocationType = VtChLabelLocationType.VtChLabelLocationTypeInside
                    Next

                Next
                Chartshow.Repaint = True
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Loads a single "BAR Chart" item. Other methods compare the text after Trim and ToUpper
    ''' against "BAR CHART", so the item's casing does not matter.
    ''' </summary>
    Private Sub Fill_ChartTypeCombo()
        Dim arrChartItem(0) As MTGCComboBoxItem
        arrChartItem(0) = New MTGCComboBoxItem("BAR Chart", "", "", "")
        ddl_ChartType.SelectedIndex = -1
        ddl_ChartType.Items.Clear()
        ddl_ChartType.LoadingType = CustomComboBox.CaricamentoCombo.ComboBoxItem
        ddl_ChartType.Items.AddRange(arrChartItem)
        ' Setting SelectedIndex raises ddl_ChartType_SelectedIndexChanged. During Load that
        ' handler exits because blnFormLoad is True.
        ddl_ChartType.SelectedIndex = 0
        If ddl_ChartType.Items.Count > 0 Then
            ddl_ChartType.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the chart from the filter combos. It first resolves the selected names to ids, then
    ''' turns them into SQL filter fragments. Next it redraws the unfiltered chart through
    ''' fill_chart, then runs the filtered query through filter_chart. blnRefresh is accepted but
    ''' not read in this method.
    ''' </summary>
    Private Sub Fill_HomeChart(Optional ByVal blnRefresh As Boolean = False)
        Dim strFilter As String, strFilter_school As String
        Try
            Call Get_Master_Id()
            strFilter = ""
            ' Index 0 is the "All" row added by Fill_Master_Filter_Combo, so a filter is added
            ' only for index 1 and above. With company 3 and branch 7 selected, strFilter becomes
            ' " and a.comp_id=3 and branch_id=7" and strFilter_school becomes " and school_id=3".
            If ddl_Company.SelectedIndex > 0 Then
                strFilter = " and a.comp_id=" & intCompany_Id.ToString & ""
                ' Branch and department only narrow the employee counts. Student counts are
                ' filtered by company alone. When no company is chosen, strFilter_school stays
                ' Nothing, which VB concatenates as an empty string.
                strFilter_school = " and school_id=" & intCompany_Id.ToString & ""
            End If
            If ddl_Master_1.SelectedIndex > 0 Then
                strFilter = strFilter & " and branch_id=" & intMaster_Filter1_Id.ToString & ""
            End If
            If ddl_Master_2.SelectedIndex > 0 Then
                strFilter = strFilter & " and department_id=" & intMaster_Filter2_Id.ToString & ""
            End If
            ' fill_chart draws unfiltered data first. If filter_chart then returns early because
            ' the form is loading or the result is empty, that unfiltered chart stays on screen.
            If ddl_ChartType.Text.Trim.ToUpper = "BAR CHART" Then
                Call fill_chart()
            End If
            ' Queries are built only for the SQL database type. For any other type, the fill_chart
            ' output is all that is drawn.
            If strDbtype.ToUpper = "SQL" Then
                If strQuery.ToUpper = "TODAY_PRESENT" Then
                    ' One batch builds the temp table #work_status with rows Absent, Present,
                    ' Leave, On Duty and WOH, each holding a Student and an Employee count.
                    ' Today's punches are matched by formatting dates with style 103. Only people
                    ' whose left_date formats as 01/01/1900 are counted as current. Approved leave
                    ' covering today goes to Leave unless leave_id is 1006, which goes to On Duty.
                    ' The result columns are objName, Student and Employee, which matches the
                    ' two-series layout in filter_chart.
                    strSqlQeryString = "create table #work_status (objName varchar(20),Student int, Employee int)   select distinct emp_id into #EmpPunch from tran_DeviceAttRec where convert(varchar(10),Att_PunchRecDate,103)=convert(varchar(10),getdate(),103) and tag_type = 'EMPLOYEE' select distinct emp_id as stu_id into #StuPunch from tran_DeviceAttRec where convert(varchar(10),Att_PunchRecDate,103)=convert(varchar(10),getdate(),103) and tag_type = 'STUDENT' " &
                                      " select distinct employee_id,leave_id into #LeaveOD from emp_leave_entry where is_approved='A' and" &
                                      " leave_from<=cast(convert(varchar(10),getdate(),101) as datetime) and " &
                                      " leave_till>=cast(convert(varchar(10),getdate(),101) as datetime)" &
                                      "insert into #work_status select 'Absent' as objname ," &
                                      " ISNULL((select count(a.student_id) from student_master a" &
                                      " where convert(varchar(10),a.left_date,103)='01/01/1900' " & strFilter_school &
                                      "  and a.student_id not in (select stu_id  from #StuPunch)),0) as Student," &
                                      "ISNULL((select count(a.employee_id ) from employees a" &
                                      " where convert(varchar(10),a.left_date,103)='01/01/1900' " & strFilter &
                                      " and a.employee_id not in (select emp_id from #EmpPunch)),0) as Employee" &
                                      " insert into #work_status select 'Present' as objname, ISNULL((select count(a.student_id )" &
                                      " from  student_master a inner join #StuPunch b on a.student_id=b.stu_id " &
                                      " where convert(varchar(10),a.left_date,103)='01/01/1900' " & strFilter_school &
                                      "),0) as Student," &
                                      "isnull((select count(a.employee_id ) from employees  a inner join #EmpPunch b on a.employee_id=b.Emp_id" &
                                      " where convert(varchar(10),a.left_date,103)='01/01/1900' " & strFilter &
                                      "),0) as Employee" &
                                      " insert into #work_status select 'Leave' as objName," &
                                      "ISNULL(( select count(a.student_id) from student_master a " &
                                      " inner join  Student_Attendance b on a.student_id=b.stu_id" &
                                      " inner join emp_common_master c on b.work_id =c.id and c.tag_type = 'LEAVETYPE' " &
                                      " and convert(varchar(10),b.Att_month ,103)=convert(varchar(10),GETDATE() ,103) " &
                                      strFilter_school & "),0) as Student ," &
                                      "ISNULL((select count(distinct a.employee_id) " &
                                      " from employees a inner join #LeaveOD b on a.employee_id=b.employee_id and b.leave_id<>1006 " &
                                      strFilter & "),0) as Employee; " &
                                      " insert into #work_status select 'On Duty' as objName, ISNULL((select count(student_id)" &
                                      " from student_master a  inner join Student_Attendance b on a.student_id= b.stu_id " &
                                      " where b.work_id =1006 and convert(varchar(10),b.Att_month ,103)=convert(varchar(10),GETDATE() ,103) " & strFilter_school & "),0) Student," &
                                      " isnull((select count(distinct a.employee_id) from employees a inner join #LeaveOD b on a.employee_id=b.employee_id" &
                                      " and b.leave_id=1006 " & strFilter & "),0) Employee ;" &
                                      " insert into #work_status select 'WOH' as objname," &
                                      " ISNULL((select count(a.student_id)" &
                                      " from student_master a" &
                                      " inner join student_attendance b on a.student_id=b.stu_id" &
                                      " where b.work_id in (1001,1002,1003)and convert(varchar(10),a.left_date,103)='01/01/1900' " & strFilter_school &
                                      "  and convert(varchar(10),b.Att_month ,103)=convert(varchar(10),GETDATE() ,103)),0) as Student," &
                                      "ISNULL((select  distinct count(employee_id) from employees a inner join FinalDay_Attendance b on a.employee_id=b.Emp_id" &
                                      " where b.work_id  in (1001,1002,1003) and convert(varchar(10),a.left_date,103)='01/01/1900'  " & strFilter &
                                      " and convert(varchar(10),Att_month ,103)=convert(varchar(10),GETDATE() ,103)),0) as Employee;" &
                                      " select * from #work_status"
                    filter_chart(ChartShow2, G_ConString, strSqlQeryString, False, strDbtype, VtChChartType.VtChChartType2dBar)

                ElseIf strQuery.ToUpper = "WORKING_STATUS" Then
                    ' Counts employees whose left_date is not 01/01/1900 as 'Left Employee' and
                    ' the rest as 'Live Employee'. The union fills #Emp, which is then selected,
                    ' so the result has a label column and one Employee column.
                    strSqlQeryString = "select 'Left Employee' as objName,count(employee_id) as Employee into #Emp from employees a where convert(varchar(10),left_date,103)<>'01/01/1900'" & strFilter &
                                 "  union  select 'Live Employee' as objName,count(employee_id) as Employee " &
                                 " from employees a where convert(varchar(10),left_date,103)='01/01/1900' " & strFilter &
                                 " ;select * from #Emp ;"

                    filter_chart(Chartshow, G_ConString, strSqlQeryString, False, strDbtype, VtChChartType.VtChChartType2dBar)

                End If


            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Runs strQry, and if rows come back, draws them into the control chosen by strQuery. It draws
    ''' the same way as fill_chart but without the marker and label settings. An empty result
    ''' returns without touching the current chart, and so does any database type other than SQL,
    ''' because Dt_Chart stays empty. Any strQuery other than the two keywords draws nothing.
    ''' </summary>
    Private Sub filter_chart(ByVal chrtAttandance As AxMSChart20Lib.AxMSChart, ByVal strConStr As String, ByVal strQry As String, Optional ByVal blnRefresh As Boolean = False, Optional ByVal strDbtype As String = "SQL", Optional ByVal chartType As VtChChartType = VtChChartType.VtChChartType2dPie)
        Dim Dt_Chart As New DataTable, da As SqlClient.SqlDataAdapter
        Try
            ' Exits during Load so the first chart comes only from fill_chart.
            If blnFormLoad Then
                Return
            End If

            If strDbtype.Trim.ToUpper = "SQL" Then
                da = New SqlDataAdapter(strQry, strConStr)
                da.Fill(Dt_Chart)
            End If

            If Dt_Chart.Rows.Count = 0 Then
                Return ''exit sub here only to avoid none value chart nor plotted
            End If

            If strQuery.ToUpper = "TODAY_PRESENT" Then
                Chartshow.Visible = False
                chartshow3.Visible = False
                ''attandance chart used to be here now to be replaced with today_present

                ChartShow2.Location = New System.Drawing.Point(4, 78)
                ChartShow2.Size = New System.Drawing.Size(893, 467)
                ChartShow2.Visible = True
                ' The row count follows the query result. With the TODAY_PRESENT query that is
                ' five rows, Absent through WOH.
                ChartShow2.RowCount = Dt_Chart.Rows.Count
                ChartShow2.ColumnCount = 2
                For i As Integer = 1 To Dt_Chart.Rows.Count
                    ChartShow2.Row = i
                    ChartShow2.RowLabel = Dt_Chart.Rows(i - 1).Item(0).ToString
                    For j As Integer = 1 To 2
                        ChartShow2.Column = j
                        ChartShow2.Data = Dt_Chart.Rows(i - 1).Item(j).ToString
                        ChartShow2.ColumnLabel = Dt_Chart.Columns(j).ToString
                    Next
                Next
                ChartShow2.Repaint = True

            ElseIf strQuery.ToUpper = "WORKING_STATUS" Then
                Chartshow.Visible = False
                chartshow3.Visible = True
                ChartShow2.Visible = False
                ''attandance chart used to be here now to be replaced with today_present
                chartshow3.Location = New System.Drawing.Point(4, 78)
                chartshow3.Size = New System.Drawing.Size(893, 467)
                chartshow3.RowCount = Dt_Chart.Rows.Count
                chartshow3.ColumnCount = 1
                For i As Integer = 1 To Dt_Chart.Rows.Count
                    chartshow3.Row = i
                    ' Row labels are read by the column name "ObjName". DataTable column lookup
                    ' ignores case, so the query's lower-case "objName" alias still matches.
                    chartshow3.RowLabel = Dt_Chart.Rows(i - 1).Item("ObjName").ToString
                    For j As Integer = 1 To 1
                        chartshow3.Column = j
                        chartshow3.Data = Dt_Chart.Rows(i - 1).Item(j).ToString
                        chartshow3.ColumnLabel = Dt_Chart.Columns(j).ToString
                    Next
                Next
                chartshow3.Repaint = True
            End If
        Catch ex As Exception
                ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Maps each combo's visible text back to an id by selecting on the matching DataTable column.
    ''' Apostrophes in the text become spaces before the filter is built, so a name containing an
    ''' apostrophe finds no row and its id becomes 0, the same as "All". A combo with empty text
    ''' leaves its previous id unchanged.
    ''' </summary>
    Private Sub Get_Master_Id()
        Try
            Dim dr() As DataRow
            If ddl_Master_1.Text.Length > 0 Then
                dr = Dt_Master_1.Select("name='" & ddl_Master_1.Text.Trim.Replace("'", " ") & "'")
                If dr.Length > 0 Then
                    intMaster_Filter1_Id = dr(0).Item("id")
                Else
                    intMaster_Filter1_Id = 0
                End If
            End If
            If ddl_Master_2.Text.Length > 0 Then
                dr = Dt_Master_2.Select("name='" & ddl_Master_2.Text.Trim.Replace("'", " ") & "'")
                If dr.Length > 0 Then
                    intMaster_Filter2_Id = dr(0).Item("id")
                Else
                    intMaster_Filter2_Id = 0
                End If
            End If
            If ddl_Company.Text.Length > 0 Then
                ' Company rows are matched on "school_nm", while branch and department rows are
                ' matched on "name".
                dr = Dt_Comapny.Select("school_nm='" & ddl_Company.Text.Trim.Replace("'", " ") & "'")
                If dr.Length > 0 Then
                    intCompany_Id = dr(0).Item("id")
                Else
                    intCompany_Id = 0
                End If
            End If
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Makes the filter controls visible and loads the company, branch and department tables. Each
    ''' table gets an extra "All" row with id 0. The table is then passed to SortTable keyed on id
    ''' before it is bound, so that index 0 means "All" when Fill_HomeChart checks SelectedIndex
    ''' &gt; 0.
    ''' </summary>
    Private Sub Fill_Master_Filter_Combo()
        Try
            lbl_Maste_1.Visible = True
            ddl_Master_1.Visible = True
            lbl_Master_2.Visible = True
            ddl_Master_2.Visible = True
            lbl_Company.Visible = True
            ddl_Company.Visible = True
            'Filling Comapny 
            Dt_Comapny = New DataTable
            Using tormenex As New TORMENEXCommonMaster(G_ConString, "SCHOOL", strDbtype, intGlobalUserID)
                Dt_Comapny = tormenex.GetMaster(FixedMasters.SCHOOL._School, strDbtype).Tables("Master_info")
            End Using
            Dim drComp = Dt_Comapny.NewRow()
            drComp.Item("id") = 0
            drComp.Item("school_nm") = "All"
            Dt_Comapny.Rows.Add(drComp)
            SortTable(Dt_Comapny, "id")
            ddl_Company.SelectedIndex = -1
            ddl_Company.Items.Clear()
            ddl_Company.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddl_Company.SourceDataString = New String() {"school_nm", "id"}
            ddl_Company.SourceDataTable = Dt_Comapny
            If ddl_Company.Items.Count > 0 Then
                ddl_Company.SelectedIndex = 0
            End If

            Dt_Master_1 = New DataTable
            Using tormenex As New TORMENEXCommonMaster(G_ConString, "BRANCH", strDbtype, intGlobalUserID)
                Dt_Master_1 = tormenex.GetMaster(FixedMasters.BRANCH._Branch, strDbtype).Tables("Master_info")
            End Using
            Dim dr = Dt_Master_1.NewRow()
            dr.Item("id") = 0
            dr.Item("name") = "All"
            Dt_Master_1.Rows.Add(dr)
            SortTable(Dt_Master_1, "id")
            ddl_Master_1.SelectedIndex = -1
            ddl_Master_1.Items.Clear()
            ddl_Master_1.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ddl_Master_1.SourceDataString = New String() {"name", "id"}
            ddl_Master_1.SourceDataTable = Dt_Master_1
            ' For branches the first item is preselected only when at least one real branch exists
            ' besides "All". The other two combos preselect whenever they have any item.
            If ddl_Master_1.Items.Count > 1 Then
                ddl_Master_1.SelectedIndex = 0
            End If

            Dt_Master_2 = New DataTable
            Using tormenex As New TORMENEXCommonMaster(G_ConString, "DEPARTMENT", strDbtype, intGlobalUserID)
                Dt_Master_2 = tormenex.GetMaster(FixedMasters.DEPARTMENT._Department, strDbtype).Tables("Master_info")
            End Using
            Dim dr1 = Dt_Master_2.NewRow()
            dr1.Item("id") = 0
            dr1.Item("name") = "All"
            Dt_Master_2.Rows.Add(dr1)
            SortTable(Dt_Master_2, "id")
            ddl_Master_2.SelectedIndex = -1
            ddl_Master_2.Items.Clear()
            ddl_Master_2.LoadingType = CustomComboBox.CaricamentoCombo.DataTable
            ' The department combo is bound to the name column only. Get_Master_Id still finds the
            ' id by matching that name in Dt_Master_2.
            ddl_Master_2.SourceDataString = New String() {"name"}
            ddl_Master_2.SourceDataTable = Dt_Master_2
            If ddl_Master_2.Items.Count > 0 Then
                ddl_Master_2.SelectedIndex = 0
            End If

            Using tormenex As New TORMENEXCommonMaster(G_ConString, "DESIGNATION", strDbtype, intGlobalUserID)
                Dt_Designation = tormenex.GetMaster(FixedMasters.DESIGNATION._Designation, strDbtype).Tables("Master_info")
            End Using
        Catch ex As Exception
            ShowErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws a one-pixel blue frame. Width - 1 and Height - 1 keep the right and bottom edges
    ''' inside the client area. The sender check limits drawing to this form.
    ''' </summary>
    Private Sub BorderPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim c As Control = CType(sender, Control)
        If c.Name = Me.Name Then
            Using borderPen As New Pen(Color.Blue)
                e.Graphics.DrawRectangle(borderPen, New Rectangle(0, 0, _
                     Me.Width - 1, Me.Height - 1))
            End Using
        End If
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Adapts the Resize event signature to the parameterless Invalidate, so a resize forces a full
    ''' repaint.
    ''' </summary>
    Private Overloads Sub Invalidate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Invalidate()
    End Sub

    ''' <summary>
    ''' Releasing mouse capture and then posting a caption hit to the window lets dragging the
    ''' header panel move the whole form.
    ''' </summary>
    Private Sub pnl_Header_MouseDown(sender As Object, e As MouseEventArgs) Handles pnl_Header.MouseDown
        ReleaseCapture()
        SendMessage(Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    ''' <summary>
    ''' Stores the settings before InitializeComponent so the Load handler finds them. strSqlQuery
    ''' is the chart keyword, not SQL text.
    ''' </summary>
    Public Sub New(ByVal strSqlQuery As String, Optional ByVal strFormHeader As String = "Chart Viewer", Optional ByVal blnFilter_CompanyRequired As Boolean = False, Optional ByVal blnCallFromHome As Boolean = False, Optional ByVal strDatabasebType As String = "SQL")

        strQuery = strSqlQuery
        blnFilterReq = blnFilter_CompanyRequired
        blnHome_Chart = blnCallFromHome
        strDbtype = strDatabasebType
        ' This call is required by the windows form designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        lbl_Header.Text = strFormHeader
        lbl_Header.Refresh()
        ' Without filtering the whole filter panel is hidden. Load also skips
        ' Fill_Master_Filter_Combo in that case, so the filter combos stay empty.
        If blnFilterReq = False Then
            pnlCompFilter.Visible = False
        End If
    End Sub
    Private Sub btn_Exit_Click(sender As Object, e As EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The three filter combo handlers all rebuild the filtered home chart once loading has
    ''' finished.
    ''' </summary>
    Private Sub ddl_Company_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddl_Company.SelectedIndexChanged
        If blnFormLoad Then Exit Sub
        Call Fill_HomeChart(True)
    End Sub

    Private Sub ddl_Master_1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddl_Master_1.SelectedIndexChanged
        If blnFormLoad Then Exit Sub
        Call Fill_HomeChart(True)
    End Sub

    Private Sub ddl_Master_2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddl_Master_2.SelectedIndexChanged
        If blnFormLoad Then Exit Sub
        Call Fill_HomeChart(True)
    End Sub

    ''' <summary>
    ''' Only the bar chart type exists, so this redraws the unfiltered chart.
    ''' </summary>
    Private Sub ddl_ChartType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddl_ChartType.SelectedIndexChanged
        If blnFormLoad Then Exit Sub
        If ddl_ChartType.Text.Trim.ToUpper = "BAR CHART" Then
            Call fill_chart()
        End If
    End Sub

    ''' <summary>
    ''' Resets strSqlQeryString to the keyword. In home mode Fill_HomeChart rebuilds the query from
    ''' the current filters. Otherwise, when the selected type is "BAR CHART", the keyword string is
    ''' passed to filter_chart as its query.
    ''' </summary>
    Private Sub btn_Refresh_Click(sender As Object, e As EventArgs) Handles btn_Refresh.Click
        strSqlQeryString = strQuery

        If blnHome_Chart Then
            Fill_HomeChart(True)
        Else
            Select Case ddl_ChartType.Text.Trim.ToUpper
                Case "BAR CHART" : filter_chart(Chartshow, G_ConString, strSqlQeryString, False, strDbtype, VtChChartType.VtChChartType3dBar)
            End Select
        End If
    End Sub
End Class
