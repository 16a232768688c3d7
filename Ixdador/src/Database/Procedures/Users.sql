-- Procedures of users, roles and rights.

-- Allowed Master: the masters of one kind (@Tag_type COMPANY, BRANCH, DEPARTMENT, DESIGNATION or CATEGORY)
-- with chk 1 where user_app_permission lets user @userid see them, 0 for the rest.
CREATE PROCEDURE spp_FillPermissionOnEditMode @userid int, @Tag_type varchar(50)
AS
BEGIN
    IF @Tag_type = 'COMPANY'
        SELECT CASE WHEN EXISTS (SELECT 1 FROM user_app_permission b WHERE b.userid = @userid AND b.master_tag = @Tag_type AND b.master_id = a.id) THEN 1 ELSE 0 END AS chk,
            a.id, ltrim(rtrim(isnull(a.school_nm, ''))) AS name FROM school_master a ORDER BY name
    ELSE IF @Tag_type = 'BRANCH'
        SELECT CASE WHEN EXISTS (SELECT 1 FROM user_app_permission b WHERE b.userid = @userid AND b.master_tag = @Tag_type AND b.master_id = a.id) THEN 1 ELSE 0 END AS chk,
            a.id, ltrim(rtrim(a.name)) AS name FROM branch_master a ORDER BY name
    ELSE IF @Tag_type = 'CATEGORY'
        SELECT DISTINCT CASE WHEN EXISTS (SELECT 1 FROM user_app_permission b WHERE b.userid = @userid AND b.master_tag = @Tag_type AND b.master_id = a.id) THEN 1 ELSE 0 END AS chk,
            a.id, ltrim(rtrim(a.name)) AS name FROM category_master_tra a ORDER BY name
    ELSE
        SELECT CASE WHEN EXISTS (SELECT 1 FROM user_app_permission b WHERE b.userid = @userid AND b.master_tag = @Tag_type AND b.master_id = a.id) THEN 1 ELSE 0 END AS chk,
            a.id, ltrim(rtrim(a.name)) AS name FROM emp_common_master a WHERE a.tag_type = @Tag_type ORDER BY name
END
GO
