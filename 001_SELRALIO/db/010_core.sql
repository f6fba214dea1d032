-- The program's core tables, in MariaDB's SQL (the SQL Server stand-in hands the program's T-SQL on to
-- MariaDB). Types follow the readers: GetInt64 -> BIGINT, GetInt32 -> INT, GetBoolean -> TINYINT(1)
-- (announced as bit), strings -> VARCHAR with the models' length limits.
-- Row 1 of SvcCoord, Child_NoteEvent and Clinician is the reserved "none" row (lists skip it).

CREATE TABLE SvcCoord (
    SvcCoordID  BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    SCID        VARCHAR(10) NULL,
    LastName    VARCHAR(50) NULL,
    FirstName   VARCHAR(50) NULL,
    Company     VARCHAR(250) NULL,
    Add1        VARCHAR(250) NULL,
    Add2        VARCHAR(250) NULL,
    City        VARCHAR(50) NULL,
    State       VARCHAR(50) NULL,
    Zip         VARCHAR(20) NULL,
    Phone1      VARCHAR(20) NULL,
    Phone1Ext   VARCHAR(50) NULL,
    Phone2      VARCHAR(20) NULL,
    Phone2Ext   VARCHAR(50) NULL,
    Fax         VARCHAR(20) NULL,
    Cellular1   VARCHAR(20) NULL,
    Cellular2   VARCHAR(20) NULL,
    Email       VARCHAR(50) NULL,
    IO          INT NULL,
    Inactive    TINYINT(1) NOT NULL DEFAULT 0,
    UserName    VARCHAR(20) NULL,
    Password    VARCHAR(20) NULL,
    Note1       VARCHAR(250) NULL,
    Note2       VARCHAR(250) NULL
);

CREATE TABLE SvcCoord_Type (
    ScTypeID    INT NOT NULL PRIMARY KEY,
    ScTypeDesc  VARCHAR(50) NULL
);

CREATE TABLE UserLogin (
    UserID      INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    UserName    VARCHAR(20) NULL,
    LastName    VARCHAR(50) NULL,
    FirstName   VARCHAR(50) NULL,
    Inactive    TINYINT(1) NULL DEFAULT 0
);

CREATE TABLE Child_NoteEvent (
    EventID     INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    EventDesc   VARCHAR(50) NULL,
    PositionID  INT NULL
);

CREATE TABLE SvcCoord_Report (
    ReportID    INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    PositionID  INT NULL,
    ReportName  VARCHAR(150) NULL,
    ReportDesc  VARCHAR(250) NULL,
    ReportFile  VARCHAR(250) NULL,
    Note        VARCHAR(250) NULL,
    Inactive    TINYINT(1) NOT NULL DEFAULT 0
);

-- The signed-in user is the operating system's user name, looked up in UserName.
-- IsAdministrator: 1 = administrator (the value of gIsAdministrator).
CREATE TABLE Clinician (
    ClinicianID     BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    UserName        VARCHAR(50) NULL,
    Password        VARCHAR(20) NULL,
    LastName        VARCHAR(50) NULL,
    FirstName       VARCHAR(50) NULL,
    Inactive        TINYINT(1) NOT NULL DEFAULT 0,
    IsAdministrator INT NOT NULL DEFAULT 0
);

INSERT INTO SvcCoord (SvcCoordID, LastName) VALUES (1, 'None');
INSERT INTO Child_NoteEvent (EventID, EventDesc, PositionID) VALUES (1, 'None', 0);
INSERT INTO Clinician (ClinicianID, LastName) VALUES (1, 'None');
