-- Supervision notes on a child (Child_SupervisionNote) and the child's first service-coordination
-- dates, in MariaDB's SQL. The child's PDF documents are files in the document folder, not rows.
-- sp_EI_Display_Child_InitialSvcCoord reads IFSP, Service and Service_Type (030_ifsp_service.sql).

-- Soft delete: DateDeleted and DeletedBy are set, and the grid shows only the notes not deleted.
CREATE TABLE ChildSupervisionNote (
    ID          BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    ChildID     BIGINT NOT NULL,
    Note        LONGTEXT NOT NULL,
    EnteredBy   VARCHAR(50) NULL,
    DateEntered DATETIME NULL,
    DateDeleted DATETIME NULL,
    DeletedBy   VARCHAR(50) NULL,
    KEY IX_ChildSupervisionNote_Child (ChildID)
);

DELIMITER //
-- Insert and update answer the note's ID (> 0 means saved; no row: not saved).
CREATE PROCEDURE sp_EI_Child_SupervisionNote_Insert(p_ChildID BIGINT, p_Note LONGTEXT, p_UserName VARCHAR(50))
BEGIN
    INSERT INTO ChildSupervisionNote (ChildID, Note, EnteredBy, DateEntered)
    VALUES (p_ChildID, p_Note, p_UserName, NOW());
    SELECT LAST_INSERT_ID() AS ID;
END //

CREATE PROCEDURE sp_EI_Child_SupervisionNote_Update(p_ID BIGINT, p_Note LONGTEXT)
BEGIN
    UPDATE ChildSupervisionNote SET Note = p_Note WHERE ID = p_ID AND DateDeleted IS NULL;
    SELECT ID FROM ChildSupervisionNote WHERE ID = p_ID AND DateDeleted IS NULL;
END //

CREATE PROCEDURE sp_EI_Child_SupervisionNote_Delete(p_ID BIGINT, p_UserName VARCHAR(50))
BEGIN
    UPDATE ChildSupervisionNote SET DateDeleted = NOW(), DeletedBy = p_UserName WHERE ID = p_ID AND DateDeleted IS NULL;
END //

-- "The First Initial Service Coordination": the child's first service-coordination service (its
-- type's name starts with K), its begin and end, and the 30th and 45th day from its begin.
CREATE PROCEDURE sp_EI_Display_Child_InitialSvcCoord(p_ChildID BIGINT)
BEGIN
    SELECT DATE_FORMAT(s.SvcBegin, '%m/%d/%Y') AS SvcBegin,
           DATE_FORMAT(s.SvcEnd, '%m/%d/%Y') AS SvcEnd,
           DATE_FORMAT(DATE_ADD(s.SvcBegin, INTERVAL 30 DAY), '%m/%d/%Y') AS Day30th,
           DATE_FORMAT(DATE_ADD(s.SvcBegin, INTERVAL 45 DAY), '%m/%d/%Y') AS Day45th
    FROM Service s
    INNER JOIN IFSP i ON i.IFSPID = s.IFSPID
    INNER JOIN Service_Type t ON t.SvcTypeID = s.SvcTypeID
    WHERE i.ChildID = p_ChildID AND t.SvcName LIKE 'K%'
    ORDER BY s.SvcBegin IS NULL, s.SvcBegin, s.ServiceID
    LIMIT 1;
END //
DELIMITER ;
