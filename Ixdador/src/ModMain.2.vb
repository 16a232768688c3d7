' Builds the schema for a new Access database in one pass. CreatetableAccess queues Jet SQL
' statements in a fixed order and hands the whole list to Insert_Multiple_Tran, together with the
' G_ConString value of m_Variable and the "ACCESS" tag. Only when that call returns True does it
' go on to Default_Data_Creation_Access. The list first creates and fills a release history table.
' It then creates each lookup or master table before any table whose foreign keys point at it. Any
' exception from building the list, running the batch or writing default data ends in a message
' box, and nothing is passed back to the caller.
Partial Module ModMain
#Region "Create Table access"
    ''' <summary>
    ''' Takes no arguments and returns nothing, so success can only be seen in the database itself.
    ''' The statements use Jet-only type names such as counter (AutoNumber), memo (long text),
    ''' LongBinary and OLEObject (binary), and Text(n). Jet rejects a CREATE TABLE for a name that
    ''' already exists, so how a second run on a populated file ends depends on how
    ''' Insert_Multiple_Tran reports that error.
    ''' </summary>
    Public Sub CreatetableAccess()
        Try
            ' Starts as False, the Boolean default, and becomes True only if Insert_Multiple_Tran
            ' returns True. It alone decides whether default data is written.
            Dim blnResult As Boolean
            ' An ArrayList keeps insertion order. Every REFERENCES target below is added before
            ' the table that names it. For example, country_state_city comes before branch_master,
            ' and both come before employees. Jet refuses a foreign key to a table that does not
            ' exist yet, so a new table with a constraint must be added after its target.
            Dim dt_array As New ArrayList

            ' release_info has no primary key. rel_id is a Jet NUMBER, which Jet stores as a
            ' Double. The fifteen inserts that follow give it the values 1 through 15, one per
            ' row.
            dt_array.Add("create table release_info(rel_id number,rel_version Text(100),rel_date datetime,remarks Text(100))")
            ' cdate turns the quoted year-month-day text into a Date/Time value inside the SQL
            ' itself, so no parameter or .NET date formatting is involved in these rows.
            dt_array.Add("insert into release_info(rel_id,rel_version,rel_date,remarks) values(1,'3.0',cdate('2013-08-05'),'Version 3.0') ")
            dt_array.Add("insert into release_info(rel_id,rel_version,rel_date,remarks) values(2,'3.1',cdate('2013-12-25'),'Version 3.1') ")
            dt_array.Add("insert into release_info(rel_id,rel_version,rel_date,remarks) values(3,'3.2',cdate('2014-04-22'),'Version 3.2') ")
            dt_array.Add("insert into release_info(rel_id,rel_version,rel_date,remarks) values(4,'3.3',cdate('2014-12-01'),'Version 3.3') ")
            dt_array.Add("insert into release_info(rel_id,rel_version,rel_date,remarks) values(5,'3.3.1',cdate('2014-12-18'),'Version 3.3.1') ")
            dt_array.Add("insert into release_info(rel_id,rel_version,rel_date,remarks) values(6,'3.3.2',cdate('2015-01-09'),'Version 3.3.2') ")
            dt_array.Add("insert into release_info(rel_id,rel_version,rel_date,remarks) values(7,'3.3.3',cdate('2015-02-02'),'Version 3.3.3') ")
            dt_array.Add("insert into release_info(rel_id,rel_version,rel_date,remarks) values(8,'3.3.4',cdate('2015-04-09'),'Version 3.3.4') ")
            dt_array.Add("insert into release_info(rel_id,rel_version,rel_date,remarks) values(9,'3.3.5',cdate('2015-05-02'),'Version 3.3.5') ")
            dt_array.Add("insert into release_info(rel_id,rel_version,rel_date,remarks) values(10,'3.3.6',cdate('2015-05-09'),'Version 3.3.6') ")
            dt_array.Add("insert into release_info(rel_id,rel_version,rel_date,remarks) values(11,'3.3.7',cdate('2015-08-01'),'Version 3.3.7') ")
            dt_array.Add("insert into release_info(rel_id,rel_version,rel_date,remarks) values(12,'3.3.8',cdate('2015-09-04'),'Version 3.3.8') ")
            dt_array.Add("insert into release_info(rel_id,rel_version,rel_date,remarks) values(13,'3.3.9',cdate('2016-02-10'),'Version 3.3.9') ")
            ' rel_version is Text, so a sort on it places '3.3.10' before '3.3.2'. rel_id rises by
            ' one per row and is the column that keeps these rows in insert order.
            dt_array.Add("insert into release_info(rel_id,rel_version,rel_date,remarks) values(14,'3.3.10',cdate('2016-07-11'),'Version 3.3.10') ")
            dt_array.Add("insert into release_info(rel_id,rel_version,rel_date,remarks) values(15,'3.3.11',cdate('2016-10-03'),'Version 3.3.11') ")
            ' company_detail is keyed on id. code, phone_no, email_id, comp_tag and user_id are
            ' NOT NULL, so any row written into it later must supply all five. company_logo is
            ' memo, which is long text, not a binary column. WITH COMPRESSION turns on Jet's
            ' Unicode compression for a text column, which changes storage size but not the stored
            ' value.
            dt_array.Add("CREATE TABLE company_detail (id number PRIMARY KEY Not Null,code Text(15) Not Null,company_nm Text(100) WITH COMPRESSION,addressL1 Text(100) WITH COMPRESSION,addressL2 Text(100) WITH COMPRESSION,country_nm Text(100) WITH COMPRESSION,state_nm Text(50) WITH COMPRESSION,city_nm Text(50) WITH COMPRESSION,pin_code Text(20) WITH COMPRESSION,phone_no Text(50) Not Null,email_id Text(100) Not Null, website Text(100) WITH COMPRESSION, company_logo memo,tin_no Text(50) WITH COMPRESSION,pan_no Text(50) WITH COMPRESSION,comp_tag Text(3) Not Null,user_id number Not Null)")

            ' Jet accepts square brackets around any identifier, so [mobile_no] and mobile_no name
            ' the same column. Only id, login_name and user_password are required in Login_info.
            ' The tab characters inside the string count as ordinary whitespace to the SQL parser.
            dt_array.Add("create table Login_info (id number PRIMARY KEY Not Null, login_name Text(50) Not Null, user_password Text(50) Not Null, login_type Text(50) WITH COMPRESSION,permission_id number,[mobile_no] Text(100) WITH COMPRESSION,[user_emailid] Text(150) WITH COMPRESSION,[emp_id]  number,	[address] memo,[remarks] memo,[is_active]  number,	[tag_type] Text(20) WITH COMPRESSION)")
            ' One table is the target of the country, state and city foreign keys in both
            ' branch_master and employees. Rows differ by tag_type and point at another row
            ' through parent_id. Because parent_id is NOT NULL, even a row with no parent must
            ' store some number there.
            dt_array.Add("CREATE TABLE country_state_city(id number PRIMARY KEY Not Null, name Text(100) Not Null, parent_id number Not Null, tag_type Text(20) Not Null, pin_code Text(20) WITH COMPRESSION, std_code Text(20) WITH COMPRESSION, remarks Text(200) WITH COMPRESSION)")
            ' emp_common_master is the target of seven employees foreign keys: department,
            ' designation, grade, blood group, nationality, religion and social status. It is also
            ' the target of qualification.class_id, leavegroup_master.leave_id and
            ' emp_leave_entry.approval_id, so it must exist before all of those tables.
            dt_array.Add("CREATE TABLE emp_common_master (id number PRIMARY KEY Not Null,name Text(100) Not Null, tag_type Text (20) Not Null,disp_name Text(100) WITH COMPRESSION, ot_apply number, comp_leave number,remarks Text(200) WITH COMPRESSION )")
            ' The three named constraints all point into country_state_city. Jet requires a
            ' referenced column to carry a primary key or unique index, which the PRIMARY KEY on
            ' country_state_city.id provides.
            dt_array.Add("CREATE TABLE branch_master ( id number PRIMARY KEY  Not Null, name Text (100) Not Null, addressL1 Text(100) WITH COMPRESSION, addressL2 Text(100) WITH COMPRESSION, country_id number, state_id number, city_id number, pin_code Text(20) WITH COMPRESSION, branch_phoneno Text(50) WITH COMPRESSION, branch_mobileno Text(50) WITH COMPRESSION, branch_email Text(100) WITH COMPRESSION, remarks Text(200) WITH COMPRESSION, auto_series Text(3) WITH COMPRESSION, prefix Text(10) WITH COMPRESSION, suffix Text(10) WITH COMPRESSION, start_no number, numeric_width number, pad_char Text(1) WITH COMPRESSION, constraint fk_country_id FOREIGN KEY (country_id) REFERENCES country_state_city(id), constraint fk_state_id FOREIGN KEY (state_id) REFERENCES country_state_city(id), constraint fk_city_id FOREIGN KEY (city_id) REFERENCES country_state_city(id) ) ")

            ' category_master repeats disp_pos, applied, time_value and deduct_value, plus the
            ' rule name, next to a rule_id. It has no foreign key back to this table, so later
            ' edits here do not reach rows already copied there.
            dt_array.Add("CREATE TABLE category_rules(id number PRIMARY KEY Not Null,	disp_pos number Not Null,applied number Not Null,	name Text(200) Not Null,time_value number,deduct_value Text(30) WITH COMPRESSION )")
            ' The primary key is the AutoNumber sno, not id. The same category id can therefore
            ' repeat across rows with different rule_id or applicable_date values, and lookups by
            ' id may return several rows.
            dt_array.Add("create table category_master (sno  counter Not Null ,id number Not Null,name Text(50) Not Null,applicable_date datetime Not Null,rule_id number Not Null,disp_pos number Not Null,applied number Not Null, rule_name Text(200) Not Null,time_value number, deduct_value Text(30) WITH COMPRESSION, remarks Text(200) WITH COMPRESSION,first_weekly_off Text(30) WITH COMPRESSION,second_weekly_off Text(30) WITH COMPRESSION,att_start_date datetime, PRIMARY KEY  (sno) )")
            ' category_master_tra has the same columns, in the same order, as category_master,
            ' except that name may be NULL here.
            dt_array.Add("create table category_master_tra (sno  counter Not Null,id number Not Null,name Text(50) WITH COMPRESSION,applicable_date datetime Not Null,rule_id number Not Null,disp_pos number Not Null,applied number Not Null, rule_name Text(200) Not Null,time_value number, deduct_value Text(30) WITH COMPRESSION, remarks Text(200) WITH COMPRESSION,first_weekly_off Text(30) WITH COMPRESSION,second_weekly_off Text(30) WITH COMPRESSION,att_start_date datetime, PRIMARY KEY  (sno ) ) ")
            ' employees must follow country_state_city, branch_master and emp_common_master,
            ' because its fourteen foreign keys point into those three tables. Many other id
            ' columns, such as comp_id, category_id, shift_id, holiday_group and leave_group, are
            ' plain numbers with no constraint, so Jet accepts any value in them.
            dt_array.Add("CREATE TABLE employees (employee_id number Not Null, employee_code Text(50) WITH COMPRESSION, employee_fname memo WITH COMPRESSION, employee_lname memo WITH COMPRESSION, gender Text(10) WITH COMPRESSION, comp_id number, branch_id number,department_id number, designation_id number, grade_id number, category_id number, birth_date datetime, join_date datetime, confirm_date datetime, resig_date datetime, left_date datetime, retire_date datetime, birth_Place memo WITH COMPRESSION, card_no Text(50) WITH COMPRESSION, EmployeeRFIDNumber memo WITH COMPRESSION, employment_type memo WITH COMPRESSION, EmployeeDevicePassword memo WITH COMPRESSION, EmployeeDeviceGroup memo WITH COMPRESSION, father_fname memo WITH COMPRESSION, father_lname memo WITH COMPRESSION, monther_fname memo WITH COMPRESSION, monther_lname memo WITH COMPRESSION, res_address1 memo WITH COMPRESSION, res_address2 memo WITH COMPRESSION, res_country_id number, res_state_id number, res_city_id number, res_pincode memo, per_address1 memo WITH COMPRESSION, per_address2 memo WITH COMPRESSION, per_country_id number, per_state_id number, per_city_id number, per_pincode memo, res_phone_no memo WITH COMPRESSION, res_mobile_no memo WITH COMPRESSION, email memo, bloodgroup number, physical_status Text(30)  WITH COMPRESSION, extension_no memo, login_name memo WITH COMPRESSION, login_password Text (50)  WITH COMPRESSION, holiday_group number, leave_group number, paygroup_id number, shift_groupid number, ot_alwd Text(3)  WITH COMPRESSION, ot_grp_id number, bonus_alwd Text(3)  WITH COMPRESSION, bonus_grp_id number, shift_roasterid number, marital_status Text(30)  WITH COMPRESSION, nationality number, religion number, Social_Status number, machine_no memo, bank_account memo, bank_name memo, bank_branch_name memo, code_ifsc Text(30)  WITH COMPRESSION, reason_resign memo, pf_alwd Text(3)  WITH COMPRESSION, pf_no Text (30)  WITH COMPRESSION, esi_alwd Text(3)  WITH COMPRESSION, esi_no Text(30)  WITH COMPRESSION, Marriage_Date datetime, Emergency_No memo, spouse_fname memo, spouse_Lname memo, passport_no Text(30)  WITH COMPRESSION, passport_valid_dt datetime, drive_licence_no memo, drive_licence_date datetime, drive_badge_Number memo, drive_badge_exp_date datetime, Election_card_number memo, Emp_Height_cms double , Emp_identy_mark memo, Emp_DoctorName memo, Emp_lwf_number Text(30)  WITH COMPRESSION, Total_child number, Total_child_studying number,dev_admin Text(10) WITH COMPRESSION,shift_id number,is_active number,allowed_location memo ,mode_of_payment Text(20),autoshift_alwd Text(3),compoff_alwd Text(3),deleted number,del_time datetime,del_by number,aadhar_no Text(100) WITH COMPRESSION, PRIMARY KEY (employee_id),constraint fk_emp_rescountry_id FOREIGN KEY (res_country_id) REFERENCES country_state_city(id), constraint fk_emp_resstate_id FOREIGN KEY (res_state_id) REFERENCES country_state_city(id), constraint fk_emp_rescity_id FOREIGN KEY (res_city_id) REFERENCES country_state_city(id), constraint fk_emp_percountry_id FOREIGN KEY (per_country_id) REFERENCES country_state_city(id),constraint fk_emp_perstate_id FOREIGN KEY (per_state_id) REFERENCES country_state_city(id), constraint fk_emp_percity_id FOREIGN KEY (per_city_id) REFERENCES country_state_city(id), constraint fk_emp_branch_id FOREIGN KEY (branch_id) REFERENCES branch_master(id), constraint fk_emp_department_id FOREIGN KEY (department_id) REFERENCES emp_common_master(id), constraint fk_emp_designation_id FOREIGN KEY (designation_id) REFERENCES emp_common_master(id), constraint fk_emp_grade_id FOREIGN KEY (grade_id) REFERENCES emp_common_master(id), constraint fk_emp_bloodgroup FOREIGN KEY (bloodgroup) REFERENCES emp_common_master(id), constraint fk_emp_nationality FOREIGN KEY (nationality) REFERENCES emp_common_master(id), constraint fk_emp_religion FOREIGN KEY (religion) REFERENCES emp_common_master(id), constraint fk_emp_Social_Status FOREIGN KEY (Social_Status) REFERENCES emp_common_master(id) ) ")
            ' qualification references employees(employee_id), so it must come after employees.
            ' Jet will refuse a qualification row whose employee_id has no matching employee.
            ' class_id is also checked against emp_common_master.
            dt_array.Add("CREATE TABLE qualification (sno counter Not Null, employee_id number Not Null, class_id number, college_name Text (100) WITH COMPRESSION,marks_obtained number, grade_obtained Text(10) WITH COMPRESSION, passing_year Text(20) WITH COMPRESSION, constraint fk_employee_id_qualification FOREIGN KEY (employee_id) REFERENCES employees (employee_id), constraint fk_class_id FOREIGN KEY (class_id) REFERENCES emp_common_master(id)) ")
            ' total_exp is a double, so fractional values such as 2.5 fit. annual_salary is
            ' NUMBER, which Jet also stores as a Double. The foreign key ties each row to an
            ' existing employee.
            dt_array.Add("CREATE TABLE experience ( sno counter Not Null, employee_id number Not Null,previous_company Text(100) WITH COMPRESSION, designation Text(100) WITH COMPRESSION, total_exp double, annual_salary number, reason_resign Text(100) WITH COMPRESSION, constraint fk_employee_id_exp FOREIGN KEY (employee_id) REFERENCES employees(employee_id))")
            ' sno is an AutoNumber but is not declared a key. Nothing stops two rows from sharing
            ' the same date_apply and category_id.
            dt_array.Add("CREATE TABLE secondweeklyoff_tra (sno counter Not Null,	date_apply datetime, category_id number, weeklyoff_status Text (30) WITH COMPRESSION, day_status Text (20) WITH COMPRESSION, weekday_no number ) ")
            ' Shift boundaries are Date/Time columns. shift_minute, expected_minute, the grace
            ' values and halfday_minwork are stored beside them as plain numbers; the database
            ' does not derive them from the times.
            dt_array.Add("CREATE TABLE shift_master (id number Not Null,name Text (50) WITH COMPRESSION, disp_name Text (20) WITH COMPRESSION, shift_start datetime, shift_end datetime, shift_minute number, expected_minute number, totalbreak_no number, apply_month datetime,shift_status Text(1),halfday_end datetime,halfday_minwork number,grace_before number,grace_after number, PRIMARY KEY  (id) ) ")
            ' fk_shift_id needs shift_master to exist, with id as its primary key, before this
            ' statement runs. The primary key declared on the line above satisfies that.
            dt_array.Add("CREATE TABLE shiftbreak_dtl (sno counter Not Null, shift_id number,name Text (30) WITH COMPRESSION, start_time datetime,end_time datetime, total_minute number,	applicable_month datetime, constraint fk_shift_id FOREIGN KEY (shift_id) REFERENCES shift_master (id) ) ")

            ' grp_master_assign has no key and no constraint. Each row links a grp_id to a
            ' master_id for one tag_type and applicable_month, and duplicate rows are not blocked.
            dt_array.Add("CREATE TABLE grp_master_assign (grp_id number, master_id number,	tag_type Text (30) WITH COMPRESSION,applicable_month datetime ) ")
            ' start_date and end_date are both NOT NULL, so every roster row must carry a complete
            ' date range.
            dt_array.Add("CREATE TABLE roster_master (id number Not Null, name Text (30) WITH COMPRESSION,	category_id number, shift_grp_id number, pattern_type Text (20) WITH COMPRESSION,start_date datetime Not Null,end_date datetime Not Null, first_weekly_off Text(20),second_weekly_off Text(20) WITH COMPRESSION,on_days Text(20) WITH COMPRESSION,days_status Text(50) WITH COMPRESSION, PRIMARY KEY (id))  ")
            ' roster_tra, and emp_shift_schedule below, hold shift and roster ids as plain numbers
            ' without constraints. Deleting a shift or roster therefore leaves their rows in
            ' place.
            dt_array.Add("CREATE TABLE roster_tra (sno counter Not Null, shift_id number,roster_id number, month_date datetime,day_status number,work_status Text (20) WITH COMPRESSION) ")
            ' Besides shift_id, each schedule row keeps curr_shift_id and pre_shift_id, all three
            ' as unconstrained numbers.
            dt_array.Add("CREATE TABLE emp_shift_schedule (sno counter Not Null,month_date datetime,employee_id number, roster_id number,shift_id number,curr_shift_id number, pre_shift_id number) ")


            ' leavegroup_master is keyed on the AutoNumber sno while id repeats, one row per
            ' leave_id in a group. leave_id is checked against emp_common_master, so a leave type
            ' must exist there before a group row can name it.
            dt_array.Add("CREATE TABLE leavegroup_master (sno counter Not Null, id number Not Null, leave_id number, group_name Text(50) Not Null, total_alwd number, start_month datetime, carry_forward_alwd Text(3) WITH COMPRESSION,	max_carry_forward number,	negative_alwd Text(3) WITH COMPRESSION, remarks Text(200) WITH COMPRESSION,leave_back_color Text(100) WITH COMPRESSION,leave_fore_color Text(100) WITH COMPRESSION,year_start_month datetime, constraint fk_leave_id FOREIGN KEY (leave_id) REFERENCES emp_common_master (id)) ")

            ' holiday_master must come before holidaygroup_master, because fk_holiday_id on the
            ' next statement points at holiday_master(id).
            dt_array.Add("CREATE TABLE holiday_master (id number Not Null, name Text(50) Not Null, holiday_date datetime, category Text(30) Not Null,remarks memo, PRIMARY KEY(id)  )  ")
            ' The group id repeats once per holiday_id, and sno is the only column that tells rows
            ' apart.
            dt_array.Add("CREATE TABLE holidaygroup_master (sno counter Not Null,id number Not Null, holiday_id number,group_name Text(50) Not Null,remarks Text(200) WITH COMPRESSION,constraint fk_holiday_id FOREIGN KEY (holiday_id) REFERENCES holiday_master (id) ) ")

            ' taken is a double, so a half day such as 0.5 fits. approval_id is checked against
            ' emp_common_master, not Login_info. for_month and for_year are numbers here, while
            ' emp_leave.for_year in the next statement is a datetime.
            dt_array.Add("CREATE TABLE emp_leave_entry(id number Not Null,employee_id number Not Null,leave_id number Not Null,leave_from datetime,leave_till datetime,leave_status Text(20) WITH COMPRESSION,taken double,is_approved Text(3) WITH COMPRESSION,approval_id number,reason memo,remarks memo,leave_group number,start_time datetime,end_time datetime  ,tag_type  Text(30) with compression,for_month number,for_year number,   PRIMARY KEY  (id), constraint fk_approval_id FOREIGN KEY (approval_id) REFERENCES emp_common_master(id)) ")

            ' emp_leave has no key, so the same employee_id, leave_id and for_year combination can
            ' be stored more than once. opening, balance and carry_forward are doubles.
            dt_array.Add("CREATE TABLE emp_leave(employee_id number Not Null,leave_id number Not Null,opening double,balance double,carry_forward double,for_year datetime,leave_group number) ")

            ' The key constraint is named PK_Device_info. Dev_WorkingStat and Product are
            ' required. Dev_Id here is NUMBER, while the attendance tables below store Dev_Id as
            ' Text(50).
            dt_array.Add("CREATE TABLE Device_info(Dev_Id number Not Null, Dev_Code Text(50) Not Null,Dev_Name Text(150) Not Null, Dev_SortName Text(80) WITH COMPRESSION, Dev_Location Text(150) WITH COMPRESSION, Dev_Direction Text(20) WITH COMPRESSION, Dev_ConType Text(30) WITH COMPRESSION, Dev_Type Text(30) WITH COMPRESSION,Dev_Ip Text(30) WITH COMPRESSION,Dev_PortNum number,Dev_BaudRate number,Dev_Pwd number,Dev_ComPort number,Dev_LastLogDown datetime,Dev_WorkingStat Text(30) Not Null,Comp_id number,[Product] Text (50) WITH COMPRESSION NOT NULL,[server_ip] Text(30) WITH COMPRESSION,UniqueId Text(50),dev_sno Text(50),dev_for Text(50) WITH COMPRESSION, constraint PK_Device_info PRIMARY KEY (Dev_Id )) ")
            ' sno is a plain NUMBER primary key, not a counter, so whatever inserts here must
            ' choose a unique sno for each row itself.
            dt_array.Add("CREATE TABLE Device_Log(sno number Not Null,Dev_Id number Not Null,Att_BeginDownRecDate datetime,Dev_LogDate datetime,Dev_LogDirection Text(30) WITH COMPRESSION,User_Operation Text(50) WITH COMPRESSION,Apl_userid number Not Null,Dev_serial Text(100) Not Null,comp_id number, constraint PK_Device_Log PRIMARY KEY  (sno )) ")

            ' Mst_DailyAttRec and Tran_DailyAttRec, three statements below, have identical column
            ' names, types and order. A row can therefore move between them with INSERT INTO ...
            ' SELECT * and no column list.
            dt_array.Add("CREATE TABLE Mst_DailyAttRec(Punch_month datetime Not Null,Emp_id number Not Null,Card_Number Text(50) Not Null,In_Time datetime,Out_Time datetime,Tot_Min number,Att_PunchDownDate datetime,Att_PunchRecDate datetime Not Null,Dev_Id Text(50) Not Null,Dev_Location Text(50) WITH COMPRESSION, Dev_Direction Text(30) WITH COMPRESSION,Punch_RawDate datetime,Dev_Verify Text(30) WITH COMPRESSION,Punch_Tag Text(30) WITH COMPRESSION,Aprved_Tag Text(1) WITH COMPRESSION,Apl_userid number,comp_id number Not Null,I_half number,II_half number,total_minute number,work_status number,continu_work Text(1) WITH COMPRESSION,shiftgroup_id number,shift_id number,break_minute number,ot_minute number,shift_late_minute number,early_dep_minute number,apply_short_leave Text(3) WITH COMPRESSION,remarks memo,work_id number,day_status Text(30) WITH COMPRESSION) ")
            ' FP_Data is LongBinary and holds raw bytes, while Face_Data is memo text. Privilige_
            ' is the only column declared NOT NULL.
            dt_array.Add("CREATE TABLE  [Mst_DevBackup]([Device_Id] Text(50) with compression,[Enroll_No] Text(20) with compression,[Finger_No] number NULL,[Privilige_] number NOT NULL,[Password_] number NULL,[FP_Data] longbinary,[Backup_Date] datetime ,[comp_id] number ,[Face_Data] memo,[User_EnbStat] number ,[User_Flag] number NULL ) ")
            ' Mst_DeviceAttRec and Tran_DeviceAttRec share column names and order but differ in
            ' detail. Card_Number and Apl_userid are required only here, comp_id is required only
            ' in Tran, remarks is memo here but Text(100) there, and Aprved_Tag is nchar(1) here.
            dt_array.Add("CREATE TABLE Mst_DeviceAttRec(Punch_month datetime Not Null,Emp_id number Not Null,Card_Number Text(50) Not Null,Att_PunchDownDate datetime,Att_PunchRecDate datetime Not Null,Dev_Id Text(50) Not Null,Dev_Location Text(50) WITH COMPRESSION,Dev_Direction Text(30) WITH COMPRESSION,Punch_RawDate datetime,Dev_Verify Text(30) WITH COMPRESSION,Punch_Tag Text(30) WITH COMPRESSION,Aprved_Tag nchar(1) WITH COMPRESSION,Apl_userid number Not Null,comp_id number,punch_img LongBinary ,remarks memo,tran_id number,shift_id number,dev_sno text(50),att_status text(50),antipass text(50) ) ")
            dt_array.Add("CREATE TABLE Tran_DailyAttRec(Punch_month datetime Not Null,Emp_id number Not Null,Card_Number Text(50) Not Null,In_Time datetime,Out_Time datetime,Tot_Min number,Att_PunchDownDate datetime,Att_PunchRecDate datetime Not Null,Dev_Id Text(50) Not Null,Dev_Location Text(50) WITH COMPRESSION, Dev_Direction Text(30) WITH COMPRESSION,Punch_RawDate datetime,Dev_Verify Text(30) WITH COMPRESSION,Punch_Tag Text(30) WITH COMPRESSION,Aprved_Tag Text(1) WITH COMPRESSION,Apl_userid number,comp_id number Not Null,I_half number,II_half number,total_minute number,work_status number,continu_work  Text(1) WITH COMPRESSION,shiftgroup_id number,shift_id number,break_minute number,ot_minute number,shift_late_minute number,early_dep_minute number,apply_short_leave Text(3) WITH COMPRESSION,remarks memo,work_id number,day_status Text(30) WITH COMPRESSION) ")
            ' Copying a row from Mst_DeviceAttRec into this table needs a non-null comp_id and
            ' remarks of at most 100 characters.
            dt_array.Add("CREATE TABLE Tran_DeviceAttRec(Punch_month datetime Not Null,Emp_id number Not Null,Card_Number Text(50) WITH COMPRESSION,Att_PunchDownDate datetime,Att_PunchRecDate datetime Not Null, Dev_Id Text(50) Not Null,Dev_Location Text(50) WITH COMPRESSION,Dev_Direction Text(30) WITH COMPRESSION,Punch_RawDate datetime,Dev_Verify Text(30) WITH COMPRESSION,Punch_Tag Text(30) WITH COMPRESSION,Aprved_Tag Text(1) WITH COMPRESSION,Apl_userid number,comp_id number Not Null,punch_img LongBinary ,remarks Text(100) WITH COMPRESSION,tran_id number,shift_id number,dev_sno text(50),att_status text(50),antipass text(50) ) ")


            ' company_rules holds rule definitions keyed by id. company_rules_tra holds
            ' per-company rows through comp_id and rule_id, with no constraint between them. Its
            ' applied column is Text(1), whereas category_rules and App_Config use a NUMBER for
            ' applied.
            dt_array.Add("CREATE TABLE company_rules(id number Not Null,disp_pos number Not Null,name Text(200) Not Null,value_data memo,PRIMARY KEY (id)) ")
            dt_array.Add("create table company_rules_tra(sno counter Not Null,comp_id number Not Null,rule_id number Not Null,disp_pos number Not Null,applied Text(1) WITH COMPRESSION,value_data Text(30) WITH COMPRESSION) ")

            ' FinalDay_Attendance repeats most of the daily attendance columns, but uses Att_month
            ' where the daily tables use Punch_month. It drops Dev_Location, Dev_Direction,
            ' Dev_Verify, Punch_RawDate and both punch dates.
            dt_array.Add("CREATE TABLE FinalDay_Attendance(Att_month datetime Not Null,Emp_id number Not Null,Card_Number Text(50) Not Null,In_Time datetime,Out_Time datetime,Tot_Min number,Dev_Id Text(50) Not Null,Punch_Tag Text(30) WITH COMPRESSION,Aprved_Tag Text(1) WITH COMPRESSION,Apl_userid number,comp_id number Not Null,work_status number,continu_work Text(1) WITH COMPRESSION,shiftgroup_id number,shift_id number,break_minute number,ot_minute number,shift_late_minute number,early_dep_minute number,apply_short_leave Text(3) WITH COMPRESSION,remarks memo,work_id number,day_status Text(30) WITH COMPRESSION, I_Half number,II_Half number) ")

            ' every_month, show_in_ctc and most of the *_applicable flags are Text(3), the same
            ' width as ot_alwd, pf_alwd and esi_alwd in employees. tds_applicable is wider at
            ' Text(30). percentage_value is a double.
            dt_array.Add("CREATE TABLE allowance_master (id number Not Null,disp_pos number Not Null,name Text(50) Not Null,tag_type Text(30) Not Null,calculation_base Text(50) WITH COMPRESSION,calculation_style Text(20) WITH COMPRESSION,on_heads Text(50) WITH COMPRESSION,percentage_value double,every_month Text(3) WITH COMPRESSION,mode_of_payment Text(20) WITH COMPRESSION,show_in_ctc Text(3) WITH COMPRESSION,round_off Text(20) WITH COMPRESSION,tds_applicable Text(30) WITH COMPRESSION,pf_applicable Text(3) WITH COMPRESSION,esic_applicable Text(3) WITH COMPRESSION,taxable_applicable Text(3) WITH COMPRESSION,bonus_applicable Text(3) WITH COMPRESSION,gratuity_applicable Text(3) WITH COMPRESSION,PRIMARY KEY(id) ) ")
            ' emp_allowance_info holds one amount per employee and allowance, with no month
            ' column. emp_allowance_tra and emp_allowance_master add month_date and alw_value and
            ' have identical column lists to each other.
            dt_array.Add("CREATE TABLE emp_allowance_info(employee_id number Not Null,alw_id number Not Null,alw_name Text(50) Not Null,alw_nature Text (1) Not Null,calc_type Text (20) WITH COMPRESSION,alw_amount  double ) ")
            dt_array.Add("CREATE TABLE emp_allowance_tra(month_date datetime,employee_id number Not Null,alw_id number Not Null,alw_name Text(50) Not Null,alw_nature Text (1) Not Null,calc_type Text (20) WITH COMPRESSION,alw_amount double,alw_value double ) ")
            dt_array.Add("CREATE TABLE emp_allowance_master(month_date datetime,employee_id number Not Null,alw_id number Not Null,alw_name Text(50) Not Null,alw_nature Text (1) Not Null,calc_type Text (20) WITH COMPRESSION,alw_amount double,alw_value double ) ")

            ' emp_working_tra and emp_working_master have identical columns. Every count is a
            ' double, so half days can be totalled.
            dt_array.Add("CREATE TABLE emp_working_tra (month_date datetime,employee_id number,tot_absent double,tot_present double,tot_leave double,tot_holiday double,tot_att_days double,tot_weeklyoff double,tot_ot double,tot_minute double,total_od double ) ")
            dt_array.Add("CREATE TABLE emp_working_master (month_date datetime,employee_id number,tot_absent double,tot_present double,tot_leave double,tot_holiday double,tot_att_days double,tot_weeklyoff double,tot_ot double,tot_minute double,total_od double ) ")

            ' img_data and img_tag are both required. Images here are LongBinary, unlike
            ' company_detail.company_logo, which is memo.
            dt_array.Add("CREATE TABLE tbl_image (img_sno counter Not Null ,emp_id number Not Null,img_data LongBinary Not Null,img_tag Text(20) Not Null,Remarks Text(100) WITH COMPRESSION)  ")
            ' Temp_Mst_DevBackup has the same columns, in the same order, as Mst_DevBackup, so
            ' rows can be copied between them column for column.
            dt_array.Add("CREATE TABLE  [Temp_Mst_DevBackup]([Device_Id] Text(50) with compression,[Enroll_No] Text(20) with compression,[Finger_No] number NULL,[Privilige_] number NOT NULL,[Password_] number NULL,[FP_Data] LongBinary,[Backup_Date] datetime ,[comp_id] number ,[Face_Data] memo,[User_EnbStat] number ,[User_Flag] number NULL )")

            ' Form_Master, Form_Control_Master and user_access_master link only by number: formID
            ' and controlID in the later two name rows of the earlier ones, with no constraint.
            dt_array.Add("CREATE TABLE Form_Master(sno number,id number,displayname Text(100),frmName Text(100),module_id number,moduletype Text(50),modulectrname Text(100),type Text(50),childctrname Text(100),remarks memo) ")
            dt_array.Add("CREATE TABLE Form_Control_Master (sno number,formID number,controlID number,displayname Text(50),ctrName Text(50),ctrType Text(50),actionon Text(50),remarks memo) ")
            ' value_data is Text(1), so it stores one character per user, form and control
            ' combination.
            dt_array.Add("CREATE TABLE user_access_master(sno number,id number,userid number,username Text(50),formID number,controlID number,value_data Text(1),remarks memo) ")
            ' role_user_relation and user_app_permission join users to roles and to master records
            ' by number. Each row is distinguished only by its AutoNumber sno.
            dt_array.Add("CREATE TABLE role_user_relation(sno counter Not Null,roleid number,userid number) ")
            dt_array.Add("CREATE TABLE user_app_permission(sno  counter Not Null,userid number,master_id number,master_tag Text(50) WITH COMPRESSION)")
            dt_array.Add("CREATE TABLE tbl_ApprovelMaster(sno counter  Not Null,emp_userid number Not Null,userName Text(100) WITH COMPRESSION,[Tag_Type] Text(1) WITH COMPRESSION,[User_Type] Text(1) WITH COMPRESSION,[Role_Type] Text(1) WITH COMPRESSION ) ")
            ' ReportGroupEmpRelation and tbl_team have no key and no NOT NULL column. Their text
            ' columns are declared without a size.
            dt_array.Add("Create Table  ReportGroupEmpRelation ( sno number, id    number, name text,shortname text,emp_id number)")
            dt_array.Add("Create Table  tbl_team(sno number, emp_id number, app_id    number, Tag_type text,user_type text)")

            ' Template_Master has both an AutoNumber sno and an id primary key, so the inserting
            ' code must choose id itself while Jet fills sno. EmailSetup, tbl_TemplateConfig and
            ' tbl_FaceBackup follow the same pattern.
            dt_array.Add("CREATE TABLE Template_Master([sno] counter Not Null,[id] number PRIMARY KEY Not Null,[name] Text(50) WITH COMPRESSION Not Null,[from_date] datetime,[to_date] datetime,[template_details] memo,[remarks] text WITH COMPRESSION ) ")
            ' smtp_port is a number, and is_default is a Text(3) flag like the other
            ' three-character flags in this schema.
            dt_array.Add("CREATE TABLE EmailSetup([sno] counter Not Null,[id] number Primary Key Not Null,[sender] Text(40) WITH COMPRESSION,[mformat] Text(2) WITH COMPRESSION,[host] Text(100) WITH COMPRESSION,[username] Text(100) WITH COMPRESSION,[password] Text(100) WITH COMPRESSION,[fromAdress] Text(125) WITH COMPRESSION,[smtp_server] Text(200) WITH COMPRESSION,[smtp_port] number,[is_default] Text(3) WITH COMPRESSION) ")
            ' short_name, name, type and time_ are all required. time_ is a Date/Time value.
            dt_array.Add("CREATE TABLE scheduler_master([sno] counter Not Null,[id] number Not Null,[short_name] Text(50) Not Null,[name] Text(100) Not Null,[type] Text(50) Not Null,[time_] datetime Not Null )")

            ' ReportGroupMain has no key. ReportGroupEmpTra and Report_Group_Tra refer to it
            ' through report_groupid by value only.
            dt_array.Add("CREATE TABLE ReportGroupMain([id] number Not Null,[name] Text(50) WITH COMPRESSION,[shortname] Text(50) WITH COMPRESSION,[reportconfig_id] number,[empconfig_id] number,[withdate] datetime,[tag_type] Text(50) WITH COMPRESSION)")
            dt_array.Add("CREATE TABLE ReportGroupEmpTra([sno] counter Not Null,[report_groupid] number Not Null,	[emp_id] number,[fromdate] datetime ,[todate] datetime,[tag] Text(50) WITH COMPRESSION,[status] number) ")

            ' Each filter setting is kept as memo text, for example filterby, leavetype, groupby
            ' and selectedemp. daily, weekly, monthly and yearly are separate numbers, the same
            ' four columns that Report_Master declares.
            dt_array.Add("CREATE TABLE Report_Group_Tra([sno] counter Not Null,[report_groupid] number Not Null,[name] Text(50) WITH COMPRESSION,[shortname] Text(50) WITH COMPRESSION,[report_id] number Not Null,[daily] number,[weekly] number,[monthly] number,[yearly] number,[filterby] memo,[leavetype] memo,[groupby] memo,[attdevice] memo,[punchstatus] memo,[punchfrom] memo,[selectedemp] memo,[weekdayno] number,[dtfilter] memo,[caller] number,[tag_type] Text(50) WITH COMPRESSION)")

            ' mailheader is memo, so a header longer than 255 characters fits, while the name
            ' columns are limited to Text(40).
            dt_array.Add("CREATE TABLE tbl_TemplateConfig([sno] counter  Not Null,[id] number primary key Not Null,[name] Text(40) WITH COMPRESSION Not Null,[short_name] Text(40) WITH COMPRESSION Not Null,[Process_name] Text(40) WITH COMPRESSION,[Template_tag] Text(40) WITH COMPRESSION,[Process_tag] Text(40) WITH COMPRESSION,[mailheader] memo,[remarks] Text(200) WITH COMPRESSION )")
            dt_array.Add("CREATE TABLE tbl_sms_api([sno] counter Not Null,[id] number Not Null,[name] Text(50) WITH COMPRESSION ,[short_name] Text(30)WITH COMPRESSION ,[api] memo,[message] memo,[remarks] Text(200) WITH COMPRESSION)")

            ' tbl_TemplateField_Master lists field names by tagtype. tbl_ReportTemplateTransaction
            ' later pairs a template_id with FieldName and display_name, with no constraint
            ' between the two tables.
            dt_array.Add("CREATE TABLE tbl_TemplateField_Master([sno] counter Not Null,[fieldname] Text(50) WITH COMPRESSION,[tagtype] Text(50) WITH COMPRESSION)")
            dt_array.Add("CREATE TABLE tbl_ReportTemplate([sno] counter Not Null,[template_id] number primary key Not Null,[Name] Text(100) WITH COMPRESSION,[SortName] Text(50) WITH COMPRESSION,[Report_type] Text(50) WITH COMPRESSION,[Remarks] Text(200) WITH COMPRESSION,[Header] Text(100) WITH COMPRESSION,[Subheader] Text(200) WITH COMPRESSION  ) ")

            ' Each tbl_log_detail row carries a tran_id. tbl_log_detail_tran stores field_set,
            ' curr_set_value and prev_set_value as memo under the same tran_id, linked by value
            ' only.
            dt_array.Add("CREATE TABLE tbl_log_detail([sno]counter Not Null,[tran_id] number Not Null,[user_id] number Not Null,[tran_type] Text(100) WITH COMPRESSION Not Null,[button_name] Text(50) WITH COMPRESSION Not Null,	[form_name] Text(100) WITH COMPRESSION Not Null,[tran_date] datetime not null,[status] Text(100) WITH COMPRESSION ,[exception] memo WITH COMPRESSION,[computer_name] Text(100) WITH COMPRESSION,[cpu_id] memo ,[master_id] number) ")
            dt_array.Add("CREATE TABLE tbl_log_detail_tran([sno] counter Not Null,[tran_id] number Not Null,[field_set] memo,[curr_set_value] memo,[prev_set_value] memo,[sub_master_id] number)")


            ' mst_id ties each row to a tbl_sms_api entry by value only.
            dt_array.Add("CREATE TABLE tbl_smsapi_tran([sno] counter NOT NULL,[mst_id] number NOT NULL,[field_name] Text(50)  WITH COMPRESSION,	[field_value] Text(50)  WITH COMPRESSION,[is_fixed] Text(3)  WITH COMPRESSION,[tag] Text(50)  WITH COMPRESSION ) ")


            ' NULL written after a column type states Jet's default nullability explicitly; only
            ' sno and id are required.
            dt_array.Add("CREATE TABLE Report_Master([sno] counter NOT NULL,[id] number NOT NULL,[header_id] number NULL,	[report_name] text  WITH COMPRESSION,[header] text  WITH COMPRESSION,[caller_id] number NULL,[daily] number NULL,[weekly] number NULL,[monthly] number NULL,[yearly] number NULL )")
            ' Card_No is required and id is the primary key. Temp_tbl_FaceBackup, on the next
            ' line, keeps only Dev_Code, Card_No, Face_Data and Backup_Date, with no key or
            ' required column.
            dt_array.Add("CREATE TABLE tbl_FaceBackup([Sno]  counter NOT NULL,[id] number primary key NOT NULL,[Dev_Code] Text(50) with compression,[Card_No] Text(50) with compression NOT NULL,[Face_Data] memo,[Backup_Date] datetime NULL ) ")
            dt_array.Add("CREATE TABLE Temp_tbl_FaceBackup([Dev_Code] Text(50) with compression,[Card_No] Text(50) with compression,	[Face_Data] memo,[Backup_Date] datetime ) ")

            ' name is a required memo, and applied and disp_pos are required numbers, the same
            ' layout that Popup_Config uses below.
            dt_array.Add("CREATE TABLE App_Config([id] number NOT NULL,[disp_pos] number NOT NULL,[applied] number NOT NULL,[name] memo NOT NULL,[value_data] memo NULL)")

            dt_array.Add("CREATE TABLE tbl_ReportTemplateTransaction([sno] counter NOT NULL,[template_id] number NOT NULL,	[FieldName] Text(100) with compression,[display_name] Text(100) with compression) ")

            ' Every column except sno may be NULL, so rows here can be partial.
            dt_array.Add("CREATE TABLE leavegroup_master_rules([sno] counter NOT NULL,[rule_id] number NULL,[applied] number  NULL,[leave_group] number NULL,	[applicable_date] datetime NULL,[leave_id] number NULL,[rule_name] memo NULL) ")
            ' The primary key is the text column device_id, not a number, unlike
            ' Device_info.Dev_Id.
            dt_array.Add("CREATE TABLE tbl_fkdevice_status(device_id text(50) primary key,device_name text(150),connected number,last_update_time datetime,last_update_fk_time datetime,device_info text(100),dev_sno text(50))")

            ' This table differs from Tran_DeviceAttRec: Dev_Location is NUMBER NOT NULL here
            ' instead of text, Punch_Img is OLEObject, and remarks is Text(200).
            dt_array.Add("CREATE TABLE Tran_DeviceAttRec_Denied (Punch_month datetime NOT NULL, Emp_id number NOT NULL, Card_Number text (50), Att_PunchDownDate datetime , Att_PunchRecDate datetime NOT NULL, Dev_Id text (50) NOT NULL, Dev_Location number NOT NULL, Dev_Direction text (30), Punch_RawDate datetime , Dev_Verify text (30), Punch_Tag text (30), Aprved_Tag text (1), Apl_userid number ,	 comp_id number NOT NULL,	 Punch_Img OLEObject,	 remarks text (200), tran_id number , shift_id number , dev_sno text (50), att_status text (50), antipass text (50))")
            ' default now() lets Jet fill del_time with the current date and time when an insert
            ' leaves that column out.
            dt_array.Add("CREATE TABLE devlog_deleted(sno counter Not Null,dev_id Number,dev_code text(50),dev_sno text(50),rec_count Number,del_by Number,del_time datetime default now() )")
            ' value_data defaults to 0, so an insert that omits it still stores a number.
            dt_array.Add("CREATE TABLE Popup_Config (id number primary key NOT NULL,disp_pos number NOT NULL,applied number NOT NULL,msg_name text(200) NOT NULL,value_data number default 0)")

            ' Nothing is sent to the database before this line. An exception while building the
            ' list therefore leaves the database untouched. The whole list goes in a single call
            ' together with the G_ConString value and the "ACCESS" tag.
            blnResult = Insert_Multiple_Tran(m_Variable.G_ConString, dt_array, "ACCESS")

            ' A False result skips the default data silently, with no message and no retry.
            If blnResult = True Then
                ' Reached only after a True result from the batch. It is passed the same "ACCESS"
                ' tag.
                Default_Data_Creation_Access("ACCESS")
            End If
        Catch ex As Exception
            ' Only the message text is shown, not the stack trace. Exceptions raised inside
            ' Insert_Multiple_Tran or Default_Data_Creation_Access also end here, and the sub then
            ' returns normally, so its caller cannot tell the run failed.
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region
End Module
