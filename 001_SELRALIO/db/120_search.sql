-- Finding a child (Child_SimpleSearch, Child_SelectionSearch/List, Child_AssignedList), in MariaDB's SQL.
-- Child, Region and Sex are in 020_child.sql; IFSP and Service in 030_ifsp_service.sql; SvcCoord in
-- 010_core.sql.

-- The child rows that the models Child_Selection and Child_Assigned read: the child with its sex and
-- region as text.
CREATE VIEW Child_View AS
SELECT c.ChildID, c.LastName, c.FirstName, c.MidName, c.NyeisID, c.Eiid, c.Dob, c.DateAgeOut,
       c.DateExtAgeOut, c.CPSEApproved, s.Sex, r.RegionName, c.ContactLN, c.ContactFN, c.ContactRelation,
       c.Add1, c.Add2, c.City, c.State, c.Zip, c.Phone1, c.Phone1Ext, c.Phone2, c.Phone2Ext, c.Email,
       c.MotherLN, c.MotherFN, c.FatherLN, c.FatherFN
FROM Child c
LEFT JOIN Sex s ON s.SexID = c.SexID
LEFT JOIN Region r ON r.RegionID = c.RegionID;

DELIMITER //
-- The keyword search: the trimmed keyword anywhere in the NYEIS ID, EI ID, last or first name, region,
-- city or zip code; a blank keyword lists every child.
CREATE PROCEDURE sp_EI_Search_Child(IN p_SearchString VARCHAR(100))
BEGIN
    DECLARE v_Like VARCHAR(102) DEFAULT CONCAT('%', IFNULL(p_SearchString, ''), '%');
    SELECT v.ChildID, v.LastName, v.FirstName, v.NyeisID, v.Eiid AS EIID, DATE_FORMAT(v.Dob, '%m/%d/%Y') AS Dob,
           v.RegionName AS Region, v.City, v.Zip
    FROM Child_View v
    WHERE v.NyeisID LIKE v_Like OR v.Eiid LIKE v_Like OR v.LastName LIKE v_Like OR v.FirstName LIKE v_Like
       OR v.RegionName LIKE v_Like OR v.City LIKE v_Like OR v.Zip LIKE v_Like
    ORDER BY v.LastName, v.FirstName;
END //

-- The services of a child's IFSPs, newest first, with the provider assigned to each.
CREATE PROCEDURE sp_EI_Search_ChildSvc(IN p_ChildID BIGINT)
BEGIN
    SELECT s.IFSPID, s.ServiceID, IFNULL(t.SvcName, s.SvcName) AS Service,
           IFNULL(CONCAT(cl.LastName, ', ', cl.FirstName), s.ClinicianName) AS Provider,
           DATE_FORMAT(s.SvcBegin, '%m/%d/%Y') AS SvcBegin, DATE_FORMAT(s.SvcEnd, '%m/%d/%Y') AS SvcEnd,
           st.StatusDesc AS Status
    FROM IFSP i
    JOIN Service s ON s.IFSPID = i.IFSPID
    LEFT JOIN Service_Type t ON t.SvcTypeID = s.SvcTypeID
    LEFT JOIN Clinician cl ON cl.ClinicianID = s.ClinicianID AND cl.ClinicianID > 1
    LEFT JOIN Service_Status st ON st.StatusID = s.Status
    WHERE i.ChildID = p_ChildID
    ORDER BY s.SvcBegin DESC, s.ServiceID DESC;
END //

-- The evaluation of a child as its record keeps it (Child_Contact: referred for evaluation, evaluated
-- outside, the date the evaluation was received and the evaluating agency); no row when there is none.
CREATE PROCEDURE sp_EI_Search_ChildEval(IN p_ChildID BIGINT)
BEGIN
    SELECT IF(c.EvaluatedOutside = 1, 'Outside', 'Referred') AS Evaluation,
           DATE_FORMAT(c.DateReferred, '%m/%d/%Y') AS DateReferred,
           DATE_FORMAT(c.EvalRecdDate, '%m/%d/%Y') AS DateReceived,
           a.AgencyName AS Agency
    FROM Child c
    LEFT JOIN ReferralAgency a ON a.AgencyID = c.EvalAgencyID
    WHERE c.ChildID = p_ChildID AND (c.Evaluation = 1 OR c.EvaluatedOutside = 1);
END //
DELIMITER ;
