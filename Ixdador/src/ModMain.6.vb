' Builds one long T-SQL string that defines a stored procedure named Insert_Default_Data, then
' runs that procedure so an empty database gets a starter set of rows: a demo school and branch,
' one device, employee lookup lists, a leave group, a shift with a break, employee and student
' rule sets, pay heads, letter and message templates, application switches, an academic session
' and a class tree. The first database step sends the CREATE PROCEDURE text and the second sends
' an exec call, each through its own BCLEFM.TORMENEXCreateDatabase wrapper built from
' m_Variable.G_ConString and strDbType. The rows point at each other through hard-coded ids, so
' several inserts must change together. Failures are shown in message boxes, not thrown to the
' caller.
Imports System.Data.SqlClient
Imports System.Data.Common
Imports Microsoft.Office.Interop
Imports Microsoft.win32
Imports System.Management

Partial Module ModMain

    ''' <summary>
    ''' strDbType is handed unchanged to both wrapper constructors and both ExecuteQry calls, and
    ''' the method never inspects it. The SQL it builds is T-SQL throughout: GETDATE, CONVERT
    ''' styles, SET XACT_ABORT, IDENTITY_INSERT and RAISERROR. The Sub returns nothing and reports
    ''' trouble only through message boxes, so a caller cannot tell whether seeding succeeded. The
    ''' tables named below must already exist. CREATE PROCEDURE resolves table names only when the
    ''' procedure runs, so a missing table surfaces at the exec step rather than at creation.
    ''' </summary>
    Public Sub Default_Data_Creation_SQL(Optional ByVal strDbType As String = "SQL")
        Try
            ' Holds the complete CREATE PROCEDURE batch as it grows, statement by statement.
            ' Further down, the same variable is overwritten with the short exec statement for the
            ' second database step.
            Dim strQry As String
            Dim _alSqlQuerys As ArrayList

            strQry = ""
            _alSqlQuerys = New ArrayList

            ' Everything appended after this header becomes the body of one stored procedure,
            ' through to the copy statements at the very end. A CREATE PROCEDURE body runs to the
            ' end of its batch, and the text contains no GO separator. Body statements are joined
            ' with no separator. T-SQL accepts that here because each one ends in a closing
            ' parenthesis, a semicolon or a trailing space, so the next keyword starts a fresh
            ' token. A new statement ending in a bare number or name needs a space or semicolon
            ' after it. CREATE PROCEDURE fails if a procedure with this name already exists.
            strQry = strQry & "create procedure Insert_Default_Data as "

            ' The transaction covers every insert up to the COMMIT in the error check further
            ' down. The copy statements appended after that COMMIT are not part of it.
            ' XACT_ABORT makes any failing insert roll back the whole transaction and end the
            ' procedure.
            strQry = strQry & " SET XACT_ABORT ON BEGIN TRANSACTION "


            ' Seeds the single school row with id 1 and code '1'. Style 120 formats a datetime as
            ' yyyy-mm-dd hh:mi:ss. Converting into varchar(10) keeps only the first ten
            ' characters, the yyyy-mm-dd part, so establish_date and afl_validity both hold
            ' today's date with no time. country_id, state_id and city_id are 0, and no
            ' country_state_city row below has id 0. The branch row further down, by contrast,
            ' points at real tree ids.
            strQry = strQry & "Insert into school_master(id,code,school_nm,addressL1,addressL2,country_id,state_id,city_id,pin_code,phone_no,email_id,website,school_tag,establish_date,principle_nm,board_nm,reg_no,afl_validity,school_category,title,viewtype) VALUES (1,'1','Demo','','',0,0,0,'','','','','Yes',convert(varchar(10),GETDATE(),120),'','','',convert(varchar(10),GETDATE(),120), 'Primary','','SCHOOL')"

            ' Registers one network device with Dev_Id 1 and Dev_Code 1 under Comp_id 1, with
            ' working status 'ONLINE' and port number 5005. Dev_LastLogDown is today at midnight:
            ' style 102 gives yyyy.mm.dd, exactly ten characters, and casting back to datetime
            ' leaves the time at zero. The copy step at the end of the procedure reads this table
            ' into tbl_fkdevice_status. That copy takes Dev_Code as device_id, Dev_Name as
            ' device_name, Product as device_info and dev_sno unchanged, so these columns decide
            ' the status row.
            strQry = strQry & "insert into Device_Info (Dev_Id,Dev_Code,Dev_Name,Dev_SortName,Dev_Location,Dev_Direction,Dev_ConType,Dev_Type,Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort,Dev_LastLogDown,Dev_WorkingStat,Comp_id,Product,server_ip,UniqueId,dev_sno,dev_for) values (1,1,'Attendance','Attendance',1,'IN/OUT','NETWORK','Standard','192.168.1.224',5005,0,0,0,cast(convert(varchar(10),getdate(),102) as datetime),'ONLINE',1,'S-B100','','','','Attendance')"

            ' emp_common_master holds many lookup lists in one table, told apart by tag_type:
            ' DEPARTMENT, DESIGNATION, GRADE, RELIGION, NATIONALITY, SOCIALSTATUS, BLOODGROUP,
            ' QUALIFICATION, ShiftGroup, LEAVETYPE and DAYSTATUS. The id is shared across all the
            ' lists, so a new row needs an id no other tag already uses. Here ids 1-25 cover the
            ' ordinary lists and 1001-1008 the day statuses. These first rows leave disp_name out
            ' of the column list, so they get the column's declared default, or NULL if it has
            ' none.
            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (1,'Default Dept.','DEPARTMENT','')"
            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (2,'Default Desig.','DESIGNATION','')"
            ' Department, designation and grade each start with one default entry, ids 1, 2 and 3.
            ' Employee records can therefore be given a value from each of these lists straight
            ' away.
            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (3,'Default Grade','GRADE','') "

            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (4,'Hindu','RELIGION','') "
            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (5,'Muslim','RELIGION','')"
            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (6,'Sikh','RELIGION','')"
            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (7,'Christian','RELIGION','')"

            ' Nationality (8-10), social status (11-14), blood group (15-17) and qualification
            ' (18-19) follow the same pattern: consecutive ids in the shared sequence, empty
            ' remarks and no disp_name. The one exception is blood group B+, added further down
            ' with id 24, so members of one list need not have consecutive ids.
            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (8,'Indian','NATIONALITY','')"
            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (9,'American','NATIONALITY','')"
            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (10,'Chinese','NATIONALITY','')"

            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (11,'General','SOCIALSTATUS','')"
            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (12,'OBC','SOCIALSTATUS','')"
            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (13,'SC','SOCIALSTATUS','')"
            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (14,'ST','SOCIALSTATUS','')"

            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (15,'O+','BLOODGROUP','')"
            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (16,'O-','BLOODGROUP','')"
            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (17,'AB+','BLOODGROUP','')"

            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (18,'BA','QUALIFICATION','')"
            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (19,'MA','QUALIFICATION','')"


            ' B+ joins the BLOODGROUP list with id 24. It is inserted before ids 20-23, which is
            ' harmless because every row supplies its own id rather than relying on insert order.
            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (24,'B+','BLOODGROUP','')"
            ' Id 25 is the single ShiftGroup entry and, unlike the rows above, sets disp_name.
            ' grp_master_assign below uses grp_id 25 to attach this group to shift 1, so
            ' renumbering this row means changing that insert as well.
            strQry = strQry & "insert into emp_common_master (id,name,disp_name,tag_type,remarks) values (25,'Shift Grp','Shift Grp','ShiftGroup','')"

            ' Leave types take ids 20-23, with short codes CL, EL and SL in disp_name; 'Other
            ' Leave' uses its full name as its display name. leavegroup_master below refers to
            ' these rows through leave_id 20-23, so these ids and that table's leave_id values
            ' must stay in step.
            strQry = strQry & "insert into emp_common_master (id,name,disp_name,tag_type,remarks) values (20,'Casual Leave','CL','LEAVETYPE','')"
            strQry = strQry & "insert into emp_common_master (id,name,disp_name,tag_type,remarks) values (21,'Earned Leave','EL','LEAVETYPE','')"
            strQry = strQry & "insert into emp_common_master (id,name,disp_name,tag_type,remarks) values (22,'Sick Leave','SL','LEAVETYPE','')"
            strQry = strQry & "insert into emp_common_master (id,name,disp_name,tag_type,remarks) values (23,'Other Leave','Other Leave','LEAVETYPE','')"

            ' Day statuses sit in a separate range starting at 1001, far above the ordinary lists,
            ' each with a short code in disp_name: WO-I, WO-II, H, A, P, OD, NA and ML. New rows
            ' in the ordinary lists stay clear of this range as long as their ids stay below 1001.
            strQry = strQry & "insert into emp_common_master(id,name,disp_name,tag_type) values(1001,'Weekly off-I','WO-I','DAYSTATUS')"
            strQry = strQry & "insert into emp_common_master(id,name,disp_name,tag_type) values(1002,'Weekly off-II','WO-II','DAYSTATUS')"
            strQry = strQry & "insert into emp_common_master(id,name,disp_name,tag_type) values(1003,'Holiday','H','DAYSTATUS')"
            strQry = strQry & "insert into emp_common_master(id,name,disp_name,tag_type) values(1004,'Absent','A','DAYSTATUS')"
            strQry = strQry & "insert into emp_common_master(id,name,disp_name,tag_type) values(1005,'Present','P','DAYSTATUS')"
            strQry = strQry & "insert into emp_common_master(id,name,disp_name,tag_type) values(1006,'On Duty','OD','DAYSTATUS')"
            strQry = strQry & "insert into emp_common_master(id,name,disp_name,tag_type) values(1007,'Not Applicable','NA','DAYSTATUS')"
            ' This row names tag_type before disp_name in its column list, and its values follow
            ' that order. 'DAYSTATUS' therefore lands in tag_type and 'ML' in disp_name, exactly
            ' as in the rows above.
            strQry = strQry & "INSERT into emp_common_master(id,name,tag_type,disp_name) values(1008,'Medical Leave','DAYSTATUS','ML')"

            ' Leave group 1, 'Leave Grp', is stored as one row per leave type. Id 1 repeats with
            ' leave_id 20, 21, 22 and 23, so the pair, not id alone, tells the rows apart. The
            ' allowances are 7 CL, 15 EL, 7 SL and 0 Other, 29 days in all. start_month is
            ' '01/01/' plus the current year. Day and month are both 01, so the string reads as
            ' the first of January under either a month-first or a day-first date setting. The
            ' same holds for year_start_month '01/01/1900'.
            strQry = strQry & "insert into leavegroup_master (id,leave_id,group_name,total_alwd,start_month,carry_forward_alwd,max_carry_forward,negative_alwd,remarks,leave_back_color,leave_fore_color,year_start_month) values (1,20,'Leave Grp',7,'01/01/'+cast(year(getdate())as varchar),'No',0,'No','','#FFFFFF','#000000','01/01/1900')"
            strQry = strQry & "insert into leavegroup_master (id,leave_id,group_name,total_alwd,start_month,carry_forward_alwd,max_carry_forward,negative_alwd,remarks,leave_back_color,leave_fore_color,year_start_month) values (1,21,'Leave Grp',15,'01/01/'+cast(year(getdate())as varchar),'No',0,'No','','#FFFFFF','#000000','01/01/1900')"
            strQry = strQry & "insert into leavegroup_master (id,leave_id,group_name,total_alwd,start_month,carry_forward_alwd,max_carry_forward,negative_alwd,remarks,leave_back_color,leave_fore_color,year_start_month) values (1,22,'Leave Grp',7,'01/01/'+cast(year(getdate())as varchar),'No',0,'No','','#FFFFFF','#000000','01/01/1900')"
            strQry = strQry & "insert into leavegroup_master (id,leave_id,group_name,total_alwd,start_month,carry_forward_alwd,max_carry_forward,negative_alwd,remarks,leave_back_color,leave_fore_color,year_start_month) values (1,23,'Leave Grp',0,'01/01/'+cast(year(getdate())as varchar),'No',0,'No','','#FFFFFF','#000000','01/01/1900')"


            ' Two rules for leave group 1; leave_group 1 is the id used by the group rows above.
            ' Both are stored with applied 0 and with leave_id and time_value 0. applicable_date
            ' uses the same '01/01/' plus current year string as the group's start_month.
            strQry = strQry & "insert into leavegroup_master_rules (rule_id,applied,leave_group,applicable_date,leave_id,time_value,rule_name) values (1,0,1,'01/01/'+cast(year(getdate())as varchar),0,0,'If Person is continous late, Deduct Half Leave')"
            strQry = strQry & "insert into leavegroup_master_rules (rule_id,applied,leave_group,applicable_date,leave_id,time_value,rule_name) values (2,0,1,'01/01/'+cast(year(getdate())as varchar),0,0,'If Person is continous late, Deduct Full Leave')"

            ' country_state_city is a single tree: tag_type marks COUNTRY, STATE or CITY, and
            ' parent_id holds the id of the enclosing row. Row -1, 'Select', has an empty tag_type
            ' and names itself as parent, so it sits outside the three levels. Rows are inserted
            ' in id order, not tree order. The states name parent 39 before the row with id 39 has
            ' been inserted.
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (-1,'Select',-1,'','', '','')"
            ' States take ids 1-36 and all hang under country 39. DELHI, id 9, is the parent of
            ' every city row below, and id 36, 'OTHERS', closes the list. At state level, pin_code
            ' and std_code stay empty.
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (1,'ANDAMAN AND NICOBAR',39,'STATE','', '','')"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (2,'ANDHRA PRADESH',39,'STATE','', '','')"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (3,'ARUNACHAL PRADESH',39,'STATE','','','')"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (4,'ASSAM',39,'STATE','', '','')"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (5,'BIHAR',39,'STATE','', '','')"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (6,'CHANDIGARH',39,'STATE','', '','')"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (7,'DADRA & NAGAR HAVELI',39,'STATE','','','')"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (8,'DAMAN & DIU',39,'STATE','', '','')"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (9,'DELHI',39,'STATE','', '','')"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (10,'GOA',39,'STATE','', '','')"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (11,'GUJARAT',39,'STATE','', '','')"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (12,'HARYANA',39,'STATE','', '','')"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (13,'HIMACHAL PRADESH',39,'STATE','','','')"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (14,'JAMMU & KASHMIR',39,'STATE','','','')"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (15,'KARNATAKA',39,'STATE','', '','')"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (16,'KERALA',39,'STATE','', '','')"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (17,'LAKSHADWEEP',39,'STATE','', '','')"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (18,'MADHYA PRADESH',39,'STATE','','','')"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (19,'MAHARASHTRA',39,'STATE','', '','')"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (20,'MANIPUR',39,'STATE','', '','')"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (21,'MEGHALAYA',39,'STATE','', '','')"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (22,'MIZORAM',39,'STATE','', '','')"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (23,'NAGALAND',39,'STATE','', '','')"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (24,'ORISSA',39,'STATE','', '','')"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (25,'PONDICHERRY',39,'STATE','', '','')"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (26,'PUNJAB',39,'STATE','', '','')"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (27,'RAJASTHAN',39,'STATE','', '','')"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (28,'SIKKIM',39,'STATE','', '','')"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (29,'TAMILNADU',39,'STATE','', '','')"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (30,'TRIPURA',39,'STATE','', '','')"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (31,'UTTAR PRADESH',39,'STATE','', '','')"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (32,'WEST BENGAL',39,'STATE','', '','')"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (33,'CHHATTISGARH',39,'STATE','', '','')"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (34,'UTTARANCHAL',39,'STATE','', '','')"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (35,'JHARKHAND',39,'STATE','', '','')"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (36,'OTHERS',39,'STATE','', '','')"

            ' Cities 37 and 38 hang under state 9 and carry their own pin and std codes. Id 39 is
            ' taken by the country row and city 40 follows it, so a new tree row needs an id above
            ' 40 or one not already used.
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (37,'HAUZ KHAS',9,'CITY','','110020','011')"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (38,'AZADPUR',9,'CITY','','110033','011')"

            ' The country row has parent_id 0, an id no row in this table carries, which marks the
            ' top of the tree. Its std_code holds the country dialling prefix rather than a local
            ' code.
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (39,'INDIA',0,'COUNTRY','', '','+91')"

            ' City 40 comes after the country row in the code but, like 37 and 38, belongs to
            ' state 9. The branch row that follows uses it as its city.
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (40,'Nehru Place',9,'CITY','','110019','011')"
            ' Branch 1 points at country 39, state 9 and city 40, so its location resolves through
            ' the tree from city 40 to state 9 to country 39. Its pin_code repeats the one stored
            ' on city 40. Renumbering or editing that city means editing this branch row too.
            strQry = strQry & "insert into branch_master (id,name,addressL1,addressL2,country_id,state_id,city_id,pin_code,branch_phoneno,branch_mobileno,branch_email,remarks) values (1,'Delhi','','',39,9,40,'110019','','','','')"

            ' Times sit on 1900-01-01, the datetime zero date, so only the time of day counts.
            ' 10:00 to 18:30 is 8 h 30 min = 510 minutes, stored as both shift_minute and
            ' expected_minute; change the times and these numbers together. The start uses a colon
            ' before the milliseconds and the end a dot; with 000 both read the same. apply_month
            ' is today with the time removed by the style-112 round trip. That string is
            ' yyyymmdd, which casts back the same under any date format on the connection.
            strQry = strQry & "insert into shift_master(id,name,disp_name,shift_start,shift_end,shift_minute,expected_minute,totalbreak_no,apply_month,shift_status) values(1,'General','General','1900-01-01 10:00:00:000','1900-01-01 18:30:00.000',510,510,1,cast(convert(varchar(8),getdate(),112) as datetime),'D')"

            ' One break, BRK-1, for shift 1, which is why shift_master sets totalbreak_no to 1.
            ' From 13:00 to 13:30 on the 1900-01-01 base date is 30 minutes, stored in
            ' total_minute, and the break lies inside the 10:00-18:30 shift. Edit the two times
            ' and total_minute together. applicable_month comes from the style-101 mm/dd/yyyy
            ' string of today cast back to datetime, which gives today at midnight.
            strQry = strQry & "insert into shiftbreak_dtl(shift_id,name,start_time,end_time,total_minute,applicable_month) values(1,'BRK-1','1900-01-01 13:00:00.000','1900-01-01 13:30:00.000',30,cast(convert(varchar(10),getdate(),101) as datetime))"

            ' Links row 25 of emp_common_master, the 'Shift Grp' ShiftGroup entry, to master_id 1,
            ' the General shift, under tag 'SHIFTGROUPDTL'. Both ids are hard-coded, so
            ' renumbering either the shift or the group row breaks this link. applicable_month is
            ' today at midnight, built the same way as in the break row.
            strQry = strQry & "insert into grp_master_assign(grp_id,master_id,tag_type,applicable_month) values(25,1,'SHIFTGROUPDTL',cast(convert(varchar(10),getdate(),101) as datetime))"

            ' category_rules is the catalogue of employee attendance rules, ids 1-29. Each has
            ' disp_pos equal to its id, applied 0, time_value 0 and an empty deduct_value. Several
            ' names end with a bracketed unit such as Minute, Days or Hrs, naming the unit of the
            ' value they ask for. The settings for a group live in category_master, which repeats
            ' the id and text of each rule it uses.
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (1,1,0,'Duplicate Check Minute', 0,'')"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (2,2,0,'Consider Last IN Punch as Missed Punch', 0,'')"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (3,3,0,'Consider Weekly-Off as Absent, if Absent before and after Weekly-Off', 0,'')"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (4,4,0,'Minimum Working Period to Calculate OT (in Minute)', 0,'')"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (5,5,0,'Treat as Early Punch, Coming before In Time (in Minute)',0,'')"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (6,6,0,'Treat as Late Departure, after Out Time (in Minute)',0,'')"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (7,7,0,'Deduct Break Time from working Hours',0,'')"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (8,8,0,'Treat as Half Day, if work duration is less than (in Minute)',0,'')"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (9,9,0,'Treat as Absent, if work duration is less than (in Minute)',0,'')"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (10,10,0,'Treat as HalfDay, If Person is Late in a month more than (in Days)',0,'')"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (11,11,0,'Treat as FullDay, If Person is Late in a month more than (in Days)',0,'')"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (12,12,0,'Maximum Late Allowed (in Minute)',0,'')"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (13,13,0,'Maximum Early Departure Allowed (in Minute)',0,'')"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (14,14,0,'Eligible for Weekly-Off, Present(Days), in a Week',0,'')"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (15,15,0,'If Employee Comes Late beyond Permitted Time, Deduct',0,'')"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (16,16,0,'If Employee Departed Early beyond Permitted Time, Deduct',0,'')"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (17,17,0,'For Night Shift-Treat as In-Time,if Person comes prior to Shift Start-Time(in Hrs)',0,'')"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (18,18,0,'Treat as Out-Time,if Person goes after Shift Out-Time(in Hrs)',0,'')"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (19,19,0,'Punch not Required',0,'')"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (20,20,0,'Deduct Shift Break Time from working Hours (e.g. lunch break,tea break etc.)',0,'')"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (21,21,0,'Consider Holiday as Absent, if Absent before and after Holiday',0,'')"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (22,22,0,'Eligible for Holiday, Present(Days), in a Week',0,'')"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (23,23,0,'Treat as HalfDay, If Person is Continuous Late more than (in days)',0,'')"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (24,24,0,'Treat as FullDay, If Person is Continuous Late more than (in days)',0,'')"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (25,25,0,'Deduct Weekly-Off from Leave',0,'')"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (26,26,0,'Deduct Holiday from Leave',0,'')"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (27,27,0,'Treat as Over Time, if working on Weekly-Off/Holiday',0,'')"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (28,28,0,'Maximum punches allowed in a Shift (if Autoshift applicable)',0,'')"
            ' Rule 29 exists only in this catalogue. category_master below runs from rule 1 to 28
            ' and then jumps to 101-106, so group 1 gets no row for rule 29.
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (29,29,0,'Attendance auto approval from mobile/web',0,'')"

            ' Employee group 1, 'Emp Group', is stored as one row per rule. Id 1 repeats and
            ' rule_id tells the rows apart, rule_name copies the rule text, and disp_pos equals
            ' rule_id. Every row shares applicable_date (today at midnight via style 102), first
            ' weekly off 'Sunday', second 'None' and att_start_date '01/01/1900'. Changing a
            ' group-wide value therefore means editing every row. The copy step at the end of the
            ' procedure moves all these rows into category_master_tra.
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),1,1,0,'Duplicate Check Minute',0,'','','Sunday','None','01/01/1900')"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),2,2,0,'Consider Last IN Punch as Missed Punch',0,'','','Sunday','None','01/01/1900')"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),3,3,0,'Consider Weekly-Off as Absent, if Absent before and after Weekly-Off',0,'','','Sunday','None','01/01/1900')"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),4,4,0,'Minimum Working Period to Calculate OT (in Minute)',0,'','','Sunday','None','01/01/1900')"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),5,5,0,'Treat as Early Punch, Coming before In Time (in Minute)',0,'','','Sunday','None','01/01/1900')"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),6,6,0,'Treat as Late Departure, after Out Time (in Minute)',0,'','','Sunday','None','01/01/1900')"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),7,7,0,'Deduct Break Time from working Hours',0,'','','Sunday','None','01/01/1900')"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),8,8,0,'Treat as Half Day, if work duration is less than (in Minute)',0,'','','Sunday','None','01/01/1900')"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),9,9,0,'Treat as Absent, if work duration is less than (in Minute)',0,'','','Sunday','None','01/01/1900')"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),10,10,0,'Treat as HalfDay, If Person is Late in a month more than (in Days)',0,'','','Sunday','None','01/01/1900')"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),11,11,0,'Treat as FullDay, If Person is Late in a month more than (in Days)',0,'','','Sunday','None','01/01/1900')"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),12,12,0,'Maximum Late Allowed (in Minute)',0,'','','Sunday','None','01/01/1900')"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),13,13,0,'Maximum Early Departure Allowed (in Minute)',0,'','','Sunday','None','01/01/1900')"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),14,14,0,'Eligible for Weekly-Off, Present(Days), in a Week',0,'','','Sunday','None','01/01/1900')"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),15,15,0,'If Employee Comes Late beyond Permitted Time, Deduct',0,'','','Sunday','None','01/01/1900')"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),16,16,0,'If Employee Departed Early beyond Permitted Time, Deduct',0,'','','Sunday','None','01/01/1900')"
            ' Rules 17 and 18 are the only rules from 1 to 28 stored with applied 1. Their
            ' time_value is 2 and 5, and both rule names give the unit as hours. The other rows in
            ' this range keep applied 0 and time_value 0.
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),17,17,1,'For Night Shift-Treat as In-Time,if Person comes prior to Shift Start-Time(in Hrs)',2,'','','Sunday','None','01/01/1900')"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),18,18,1,'Treat as Out-Time,if Person goes after Shift Out-Time(in Hrs)',5,'','','Sunday','None','01/01/1900')"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),19,19,0,'Punch not Required',0,'','','Sunday','None','01/01/1900')"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),20,20,0,'Deduct Shift Break Time from working Hours (e.g. lunch break,tea break etc.)',0,'','','Sunday','None','01/01/1900')"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),21,21,0,'Consider Holiday as Absent, if Absent before and after Holiday',0,'','','Sunday','None','01/01/1900')"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),22,22,0,'Eligible for Holiday, Present(Days), in a Week',0,'','','Sunday','None','01/01/1900')"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),23,23,0,'Treat as HalfDay, If Person is Continuous Late more than (in days)',0,'','','Sunday','None','01/01/1900')"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),24,24,0,'Treat as FullDay, If Person is Continuous Late more than (in days)',0,'','','Sunday','None','01/01/1900')"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),25,25,0,'Deduct Weekly-Off from Leave',0,'','','Sunday','None','01/01/1900')"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),26,26,0,'Deduct Holiday from Leave',0,'','','Sunday','None','01/01/1900')"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),27,27,0,'Treat as Over Time, if working on Weekly-Off/Holiday',0,'','','Sunday','None','01/01/1900')"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),28,28,0,'Maximum punches allowed in a Shift (if Autoshift applicable)',0,'','','Sunday','None','01/01/1900')"

            ' Rows 101-106 have no entry in category_rules and exist only in this group table.
            ' disp_pos matches rule_id, so they sort after rules 1-28. Of the six, only 102,
            ' 'Working Hours - Shift Hours', is stored with applied 1.
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),101,101,0,'Out Time - Shift End Time',0,'','','Sunday','None','01/01/1900')"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),102,102,1,'Working Hours - Shift Hours',0,'','','Sunday','None','01/01/1900')"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),103,103,0,'Early Coming + Late Going',0,'','','Sunday','None','01/01/1900')"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),104,104,0,'Auto Shift Allowed ?',0,'','','Sunday','None','01/01/1900')"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),105,105,0,'Early minute allowed for shift start',0,'','','Sunday','None','01/01/1900')"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',cast(convert(varchar(10),getdate(),102) as datetime),106,106,0,'Late minute allowed for shift start',0,'','','Sunday','None','01/01/1900')"

            ' Seven pay heads with ids and disp_pos 1-7: tag_type 'E' for Basic, Hra, Conveyance,
            ' Spl. Allow. and Other Allow. (ids 1-5), and 'D' for Advance and Other (6-7). Each is
            ' calculated per month by amount and paid in cash, with percentage_value 0.00 as
            ' Decimal(10,2) and every applicable flag 'No'. Unlike most statements here, column
            ' names are bracketed and strings carry the N prefix for Unicode literals. The stored
            ' values are the same either way.
            strQry = strQry & "insert into [allowance_master] ([id], [disp_pos], [name], [tag_type], [calculation_base], [calculation_style], [on_heads], [percentage_value], [every_month], [mode_of_payment], [show_in_ctc], [round_off], [tds_applicable], [pf_applicable], [esic_applicable], [taxable_applicable], [bonus_applicable], [gratuity_applicable]) VALUES (1, 1, N'Basic', N'E', N'Month', N'Amount', N'', CAST(0.00 AS Decimal(10, 2)), N'No', N'Cash', N'No', N'', N'No', N'No', N'No', N'No', N'No', N'No')"
            strQry = strQry & "insert into [allowance_master] ([id], [disp_pos], [name], [tag_type], [calculation_base], [calculation_style], [on_heads], [percentage_value], [every_month], [mode_of_payment], [show_in_ctc], [round_off], [tds_applicable], [pf_applicable], [esic_applicable], [taxable_applicable], [bonus_applicable], [gratuity_applicable]) VALUES (2, 2, N'Hra', N'E', N'Month', N'Amount', N'', CAST(0.00 AS Decimal(10, 2)), N'No', N'Cash', N'No', N'', N'No', N'No', N'No', N'No', N'No', N'No')"
            strQry = strQry & "insert into [allowance_master] ([id], [disp_pos], [name], [tag_type], [calculation_base], [calculation_style], [on_heads], [percentage_value], [every_month], [mode_of_payment], [show_in_ctc], [round_off], [tds_applicable], [pf_applicable], [esic_applicable], [taxable_applicable], [bonus_applicable], [gratuity_applicable]) VALUES (3, 3, N'Conveyance', N'E', N'Month', N'Amount', N'', CAST(0.00 AS Decimal(10, 2)), N'No', N'Cash', N'No', N'', N'No', N'No', N'No', N'No', N'No', N'No')"
            strQry = strQry & "insert into [allowance_master] ([id], [disp_pos], [name], [tag_type], [calculation_base], [calculation_style], [on_heads], [percentage_value], [every_month], [mode_of_payment], [show_in_ctc], [round_off], [tds_applicable], [pf_applicable], [esic_applicable], [taxable_applicable], [bonus_applicable], [gratuity_applicable]) VALUES (4, 4, N'Spl. Allow.', N'E', N'Month', N'Amount', N'', CAST(0.00 AS Decimal(10, 2)), N'No', N'Cash', N'No', N'', N'No', N'No', N'No', N'No', N'No', N'No')"
            strQry = strQry & "insert into [allowance_master] ([id], [disp_pos], [name], [tag_type], [calculation_base], [calculation_style], [on_heads], [percentage_value], [every_month], [mode_of_payment], [show_in_ctc], [round_off], [tds_applicable], [pf_applicable], [esic_applicable], [taxable_applicable], [bonus_applicable], [gratuity_applicable]) VALUES (5, 5, N'Other Allow.', N'E', N'Month', N'Amount', N'', CAST(0.00 AS Decimal(10, 2)), N'No', N'Cash', N'No', N'', N'No', N'No', N'No', N'No', N'No', N'No')"
            ' Advance and Other are the two 'D' heads. Every other column matches the 'E' rows
            ' exactly, so tag_type is the only field that sets them apart.
            strQry = strQry & "insert into [allowance_master] ([id], [disp_pos], [name], [tag_type], [calculation_base], [calculation_style], [on_heads], [percentage_value], [every_month], [mode_of_payment], [show_in_ctc], [round_off], [tds_applicable], [pf_applicable], [esic_applicable], [taxable_applicable], [bonus_applicable], [gratuity_applicable]) VALUES (6, 6, N'Advance', N'D', N'Month', N'Amount', N'', CAST(0.00 AS Decimal(10, 2)), N'No', N'Cash', N'No', N'', N'No', N'No', N'No', N'No', N'No', N'No')"
            strQry = strQry & "insert into [allowance_master] ([id], [disp_pos], [name], [tag_type], [calculation_base], [calculation_style], [on_heads], [percentage_value], [every_month], [mode_of_payment], [show_in_ctc], [round_off], [tds_applicable], [pf_applicable], [esic_applicable], [taxable_applicable], [bonus_applicable], [gratuity_applicable]) VALUES (7, 7, N'Other', N'D', N'Month', N'Amount', N'', CAST(0.00 AS Decimal(10, 2)), N'No', N'Cash', N'No', N'', N'No', N'No', N'No', N'No', N'No', N'No')"

            ' Three company rules are defined. company_rules_tra gives company 1 values only for
            ' rules 2 and 3, both applied 0 with value 'No'. Rule 1, 'Display Company', has no row
            ' for company 1.
            strQry = strQry & "insert into company_rules (id,disp_pos,name,value) values (1,1,'Display Company','')"
            strQry = strQry & "insert into company_rules (id,disp_pos,name,value) values (2,2,'Separate In-Out Machine','')"
            strQry = strQry & "insert into company_rules (id,disp_pos,name,value) values (3,3,'Same In-Out Machine','')"

            strQry = strQry & "insert into company_rules_tra (comp_id,rule_id,disp_pos,applied,value) values (1,2,2,0,'No')"
            strQry = strQry & "insert into company_rules_tra (comp_id,rule_id,disp_pos,applied,value) values (1,3,3,0,'No')"

            ' Six letter templates, ids 1-6, in pairs for late arrival, early departure and
            ' absence. Each Datewise letter prints <From Date>, plus a minute field for lateness
            ' and early departure. Each Continuous letter prints <From Date> and <To Date>.
            ' Placeholders use single angle brackets, unlike the double ones in
            ' tbl_TemplateConfig. char(13) is a carriage return with no line feed, so the stored
            ' line breaks are CR only. from_date and to_date are both today at midnight.
            strQry = strQry & "insert into Template_Master (id,name,from_date,to_date,template_details,remarks) values (1,'Late Arrival Datewise',cast(convert(varchar(10),getdate(),101) as datetime),cast(convert(varchar(10),getdate(),101) as datetime),'This letter serves as an official verbal warning for excessive tardiness. I spoke with you about you arriving late to work and the impact it has on the department. At that time you assured me that you would take steps to ensure you would arrive to work on time. Yet my records show that you were late on the following dates.'+char(13)+'Date : <From Date>          Late Minute : <shift_late_minute>  '+char(13)+''+char(13)+'Acknowledgment '+char(13)+'Your signature below serves as confirmation that you reviewed this memo.'+char(13)+''+char(13)+'Date:                          Supervisor                        Employee  '+char(13)+''+char(13)+'Thanks & Regards','for late arrival employees')"
            strQry = strQry & "insert into Template_Master (id,name,from_date,to_date,template_details,remarks) values (2,'Late Arrival Continuous',cast(convert(varchar(10),getdate(),101) as datetime),cast(convert(varchar(10),getdate(),101) as datetime),'This letter serves as an official verbal warning for excessive tardiness. I spoke with you about you arriving late to work and the impact it has on the department. At that time you assured me that you would take steps to ensure you would arrive to work on time. Yet my records show that you were late on the following dates.'+char(13)+'From Date: <From Date>          To Date : <To Date>  '+char(13)+''+char(13)+'Acknowledgment '+char(13)+'Your signature below serves as confirmation that you reviewed this memo.'+char(13)+''+char(13)+'Date:                          Supervisor                        Employee  '+char(13)+''+char(13)+'Thanks & Regards','for late arrival employees')"
            strQry = strQry & "insert into Template_Master (id,name,from_date,to_date,template_details,remarks) values (3,'Early Departure Datewise',cast(convert(varchar(10),getdate(),101) as datetime),cast(convert(varchar(10),getdate(),101) as datetime),'This letter serves as an official verbal warning for excessive tardiness. I spoke with you about you going early from work and the impact it has on the department. At that time you assured me that you would take steps to ensure you would Leave on time. Yet my records show that you were gone early on the following date.'+char(13)+'Date : <From Date>          Early Minutes: <early_dep_minute>  '+char(13)+''+char(13)+'Acknowledgment '+char(13)+'Your signature below serves as confirmation that you reviewed this memo.'+char(13)+''+char(13)+'Date:                          Supervisor                        Employee  '+char(13)+''+char(13)+'Thanks & Regards','for early departure employees')"
            strQry = strQry & "insert into Template_Master (id,name,from_date,to_date,template_details,remarks) values (4,'Early Departure Continuous',cast(convert(varchar(10),getdate(),101) as datetime),cast(convert(varchar(10),getdate(),101) as datetime),'This letter serves as an official verbal warning for excessive tardiness. I spoke with you about you going early from work and the impact it has on the department. At that time you assured me that you would take steps to ensure you would Leave on time. Yet my records show that you were gone early on the following period.'+char(13)+'From Date : <From Date>          To Date : <To Date>   '+char(13)+''+char(13)+'Acknowledgment '+char(13)+'Your signature below serves as confirmation that you reviewed this memo.'+char(13)+''+char(13)+'Date:                          Supervisor                        Employee  '+char(13)+''+char(13)+'Thanks & Regards','for early departure employees')"
            strQry = strQry & "insert into Template_Master (id,name,from_date,to_date,template_details,remarks) values (5,'Absenteeism Datewise',cast(convert(varchar(10),getdate(),101) as datetime),cast(convert(varchar(10),getdate(),101) as datetime),'This letter serves as an official verbal warning for absenteeism. I spoke with you about you being absent and the impact it has on the department. At that time you assured me that you would take steps to ensure you to be regular. Yet my records show that you were absent on the following date.'+char(13)+'Date : <From Date>  '+char(13)+''+char(13)+'Acknowledgment '+char(13)+'Your signature below serves as confirmation that you reviewed this memo.'+char(13)+''+char(13)+'Date:                          Supervisor                        Employee  '+char(13)+''+char(13)+'Thanks & Regards','for absentees employees')"
            strQry = strQry & "insert into Template_Master (id,name,from_date,to_date,template_details,remarks) values (6,'Absentees Continuous',cast(convert(varchar(10),getdate(),101) as datetime),cast(convert(varchar(10),getdate(),101) as datetime),'This letter serves as an official verbal warning for absenteeism. I spoke with you about you being absent and the impact it has on the department. At that time you assured me that you would take steps to ensure you to be regular. Yet my records show that you were absent on the following period.'+char(13)+'From Date : <From Date>          To Date : <To Date>  '+char(13)+''+char(13)+'Acknowledgment '+char(13)+'Your signature below serves as confirmation that you reviewed this memo.'+char(13)+''+char(13)+'Date:                          Supervisor                        Employee  '+char(13)+''+char(13)+'Thanks & Regards','for absentees employees')"

            ' Fifteen switches, ids and disp_pos 1-15, all stored with applied 0 and value 'No'.
            ' The table is written as [App_Config] here and as [app_config] in the last two rows.
            ' Both names reach the same table only under a case-insensitive collation.
            strQry = strQry & "insert Into [App_Config] (id, disp_pos, applied, name, value) values(1,1,0,'Automatic Reporting System','No')"
            strQry = strQry & "insert Into [App_Config] (id, disp_pos, applied, name, value) values(2,2,0,'Automatic SMS on Real Time Attendance','No')"
            strQry = strQry & "insert Into [App_Config] (id, disp_pos, applied, name, value) values(3,3,0,'Automatic Email on Real Time Attendance','No')"
            strQry = strQry & "insert Into [App_Config] (id, disp_pos, applied, name, value) values(4,4,0,'Automatic SMS on Late Arrival','No')"
            strQry = strQry & "insert Into [App_Config] (id, disp_pos, applied, name, value) values(5,5,0,'Automatic SMS on Late Early Departure','No')"
            strQry = strQry & "insert Into [App_Config] (id, disp_pos, applied, name, value) values(6,6,0,'Automatic SMS on Absent','No')"
            strQry = strQry & "insert Into [App_Config] (id, disp_pos, applied, name, value) values(7,7,0,'Automatic SMS on Leave','No')"
            strQry = strQry & "insert Into [App_Config] (id, disp_pos, applied, name, value) values(8,8,0,'Automatic SMS on On Duty','No')"
            strQry = strQry & "insert Into [App_Config] (id, disp_pos, applied, name, value) values(9,9,0,'Automatic Email on Late Arrival','No')"
            strQry = strQry & "insert Into [App_Config] (id, disp_pos, applied, name, value) values(10,10,0,'Automatic Email on Late Early Departure','No')"
            strQry = strQry & "insert Into [App_Config] (id, disp_pos, applied, name, value) values(11,11,0,'Automatic Email on Absent','No')"
            strQry = strQry & "insert Into [App_Config] (id, disp_pos, applied, name, value) values(12,12,0,'Automatic Email on Leave','No')"
            strQry = strQry & "insert Into [App_Config] (id, disp_pos, applied, name, value) values (13,13,0,'Automatic Email On Duty','No')"
            strQry = strQry & "insert into [app_config] (id, disp_pos, applied, name, value) values(14,14,0,'Automatic Download Device Data','No')"
            strQry = strQry & "insert into [app_config] (id, disp_pos, applied, name, value) values(15,15,0,'Batch wise Student Absent SMS to Parents (Add-On)','No')"

            ' tbl_TemplateConfig has an identity column. IDENTITY_INSERT is therefore switched ON
            ' so these rows can carry explicit sno values 1-19, and OFF again at the end. SQL
            ' Server allows only one table per session to have it ON, so the OFF must stay. sno
            ' and id agree up to 14, then sno 15-19 carry ids 19-23. One multi-row VALUES list
            ' inserts all 19 rows as a single statement. Process_tag is Email or SMS, type is
            ' EMPLOYEE or STUDENT, and placeholders look like <<Employee Name>>.
            strQry = strQry & "SET IDENTITY_INSERT [dbo].[tbl_TemplateConfig] ON; INSERT [dbo].[tbl_TemplateConfig] ([sno], [id], [name], [short_name], [Process_name], [Template_tag], [Process_tag], [mailheader], [remarks], [type]) VALUES (1, 1, N'Late Arrival', N'Late Arr.', N'Attendance Details', N'Late Arrival', N'Email', N'Employee<<Employee Name>>with Card No.<<Card No.>> and Employee Code<<Employee Code>>arrived late by<<Late Arrival Minute>> minutes on <<Attendance Month>>having<<Shift>> shift that starts at<<Shift Start>>and Ends at<<Shift End>>,His In time is<<In Time>>and Out Time is<<Out Time>>.', N'', N'EMPLOYEE'),(2, 2, N'Early Departure', N'Early Dep', N'Attendance Details', N'Early Departure', N'Email', N'Employee<<Employee Name>>with Card No.<<Card No.>> and Employee Code<<Employee Code>>Departed early by<<Early Departure Minute>> minutes on <<Attendance Month>>having<<Shift>> shift that starts at<<Shift Start>>and Ends at<<Shift End>>,His In time is<<In Time>>and Out Time is<<Out Time>>.', N'', N'EMPLOYEE'),(3, 3, N'Absent', N'abs', N'Attendance Details', N'Absent', N'Email', N'Employee<<Employee Name>>with Card No.<<Card No.>>and Employee code<<Employee Code>> is Absent today.', N'', N'EMPLOYEE'),(4, 4, N'Present', N'Prese', N'Attendance Details', N'Present', N'Email', N'Employee<<Employee Name>>with Card No.<<Card No.>>and Employee code<<Employee Code>> is Present today.', N'', N'EMPLOYEE'),(5, 5, N'Onduty', N'OD', N'Attendance Details', N'OnDuty', N'Email', N'Employee<<Employee Name>>with Employee Code<<Employee Code>> is Onduty', N'', N'EMPLOYEE'),(6, 6, N'Leave Notify', N'Leave', N'Attendance Details', N'Leave', N'Email', N'Employee<<Employee Name>>with Card No.<<Card No.>>and Employee code<<Employee Code>>is on Leave.', N'', N'EMPLOYEE'),(7, 7, N'Absent', N'Absent', N'Attendance Details', N'Absent', N'SMS', N'Employee<<Employee Name>>with Card No.<<Card No.>>and Employee code<<Employee Code>> is Absent today.', N'', N'EMPLOYEE'),(8, 8, N'Onduty', N'Onduty', N'Attendance Details', N'OnDuty', N'SMS', N'Employee<<Employee Name>>with Employee Code<<Employee Code>> is Onduty', N'', N'EMPLOYEE'),(9, 9, N'LateArrival', N'late', N'Attendance Details', N'Late Arrival', N'SMS', N'Employee<<Employee Name>>with Employee Code<<Employee Code>>arrived late by<<Late Arrival Minute>>minutes.', N'', N'EMPLOYEE'),(10, 10, N'Early departure', N'Earlydeparture', N'Attendance Details', N'Early Departure', N'SMS', N'Employee<<Employee Name>>with Card No.<<Card No.>> and Employee Code<<Employee Code>>Departed early by<<Early Departure Minute>> minutes.', N'', N'EMPLOYEE'),(11, 11, N'Leave Notification', N'Leave', N'Attendance Details', N'Leave', N'SMS', N'<<Employee Name>><<Employee Code>>', N'', N'EMPLOYEE'),(12, 12, N'Present', N'present', N'Attendance Details', N'Present', N'SMS', N'Employee<<Employee Name>>with Card No.<<Card No.>>and Employee code<<Employee Code>> is Present today.', N'', N'EMPLOYEE'),(13, 13, N'Real Time Punch', N'Real Time Punch', N'Real Time Punch', N'Real Time Punch', N'SMS', N'Dear Sir, <<Employee Name>> - <<Employee Code>> is present on time : <<Punch Time>> at<<Organization Name>>', N'', N'EMPLOYEE'),(14, 14, N'Real Time Punch', N'Real Time Punch', N'Real Time Punch', N'Real Time Punch', N'Email', N'Mr. <<Employee Name>> - <<Employee Code>> is reached at office on time : <<Punch Time>>  at <<Organization Name>>', N'', N'EMPLOYEE'),(15, 19, N'Absent', N'Absent', N'Attendance Details', N'Absent', N'SMS', N'Dear Parent ,'+char(13)+char(13)+'Your ward<<Student Name>>of  class <<Class Name>>is  Absent today.'+char(13)+char(13)+char(13)+'Thanx and Regard '+char(13)+'Class Teacher', N'', N'STUDENT'),(16, 20, N'Absent', N'abstu', N'Attendance Details', N'Absent', N'Email', N'Dear Parent,'+char(13)+char(13)+'Your Ward<<Student Name>>is Absent Today.' +char(13)+char(13)+char(13)+'Thanx & Regard' +char(13)+'Class Teacher', N'', N'STUDENT'),(17, 21, N'Present', N'Prese', N'Attendance Details', N'Present', N'SMS', N'Dear Parents,'+char(13)+char(13)+'Your ward<<Student Name>>with Admission No.<<Admission Code>>and card No.<<Card No.>> is Present Today.' +char(13)+char(13)+char(13)+'Best Regards'+char(13)+'Class Teacher', N'', N'STUDENT'),(18, 22, N'Present', N'Prese', N'Attendance Details', N'Present', N'Email',  N'Dear Parents,'+char(13)+char(13)+'Your ward<<Student Name>>with Admission No.<<Admission Code>>and card No.<<Card No.>> is Present Today.' +char(13)+char(13)+char(13)+'Best Regards'+char(13)+'Class Teacher', N'', N'STUDENT'),(19, 23, N'Real Time Punch', N'Real Time Punch', N'Real Time Punch', N'Real Time Punch', N'SMS', N'Dear Parents,<<message body>> With Regards Principal.', N'', N'STUDENT'); SET IDENTITY_INSERT [dbo].[tbl_TemplateConfig] OFF;"

            ' One mail setup row, id 1, stored with is_default 'Yes', sender 'SMTP', mformat 'H'
            ' and smtp_port 25.
            strQry = strQry & "INSERT INTO EmailSetup (id,sender,mformat,host,username,password,fromAdress,smtp_server,smtp_port,is_default) values(1,'SMTP','H','','example@example.com','example','','example.com',25,'Yes')"
            ' One popup message switch, id 1, stored with applied 1 and value_data 0.
            strQry = strQry & "INSERT into [Popup_Config]([id],[disp_pos],[applied],[msg_name],[value_data])VALUES(1,1,1,N'Show License Registration Process',0)"

            ' Student attendance has its own catalogue of three rules, ids 1-3, all applied 0. It
            ' mirrors the employee pair, category_rules and category_master.
            strQry = strQry & "insert into studentgroup_rules (id,disp_pos,applied,rule_name,time_value,deduct_value) values (1,1,0,'Duplicate Check Minute', 0,'')"
            strQry = strQry & "insert into studentgroup_rules (id,disp_pos,applied,rule_name,time_value,deduct_value) values (2,2,0,'Mark attendance on single punch', 0,'')"
            strQry = strQry & "insert into studentgroup_rules (id,disp_pos,applied,rule_name,time_value,deduct_value) values (3,3,0,'Mark day wise attendance (more than one punch)', 0,'')"
            ' Student group 1, 'Primary', holds one row per student rule 1-3, applicable from
            ' today at midnight, with weekly off Sunday and second weekly off 'None'. Unlike
            ' category_master it has no att_start_date column. The copy step at the end of the
            ' procedure moves these rows column for column into studentgroup_master_tra.
            strQry = strQry & "insert into studentgroup_master (id,group_name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off) values (1,'Primary',cast(convert(varchar(10),getdate(),102) as datetime),1,1,0,'Duplicate Check Minute',0,'','','Sunday','None')"
            strQry = strQry & "insert into studentgroup_master (id,group_name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off) values (1,'Primary',cast(convert(varchar(10),getdate(),102) as datetime),2,2,0,'Mark attendance on single punch',0,'','','Sunday','None')"
            strQry = strQry & "insert into studentgroup_master (id,group_name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off) values (1,'Primary',cast(convert(varchar(10),getdate(),102) as datetime),3,3,0,'Mark day wise attendance (more than one punch)',0,'','','Sunday','None')"

            ' Builds one academic session from 1 April of the current calendar year to 31 March of
            ' the next. start_date and end_date are 'yyyy-04-01' and 'yyyy-03-31' strings, and
            ' session_name gives the same span as dd/mm/yyyy joined by ' - '. April to March is 12
            ' months, hence total_duration and max_duration 12. YEAR(GETDATE()) ignores the month,
            ' so seeding between January and March gives a session that starts in the coming
            ' April. The empty '' pieces add nothing to the strings. is_default is set to 1.
            strQry = strQry & "insert into [session_master] ([id],[start_date],[end_date],[session_name],[total_duration],[max_duration],[remarks],[is_default]) values (1,cast(YEAR(GETDATE()) as varchar(4))+''+'-04-01',cast(YEAR(GETDATE())+1 as varchar(4))+''+'-03-31','01/04/'+''+cast(YEAR(GETDATE()) as varchar(4))+' - '+'31/03/'+''+cast(YEAR(GETDATE())+1 as varchar(4)),12,12,'',1)"

            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (1,N'I',N'I',N'',80,CAST(0.00 AS Decimal(10,2)),N'Yearly',12,0,4,0,0)"
            ' Sections 2 and 3 belong to grade I, id 1, and their class_name is 'I ' with a
            ' trailing space. SQL Server ignores trailing spaces when comparing with =, so
            ' class_name = 'I' matches the grade and both sections alike.
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (2,N'I ',N'I ',N'A',25,CAST(0.00 AS Decimal(10,2)),N'',12,0,4,0,1)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (3,N'I ',N'I ',N'B',25,CAST(0.00 AS Decimal(10,2)),N'',12,0,4,0,1)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (4,N'Nursery',N'Nur',N'',100,CAST(0.00 AS Decimal(10,2)),N'Yearly',12,0,1,0,0)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (5,N'UKG',N'UKG',N'',80,CAST(0.00 AS Decimal(10,2)),N'Yearly',12,0,3,0,0)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (6,N'LKG',N'LKG',N'',80,CAST(0.00 AS Decimal(10,2)),N'Yearly',12,0,2,0,0)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (7,N'II',N'II',N'',80,CAST(0.00 AS Decimal(10,2)),N'Yearly',12,0,5,0,0)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (8,N'III',N'III',N'',80,CAST(0.00 AS Decimal(10,2)),N'Yearly',12,0,6,0,0)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (9,N'IV',N'IV',N'',80,CAST(0.00 AS Decimal(10,2)),N'Yearly',12,0,7,0,0)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (10,N'V',N'V',N'',80,CAST(0.00 AS Decimal(10,2)),N'Yearly',12,0,8,0,0)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (11,N'VI',N'VI',N'',100,CAST(0.00 AS Decimal(10,2)),N'Yearly',12,0,9,0,0)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (12,N'VII',N'VII',N'',100,CAST(0.00 AS Decimal(10,2)),N'Yearly',12,0,10,0,0)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (13,N'VIII',N'VIII',N'',100,CAST(0.00 AS Decimal(10,2)),N'Yearly',12,0,11,0,0)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (14,N'IX',N'IX',N'',150,CAST(0.00 AS Decimal(10,2)),N'Yearly',12,0,12,0,0)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (15,N'X',N'X',N'',150,CAST(0.00 AS Decimal(10,2)),N'Yearly',12,0,13,0,0)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (16,N'X ',N'X ',N'A',50,CAST(0.00 AS Decimal(10,2)),N'',12,0,13,0,15)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (17,N'X ',N'X ',N'B',50,CAST(0.00 AS Decimal(10,2)),N'',12,0,13,0,15)"
            ' Grade XI is id 19 with tot_student 400. Its eight sections, 26-33, cover Art A-B,
            ' Com A-B and Sci A-D at 50 each, and 8 × 50 = 400 matches the grade. XII repeats the
            ' pattern with grade 34 and sections 35-42.
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (19,N'XI',N'XI',N'',400,CAST(0.00 AS Decimal(10,2)),N'Yearly',12,0,14,0,0)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (26,N'XI ',N'XI ',N'Art-A',50,CAST(0.00 AS Decimal(10,2)),N'',12,0,14,0,19)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (27,N'XI ',N'XI ',N'Art-B',50,CAST(0.00 AS Decimal(10,2)),N'',12,0,14,0,19)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (28,N'XI ',N'XI ',N'Com-A',50,CAST(0.00 AS Decimal(10,2)),N'',12,0,14,0,19)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (29,N'XI ',N'XI ',N'Com-B',50,CAST(0.00 AS Decimal(10,2)),N'',12,0,14,0,19)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (30,N'XI ',N'XI ',N'Sci-A',50,CAST(0.00 AS Decimal(10,2)),N'',12,0,14,0,19)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (31,N'XI ',N'XI ',N'Sci-B',50,CAST(0.00 AS Decimal(10,2)),N'',12,0,14,0,19)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (32,N'XI ',N'XI ',N'Sci-C',50,CAST(0.00 AS Decimal(10,2)),N'',12,0,14,0,19)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (33,N'XI ',N'XI ',N'Sci-D',50,CAST(0.00 AS Decimal(10,2)),N'',12,0,14,0,19)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (34,N'XII',N'XII',N'',400,CAST(0.00 AS Decimal(10,2)),N'Yearly',12,0,15,0,0)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (35,N'XII ',N'XII ',N'Art-A',50,CAST(0.00 AS Decimal(10,2)),N'',12,0,15,0,34)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (36,N'XII ',N'XII ',N'Art-B',50,CAST(0.00 AS Decimal(10,2)),N'',12,0,15,0,34)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (37,N'XII ',N'XII ',N'Com-A',50,CAST(0.00 AS Decimal(10,2)),N'',12,0,15,0,34)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (38,N'XII ',N'XII ',N'Com-B',50,CAST(0.00 AS Decimal(10,2)),N'',12,0,15,0,34)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (39,N'XII ',N'XII ',N'Sci-A',50,CAST(0.00 AS Decimal(10,2)),N'',12,0,15,0,34)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (40,N'XII ',N'XII ',N'Sci-B',50,CAST(0.00 AS Decimal(10,2)),N'',12,0,15,0,34)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (41,N'XII ',N'XII ',N'Sci-C',50,CAST(0.00 AS Decimal(10,2)),N'',12,0,15,0,34)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (42,N'XII ',N'XII ',N'Sci-D',50,CAST(0.00 AS Decimal(10,2)),N'',12,0,15,0,34)"
            ' Sections for the other grades take ids 63-85 and point back through parent_id. 63-64
            ' go to Nursery 4, 65-66 to LKG 6, 67-68 to UKG 5, then an A and a B for each of II to
            ' VIII, and A to C for IX (83-85, parent 14). Grade X's sections are 16-17 and grade
            ' I's are 2-3.
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (63,N'Nursery ',N'Nursery ',N'A',40,CAST(0.00 AS Decimal(10,2)),N'',12,0,1,0,4)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (64,N'Nursery ',N'Nursery ',N'B',40,CAST(0.00 AS Decimal(10,2)),N'',12,0,1,0,4)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (65,N'LKG ',N'LKG ',N'A',40,CAST(0.00 AS Decimal(10,2)),N'',12,0,2,0,6)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (66,N'LKG ',N'LKG ',N'B',40,CAST(0.00 AS Decimal(10,2)),N'',12,0,2,0,6)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (67,N'UKG ',N'UKG ',N'A',40,CAST(0.00 AS Decimal(10,2)),N'',12,0,3,0,5)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (68,N'UKG ',N'UKG ',N'B',40,CAST(0.00 AS Decimal(10,2)),N'',12,0,3,0,5)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (69,N'II ',N'II ',N'A',40,CAST(0.00 AS Decimal(10,2)),N'',12,0,5,0,7)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (70,N'II ',N'II ',N'B',40,CAST(0.00 AS Decimal(10,2)),N'',12,0,5,0,7)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (71,N'III ',N'III ',N'A',40,CAST(0.00 AS Decimal(10,2)),N'',12,0,6,0,8)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (72,N'III ',N'III ',N'B',40,CAST(0.00 AS Decimal(10,2)),N'',12,0,6,0,8)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (73,N'IV ',N'IV ',N'A',40,CAST(0.00 AS Decimal(10,2)),N'',12,0,7,0,9)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (74,N'IV ',N'IV ',N'B',40,CAST(0.00 AS Decimal(10,2)),N'',12,0,7,0,9)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (75,N'V ',N'V ',N'A',40,CAST(0.00 AS Decimal(10,2)),N'',12,0,8,0,10)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (76,N'V ',N'V ',N'B',40,CAST(0.00 AS Decimal(10,2)),N'',12,0,8,0,10)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (77,N'VI ',N'VI ',N'A',50,CAST(0.00 AS Decimal(10,2)),N'',12,0,9,0,11)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (78,N'VI ',N'VI ',N'B',50,CAST(0.00 AS Decimal(10,2)),N'',12,0,9,0,11)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (79,N'VII ',N'VII ',N'A',50,CAST(0.00 AS Decimal(10,2)),N'',12,0,10,0,12)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (80,N'VII ',N'VII ',N'B',50,CAST(0.00 AS Decimal(10,2)),N'',12,0,10,0,12)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (81,N'VIII ',N'VIII ',N'A',50,CAST(0.00 AS Decimal(10,2)),N'',12,0,11,0,13)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (82,N'VIII ',N'VIII ',N'B',50,CAST(0.00 AS Decimal(10,2)),N'',12,0,11,0,13)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (83,N'IX ',N'IX ',N'A',50,CAST(0.00 AS Decimal(10,2)),N'',12,0,12,0,14)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (84,N'IX ',N'IX ',N'B',50,CAST(0.00 AS Decimal(10,2)),N'',12,0,12,0,14)"
            strQry = strQry & "Insert into [class_master] ([id],[class_name],[disp_name],[section_name],[tot_student],[min_age],[duration_type],[total_duration],[room_no],[seniority],[order_no],[parent_id]) VALUES (85,N'IX ',N'IX ',N'C',50,CAST(0.00 AS Decimal(10,2)),N'',12,0,12,0,14)"

            strQry = strQry & "Insert into [session_master_tra] ([session_id],[class_id]) VALUES (1,4)"
            strQry = strQry & "Insert into [session_master_tra] ([session_id],[class_id]) VALUES (1,6)"
            strQry = strQry & "Insert into [session_master_tra] ([session_id],[class_id]) VALUES (1,5)"
            strQry = strQry & "Insert into [session_master_tra] ([session_id],[class_id]) VALUES (1,1)"
            strQry = strQry & "Insert into [session_master_tra] ([session_id],[class_id]) VALUES (1,7)"
            strQry = strQry & "Insert into [session_master_tra] ([session_id],[class_id]) VALUES (1,8)"
            strQry = strQry & "Insert into [session_master_tra] ([session_id],[class_id]) VALUES (1,9)"
            strQry = strQry & "Insert into [session_master_tra] ([session_id],[class_id]) VALUES (1,10)"
            strQry = strQry & "Insert into [session_master_tra] ([session_id],[class_id]) VALUES (1,11)"
            strQry = strQry & "Insert into [session_master_tra] ([session_id],[class_id]) VALUES (1,12)"
            strQry = strQry & "Insert into [session_master_tra] ([session_id],[class_id]) VALUES (1,13)"
            strQry = strQry & "Insert into [session_master_tra] ([session_id],[class_id]) VALUES (1,14)"
            strQry = strQry & "Insert into [session_master_tra] ([session_id],[class_id]) VALUES (1,15)"
            strQry = strQry & "Insert into [session_master_tra] ([session_id],[class_id]) VALUES (1,19)"
            strQry = strQry & "Insert into [session_master_tra] ([session_id],[class_id]) VALUES (1,34)"

            ' Two time windows, id 1 for IN punches and id 2 for OUT punches, each with
            ' punch_interval 3 and stu_group_id 0. The times are binary datetime literals cast to
            ' DateTime rather than date strings, so no date format setting affects them. An edit
            ' has to keep that binary form or switch to a string literal.
            strQry = strQry & "INSERT into [sms_email_interval]([id],[start_time],[end_time],[punch_mode],[punch_interval],[stu_group_id]) VALUES(1,CAST(0x00000000007B98A0 AS DateTime),CAST(0x0000000000CDFE60 AS DateTime),N'IN',3,0)"
            strQry = strQry & "INSERT into [sms_email_interval]([id],[start_time],[end_time],[punch_mode],[punch_interval],[stu_group_id]) VALUES(2,CAST(0x0000000000CE44B0 AS DateTime),CAST(0x000000000130DEE0 AS DateTime),N'OUT',3,0)"

            ' @@ERROR holds the result of the statement just before it, the second
            ' sms_email_interval insert, so this test answers only for that insert. Earlier
            ' failures go through XACT_ABORT. On error, the block rolls back, raises a severity-16
            ' message that reaches the client as an error, and RETURN ends the procedure so the
            ' copy statements never run. On success, COMMIT makes every insert since BEGIN
            ' TRANSACTION permanent together.
            strQry = strQry & "IF @@ERROR <> 0 " & _
                                " BEGIN " & _
                                "  ROLLBACK" & _
                                "  RAISERROR ('Error Inserting Default Data Creation', 16, 1) " & _
                                "  RETURN " & _
                                "END " & _
                                "COMMIT "

            ' These three copies come after the COMMIT, so each runs as its own autocommitted
            ' statement. They copy category_master into category_master_tra, Device_info into
            ' tbl_fkdevice_status, and studentgroup_master into studentgroup_master_tra. Each
            ' copies every row in its source table, not only the rows inserted above. The device
            ' copy fills connected with 0 and both update times with '1900-01-01'. XACT_ABORT is
            ' still on, so an error in one copy ends the procedure: earlier copies stay, later
            ' ones do not run. They must follow the inserts they read from.
            strQry = strQry & " insert into category_master_tra(id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) select id, name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date from category_master; insert into tbl_fkdevice_status (device_id,device_name,connected,last_update_time,last_update_fk_time,device_info,dev_sno) select Dev_Code,Dev_Name,0,'1900-01-01','1900-01-01',product,dev_sno from Device_info; insert into studentgroup_master_tra (id,group_name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off) select id,group_name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off from studentgroup_master;"

            'Creating Procedure for inserting Default Data
            Using db_con As New BCLEFM.TORMENEXCreateDatabase(m_Variable.G_ConString, strDbType)
                Try
                    ' ExecuteQry receives the whole CREATE PROCEDURE text as one batch. This step
                    ' only stores the procedure; no row is inserted until the exec step below. If
                    ' this call throws, for instance because Insert_Default_Data already exists
                    ' from an earlier run, the message is shown and the method still goes on to
                    ' the exec step.
                    db_con.ExecuteQry(strQry, strDbType)
                Catch ex As Exception
                    ' Only the message text reaches the user; the stack trace and any inner
                    ' exception are not shown. Nothing is recorded that would stop the exec step
                    ' from running afterwards.
                    MessageBox.Show(ex.Message.ToString)
                End Try
            End Using

            'Executing Procedure for Default Data
            strQry = "exec Insert_Default_Data"
            ' A second wrapper is built for the exec step because the Using block above has
            ' already disposed the first. The procedure stays in the database after this call,
            ' since the method never drops it. Any later run will therefore find
            ' Insert_Default_Data already present at the create step.
            Using db_con As New BCLEFM.TORMENEXCreateDatabase(m_Variable.G_ConString, strDbType)
                Try
                    ' Running Insert_Default_Data performs every insert inside its transaction,
                    ' then the copy statements. A failure, including the procedure's own
                    ' RAISERROR, is shown here in the same way as a create failure whenever
                    ' ExecuteQry throws it. Because every insert uses fixed ids, running this
                    ' against a database that already holds these rows fails on any table with a
                    ' key or unique constraint over those ids.
                    db_con.ExecuteQry(strQry, strDbType)
                Catch ex As Exception
                    MessageBox.Show(ex.Message.ToString)
                End Try
            End Using
        Catch ex As Exception
            ' Reached only for failures outside the two inner Try blocks, such as constructing
            ' either BCLEFM.TORMENEXCreateDatabase wrapper.
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
        End Try
    End Sub

End Module
