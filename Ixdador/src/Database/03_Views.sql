-- View_Employees: one row per employee with the display columns MySP_EmployeeInfoList reads.
CREATE VIEW View_Employees AS
SELECT isnull(a.employee_code,'') AS [Employee Code],
    isnull(a.employee_fname,'') + ' ' + isnull(a.employee_lname,'') AS [Employee Name],
    isnull(a.father_fname,'') + ' ' + isnull(a.father_lname,'') AS [Father Name],
    isnull(b.name,'') AS [Branch], isnull(c.name,'') AS [Department], isnull(d.name,'') AS [Designation], isnull(f.name,'') AS [Category],
    convert(varchar(10),a.birth_date,103) AS [Birth Date], convert(varchar(10),a.join_date,103) AS [Joining Date],
    isnull(a.gender,'') AS [EMP Gender], isnull(a.employment_type,'') AS [Employment Type], isnull(e.name,'') AS [Grade],
    isnull(a.card_no,'') AS [Card No], isnull(a.monther_fname,'') + ' ' + isnull(a.monther_lname,'') AS [Mother Name],
    isnull(a.res_address1,'') + ' ' + isnull(a.res_address2,'') AS [Residencial Address],
    isnull(a.per_address1,'') + ' ' + isnull(a.per_address2,'') AS [Permanent Address],
    isnull(a.res_phone_no,'') AS [Phone No], isnull(a.res_mobile_no,'') AS [Mobile No], isnull(a.email,'') AS [Email ID],
    isnull(a.extension_no,'') AS [Extension No], isnull(a.marital_status,'') AS [Marital Status], isnull(g.name,'') AS [Blood Group],
    isnull(a.machine_no,'') AS [Machine No], isnull(a.bank_account,'') AS [Bank A/C No], isnull(a.bank_name,'') AS [Bank Name],
    isnull(a.bank_branch_name,'') AS [Branch Name], isnull(a.code_ifsc,'') AS [IFSC Code], isnull(a.Emergency_No,'') AS [Emergency No],
    isnull(a.spouse_fname,'') + ' ' + isnull(a.spouse_Lname,'') AS [Spouse Name], isnull(h.name,'') AS [Shift Name], a.employee_id
FROM employees a
    LEFT OUTER JOIN branch_master b ON a.branch_id = b.id
    LEFT OUTER JOIN emp_common_master c ON a.department_id = c.id AND c.tag_type = 'DEPARTMENT'
    LEFT OUTER JOIN emp_common_master d ON a.designation_id = d.id AND d.tag_type = 'DESIGNATION'
    LEFT OUTER JOIN emp_common_master e ON a.grade_id = e.id AND e.tag_type = 'GRADE'
    LEFT OUTER JOIN (SELECT DISTINCT id, name FROM category_master_tra) f ON a.category_id = f.id
    LEFT OUTER JOIN emp_common_master g ON a.bloodgroup = g.id AND g.tag_type = 'BLOODGROUP'
    LEFT OUTER JOIN shift_master h ON a.shift_id = h.id
GO
