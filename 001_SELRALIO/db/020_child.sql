-- The child, its lookups, the provider profile columns and training hours (Child_Contact,
-- ClinicianPopupDetails, sp_EI_Display_Child_Info). MariaDB SQL; types follow the readers
-- (lookup keys INT, record keys BIGINT, flags TINYINT(1) announced as bit).

CREATE TABLE Region (
    RegionID    INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    RegionName  VARCHAR(50) NULL
);

CREATE TABLE Sex (
    SexID       INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    Sex         VARCHAR(50) NULL
);

CREATE TABLE Language (
    LanguageID   INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    LanguageName VARCHAR(50) NULL
);

CREATE TABLE ReferralAgency (
    AgencyID    INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    AgencyName  VARCHAR(150) NULL
);

CREATE TABLE Child (
    ChildID          BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    LastName         VARCHAR(50) NULL,
    FirstName        VARCHAR(50) NULL,
    MidName          VARCHAR(50) NULL,
    Aka              VARCHAR(120) NULL,
    NyeisID          VARCHAR(20) NULL,
    Eiid             VARCHAR(20) NULL,
    Dob              DATETIME NULL,
    SexID            INT NULL,
    LanguageID       INT NULL,
    RegionID         INT NULL,
    DateAgeOut       DATETIME NULL,
    DateExtAgeOut    DATETIME NULL,
    CPSEApproved     TINYINT(1) NOT NULL DEFAULT 0,
    ContactLN        VARCHAR(50) NULL,
    ContactFN        VARCHAR(50) NULL,
    ContactRelation  VARCHAR(120) NULL,
    Add1             VARCHAR(150) NULL,
    Add2             VARCHAR(150) NULL,
    Apt              VARCHAR(10) NULL,
    City             VARCHAR(120) NULL,
    State            VARCHAR(20) NULL,
    Zip              VARCHAR(10) NULL,
    Phone1           VARCHAR(20) NULL,
    Phone1Ext        VARCHAR(50) NULL,
    Phone2           VARCHAR(20) NULL,
    Phone2Ext        VARCHAR(50) NULL,
    Email            VARCHAR(120) NULL,
    Note4Contact     VARCHAR(250) NULL,
    MotherLN         VARCHAR(50) NULL,
    MotherFN         VARCHAR(50) NULL,
    FatherLN         VARCHAR(50) NULL,
    FatherFN         VARCHAR(50) NULL,
    FosName          VARCHAR(120) NULL,
    FosLastName      VARCHAR(50) NULL,
    FosFirstName     VARCHAR(50) NULL,
    FosAdd1          VARCHAR(150) NULL,
    FosAdd2          VARCHAR(150) NULL,
    FosApt           VARCHAR(10) NULL,
    FosCity          VARCHAR(50) NULL,
    FosState         VARCHAR(20) NULL,
    FosZip           VARCHAR(10) NULL,
    FosPhone         VARCHAR(20) NULL,
    FosExt           VARCHAR(20) NULL,
    FosCell          VARCHAR(20) NULL,
    FosFax           VARCHAR(20) NULL,
    Note1            VARCHAR(250) NULL,
    Note2            VARCHAR(250) NULL,
    Service          TINYINT(1) NOT NULL DEFAULT 0,
    Evaluation       TINYINT(1) NOT NULL DEFAULT 0,
    DateCalled       DATETIME NULL,
    Note4Program     VARCHAR(250) NULL,
    AgencyID         INT NULL,
    DateReferred     DATETIME NULL,
    EvaluatedOutside TINYINT(1) NOT NULL DEFAULT 0,
    EvalRecdDate     DATETIME NULL,
    EvalAgencyID     INT NULL
);

