-- A child's IFSPs and the services they authorize (Child_IFSPService), in MariaDB's SQL.
-- Combo lookups answer INT keys (the ChildDbLookup* models' Integer keys, so SelectedValue matches);
-- IFSP, Service, clinician and coordinator IDs are BIGINT (Long in the program).
-- The ICD-9/ICD-10 combos read Billing_DiagCode / Billing_DiagCode10 (060_billing_codes.sql).

CREATE TABLE IFSP_Type (
    IFSPTypeID      INT NOT NULL PRIMARY KEY,
    IFSPTypeDesc    VARCHAR(150) NULL
);

CREATE TABLE IFSP (
    IFSPID                  BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    ChildID                 BIGINT NOT NULL,
    IFSPType                INT NULL,
    SvcCoordID              BIGINT NULL,
    DateReceivedIFSP        DATETIME NULL,
    DateEffective           DATETIME NULL,
    DateEnd                 DATETIME NULL,
    DateDischarged          DATETIME NULL,
    ProgRpt3mDue            DATETIME NULL,
    ProgRpt6mDue            DATETIME NULL,
    ProgRpt9mDue            DATETIME NULL,
    ProgRpt12mDue           DATETIME NULL,
    M6DateApproved          DATETIME NULL,
    M6DateConsent           DATETIME NULL,
    M12DateApproved         DATETIME NULL,
    M12DateConsent          DATETIME NULL,
    DateReview              DATETIME NULL,
    ReviewCompleted         TINYINT(1) NOT NULL DEFAULT 0,
    BillingWaiver           TINYINT(1) NOT NULL DEFAULT 0,
    Pending                 TINYINT(1) NOT NULL DEFAULT 0,
    RenewalCompleted        TINYINT(1) NOT NULL DEFAULT 0,
    Fap                     TINYINT(1) NOT NULL DEFAULT 0,
    CPSEApproved            TINYINT(1) NOT NULL DEFAULT 0,
    OriginalEffectiveDate   DATETIME NULL,
    Note                    VARCHAR(255) NULL,
    EnteredBy               VARCHAR(50) NULL,
    DateEntered             DATETIME NULL,
    ChangedBy               VARCHAR(50) NULL,
    DateChanged             DATETIME NULL,
    KEY IX_IFSP_Child (ChildID)
);

-- The service type's first letter is read by the form: H/I = OT/PT, N = speech (SLP).
CREATE TABLE Service_Type (
    SvcTypeID   INT NOT NULL PRIMARY KEY,
    SvcName     VARCHAR(50) NULL
);
CREATE TABLE Service_Method (
    MethodID    INT NOT NULL PRIMARY KEY,
    MethodName  VARCHAR(255) NULL
);
CREATE TABLE Service_Location (
    LocationID      INT NOT NULL PRIMARY KEY,
    LocationName    VARCHAR(50) NULL
);
CREATE TABLE Service_Frequency (
    FrequencyID     INT NOT NULL PRIMARY KEY,
    FrequencyName   VARCHAR(50) NULL
);
CREATE TABLE Service_Status (
    StatusID    INT NOT NULL PRIMARY KEY,
    StatusDesc  VARCHAR(150) NULL
);
CREATE TABLE Service_RateChange (
    RateChangeID    INT NOT NULL PRIMARY KEY,
    RateChangeDesc  VARCHAR(150) NULL
);
CREATE TABLE Service_RateExtra (
    RateExtraID     INT NOT NULL PRIMARY KEY,
    RateExtraDesc   VARCHAR(150) NULL
);

-- ReferringID and ClinicianID are Clinician IDs; 1 is the "none" row. HoldPayment and Prescription
-- must never be NULL (the form reads them with CBool).
CREATE TABLE Service (
    ServiceID           BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    IFSPID              BIGINT NOT NULL,
    SvcName             VARCHAR(50) NULL,
    SvcTypeID           INT NULL,
    MethodID            INT NULL,
    LocationID          INT NULL,
    SvcBegin            DATETIME NULL,
    SvcEnd              DATETIME NULL,
    Days                INT NULL,
    Mins                INT NULL,
    Weeks               INT NULL,
    Units               INT NULL,
    UnitsUsed           INT NULL,
    BillingRate         DECIMAL(19,4) NULL,
    FrequencyID         INT NULL,
    Status              INT NULL,
    NyeisAuthNum        VARCHAR(45) NULL,
    AuthNum             VARCHAR(45) NULL,
    DiagID1             INT NULL,
    DiagID2             INT NULL,
    Diag10ID1           INT NULL,
    Diag10ID2           INT NULL,
    ReferringID         BIGINT NOT NULL DEFAULT 1,
    ReferringName       VARCHAR(100) NULL,
    ClinicianID         BIGINT NOT NULL DEFAULT 1,
    ClinicianName       VARCHAR(50) NULL,
    AssignmentBegin     DATETIME NULL,
    AssignmentEnd       DATETIME NULL,
    PayableRate         DECIMAL(19,4) NULL,
    RateChangeID        INT NULL,
    RateExtraID         INT NULL,
    HoldPayment         TINYINT(1) NOT NULL DEFAULT 0,
    Prescription        TINYINT(1) NOT NULL DEFAULT 0,
    PrescriptionStart   DATETIME NULL,
    PrescriptionEnd     DATETIME NULL,
    Note                VARCHAR(250) NULL,
    EnteredBy           VARCHAR(50) NULL,
    DateEntered         DATETIME NULL,
    ChangedBy           VARCHAR(50) NULL,
    DateChanged         DATETIME NULL,
    KEY IX_Service_IFSP (IFSPID)
);

-- Billing and payable rate of a session by service type, method, location and minutes
-- ("Get Bill Rate $", "Show Bill Rate $", "Get Pay Rate $").
CREATE TABLE Service_Rate (
    RateID          INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    SvcTypeID       INT NOT NULL,
    MethodID        INT NOT NULL,
    LocationID      INT NOT NULL,
    Mins            INT NOT NULL,
    BillingRate     DECIMAL(19,4) NULL,
    PayableRate     DECIMAL(19,4) NULL
);

-- Internal notes on a service; the subject is a Child_NoteEvent.
CREATE TABLE Service_Note (
    ID          BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    ServiceID   BIGINT NOT NULL,
    EventID     INT NULL,
    Note        TEXT NULL,
    UserName    VARCHAR(50) NULL,
    DateEntered DATETIME NULL,
    ChangedBy   VARCHAR(50) NULL,
    DateChanged DATETIME NULL,
    KEY IX_Service_Note_Service (ServiceID)
);

INSERT INTO IFSP_Type (IFSPTypeID, IFSPTypeDesc) VALUES
    (1, 'Initial'), (2, 'Six-Month Review'), (3, 'Annual'), (4, 'Amendment'), (5, 'Interim');
INSERT INTO Service_Type (SvcTypeID, SvcName) VALUES
    (1, 'A-Assistive Technology'), (2, 'B-Audiology'), (3, 'C-Family Training'), (4, 'D-Health Services'),
    (5, 'E-Medical Services'), (6, 'F-Nursing'), (7, 'G-Nutrition'), (8, 'H-Occupational Therapy'),
    (9, 'I-Physical Therapy'), (10, 'J-Psychological Services'), (11, 'K-Service Coordination'),
    (12, 'L-Social Work'), (13, 'M-Special Instruction'), (14, 'N-Speech Language Pathology'),
    (15, 'O-Vision Services'), (16, 'P-Transportation');
INSERT INTO Service_Method (MethodID, MethodName) VALUES
    (1, 'Individual'), (2, 'Group'), (3, 'Parent-Child Group'), (4, 'Family Support Group');
INSERT INTO Service_Location (LocationID, LocationName) VALUES
    (1, 'Home'), (2, 'Facility'), (3, 'Community'), (4, 'Day Care');
INSERT INTO Service_Frequency (FrequencyID, FrequencyName) VALUES
    (1, 'Per Week'), (2, 'Per Month'), (3, 'Per IFSP Period');
INSERT INTO Service_Status (StatusID, StatusDesc) VALUES
    (1, 'Active'), (2, 'Pending'), (3, 'On Hold'), (4, 'Discharged'), (5, 'Cancelled');
INSERT INTO Service_RateChange (RateChangeID, RateChangeDesc) VALUES
    (1, 'Standard Rate'), (2, 'Rate Change Approved');
INSERT INTO Service_RateExtra (RateExtraID, RateExtraDesc) VALUES
    (1, 'None'), (2, 'Bilingual'), (3, 'Hard-to-Serve Area');
INSERT INTO Service_Rate (SvcTypeID, MethodID, LocationID, Mins, BillingRate, PayableRate) VALUES
    (8, 1, 1, 30, 68.0000, 45.0000), (8, 1, 1, 60, 112.0000, 75.0000),
    (9, 1, 1, 30, 68.0000, 45.0000), (9, 1, 1, 60, 112.0000, 75.0000),
    (14, 1, 1, 30, 68.0000, 45.0000), (14, 1, 1, 60, 112.0000, 75.0000),
    (13, 1, 1, 60, 90.0000, 60.0000), (13, 1, 2, 60, 75.0000, 50.0000);

DELIMITER //
-- Adds the IFSP when p_IFSPID is 0, else updates it; answers the IFSP's ID.
CREATE PROCEDURE sp_EI_Combined_IFSP_Update(
    p_IFSPID BIGINT, p_ChildID BIGINT, p_IFSPType INT, p_SvcCoordID BIGINT,
    p_DateReceivedIFSP DATETIME, p_DateEffective DATETIME, p_DateEnd DATETIME, p_DateDischarged DATETIME,
    p_ProgRpt3mDue DATETIME, p_ProgRpt6mDue DATETIME, p_ProgRpt9mDue DATETIME, p_ProgRpt12mDue DATETIME,
    p_M6DateApproved DATETIME, p_M6DateConsent DATETIME, p_M12DateApproved DATETIME, p_M12DateConsent DATETIME,
    p_DateReview DATETIME, p_ReviewCompleted TINYINT, p_BillingWaiver TINYINT, p_Pending TINYINT,
    p_RenewalCompleted TINYINT, p_Fap TINYINT, p_CPSEApproved TINYINT,
    p_OriginalEffectiveDate DATETIME, p_Note VARCHAR(4000), p_UserName VARCHAR(50))
BEGIN
    DECLARE v_ID BIGINT DEFAULT p_IFSPID;
    IF p_IFSPID = 0 THEN
        INSERT INTO IFSP (ChildID, IFSPType, SvcCoordID, DateReceivedIFSP, DateEffective, DateEnd, DateDischarged,
            ProgRpt3mDue, ProgRpt6mDue, ProgRpt9mDue, ProgRpt12mDue, M6DateApproved, M6DateConsent,
            M12DateApproved, M12DateConsent, DateReview, ReviewCompleted, BillingWaiver, Pending,
            RenewalCompleted, Fap, CPSEApproved, OriginalEffectiveDate, Note, EnteredBy, DateEntered)
        VALUES (p_ChildID, p_IFSPType, p_SvcCoordID, p_DateReceivedIFSP, p_DateEffective, p_DateEnd, p_DateDischarged,
            p_ProgRpt3mDue, p_ProgRpt6mDue, p_ProgRpt9mDue, p_ProgRpt12mDue, p_M6DateApproved, p_M6DateConsent,
            p_M12DateApproved, p_M12DateConsent, p_DateReview, IFNULL(p_ReviewCompleted, 0), IFNULL(p_BillingWaiver, 0),
            IFNULL(p_Pending, 0), IFNULL(p_RenewalCompleted, 0), IFNULL(p_Fap, 0), IFNULL(p_CPSEApproved, 0),
            p_OriginalEffectiveDate, p_Note, p_UserName, NOW());
        SET v_ID = LAST_INSERT_ID();
    ELSE
        UPDATE IFSP SET ChildID = p_ChildID, IFSPType = p_IFSPType, SvcCoordID = p_SvcCoordID,
            DateReceivedIFSP = p_DateReceivedIFSP, DateEffective = p_DateEffective, DateEnd = p_DateEnd,
            DateDischarged = p_DateDischarged, ProgRpt3mDue = p_ProgRpt3mDue, ProgRpt6mDue = p_ProgRpt6mDue,
            ProgRpt9mDue = p_ProgRpt9mDue, ProgRpt12mDue = p_ProgRpt12mDue, M6DateApproved = p_M6DateApproved,
            M6DateConsent = p_M6DateConsent, M12DateApproved = p_M12DateApproved, M12DateConsent = p_M12DateConsent,
            DateReview = p_DateReview, ReviewCompleted = IFNULL(p_ReviewCompleted, 0),
            BillingWaiver = IFNULL(p_BillingWaiver, 0), Pending = IFNULL(p_Pending, 0),
            RenewalCompleted = IFNULL(p_RenewalCompleted, 0), Fap = IFNULL(p_Fap, 0),
            CPSEApproved = IFNULL(p_CPSEApproved, 0), OriginalEffectiveDate = p_OriginalEffectiveDate,
            Note = p_Note, ChangedBy = p_UserName, DateChanged = NOW()
        WHERE IFSPID = p_IFSPID;
        IF NOT EXISTS (SELECT 1 FROM IFSP WHERE IFSPID = p_IFSPID) THEN
            SET v_ID = 0;
        END IF;
    END IF;
    SELECT v_ID AS IFSPID;
END //
DELIMITER ;
