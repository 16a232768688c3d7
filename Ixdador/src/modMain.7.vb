Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Ixdador.ModTables
Imports CrystalDecisions.ReportSource
Imports System.IO
Imports System.Xml
Imports System.Management

Partial Module ModMain


    ''' <summary>
    ''' Builds every default row for a new database as a list of Access SQL statements and hands the
    ''' whole list to Insert_Multiple_Tran in one call; nothing reaches the database before that
    ''' call. Every id is written out explicitly. Only form_master and form_control_master are
    ''' emptied before their inserts, so running this on a database that already holds the defaults
    ''' sends the same ids into every other table a second time. The method returns nothing: a False
    ''' result shows a warning and an exception shows its message, and in both cases the caller
    ''' carries on without knowing the outcome.
    ''' </summary>
    Public Sub Default_Data_Creation_Access(Optional ByVal strDbType As String = "ACCESS")
        ' The warning box below covers only a False result; any exception skips it and goes to the
        ' Catch, which shows just the exception message.
        Try
            ' Receives the single Boolean from Insert_Multiple_Tran; a False value is the only
            ' outcome this method reports as a failed creation.
            Dim lb_Flg As Boolean
            Dim strsql As String = ""
            ' Declared as a plain ArrayList, so each entry is held as Object. Only String literals
            ' are added in this method, so every entry is one complete statement text. The list
            ' exists only for this call: if anything throws before Insert_Multiple_Tran is
            ' reached, the statements built so far are dropped with it and none of them reach the
            ' database.
            Dim mylist_SQL As ArrayList
            ' Statements are handed over in the order they are added. That order matters wherever
            ' a statement reads rows written by an earlier one (tbl_fkdevice_status from
            ' Device_Info, category_master_tra from category_master), and where form_master and
            ' form_control_master are emptied before being refilled.
            mylist_SQL = New ArrayList

            ' Company id 1 is the company the other defaults refer to: Device_Info.Comp_id and
            ' company_rules_tra.comp_id are both 1. user_id 1 ties the demo company to user 1.
            mylist_SQL.Add("insert into company_detail(id,code,company_nm,user_id,addressl1,phone_no,email_id,comp_tag) values(1,'0001','Demo Company',1,'','','','No')")
            ' Date() here, and year(), str(), cstr(), cdate(), val() and chr() in later
            ' statements, are Access SQL functions written inside the text. The database engine
            ' evaluates them when each statement runs, not VB when the list is built, so every
            ' Date() gives the current date at insert time. Device id and code are both 1, and
            ' Comp_id 1 points at the demo company above.
            mylist_SQL.Add("insert into Device_Info (Dev_Id,Dev_Code,Dev_Name,Dev_SortName,Dev_Location,Dev_Direction,Dev_ConType,Dev_Type,Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort,Dev_LastLogDown,Dev_WorkingStat,Comp_id,Product,server_ip,UniqueId,dev_sno,dev_for) values (1,1,'Attendance','Attendance',1,'IN/OUT','NETWORK','Standard','192.168.1.224',5005,0,0,0,Date(),'ONLINE',1,'S-B100','','','','Attendance')")
            ' This reads back every row Device_Info holds when it runs, so it must stay after the
            ' Device_Info insert above. On a table that already held more devices it would copy
            ' all of them. device_id is filled from Dev_Code, not Dev_Id; both are 1 here, so the
            ' difference only shows for a device where they differ. connected starts at 0, and
            ' both update times start at the same fixed early date.
            mylist_SQL.Add("insert into tbl_fkdevice_status (device_id,device_name,connected,last_update_time,last_update_fk_time,device_info,dev_sno) select Dev_Code,Dev_Name,0,'1900-01-01','1900-01-01',product,dev_sno from Device_info")

            ' Create Default Master Data
            mylist_SQL.Add("insert into emp_common_master (id,name,tag_type,remarks) values (1,'Default Dept.','DEPARTMENT','')")
            ' Every tag_type shares this one table, so ids must be unique across all of them, not
            ' within each tag_type. Ids 1–19 and 24–25 are general lookups, 20–23 are leave types,
            ' and 1001–1007 are day statuses. Rows whose insert leaves out disp_name get the
            ' table's default for it.
            mylist_SQL.Add("insert into emp_common_master (id,name,tag_type,remarks) values (2,'Default Desig.','DESIGNATION','')")
            ' Ids 1–3 give DEPARTMENT, DESIGNATION and GRADE one row each, so each of those
            ' lookups starts with a single default choice. Several statement texts here end with a
            ' space after the closing parenthesis. That space is outside every quoted literal, so
            ' it changes neither the SQL nor the stored values.
            mylist_SQL.Add("insert into emp_common_master (id,name,tag_type,remarks) values (3,'Default Grade','GRADE','') ")
            ' RELIGION takes ids 4–7, four consecutive rows. All tag_types share one id sequence,
            ' so a fifth religion cannot take id 8, which already belongs to NATIONALITY. It needs
            ' an id no other row in this method uses, such as one from the unused stretch between
            ' 25 and 1001.
            mylist_SQL.Add("insert into emp_common_master (id,name,tag_type,remarks) values (4,'Hindu','RELIGION','') ")
            mylist_SQL.Add("insert into emp_common_master (id,name,tag_type,remarks) values (5,'Muslim','RELIGION','')")
            mylist_SQL.Add("insert into emp_common_master (id,name,tag_type,remarks) values (6,'Sikh','RELIGION','')")
            mylist_SQL.Add("insert into emp_common_master (id,name,tag_type,remarks) values (7,'Christian','RELIGION','')")
            ' NATIONALITY holds ids 8–10, three rows. remarks is the empty literal on every
            ' general lookup row from id 1 to id 25, so no lookup starts with a remark.
            mylist_SQL.Add("insert into emp_common_master (id,name,tag_type,remarks) values (8,'Indian','NATIONALITY','')")
            mylist_SQL.Add("insert into emp_common_master (id,name,tag_type,remarks) values (9,'American','NATIONALITY','')")
            mylist_SQL.Add("insert into emp_common_master (id,name,tag_type,remarks) values (10,'Chinese','NATIONALITY','')")
            ' SOCIALSTATUS takes ids 11–14, four rows. The tag_type text written here is all that
            ' places a row in its group, so the same name under a different tag_type text would
            ' belong to a different group.
            mylist_SQL.Add("insert into emp_common_master (id,name,tag_type,remarks) values (11,'General','SOCIALSTATUS','')")
            mylist_SQL.Add("insert into emp_common_master (id,name,tag_type,remarks) values (12,'OBC','SOCIALSTATUS','')")
            mylist_SQL.Add("insert into emp_common_master (id,name,tag_type,remarks) values (13,'SC','SOCIALSTATUS','')")
            mylist_SQL.Add("insert into emp_common_master (id,name,tag_type,remarks) values (14,'ST','SOCIALSTATUS','')")
            ' BLOODGROUP begins here with ids 15–17 and picks up again at id 24. Its four entries,
            ' O+, O-, AB+ and B+, are therefore not contiguous, and ordering by id lists B+ last.
            mylist_SQL.Add("insert into emp_common_master (id,name,tag_type,remarks) values (15,'O+','BLOODGROUP','')")
            mylist_SQL.Add("insert into emp_common_master (id,name,tag_type,remarks) values (16,'O-','BLOODGROUP','')")
            mylist_SQL.Add("insert into emp_common_master (id,name,tag_type,remarks) values (17,'AB+','BLOODGROUP','')")
            ' Ids 1–19 add up per group: 3 single defaults, 4 religions, 3 nationalities, 4 social
            ' statuses, 3 blood groups and 2 qualifications give 3 + 4 + 3 + 4 + 3 + 2 = 19.
            ' Qualification takes the last two, ids 18 and 19, so the block is full right up to
            ' the first leave type at id 20.
            mylist_SQL.Add("insert into emp_common_master (id,name,tag_type,remarks) values (18,'BA','QUALIFICATION','')")
            mylist_SQL.Add("insert into emp_common_master (id,name,tag_type,remarks) values (19,'MA','QUALIFICATION','')")
            ' Id 24 is a BLOODGROUP entry placed after the qualifications because ids 20–23 are
            ' taken by the leave types further down. Ids are explicit, so insert order has no
            ' effect on them.
            mylist_SQL.Add("insert into emp_common_master (id,name,tag_type,remarks) values (24,'B+','BLOODGROUP','')")
            ' Id 25 is the shift group that grp_master_assign refers to as grp_id 25 further down,
            ' so changing this id means changing that statement too. Its tag_type is written
            ' 'ShiftGroup' in mixed case, unlike the upper-case tags around it.
            mylist_SQL.Add("insert into emp_common_master (id,name,disp_name,tag_type,remarks) values (25,'Shift Grp','Shift Grp','ShiftGroup','')")
            ' Create Default Leave Type
            mylist_SQL.Add("insert into emp_common_master (id,name,disp_name,tag_type,remarks) values (20,'Casual Leave','CL','LEAVETYPE','')")
            ' Leave type ids 20–23 are the leave_id values used in leavegroup_master. disp_name
            ' holds the short form CL, EL and SL for the first three, while id 23 repeats its full
            ' name.
            mylist_SQL.Add("insert into emp_common_master (id,name,disp_name,tag_type,remarks) values (21,'Earned Leave','EL','LEAVETYPE','')")
            ' Sick Leave is id 22 with the short code SL. leavegroup_master gives it 7 days, the
            ' same allowance as Casual Leave, id 20.
            mylist_SQL.Add("insert into emp_common_master (id,name,disp_name,tag_type,remarks) values (22,'Sick Leave','SL','LEAVETYPE','')")
            ' Other Leave, id 23, is given total_alwd 0 in leavegroup_master. It is part of the
            ' default leave group but carries no yearly allowance there, unlike ids 20–22.
            mylist_SQL.Add("insert into emp_common_master (id,name,disp_name,tag_type,remarks) values (23,'Other Leave','Other Leave','LEAVETYPE','')")

            'Create Default Daily Process Status
            mylist_SQL.Add("insert into emp_common_master(id,name,disp_name,tag_type) values(1001,'Weekly off-I','WO-I','DAYSTATUS')")
            ' Day statuses sit at 1001–1007, well above the lookup ids, with disp_name holding the
            ' short code. Unlike the rows above, these inserts give no remarks value.
            mylist_SQL.Add("insert into emp_common_master(id,name,disp_name,tag_type) values(1002,'Weekly off-II','WO-II','DAYSTATUS')")
            ' Holiday is id 1003 with the code H. The seven day statuses run in a fixed order: the
            ' two weekly-off kinds at 1001 and 1002, then holiday, absent, present, on duty, and
            ' not applicable at 1007.
            mylist_SQL.Add("insert into emp_common_master(id,name,disp_name,tag_type) values(1003,'Holiday','H','DAYSTATUS')")
            ' Absent (1004) and Present (1005) take the one-letter codes A and P. Together with H
            ' for Holiday these are the only single-letter codes among the seven; the others are
            ' WO-I, WO-II, OD and NA.
            mylist_SQL.Add("insert into emp_common_master(id,name,disp_name,tag_type) values(1004,'Absent','A','DAYSTATUS')")
            mylist_SQL.Add("insert into emp_common_master(id,name,disp_name,tag_type) values(1005,'Present','P','DAYSTATUS')")
            ' On Duty uses the code OD. The same short text is the short_name of
            ' tbl_TemplateConfig row 5, the OnDuty Email template, further down.
            mylist_SQL.Add("insert into emp_common_master(id,name,disp_name,tag_type) values(1006,'On Duty','OD','DAYSTATUS')")
            ' Not Applicable, id 1007, closes the day-status range. A new status would take 1008,
            ' which keeps every day status above the general lookup and leave-type ids.
            mylist_SQL.Add("insert into emp_common_master(id,name,disp_name,tag_type) values(1007,'Not Applicable','NA','DAYSTATUS')")

            ' Assign the default leave type to the leave group

            mylist_SQL.Add("insert into leavegroup_master (id,leave_id,group_name,total_alwd,start_month,carry_forward_alwd,max_carry_forward,negative_alwd,remarks,leave_back_color,leave_fore_color,year_start_month) values (1,20,'Leave Grp',7,'01/01/'+str(year(Date())),'No',0,'No','','#FFFFFF','#000000',cdate('1900-01-01'))")
            ' All four leavegroup_master rows share id 1 and group_name 'Leave Grp' and differ
            ' only in leave_id. One leave group is therefore a set of rows with the same id, one
            ' per leave type, and a leave type joins this group only by getting its own row with
            ' id 1. The leave_id values 20–23 are the LEAVETYPE ids inserted into
            ' emp_common_master above. Yearly totals per type are CL 7 + EL 15 + SL 7 + Other 0 =
            ' 29 days. str() of a positive number keeps a leading space, so the value built for
            ' start_month is '01/01/' followed by a space and the four-digit year. The
            ' leavegroup_master_rules statements further down use cstr(), which adds no space.
            mylist_SQL.Add("insert into leavegroup_master (id,leave_id,group_name,total_alwd,start_month,carry_forward_alwd,max_carry_forward,negative_alwd,remarks,leave_back_color,leave_fore_color,year_start_month) values (1,21,'Leave Grp',15,'01/01/'+str(year(Date())),'No',0,'No','','#FFFFFF','#000000',cdate('1900-01-01'))")
            ' Earned Leave, leave_id 21, has the largest allowance at 15 days. All four
            ' leavegroup_master rows share carry_forward_alwd 'No', max_carry_forward 0,
            ' negative_alwd 'No', an empty remarks, '#FFFFFF' for leave_back_color and '#000000'
            ' for leave_fore_color. They differ only in leave_id and total_alwd.
            mylist_SQL.Add("insert into leavegroup_master (id,leave_id,group_name,total_alwd,start_month,carry_forward_alwd,max_carry_forward,negative_alwd,remarks,leave_back_color,leave_fore_color,year_start_month) values (1,22,'Leave Grp',7,'01/01/'+str(year(Date())),'No',0,'No','','#FFFFFF','#000000',cdate('1900-01-01'))")
            ' year_start_month is cdate('1900-01-01') on all four rows. That is a fixed date,
            ' while start_month is built from the current year, so the two columns hold different
            ' kinds of value even though both mention a year start.
            mylist_SQL.Add("insert into leavegroup_master (id,leave_id,group_name,total_alwd,start_month,carry_forward_alwd,max_carry_forward,negative_alwd,remarks,leave_back_color,leave_fore_color,year_start_month) values (1,23,'Leave Grp',0,'01/01/'+str(year(Date())),'No',0,'No','','#FFFFFF','#000000',cdate('1900-01-01'))")

            ' create the Default Branch data

            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (-1,'Select',-1,'','', '','')")
            ' Every state names parent 39, and the INDIA row with id 39 is inserted after all of
            ' them. The order therefore relies on nothing checking parent_id at insert time. If
            ' parent_id ever becomes a foreign key, the INDIA row must move above the states. The
            ' -1 'Select' row just above is its own parent, so following parent_id from it never
            ' reaches a country.
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (1,'ANDAMAN AND NICOBAR',39,'STATE','', '','')")
            ' States take ids 1–36. Ids 1–32, ANDAMAN AND NICOBAR through WEST BENGAL, are in
            ' alphabetical order. Ids 33–36 (CHHATISHGARH, UTTARANCHAL, JHARKHAND, OTHERS) come
            ' after WEST BENGAL and are not. Ordering by id and ordering by name therefore give
            ' different lists.
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (2,'ANDHRA PRADESH',39,'STATE','', '','')")
            ' Some statements write the three trailing literals as '','','' and others as '',
            ' '',''. The space sits outside the quotes, so every state row stores the same three
            ' remarks, pin_code and std_code values whichever spelling is used.
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (3,'ARUNACHAL PRADESH',39,'STATE','','','')")
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (4,'ASSAM',39,'STATE','', '','')")
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (5,'BIHAR',39,'STATE','', '','')")
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (6,'CHANDIGARH',39,'STATE','', '','')")
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (7,'DADRA & NAGAR HAVELI',39,'STATE','','','')")
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (8,'DAMAN & DIU',39,'STATE','', '','')")
            ' DELHI is id 9. The three city rows use it as parent_id and the default branch uses
            ' it as state_id, so renumbering it means changing four statements that refer to it.
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (9,'DELHI',39,'STATE','', '','')")
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (10,'GOA',39,'STATE','', '','')")
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (11,'GUJARAT',39,'STATE','', '','')")
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (12,'HARYANA',39,'STATE','', '','')")
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (13,'HIMACHAL PRADESH',39,'STATE','','','')")
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (14,'JAMMU & KASHMIR',39,'STATE','','','')")
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (15,'KARNATAKA',39,'STATE','', '','')")
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (16,'KERALA',39,'STATE','', '','')")
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (17,'LAHSHWADEEP',39,'STATE','', '','')")
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (18,'MADHYA PRADESH',39,'STATE','','','')")
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (19,'MAHARASHTRA',39,'STATE','', '','')")
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (20,'MANIPUR',39,'STATE','', '','')")
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (21,'MEGHALAYA',39,'STATE','', '','')")
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (22,'MIZORAM',39,'STATE','', '','')")
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (23,'NAGALAND',39,'STATE','', '','')")
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (24,'ORISSA',39,'STATE','', '','')")
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (25,'PONDICHERRY',39,'STATE','', '','')")
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (26,'PUNJAB',39,'STATE','', '','')")
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (27,'RAJASTHAN',39,'STATE','', '','')")
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (28,'SIKKIM',39,'STATE','', '','')")
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (29,'TAMILNADU',39,'STATE','', '','')")
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (30,'TRIPURA',39,'STATE','', '','')")
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (31,'UTTER PRADESH',39,'STATE','', '','')")
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (32,'WEST BENGAL',39,'STATE','', '','')")
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (33,'CHHATISHGARH',39,'STATE','', '','')")
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (34,'UTTARANCHAL',39,'STATE','', '','')")
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (35,'JHARKHAND',39,'STATE','', '','')")
            ' OTHERS, id 36, is the last state. Counting the 36 states, three cities, the INDIA
            ' row and the -1 'Select' row, this method writes 41 country_state_city rows.
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (36,'OTHERS',39,'STATE','', '','')")
            ' Cities hang off state 9 (DELHI) and carry pin_code and std_code. States leave both
            ' empty, and the country row fills only std_code.
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (37,'HAUZ KHAS',9,'CITY','','110020','011')")
            ' AZADPUR, id 38, has pin 110033 and the same std_code '011' as the other two cities.
            ' All three DELHI cities share one std_code, while each has its own pin_code: 110020,
            ' 110033 and 110019.
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (38,'AZADPUR',9,'CITY','','110033','011')")
            ' INDIA is id 39 with parent_id 0. The top level uses 0 here while the 'Select' row
            ' uses -1, and no row with id 0 is inserted.
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (39,'INDIA',0,'COUNTRY','', '','+91')")
            ' Id 40 comes after the country row; since ids are explicit, city ids need not be
            ' contiguous. The default branch below points at this city.
            mylist_SQL.Add("insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (40,'Nehru Place',9,'CITY','','110019','011')")
            ' The default branch points at country 39, state 9 and city 40, and its pin_code
            ' '110019' is the same as city 40's, so a change to that city row needs the branch
            ' kept in step.
            mylist_SQL.Add("insert into branch_master (id,name,addressL1,addressL2,country_id,state_id,city_id,pin_code,branch_phoneno,branch_mobileno,branch_email,remarks) values (1,'Delhi','','',39,9,40,'110019','','','','')")


            ' Shift Master Creation

            mylist_SQL.Add("insert into shift_master(id,name,disp_name,shift_start,shift_end,shift_minute,expected_minute,totalbreak_no,apply_month,shift_status) values(1,'General','General','1900-01-01 10:00:00','1900-01-01 18:30:00',510,510,1,Date(),'D')")

            'Add the break into shiftbreak_dtl

            mylist_SQL.Add("insert into shiftbreak_dtl(shift_id,name,start_time,end_time,total_minute,applicable_month) values(1,'BRK-1','1900-01-01 13:00:00','1900-01-01 13:30:00',30,Date())")

            ' assign the shift to group

            mylist_SQL.Add("insert into grp_master_assign(grp_id,master_id,tag_type,applicable_month) values(25,1,'SHIFTGROUPDTL',Date())")


            ' The General shift above runs from 10:00 to 18:30, which is 510 minutes; shift_minute
            ' and expected_minute both hold that full 510. Its single break from 13:00 to 13:30 is
            ' 30 minutes, matching totalbreak_no 1 and the one shiftbreak_dtl row for shift 1.
            ' Shift and break times all carry the same fixed date part, so only the time of day
            ' differs between them. The grp_master_assign row puts shift 1 into group 25, the
            ' 'Shift Grp' row of emp_common_master. The category_rules list starting here holds
            ' ids 1–28 with disp_pos equal to id, all with applied 0 and time_value 0; what is
            ' switched on is decided per group in category_master.
            mylist_SQL.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (1,1,0,'Duplicate Check Minute', 0,'')")
            ' deduct_value is written as a quoted empty literal while time_value is an unquoted 0,
            ' so the two columns receive a text value and a number. A default added to either one
            ' has to keep that form or the insert may not match the column type.
            mylist_SQL.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (2,2,0,'Consider Last IN Punch as Missed Punch', 0,'')")
            ' Rule 3 names only Weekly-Off here, and rule 21 covers the same check for holidays.
            ' The category_master row for rule_id 3 further down stores a longer text naming both
            ' Weekly-Off and Holiday, so the two tables do not hold the same wording for rule 3.
            mylist_SQL.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (3,3,0,'Consider Weekly-Off as Absent, if Absent before and after Weekly-Off', 0,'')")
            ' Rule 4 names its unit, minutes, and so do rules 5, 6, 8, 9, 12, 13, 105 and 106.
            ' Rules 10, 11, 23 and 24 count days, 14 and 22 count present days in a week, and 17
            ' and 18 count hours. The one time_value column therefore carries a different unit
            ' depending on the rule.
            mylist_SQL.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (4,4,0,'Minimum Working Period to Calculate OT (in Minute)', 0,'')")
            ' Rules 5 and 6 sit on either side of the shift: coming before In Time and leaving
            ' after Out Time. Both are stored with time_value 0 and applied 0.
            mylist_SQL.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (5,5,0,'Treat as Early Punch, Coming before In Time (in Minute)',0,'')")
            mylist_SQL.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (6,6,0,'Treat as Late Departure, after Out Time (in Minute)',0,'')")
            ' Rules 7 and 20 both concern taking breaks out of working time, and both start off.
            ' The General shift's expected_minute of 510 is the full 10:00–18:30 span and still
            ' contains its 30-minute break; taking the break out would leave 510 − 30 = 480.
            mylist_SQL.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (7,7,0,'Deduct Break Time from working Hours',0,'')")
            ' Rules 8 and 9 both compare work duration with a number of minutes, one for half day
            ' and one for absent. Both keep time_value 0 here, so neither has a threshold set by
            ' default.
            mylist_SQL.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (8,8,0,'Treat as Half Day, if work duration is less than (in Minute)',0,'')")
            mylist_SQL.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (9,9,0,'Treat as Absent, if work duration is less than (in Minute)',0,'')")
            ' Rules 10 and 11 count late days within a month. Rules 23 and 24 further down count
            ' continuous late days. The four are separate rows with separate values, though they
            ' share the half-day and full-day split.
            mylist_SQL.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (10,10,0,'Treat as HalfDay, If Person is Late in a month more than (in Days)',0,'')")
            mylist_SQL.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (11,11,0,'Treat as FullDay, If Person is Late in a month more than (in Days)',0,'')")
            ' Rules 12 and 13 and rules 15 and 16 come in late/early pairs. Rules 15 and 16 end
            ' with 'Deduct' and name no amount in their text; their deduct_value is the empty
            ' literal, like every other row in this list.
            mylist_SQL.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (12,12,0,'Maximum Late Allowed (in Minute)',0,'')")
            mylist_SQL.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (13,13,0,'Maximum Early Departure Allowed (in Minute)',0,'')")
            ' Rule 14 counts present days in a week for weekly-off eligibility, and rule 22 does
            ' the same for holidays. With time_value 0 neither sets a day count by default.
            mylist_SQL.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (14,14,0,'Eligible for Weekly-Off, Present(Days), in a Week',0,'')")
            mylist_SQL.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (15,15,0,'If Employee Comes Late beyond Permitted Time, Deduct',0,'')")
            mylist_SQL.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (16,16,0,'If Employee Departed Early beyond Permitted Time, Deduct',0,'')")
            mylist_SQL.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (17,17,0,'For Night Shift-Treat as In-Time,if Person comes prior to Shift Start-Time(in Hrs)',0,'')")
            mylist_SQL.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (18,18,0,'Treat as Out-Time,if Person goes after Shift Out-Time(in Hrs)',0,'')")
            ' Rule 19 is the only rule whose text names neither a condition nor a unit. It starts
            ' with applied 0 and time_value 0 like its neighbours.
            mylist_SQL.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (19,19,0,'Punch not Required',0,'')")
            mylist_SQL.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (20,20,0,'Deduct Shift Break Time from working Hours (e.g. lunch break,tea break etc.)',0,'')")
            ' Rule 21 is the holiday counterpart of rule 3, yet the two sit 18 ids apart rather
            ' than side by side. Because disp_pos equals id on every row here, ordering by
            ' disp_pos keeps that same separation.
            mylist_SQL.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (21,21,0,'Consider Holiday as Absent, if Absent before and after Holiday',0,'')")
            mylist_SQL.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (22,22,0,'Eligible for Holiday, Present(Days), in a Week',0,'')")
            ' Rules 23 and 24 are the continuous-late counterparts of rules 10 and 11, with the
            ' same half-day and full-day split and the same count in days.
            mylist_SQL.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (23,23,0,'Treat as HalfDay, If Person is Continuous Late more than (in days)',0,'')")
            mylist_SQL.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (24,24,0,'Treat as FullDay, If Person is Continuous Late more than (in days)',0,'')")
            ' Rules 25 and 26 deal with weekly offs and holidays against leave, and neither names
            ' a unit. Both start off with time_value 0.
            mylist_SQL.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (25,25,0,'Deduct Weekly-Off from Leave',0,'')")
            mylist_SQL.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (26,26,0,'Deduct Holiday from Leave',0,'')")
            mylist_SQL.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (27,27,0,'Treat as Over Time, if working on Weekly-Off/Holiday',0,'')")
            ' Rule 28 is the highest id in category_rules, so a new default rule would take id 29
            ' with disp_pos 29. It would also need a matching category_master row placed above the
            ' copy into category_master_tra.
            mylist_SQL.Add("insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (28,28,0,'Maximum punches allowed in a Shift (if Autoshift applicable)',0,'')")

            'Employee Group Default Master
            mylist_SQL.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',Date(),1,1,0,'Duplicate Check Minute',0,'','','Sunday','None',cdate('1900-01-01'))")
            ' Group 1 'Emp Group' is stored as one row per rule, all with id 1, and rule_id and
            ' disp_pos repeat the category_rules id. rule_name is a stored copy of the text, not a
            ' lookup, so renaming a rule in category_rules leaves these rows unchanged.
            ' applicable_date, first_weekly_off 'Sunday', second_weekly_off 'None' and
            ' att_start_date are group settings repeated on every row. Keep them identical across
            ' the group's rows when editing.
            mylist_SQL.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',Date(),2,2,0,'Consider Last IN Punch as Missed Punch',0,'','','Sunday','None',cdate('1900-01-01'))")
            ' This row's rule_name differs from category_rules id 3: it names Weekly-Off/Holiday
            ' where the category_rules row names only Weekly-Off. The group row carries its own
            ' copy of the text, and this is a case where the copies differ.
            mylist_SQL.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',Date(),3,3,0,'Consider (Weekly-Off/Holiday) as Absent, if Absent before and after (Weekly-Off/Holiday)',0,'','','Sunday','None',cdate('1900-01-01'))")
            ' Across the 28 rule rows, every column except rule_id, disp_pos, rule_name, applied
            ' and time_value holds the same value. A row therefore differs from the rule 1 row
            ' only in those five columns, and applied and time_value change only on the rule 17
            ' and 18 rows.
            mylist_SQL.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',Date(),4,4,0,'Minimum Working Period to Calculate OT (in Minute)',0,'','','Sunday','None',cdate('1900-01-01'))")
            ' Each category_master statement writes 13 columns: the group's id and name, its
            ' applicable_date, the rule's rule_id, disp_pos and rule_name, the applied flag,
            ' time_value and deduct_value, an empty remarks, and the group-wide first_weekly_off,
            ' second_weekly_off and att_start_date.
            mylist_SQL.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',Date(),5,5,0,'Treat as Early Punch, Coming before In Time (in Minute)',0,'','','Sunday','None',cdate('1900-01-01'))")
            mylist_SQL.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',Date(),6,6,0,'Treat as Late Departure, after Out Time (in Minute)',0,'','','Sunday','None',cdate('1900-01-01'))")
            mylist_SQL.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',Date(),7,7,0,'Deduct Break Time from working Hours',0,'','','Sunday','None',cdate('1900-01-01'))")
            ' applied and time_value are the two columns that carry a group's choice for each
            ' rule. Rule 8 keeps 0 and 0 here, as do rules 1–16.
            mylist_SQL.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',Date(),8,8,0,'Treat as Half Day, if work duration is less than (in Minute)',0,'','','Sunday','None',cdate('1900-01-01'))")
            mylist_SQL.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',Date(),9,9,0,'Treat as Absent, if work duration is less than (in Minute)',0,'','','Sunday','None',cdate('1900-01-01'))")
            mylist_SQL.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',Date(),10,10,0,'Treat as HalfDay, If Person is Late in a month more than (in Days)',0,'','','Sunday','None',cdate('1900-01-01'))")
            mylist_SQL.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',Date(),11,11,0,'Treat as FullDay, If Person is Late in a month more than (in Days)',0,'','','Sunday','None',cdate('1900-01-01'))")
            ' Rule 12 keeps time_value 0 for this group, so the number stored for allowed late
            ' minutes starts at zero. Rule 13, its early-departure partner on the next row, does
            ' the same.
            mylist_SQL.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',Date(),12,12,0,'Maximum Late Allowed (in Minute)',0,'','','Sunday','None',cdate('1900-01-01'))")
            mylist_SQL.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',Date(),13,13,0,'Maximum Early Departure Allowed (in Minute)',0,'','','Sunday','None',cdate('1900-01-01'))")
            ' applicable_date is Date() on every category_master row, and each statement runs on
            ' its own. All 34 rows take the current date when the list runs, and rows could differ
            ' only if a run went past midnight between two statements.
            mylist_SQL.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',Date(),14,14,0,'Eligible for Weekly-Off, Present(Days), in a Week',0,'','','Sunday','None',cdate('1900-01-01'))")
            mylist_SQL.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',Date(),15,15,0,'If Employee Comes Late beyond Permitted Time, Deduct',0,'','','Sunday','None',cdate('1900-01-01'))")
            mylist_SQL.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',Date(),16,16,0,'If Employee Departed Early beyond Permitted Time, Deduct',0,'','','Sunday','None',cdate('1900-01-01'))")
            ' Among rules 1–28, this row and the next are the only ones applied by default, with 2
            ' and 5, and both are in hours by their names rather than minutes. Read against the
            ' General shift, 2 hours before its 10:00 start is 08:00 and 5 hours after its 18:30
            ' end is 23:30.
            mylist_SQL.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',Date(),17,17,1,'For Night Shift-Treat as In-Time,if Person comes prior to Shift Start-Time(in Hrs)',2,'','','Sunday','None',cdate('1900-01-01'))")
            mylist_SQL.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',Date(),18,18,1,'Treat as Out-Time,if Person goes after Shift Out-Time(in Hrs)',5,'','','Sunday','None',cdate('1900-01-01'))")
            ' From rule 19 on, the rows go back to applied 0 and time_value 0, the same as rules
            ' 1–16. Only 17 and 18 in the 1–28 range are switched on.
            mylist_SQL.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',Date(),19,19,0,'Punch not Required',0,'','','Sunday','None',cdate('1900-01-01'))")
            ' Rule 20's long text, with its examples in parentheses, is the same text as
            ' category_rules id 20. The commas inside the quoted text belong to the string literal
            ' and do not split the values list.
            mylist_SQL.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',Date(),20,20,0,'Deduct Shift Break Time from working Hours (e.g. lunch break,tea break etc.)',0,'','','Sunday','None',cdate('1900-01-01'))")
            mylist_SQL.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',Date(),21,21,0,'Consider Holiday as Absent, if Absent before and after Holiday',0,'','','Sunday','None',cdate('1900-01-01'))")
            mylist_SQL.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',Date(),22,22,0,'Eligible for Holiday, Present(Days), in a Week',0,'','','Sunday','None',cdate('1900-01-01'))")
            ' Rules 23 and 24 stay at applied 0 and time_value 0, so no continuous-late count is
            ' set for this group.
            mylist_SQL.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',Date(),23,23,0,'Treat as HalfDay, If Person is Continuous Late more than (in days)',0,'','','Sunday','None',cdate('1900-01-01'))")
            mylist_SQL.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',Date(),24,24,0,'Treat as FullDay, If Person is Continuous Late more than (in days)',0,'','','Sunday','None',cdate('1900-01-01'))")
            ' Rules 25 and 26 stay at applied 0 for this group. They carry no value because their
            ' text names no unit.
            mylist_SQL.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',Date(),25,25,0,'Deduct Weekly-Off from Leave',0,'','','Sunday','None',cdate('1900-01-01'))")
            mylist_SQL.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',Date(),26,26,0,'Deduct Holiday from Leave',0,'','','Sunday','None',cdate('1900-01-01'))")
            mylist_SQL.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',Date(),27,27,0,'Treat as Over Time, if working on Weekly-Off/Holiday',0,'','','Sunday','None',cdate('1900-01-01'))")
            ' Rule 28 is the last of the rules shared with category_rules. The rows after it use
            ' rule ids 101 and up, with the same group columns.
            mylist_SQL.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',Date(),28,28,0,'Maximum punches allowed in a Shift (if Autoshift applicable)',0,'','','Sunday','None',cdate('1900-01-01'))")

            ' Rule ids 101–106 exist only in category_master. category_rules stops at 28, so these
            ' rows have no master entry their names come from. disp_pos equals rule_id here as it
            ' does for 1–28.
            mylist_SQL.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',Date(),101,101,0,'Out Time - Shift End Time',0,'','','Sunday','None',cdate('1900-01-01'))")
            ' Of 101, 102 and 103, only 102 is applied, so exactly one of the three is on by
            ' default.
            mylist_SQL.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',Date(),102,102,1,'Working Hours - Shift Hours',0,'','','Sunday','None',cdate('1900-01-01'))")
            ' Rules 101–103 all have time_value 0, so the applied flag is the only column that
            ' sets 102 apart from 101 and 103.
            mylist_SQL.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',Date(),103,103,0,'Early Coming + Late Going',0,'','','Sunday','None',cdate('1900-01-01'))")
            ' 104 'Auto Shift Allowed ?' starts off, while rule 28 above limits punches only 'if
            ' Autoshift applicable'.
            mylist_SQL.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',Date(),104,104,0,'Auto Shift Allowed ?',0,'','','Sunday','None',cdate('1900-01-01'))")
            ' Rules 105 and 106 name minutes in their text but start with time_value 0 and applied
            ' 0, so no early or late allowance at shift start is set by default.
            mylist_SQL.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',Date(),105,105,0,'Early minute allowed for shift start',0,'','','Sunday','None',cdate('1900-01-01'))")
            ' This must stay the last category_master insert. The statement after it copies
            ' category_master into category_master_tra with select *, and that takes whatever rows
            ' exist at that moment: 28 rule rows plus the 6 rows for 101–106, so 34 rows here. A
            ' default rule added below the copy never reaches category_master_tra. Because select
            ' * has no column list, columns are matched by position, so both tables need the same
            ' columns in the same order.
            mylist_SQL.Add("insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',Date(),106,106,0,'Late minute allowed for shift start',0,'','','Sunday','None',cdate('1900-01-01'))")


            'Add from category_master to category_master_tra (We add time temp table because we are not adding new rules in tra table)

            mylist_SQL.Add("insert into category_master_tra select * from category_master")

            'stAllowed Master
            mylist_SQL.Add("insert into allowance_master (id, disp_pos,name,tag_type,calculation_base,calculation_style, on_heads, percentage_value,every_month, mode_of_payment,show_in_ctc, round_off, tds_applicable,pf_applicable, esic_applicable, taxable_applicable, bonus_applicable, gratuity_applicable) VALUES (1, 1, 'Basic', 'E', 'Month', 'Amount', '', val(0.00), 'No', 'Cash', 'No', '', 'No', 'No', 'No', 'No', 'No', 'No')")
            ' Heads 1–5 have tag_type 'E' and heads 6–7 have 'D', with disp_pos equal to id. Every
            ' Yes/No flag starts 'No', mode_of_payment is 'Cash', and val(0.00) stores a
            ' percentage of 0.
            mylist_SQL.Add("insert into allowance_master (id, disp_pos, name, tag_type, calculation_base, calculation_style, on_heads, percentage_value, every_month, mode_of_payment, show_in_ctc, round_off, tds_applicable, pf_applicable, esic_applicable, taxable_applicable, bonus_applicable, gratuity_applicable) VALUES (2, 2, 'Hra', 'E', 'Month', 'Amount', '', val(0.00), 'No', 'Cash', 'No', '', 'No', 'No', 'No', 'No', 'No', 'No')")
            ' Each allowance statement names 18 columns and supplies 18 values, matched by
            ' position. A column added to one statement needs a value in the same position, or
            ' that statement fails when it runs.
            mylist_SQL.Add("insert into allowance_master (id, disp_pos, name, tag_type, calculation_base, calculation_style, on_heads, percentage_value, every_month, mode_of_payment, show_in_ctc, round_off, tds_applicable, pf_applicable, esic_applicable, taxable_applicable, bonus_applicable, gratuity_applicable) VALUES (3, 3, 'Conveyance', 'E', 'Month', 'Amount', '', val(0.00), 'No', 'Cash', 'No','', 'No','No', 'No', 'No', 'No','No')")
            mylist_SQL.Add("insert into allowance_master (id, disp_pos, name, tag_type, calculation_base, calculation_style, on_heads, percentage_value, every_month, mode_of_payment, show_in_ctc, round_off, tds_applicable, pf_applicable, esic_applicable, taxable_applicable, bonus_applicable, gratuity_applicable) VALUES (4, 4, 'Spl. Allow.', 'E', 'Month', 'Amount', '', val(0.00), 'No', 'Cash', 'No', '', 'No', 'No', 'No', 'No', 'No', 'No')")
            mylist_SQL.Add("insert into allowance_master (id, disp_pos, name, tag_type, calculation_base, calculation_style, on_heads, percentage_value, every_month, mode_of_payment, show_in_ctc, round_off, tds_applicable, pf_applicable, esic_applicable, taxable_applicable, bonus_applicable, gratuity_applicable) VALUES (5, 5, 'Other Allow.', 'E', 'Month', 'Amount', '',val(0.00), 'No', 'Cash', 'No', '', 'No', 'No', 'No', 'No', 'No', 'No')")
            ' Advance, id 6, is the first deduction head. The two deductions take ids 6 and 7
            ' directly after the five earnings, and disp_pos equals id, so ordering by disp_pos
            ' lists every earning before any deduction.
            mylist_SQL.Add("insert into allowance_master (id, disp_pos, name, tag_type, calculation_base, calculation_style, on_heads, percentage_value, every_month, mode_of_payment, show_in_ctc, round_off, tds_applicable, pf_applicable, esic_applicable, taxable_applicable, bonus_applicable, gratuity_applicable) VALUES (6, 6, 'Advance', 'D', 'Month', 'Amount', '', val(0.00), 'No', 'Cash', 'No', '', 'No', 'No', 'No', 'No', 'No', 'No')")
            ' round_off and on_heads are empty literals on all seven heads. calculation_base
            ' 'Month' and calculation_style 'Amount' are also the same on every head, so the seven
            ' rows differ only in id, disp_pos, name and tag_type.
            mylist_SQL.Add("insert into allowance_master (id, disp_pos, name, tag_type, calculation_base, calculation_style, on_heads, percentage_value, every_month, mode_of_payment, show_in_ctc, round_off, tds_applicable, pf_applicable, esic_applicable, taxable_applicable, bonus_applicable, gratuity_applicable) VALUES (7, 7, 'Other', 'D', 'Month', 'Amount', '',val(0.00), 'No', 'Cash', 'No', '', 'No', 'No', 'No', 'No', 'No', 'No')")

            ' Crate Default Company 
            mylist_SQL.Add("insert into company_rules (id,disp_pos,name,value_data) values (1,1,'Display Company','')")
            ' company_rules holds only the three rule names with empty value_data; the per-company
            ' applied values are kept in company_rules_tra.
            mylist_SQL.Add("insert into company_rules (id,disp_pos,name,value_data) values (2,2,'Separate In-Out Machine','')")
            ' The three company_rules rows have disp_pos equal to id. The company_rules_tra rows
            ' below refer to rules 2 and 3 by rule_id and repeat the same disp_pos values.
            mylist_SQL.Add("insert into company_rules (id,disp_pos,name,value_data) values (3,3,'Same In-Out Machine','')")


            ' Add Default Applied Company Rules
            mylist_SQL.Add("insert into company_rules_tra (comp_id,rule_id,disp_pos,applied,value_data) values (1,2,2,0,'No')")
            ' company_rules_tra gets rows for rules 2 and 3 of company 1 only, both with applied 0
            ' and 'No'. Rule 1 'Display Company' gets no applied row here.
            mylist_SQL.Add("insert into company_rules_tra (comp_id,rule_id,disp_pos,applied,value_data) values (1,3,3,0,'No')")


            'Template_Master
            mylist_SQL.Add("insert into Template_Master (id,name,from_date,to_date,template_details,remarks) values (1,'Late Arrival Datewise',Date(),Date(),'This letter serves as an official verbal warning for excessive tardiness. I spoke with you about you arriving late to work and the impact it has on the department. At that time you assured me that you would take steps to ensure you would arrive to work on time. Yet my records show that you were late on the following dates.'+chr(13)+'Date : <From Date>          Late Minute : <shift_late_minute>  '+chr(13)+''+chr(13)+'Acknowledgment '+chr(13)+'Your signature below serves as confirmation that you reviewed this memo.'+chr(13)+''+chr(13)+'Date:                          Supervisor                        Employee  '+chr(13)+''+chr(13)+'Thanks & Regards','for late arrival employees')")
            ' chr(13) is a carriage return with no line feed, so each line break in these memo
            ' bodies is a single CR character. ''+chr(13)+'' adds only the CR, and two CRs in a
            ' row make a blank line. Placeholders here use single angle brackets, such as <From
            ' Date>, <To Date> and <shift_late_minute>, unlike the <<...>> tokens in
            ' tbl_TemplateConfig. The whole body is one single-quoted SQL literal, so any
            ' apostrophe added to this text must be doubled or it ends the string. from_date and
            ' to_date both take the current date at insert time.
            mylist_SQL.Add("insert into Template_Master (id,name,from_date,to_date,template_details,remarks) values (2,'Late Arrival Continuous',Date(),Date(),'This letter serves as an official verbal warning for excessive tardiness. I spoke with you about you arriving late to work and the impact it has on the department. At that time you assured me that you would take steps to ensure you would arrive to work on time. Yet my records show that you were late on the following dates.'+chr(13)+'From Date: <From Date>          To Date : <To Date>  '+chr(13)+''+chr(13)+'Acknowledgment '+chr(13)+'Your signature below serves as confirmation that you reviewed this memo.'+chr(13)+''+chr(13)+'Date:                          Supervisor                        Employee  '+chr(13)+''+chr(13)+'Thanks & Regards','for late arrival employees')")
            ' The datewise early departure memo carries <early_dep_minute>, as the datewise late
            ' memo carries <shift_late_minute>. The continuous memos carry <From Date> and <To
            ' Date> instead of a minute placeholder.
            mylist_SQL.Add("insert into Template_Master (id,name,from_date,to_date,template_details,remarks) values (3,'Early Departure Datewise',Date(),Date(),'This letter serves as an official verbal warning for excessive tardiness. I spoke with you about you going early from work and the impact it has on the department. At that time you assured me that you would take steps to ensure you would Leave on time. Yet my records show that you were gone early on the following date.'+chr(13)+'Date : <From Date>          Early Minutes: <early_dep_minute>  '+chr(13)+''+chr(13)+'Acknowledgment '+chr(13)+'Your signature below serves as confirmation that you reviewed this memo.'+chr(13)+''+chr(13)+'Date:                          Supervisor                        Employee  '+chr(13)+''+chr(13)+'Thanks & Regards','for early departure employees')")
            ' Template 4 differs from template 3 in its last sentence ('following period' where 3
            ' has 'following date') and in carrying <From Date> and <To Date> where template 3
            ' carries <From Date> and <early_dep_minute>.
            mylist_SQL.Add("insert into Template_Master (id,name,from_date,to_date,template_details,remarks) values (4,'Early Departure Continuous',Date(),Date(),'This letter serves as an official verbal warning for excessive tardiness. I spoke with you about you going early from work and the impact it has on the department. At that time you assured me that you would take steps to ensure you would Leave on time. Yet my records show that you were gone early on the following period.'+chr(13)+'From Date : <From Date>          To Date : <To Date>   '+chr(13)+''+chr(13)+'Acknowledgment '+chr(13)+'Your signature below serves as confirmation that you reviewed this memo.'+chr(13)+''+chr(13)+'Date:                          Supervisor                        Employee  '+chr(13)+''+chr(13)+'Thanks & Regards','for early departure employees')")
            ' Template 5 carries only <From Date> and no minute placeholder. Ids 1–6 go datewise
            ' then continuous for each of late arrival, early departure and absenteeism in turn,
            ' so odd ids are datewise and even ids continuous.
            mylist_SQL.Add("insert into Template_Master (id,name,from_date,to_date,template_details,remarks) values (5,'Absenteeism Datewise',Date(),Date(),'This letter serves as an official verbal warning for absenteeism. I spoke with you about you being absent and the impact it has on the department. At that time you assured me that you would take steps to ensure you to be regular. Yet my records show that you were absent on the following date.'+chr(13)+'Date : <From Date>  '+chr(13)+''+chr(13)+'Acknowledgment '+chr(13)+'Your signature below serves as confirmation that you reviewed this memo.'+chr(13)+''+chr(13)+'Date:                          Supervisor                        Employee  '+chr(13)+''+chr(13)+'Thanks & Regards','for absentees employees')")
            ' remarks is shared in pairs: 'for late arrival employees' on 1 and 2, 'for early
            ' departure employees' on 3 and 4, and 'for absentees employees' on 5 and 6. The
            ' acknowledgment paragraph and signature line are the same text in all six bodies.
            mylist_SQL.Add("insert into Template_Master (id,name,from_date,to_date,template_details,remarks) values (6,'Absentees Continuous',Date(),Date(),'This letter serves as an official verbal warning for absenteeism. I spoke with you about you being absent and the impact it has on the department. At that time you assured me that you would take steps to ensure you to be regular. Yet my records show that you were absent on the following period.'+chr(13)+'From Date : <From Date>          To Date : <To Date>  '+chr(13)+''+chr(13)+'Acknowledgment '+chr(13)+'Your signature below serves as confirmation that you reviewed this memo.'+chr(13)+''+chr(13)+'Date:                          Supervisor                        Employee  '+chr(13)+''+chr(13)+'Thanks & Regards','for absentees employees')")


            ' App_Config
            'Add application level Email,SMS setting in Config

            mylist_SQL.Add("insert Into [App_Config] (id, disp_pos, applied, name, value_data) values(1,1,0,'Automatic Reporting System','No')")
            ' App_Config ids 1–14 all have disp_pos equal to id, applied 0 and value_data 'No', so
            ' every automatic SMS, email, report and download option starts off.
            mylist_SQL.Add("insert Into [App_Config] (id, disp_pos, applied, name, value_data) values(2,2,0,'Automatic SMS on Real Time Attendance','No')")
            ' The options split by channel only in part. SMS options are ids 2 and 4–8, and Email
            ' options are 3 and 9–13, so the real-time pair comes first and the per-event options
            ' follow grouped by channel.
            mylist_SQL.Add("insert Into [App_Config] (id, disp_pos, applied, name, value_data) values(3,3,0,'Automatic Email on Real Time Attendance','No')")
            mylist_SQL.Add("insert Into [App_Config] (id, disp_pos, applied, name, value_data) values(4,4,0,'Automatic SMS on Late Arrival','No')")
            ' Ids 4–8 cover late arrival, early departure, absent, leave and on duty for SMS. Ids
            ' 9–13 cover the same five events in the same order for Email.
            mylist_SQL.Add("insert Into [App_Config] (id, disp_pos, applied, name, value_data) values(5,5,0,'Automatic SMS on Late Early Departure','No')")
            mylist_SQL.Add("insert Into [App_Config] (id, disp_pos, applied, name, value_data) values(6,6,0,'Automatic SMS on Absent','No')")
            mylist_SQL.Add("insert Into [App_Config] (id, disp_pos, applied, name, value_data) values(7,7,0,'Automatic SMS on Leave','No')")
            mylist_SQL.Add("insert Into [App_Config] (id, disp_pos, applied, name, value_data) values(8,8,0,'Automatic SMS on On Duty','No')")
            mylist_SQL.Add("insert Into [App_Config] (id, disp_pos, applied, name, value_data) values(9,9,0,'Automatic Email on Late Arrival','No')")
            mylist_SQL.Add("insert Into [App_Config] (id, disp_pos, applied, name, value_data) values(10,10,0,'Automatic Email on Late Early Departure','No')")
            mylist_SQL.Add("insert Into [App_Config] (id, disp_pos, applied, name, value_data) values(11,11,0,'Automatic Email on Absent','No')")
            mylist_SQL.Add("insert Into [App_Config] (id, disp_pos, applied, name, value_data) values(12,12,0,'Automatic Email on Leave','No')")
            ' This statement has a space between values and the opening parenthesis. That space
            ' makes no difference to the SQL, and the row takes id and disp_pos 13 like the
            ' pattern above.
            mylist_SQL.Add("insert Into [App_Config] (id, disp_pos, applied, name, value_data) values (13,13,0,'Automatic Email On Duty','No')")
            ' The table is written as [app_config] here. Access table names are not
            ' case-sensitive, so this is the same App_Config table as the rows above.
            mylist_SQL.Add("insert into [app_config] (id, disp_pos, applied, name, value_data) values(14,14,0,'Automatic Download Device Data','No')")

            ' Create Default data in table[tbl_TemplateConfig]
            mylist_SQL.Add("INSERT INTO [tbl_TemplateConfig]([id],[name],[short_name],[Process_name],[Template_tag],[Process_Tag],[mailheader],[remarks]) VALUES(1,'Late Arrival','Late Arr.','Attendance Details','Late Arrival','Email','<<Employee Name>><<Card No.>><<Employee Code>><<Late Arrival Minute>><<Attendance Month>><<Shift>><<Shift Start>><<Shift End>><<In Time>><<Out Time>>','')")
            ' Rows 1–6 are Email and rows 7–12 are SMS for the same six Template_tag values. Row
            ' 13 (SMS) and row 14 (Email) are 'Real Time Punch'. Each pair of Template_tag and
            ' Process_Tag occurs exactly once. Every Email row, Absent and Present included, lists
            ' the same ten <<...>> fields, <<Late Arrival Minute>> among them, while the SMS rows
            ' list only name and code.
            mylist_SQL.Add("INSERT INTO [tbl_TemplateConfig]([id],[name],[short_name],[Process_name],[Template_tag],[Process_Tag],[mailheader],[remarks]) VALUES(2,'Early Departure','Early Dep','Attendance Details','Early Departure','Email','<<Employee Name>><<Card No.>><<Employee Code>><<Late Arrival Minute>><<Attendance Month>><<Shift>><<Shift Start>><<Shift End>><<In Time>><<Out Time>>','')")
            ' Rows 1–6 write the column names as [Process_name] and [Process_Tag]. Process_name is
            ' 'Attendance Details' on all of rows 1–12, so it does not tell the first twelve rows
            ' apart.
            mylist_SQL.Add("INSERT INTO [tbl_TemplateConfig]([id],[name],[short_name],[Process_name],[Template_tag],[Process_Tag],[mailheader],[remarks]) VALUES(3,'Absent','abs','Attendance Details','Absent','Email','<<Employee Name>><<Card No.>><<Employee Code>><<Late Arrival Minute>><<Attendance Month>><<Shift>><<Shift Start>><<Shift End>><<In Time>><<Out Time>>','')")
            ' short_name varies in length and case from row to row ('Late Arr.', 'abs', 'Prese',
            ' 'OD'), so it cannot serve as a key. Template_tag together with Process_Tag is the
            ' pair that appears only once.
            mylist_SQL.Add("INSERT INTO [tbl_TemplateConfig]([id],[name],[short_name],[Process_name],[Template_tag],[Process_Tag],[mailheader],[remarks]) VALUES(4,'Present','Prese','Attendance Details','Present','Email','<<Employee Name>><<Card No.>><<Employee Code>><<Late Arrival Minute>><<Attendance Month>><<Shift>><<Shift Start>><<Shift End>><<In Time>><<Out Time>>','')")
            ' Template_tag 'OnDuty' has no space while name is 'Onduty'. Rows 5 and 8 both use the
            ' 'OnDuty' tag text, which is how the Email and SMS on-duty rows line up.
            mylist_SQL.Add("INSERT INTO [tbl_TemplateConfig]([id],[name],[short_name],[Process_name],[Template_tag],[Process_Tag],[mailheader],[remarks]) VALUES(5,'Onduty','OD','Attendance Details','OnDuty','Email','<<Employee Name>><<Card No.>><<Employee Code>><<Late Arrival Minute>><<Attendance Month>><<Shift>><<Shift Start>><<Shift End>><<In Time>><<Out Time>>','')")
            ' Leave Notify is the last Email row before the SMS rows. Its Template_tag 'Leave' is
            ' the same as SMS row 11's.
            mylist_SQL.Add("INSERT INTO [tbl_TemplateConfig]([id],[name],[short_name],[Process_name],[Template_tag],[Process_Tag],[mailheader],[remarks]) VALUES(6,'Leave Notify','Leave','Attendance Details','Leave','Email','<<Employee Name>><<Card No.>><<Employee Code>><<Late Arrival Minute>><<Attendance Month>><<Shift>><<Shift Start>><<Shift End>><<In Time>><<Out Time>>','')")
            ' [process_name] and [Process_tag] are spelled differently from the rows above, but
            ' Access column names are not case-sensitive, so they are the same columns.
            mylist_SQL.Add("INSERT INTO [tbl_TemplateConfig]([id],[name],[short_name],[process_name],[Template_tag],[Process_tag],[mailheader],[remarks]) VALUES (7,'Absent','Absent','Attendance Details','Absent','SMS','<<Employee Name>><<Employee Code>>','')")
            ' The SMS rows come in a different order from the Email rows. SMS runs Absent, OnDuty,
            ' Late Arrival, Early Departure, Leave, Present (ids 7–12), while Email runs Late
            ' Arrival, Early Departure, Absent, Present, OnDuty, Leave (ids 1–6).
            mylist_SQL.Add("INSERT INTO [tbl_TemplateConfig]([id],[name],[short_name],[process_name],[Template_tag],[Process_tag],[mailheader],[remarks]) VALUES (8,'Onduty','Onduty','Attendance Details','OnDuty','SMS','<<Employee Name>><<Employee Code>>','')")
            ' SMS row 9 has name 'LateArrival' as one word but Template_tag 'Late Arrival' with a
            ' space, the same tag text as Email row 1. The pair matches on Template_tag, not on
            ' name.
            mylist_SQL.Add("INSERT INTO [tbl_TemplateConfig]([id],[name],[short_name],[process_name],[Template_tag],[Process_tag],[mailheader],[remarks]) VALUES (9,'LateArrival','late','Attendance Details','Late Arrival','SMS','<<Employee Name>><<Employee Code>>','')")
            ' SMS row 10 has Template_tag 'Early Departure', the same as Email row 2, while its
            ' name and short_name are spelled differently.
            mylist_SQL.Add("INSERT INTO [tbl_TemplateConfig]([id],[name],[short_name],[process_name],[Template_tag],[Process_tag],[mailheader],[remarks]) VALUES (10,'Early departure','Earlydeparture','Attendance Details','Early Departure','SMS','<<Employee Name>><<Employee Code>>','')")
            mylist_SQL.Add("INSERT INTO [tbl_TemplateConfig]([id],[name],[short_name],[process_name],[Template_tag],[Process_tag],[mailheader],[remarks]) VALUES (11,'Leave Notification','Leave','Attendance Details','Leave','SMS','<<Employee Name>><<Employee Code>>','')")
            ' SMS row 12, Present, shares its Template_tag with Email row 4. It closes the six SMS
            ' event rows before the two Real Time Punch rows.
            mylist_SQL.Add("INSERT INTO [tbl_TemplateConfig]([id],[name],[short_name],[process_name],[Template_tag],[Process_tag],[mailheader],[remarks]) VALUES (12,'Present','present','Attendance Details','Present','SMS','<<Employee Name>><<Employee Code>>','')")
            ' Rows 13 and 14 hold whole messages with tokens inside the text rather than a bare
            ' token list. 'Company Name' in them is plain text, not a token, because it has no <<
            ' >> around it.
            mylist_SQL.Add("INSERT INTO [tbl_TemplateConfig]([id],[name],[short_name],[process_name],[Template_tag],[Process_tag],[mailheader],[remarks]) VALUES (13,'Real Time Punch','Real Time Punch','Real Time Punch','Real Time Punch','SMS','Dear Sir, <<Employee Name>> - <<Employee Code>> is present on time : <<Punch Time>> Company Name.','')")
            ' The EmailSetup statement that follows writes the only row, id 1, marked is_default
            ' 'Yes' on SMTP port 25. [username] and [password] are in brackets because PASSWORD is
            ' a reserved word in Access SQL, and the insert fails without them.
            mylist_SQL.Add("INSERT INTO [tbl_TemplateConfig]([id],[name],[short_name],[process_name],[Template_tag],[Process_tag],[mailheader],[remarks]) VALUES (14,'Real Time Punch','Real Time Punch','Real Time Punch','Real Time Punch','Email','Mr. <<Employee Name>> - <<Employee Code>> is reached at office on time : <<Punch Time>>  at Company Name.','')")


            ' Default setting for Email in email-setup table
            mylist_SQL.Add("INSERT INTO EmailSetup (id,sender,mformat,host,[username],[password],fromAdress,smtp_server,smtp_port,is_default) values(1,'SMTP','H','','example@example.com','example','','example.com',25,'Yes')")
            'Update the Form Master table for Default(Menu) Data after new add anything in menu then it is neccessary to update data in form_master

            mylist_SQL.Add("delete from form_master")
            ' The delete just above empties form_master before refilling it, so after this block
            ' the table holds exactly these rows; a menu entry added anywhere else is wiped on the
            ' next run. sno equals ID on every row, and row 0 'Module Name' carries no form. IDs
            ' have gaps, and form_control_master refers to them by FORMID, so an ID is not to be
            ' reused for a different form.
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values  (0,0,'Module Name','',0,'Module Name','','','','')")
            ' MODULE_ID, MODULETYPE and MODULECTRNAME always go together in these rows, so a new
            ' row copies the triple of its panel:
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (1,1,'Branch Master','frm_BranchMaster.vb',6,'Master','pnl_Master','Master','btn_Branch','Branch Master') ")
            ' Employee Group Master, id 2, opens frm_CategoryMaster.vb. It shares module 6,
            ' MODULETYPE 'Master' and pnl_Master with Branch Master. Module 6 holds ten entries in
            ' all: 1, 2, 8, 9, 10, 12, 13, 17, 37 and 90.
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (2,2,'Employee Group Master','frm_CategoryMaster.vb',6,'Master','pnl_Master','Master','btn_Category','Employee Group Master') ")
            ' frm_CommonMaster.vb serves many entries: blood group, religion, nationality, social
            ' status, leave approval, department, designation, grade, leave type, qualification,
            ' role and report group. CHILDCTRNAME is the only field that tells them apart, and
            ' each row has a distinct value.
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (3,3,'Blood Group','frm_CommonMaster.vb',8,'Sundry Master','pnl_SundryMaster','Master','btn_Blood_grp','Blood Group')")
            ' REMARKS repeats DISPLAYNAME on most rows, but not all. Rows 14–16 hold the bare
            ' names 'Country', 'State' and 'City', row 33 is empty, the report rows 49–56 all hold
            ' 'Report', and row 60 holds 'Role Applied'. REMARKS therefore cannot stand in for
            ' DISPLAYNAME.
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (4,4,'Religion','frm_CommonMaster.vb',8,'Sundry Master','pnl_SundryMaster','Master','btn_religion','Religion') ")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (5,5,'Nationality','frm_CommonMaster.vb',8,'Sundry Master','pnl_SundryMaster','Master','btn_Nationality','Nationality')")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (6,6,'Social Status','frm_CommonMaster.vb',8,'Sundry Master','pnl_SundryMaster','Master','btn_Social_Status','Social Status') ")
            ' Leave Appr. and Leave Type open frm_CommonMaster.vb but sit in module 7, 'Leave &
            ' Holiday' with pnl_Leave, while keeping TYPE 'Master'. TYPE is a separate value from
            ' the module and does not follow it.
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (7,7,'Leave Appr.','frm_CommonMaster.vb',7,'Leave & Holiday','pnl_Leave','Master','btn_LeaveApproval','Leave Appr.') ")
            ' Department, Designation and Grade (8–10) go back to module 6. The rows are listed by
            ' id, not grouped by module, so one module's entries are spread through the list.
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (8,8,'Department Master','frm_CommonMaster.vb',6,'Master','pnl_Master','Master','btn_Department','Department Master')")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (9,9,'Designation Master','frm_CommonMaster.vb',6,'Master','pnl_Master','Master','btn_Designation','Designation Master')")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (10,10,'Grade Master','frm_CommonMaster.vb',6,'Master','pnl_Master','Master','btn_Grade','Grade Master')")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (11,11,'Leave Type','frm_CommonMaster.vb',7,'Leave & Holiday','pnl_Leave','Master','btn_Leave','Leave Type') ")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (12,12,'Qualification Master','frm_CommonMaster.vb',6,'Master','pnl_Master','Master','btn_Qualification','Qualification Master') ")
            ' Company Details, id 13, is the only entry that opens frm_Company.vb.
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (13,13,'Company Details','frm_Company.vb',6,'Master','pnl_Master','Master','btn_Company','Company Details') ")
            ' Country, state and city all open frm_CountryStateCity.vb and differ only by button,
            ' matching the single country_state_city table they edit.
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (14,14,'Country Master','frm_CountryStateCity.vb',8,'Sundry Master','pnl_SundryMaster','Master','btn_Country','Country') ")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (15,15,'State Master','frm_CountryStateCity.vb',8,'Sundry Master','pnl_SundryMaster','Master','btn_State','State') ")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (16,16,'City Master','frm_CountryStateCity.vb',8,'Sundry Master','pnl_SundryMaster','Master','btn_City','City')")
            ' The Employee Master statement has a tab between 'btn_EmpMaster' and the next comma.
            ' That whitespace sits outside the quotes, so the stored CHILDCTRNAME is unchanged.
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (17,17,'Employee Master','frm_EmployeeMaster.vb',6,'Master','pnl_Master','Master','btn_EmpMaster'	,'Employee Master')")
            ' Holiday Group (18), Holiday Master (19) and Leave Group (20) fill out module 7
            ' together with 7 and 11, giving that module five entries.
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (18,18,'Holiday Group','frm_HolidayGroup.vb',7,'Leave & Holiday','pnl_Leave','Master','btn_HolidayGroup','Holiday Group')")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (19,19,'Holiday Master','frm_HolidayMaster.vb',7,'Leave & Holiday','pnl_Leave','Master','btn_Holiday','Holiday Master') ")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (20,20,'Leave Group','frm_LeaveGroup.vb',7,'Leave & Holiday','pnl_Leave','Master','btn_LeaveGroup','Leave Group')")
            ' Roster Scheduler (21) is the first module 5 entry. Module 5, 'Shift Setting', uses
            ' pnl_Shift with TYPE 'Shift' and also holds 31, 43 and 44.
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (21,21,'Roster Scheduler','frm_RosterAssign.vb',5,'Shift Setting','pnl_Shift','Shift','btnEmpRoster','Roster Scheduler') ")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (23,23,'Date Wise Punch','frmAddManual_Punch.vb',9,'Transactions','pnl_Transaction','Transaction','btn_DailyAttLog','Date Wise Punch')")
            ' Module 1, 'Device', uses pnl_Device with TYPE 'fingerprint2' and holds 27, 28, 33,
            ' 39, 62 and 63. Module 2 uses the same panel, pnl_Device, but has MODULETYPE 'Device
            ' Admin' and TYPE 'Device Admin'.
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (27,27,'Device Admin','frmDevAdmin.vb',1,'Device','pnl_Device','fingerprint2','btn_Device_Admin','Device Admin')")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (28,28,'Device','frmDevice.vb',1,'Device','pnl_Device','fingerprint2','btn_Device','Device') ")
            ' Entry 29 sits in module 9, 'Transactions' with pnl_Transaction. The module also
            ' holds 23, 34, 35, 38 and 91, six entries in all.
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (29,29,'Attandance and Salary Process','frmEmpMonthly_Working.vb',9,'Transactions','pnl_Transaction','Transaction','btn_MonthlyAttendance','Attandance and Salary Process')")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (31,31,'Shift Group Master','frmGroup_Assignment.vb',5,'Shift Setting','pnl_Shift','Shift','btnSiftGrp','Shift Group Master') ")
            ' Module 11, 'Utility', uses pnl_Utility with TYPE 'Utility' and holds 32, 64, 79, 80,
            ' 96, 97, 101 and 102.
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (32,32,'Import Emp','frmImportEmp.vb',11,'Utility','pnl_Utility','Utility','btn_ImportEmployee','Import Emp') ")
            ' Punch From File (33) is the only form_master row whose REMARKS is empty; its control
            ' rows further down use the DISPLAYNAME as REMARKS instead.
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (33,33,'Punch From File','frmImportTxt.vb',1,'Device','pnl_Device','fingerprint2','btnImporttxt','') ")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (34,34,'Leave Entry','frmLevEntry.vb',9,'Transactions','pnl_Transaction','Transaction','btn_leaveEntry','Leave Entry') ")
            ' Leave Entry and On Duty Entry both open frmLevEntry.vb and are told apart by
            ' btn_leaveEntry and btnOnDuty.
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (35,35,'On Duty Entry','frmLevEntry.vb',9,'Transactions','pnl_Transaction','Transaction','btnOnDuty','On Duty Entry') ")
            ' The child control for Employee Shift is 'ContextMenuToolStrip' rather than a button
            ' name.
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (37,37,'Employee Shift','frmManual_Shift.vb',6,'Master','pnl_Master','Master','ContextMenuToolStrip','Employee Shift') ")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (38,38,'Emp Wise Punch','frmPunch_Correction.vb',9,'Transactions','pnl_Transaction','Transaction','btn_AttnLogAll','Emp Wise Punch')")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (39,39,'Punch Download','frmPunchDownload.vb',1,'Device','pnl_Device','fingerprint2','btn_Downloadd_Att','Punch Download')")
            ' Product License (42) is the only module 12 entry, with panel pnl_Support and TYPE
            ' 'Notice_Support_icon'.
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (42,42,'Product License','frmRegistration.vb',12,'Support','pnl_Support','Notice_Support_icon','btnLic','Product License') ")
            ' Shift Roster Master's REMARKS is 'Shift_Roster' rather than its DISPLAYNAME. The
            ' five form_control_master rows for FORMID 43 use the same 'Shift_Roster' text as
            ' their REMARKS.
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (43,43,'Shift Roster Master','frmRoster_Master.vb',5,'Shift Setting','pnl_Shift','Shift','btn_Shift_Roster','Shift_Roster')")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (44,44,'Shift Master','frmShift_Master.vb',5,'Shift Setting','pnl_Shift','Shift','btn_ShiftMaster','Shift Master')")
            ' Module 13, 'User Setting', uses pnl_User and holds User Info (47), Role Master (59),
            ' User Rights (60) and Allowed Master (78).
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (47,47,'User Info','frmUserMst.vb',13,'User Setting','pnl_User','User Setting','btn_UserMst','User Info') ")
            ' Master Report (49) shares module 10 and TYPE 'report_icon' with the reports 50–56,
            ' so module 10 holds eight entries. Its REMARKS 'Report' is the same as theirs.
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (49,49,'Master Report','frm_MasterReportCaller.vb',10,'Report','pnl_Report','report_icon','btnMasterReport','Report')")
            ' Daily, Monthly, Salary, Employee Info, Leave, On Duty and Shift reports all open
            ' frm_ReportCaller.vb and differ only by button. Master Report uses
            ' frm_MasterReportCaller.vb.
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (50,50,'Daily Report','frm_ReportCaller.vb',10,'Report','pnl_Report','report_icon','btnPunch','Report') ")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (51,51,'Monthly Report','frm_ReportCaller.vb',10,'Report','pnl_Report','report_icon','btnAttendance','Report')")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (52,52,'Salary Report','frm_ReportCaller.vb',10,'Report','pnl_Report','report_icon','btn_Salary_Report','Report')")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (53,53,'Employee Info','frm_ReportCaller.vb',10,'Report','pnl_Report','report_icon','btn_EmpInfo','Report') ")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (54,54,'Leave Report','frm_ReportCaller.vb',10,'Report','pnl_Report','report_icon','btnLeave','Report')")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (55,55,'On Duty Report','frm_ReportCaller.vb',10,'Report','pnl_Report','report_icon','btnRptOnduty','Report')")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (56,56,'Shift Report','frm_ReportCaller.vb',10,'Report','pnl_Report','report_icon','btn_Shift','Report')")
            ' Role Master opens frm_CommonMaster.vb but belongs to module 13, the User Setting
            ' panel. Its CHILDCTRNAME 'btn_Role' is what separates it from the other entries that
            ' share that file.
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (59,59,'Role Master','frm_CommonMaster.vb',13,'User Setting','pnl_User','User Setting','btn_Role','Role Master')")
            ' User Rights has REMARKS 'Role Applied' and button btn_RoleApplied, so on this row
            ' DISPLAYNAME and REMARKS carry different text.
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (60,60,'User Rights','frmAssignRoleToUser.vb',13,'User Setting','pnl_User','User Setting','btn_RoleApplied','Role Applied')")
            ' Backup & Utility (62) and Restore & Utility (63) both carry REMARKS 'Device' and
            ' belong to module 1, yet they open different files: frmBackUpFingre.vb and
            ' frm_BackupRestorePunch.vb.
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (62,62,'Backup & Utility','frmBackUpFingre.vb',1,'Device','pnl_Device','fingerprint2','btnBakUtil','Device') ")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (63,63,'Restore & Utility','frm_BackupRestorePunch.vb',1,'Device','pnl_Device','fingerprint2','btnRestorUtil','Device')")
            ' Import UHF Data (64) opens frmAccessCtrl.vb through btnDoorData. Its REMARKS is the
            ' longer text 'Import Data from Access Control', and its control rows further down
            ' reuse that text.
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (64,64,'Import UHF Data','frmAccessCtrl.vb',11,'Utility','pnl_Utility','Utility','btnDoorData','Import Data from Access Control')")
            ' Entries 65–77 all open frmDevAdmin.vb under module 2, one per device action,
            ' alongside entry 27 under module 1, which uses the same file.
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (65,65,'Connect Device','frmDevAdmin.vb',2,'Device Admin','pnl_Device','Device Admin','btn_connect','Connect Device')")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (66,66,'Get Device Info','frmDevAdmin.vb',2,'Device Admin','pnl_Device','Device Admin','btnGetDevInfo','Get Device Info') ")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (67,67,'User Permission','frmDevAdmin.vb',2,'Device Admin','pnl_Device','Device Admin','btnPermission','User Permission') ")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (68,68,'Get Device Time','frmDevAdmin.vb',2,'Device Admin','pnl_Device','Device Admin','btnGetDevTime','Get Device Time')")
            ' In entries 65–77 only the id, DISPLAYNAME, CHILDCTRNAME and REMARKS change from row
            ' to row. FRMNAME, module 2, pnl_Device and TYPE 'Device Admin' are the same on all
            ' thirteen.
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (69,69,'Update Device Time','frmDevAdmin.vb',2,'Device Admin','pnl_Device','Device Admin','btnUpdateDevTime','Update Device Time')")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (70,70,'Restore Employees','frmDevAdmin.vb',2,'Device Admin','pnl_Device','Device Admin','btnUploadEmp','Restore Employees') ")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values  (71,71,'Backup Employees','frmDevAdmin.vb',2,'Device Admin','pnl_Device','Device Admin','btnDownloadEmp','Backup Employees') ")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (72,72,'Delete Employees','frmDevAdmin.vb',2,'Device Admin','pnl_Device','Device Admin','btnDelEmp','Delete Employees') ")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values  (73,73,'Upload Employees','frmDevAdmin.vb',2,'Device Admin','pnl_Device','Device Admin','btnUploadName','Upload Employees')")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values  (74,74,'Get Company Name','frmDevAdmin.vb',2,'Device Admin','pnl_Device','Device Admin','btnGetCompany','Get Company Name')")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values  (75,75,'Set Company Name','frmDevAdmin.vb',2,'Device Admin','pnl_Device','Device Admin','btnSetCompany','Set Company Name') ")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values  (76,76,'Empty Enroll Data','frmDevAdmin.vb',2,'Device Admin','pnl_Device','Device Admin','btnEmptyUser','Empty Enroll Data')")
            ' Empty Device (77) is the last device admin entry. Its form_control_master block is
            ' SNO 336–340.
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values  (77,77,'Empty Device','frmDevAdmin.vb',2,'Device Admin','pnl_Device','Device Admin','btnClearPunch','Empty Device')")
            ' Allowed Master (78) opens frm_UserPemission.vb under module 13 through button
            ' btn_AppMst.
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (78,78,'Allowed Master','frm_UserPemission.vb',13,'User Setting','pnl_User','User Setting','btn_AppMst','Allowed Master')")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (79,79,'Import Dev. Emp.','frmEmpFrmDevice.vb',11,'Utility','pnl_Utility','Utility','btnDevEmp','Import Dev. Emp.') ")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values  (80,80,'Bulk Update','frm_BulkUpdateEmp.vb',11,'Utility','pnl_Utility','Utility','btn_BulkUpdate','Bulk Update') ")
            ' Module 14, 'Misc. Report' with pnl_MiscReport, holds 81, 82, 83 and 92, each opening
            ' a different report caller file.
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (81,81,'Employee Report','frm_ReportLeftJoin.vb',14,'Misc. Report','pnl_MiscReport','Misc. Report','btn_EmpReport','Employee Report') ")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values  (82,82,'Graph Report','frm_ReportCallerGraph.vb',14,'Misc. Report','pnl_MiscReport','Misc. Report','btn_GraphReport','Graph Report')")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values  (83,83,'Memo','frm_ReportCallerMemo.vb',14,'Misc. Report','pnl_MiscReport','Misc. Report','btn_MemoReport','Memo') ")
            ' Module 15, 'Message Center', holds 84, 93, 94 and 95. Its panel is named
            ' pnl_Template, and its TYPE is 'Message Center'.
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values  (84,84,'Memo Template','frm_TemplateMaster.vb',15,'Message Center','pnl_Template','Message Center','btn_Template','Memo Template')")
            ' Report Group (85) opens frm_CommonMaster.vb under module 16, 'Report Scheduler' with
            ' pnl_Scheduler and TYPE 'Scheduler'. Module 16 also holds 86, 87 and 89.
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values  (85,85,'Report Group','frm_CommonMaster.vb',16,'Report Scheduler','pnl_Scheduler','Scheduler','btnReportGroup','Report Group')")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (86,86,'Rep Sche Config','frmReportScheduler.vb',16,'Report Scheduler','pnl_Scheduler','Scheduler','btnReportGrpConfig','Rep Sche Config')")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (87,87,'Emp Sche Config','frmReportGroupApplied.vb',16,'Report Scheduler','pnl_Scheduler','Scheduler','btnReportGroupApply','Emp Sche Config')  ")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values  (89,89,'Scheduler','frmSchdeuler.vb',16,'Report Scheduler','pnl_Scheduler','Scheduler','btnScheduler','Scheduler')")
            ' Approver (90) returns to module 6 'Master' with REMARKS 'Approver Master'. Its
            ' control rows further down use the shorter 'Approver'.
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (90,90,'Approver','frmApproverMaster.vb',6,'Master','pnl_Master','Master','btn_Approver','Approver Master')")
            ' Team Management names a user control file, UserControl_TeamManageMent.vb, as its
            ' FRMNAME, but is listed the same way as the form entries under module 9.
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (91,91,'Team Management','UserControl_TeamManageMent.vb',9,'Transactions','pnl_Transaction','Transaction','btn_TeamMgmt','Team Management') ")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (92,92,'Custom Report','frm_CustomReport_Caller.vb',14,'Misc. Report','pnl_MiscReport','Misc. Report','btn_CustomReport','Custom Report')  ")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values  (93,93,'Email/SMS Template','frm_TemplateConfiq.vb',15,'Message Center','pnl_Template','Message Center','btn_EmailConfig','Email/SMS Template')")
            ' Email/SMS Template (93) uses btn_EmailConfig and Email Setup (94) uses
            ' btn_SMSConfig. CHILDCTRNAME, not DISPLAYNAME, is what names the button for each row.
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values  (94,94,'Email Setup','frm_EmailSetup.vb',15,'Message Center','pnl_Template','Message Center','btn_SMSConfig','Email Setup')")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values  (95,95,'SMS API','frm_SmsApi.vb',15,'Message Center','pnl_Template','Message Center','btn_SMSApi','SMS API')")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (96,96,'App. Configuration','frmAppSettings.vb',11,'Utility','pnl_Utility','Utility','btnAppConfig','App. Configuration') ")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (97,97,'Report Template','frmReportTemplate.vb',11,'Utility','pnl_Utility','Utility','btn_RepTemplate','Report Template') ")
            ' DB Configuration, Backup Database and Restore Database all open frmDdConfig.vb under
            ' module 17.
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (98,98,'DB Configuration','frmDdConfig.vb',17,'DB Utility','pnl_dbUtility','DB Utility','btnDbConfig','DB Configuration') ")
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (99,99,'Backup Database','frmDdConfig.vb',17,'DB Utility','pnl_dbUtility','DB Utility','btnBackup','Backup Database') ")
            ' Module 17, 'DB Utility' with pnl_dbUtility, holds 98, 99 and 100. With the two rows
            ' that follow, form_master ends with 88 rows: row 0 plus 87 forms. Each of those 87
            ' ids gets a five-row block in form_control_master below.
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (100,100,'Restore Database','frmDdConfig.vb',17,'DB Utility','pnl_dbUtility','DB Utility','btnRestore','Restore Database')")

            ' Add In form_master of New Pannel
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (101,101,'Imp. Standalone data','frmStandAlon.vb',11,'Utility','pnl_Utility','Utility','btnStandAlone','Imp. Standalone data')")
            ' Entries 101 and 102 share frmStandAlon.vb. They are the last form_master rows, and
            ' their form_control_master blocks are SNO 461–470.
            mylist_SQL.Add("insert into form_master (sno,ID,DISPLAYNAME,FRMNAME,MODULE_ID,MODULETYPE,MODULECTRNAME,TYPE,CHILDCTRNAME,REMARKS) values (102,102,'Auto Download Config','frmStandAlon.vb',11,'Utility','pnl_Utility','Utility','btnAutoDown','Auto Download Config')")


            'Update the details for menu level permission

            mylist_SQL.Add("delete from form_control_master ")

            ' The delete just above empties form_control_master, so this block alone decides its
            ' contents. Each form gets five rows, CONTROLID 1–5 for the New, Modify, View, Delete
            ' and Export slots. SNO runs on by one across blocks, so FORMID 1 takes SNO 1–5 and
            ' FORMID 20 takes 96–100. The runs 111–120, 191–195, 246–250 and 396–400 are left
            ' unused. SNO is written by hand, so a new block takes the next free five, which is
            ' 471 after the last block.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (1,1,1,'New','btn_New','button','master','Branch Master')")
            ' For forms 1–21, SNO = 5 × (FORMID − 1) + CONTROLID. For example, FORMID 1 with
            ' CONTROLID 2 gives 2, and FORMID 21 with CONTROLID 5 gives 5 × 20 + 5 = 105.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (2,1,2,'Modify','btn_Modify','button','master','Branch Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (3,1,3,'View','btn_View','button','master','Branch Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (4,1,4,'Delete','btn_Delete','button','master','Branch Master')")
            ' The five rows of a button block differ only in SNO, CONTROLID, DISPLAYNAME and
            ' CTRNAME. CTRTYPE 'button', ACTIONON and REMARKS repeat on all five.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (5,1,5,'Export','btn_Export','button','master','Branch Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (6,2,1,'New','btn_New','button','master','Employee Group Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (7,2,2,'Modify','btn_Modify','button','master','Employee Group Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (8,2,3,'View','btn_View','button','master','Employee Group Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (9,2,4,'Delete','btn_Delete','button','master','Employee Group Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (10,2,5,'Export','btn_Export','button','master','Employee Group Master')")
            ' Blood Group (FORMID 3) is the first frm_CommonMaster.vb entry. Every entry that
            ' shares that file still gets its own five rows under its own FORMID, starting here at
            ' 5 × 2 + 1 = 11.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (11,3,1,'New','btn_New','button','master','Blood Group')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (12,3,2,'Modify','btn_Modify','button','master','Blood Group')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (13,3,3,'View','btn_View','button','master','Blood Group')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (14,3,4,'Delete','btn_Delete','button','master','Blood Group')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (15,3,5,'Export','btn_Export','button','master','Blood Group')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (16,4,1,'New','btn_New','button','master','Religion')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (17,4,2,'Modify','btn_Modify','button','master','Religion')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (18,4,3,'View','btn_View','button','master','Religion')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (19,4,4,'Delete','btn_Delete','button','master','Religion')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (20,4,5,'Export','btn_Export','button','master','Religion')")
            ' Nationality's block is SNO 21–25. The CTRNAME values btn_New through btn_Export are
            ' the same five names in every 'master' block, so FORMID is what tells one form's rows
            ' from another's.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (21,5,1,'New','btn_New','button','master','Nationality')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (22,5,2,'Modify','btn_Modify','button','master','Nationality')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (23,5,3,'View','btn_View','button','master','Nationality')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (24,5,4,'Delete','btn_Delete','button','master','Nationality')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (25,5,5,'Export','btn_Export','button','master','Nationality')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (26,6,1,'New','btn_New','button','master','Social Status')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (27,6,2,'Modify','btn_Modify','button','master','Social Status')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (28,6,3,'View','btn_View','button','master','Social Status')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (29,6,4,'Delete','btn_Delete','button','master','Social Status')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (30,6,5,'Export','btn_Export','button','master','Social Status')")
            ' Leave Appr. (FORMID 7) is in module 7 in form_master, but its control rows use
            ' ACTIONON 'master', the same text as the module 6 and module 8 forms.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (31,7,1,'New','btn_New','button','master','Leave Appr.')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (32,7,2,'Modify','btn_Modify','button','master','Leave Appr.')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (33,7,3,'View','btn_View','button','master','Leave Appr.')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (34,7,4,'Delete','btn_Delete','button','master','Leave Appr.')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (35,7,5,'Export','btn_Export','button','master','Leave Appr.')")

            ' Department Master starts at SNO 36 = 5 × 7 + 1.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (36,8,1,'New','btn_New','button','master','Department Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (37,8,2,'Modify','btn_Modify','button','master','Department Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (38,8,3,'View','btn_View','button','master','Department Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (39,8,4,'Delete','btn_Delete','button','master','Department Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (40,8,5,'Export','btn_Export','button','master','Department Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (41,9,1,'New','btn_New','button','master','Designation Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (42,9,2,'Modify','btn_Modify','button','master','Designation Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (43,9,3,'View','btn_View','button','master','Designation Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (44,9,4,'Delete','btn_Delete','button','master','Designation Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (45,9,5,'Export','btn_Export','button','master','Designation Master')")
            ' Grade Master, FORMID 10, covers SNO 46–50.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (46,10,1,'New','btn_New','button','master','Grade Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (47,10,2,'Modify','btn_Modify','button','master','Grade Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (48,10,3,'View','btn_View','button','master','Grade Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (49,10,4,'Delete','btn_Delete','button','master','Grade Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (50,10,5,'Export','btn_Export','button','master','Grade Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (51,11,1,'New','btn_New','button','master','Leave Type')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (52,11,2,'Modify','btn_Modify','button','master','Leave Type')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (53,11,3,'View','btn_View','button','master','Leave Type')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (54,11,4,'Delete','btn_Delete','button','master','Leave Type')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (55,11,5,'Export','btn_Export','button','master','Leave Type')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (56,12,1,'New','btn_New','button','master','Qualification Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (57,12,2,'Modify','btn_Modify','button','master','Qualification Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (58,12,3,'View','btn_View','button','master','Qualification Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (59,12,4,'Delete','btn_Delete','button','master','Qualification Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (60,12,5,'Export','btn_Export','button','master','Qualification Master')")
            ' Company Details, FORMID 13, covers SNO 61–65.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (61,13,1,'New','btn_New','button','master','Company Details')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (62,13,2,'Modify','btn_Modify','button','master','Company Details')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (63,13,3,'View','btn_View','button','master','Company Details')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (64,13,4,'Delete','btn_Delete','button','master','Company Details')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (65,13,5,'Export','btn_Export','button','master','Company Details')")
            ' Country (14), State (15) and City (16) get three separate blocks, SNO 66–80,
            ' although all three open one form file. REMARKS here reads 'Country Master', the
            ' DISPLAYNAME, not the bare 'Country' in form_master REMARKS.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (66,14,1,'New','btn_New','button','master','Country Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (67,14,2,'Modify','btn_Modify','button','master','Country Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (68,14,3,'View','btn_View','button','master','Country Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (69,14,4,'Delete','btn_Delete','button','master','Country Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (70,14,5,'Export','btn_Export','button','master','Country Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (71,15,1,'New','btn_New','button','master','State Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (72,15,2,'Modify','btn_Modify','button','master','State Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (73,15,3,'View','btn_View','button','master','State Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (74,15,4,'Delete','btn_Delete','button','master','State Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (75,15,5,'Export','btn_Export','button','master','State Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (76,16,1,'New','btn_New','button','master','City Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (77,16,2,'Modify','btn_Modify','button','master','City Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (78,16,3,'View','btn_View','button','master','City Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (79,16,4,'Delete','btn_Delete','button','master','City Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (80,16,5,'Export','btn_Export','button','master','City Master')")
            ' Employee Master, FORMID 17, covers SNO 81–85 = 5 × 16 + 1 to 5 × 16 + 5.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (81,17,1,'New','btn_New','button','master','Employee Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (82,17,2,'Modify','btn_Modify','button','master','Employee Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (83,17,3,'View','btn_View','button','master','Employee Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (84,17,4,'Delete','btn_Delete','button','master','Employee Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (85,17,5,'Export','btn_Export','button','master','Employee Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (86,18,1,'New','btn_New','button','master','Holiday Group')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (87,18,2,'Modify','btn_Modify','button','master','Holiday Group')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (88,18,3,'View','btn_View','button','master','Holiday Group')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (89,18,4,'Delete','btn_Delete','button','master','Holiday Group')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (90,18,5,'Export','btn_Export','button','master','Holiday Group')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (91,19,1,'New','btn_New','button','master','Holiday Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (92,19,2,'Modify','btn_Modify','button','master','Holiday Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (93,19,3,'View','btn_View','button','master','Holiday Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (94,19,4,'Delete','btn_Delete','button','master','Holiday Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (95,19,5,'Export','btn_Export','button','master','Holiday Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (96,20,1,'New','btn_New','button','master','Leave Group')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (97,20,2,'Modify','btn_Modify','button','master','Leave Group')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (98,20,3,'View','btn_View','button','master','Leave Group')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (99,20,4,'Delete','btn_Delete','button','master','Leave Group')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (100,20,5,'Export','btn_Export','button','master','Leave Group')")
            ' FORMID 21's rows say 'Shift Scheduler' in REMARKS, while form_master calls entry 21
            ' 'Roster Scheduler'. REMARKS is free text, so the rows are tied to their form only
            ' through FORMID.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (101,21,1,'New','btn_New','button','master','Shift Scheduler')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (102,21,2,'Modify','btn_Modify','button','master','Shift Scheduler')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (103,21,3,'View','btn_View','button','master','Shift Scheduler')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (104,21,4,'Delete','btn_Delete','button','master','Shift Scheduler')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (105,21,5,'Export','btn_Export','button','master','Shift Scheduler')")
            ' FORMID 23 starts the blocks that do not follow the first formula: 5 × 22 + 1 would
            ' be 111, but this block takes 106–110, directly after FORMID 21. ACTIONON here names
            ' 'usercontrol_attendance.vb' instead of 'master'.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (106,23,1,'New','btn_Modify','button','usercontrol_attendance.vb','Date Wise Punch')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (107,23,2,'Modify','btn_Modify','button','usercontrol_attendance.vb','Date Wise Punch')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (108,23,3,'View','btn_View','button','usercontrol_attendance.vb','Date Wise Punch')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (109,23,4,'Delete','btn_Delete','button','usercontrol_attendance.vb','Date Wise Punch')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (110,23,5,'Export','Logic','button','usercontrol_attendance.vb','Date Wise Punch')")
            ' Device, FORMID 28, is a 'master' button block at SNO 121–125, right after the unused
            ' 111–120.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (121,28,1,'New','btn_New','button','master','Device')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (122,28,2,'Modify','btn_Modify','button','master','Device')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (123,28,3,'View','btn_View','button','master','Device')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (124,28,4,'Delete','btn_Delete','button','master','Device')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (125,28,5,'Export','btn_Export','button','master','Device')")
            ' For form 29 the permission slots govern process buttons rather than edit buttons.
            ' New controls btn_CalculateAtt, Modify btn_View, View btn_Save, Delete
            ' btn_CalculateSalary and Export btn_print. DISPLAYNAME is the slot name and CTRNAME
            ' the control it governs.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (126,29,1,'New','btn_CalculateAtt','button','UserControl_Attendance.vb','Attandance and Salary Process')")
            ' FORMID 29's rows split ACTIONON between two files. CONTROLID 1 and 2 name
            ' UserControl_Attendance.vb, and CONTROLID 3–5 name frmEmpMonthly_Working.vb, which is
            ' entry 29's FRMNAME in form_master.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (127,29,2,'Modify','btn_View','button','UserControl_Attendance.vb','Attandance and Salary Process')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (128,29,3,'View','btn_Save','button','frmEmpMonthly_Working.vb','Attandance and Salary Process')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (129,29,4,'Delete','btn_CalculateSalary','button','frmEmpMonthly_Working.vb','Attandance and Salary Process')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (130,29,5,'Export','btn_print','button','frmEmpMonthly_Working.vb','Attandance and Salary Process')")
            ' Shift Group Master (31) covers SNO 131–135 and uses ACTIONON 'master' although it
            ' sits in module 5.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (131,31,1,'New','btn_New','button','master','Shift Group Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (132,31,2,'Modify','btn_Modify','button','master','Shift Group Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (133,31,3,'View','btn_View','button','master','Shift Group Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (134,31,4,'Delete','btn_Delete','button','master','Shift Group Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (135,31,5,'Export','btn_Export','button','master','Shift Group Master')")

            ' Leave Entry (34) and On Duty Entry (35) share frmLevEntry.vb but get consecutive
            ' blocks, SNO 136–140 and 141–145.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (136,34,1,'New','btn_New','button','master','Leave Entry')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (137,34,2,'Modify','btn_Modify','button','master','Leave Entry')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (138,34,3,'View','btn_View','button','master','Leave Entry')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (139,34,4,'Delete','btn_Delete','button','master','Leave Entry')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (140,34,5,'Export','btn_Export','button','master','Leave Entry')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (141,35,1,'New','btn_New','button','master','On Duty Entry')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (142,35,2,'Modify','btn_Modify','button','master','On Duty Entry')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (143,35,3,'View','btn_View','button','master','On Duty Entry')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (144,35,4,'Delete','btn_Delete','button','master','On Duty Entry')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (145,35,5,'Export','btn_Export','button','master','On Duty Entry')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (146,43,1,'New','btn_New','button','master','Shift_Roster')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (147,43,2,'Modify','btn_Modify','button','master','Shift_Roster')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (148,43,3,'View','btn_View','button','master','Shift_Roster')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (149,43,4,'Delete','btn_Delete','button','master','Shift_Roster')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (150,43,5,'Export','btn_Export','button','master','Shift_Roster')")
            ' Shift Master (44) covers SNO 151–155, directly after Shift Roster Master (43) at
            ' 146–150.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (151,44,1,'New','btn_New','button','master','Shift Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (152,44,2,'Modify','btn_Modify','button','master','Shift Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (153,44,3,'View','btn_View','button','master','Shift Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (154,44,4,'Delete','btn_Delete','button','master','Shift Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (155,44,5,'Export','btn_Export','button','master','Shift Master')")
            ' User Info (47) uses ACTIONON 'User Setting', the module type from form_master,
            ' rather than 'master'. Role Master (59) and Allowed Master (78) do the same.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (156,47,1,'New','btn_New','button','User Setting','User Info')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (157,47,2,'Modify','btn_Modify','button','User Setting','User Info')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (158,47,3,'View','btn_View','button','User Setting','User Info')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (159,47,4,'Delete','btn_Delete','button','User Setting','User Info')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (160,47,5,'Export','btn_Export','button','User Setting','User Info')")
            ' FORMID 22 takes SNO 161–165 with ACTIONON 'Support ' and REMARKS 'About'.
            ' form_master as filled above has no row with ID 22, so these five rows are the only
            ' place this id appears.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (161,22,1,'New','Logic','Logic','Support ','About')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (162,22,2,'Modify','Logic','Logic','Support ','About')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (163,22,3,'View','Logic','Logic','Support ','About')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (164,22,2,'Delete','Logic','Logic','Support ','About')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (165,22,2,'Export','Logic','Logic','Support ','About')")
            ' Rows with 'Logic' as both CTRNAME and CTRTYPE name no control on the form, yet they
            ' keep the same five New to Export slots as button rows.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (166,32,1,'New','Logic','Logic','Utility','Import Emp')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (167,32,2,'Modify','Logic','Logic','Utility','Import Emp')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (168,32,3,'View','Logic','Logic','Utility','Import Emp')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (169,32,4,'Delete','Logic','Logic','Utility','Import Emp')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (170,32,5,'Export','Logic','Logic','Utility','Import Emp')")
            ' Punch From File (33) covers SNO 171–175 with ACTIONON 'Device', and its REMARKS
            ' holds the DISPLAYNAME even though its form_master REMARKS is empty.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (171,33,1,'New','Logic','Logic','Device','Punch From File')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (172,33,2,'Modify','Logic','Logic','Device','Punch From File')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (173,33,3,'View','Logic','Logic','Device','Punch From File')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (174,33,4,'Delete','Logic','Logic','Device','Punch From File')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (175,33,5,'Export','Logic','Logic','Device','Punch From File')")
            ' Employee Shift (37) uses 'Shift' for both ACTIONON and REMARKS, although form_master
            ' places entry 37 in module 6, 'Master'.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (176,37,1,'New','Logic','Logic','Shift','Shift')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (177,37,2,'Modify','Logic','Logic','Shift','Shift')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (178,37,3,'View','Logic','Logic','Shift','Shift')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (179,37,4,'Delete','Logic','Logic','Shift','Shift')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (180,37,5,'Export','Logic','Logic','Shift','Shift')")
            ' Emp Wise Punch (38), SNO 181–185, names UserControl_Attendance.vb in ACTIONON, like
            ' FORMID 23 and the first two rows of FORMID 29.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (181,38,1,'New','btn_Modify','button','UserControl_Attendance.vb','Emp Wise Punch')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (182,38,2,'Modify','btn_Modify','button','UserControl_Attendance.vb','Emp Wise Punch')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (183,38,3,'View','btn_View','button','UserControl_Attendance.vb','Emp Wise Punch')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (184,38,4,'Delete','Logic','button','UserControl_Attendance.vb','Emp Wise Punch')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (185,38,5,'Export','Logic','button','UserControl_Attendance.vb','Emp Wise Punch')")
            ' Punch Download (39) is the last block before the jump to SNO 196. Its rows are
            ' 'Logic' rows with ACTIONON 'Device'.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (186,39,1,'New','Logic','Logic','Device','Punch Download')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (187,39,2,'Modify','Logic','Logic','Device','Punch Download')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (188,39,3,'View','Logic','Logic','Device','Punch Download')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (189,39,4,'Delete','Logic','Logic','Device','Punch Download')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (190,39,5,'Export','Logic','Logic','Device','Punch Download')")

            ' Product License (42) covers SNO 196–200 with ACTIONON 'Support', written without a
            ' trailing space.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (196,42,1,'New','Logic','Logic','Support','Product License')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (197,42,2,'Modify','Logic','Logic','Support','Product License')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (198,42,3,'View','Logic','Logic','Support','Product License')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (199,42,4,'Delete','Logic','Logic','Support','Product License')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (200,42,5,'Export','Logic','Logic','Support','Product License')")
            ' The report entries 49–56 all use 'Logic' rows with ACTIONON 'Report', one block of
            ' five per report form.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (201,49,1,'New','Logic','Logic','Report','Report')")
            ' For the report forms 49–56, SNO = 201 + 5 × (FORMID − 49) + (CONTROLID − 1). For
            ' example, FORMID 52's Export row is 201 + 15 + 4 = 220.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (202,49,2,'Modify','Logic','Logic','Report','Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (203,49,3,'View','Logic','Logic','Report','Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (204,49,4,'Delete','Logic','Logic','Report','Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (205,49,5,'Export','Logic','Logic','Report','Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (206,50,1,'New','Logic','Logic','Report','Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (207,50,2,'Modify','Logic','Logic','Report','Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (208,50,3,'View','Logic','Logic','Report','Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (209,50,4,'Delete','Logic','Logic','Report','Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (210,50,5,'Export','Logic','Logic','Report','Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (211,51,1,'New','Logic','Logic','Report','Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (212,51,2,'Modify','Logic','Logic','Report','Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (213,51,3,'View','Logic','Logic','Report','Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (214,51,4,'Delete','Logic','Logic','Report','Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (215,51,5,'Export','Logic','Logic','Report','Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (216,52,1,'New','Logic','Logic','Report','Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (217,52,2,'Modify','Logic','Logic','Report','Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (218,52,3,'View','Logic','Logic','Report','Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (219,52,4,'Delete','Logic','Logic','Report','Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (220,52,5,'Export','Logic','Logic','Report','Report')")
            ' Employee Info (53) carries REMARKS 'Report' like all eight report blocks. REMARKS
            ' alone cannot tell these blocks apart; FORMID does.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (221,53,1,'New','Logic','Logic','Report','Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (222,53,2,'Modify','Logic','Logic','Report','Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (223,53,3,'View','Logic','Logic','Report','Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (224,53,4,'Delete','Logic','Logic','Report','Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (225,53,5,'Export','Logic','Logic','Report','Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (226,54,1,'New','Logic','Logic','Report','Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (227,54,2,'Modify','Logic','Logic','Report','Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (228,54,3,'View','Logic','Logic','Report','Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (229,54,4,'Delete','Logic','Logic','Report','Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (230,54,5,'Export','Logic','Logic','Report','Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (231,55,1,'New','Logic','Logic','Report','Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (232,55,2,'Modify','Logic','Logic','Report','Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (233,55,3,'View','Logic','Logic','Report','Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (234,55,4,'Delete','Logic','Logic','Report','Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (235,55,5,'Export','Logic','Logic','Report','Report')")
            ' Shift Report (56) covers SNO 236–240 and is the last report block: 201 + 5 × 7 =
            ' 236.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (236,56,1,'New','Logic','Logic','Report','Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (237,56,2,'Modify','Logic','Logic','Report','Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (238,56,3,'View','Logic','Logic','Report','Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (239,56,4,'Delete','Logic','Logic','Report','Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (240,56,5,'Export','Logic','Logic','Report','Report')")
            ' Role Master takes SNO 241–245. SNO 246–250 are skipped, and Backup & Utility starts
            ' at 251.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (241,59,1,'New','btn_New','button','User Setting','Role Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (242,59,2,'Modify','btn_Modify','button','User Setting','Role Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (243,59,3,'View','btn_View','button','User Setting','Role Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (244,59,4,'Delete','btn_Delete','button','User Setting','Role Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (245,59,5,'Export','btn_Export','button','User Setting','Role Master')")
            ' Backup & Utility (62) covers SNO 251–255 and Restore & Utility (63) covers 256–260.
            ' Both use REMARKS 'Device', matching their form_master REMARKS rather than their
            ' DISPLAYNAME.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (251,62,1,'New','Logic','Logic','Device','Device')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (252,62,2,'Modify','Logic','Logic','Device','Device')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (253,62,3,'View','Logic','Logic','Device','Device')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (254,62,4,'Delete','Logic','Logic','Device','Device')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (255,62,5,'Export','Logic','Logic','Device','Device')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (256,63,1,'New','Logic','Logic','Device','Device')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (257,63,2,'Modify','Logic','Logic','Device','Device')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (258,63,3,'View','Logic','Logic','Device','Device')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (259,63,4,'Delete','Logic','Logic','Device','Device')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (260,63,5,'Export','Logic','Logic','Device','Device')")
            ' FORMID 64 covers SNO 261–265 and reuses its form_master REMARKS text 'Import Data
            ' from Access Control'.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (261,64,1,'New','Logic','Logic','Utility','Import Data from Access Control')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (262,64,2,'Modify','Logic','Logic','Utility','Import Data from Access Control')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (263,64,3,'View','Logic','Logic','Utility','Import Data from Access Control')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (264,64,4,'Delete','Logic','Logic','Utility','Import Data from Access Control')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (265,64,5,'Export','Logic','Logic','Utility','Import Data from Access Control')")
            ' FORMID 61 covers SNO 266–270 with ACTIONON 'Utility' and REMARKS 'Help'. form_master
            ' as filled above has no row with ID 61.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (266,61,1,'New','Logic','Logic','Utility','Help')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (267,61,2,'Modify','Logic','Logic','Utility','Help')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (268,61,3,'View','Logic','Logic','Utility','Help')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (269,61,4,'Delete','Logic','Logic','Utility','Help')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (270,61,5,'Export','Logic','Logic','Utility','Help')")

            ' Add For Device Admin Child form
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (271,27,1,'New','Logic','Logic','Device','Device Admin')")
            ' Device Admin (27) takes SNO 271–275, after the Utility blocks and out of FORMID
            ' order. SNO values are unique across the table, so a block's place in this list does
            ' not affect its numbering.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (272,27,2,'Modify','Logic','Logic','Device','Device Admin')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (273,27,3,'View','Logic','Logic','Device','Device Admin')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (274,27,4,'Delete','Logic','Logic','Device','Device Admin')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (275,27,5,'Export','Logic','Logic','Device','Device Admin')")

            ' Here insert filed for Deives Admin
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (276,65,1,'New','Logic','Logic','Device Admin','Connect Device')")
            ' Blocks 276–340 cover device admin forms 65–77 in form order, five SNO values per
            ' form. The first slot of each form is SNO = 276 + 5 × (FORMID − 65): form 65 starts
            ' at 276, form 70 at 301, form 77 at 336.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (277,65,2,'Modify','Logic','Logic','Device Admin','Connect Device')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (278,65,3,'View','Logic','Logic','Device Admin','Connect Device')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (279,65,4,'Delete','Logic','Logic','Device Admin','Connect Device')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (280,65,5,'Export','Logic','Logic','Device Admin','Connect Device')")

            ' Get Device Info (66) starts at 276 + 5 × 1 = 281.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (281,66,1,'New','Logic','Logic','Device Admin','Get Device Info')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (282,66,2,'Modify','Logic','Logic','Device Admin','Get Device Info')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (283,66,3,'View','Logic','Logic','Device Admin','Get Device Info')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (284,66,4,'Delete','Logic','Logic','Device Admin','Get Device Info')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (285,66,5,'Export','Logic','Logic','Device Admin','Get Device Info')")


            ' User Permission (67) starts at 276 + 5 × 2 = 286.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (286,67,1,'New','Logic','Logic','Device Admin','User Permission')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (287,67,2,'Modify','Logic','Logic','Device Admin','User Permission')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (288,67,3,'View','Logic','Logic','Device Admin','User Permission')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (289,67,4,'Delete','Logic','Logic','Device Admin','User Permission')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (290,67,5,'Export','Logic','Logic','Device Admin','User Permission')")

            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (291,68,1,'New','Logic','Logic','Device Admin','Get Device Time')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (292,68,2,'Modify','Logic','Logic','Device Admin','Get Device Time')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (293,68,3,'View','Logic','Logic','Device Admin','Get Device Time')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (294,68,4,'Delete','Logic','Logic','Device Admin','Get Device Time')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (295,68,5,'Export','Logic','Logic','Device Admin','Get Device Time')")

            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (296,69,1,'New','Logic','Logic','Device Admin','Update Device Time')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (297,69,2,'Modify','Logic','Logic','Device Admin','Update Device Time')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (298,69,3,'View','Logic','Logic','Device Admin','Update Device Time')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (299,69,4,'Delete','Logic','Logic','Device Admin','Update Device Time')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (300,69,5,'Export','Logic','Logic','Device Admin','Update Device Time')")

            ' Restore Employees (70) covers SNO 301–305. In each device admin block REMARKS
            ' repeats the DISPLAYNAME of the matching form_master row, and ACTIONON is 'Device
            ' Admin', the module type.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (301,70,1,'New','Logic','Logic','Device Admin','Restore Employees')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (302,70,2,'Modify','Logic','Logic','Device Admin','Restore Employees')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (303,70,3,'View','Logic','Logic','Device Admin','Restore Employees')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (304,70,4,'Delete','Logic','Logic','Device Admin','Restore Employees')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (305,70,5,'Export','Logic','Logic','Device Admin','Restore Employees')")

            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (306,71,1,'New','Logic','Logic','Device Admin','Backup Employees')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (307,71,2,'Modify','Logic','Logic','Device Admin','Backup Employees')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (308,71,3,'View','Logic','Logic','Device Admin','Backup Employees')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (309,71,4,'Delete','Logic','Logic','Device Admin','Backup Employees')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (310,71,5,'Export','Logic','Logic','Device Admin','Backup Employees')")

            ' Delete Employees (72) starts at 276 + 5 × 7 = 311.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (311,72,1,'New','Logic','Logic','Device Admin','Delete Employees')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (312,72,2,'Modify','Logic','Logic','Device Admin','Delete Employees')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (313,72,3,'View','Logic','Logic','Device Admin','Delete Employees')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (314,72,4,'Delete','Logic','Logic','Device Admin','Delete Employees')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (315,72,5,'Export','Logic','Logic','Device Admin','Delete Employees')")

            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (316,73,1,'New','Logic','Logic','Device Admin','Upload Employees')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (317,73,2,'Modify','Logic','Logic','Device Admin','Upload Employees')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (318,73,3,'View','Logic','Logic','Device Admin','Upload Employees')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (319,73,4,'Delete','Logic','Logic','Device Admin','Upload Employees')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (320,73,5,'Export','Logic','Logic','Device Admin','Upload Employees')")

            ' Get Company Name (74) covers SNO 321–325 and Set Company Name (75) covers 326–330.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (321,74,1,'New','Logic','Logic','Device Admin','Get Company Name')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (322,74,2,'Modify','Logic','Logic','Device Admin','Get Company Name')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (323,74,3,'View','Logic','Logic','Device Admin','Get Company Name')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (324,74,4,'Delete','Logic','Logic','Device Admin','Get Company Name')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (325,74,5,'Export','Logic','Logic','Device Admin','Get Company Name')")

            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (326,75,1,'New','Logic','Logic','Device Admin','Set Company Name')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (327,75,2,'Modify','Logic','Logic','Device Admin','Set Company Name')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (328,75,3,'View','Logic','Logic','Device Admin','Set Company Name')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (329,75,4,'Delete','Logic','Logic','Device Admin','Set Company Name')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (330,75,5,'Export','Logic','Logic','Device Admin','Set Company Name')")

            ' Empty Enroll Data (76) starts at 276 + 5 × 11 = 331.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (331,76,1,'New','Logic','Logic','Device Admin','Empty Enroll Data')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (332,76,2,'Modify','Logic','Logic','Device Admin','Empty Enroll Data')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (333,76,3,'View','Logic','Logic','Device Admin','Empty Enroll Data')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (334,76,4,'Delete','Logic','Logic','Device Admin','Empty Enroll Data')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (335,76,5,'Export','Logic','Logic','Device Admin','Empty Enroll Data')")

            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (336,77,1,'New','Logic','Logic','Device Admin','Empty Device')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (337,77,2,'Modify','Logic','Logic','Device Admin','Empty Device')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (338,77,3,'View','Logic','Logic','Device Admin','Empty Device')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (339,77,4,'Delete','Logic','Logic','Device Admin','Empty Device')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (340,77,5,'Export','Logic','Logic','Device Admin','Empty Device')")

            ' Add For User Rights
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (341,60,1,'New','Logic','Logic','User Setting','User Rights')")
            ' The User Rights block for FORMID 60 sits at SNO 341–345, after the device admin
            ' blocks rather than next to Role Master.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (342,60,2,'Modify','Logic','Logic','User Setting','User Rights')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (343,60,3,'View','Logic','Logic','User Setting','User Rights')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (344,60,4,'Delete','Logic','Logic','User Setting','User Rights')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (345,60,5,'Export','Logic','Logic','User Setting','User Rights')")

            ' Add for Allowed Master (78)
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (346,78,1,'New','btn_New','button','User Setting','Allowed Master')")
            ' The Allowed Master block for FORMID 78 uses button rows with ACTIONON 'User
            ' Setting', like User Info and Role Master.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (347,78,2,'Modify','btn_Modify','button','User Setting','Allowed Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (348,78,3,'View','btn_View','button','User Setting','Allowed Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (349,78,4,'Delete','btn_Delete','button','User Setting','Allowed Master')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (350,78,5,'Export','btn_Export','button','User Setting','Allowed Master')")

            'Add For Import Dev Emp.

            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (351,79,1,'New','btn_New','button','Utility','Import Dev. Emp.')")
            ' Import Dev. Emp. (79) is a button block with ACTIONON 'Utility'. Forms 78–87 follow
            ' SNO = 346 + 5 × (FORMID − 78), so 79 starts at 351.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (352,79,2,'Modify','btn_Modify','button','Utility','Import Dev. Emp.')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (353,79,3,'View','btn_View','button','Utility','Import Dev. Emp.')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (354,79,4,'Delete','btn_Delete','button','Utility','Import Dev. Emp.')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (355,79,5,'Export','btn_Export','button','Utility','Import Dev. Emp.')")

            ' Buld update

            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (356,80,1,'New','btn_New','button','Utility','Bulk Update')")
            ' Bulk Update (80) starts at 346 + 5 × 2 = 356.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (357,80,2,'Modify','btn_Modify','button','Utility','Bulk Update')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (358,80,3,'View','btn_View','button','Utility','Bulk Update')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (359,80,4,'Delete','btn_Delete','button','Utility','Bulk Update')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (360,80,5,'Export','btn_Export','button','Utility','Bulk Update')")

            ' Add here for the Form Control Master for the new pannel and form for Misc Report Pannel,Form and Message Center Pannel,Form
            ' insert for employee report 
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (361,81,1,'New','btn_New','button','Misc. Report','Employee Report')")
            ' Employee Report (81), SNO 361–365, opens the Misc. Report blocks 81–83, all with
            ' ACTIONON 'Misc. Report'.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (362,81,2,'Modify','btn_Modify','button','Misc. Report','Employee Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (363,81,3,'View','btn_View','button','Misc. Report','Employee Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (364,81,4,'Delete','btn_Delete','button','Misc. Report','Employee Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (365,81,5,'Export','btn_Export','button','Misc. Report','Employee Report')")

            ' insert for daily/monthly graph in  for employee report 
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (366,82,1,'New','btn_New','button','Misc. Report','Graph Report')")
            ' Graph Report (82) starts at 346 + 5 × 4 = 366.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (367,82,2,'Modify','btn_Modify','button','Misc. Report','Graph Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (368,82,3,'View','btn_View','button','Misc. Report','Graph Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (369,82,4,'Delete','btn_Delete','button','Misc. Report','Graph Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (370,82,5,'Export','btn_Export','button','Misc. Report','Graph Report')")

            ' insert for Memo
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (371,83,1,'New','btn_New','button','Misc. Report','Memo')")
            ' Memo (83) covers SNO 371–375 with ACTIONON 'Misc. Report'.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (372,83,2,'Modify','btn_Modify','button','Misc. Report','Memo')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (373,83,3,'View','btn_View','button','Misc. Report','Memo')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (374,83,4,'Delete','btn_Delete','button','Misc. Report','Memo')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (375,83,5,'Export','btn_Export','button','Misc. Report','Memo')")

            ' insert for templates in Memo
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (376,84,1,'New','btn_New','button','Templates','Memo Template')")
            ' Memo Template (84) uses ACTIONON 'Templates', while the other Message Center blocks,
            ' 93–95, use 'Message Center'.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (377,84,2,'Modify','btn_Modify','button','Templates','Memo Template')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (378,84,3,'View','btn_View','button','Templates','Memo Template')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (379,84,4,'Delete','btn_Delete','button','Templates','Memo Template')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (380,84,5,'Export','btn_Export','button','Templates','Memo Template')")

            ' Add Here Form Control Master for User Control for Report Scheduler and Scheduler
            ' Report Group
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (381,85,1,'New','btn_New','button','Scheduler','Report Group')")
            ' Report Group (85), SNO 381–385, starts the 'Scheduler' blocks for forms 85, 86, 87
            ' and 89.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (382,85,2,'Modify','btn_Modify','button','Scheduler','Report Group')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (383,85,3,'View','btn_View','button','Scheduler','Report Group')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (384,85,4,'Delete','btn_Delete','button','Scheduler','Report Group')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (385,85,5,'Export','btn_Export','button','Scheduler','Report Group')")

            ' Rep Sche Config
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (386,86,1,'New','btn_New','button','Scheduler','Rep Sche Config')")
            ' Rep Sche Config (86) starts at 346 + 5 × 8 = 386.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (387,86,2,'Modify','btn_Modify','button','Scheduler','Rep Sche Config')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (388,86,3,'View','btn_View','button','Scheduler','Rep Sche Config')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (389,86,4,'Delete','btn_Delete','button','Scheduler','Rep Sche Config')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (390,86,5,'Export','btn_Export','button','Scheduler','Rep Sche Config')")

            ' Emp Sche Config
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (391,87,1,'New','btn_New','button','Scheduler','Emp Sche Config')")
            ' Emp Sche Config (87), SNO 391–395, is the last block that fits 346 + 5 × (FORMID −
            ' 78).
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (392,87,2,'Modify','btn_Modify','button','Scheduler','Emp Sche Config')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (393,87,3,'View','btn_View','button','Scheduler','Emp Sche Config')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (394,87,4,'Delete','btn_Delete','button','Scheduler','Emp Sche Config')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (395,87,5,'Export','btn_Export','button','Scheduler','Emp Sche Config')")

            ' SNO 396–400 are skipped here, and form id 88 is also absent from form_master. The
            ' Scheduler block for FORMID 89 starts at 401.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (401,89,1,'New','btn_New','button','Scheduler','Scheduler')")
            ' From FORMID 89 on, SNO = 401 + 5 × (FORMID − 89): 89 starts at 401, 90 at 406 and
            ' 100 at 456.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (402,89,2,'Modify','btn_Modify','button','Scheduler','Scheduler')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (403,89,3,'View','btn_View','button','Scheduler','Scheduler')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (404,89,4,'Delete','btn_Delete','button','Scheduler','Scheduler')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (405,89,5,'Export','btn_Export','button','Scheduler','Scheduler')")


            ' Approver (90), SNO 406–410, uses ACTIONON 'master', like the other module 6 button
            ' blocks, with REMARKS 'Approver'.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (406,90,1,'New','btn_New','button','master','Approver')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (407,90,2,'Modify','btn_Modify','button','master','Approver')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (408,90,3,'View','btn_View','button','master','Approver')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (409,90,4,'Delete','btn_Delete','button','master','Approver')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (410,90,5,'Export','btn_Export','button','master','Approver')")

            ' insert for  Team Management and leave summary 
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (411,91,1,'New','btn_New','button','Transaction','Team Management')")
            ' Team Management (91) uses ACTIONON 'Transaction' at SNO 411–415.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (412,91,2,'Modify','btn_Modify','button','Transaction','Team Management')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (413,91,3,'View','btn_View','button','Transaction','Team Management')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (414,91,4,'Delete','btn_Delete','button','Transaction','Team Management')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (415,91,5,'Export','btn_Export','button','Transaction','Team Management')")

            ' Custom Report insert option
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (416,92,1,'New','btn_New','button','Misc. Report','Custom Report')")
            ' Custom Report (92), SNO 416–420, shares ACTIONON 'Misc. Report' with blocks 81–83,
            ' although it sits after 91 in SNO order.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (417,92,2,'Modify','btn_Modify','button','Misc. Report','Custom Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (418,92,3,'View','btn_View','button','Misc. Report','Custom Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (419,92,4,'Delete','btn_Delete','button','Misc. Report','Custom Report')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (420,92,5,'Export','btn_Export','button','Misc. Report','Custom Report')")

            ' insert for Email/sms Template (Template Config) (formid 93)
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (421,93,1,'New','btn_New','button','Message Center','Email/SMS Template')")
            ' Email/SMS Template (93) starts at 401 + 5 × 4 = 421.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (422,93,2,'Modify','btn_Modify','button','Message Center','Email/SMS Template')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (423,93,3,'View','btn_View','button','Message Center','Email/SMS Template')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (424,93,4,'Delete','btn_Delete','button','Message Center','Email/SMS Template')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (425,93,5,'Export','btn_Export','button','Message Center','Email/SMS Template')")

            ' insert for Email Setup (frm_EmailSetup.vb) (formid 94):
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (426,94,1,'New','btn_New','button','Message Center','Email Setup')")
            ' Email Setup (94) covers SNO 426–430 with ACTIONON 'Message Center'.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (427,94,2,'Modify','btn_Modify','button','Message Center','Email Setup')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (428,94,3,'View','btn_View','button','Message Center','Email Setup')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (429,94,4,'Delete','btn_Delete','button','Message Center','Email Setup')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (430,94,5,'Export','btn_Export','button','Message Center','Email Setup')")

            ' insert for SMS API (form SMS API)
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (431,95,1,'New','btn_New','button','Message Center','SMS API')")
            ' SMS API (95) starts at 401 + 5 × 6 = 431.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (432,95,2,'Modify','btn_Modify','button','Message Center','SMS API')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (433,95,3,'View','btn_View','button','Message Center','SMS API')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (434,95,4,'Delete','btn_Delete','button','Message Center','SMS API')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (435,95,5,'Export','btn_Export','button','Message Center','SMS API')")

            ' Add form for App. Configuration form 
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (436,96,1,'New','btn_New','button','Utility','App. Configuration')")
            ' App. Configuration (96) covers SNO 436–440 with ACTIONON 'Utility'.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (437,96,2,'Modify','btn_Modify','button','Utility','App. Configuration')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (438,96,3,'View','btn_View','button','Utility','App. Configuration')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (439,96,4,'Delete','btn_Delete','button','Utility','App. Configuration')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (440,96,5,'Export','btn_Export','button','Utility','App. Configuration')")

            ' Add for report template
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (441,97,1,'New','btn_New','button','Utility','Report Template')")
            ' Report Template (97) starts at 401 + 5 × 8 = 441.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (442,97,2,'Modify','btn_Modify','button','Utility','Report Template')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (443,97,3,'View','btn_View','button','Utility','Report Template')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (444,97,4,'Delete','btn_Delete','button','Utility','Report Template')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (445,97,5,'Export','btn_Export','button','Utility','Report Template')")

            ' Add for db config
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (446,98,1,'New','btn_New','button','DB Utility','DB Configuration')")
            ' DB Configuration (98), Backup Database (99) and Restore Database (100) use ACTIONON
            ' 'DB Utility' across SNO 446–460.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (447,98,2,'Modify','btn_Modify','button','DB Utility','DB Configuration')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (448,98,3,'View','btn_View','button','DB Utility','DB Configuration')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (449,98,4,'Delete','btn_Delete','button','DB Utility','DB Configuration')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (450,98,5,'Export','btn_Export','button','DB Utility','DB Configuration')")

            ' Add for backup db
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (451,99,1,'New','btn_New','button','DB Utility','Backup Database')")
            ' Backup Database (99) starts at 401 + 5 × 10 = 451.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (452,99,2,'Modify','btn_Modify','button','DB Utility','Backup Database')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (453,99,3,'View','btn_View','button','DB Utility','Backup Database')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (454,99,4,'Delete','btn_Delete','button','DB Utility','Backup Database')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (455,99,5,'Export','btn_Export','button','DB Utility','Backup Database')")

            ' Add for retore db
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (456,100,1,'New','btn_New','button','DB Utility','Restore Database')")
            ' Restore Database (100) starts at 401 + 5 × 11 = 456. It is the last button block.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (457,100,2,'Modify','btn_Modify','button','DB Utility','Restore Database')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (458,100,3,'View','btn_View','button','DB Utility','Restore Database')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (459,100,4,'Delete','btn_Delete','button','DB Utility','Restore Database')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (460,100,5,'Export','btn_Export','button','DB Utility','Restore Database')")


            ' Add For standalone import control options
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (461,101,1,'New','Logic','Logic','Utility','Imp. Standalone data')")
            ' These are the last two blocks: 101 at SNO 461–465 and 102 at 466–470. The next free
            ' SNO is 471.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (462,101,2,'Modify','Logic','Logic','Utility','Imp. Standalone data')")
            ' Standalone import (101) and auto download (102) are 'Logic' blocks with ACTIONON
            ' 'Utility', the same pattern as Import Emp (32) and the Access Control import (64).
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (463,101,3,'View','Logic','Logic','Utility','Imp. Standalone data')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (464,101,4,'Delete','Logic','Logic','Utility','Imp. Standalone data')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (465,101,5,'Export','Logic','Logic','Utility','Imp. Standalone data')")

            ' Add For Auto Download Config
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (466,102,1,'New','Logic','Logic','Utility','Auto Download Config')")
            ' Auto Download Config (102) starts at 401 + 5 × 13 = 466.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (467,102,2,'Modify','Logic','Logic','Utility','Auto Download Config')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (468,102,3,'View','Logic','Logic','Utility','Auto Download Config')")
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (469,102,4,'Delete','Logic','Logic','Utility','Auto Download Config')")
            ' This Export row, SNO 470, is the highest SNO written. With the 25 skipped SNO values
            ' (111–120, 191–195, 246–250, 396–400), the table holds 470 − 25 = 445 rows, which is
            ' 89 blocks of five.
            mylist_SQL.Add("insert into form_control_master (SNO,FORMID,CONTROLID,DISPLAYNAME,CTRNAME,CTRTYPE,ACTIONON,REMARKS) values (470,102,5,'Export','Logic','Logic','Utility','Auto Download Config')")

            'The Report Master
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly])VALUES (1, 1, 1, 'Daily Attendence Summary', 'Daily_Report', 3, 1, 1, 1, 1)")
            ' Report_Master ids are grouped in separate ranges by header_id. Header 1 uses ids
            ' 1–15, header 2 ids 16–21, header 3 ids 31–34, header 4 ids 61–68, header 5 ids
            ' 76–77, header 6 ids 91–92 and header 7 ids 106–124. sno simply counts 1–57, so it
            ' equals id only for the first 21 rows. The leading space inside each statement text
            ' makes no difference to the SQL.
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (2, 2, 1, 'Daily Attendence Details', 'Daily_Report', 3, 1, 1, 1, 1)")
            ' Ids 1–4 are the summary and detail reports, daily and per employee. All use
            ' caller_id 3 and set every period flag to 1.
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (3, 3, 1, 'Employee Wise Summary', 'Daily_Report', 3, 1, 1, 1, 1)")
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (4, 4, 1, 'Employee Wise Detail', 'Daily_Report', 3, 1, 1, 1, 1)")
            ' Early Arrival, Late Arrival, Early Departure and Late Departure (5–8) keep caller_id
            ' 3 with all four periods set.
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (5, 5, 1, 'Early Arrival', 'Daily_Report', 3, 1, 1, 1, 1)")
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (6, 6, 1, 'Late Arrival', 'Daily_Report', 3, 1, 1, 1, 1)")
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (7, 7, 1, 'Early Departure', 'Daily_Report', 3, 1, 1, 1, 1)")
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (8, 8, 1, 'Late Departure', 'Daily_Report', 3, 1, 1, 1, 1)")
            ' caller_id varies inside header 1: 3 for the summary, detail and arrival/departure
            ' reports, 1 for Present and Absent, and 2 for the punch reports. Later headers use
            ' one caller each, except Pay Slip (4) within header 3 (5).
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (9, 9, 1, 'Present', 'Daily_Report', 1, 1, 1, 1, 1)")
            ' Present and Absent (9 and 10) are the only rows with caller_id 1.
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (10, 10, 1, 'Absent', 'Daily_Report', 1, 1, 1, 1, 1)")
            ' The punch reports, ids 11–15, use caller_id 2. Id 15, 'Punch With Image', is the
            ' last header 1 row.
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (11, 11, 1, 'Punch Summary', 'Daily_Report', 2, 1, 1, 1, 1)")
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (12, 12, 1, 'Punch Detail', 'Daily_Report', 2, 1, 1, 1, 1)")
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (13, 13, 1, 'Punch Matrix Date Wise', 'Daily_Report', 2, 1, 1, 1, 1)")
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (14, 14, 1, 'Punch Group By Date', 'Daily_Report', 2, 1, 1, 1, 1)")
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (15, 15, 1, 'Punch With Image', 'Daily_Report', 2, 1, 1, 1, 1)")
            ' Header 2 starts at id 16. Its six reports all use caller_id 6 and header
            ' 'Monthly_Report'. No row uses caller_id 7.
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (16, 16, 2, 'Monthly Attendance Summary', 'Monthly_Report', 6, 1, 1, 1, 1)")
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (17, 17, 2, 'Monthly Attendance With In/Out Time', 'Monthly_Report', 6, 1, 1, 1, 1)")
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (18, 18, 2, 'Monthly Muster Roll Summary', 'Monthly_Report', 6, 1, 1, 1, 1)")
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (19, 19, 2, 'Performance Register', 'Monthly_Report', 6, 1, 1, 1, 1)")
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (20, 20, 2, 'Performance Summary', 'Monthly_Report', 6, 1, 1, 1, 1)")
            ' 'Form No-25' (id 21) ends header 2 and is the last row where sno equals id. From
            ' here id − sno is 9 for header 3 (31 − 22), 35 for header 4 (61 − 26), 42 for header
            ' 5, 55 for header 6 and 68 for header 7.
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (21, 21, 2, 'Form No-25', 'Monthly_Report', 6, 1, 1, 1, 1)")
            ' Salary reports are flagged for the monthly period only (daily 0, weekly 0, monthly
            ' 1, yearly 0).
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (22, 31, 3, 'Pay Slip', 'Monthly_Salary_Report', 4, 0, 0, 1, 0)")
            ' Salary Summary (32) and the two matrix reports, 33 and 34, share caller_id 5, while
            ' Pay Slip (31) alone uses 4.
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (23, 32, 3, 'Salary Summary', 'Monthly_Salary_Report', 5, 0, 0, 1, 0)")
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (24, 33, 3, 'Paid As Matrix', 'Monthly_Salary_Report', 5, 0, 0, 1, 0)")
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (25, 34, 3, 'Rate As Matrix', 'Monthly_Salary_Report', 5, 0, 0, 1, 0)")
            ' The header 4 leave reports, ids 61–68, all use caller_id 8 and header
            ' 'Leave_Report'.
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (26, 61, 4, 'Leave Summary', 'Leave_Report', 8, 1, 1, 1, 1)")
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (27, 62, 4, 'Leave Detail', 'Leave_Report', 8, 1, 1, 1, 1)")
            ' The leave matrix, card and register reports are flagged yearly only, while Leave
            ' Summary and Leave Detail allow all four periods.
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (28, 63, 4, 'Leave Taken by Month As Matrix', 'Leave_Report', 8, 0, 0, 0, 1)")
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (29, 64, 4, 'Leave Card', 'Leave_Report', 8, 0, 0, 0, 1)")
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (30, 65, 4, 'Leave Opening as Matrix', 'Leave_Report', 8, 0, 0, 0, 1)")
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (31, 66, 4, 'Leave Balance as Matrix', 'Leave_Report', 8, 0, 0, 0, 1)")
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (32, 67, 4, 'Leave Taken as Matrix', 'Leave_Report', 8, 0, 0, 0, 1)")
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (33, 68, 4, 'Leave Register', 'Leave_Report', 8, 0, 0, 0, 1)")
            ' OD Summary and OD Detail (76 and 77) make up header 5, with caller_id 9 and all four
            ' periods set.
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (34, 76, 5, 'OD Summary', 'OnDuty_Report', 9, 1, 1, 1, 1)")
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (35, 77, 5, 'OD Detail', 'OnDuty_Report', 9, 1, 1, 1, 1)")
            ' Header 6 holds the two shift scheduler reports, ids 91 and 92, with caller_id 10 and
            ' header 'Shift_Report'.
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (36, 91, 6, 'Employee Shift Scheduler', 'Shift_Report', 10, 1, 1, 1, 1)")
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (37, 92, 6, 'Employee Shift Scheduler Group By Shift', 'Shift_Report', 10, 1, 1, 1, 1)")
            ' The header 7 master reports run from id 106 to 124, 124 − 106 + 1 = 19 rows, all
            ' with caller_id 11 and header 'Master_Report'. 'company' is the only report_name
            ' among them written in lower case.
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (38, 106, 7, 'company', 'Master_Report', 11, 1, 1, 1, 1)")
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (39, 107, 7, 'Branch', 'Master_Report', 11, 1, 1, 1, 1)")
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (40, 108, 7, 'Department', 'Master_Report', 11, 1, 1, 1, 1)")
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (41, 109, 7, 'Designation', 'Master_Report', 11, 1, 1, 1, 1)")
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (42, 110, 7, 'Employee Group', 'Master_Report', 11, 1, 1, 1, 1)")
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (43, 111, 7, 'Grade', 'Master_Report', 11, 1, 1, 1, 1)")
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (44, 112, 7, 'Leave', 'Master_Report', 11, 1, 1, 1, 1)")
            ' 'Rules' (113) and 'Shift' (114) sit among the master reports in a fixed order by id.
            ' Ids 106–124 are contiguous, so a new master report would take 125.
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (45, 113, 7, 'Rules', 'Master_Report', 11, 1, 1, 1, 1)")
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (46, 114, 7, 'Shift', 'Master_Report', 11, 1, 1, 1, 1)")
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (47, 115, 7, 'Shift Group', 'Master_Report', 11, 1, 1, 1, 1)")
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (48, 116, 7, 'Shift Roster', 'Master_Report', 11, 1, 1, 1, 1)")
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (49, 117, 7, 'Country', 'Master_Report', 11, 1, 1, 1, 1)")
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (50, 118, 7, 'State', 'Master_Report', 11, 1, 1, 1, 1)")
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (51, 119, 7, 'City', 'Master_Report', 11, 1, 1, 1, 1)")
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (52, 120, 7, 'Blood Group', 'Master_Report', 11, 1, 1, 1, 1)")
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (53, 121, 7, 'Religion', 'Master_Report', 11, 1, 1, 1, 1)")
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (54, 122, 7, 'Qualification', 'Master_Report', 11, 1, 1, 1, 1)")
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (55, 123, 7, 'Social Status', 'Master_Report', 11, 1, 1, 1, 1)")
            ' Nationality, id 124 at sno 56, is the last report row. The statement after it
            ' inserts the id 0 entry.
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (56, 124, 7, 'Nationality', 'Master_Report', 11, 1, 1, 1, 1)")
            ' Row sno 57 has id 0 and header_id 0, with NULL header and NULL period flags, unlike
            ' every other row.
            mylist_SQL.Add(" insert into [Report_Master] ([sno], [id], [header_id], [report_name], [header], [caller_id], [daily], [weekly], [monthly], [yearly]) VALUES (57, 0, 0, 'Report Type', NULL, 0, NULL, NULL, NULL, NULL)")


            ' Add the leavegroup_master_rules rules in "leavegroup_master_rules" for leave deduction
            mylist_SQL.Add("insert into leavegroup_master_rules(rule_id,applied,leave_group,applicable_date,leave_id,rule_name) values(1,	0,	1,cdate(cstr(year(date())) +'-01-01' ),0,'If Person is continous late, Deduct Leave')")
            ' Both rules belong to leave_group 1, the group id used in leavegroup_master, and
            ' start with leave_id 0 and applied 0. applicable_date works out to 1 January of the
            ' current year. cstr(year(date())) gives the four-digit year with no leading space,
            ' '-01-01' is appended, and cdate turns that text into a date.
            mylist_SQL.Add("insert into leavegroup_master_rules(rule_id,applied,leave_group,applicable_date,leave_id,rule_name) values(2,	0,	1,cdate(cstr(year(date())) +'-01-01' ),0,'If Person is late in a month, Deduct Leave')")


            ' Add the field in "tbl_TemplateField_Master" for template creation
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Employee Name','ALL')")
            ' These inserts give no id, and the same fieldname appears under several tagtypes;
            ' 'Date From', for example, is under Punch, ATT_DTL, ATT_SUMMARY and MEMO. Only
            ' fieldname together with tagtype tells rows apart. The fieldname text is the same
            ' text written inside <<...>> in tbl_TemplateConfig, such as <<Employee Name>>, <<Card
            ' No.>> and <<Punch Time>>, so a rename has to be made in both places.
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Employee Code','ALL')")
            ' 'Card No.' keeps its trailing dot, and the <<Card No.>> token in the Email rows of
            ' tbl_TemplateConfig carries the same dot, so the two texts match exactly.
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Card No.','ALL')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Father Name','ALL')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Branch','ALL')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Department','ALL')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Designation','ALL')")
            ' The ALL tagtype holds 12 fieldnames, from 'Employee Name' to 'Mobile No'. These
            ' inserts set only fieldname and tagtype, so every other column takes its table
            ' default.
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Email ID','ALL')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Birth Date','ALL')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Joining Date','ALL')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Address','ALL')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Mobile No','ALL')")

            'For Punch Variable
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Punch Month','Punch')")
            ' The Punch tagtype has five fields. 'Punch Time' is the one used as <<Punch Time>> in
            ' the Real Time Punch rows 13 and 14 of tbl_TemplateConfig.
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Date From','Punch')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Date To','Punch')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Punch Time','Punch')")
            ' 'Remarks' appears only under Punch in this list.
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Remarks','Punch')")

            'for Attendance Detail
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Attendance Month','ATT_DTL')")
            ' ATT_DTL has 17 fields. Seven of them (Attendance Month, Shift, Shift Start, Shift
            ' End, In Time, Out Time and Late Arrival Minute) appear as <<...>> tokens in the
            ' Email rows of tbl_TemplateConfig. With the three ALL fields Employee Name, Card No.
            ' and Employee Code, that gives 3 + 7 = 10 tokens per Email row.
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Date From','ATT_DTL')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Date To','ATT_DTL')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Shift','ATT_DTL')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Shift Start','ATT_DTL')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Shift End','ATT_DTL')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('In Time','ATT_DTL')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Out Time','ATT_DTL')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Shift Hrs','ATT_DTL')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Work Hrs','ATT_DTL')")
            ' The four minute fields for early and late arrival and departure sit together here.
            ' Of these, only Late Arrival Minute and Early Departure Minute also appear under
            ' MEMO.
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Early Arrival Minute','ATT_DTL')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Late Arrival Minute','ATT_DTL')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Early Departure Minute','ATT_DTL')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Late Departure Minute','ATT_DTL')")
            ' 'OT Hrs' and 'Break Minute' appear only under ATT_DTL; no other tagtype in this list
            ' repeats them.
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('OT Hrs','ATT_DTL')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Break Minute','ATT_DTL')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Work Status','ATT_DTL')")

            ' Attendance Summary
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Attendance Month','ATT_SUMMARY')")
            ' ATT_SUMMARY has 11 fields: the month and date range, seven totals, and Work Hrs.
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Date From','ATT_SUMMARY')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Date To','ATT_SUMMARY')")
            ' The seven Total fields, from Total Present to Total Attendance, also appear under
            ' SALARY in the same order.
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Total Present','ATT_SUMMARY')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Total On Duty','ATT_SUMMARY')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Total Holiday','ATT_SUMMARY')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Total Weekly Off','ATT_SUMMARY')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Total Leave','ATT_SUMMARY')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Total Absent','ATT_SUMMARY')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Total Attendance','ATT_SUMMARY')")
            ' 'Work Hrs' appears under ATT_DTL, ATT_SUMMARY and SALARY, three rows with the same
            ' fieldname.
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Work Hrs','ATT_SUMMARY')")

            'for Leave Report
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Leave Month','LEAVE')")
            ' LEAVE has 11 fields. 'Total Leave' is also under ATT_SUMMARY and SALARY, so the same
            ' fieldname is stored under three tagtypes.
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Leave From','LEAVE')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Leave To','LEAVE')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Leave Type','LEAVE')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Total Leave','LEAVE')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Opening Leave','LEAVE')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Total Taken','LEAVE')")
            ' 'Balance Leave', 'Opening Leave' and 'Total Taken' appear only under LEAVE.
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Balance Leave','LEAVE')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Leave Approver','LEAVE')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Leave Reason','LEAVE')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Approver Remarks','LEAVE')")

            ' for Salary 
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Salary Month','SALARY')")
            ' SALARY has 16 fields: four pay fields, the seven totals, Work Hrs, two bank fields
            ' and two company fields.
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Total Earning','SALARY')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Total Deduction','SALARY')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Net Paid','SALARY')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Total Present','SALARY')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Total On Duty','SALARY')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Total Holiday','SALARY')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Total Weekly Off','SALARY')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Total Leave','SALARY')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Total Absent','SALARY')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Total Attendance','SALARY')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Work Hrs','SALARY')")
            ' 'Bank Name' and 'Bank A/C No' appear only under SALARY.
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Bank Name','SALARY')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Bank A/C No','SALARY')")
            ' 'Company Name' and 'Company Address' appear only under SALARY in this list.
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Company Name','SALARY')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Company Address','SALARY')")

            ' for Memo 
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Date From','MEMO')")
            ' MEMO has four fields. The Template_Master bodies write their placeholders as <From
            ' Date>, <To Date>, <early_dep_minute> and <shift_late_minute>, which are not the same
            ' text as 'Date From', 'Date To', 'Early Departure Minute' and 'Late Arrival Minute'
            ' here. A rename on one side does not carry over to the other.
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Date To','MEMO')")
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Early Departure Minute','MEMO')")
            ' Across all tagtypes these inserts add 12 + 5 + 17 + 11 + 11 + 16 + 4 = 76 rows.
            mylist_SQL.Add("Insert into tbl_TemplateField_Master (fieldname,tagtype) values ('Late Arrival Minute','MEMO')")

            ' This is the last statement in the list. Popup_Config gets its single row with
            ' applied 1 and value_data 0.
            mylist_SQL.Add("INSERT into Popup_Config(id,disp_pos,applied,msg_name,value_data) VALUES (1,1,1,'Show License Registration Process',0)")


            ' The connection comes from the global G_ConString. The type argument is always the
            ' literal "ACCESS", matching the Access-only functions used throughout the statements,
            ' such as Date(), cdate(), str() and chr().
            lb_Flg = Insert_Multiple_Tran(G_ConString, mylist_SQL, "ACCESS")

            ' Only a False return reaches this warning. The text does not say which statement
            ' failed, and execution reaches the end of the method either way.
            If lb_Flg = False Then
                ' MessageBox.Show blocks until OK is clicked, and its DialogResult is not kept.
                ' This box carries a title and the Warning icon, while the Catch below uses MsgBox
                ' with only the exception message.
                MessageBox.Show("Default Data Creation Failed...", "Default Data Not Created", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If


        Catch ex As Exception
            ' Every exception lands here, whether raised while building the list or by
            ' Insert_Multiple_Tran. Only its message is shown; nothing is rethrown, and the caller
            ' gets no sign that creation failed.
            MsgBox(ex.Message)
        End Try

    End Sub

End Module
