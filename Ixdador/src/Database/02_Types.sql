-- Table types of the table-valued parameters the program sends.
-- @ImportStudent of ImportStudent_Adv: the student import sheet of frm_ImportStudent, its 22 template
-- columns (the first is the school, college or institute name) and Failure_Reason, all text.
CREATE TYPE ImportStudentType AS TABLE (School_Name nvarchar(200), Session nvarchar(100), Class_Name nvarchar(100), Section nvarchar(100),
    Semester nvarchar(100), Admission_No nvarchar(50), Card_No nvarchar(50), Enroll_No nvarchar(50), First_Name nvarchar(100), Last_Name nvarchar(100),
    Branch nvarchar(100), Gender nvarchar(20), Birth_Date nvarchar(30), Admission_Date nvarchar(30), Father_Name nvarchar(100), Father_Mobile nvarchar(100),
    Father_Email nvarchar(100), Mother_Name nvarchar(100), Mother_Mobile nvarchar(100), Mother_Email nvarchar(100), Student_Aadhar_No nvarchar(99),
    Address nvarchar(500), Failure_Reason nvarchar(max))
GO
-- @Import_Employee of SP_Import_Employee: the employee import file of frmImportEmp, its 15 columns and
-- Failure_Reason, all text (dates as yyyyMMdd).
CREATE TYPE ImportEmployeeType AS TABLE (Company nvarchar(100), Employee_Code nvarchar(50), Card_No nvarchar(50), Machine_No nvarchar(50),
    First_Name nvarchar(100), Last_Name nvarchar(100), Birth_Date nvarchar(30), Join_Date nvarchar(30), Employment_Type nvarchar(50),
    Confirm_Date nvarchar(30), Branch nvarchar(100), Department nvarchar(100), Designation nvarchar(100), Grade nvarchar(100),
    Gender nvarchar(10), Failure_Reason nvarchar(max))
GO
