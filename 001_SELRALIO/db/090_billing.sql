-- Billing per service date (Child_Billing) and the service-coordination bill time composed for it
-- (GotoSvcCoordTimeList/Maintenance), in MariaDB's SQL. Only the columns the forms show and write.
-- Combo lookups answer INT keys (the Billing*Lookup models' Integer keys); record keys are BIGINT.
-- The CPT codes, units, reasons and input methods are in 060_billing_codes.sql.

CREATE TABLE Billing_VisitType (
    VisitTypeID     INT NOT NULL PRIMARY KEY,
    VisitTypeDesc   VARCHAR(50) NULL
);
CREATE TABLE Billing_TransmitStatus (
    Id                  INT NOT NULL PRIMARY KEY,
    BillingStatusDesc   VARCHAR(50) NULL
);
CREATE TABLE Billing_PmtIssueStatus (
    Id                          INT NOT NULL PRIMARY KEY,
    BillingPmtIssueStatusDesc   VARCHAR(50) NULL
);

-- One billed session (service date) of a child's service. Tab "Billing Details" edits the billable and
-- payable status; tab "Remittance Info" only shows the remittance columns.
CREATE TABLE Activity (
    ActivityID                  BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    ChildID                     BIGINT NOT NULL,
    ServiceID                   BIGINT NOT NULL,
    DateSvc                     DATETIME NOT NULL,
    DateSvcStart                DATETIME NULL,
    DateSvcEnd                  DATETIME NULL,
    BillingSvcType              VARCHAR(10) NULL,
    BillingMethod               VARCHAR(10) NULL,
    BillingLocation             VARCHAR(10) NULL,
    ProcID1                     INT NULL,
    Unit1                       INT NULL,
    ProcID2                     INT NULL,
    Unit2                       INT NULL,
    ProcID3                     INT NULL,
    Unit3                       INT NULL,
    ProcID4                     INT NULL,
    Unit4                       INT NULL,
    UnitsBilled                 INT NULL,
    AmtBilled                   DECIMAL(19,2) NULL,
    PriorAuthNumber             VARCHAR(20) NULL,
    DateSubmitted               DATETIME NULL,
    Transmit                    INT NULL,
    DatePmtReceive              DATETIME NULL,
    AmtPmtReceive               DECIMAL(19,2) NULL,
    DateIn                      DATETIME NULL,
    VisitTypeID                 INT NULL,
    DateMakeupFor               DATETIME NULL,
    InputMethodCode             INT NULL,
    PmtIssue                    INT NULL,
    PmtIssueReasonID            INT NULL,
    AmtPmtIssue                 DECIMAL(19,2) NULL,
    DatePmtIssue                DATETIME NULL,
    PaymentID                   BIGINT NULL,
    DaysLate                    INT NULL,
    LateFee                     DECIMAL(19,2) NULL,
    LateFeeWaiver               TINYINT(1) NOT NULL DEFAULT 0,
    DateLateFeeApplied          DATETIME NULL,
    PenaltyFee                  DECIMAL(19,2) NULL,
    PenaltyFeeWaiver            TINYINT(1) NOT NULL DEFAULT 0,
    DatePenaltyFeeApplied       DATETIME NULL,
    InitialInput                VARCHAR(120) NULL,
    Verified                    TINYINT(1) NOT NULL DEFAULT 0,
    DateVerified                DATETIME NULL,
    VerifiedBy                  VARCHAR(50) NULL,
    Void4Internal               TINYINT(1) NOT NULL DEFAULT 0,
    VoidSubmitted               TINYINT(1) NOT NULL DEFAULT 0,
    DateVoidSubmitted           DATETIME NULL,
    SkipBillingValidation       TINYINT(1) NOT NULL DEFAULT 0,
    InitialTransmit             DATETIME NULL,
    DateTransmit                DATETIME NULL,
    NyeisInitialBillDate        DATETIME NULL,
    NyeisLastRebillDate         DATETIME NULL,
    NyeisInitialBillClaimNum    VARCHAR(50) NULL,
    NyeisLastRebillClaimNum     VARCHAR(50) NULL,
    OriginalPaidICN             VARCHAR(20) NULL,
    PaidByAuthNum               VARCHAR(50) NULL,
    PayerClaimControlNum        VARCHAR(250) NULL,
    DebitAmt                    DECIMAL(19,2) NULL,
    DebitDate                   DATETIME NULL,
    DebitByAuthNum              VARCHAR(50) NULL,
    DebitPayerClaimControlNum   VARCHAR(250) NULL,
    AdjGroupCode                VARCHAR(50) NULL,
    AdjReasonCode               VARCHAR(50) NULL,
    AdjProductionDate           DATETIME NULL,
    AdjPayerClaimControlNum     VARCHAR(250) NULL,
    KEY IX_Activity_Service (ServiceID)
);

-- Payments posted to a billed session; Payer is the number of its grid on tab "Payment Details"
-- (1 McGuinness Escrow, 2 Medicaid, 3 Insurance, 4 Nyeis, 5 Covansys).
CREATE TABLE Activity_Payment (
    ID          BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    ActivityID  BIGINT NOT NULL,
    Payer       INT NOT NULL,
    DatePosted  DATETIME NULL,
    AmtPaid     DECIMAL(19,2) NULL,
    CheckNum    VARCHAR(50) NULL,
    Note        VARCHAR(250) NULL,
    KEY IX_Activity_Payment (ActivityID)
);

-- Internal notes on a billed session (tab "Internal Notes"); the subject is a Child_NoteEvent.
CREATE TABLE Activity_Note (
    ID          BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    ActivityID  BIGINT NOT NULL,
    EventID     INT NULL,
    Note        TEXT NULL,
    UserName    VARCHAR(50) NULL,
    DateEntered DATETIME NULL,
    ChangedBy   VARCHAR(50) NULL,
    DateChanged DATETIME NULL,
    KEY IX_Activity_Note (ActivityID)
);

-- Sessions of a service that did not take place (tab "Missed Session", read only).
CREATE TABLE MissedSession (
    ID          BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    ServiceID   BIGINT NOT NULL,
    DateMissed  DATETIME NULL,
    Reason      VARCHAR(250) NULL,
    UserName    VARCHAR(50) NULL,
    KEY IX_MissedSession_Service (ServiceID)
);

-- Service-coordination time composed for a billed activity; SvcDuration in minutes.
CREATE TABLE GotoSvcCoordTime (
    Id              BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    ActivityID      BIGINT NOT NULL,
    BillNum         BIGINT NULL,
    NoteID          BIGINT NULL,
    DateSvc         DATETIME NULL,
    SvcTimeStart    DATETIME NULL,
    SvcTimeEnd      DATETIME NULL,
    SvcDuration     INT NULL,
    InternalNote    VARCHAR(150) NULL,
    DateCreated     DATETIME NULL,
    KEY IX_GotoSvcCoordTime_Activity (ActivityID)
);

INSERT INTO Billing_VisitType (VisitTypeID, VisitTypeDesc) VALUES
    (1, 'Regular'), (2, 'Make-up'), (3, 'Co-visit');
INSERT INTO Billing_TransmitStatus (Id, BillingStatusDesc) VALUES
    (1, 'Not Transmitted'), (2, 'Transmitted'), (3, 'Rejected'), (4, 'Paid'), (5, 'Denied');
INSERT INTO Billing_PmtIssueStatus (Id, BillingPmtIssueStatusDesc) VALUES
    (1, 'Pending'), (2, 'Issued'), (3, 'On Hold'), (4, 'Do Not Pay');