-- The provider profile (ClinicianPopupDetails); Clinician itself is created in 010_core.sql.
ALTER TABLE Clinician
    ADD COLUMN IF NOT EXISTS MidName            VARCHAR(50) NULL,
    ADD COLUMN IF NOT EXISTS Company            VARCHAR(100) NULL,
    ADD COLUMN IF NOT EXISTS Add1               VARCHAR(100) NULL,
    ADD COLUMN IF NOT EXISTS Add2               VARCHAR(100) NULL,
    ADD COLUMN IF NOT EXISTS City               VARCHAR(50) NULL,
    ADD COLUMN IF NOT EXISTS State              VARCHAR(20) NULL,
    ADD COLUMN IF NOT EXISTS Zip                VARCHAR(20) NULL,
    ADD COLUMN IF NOT EXISTS Phone1             VARCHAR(20) NULL,
    ADD COLUMN IF NOT EXISTS Phone1Ext          VARCHAR(20) NULL,
    ADD COLUMN IF NOT EXISTS Phone2             VARCHAR(20) NULL,
    ADD COLUMN IF NOT EXISTS Phone2Ext          VARCHAR(20) NULL,
    ADD COLUMN IF NOT EXISTS Cellular1          VARCHAR(20) NULL,
    ADD COLUMN IF NOT EXISTS Cellular2          VARCHAR(20) NULL,
    ADD COLUMN IF NOT EXISTS Fax                VARCHAR(20) NULL,
    ADD COLUMN IF NOT EXISTS Email              VARCHAR(100) NULL,
    ADD COLUMN IF NOT EXISTS Email2             VARCHAR(100) NULL,
    ADD COLUMN IF NOT EXISTS Dob                DATETIME NULL,
    ADD COLUMN IF NOT EXISTS Ssn                VARCHAR(20) NULL,
    ADD COLUMN IF NOT EXISTS LicenseNum         VARCHAR(50) NULL,
    ADD COLUMN IF NOT EXISTS LicensePermanent   TINYINT(1) NOT NULL DEFAULT 0,
    ADD COLUMN IF NOT EXISTS LicenseExpiration  DATETIME NULL,
    ADD COLUMN IF NOT EXISTS DisciplineID       INT NULL,
    ADD COLUMN IF NOT EXISTS TaxonomyCode       VARCHAR(20) NULL,
    ADD COLUMN IF NOT EXISTS Npi                VARCHAR(20) NULL,
    ADD COLUMN IF NOT EXISTS Ein                VARCHAR(20) NULL,
    ADD COLUMN IF NOT EXISTS StateID            VARCHAR(20) NULL,
    ADD COLUMN IF NOT EXISTS Scid               VARCHAR(20) NULL,
    ADD COLUMN IF NOT EXISTS ServiceCoordinator TINYINT(1) NOT NULL DEFAULT 0,
    ADD COLUMN IF NOT EXISTS RenderingProvider  TINYINT(1) NOT NULL DEFAULT 0,
    ADD COLUMN IF NOT EXISTS ReferringProvider  TINYINT(1) NOT NULL DEFAULT 0,
    ADD COLUMN IF NOT EXISTS EvaluationProvider TINYINT(1) NOT NULL DEFAULT 0,
    ADD COLUMN IF NOT EXISTS Incorporate        TINYINT(1) NOT NULL DEFAULT 0,
    ADD COLUMN IF NOT EXISTS HoldPayment        TINYINT(1) NOT NULL DEFAULT 0,
    ADD COLUMN IF NOT EXISTS LanguageID1        INT NULL,
    ADD COLUMN IF NOT EXISTS LanguageID2        INT NULL,
    ADD COLUMN IF NOT EXISTS DateEmpStart       DATETIME NULL,
    ADD COLUMN IF NOT EXISTS DateEmpEnd         DATETIME NULL;

-- Continuing-education training hours of a provider (the two grids of ClinicianPopupDetails).
CREATE TABLE Clinician_TrainingHour (
    TrainingHourID  BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    ClinicianID     BIGINT NOT NULL,
    DateCompleted   DATETIME NOT NULL,
    Hours           DECIMAL(6,2) NOT NULL DEFAULT 0,
    Comment         VARCHAR(500) NULL,
    INDEX (ClinicianID)
);

-- The child header of the child-record windows: one row, all shown as text.
DELIMITER //
CREATE PROCEDURE sp_EI_Display_Child_Info(IN p_ChildID BIGINT)
BEGIN
    SELECT CONCAT(IFNULL(c.LastName, ''), ', ', IFNULL(c.FirstName, '')) AS ChildName,
           c.NyeisID, c.Eiid AS EIID,
           DATE_FORMAT(c.Dob, '%m/%d/%Y') AS Dob,
           DATE_FORMAT(c.DateAgeOut, '%m/%d/%Y') AS DateAgeOut,
           r.RegionName
    FROM Child c LEFT JOIN Region r ON r.RegionID = c.RegionID
    WHERE c.ChildID = p_ChildID;
END //
DELIMITER ;

INSERT INTO Sex (SexID, Sex) VALUES (1, 'Male'), (2, 'Female');
INSERT INTO Language (LanguageID, LanguageName) VALUES (1, 'English'), (2, 'Spanish');
