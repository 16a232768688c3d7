' Builds the text of a SQL Server stored procedure named SP_Imports and sends it to the database,
' so the procedure is created here rather than run. When the procedure is later executed, it reads
' rows staged in tmpImport, adds new company, location, department, designation and grade names to
' their master tables, and writes the matching ids back onto the staged rows. It then moves rows
' whose card number or employee code clashes with existing employees, students or other staged
' rows into #DupEmp. The remaining rows go into employees, tmpImport is dropped, and empty
' employee columns are filled with defaults. The procedure's final result set lists the rejected
' rows.
Imports System.Data.Odbc
Imports Oracle.DataAccess.Client
Imports BCLEFM
Imports System.Net.Mail
Imports System.IO.Ports

Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports Microsoft.VisualBasic.PowerPacks


Partial Module ModMain

    ''' <summary>
    ''' Each call only sends a CREATE PROCEDURE statement. Calling it again while SP_Imports already
    ''' exists makes the CREATE fail, and the inner handler reports that error.
    ''' </summary>
    Public Sub Stored_pocedure()
        Try
            Dim Qry As String = ""
            ' The whole body is concatenated into one string and sent as a single batch. CREATE
            ' PROCEDURE must be the only statement in its batch, which is why nothing is appended
            ' before or after the procedure text.
            Qry = Qry & "CREATE PROCEDURE SP_Imports AS " & _
                      " BEGIN "
            ' Dropping any leftover #CompMst first lets the procedure run again in the same
            ' session without the SELECT INTO failing on an existing temp table.
            Qry = Qry & " IF OBJECT_ID('tempdb..#CompMst') IS NOT NULL DROP TABLE #CompMst;"
            ' Line feeds and carriage returns are stripped before trimming, so "North\r\n" and "
            ' North" collapse to the same distinct name. The UPDATE below repeats this exact
            ' cleaning so the names still match.
            Qry = Qry & " select distinct ltrim(rtrim((REPLACE(REPLACE(comp_nm,CHAR(10),''),CHAR(13),'')))) Comp_Nm into #CompMst from tmpImport where Comp_Nm IS NOT NULL;"
            ' New ids continue from the current maximum in name order. With max id 7 and new names
            ' B and A, A gets 8 and B gets 9. A substring from position 0 with length 100 keeps at
            ' most the first 99 characters. Names equal to '0' or already in school_master are
            ' skipped, so a rerun adds nothing twice.
            Qry = Qry & " insert into school_master(id,code,school_nm,addressL1,addressL2,phone_no,email_id,school_tag) select (select isnull(max(id),0) from school_master) + ROW_NUMBER() OVER(ORDER BY Comp_Nm) AS ID,'Import', LTRIM(RTRIM(substring(Comp_Nm,0,100))),'','','','','YES' from #CompMst WHERE substring(Comp_Nm,0,100) <> '0' and LTRIM(RTRIM(substring(Comp_Nm,0,100))) NOT IN (select school_nm from school_master);"
            ' Removes every blank school name in the table, including rows that existed before the
            ' import.
            Qry = Qry & " delete school_master where len(school_nm) <= 0;"
            ' Matches staged rows to masters using the same cleaning and truncation as the insert.
            ' Rows whose name is null or '0' find no match and keep a null comp_id, which the
            ' defaults below later replace.
            Qry = Qry & " update tmpImport set comp_id=a.id from school_master a,tmpImport b where LTRIM(RTRIM(substring(ltrim(rtrim((REPLACE(REPLACE(b.comp_nm,CHAR(10),''),CHAR(13),'')))),0,100)))= a.school_nm;"

            Qry = Qry & " IF OBJECT_ID('tempdb..#Loc') IS NOT NULL DROP TABLE #Loc;"
            Qry = Qry & " select distinct ltrim(rtrim((REPLACE(REPLACE(Location,CHAR(10),''),CHAR(13),'')))) Location into #Loc from tmpImport where Location IS NOT NULL;"
            ' Follows the same pattern as the company block. Ids continue from branch_master's
            ' maximum in location-name order, and names are only compared after trimming and
            ' truncation.
            Qry = Qry & " insert into branch_master(id,[name]) select (select isnull(max(id),0) from branch_master) + ROW_NUMBER() OVER(ORDER BY [Location]) AS ID,LTRIM(RTRIM(substring(Location,0,100))) from #Loc WHERE LTRIM(RTRIM(substring(Location,0,100))) <> '0' and LTRIM(RTRIM(substring(Location,0,100))) NOT IN (select [name] from branch_master);"
            Qry = Qry & " delete branch_master where len(name) <= 0;"
            Qry = Qry & " update tmpImport set loc_id=a.id from branch_master a,tmpImport b where LTRIM(RTRIM(substring(ltrim(rtrim((REPLACE(REPLACE(b.location,CHAR(10),''),CHAR(13),'')))),0,100))) = a.name;"

            Qry = Qry & " IF OBJECT_ID('tempdb..#Dept') IS NOT NULL DROP TABLE #Dept;"
            Qry = Qry & " select distinct ltrim(rtrim((REPLACE(REPLACE(Dept,CHAR(10),''),CHAR(13),'')))) Dept into #Dept from tmpImport where Dept IS NOT NULL;"
            ' Departments, designations and grades share emp_common_master and are told apart by
            ' tag_type. The id base only considers ids below 1000: with existing ids 5 and 1200,
            ' new departments start at 6. The existence check is scoped to the same tag, so a
            ' grade and a department may share a name.
            Qry = Qry & " insert into emp_common_master(id,[name],tag_type) select (select isnull(max(id),0) from emp_common_master where id<1000) + ROW_NUMBER() OVER(ORDER BY dept) AS ID,LTRIM(RTRIM(substring([dept],0,100))),'DEPARTMENT' from #Dept WHERE LTRIM(RTRIM(substring([dept],0,100))) <> '0' and LTRIM(RTRIM(substring([dept],0,100))) NOT IN (select [name] from emp_common_master where tag_type='DEPARTMENT');"
            Qry = Qry & " delete emp_common_master where tag_type='DEPARTMENT' and len(name) <= 0;"
            ' The tag_type filter keeps a department name from picking up the id of a designation
            ' or grade spelled the same way.
            Qry = Qry & " update tmpImport set Dept_id=a.id from emp_common_master a,tmpImport b where LTRIM(RTRIM(substring(ltrim(rtrim((REPLACE(REPLACE(b.dept,CHAR(10),''),CHAR(13),'')))),0,100))) = a.name and tag_type='DEPARTMENT';"

            Qry = Qry & " IF OBJECT_ID('tempdb..#Desig') IS NOT NULL DROP TABLE #Desig;"
            Qry = Qry & " select distinct ltrim(rtrim((REPLACE(REPLACE(Desig,CHAR(10),''),CHAR(13),'')))) Desig into #Desig from tmpImport where Desig IS NOT NULL;"
            ' Uses the same below-1000 maximum as departments and runs after the department
            ' insert, so new designations are numbered after the departments just added.
            Qry = Qry & " insert into emp_common_master(id,[name],tag_type) select (select isnull(max(id),0) from emp_common_master where id<1000) + ROW_NUMBER() OVER(ORDER BY desig) AS ID,LTRIM(RTRIM(substring([desig],0,100))),'DESIGNATION' from #Desig WHERE LTRIM(RTRIM(substring([desig],0,100))) <> '0' and LTRIM(RTRIM(substring([desig],0,100))) NOT IN (select [name] from emp_common_master where tag_type='DESIGNATION');"
            Qry = Qry & " delete emp_common_master where tag_type='DESIGNATION' and len(name) <= 0;"
            Qry = Qry & " update tmpImport set Desig_id=a.id from emp_common_master a,tmpImport b where LTRIM(RTRIM(substring(ltrim(rtrim((REPLACE(REPLACE(b.desig,CHAR(10),''),CHAR(13),'')))),0,100))) = a.name and tag_type='DESIGNATION';"

            Qry = Qry & " IF OBJECT_ID('tempdb..#Grade') IS NOT NULL DROP TABLE #Grade;"
            Qry = Qry & " select distinct ltrim(rtrim((REPLACE(REPLACE(Grade,CHAR(10),''),CHAR(13),'')))) Grade into #Grade from tmpImport where Grade IS NOT NULL;"
            ' Grades follow designations in the same way, continuing from whatever maximum below
            ' 1000 the two previous inserts left.
            Qry = Qry & " insert into emp_common_master(id,[name],tag_type) select (select isnull(max(id),0) from emp_common_master where id<1000) + ROW_NUMBER() OVER(ORDER BY Grade) AS ID,LTRIM(RTRIM(substring([Grade],0,100))),'GRADE' from #Grade WHERE LTRIM(RTRIM(substring([Grade],0,100))) <> '0' and LTRIM(RTRIM(substring([Grade],0,100))) NOT IN (select [name] from emp_common_master where tag_type='GRADE');"
            Qry = Qry & " delete emp_common_master where tag_type='GRADE' and len(name) <= 0;"
            Qry = Qry & " update tmpImport set Grade_id=a.id from emp_common_master a,tmpImport b where LTRIM(RTRIM(substring(ltrim(rtrim((REPLACE(REPLACE(b.Grade,CHAR(10),''),CHAR(13),'')))),0,100))) = a.name and tag_type='GRADE';"

            Qry = Qry & " IF OBJECT_ID('tempdb..#DupEmp') IS NOT NULL DROP TABLE #DupEmp;"
            ' SELECT INTO creates #DupEmp with exactly tmpImport's columns, so it must come first.
            ' Every later INSERT ... SELECT * into #DupEmp relies on that shared layout.
            Qry = Qry & " select * into #DupEmp from tmpImport where card_No in (select card_no from employees);"

            ' Each check copies clashing rows into #DupEmp and then deletes them from tmpImport,
            ' so a row is moved at most once and later checks see only what remains. The order is:
            ' card numbers already used by employees, then employee codes, then student card
            ' numbers, then repeats inside the import itself.
            Qry = Qry & " delete from tmpImport where card_No in (select card_no from employees);"
            Qry = Qry & " insert into #DupEmp select * from tmpImport where Emp_Code in (select employee_code from employees);"
            Qry = Qry & " delete from tmpImport where Emp_Code in (select employee_code from employees);"

            Qry = Qry & " insert into #DupEmp select * from tmpImport where card_No in (select card_no from student_master);"
            Qry = Qry & " delete from tmpImport where card_No in (select card_no from student_master);"

            ' Every copy of a repeated code is rejected, not only the extras. If code E1 appears
            ' on two staged rows, both move to #DupEmp. COUNT ignores nulls, so rows with a null
            ' code never form a group here.
            Qry = Qry & " select Emp_Code into #DupCode from tmpImport group by Emp_Code having count(Emp_Code)>1;"
            Qry = Qry & " insert into #DupEmp select * from tmpImport where Emp_Code in (select Emp_Code from #DupCode);"
            Qry = Qry & " delete from tmpImport where Emp_Code in (select Emp_Code from #DupCode);"

            ' Runs after the code check, so a card number repeated only among rows already removed
            ' for code clashes is no longer counted.
            Qry = Qry & " select Card_No into #DupCard from tmpImport group by Card_No having count(Card_No)>1;"
            Qry = Qry & " insert into #DupEmp select * from tmpImport where Card_No in (select Card_No from #DupCard);"
            Qry = Qry & " delete from tmpImport where Card_No in (select Card_No from #DupCard);"

            ' Only rows that passed every check reach employees. Ids continue from the current
            ' maximum in first-name order. Loc_Id feeds branch_id and Dev_Code feeds machine_no.
            Qry = Qry & " insert into employees(employee_id,employee_code,employee_fname,employee_lname,gender,comp_id,branch_id,department_id,designation_id,grade_id,birth_date,join_date,confirm_date,card_no,employment_type,machine_no) select (select isnull(max(employee_id),0) from employees) + ROW_NUMBER() OVER(ORDER BY Fst_Nm) AS 'Emp_id',Emp_Code,Fst_Nm,Lst_Nm,Gender,Comp_Id,Loc_Id,Dept_Id,Desig_Id,Grade_Id,Birth_Dt,Join_Dt,Conf_Dt,Card_No,Emp_Type,Dev_Code from tmpImport;"
            ' Once dropped, tmpImport has to be created and loaded again before the procedure can
            ' run a second time. The duplicate report below reads only from #DupEmp.
            Qry = Qry & " drop table tmpImport;"

            ' From here on, each UPDATE touches every row of employees whose column is null or
            ' empty, not just the rows inserted above. Older records are filled in the same way.
            Qry = Qry & " UPDATE employees SET employee_lname = '' where employee_lname IS NULL or len(employee_lname) <= 0;"
            Qry = Qry & " UPDATE employees SET gender = 'Male' where gender IS NULL or len(gender) <= 0 or gender not in ('Male','Female');"
            ' Falls back to the highest company id. After the insert above, that is the most
            ' recently added company whenever any were added.
            Qry = Qry & " UPDATE employees SET comp_id = (select max(id) from school_master) where comp_id IS NULL or len(comp_id) <= 0;"

            Qry = Qry & " UPDATE employees SET branch_id = (select max(id) from branch_master) where branch_id IS NULL or len(branch_id) <= 0;"
            Qry = Qry & " UPDATE employees SET department_id = (select max(id) from emp_common_master where tag_type='DEPARTMENT') where department_id IS NULL or len(department_id) <= 0;"
            Qry = Qry & " UPDATE employees SET designation_id = (select max(id) from emp_common_master where tag_type='DESIGNATION') where designation_id IS NULL or len(designation_id) <= 0;"

            Qry = Qry & " UPDATE employees SET grade_id = (select max(id) from emp_common_master where tag_type='GRADE') where grade_id IS NULL or len(grade_id) <= 0;"
            Qry = Qry & " UPDATE employees SET category_id = (select max(id) from category_master_tra) where category_id IS NULL or len(category_id) <= 0;"
            ' The default date literal has the same day and month, so it reads as the same date
            ' whether the server expects day-first or month-first order.
            Qry = Qry & " UPDATE employees SET birth_date='01/01/1900' where birth_date IS NULL or len(birth_date) <= 0;"

            Qry = Qry & " UPDATE employees SET join_date='01/01/1900' where join_date IS NULL or len(join_date) <= 0;"
            Qry = Qry & " UPDATE employees SET confirm_date='01/01/1900' where confirm_date IS NULL or len(confirm_date) <= 0;"
            Qry = Qry & " UPDATE employees SET resig_date='01/01/1900' where resig_date IS NULL or len(resig_date) <= 0;"
            Qry = Qry & " UPDATE employees SET left_date='01/01/1900' where left_date IS NULL or len(left_date) <= 0;"
            Qry = Qry & " UPDATE employees SET retire_date='01/01/1900' where retire_date IS NULL or len(retire_date) <= 0;"
            Qry = Qry & " UPDATE employees SET birth_Place = '' where birth_Place IS NULL or len(birth_Place) <= 0;"
            ' Employees without a card number get their employee code as the card number. Login
            ' name and password further down are seeded from the code in the same way.
            Qry = Qry & " UPDATE employees SET card_no = employee_code where card_no IS NULL or len(card_no) <= 0;"
            Qry = Qry & " UPDATE employees SET EmployeeRFIDNumber = '' where EmployeeRFIDNumber IS NULL or len(EmployeeRFIDNumber) <= 0;"

            Qry = Qry & " UPDATE employees SET employment_type = 'Permanent' where employment_type IS NULL or len(employment_type) <= 0;"
            Qry = Qry & " UPDATE employees SET EmployeeDevicePassword = '' where EmployeeDevicePassword IS NULL or len(EmployeeDevicePassword) <= 0;"
            Qry = Qry & " UPDATE employees SET EmployeeDeviceGroup = '' where EmployeeDeviceGroup IS NULL or len(EmployeeDeviceGroup) <= 0;"
            Qry = Qry & " UPDATE employees SET father_fname = '' where father_fname IS NULL or len(father_fname) <= 0;"
            Qry = Qry & " UPDATE employees SET monther_fname = '' where monther_fname IS NULL or len(monther_fname) <= 0;"
            Qry = Qry & " UPDATE employees SET monther_lname = '' where monther_lname IS NULL or len(monther_lname) <= 0;"
            Qry = Qry & " UPDATE employees SET res_address1 = '' where res_address1 IS NULL or len(res_address1) <= 0;"

            Qry = Qry & " UPDATE employees SET res_address2 = '' where res_address2 IS NULL or len(res_address2) <= 0;"
            ' Country, state and city ids use -1 as their empty marker, while most other numeric
            ' columns below use 0.
            Qry = Qry & " UPDATE employees SET res_country_id = -1 where res_country_id IS NULL or len(res_country_id) <= 0;"
            Qry = Qry & " UPDATE employees SET res_state_id = -1 where res_state_id IS NULL or len(res_state_id) <= 0;"
            Qry = Qry & " UPDATE employees SET res_city_id = -1 where res_city_id IS NULL or len(res_city_id) <= 0;"
            Qry = Qry & " UPDATE employees SET res_pincode = '' where res_pincode IS NULL or len(res_pincode) <= 0;"
            Qry = Qry & " UPDATE employees SET per_address1 = '' where per_address1 IS NULL or len(per_address1) <= 0;"

            Qry = Qry & " UPDATE employees SET per_address2 = '' where per_address2 IS NULL or len(per_address2) <= 0;"
            Qry = Qry & " UPDATE employees SET per_country_id = -1 where per_country_id IS NULL or len(per_country_id) <= 0;"
            Qry = Qry & " UPDATE employees SET per_state_id = -1 where per_state_id IS NULL or len(per_state_id) <= 0;"
            Qry = Qry & " UPDATE employees SET per_city_id = -1 where per_city_id IS NULL or len(per_city_id) <= 0;"
            Qry = Qry & " UPDATE employees SET per_pincode = '' where per_pincode IS NULL or len(per_pincode) <= 0;"
            Qry = Qry & " UPDATE employees SET res_phone_no = '' where res_phone_no IS NULL or len(res_phone_no) <= 0;"

            Qry = Qry & " UPDATE employees SET res_mobile_no = '' where res_mobile_no IS NULL or len(res_mobile_no) <= 0;"
            Qry = Qry & " UPDATE employees SET email = '' where email IS NULL or len(email) <= 0;"
            ' Lookup-style columns default to the highest id under their tag in emp_common_master.
            ' If no row carries that tag, the subquery yields null and the column stays empty.
            Qry = Qry & " UPDATE employees SET bloodgroup = (select max(id) from emp_common_master where tag_type='BLOODGROUP') where bloodgroup IS NULL or len(bloodgroup) <= 0;"
            Qry = Qry & " UPDATE employees SET physical_status = '' where physical_status IS NULL or len(physical_status) <= 0;"
            Qry = Qry & " UPDATE employees SET extension_no = '' where extension_no IS NULL or len(extension_no) <= 0;"
            Qry = Qry & " UPDATE employees SET login_name=employee_code where login_name IS NULL or len(login_name) <= 0;"
            Qry = Qry & " UPDATE employees SET login_password=employee_code where login_password IS NULL or len(login_password) <= 0;"
            Qry = Qry & " UPDATE employees SET holiday_group = (select max(id) from holidaygroup_master) where holiday_group IS NULL or len(holiday_group) <= 0;"

            Qry = Qry & " UPDATE employees SET leave_group = (select max(id) from leavegroup_master) where leave_group IS NULL or len(leave_group) <= 0;"
            ' Picks the lowest shift group id. The shift_id update further down uses the same
            ' group, so the two columns agree.
            Qry = Qry & " UPDATE employees SET shift_groupid = (select min(grp_id) from grp_master_assign) where shift_groupid IS NULL or len(shift_groupid) <= 0;"
            Qry = Qry & " UPDATE employees SET paygroup_id = 0 where paygroup_id IS NULL or len(paygroup_id) <= 0;"
            Qry = Qry & " UPDATE employees SET ot_alwd = 'No' where ot_alwd IS NULL or len(ot_alwd) <= 0;"
            Qry = Qry & " UPDATE employees SET ot_grp_id = 0 where ot_grp_id IS NULL or len(ot_grp_id) <= 0;"
            Qry = Qry & " UPDATE employees SET bonus_alwd = '' where bonus_alwd IS NULL or len(bonus_alwd) <= 0;"

            Qry = Qry & " UPDATE employees SET bonus_grp_id = 0 where bonus_grp_id IS NULL or len(bonus_grp_id) <= 0;"
            Qry = Qry & " UPDATE employees SET marital_status = 'Unmarried' where marital_status IS NULL or len(marital_status) <= 0;"
            Qry = Qry & " UPDATE employees SET nationality = (select max(id) from emp_common_master where tag_type='NATIONALITY') where nationality IS NULL or len(nationality) <= 0;"
            Qry = Qry & " UPDATE employees SET religion = (select max(id) from emp_common_master where tag_type='RELIGION') where religion IS NULL or len(religion) <= 0;"
            Qry = Qry & " UPDATE employees SET Social_Status = (select max(id) from emp_common_master where tag_type='SOCIALSTATUS') where Social_Status IS NULL or len(Social_Status) <= 0;"
            ' Devices default to the highest Dev_Code listed in Device_info.
            Qry = Qry & " UPDATE employees SET machine_no = (select max(Dev_Code) from Device_info) where machine_no IS NULL or len(machine_no) <= 0;"

            Qry = Qry & " UPDATE employees SET bank_account = '' where bank_account IS NULL or len(bank_account) <= 0;"
            Qry = Qry & " UPDATE employees SET bank_name = '' where bank_name IS NULL or len(bank_name) <= 0;"
            Qry = Qry & " UPDATE employees SET bank_branch_name = '' where bank_branch_name IS NULL or len(bank_branch_name) <= 0;"
            Qry = Qry & " UPDATE employees SET code_ifsc = '' where code_ifsc IS NULL or len(code_ifsc) <= 0;"
            Qry = Qry & " UPDATE employees SET reason_resign = '' where reason_resign IS NULL or len(reason_resign) <= 0;"
            Qry = Qry & " UPDATE employees SET pf_alwd = '' where pf_alwd IS NULL or len(pf_alwd) <= 0;"
            Qry = Qry & " UPDATE employees SET pf_no = '' where pf_no IS NULL or len(pf_no) <= 0;"
            Qry = Qry & " UPDATE employees SET esi_alwd = '' where esi_alwd IS NULL or len(esi_alwd) <= 0;"

            Qry = Qry & " UPDATE employees SET esi_no = '' where esi_no IS NULL or len(esi_no) <= 0;"
            Qry = Qry & " UPDATE employees SET Marriage_Date = '01/01/1900' where Marriage_Date IS NULL or len(Marriage_Date) <= 0;"
            Qry = Qry & " UPDATE employees SET Emergency_No = '' where Emergency_No IS NULL or len(Emergency_No) <= 0;"
            Qry = Qry & " UPDATE employees SET spouse_fname = '' where spouse_fname IS NULL or len(spouse_fname) <= 0;"
            Qry = Qry & " UPDATE employees SET spouse_Lname = '' where spouse_Lname IS NULL or len(spouse_Lname) <= 0;"
            Qry = Qry & " UPDATE employees SET passport_no = '' where passport_no IS NULL or len(passport_no) <= 0;"
            Qry = Qry & " UPDATE employees SET passport_valid_dt = '01/01/1900' where passport_valid_dt IS NULL or len(passport_valid_dt) <= 0;"
            Qry = Qry & " UPDATE employees SET drive_licence_no = '' where drive_licence_no IS NULL or len(drive_licence_no) <= 0;"

            Qry = Qry & " UPDATE employees SET drive_licence_date = '01/01/1900' where drive_licence_date IS NULL or len(drive_licence_date) <= 0;"
            Qry = Qry & " UPDATE employees SET drive_badge_Number = '' where drive_badge_Number IS NULL or len(drive_badge_Number) <= 0;"
            Qry = Qry & " UPDATE employees SET drive_badge_exp_date = '01/01/1900' where drive_badge_exp_date IS NULL or len(drive_badge_exp_date) <= 0;"
            Qry = Qry & " UPDATE employees SET Election_card_number = '' where Election_card_number IS NULL or len(Election_card_number) <= 0;"
            Qry = Qry & " UPDATE employees SET Emp_Height_cms = 0 where Emp_Height_cms IS NULL or len(Emp_Height_cms) <= 0;"
            Qry = Qry & " UPDATE employees SET Emp_identy_mark = '' where Emp_identy_mark IS NULL or len(Emp_identy_mark) <= 0;"

            Qry = Qry & " UPDATE employees SET Emp_DoctorName = '' where Emp_DoctorName IS NULL or len(Emp_DoctorName) <= 0;"
            Qry = Qry & " UPDATE employees SET Emp_lwf_number = '' where Emp_lwf_number IS NULL or len(Emp_lwf_number) <= 0;"
            Qry = Qry & " UPDATE employees SET Total_child = 0 where Total_child IS NULL or len(Total_child) <= 0;"
            Qry = Qry & " UPDATE employees SET Total_child_studying = 0 where Total_child_studying IS NULL or len(Total_child_studying) <= 0;"
            Qry = Qry & " UPDATE employees SET dev_admin = 'USER' where dev_admin IS NULL or len(dev_admin) <= 0;"
            ' Takes the lowest master_id within the lowest grp_id, matching the group chosen for
            ' shift_groupid. For example, if group 2 is the lowest and holds masters 10 and 4,
            ' shift_id becomes 4.
            Qry = Qry & " UPDATE employees SET shift_id=(select min(master_id) from grp_master_assign where grp_id=(select min(grp_id) from grp_master_assign)) where shift_id IS NULL or len(shift_id) <= 0;"
            ' Incomplete records default to active (1), and the next lines add cash payment, no
            ' allowed location and no automatic shift.
            Qry = Qry & " UPDATE employees SET is_active = 1 where is_active IS NULL or len(is_active) <= 0"
            Qry = Qry & " UPDATE employees SET allowed_location = '' where allowed_location IS NULL or len(allowed_location) <= 0"
            Qry = Qry & " UPDATE employees SET mode_of_payment = 'Cash' where mode_of_payment IS NULL or len(mode_of_payment) <= 0"
            Qry = Qry & " UPDATE employees SET autoshift_alwd = 'No' where autoshift_alwd IS NULL or len(autoshift_alwd) <= 0"

            ' The procedure's only result set: the distinct rejected rows with their identifying
            ' fields, so the caller can show which staged records were skipped.
            Qry = Qry & " select distinct Comp_Nm,Emp_Code,Card_No,Dev_Code,Fst_Nm,Lst_Nm,Birth_Dt,Join_Dt,Emp_Type,Conf_Dt,Location,Dept,Desig,Grade,Gender from #DupEmp;"
            ' Closes the BEGIN opened at the start of the procedure body.
            Qry = Qry & " End"

            ' The connection string comes from m_Variable.G_ConString. The Using block disposes
            ' the object even when execution throws.
            Using DB As New BCLEFM.TORMENEXCreateDatabase(m_Variable.G_ConString, "SQL")
                Try
                    ' Executing this text only creates SP_Imports; the import itself happens when
                    ' that procedure is called later.
                    DB.ExecuteQry(Qry, "SQL")
                Catch ex As Exception
                    ' Database errors, such as SP_Imports already existing, are shown in a message
                    ' box and handled here, so the method returns normally either way.
                    MessageBox.Show(ex.Message.ToString)
                End Try
            End Using
        Catch ex As Exception
            ' Catches failures outside the database call, such as constructing the connection
            ' object, and passes them to ShowErrorMessage.
            ShowErrorMessage(ex)
        End Try
    End Sub

End Module
