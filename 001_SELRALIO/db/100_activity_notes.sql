-- Service-coordination activity notes, their contact-code and status lookups, the note-to-billing
-- history (ChildSvcCoordActivityNoteList and its dialogs, ActivityNote2BillHistoryList), in MariaDB's
-- SQL. Lookup keys INT (the models' Integer keys), note and bill keys BIGINT, flags TINYINT(1).
-- Needs Child (020_child.sql), IFSP and Service (030_ifsp_service.sql).

CREATE TABLE ActivityNote4SC_ContactCode (
    ContactCodeID   INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    ContactCode     VARCHAR(50) NULL
);

CREATE TABLE ActivityNote4SC_Status (
    StatusID    INT NOT NULL PRIMARY KEY,
    StatusDesc  VARCHAR(50) NULL
);

-- Soft delete: Deleted, DateDeleted, DeletedBy. EnteredBy is the user who entered the note.
CREATE TABLE ActivityNote4SC (
    ID                  BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    ServiceID           BIGINT NOT NULL,
    ChildID             BIGINT NOT NULL,
    ClinicianID         BIGINT NOT NULL,
    DateSvc             DATETIME NOT NULL,
    SvcTimeStart        DATETIME NULL,
    SvcTimeStartCaption VARCHAR(50) NULL,
    SvcTimeEnd          DATETIME NULL,
    SvcTimeEndCaption   VARCHAR(50) NULL,
    SvcDuration         INT NULL,
    NonBillable         TINYINT(1) NOT NULL DEFAULT 0,
    ContactCodeID       INT NULL,
    ContactCode         VARCHAR(50) NULL,
    SvcNote             LONGTEXT NOT NULL,
    DateIn              DATETIME NULL,
    StatusID            INT NULL,
    Billed              TINYINT(1) NOT NULL DEFAULT 0,
    DateBilled          DATETIME NULL,
    BillNum             BIGINT NULL,
    EnteredBy           VARCHAR(50) NULL,
    Deleted             TINYINT(1) NOT NULL DEFAULT 0,
    DateDeleted         DATETIME NULL,
    DeletedBy           VARCHAR(50) NULL,
    KEY IX_ActivityNote4SC_Service (ServiceID),
    KEY IX_ActivityNote4SC_Child (ChildID)
);

-- One row per bill of a service's activity notes (BillStatus, TotalMinutes, TotalUnits ...).
CREATE TABLE ActivityNote2Bill (
    BillNum         BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    ChildID         BIGINT NULL,
    LastName        VARCHAR(50) NULL,
    FirstName       VARCHAR(50) NULL,
    IFSPID          BIGINT NULL,
    ServiceID       BIGINT NULL,
    SvcName         VARCHAR(100) NULL,
    ClinicianID     BIGINT NULL,
    SCID            VARCHAR(50) NULL,
    SCName          VARCHAR(100) NULL,
    DateSvc         DATETIME NULL,
    TotalMinutes    INT NULL,
    TotalUnits      INT NULL,
    BillStatus      INT NULL,
    DateBilled      DATETIME NULL,
    BillingID       BIGINT NULL,
    SessionID       VARCHAR(50) NULL,
    DateCreated     DATETIME NULL,
    BillDesc        VARCHAR(150) NULL,
    ErrorID         INT NULL,
    ErrorDesc       VARCHAR(150) NULL,
    Comment         VARCHAR(150) NULL,
    Deleted         TINYINT(1) NOT NULL DEFAULT 0,
    KEY IX_ActivityNote2Bill_Child (ChildID),
    KEY IX_ActivityNote2Bill_Service (ServiceID)
);

INSERT INTO ActivityNote4SC_ContactCode (ContactCode) VALUES
    ('Face-to-Face'), ('Home Visit'), ('Phone'), ('E-mail'), ('Fax'), ('Letter'), ('Collateral');
INSERT INTO ActivityNote4SC_Status (StatusID, StatusDesc) VALUES
    (1, 'Entered'), (2, 'Billed'), (3, 'Billing Error');

DELIMITER //
-- The units of a service: allowed = Service.Units, history = units used before the notes
-- (Service.UnitsUsed), used = history + the units of the service's bills, available = allowed - used.
-- It replaces the shorter one of 030_ifsp_service.sql, which counts no bills.
DROP PROCEDURE IF EXISTS sp_EI_Display_Service_UnitSummary //
CREATE PROCEDURE sp_EI_Display_Service_UnitSummary(IN p_ServiceID BIGINT)
BEGIN
    SELECT CAST(IFNULL(s.Units, 0) AS SIGNED) AS UnitsAllowed,
           CAST(IFNULL(s.UnitsUsed, 0) + IFNULL(b.Units, 0) AS SIGNED) AS ActualUsed,
           CAST(IFNULL(s.Units, 0) - IFNULL(s.UnitsUsed, 0) - IFNULL(b.Units, 0) AS SIGNED) AS UnitsAvailable,
           CAST(IFNULL(s.UnitsUsed, 0) AS SIGNED) AS HistoryUnits
    FROM Service s
    LEFT JOIN (SELECT SUM(TotalUnits) AS Units FROM ActivityNote2Bill
               WHERE ServiceID = p_ServiceID AND Deleted = 0) b ON 1 = 1
    WHERE s.ServiceID = p_ServiceID;
END //

-- Adds a note to a service and answers its ID. The child is the service's IFSP's; the clinician is
-- the user's Clinician row, else the service's clinician. The times come as short-time text
-- ("2:30 PM" or "14:30", "" for none): the text is kept as the caption, the time on DateSvc's day.
CREATE PROCEDURE sp_SC_Note_Insert(
    p_ServiceID BIGINT, p_DateSvc DATETIME, p_SvcTimeStart VARCHAR(50), p_SvcTimeEnd VARCHAR(50),
    p_SvcDuration INT, p_NonBillable TINYINT, p_ContactCodeID INT, p_ContactCode VARCHAR(50),
    p_SvcNote LONGTEXT, p_UserName VARCHAR(50))
BEGIN
    DECLARE v_Start TIME DEFAULT NULL;
    DECLARE v_End TIME DEFAULT NULL;
    DECLARE v_ChildID BIGINT DEFAULT NULL;
    DECLARE v_ClinicianID BIGINT DEFAULT NULL;
    IF TRIM(IFNULL(p_SvcTimeStart, '')) <> '' THEN
        SET v_Start = IF(p_SvcTimeStart LIKE '%M', STR_TO_DATE(p_SvcTimeStart, '%l:%i %p'), STR_TO_DATE(p_SvcTimeStart, '%H:%i'));
    END IF;
    IF TRIM(IFNULL(p_SvcTimeEnd, '')) <> '' THEN
        SET v_End = IF(p_SvcTimeEnd LIKE '%M', STR_TO_DATE(p_SvcTimeEnd, '%l:%i %p'), STR_TO_DATE(p_SvcTimeEnd, '%H:%i'));
    END IF;
    SELECT i.ChildID, COALESCE((SELECT MIN(c.ClinicianID) FROM Clinician c WHERE c.UserName = p_UserName), s.ClinicianID)
        INTO v_ChildID, v_ClinicianID
        FROM Service s INNER JOIN IFSP i ON i.IFSPID = s.IFSPID WHERE s.ServiceID = p_ServiceID;
    INSERT INTO ActivityNote4SC (ServiceID, ChildID, ClinicianID, DateSvc, SvcTimeStart, SvcTimeStartCaption,
        SvcTimeEnd, SvcTimeEndCaption, SvcDuration, NonBillable, ContactCodeID, ContactCode, SvcNote,
        DateIn, Billed, EnteredBy, Deleted)
    VALUES (p_ServiceID, v_ChildID, v_ClinicianID, p_DateSvc, TIMESTAMP(DATE(p_DateSvc), v_Start),
        NULLIF(p_SvcTimeStart, ''), TIMESTAMP(DATE(p_DateSvc), v_End), NULLIF(p_SvcTimeEnd, ''), p_SvcDuration,
        IFNULL(p_NonBillable, 0), p_ContactCodeID, p_ContactCode, p_SvcNote, NOW(), 0, p_UserName, 0);
    SELECT CAST(LAST_INSERT_ID() AS SIGNED) AS ID;
END //
DELIMITER ;
