' Seeds a fresh Oracle schema with the default rows an attendance and payroll setup starts from:
' one company, one device, one branch, one shift with its break, one employee group with its
' rules, lookup lists, letter and notification templates, switches and a mail setting. The single
' routine builds the full text of a PL/SQL stored procedure named Insert_Default_Data in one
' string. It sends that text through one TORMENEXCreateDatabase instance to create or replace the
' procedure, then uses a second instance to run it by name. Many rows point at ids that other rows
' in the same text define, such as states at country row 39, leave groups at leave types 20 to 23
' and the shift group assignment at list row 25, so those ids must be changed together. A failure
' in either database step is shown in a message box and does not stop the routine.
Imports System.Drawing.Printing
Imports System.Timers
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Globalization.CultureInfo
Imports BCLEFM
Imports System.Reflection
Imports System.Security.Cryptography
Imports System.ServiceProcess
Imports System.Configuration
Imports System.Data.Common
Imports Ixdador.My.Resources
Partial Module ModMain

#Region "All Process - Common"
    ''' <summary>
    ''' strDbType is passed through to TORMENEXCreateDatabase and ExecuteQry. The text built here is
    ''' Oracle PL/SQL whatever value it holds.
    ''' </summary>
    Public Sub Default_Data_Creation_Oracle(Optional ByVal strDbType As String = "ORACLE")
        ' Catches failures outside the two inner Try blocks, for example a TORMENEXCreateDatabase
        ' constructor that throws. In that case the message is shown with MsgBox and the rest of
        ' the routine is skipped. If the first constructor fails, the procedure is neither created
        ' nor called.
        Try

            ' objDefault only creates or replaces the procedure, and objDefault1 only runs it.
            ' Each is disposed in its own Finally, so neither instance is used for more than one
            ' ExecuteQry call.
            Dim objDefault As TORMENEXCreateDatabase
            Dim objDefault1 As TORMENEXCreateDatabase
            ' Collects the whole procedure as one string. Each appended piece is a complete PL/SQL
            ' statement ending in a semicolon, because the body is compiled as a single block. A
            ' piece without its terminator would make the create step fail and leave nothing new
            ' to call.
            Dim strQry As String = ""
            Dim aTORMENEXTable As Collections.ArrayList
            aTORMENEXTable = New Collections.ArrayList
            ' Starts the procedure header and sets the savepoint starting_point before any insert.
            ' Because the text begins with create or replace, running it only stores the procedure
            ' in the schema; none of the inserts below execute until the procedure is called by
            ' name at the end of this routine. Running the routine a second time replaces the
            ' stored body rather than failing on an existing name.
            strQry = strQry & "create or replace procedure Insert_Default_Data as begin SAVEPOINT starting_point ; "
            ' Company id 1 is the row that the device row and the company_rules_tra rows below
            ' refer to through comp_id 1. The address, phone and email columns get a single space
            ' rather than being left out of the column list.
            strQry = strQry & "insert into company_detail(id,code,company_nm,user_id,addressl1,phone_no,email_id,comp_tag) values(1,'0001','Demo Company',1,' ',' ',' ','No') ;" ''Default Record for Log Insert purpose
            ' Today's date is written as dd/MM/yyyy, the mask TO_DATE reads it with, whatever the
            ' machine's culture. The date is fixed into the procedure text when the string is
            ' built. Every later call of the stored procedure therefore inserts that same day, not
            ' the day it is called. Comp_id 1 points at the
            ' company row inserted just above.
            strQry = strQry & "insert into Device_Info (Dev_Id,Dev_Code,Dev_Name,Dev_SortName,Dev_Location,Dev_Direction,Dev_ConType,Dev_Type,Dev_Ip,Dev_PortNum,Dev_BaudRate,Dev_Pwd,Dev_ComPort,Dev_LastLogDown,Dev_WorkingStat,Comp_id,Product,server_ip) values (1,1,'Attendance','Attendance',1,'IN/OUT','NETWORK','Standard','192.168.1.224',5005,0,0,0, TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY') ,'ONLINE',1,'S-B100','') ;" ''Default Record for Log Insert purpose
            ' emp_common_master holds several lookup lists in one table, told apart by tag_type,
            ' and the ids are set explicitly and are unique across all lists. Ids 1 to 3 give one
            ' default department, designation and grade.
            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (1,'Default Dept.','DEPARTMENT',' ');"
            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (2,'Default Desig.','DESIGNATION',' ');"
            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (3,'Default Grade','GRADE',' ') ; "
            ' Ids 4 to 7 form the RELIGION list. They all sit in the same id space as the other
            ' lists, so a new entry must take an id no other list in this table already uses.
            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (4,'Hindu','RELIGION',' ') ;"
            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (5,'Muslim','RELIGION',' ') ;"
            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (6,'Sikh','RELIGION',' ') ;"
            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (7,'Christian','RELIGION',' ') ;"
            ' Ids 8 to 10 form the NATIONALITY list, with the same blank remarks value as the
            ' other entries.
            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (8,'Indian','NATIONALITY',' ') ;"
            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (9,'American','NATIONALITY',' ') ;"
            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (10,'Chinese','NATIONALITY',' ') ;"
            ' Ids 11 to 14 form the SOCIALSTATUS list. The column list is the same four columns as
            ' the entries above, so disp_name is not set for any of them.
            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (11,'General','SOCIALSTATUS',' ') ;"
            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (12,'OBC','SOCIALSTATUS',' ') ;"
            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (13,'SC','SOCIALSTATUS',' ') ;"
            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (14,'ST','SOCIALSTATUS',' ') ;"
            ' Ids 15 to 17 start the BLOODGROUP list. A fourth blood group comes further down with
            ' id 24, so that list is not a run of consecutive ids.
            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (15,'O+','BLOODGROUP',' ') ;"
            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (16,'O-','BLOODGROUP',' ') ;"
            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (17,'AB+','BLOODGROUP',' ') ;"
            ' Ids 18 and 19 form the QUALIFICATION list and close the run of entries that name
            ' only id, name, tag_type and remarks.
            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (18,'BA','QUALIFICATION',' ') ;"
            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (19,'MA','QUALIFICATION',' ') ;"
            ' B+ joins the BLOODGROUP list with id 24, out of id order, because ids 20 to 23 are
            ' taken by the leave types below. Ids are given explicitly, so the order of these
            ' inserts does not decide the ids.
            strQry = strQry & "insert into emp_common_master (id,name,tag_type,remarks) values (24,'B+','BLOODGROUP',' ') ;"
            ' Id 25 is the single SHIFTGROUP entry and sets disp_name as well. The
            ' grp_master_assign row further down uses grp_id 25 to tie this group to shift 1, so
            ' the two ids must change together.
            strQry = strQry & "insert into emp_common_master (id,name,disp_name,tag_type,remarks) values (25,'Shift Grp','Shift Grp','SHIFTGROUP',' ') ;"
            ' Ids 20 to 23 are the LEAVETYPE entries, each with a short disp_name such as CL. The
            ' leavegroup_master rows below refer to them through leave_id 20 to 23, one row per
            ' leave type.
            strQry = strQry & "insert into emp_common_master (id,name,disp_name,tag_type,remarks) values (20,'Casual Leave','CL','LEAVETYPE',' ') ;"
            strQry = strQry & "insert into emp_common_master (id,name,disp_name,tag_type,remarks) values (21,'Earned Leave','EL','LEAVETYPE',' ') ;"
            strQry = strQry & "insert into emp_common_master (id,name,disp_name,tag_type,remarks) values (22,'Sick Leave','SL','LEAVETYPE',' ') ;"
            ' Other Leave keeps its full name as disp_name, unlike the three leave types above it,
            ' which use short codes.
            strQry = strQry & "insert into emp_common_master (id,name,disp_name,tag_type,remarks) values (23,'Other Leave','Other Leave','LEAVETYPE',' ') ;"

            ''Default Values for Attendance Status
            strQry = strQry & "insert into emp_common_master(id,name,disp_name,tag_type) values(1001,'Weekly off-I','WO-I','DAYSTATUS') ;"
            ' Day statuses use ids from 1001 upward, apart from the 1 to 25 block of the other
            ' lists. They insert only id, name, disp_name and tag_type and leave remarks out. Each
            ' disp_name is a short code such as WO-II for the second weekly off.
            strQry = strQry & "insert into emp_common_master(id,name,disp_name,tag_type) values(1002,'Weekly off-II','WO-II','DAYSTATUS') ;"
            strQry = strQry & "insert into emp_common_master(id,name,disp_name,tag_type) values(1003,'Holiday','H','DAYSTATUS') ;"
            ' Absent (A) and Present (P) follow the weekly offs and the holiday in the 1001 range.
            strQry = strQry & "insert into emp_common_master(id,name,disp_name,tag_type) values(1004,'Absent','A','DAYSTATUS') ;"
            strQry = strQry & "insert into emp_common_master(id,name,disp_name,tag_type) values(1005,'Present','P','DAYSTATUS') ;"
            strQry = strQry & "insert into emp_common_master(id,name,disp_name,tag_type) values(1006,'On Duty','OD','DAYSTATUS') ;"
            ' Not Applicable closes the day status list with id 1007 and code NA.
            strQry = strQry & "insert into emp_common_master(id,name,disp_name,tag_type) values(1007,'Not Applicable','NA','DAYSTATUS') ;"

            ''>>>>>>>> Default value insert default for leave type 
            strQry = strQry & "insert into leavegroup_master (id,leave_id,group_name,total_alwd,start_month,carry_forward_alwd,max_carry_forward,negative_alwd,remarks,leave_back_color,leave_fore_color,year_start_month) values (1,20,'Leave Grp',7, TO_DATE('01/01/" & Date.Now.Date.Year.ToString & "','DD/MM/YYYY'),'No',0,'No',' ','#FFFFFF','#000000',TO_DATE('01/01/1900','dd/mm/yyyy'));"
            ' Leave type 21 in the same group allows 15 days, with the same start date, flags and
            ' colours as the row above.
            strQry = strQry & "insert into leavegroup_master (id,leave_id,group_name,total_alwd,start_month,carry_forward_alwd,max_carry_forward,negative_alwd,remarks,leave_back_color,leave_fore_color,year_start_month) values (1,21,'Leave Grp',15,TO_DATE('01/01/" & Date.Now.Date.Year.ToString & "','DD/MM/YYYY'),'No',0,'No',' ','#FFFFFF','#000000',TO_DATE('01/01/1900','dd/mm/yyyy'));"
            ' Leave type 22 allows 7 days, the same number as leave type 20.
            strQry = strQry & "insert into leavegroup_master (id,leave_id,group_name,total_alwd,start_month,carry_forward_alwd,max_carry_forward,negative_alwd,remarks,leave_back_color,leave_fore_color,year_start_month) values (1,22,'Leave Grp',7,TO_DATE('01/01/" & Date.Now.Date.Year.ToString & "','DD/MM/YYYY'),'No',0,'No',' ','#FFFFFF','#000000',TO_DATE('01/01/1900','dd/mm/yyyy'));"
            ' Leave type 23 is put in the group with total_alwd 0. Across the four rows the group
            ' allows 7 + 15 + 7 + 0 = 29 days in total.
            strQry = strQry & "insert into leavegroup_master (id,leave_id,group_name,total_alwd,start_month,carry_forward_alwd,max_carry_forward,negative_alwd,remarks,leave_back_color,leave_fore_color,year_start_month) values (1,23,'Leave Grp',0,TO_DATE('01/01/" & Date.Now.Date.Year.ToString & "','DD/MM/YYYY'),'No',0,'No',' ','#FFFFFF','#000000',TO_DATE('01/01/1900','dd/mm/yyyy'));"
            ''>>>>>>>> Default value insert default COUNTRY STATE CITY
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (-1,'Select',-1,' ',' ', ' ',' ') ;"

            ' States use ids 1 to 36 with tag_type STATE and parent_id 39, the INDIA country row
            ' inserted after them. All of them sit in one procedure body, so the parent row exists
            ' before the procedure returns.
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (1,'ANDAMAN AND NICOBAR',39,'STATE',' ', ' ',' ') ;"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (2,'ANDHRA PRADESH',39,'STATE',' ', ' ',' ') ;"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (3,'ARUNACHAL PRADESH',39,'STATE',' ',' ',' ') ;"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (4,'ASSAM',39,'STATE',' ', ' ',' ') ;"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (5,'BIHAR',39,'STATE',' ', ' ',' ') ;"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (6,'CHANDIGARH',39,'STATE',' ', ' ',' ') ;"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (7,'DADRA & NAGAR HAVELI',39,'STATE',' ',' ',' ') ;"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (8,'DAMAN & DIU',39,'STATE',' ', ' ',' ') ;"
            ' DELHI has id 9. The three CITY rows below use parent_id 9, and the branch row uses
            ' it as state_id, so this id must stay in step with them.
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (9,'DELHI',39,'STATE',' ', ' ',' ') ;"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (10,'GOA',39,'STATE',' ', ' ',' ') ;"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (11,'GUJARAT',39,'STATE',' ', ' ',' ') ; "
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (12,'HARYANA',39,'STATE',' ', ' ',' ') ;"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (13,'HIMACHAL PRADESH',39,'STATE',' ',' ',' ') ;"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (14,'JAMMU & KASHMIR',39,'STATE',' ',' ',' ') ;"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (15,'KARNATAKA',39,'STATE',' ', ' ',' ') ;"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (16,'KERALA',39,'STATE',' ', ' ',' ') ;"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (17,'LAHSHWADEEP',39,'STATE',' ', ' ',' ') ;"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (18,'MADHYA PRADESH',39,'STATE',' ',' ',' ') ;"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (19,'MAHARASHTRA',39,'STATE',' ', ' ',' ') ;"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (20,'MANIPUR',39,'STATE',' ', ' ',' ') ;"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (21,'MEGHALAYA',39,'STATE',' ', ' ',' ') ;"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (22,'MIZORAM',39,'STATE',' ', ' ',' ') ;"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (23,'NAGALAND',39,'STATE',' ', ' ',' ') ;"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (24,'ORISSA',39,'STATE',' ', ' ',' ') ;"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (25,'PONDICHERRY',39,'STATE',' ', ' ',' ') ;"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (26,'PUNJAB',39,'STATE',' ', ' ',' ') ;"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (27,'RAJASTHAN',39,'STATE',' ', ' ',' ') ;"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (28,'SIKKIM',39,'STATE',' ', ' ',' ') ;"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (29,'TAMILNADU',39,'STATE',' ', ' ',' ') ;"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (30,'TRIPURA',39,'STATE',' ', ' ',' ') ;"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (31,'UTTER PRADESH',39,'STATE',' ', ' ',' ') ;"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (32,'WEST BENGAL',39,'STATE',' ', ' ',' ') ;"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (33,'CHHATISHGARH',39,'STATE',' ', ' ',' ') ;"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (34,'UTTARANCHAL',39,'STATE',' ', ' ',' ') ;"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (35,'JHARKHAND',39,'STATE',' ', ' ',' ') ;"
            ' OTHERS closes the state list at id 36. It has the same parent 39 and blank pin and
            ' STD columns as every other state row.
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (36,'OTHERS',39,'STATE',' ', ' ',' ') ;"

            ' Cities use tag_type CITY with parent_id 9 (DELHI) and, unlike states, fill pin_code
            ' and std_code. For example, HAUZ KHAS gets pin 110020 and STD code 011.
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (37,'HAUZ KHAS',9,'CITY',' ','110020','011') ;"
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (38,'AZADPUR',9,'CITY',' ','110033','011') ;"
            ' INDIA is the only COUNTRY row: id 39, parent_id 0, which marks the top of the tree,
            ' and +91 stored in std_code. Every state row points here through parent_id 39.
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (39,'INDIA',0,'COUNTRY',' ', ' ','+91') ;"
            ' Nehru Place gets id 40 with pin 110019. The branch row below uses city_id 40 and
            ' repeats the same pin code.
            strQry = strQry & "insert into country_state_city (id,name,parent_id,tag_type,remarks,pin_code,std_code) values (40,'Nehru Place',9,'CITY',' ','110019','011') ;"

            ' The single branch links the location tree by id: country 39 (INDIA), state 9 (DELHI)
            ' and city 40 (Nehru Place). Changing any of those ids in the rows above means
            ' changing them here too.
            strQry = strQry & "insert into branch_master (id,name,addressL1,addressL2,country_id,state_id,city_id,pin_code,branch_phoneno,branch_mobileno,branch_email,remarks) values (1,'Delhi',' ',' ',39,9,40,'110019',' ',' ',' ',' ') ;"

            ''-----insert default value for SHIFT_MASTER
            strQry = strQry & "insert into shift_master(id,name,disp_name,shift_start,shift_end,shift_minute,expected_minute,totalbreak_no,apply_month,shift_status) values(1,'General','General', TO_DATE('01/01/1900 10:00','dd/mm/yyyy hh24:mi'),TO_DATE('01/01/1900 18:30','dd/mm/yyyy hh24:mi'),510,510,1,TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),'D') ;"
            ' The shift inserted just above runs from 10:00 to 18:30, which is 8 h 30 min = 510
            ' minutes, so shift_minute and expected_minute are both 510, and totalbreak_no 1
            ' matches this single break row. The break runs from 13:00 to 13:30, giving
            ' total_minute 30. All clock times are stored on the date 01/01/1900 with an hh24:mi
            ' mask, so only the time of day carries meaning. applicable_month takes today's date,
            ' like the shift's apply_month.
            strQry = strQry & "insert into shiftbreak_dtl(shift_id,name,start_time,end_time,total_minute,applicable_month) values(1,'BRK-1',TO_DATE('01/01/1900 13:00','dd/mm/yyyy hh24:mi'),TO_DATE('01/01/1900 13:30','dd/mm/yyyy hh24:mi'),30,TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY')) ;"
            ' Assigns shift 1 (master_id) to shift group 25 (grp_id), the SHIFTGROUP entry in
            ' emp_common_master. Today's date becomes applicable_month.
            strQry = strQry & "insert into grp_master_assign(grp_id,master_id,tag_type,applicable_month) values(25,1,'SHIFTGROUPDTL',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY')) ;"


            ''Default Values for Category Master & Category Master Tra

            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (1,1,0,'Duplicate Check Minute', 0,'') ;"
            ' category_rules lists the attendance rules 1 to 28, with disp_pos equal to id. Every
            ' rule starts with applied 0 and time_value 0. The rule names are repeated word for
            ' word in the category_master rows below, so renaming a rule means changing both
            ' places.
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (2,2,0,'Consider Last IN Punch as Missed Punch', 0,'') ;"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (3,3,0,'Consider Weekly-Off as Absent, if Absent before and after Weekly-Off', 0,'') ;"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (4,4,0,'Minimum Working Period to Calculate OT (in Minute)', 0,'') ;"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (5,5,0,'Treat as Early Punch, Coming before In Time (in Minute)',0,'') ;"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (6,6,0,'Treat as Late Departure, after Out Time (in Minute)',0,'') ;"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (7,7,0,'Deduct Break Time from working Hours',0,'') ;"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (8,8,0,'Treat as Half Day, if work duration is less than (in Minute)',0,'') ;"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (9,9,0,'Treat as Absent, if work duration is less than (in Minute)',0,'') ;"
            ' Rules 10 and 11 are paired thresholds: a count of late days in a month that leads to
            ' a half day or to a full day being treated as lost.
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (10,10,0,'Treat as HalfDay, If Person is Late in a month more than (in Days)',0,'') ;"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (11,11,0,'Treat as FullDay, If Person is Late in a month more than (in Days)',0,'') ;"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (12,12,0,'Maximum Late Allowed (in Minute)',0,'') ;"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (13,13,0,'Maximum Early Departure Allowed (in Minute)',0,'') ;"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (14,14,0,'Eligible for Weekly-Off, Present(Days), in a Week',0,'') ;"
            ' Rules 15 and 16 are the deduction rules for arriving late or leaving early beyond
            ' the permitted time. They start with an empty deduct_value like every other rule.
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (15,15,0,'If Employee Comes Late beyond Permitted Time, Deduct',0,'') ;"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (16,16,0,'If Employee Departed Early beyond Permitted Time, Deduct',0,'') ;"
            ' Rules 17 and 18 are measured in hours according to their names, unlike most other
            ' rules, which are in minutes or days. The default group below turns both on with hour
            ' values.
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (17,17,0,'For Night Shift-Treat as In-Time,if Person comes prior to Shift Start-Time(in Hrs)',0,'') ;"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (18,18,0,'Treat as Out-Time,if Person goes after Shift Out-Time(in Hrs)',0,'') ;"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (19,19,0,'Punch not Required',0,'') ;"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (20,20,0,'Deduct Shift Break Time from working Hours (e.g. lunch break,tea break etc.)',0,'') ;"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (21,21,0,'Consider Holiday as Absent, if Absent before and after Holiday',0,'') ;"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (22,22,0,'Eligible for Holiday, Present(Days), in a Week',0,'') ;"
            ' Rules 23 and 24 mirror rules 10 and 11 but count continuous late days instead of
            ' late days in a month.
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (23,23,0,'Treat as HalfDay, If Person is Continuous Late more than (in days)',0,'') ;"
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (24,24,0,'Treat as FullDay, If Person is Continuous Late more than (in days)',0,'') ;"

            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (25,25,0,'Deduct Weekly-Off from Leave',0,'') ;" ''Newly added on 28-MAY-2009
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (26,26,0,'Deduct Holiday from Leave',0,'') ;" ''Newly added on 28-MAY-2009
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (27,27,0,'Treat as Over Time, if working on Weekly-Off/Holiday',0,'') ;" ''Newly added on 02-NOV-2009

            ' Rule 28 is the last entry in category_rules. Its name refers to auto shift, which is
            ' switched by rule 104 and exists only in category_master.
            strQry = strQry & "insert into category_rules (id,disp_pos,applied,name,time_value,deduct_value) values (28,28,0,'Maximum punches allowed in a Shift (if Autoshift applicable)',0,'') ;" ''Newly added on 28-JUN-2010

            ''Default Values for Category Master & Category Master Tra---> Category Master Values
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),1,1,0,'Duplicate Check Minute',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            ' category_master holds one row per rule for employee group id 1, Emp Group. Each row
            ' copies rule_id, disp_pos and rule_name from category_rules and sets Sunday as first
            ' weekly off and None as second, with att_start_date fixed at 01/01/1900.
            ' applicable_date comes from a separate Date.Now call on each line, so all rows get
            ' the same day unless the text is built across midnight.
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),2,2,0,'Consider Last IN Punch as Missed Punch',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),3,3,0,'Consider Weekly-Off as Absent, if Absent before and after Weekly-Off',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),4,4,0,'Minimum Working Period to Calculate OT (in Minute)',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),5,5,0,'Treat as Early Punch, Coming before In Time (in Minute)',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),6,6,0,'Treat as Late Departure, after Out Time (in Minute)',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),7,7,0,'Deduct Break Time from working Hours',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            ' Rules 8 and 9 give the group thresholds for half day and absent by work duration.
            ' Both start unapplied with time_value 0.
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),8,8,0,'Treat as Half Day, if work duration is less than (in Minute)',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),9,9,0,'Treat as Absent, if work duration is less than (in Minute)',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),10,10,0,'Treat as HalfDay, If Person is Late in a month more than (in Days)',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),11,11,0,'Treat as FullDay, If Person is Late in a month more than (in Days)',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),12,12,0,'Maximum Late Allowed (in Minute)',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),13,13,0,'Maximum Early Departure Allowed (in Minute)',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),14,14,0,'Eligible for Weekly-Off, Present(Days), in a Week',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),15,15,0,'If Employee Comes Late beyond Permitted Time, Deduct',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),16,16,0,'If Employee Departed Early beyond Permitted Time, Deduct',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            ' Rule 17 is one of the few rules applied by default (applied 1) with time_value 2,
            ' which by the rule's name is 2 hours before shift start for a night shift in-time.
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),17,17,1,'For Night Shift-Treat as In-Time,if Person comes prior to Shift Start-Time(in Hrs)',2,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            ' Rule 18 is also applied by default, with time_value 5, which by the rule's name is 5
            ' hours after shift end for an out-time.
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),18,18,1,'Treat as Out-Time,if Person goes after Shift Out-Time(in Hrs)',5,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),19,19,0,'Punch not Required',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),20,20,0,'Deduct Shift Break Time from working Hours (e.g. lunch break,tea break etc.)',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),21,21,0,'Consider Holiday as Absent, if Absent before and after Holiday',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),22,22,0,'Eligible for Holiday, Present(Days), in a Week',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),23,23,0,'Treat as HalfDay, If Person is Continuous Late more than (in days)',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),24,24,0,'Treat as FullDay, If Person is Continuous Late more than (in days)',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"

            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),25,25,0,'Deduct Weekly-Off from Leave',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );" ''Newly added on 28-MAY-2009
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),26,26,0,'Deduct Holiday from Leave',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );" ''Newly added on 28-MAY-2009
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),27,27,0,'Treat as Over Time, if working on Weekly-Off/Holiday',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );" ''Newly added on 02-NOV-2009

            ' Rule 28 closes the run of group rows copied from category_rules. The rows after it
            ' use ids that exist in category_master alone.
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),28,28,0,'Maximum punches allowed in a Shift (if Autoshift applicable)',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );" ''Newly added on 28-JUN-2010

            ''[Note - 101 to 106 rule available in category_master table, So here inserted in category_master table not in category rules table
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),101,101,0,'Out Time - Shift End Time',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            ' Rules 101 to 106 exist only in category_master, so the group carries 28 + 6 = 34
            ' rule rows in all. Rule 102 is the only one of these applied by default.
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),102,102,1,'Working Hours - Shift Hours',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),103,103,0,'Early Coming + Late Going',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            ' Rule 104 is the auto shift switch that rule 28's name depends on. Rules 105 and 106
            ' that follow give the early and late minute margins around shift start.
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),104,104,0,'Auto Shift Allowed ?',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),105,105,0,'Early minute allowed for shift start',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"
            strQry = strQry & "insert into category_master (id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) values (1,'Emp Group',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),106,106,0,'Late minute allowed for shift start',0,'','','Sunday','None',TO_DATE('01/01/1900','DD/MM/YYYY') );"


            ''Default Record Creation for Allwoance Master
            strQry = strQry & "insert into allowance_master (id,disp_pos,name,tag_type,calculation_base,calculation_style,on_heads,percentage_value,every_month,mode_of_payment,show_in_ctc,round_off,tds_applicable,pf_applicable,esic_applicable,taxable_applicable,bonus_applicable,gratuity_applicable) VALUES (1,1,'Basic','E','Month','Amount','',CAST(0.00 AS Decimal(10,2)),'No','Cash','No','','No','No','No','No','No','No');"
            ' allowance_master rows 1 to 5 carry tag_type E, rows 6 and 7 carry D. All seven are
            ' monthly and amount-based, with percentage_value 0.00, cash payment and every
            ' applicability flag set to No. id and disp_pos are equal, so the heads show in id
            ' order.
            strQry = strQry & "insert into allowance_master (id,disp_pos,name,tag_type,calculation_base,calculation_style,on_heads,percentage_value,every_month,mode_of_payment,show_in_ctc,round_off,tds_applicable,pf_applicable,esic_applicable,taxable_applicable,bonus_applicable,gratuity_applicable) VALUES (2,2,'Hra','E','Month','Amount','',CAST(0.00 AS Decimal(10,2)),'No','Cash','No','','No','No','No','No','No','No');"
            strQry = strQry & "insert into allowance_master (id,disp_pos,name,tag_type,calculation_base,calculation_style,on_heads,percentage_value,every_month,mode_of_payment,show_in_ctc,round_off,tds_applicable,pf_applicable,esic_applicable,taxable_applicable,bonus_applicable,gratuity_applicable) VALUES (3,3,'Conveyance','E','Month','Amount','',CAST(0.00 AS Decimal(10,2)),'No','Cash','No','','No','No','No','No','No','No');"
            strQry = strQry & "insert into allowance_master (id,disp_pos,name,tag_type,calculation_base,calculation_style,on_heads,percentage_value,every_month,mode_of_payment,show_in_ctc,round_off,tds_applicable,pf_applicable,esic_applicable,taxable_applicable,bonus_applicable,gratuity_applicable) VALUES (4,4,'Spl. Allow.','E','Month','Amount','',CAST(0.00 AS Decimal(10,2)),'No','Cash','No','','No','No','No','No','No','No');"
            strQry = strQry & "insert into allowance_master (id,disp_pos,name,tag_type,calculation_base,calculation_style,on_heads,percentage_value,every_month,mode_of_payment,show_in_ctc,round_off,tds_applicable,pf_applicable,esic_applicable,taxable_applicable,bonus_applicable,gratuity_applicable) VALUES (5,5,'Other Allow.','E','Month','Amount','',CAST(0.00 AS Decimal(10,2)),'No','Cash','No','','No','No','No','No','No','No');"
            ' Advance and Other are the two D rows and close the allowance list after the five E
            ' rows.
            strQry = strQry & "insert into allowance_master (id,disp_pos,name,tag_type,calculation_base,calculation_style,on_heads,percentage_value,every_month,mode_of_payment,show_in_ctc,round_off,tds_applicable,pf_applicable,esic_applicable,taxable_applicable,bonus_applicable,gratuity_applicable) VALUES (6,6,'Advance','D','Month','Amount','',CAST(0.00 AS Decimal(10,2)),'No','Cash','No','','No','No','No','No','No','No');"
            strQry = strQry & "insert into allowance_master (id,disp_pos,name,tag_type,calculation_base,calculation_style,on_heads,percentage_value,every_month,mode_of_payment,show_in_ctc,round_off,tds_applicable,pf_applicable,esic_applicable,taxable_applicable,bonus_applicable,gratuity_applicable) VALUES (7,7,'Other','D','Month','Amount','',CAST(0.00 AS Decimal(10,2)),'No','Cash','No','','No','No','No','No','No','No');"

            ''Default Values for company_Rules & Company_Rules_tra
            strQry = strQry & "insert into company_rules (id,disp_pos,name,value) values (1,1,'Display Company','');"
            ' company_rules defines three company-level rules with an empty value. Only rules 2
            ' and 3 get a company_rules_tra row below, so rule 1 has no per-company entry.
            strQry = strQry & "insert into company_rules (id,disp_pos,name,value) values (2,2,'Separate In-Out Machine','');"
            strQry = strQry & "insert into company_rules (id,disp_pos,name,value) values (3,3,'Same In-Out Machine','');"
            ' Gives company 1 its settings for rules 2 and 3, both unapplied with value No.
            ' comp_id 1 is the company row inserted at the start of the procedure.
            strQry = strQry & "insert into company_rules_tra (comp_id,rule_id,disp_pos,applied,value) values (1,2,2,0,'No');"
            strQry = strQry & "insert into company_rules_tra (comp_id,rule_id,disp_pos,applied,value) values (1,3,3,0,'No');"
            ''Default value for Template Master Start
            strQry = strQry & "insert into Template_Master (id,name,from_date,to_date,template_details,remarks) values (1,'Late Arrival Datewise',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),'This letter serves as an official verbal warning for excessive tardiness. I spoke with you about you arriving late to work and the impact it has on the department. At that time you assured me that you would take steps to ensure you would arrive to work on time. Yet my records show that you were late on the following dates.'||chr(10)||'Date : <From Date> Late Minute : <shift_late_minute> '||chr(10)||''||chr(10)||'Acknowledgment '||chr(10)||'Your signature below serves as confirmation that you reviewed this memo.'||chr(10)||''||chr(10)||'Date:             Supervisor            Employee '||chr(10)||''||chr(10)||'Thanks &'||'Regards','for late arrival employees');"
            ' Template_Master letters come in pairs for late arrival, early departure and absence.
            ' The Datewise letter uses only the <From Date> placeholder, while the Continuous
            ' letter uses both <From Date> and <To Date>. from_date and to_date are both set to
            ' today. Line breaks inside the letter are written as chr(10) joined with ||, because
            ' a plain line break cannot appear inside the one-line VB string.
            strQry = strQry & "insert into Template_Master (id,name,from_date,to_date,template_details,remarks) values (2,'Late Arrival Continuous',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),'This letter serves as an official verbal warning for excessive tardiness. I spoke with you about you arriving late to work and the impact it has on the department. At that time you assured me that you would take steps to ensure you would arrive to work on time. Yet my records show that you were late on the following dates.'||chr(10) ||'From Date: <From Date>     To Date : <To Date> '||chr(10) ||''||chr(10) ||'Acknowledgment '||chr(10) ||'Your signature below serves as confirmation that you reviewed this memo.'||chr(10) ||''||chr(10) ||'Date:             Supervisor            Employee '||chr(10) ||''||chr(10) ||'Thanks &'||'Regards','for late arrival employees');"
            ' The early departure letter uses the <early_dep_minute> placeholder where the late
            ' arrival Datewise letter uses <shift_late_minute>. Each placeholder stays in the
            ' stored text exactly as written.
            strQry = strQry & "insert into Template_Master (id,name,from_date,to_date,template_details,remarks) values (3,'Early Departure Datewise',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),'This letter serves as an official verbal warning for excessive tardiness. I spoke with you about you going early from work and the impact it has on the department. At that time you assured me that you would take steps to ensure you would Leave on time. Yet my records show that you were gone early on the following date.'||chr(10) ||'Date : <From Date>     Early Minutes: <early_dep_minute> '||chr(10) ||''||chr(10) ||'Acknowledgment '||chr(10) ||'Your signature below serves as confirmation that you reviewed this memo.'||chr(10) ||''||chr(10) ||'Date:             Supervisor            Employee '||chr(10) ||''||chr(10) ||'Thanks &'||'Regards','for early departure employees');"
            strQry = strQry & "insert into Template_Master (id,name,from_date,to_date,template_details,remarks) values (4,'Early Departure Continuous',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),'This letter serves as an official verbal warning for excessive tardiness. I spoke with you about you going early from work and the impact it has on the department. At that time you assured me that you would take steps to ensure you would Leave on time. Yet my records show that you were gone early on the following period.'||chr(10) ||'From Date : <From Date>     To Date : <To Date>  '||chr(10) ||''||chr(10) ||'Acknowledgment '||chr(10) ||'Your signature below serves as confirmation that you reviewed this memo.'||chr(10) ||''||chr(10) ||'Date:             Supervisor            Employee '||chr(10) ||''||chr(10) ||'Thanks &'||'Regards','for early departure employees');"
            ' The absence letters have no minute placeholder, only the date fields, and the
            ' Continuous form that follows uses the From Date and To Date pair.
            strQry = strQry & "insert into Template_Master (id,name,from_date,to_date,template_details,remarks) values (5,'Absenteeism Datewise',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),'This letter serves as an official verbal warning for absenteeism. I spoke with you about you being absent and the impact it has on the department. At that time you assured me that you would take steps to ensure you to be regular. Yet my records show that you were absent on the following date.'||chr(10) ||'Date : <From Date> '||chr(10) ||''||chr(10) ||'Acknowledgment '||chr(10) ||'Your signature below serves as confirmation that you reviewed this memo.'||chr(10) ||''||chr(10) ||'Date:             Supervisor            Employee '||chr(10) ||''||chr(10) ||'Thanks &'||'Regards','for absentees employees');"
            strQry = strQry & "insert into Template_Master (id,name,from_date,to_date,template_details,remarks) values (6,'Absentees Continuous',TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),TO_DATE('" & Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "','DD/MM/YYYY'),'This letter serves as an official verbal warning for absenteeism. I spoke with you about you being absent and the impact it has on the department. At that time you assured me that you would take steps to ensure you to be regular. Yet my records show that you were absent on the following period.'||chr(10) ||'From Date : <From Date>     To Date : <To Date> '||chr(10) ||''||chr(10) ||'Acknowledgment '||chr(10) ||'Your signature below serves as confirmation that you reviewed this memo.'||chr(10) ||''||chr(10) ||'Date:             Supervisor            Employee '||chr(10) ||''||chr(10) ||'Thanks &'||'Regards','for absentees employees');"
            ''Default value for Template Master Stop

            ''Default value for App Config Start
            strQry = strQry & "insert Into App_Config (id, disp_pos, applied, name, value) values(1,1,0,'Automatic Reporting System','No');"
            ' App_Config holds 14 switches, ids 1 to 14, with disp_pos equal to id. All start with
            ' applied 0 and value No, so none of the automatic reporting, SMS, email or download
            ' features start switched on.
            strQry = strQry & "insert Into App_Config (id, disp_pos, applied, name, value) values(2,2,0,'Automatic SMS on Real Time Attendance','No');"
            strQry = strQry & "insert Into App_Config (id, disp_pos, applied, name, value) values(3,3,0,'Automatic Email on Real Time Attendance','No');"
            strQry = strQry & "insert Into App_Config (id, disp_pos, applied, name, value) values(4,4,0,'Automatic SMS on Late Arrival','No');"
            strQry = strQry & "insert Into App_Config (id, disp_pos, applied, name, value) values(5,5,0,'Automatic SMS on Late Early Departure','No');"
            strQry = strQry & "insert Into App_Config (id, disp_pos, applied, name, value) values(6,6,0,'Automatic SMS on Absent','No');"
            strQry = strQry & "insert Into App_Config (id, disp_pos, applied, name, value) values(7,7,0,'Automatic SMS on Leave','No');"
            strQry = strQry & "insert Into App_Config (id, disp_pos, applied, name, value) values(8,8,0,'Automatic SMS on On Duty','No');"
            strQry = strQry & "insert Into App_Config (id, disp_pos, applied, name, value) values(9,9,0,'Automatic Email on Late Arrival','No');"
            strQry = strQry & "insert Into App_Config (id, disp_pos, applied, name, value) values(10,10,0,'Automatic Email on Late Early Departure','No');"
            strQry = strQry & "insert Into App_Config (id, disp_pos, applied, name, value) values(11,11,0,'Automatic Email on Absent','No');"
            strQry = strQry & "insert Into App_Config (id, disp_pos, applied, name, value) values(12,12,0,'Automatic Email on Leave','No');"
            strQry = strQry & "insert Into App_Config (id, disp_pos, applied, name, value) values (13,13,0,'Automatic Email On Duty','No');"

            ' Written with the table name in lower case. Oracle folds unquoted identifiers to
            ' upper case, so this row goes into the same table as the ones above.
            strQry = strQry & "insert into app_config (id, disp_pos, applied, name, value) values(14,14,0,'Automatic Download Device Data','No');"

            'Default value for App Config Stop

            '"Default value for Template Config Start "

            strQry = strQry & "INSERT INTO tbl_TemplateConfig(id,name,short_name,Process_name,Template_tag,Process_Tag,mailheader,remarks) VALUES(1,'Late Arrival','Late Arr.','Attendance Details','Late Arrival','Email','<<Employee Name>><<Card No.>><<Employee Code>><<Late Arrival Minute>><<Attendance Month>><<Shift>><<Shift Start>><<Shift End>><<In Time>><<Out Time>>','');"

            ' Rows 1 to 6 carry Process_Tag Email, and their mailheader lists the same full set of
            ' placeholders in double angle brackets. Template_tag is the event name, and the SMS
            ' rows further down reuse the same tags, such as Early Departure.
            strQry = strQry & "INSERT INTO tbl_TemplateConfig(id,name,short_name,Process_name,Template_tag,Process_Tag,mailheader,remarks) VALUES(2,'Early Departure','Early Dep','Attendance Details','Early Departure','Email','<<Employee Name>><<Card No.>><<Employee Code>><<Late Arrival Minute>><<Attendance Month>><<Shift>><<Shift Start>><<Shift End>><<In Time>><<Out Time>>','');"

            strQry = strQry & "INSERT INTO tbl_TemplateConfig(id,name,short_name,Process_name,Template_tag,Process_Tag,mailheader,remarks) VALUES(3,'Absent','abs','Attendance Details','Absent','Email','<<Employee Name>><<Card No.>><<Employee Code>><<Late Arrival Minute>><<Attendance Month>><<Shift>><<Shift Start>><<Shift End>><<In Time>><<Out Time>>','');"

            strQry = strQry & "INSERT INTO tbl_TemplateConfig(id,name,short_name,Process_name,Template_tag,Process_Tag,mailheader,remarks) VALUES(4,'Present','Prese','Attendance Details','Present','Email','<<Employee Name>><<Card No.>><<Employee Code>><<Late Arrival Minute>><<Attendance Month>><<Shift>><<Shift Start>><<Shift End>><<In Time>><<Out Time>>','');"

            strQry = strQry & "INSERT INTO tbl_TemplateConfig(id,name,short_name,Process_name,Template_tag,Process_Tag,mailheader,remarks) VALUES(5,'Onduty','OD','Attendance Details','OnDuty','Email','<<Employee Name>><<Card No.>><<Employee Code>><<Late Arrival Minute>><<Attendance Month>><<Shift>><<Shift Start>><<Shift End>><<In Time>><<Out Time>>','');"

            strQry = strQry & "INSERT INTO tbl_TemplateConfig(id,name,short_name,Process_name,Template_tag,Process_Tag,mailheader,remarks) VALUES(6,'Leave Notify','Leave','Attendance Details','Leave','Email','<<Employee Name>><<Card No.>><<Employee Code>><<Late Arrival Minute>><<Attendance Month>><<Shift>><<Shift Start>><<Shift End>><<In Time>><<Out Time>>','');"

            ' Rows 7 to 12 are the SMS versions of the same events, with a shorter mailheader
            ' holding only the employee name and code placeholders.
            strQry = strQry & "INSERT INTO tbl_TemplateConfig(id,name,short_name,process_name,Template_tag,Process_tag,mailheader,remarks) VALUES (7,'Absent','Absent','Attendance Details','Absent','SMS','<<Employee Name>><<Employee Code>>','');"

            strQry = strQry & "INSERT INTO tbl_TemplateConfig(id,name,short_name,process_name,Template_tag,Process_tag,mailheader,remarks) VALUES (8,'Onduty','Onduty','Attendance Details','OnDuty','SMS','<<Employee Name>><<Employee Code>>','');"

            strQry = strQry & "INSERT INTO tbl_TemplateConfig(id,name,short_name,process_name,Template_tag,Process_tag,mailheader,remarks) VALUES (9,'LateArrival','late','Attendance Details','Late Arrival','SMS','<<Employee Name>><<Employee Code>>','');"

            strQry = strQry & "INSERT INTO tbl_TemplateConfig(id,name,short_name,process_name,Template_tag,Process_tag,mailheader,remarks) VALUES (10,'Early departure','Earlydeparture','Attendance Details','Early Departure','SMS','<<Employee Name>><<Employee Code>>','');"

            strQry = strQry & "INSERT INTO tbl_TemplateConfig(id,name,short_name,process_name,Template_tag,Process_tag,mailheader,remarks) VALUES (11,'Leave Notification','Leave','Attendance Details','Leave','SMS','<<Employee Name>><<Employee Code>>','');"

            strQry = strQry & "INSERT INTO tbl_TemplateConfig(id,name,short_name,process_name,Template_tag,Process_tag,mailheader,remarks) VALUES (12,'Present','present','Attendance Details','Present','SMS','<<Employee Name>><<Employee Code>>','');"

            ' Rows 13 and 14 are the real-time punch messages, SMS and Email, and hold a full
            ' sentence with a <<Punch Time>> placeholder instead of a bare list of placeholders.
            strQry = strQry & "INSERT INTO tbl_TemplateConfig(id,name,short_name,process_name,Template_tag,Process_tag,mailheader,remarks) VALUES (13,'Real Time Punch','Real Time Punch','Real Time Punch','Real Time Punch','SMS','Dear Sir, <<Employee Name>> - <<Employee Code>> is present on time : <<Punch Time>> Company Name.','');"
            ' The Email variant of the real-time punch message uses the same name, short_name,
            ' process and tag values as row 13, so only id and Process_tag tell the two apart.
            strQry = strQry & "INSERT INTO tbl_TemplateConfig(id,name,short_name,process_name,Template_tag,Process_tag,mailheader,remarks) VALUES (14,'Real Time Punch','Real Time Punch','Real Time Punch','Real Time Punch','Email','Mr. <<Employee Name>> - <<Employee Code>> is reached at office on time : <<Punch Time>>  at Company Name.','');"

            ' Inserts the single mail setting row, an SMTP sender on port 25 marked as default
            ' with is_default Yes.
            strQry = strQry & "INSERT INTO EmailSetup (id,sender,mformat,host,username,password,fromAdress,smtp_server,smtp_port,is_default) values(1,'SMTP','H','','example@example.com','example','','example.com',25,'Yes');"

            '"Default value for Template Configuration Stop "

            ''Inserting into CTM from CM
            strQry = strQry & "COMMIT; insert into category_master_tra(id,name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date) select id, name,applicable_date,rule_id,disp_pos,applied,rule_name,time_value,deduct_value,remarks,first_weekly_off,second_weekly_off,att_start_date from category_master;"
            ' Closes the procedure body. Any error raised inside it is caught by WHEN OTHERS and
            ' raised again with code -20001 and the text of SQLERRM. That error surfaces as an
            ' exception in the second ExecuteQry call below and ends up in its message box.
            strQry = strQry & "COMMIT; EXCEPTION WHEN OTHERS THEN  RAISE_APPLICATION_ERROR(-20001,'An error occured: '||SQLERRM);  ROLLBACK TO starting_point;  RETURN; end;"

            ' Builds the first database object from the module-level G_ConString and the same
            ' strDbType the routine was given. This constructor sits outside the inner Try, so a
            ' failure here goes to the outer handler and skips the procedure call as well.
            objDefault = New TORMENEXCreateDatabase(G_ConString, strDbType)

            Try
                ' Sends the complete create or replace text, which stores the procedure in the
                ' schema without running its inserts.
                objDefault.ExecuteQry(strQry, strDbType)
            Catch ex As Exception
                ' A failure to create the procedure is only shown to the user. Execution then
                ' continues to the call step.
                MessageBox.Show(ex.Message.ToString)
            Finally
                ' Disposing here, in Finally, releases objDefault whether the create succeeded or
                ' not. That is why the call step needs a new instance.
                If Not objDefault Is Nothing Then objDefault.Dispose()
            End Try

            ''CALL PROCEDURE
            strQry = "Insert_Default_Data"
            ' A separate TORMENEXCreateDatabase is used for the call, since objDefault has already been
            ' disposed in the Finally above.
            objDefault1 = New TORMENEXCreateDatabase(G_ConString, strDbType)
            Try
                ' Passes only the procedure name as the query text, so that this call runs the
                ' procedure created above. The seed rows are inserted and committed by that call
                ' alone.
                objDefault1.ExecuteQry(strQry, strDbType)
            Catch ex As Exception
                ' Errors raised inside the procedure, including the -20001 error from its
                ' exception handler, are shown here with their message text.
                MessageBox.Show(ex.Message.ToString)
            Finally
                ' Releases the second database object in every case, so no connection object
                ' outlives this routine.
                If Not objDefault1 Is Nothing Then objDefault1.Dispose()
            End Try

        Catch ex As Exception
            ' Reached only for exceptions outside the two inner Try blocks, such as a failing
            ' constructor. Shown with MsgBox instead of MessageBox.Show, which both display the
            ' message text.
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region

End Module
