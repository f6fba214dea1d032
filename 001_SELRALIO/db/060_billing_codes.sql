-- Billing code tables: CPT codes, proc units, payment-issue reasons, ICD-9 and ICD-10 codes, input
-- methods, OPRA provider disciplines. Keys are INT (read with GetInt32); flags TINYINT(1) (bit).
-- Row 1 of Billing_DiagCode10 is the reserved "none" row (DiagID > 1 skips it).

CREATE TABLE Billing_ProcCode (
    ProcID      INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    ProcCode    VARCHAR(20) NOT NULL,
    ProcDesc    VARCHAR(300) NULL,
    Slp         TINYINT(1) NOT NULL DEFAULT 0,
    Pt          TINYINT(1) NOT NULL DEFAULT 0,
    Ot          TINYINT(1) NOT NULL DEFAULT 0,
    Si          TINYINT(1) NOT NULL DEFAULT 0,
    Sw          TINYINT(1) NOT NULL DEFAULT 0,
    Ft          TINYINT(1) NOT NULL DEFAULT 0,
    Note        VARCHAR(250) NULL
);

CREATE TABLE Billing_ProcUnit (
    UnitID      INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    Units       INT NULL
);

CREATE TABLE Billing_PmtIssueReason (
    ReasonID    INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    ReasonDesc  VARCHAR(100) NULL
);

CREATE TABLE Billing_DiagCode10 (
    DiagID      INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    DiagCode    VARCHAR(20) NOT NULL,
    DiagDesc    VARCHAR(300) NULL,
    Note        VARCHAR(300) NULL,
    Inactive    TINYINT(1) NOT NULL DEFAULT 0
);

CREATE TABLE Billing_DiagCode (
    DiagID       INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    DiagCode     VARCHAR(20) NOT NULL,
    DiagDesc     VARCHAR(300) NULL,
    DiagCode10ID INT NOT NULL DEFAULT 1,
    Note         VARCHAR(300) NULL,
    Inactive     TINYINT(1) NOT NULL DEFAULT 0
);

CREATE TABLE Billing_InputMethod (
    Id                     INT NOT NULL PRIMARY KEY,
    BillingInputMethodDesc VARCHAR(50) NULL
);

CREATE TABLE OpraProviderDiscipline (
    DisciplineID   INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    DisciplineDesc VARCHAR(60) NOT NULL,
    PositionID     INT NULL
);

INSERT INTO Billing_DiagCode10 (DiagID, DiagCode, DiagDesc) VALUES (1, 'None', 'None');
