-- AccessLog database: the tables and stored procedures AccessLog600's loader and reports use.
-- Each log extract loaded is one Logs row; its access entries are Entries rows; databases and
-- programs are numbered per host.

CREATE TABLE Logs (
    LogNbr BIGINT IDENTITY(1,1) PRIMARY KEY,
    LogHost VARCHAR(50) NOT NULL,
    LogDate DATETIME NOT NULL,
    LogMix INT NOT NULL,
    LogStkNbr INT NULL,
    LogVersion VARCHAR(50) NULL,
    LogPriority INT NULL,
    LogName VARCHAR(256) NULL,
    LogBeginDateTime DATETIME NULL,
    LogEndDateTime DATETIME NULL,
    LogCount BIGINT NULL
)
GO

CREATE TABLE Databases (
    DBNbr INT IDENTITY(1,1) PRIMARY KEY,
    DBName VARCHAR(50) NOT NULL,
    DBHost VARCHAR(50) NOT NULL
)
GO

CREATE TABLE Programs (
    ProgNbr INT IDENTITY(1,1) PRIMARY KEY,
    ProgName VARCHAR(250) NOT NULL,
    ProgHost VARCHAR(50) NOT NULL
)
GO

CREATE TABLE Entries (
    EntNbr BIGINT IDENTITY(1,1) PRIMARY KEY,
    EntLogNbr BIGINT NOT NULL,
    EntDateTime DATETIME NOT NULL,
    EntMixNbr INT NOT NULL,
    EntStkNbr INT NOT NULL,
    EntProgNbr INT NOT NULL,
    EntDBNbr INT NOT NULL,
    EntSubType INT NOT NULL,
    EntDMSIIVerb INT NOT NULL,
    EntResult BIGINT NOT NULL,
    EntStrNbr INT NOT NULL,
    EntStrName VARCHAR(50) NOT NULL,
    EntRSN BIGINT NOT NULL,
    EntAFN BIGINT NOT NULL,
    EntABSN BIGINT NOT NULL,
    EntSection INT NOT NULL,
    EntRecAddr BIGINT NOT NULL,
    EntUsercode VARCHAR(50) NOT NULL,
    EntAccesscode VARCHAR(50) NOT NULL
)
GO

-- Adds a log header and returns its new number in @LogNbr.
CREATE PROCEDURE AddLogRecord
    @LogHost VARCHAR(50), @LogDate DATETIME, @LogMix INT, @LogStkNbr INT,
    @LogVersion VARCHAR(50), @LogPriority INT, @LogName VARCHAR(256), @LogNbr BIGINT OUTPUT
AS
    INSERT INTO Logs (LogHost, LogDate, LogMix, LogStkNbr, LogVersion, LogPriority, LogName)
    VALUES (@LogHost, @LogDate, @LogMix, @LogStkNbr, @LogVersion, @LogPriority, @LogName)
    SET @LogNbr = SCOPE_IDENTITY()
    RETURN 0
GO

CREATE PROCEDURE AddEntryRecord
    @EntLogNbr BIGINT, @EntDateTime DATETIME, @EntMixNbr INT, @EntStkNbr INT, @EntProgNbr INT,
    @EntDBNbr INT, @EntSubType INT, @EntDMSIIVerb INT, @EntResult BIGINT, @EntStrNbr INT,
    @EntStrName VARCHAR(50), @EntRSN BIGINT, @EntAFN BIGINT, @EntABSN BIGINT, @EntSection INT,
    @EntRecAddr BIGINT, @EntUsercode VARCHAR(50), @EntAccesscode VARCHAR(50)
AS
    INSERT INTO Entries (EntLogNbr, EntDateTime, EntMixNbr, EntStkNbr, EntProgNbr, EntDBNbr,
        EntSubType, EntDMSIIVerb, EntResult, EntStrNbr, EntStrName, EntRSN, EntAFN, EntABSN,
        EntSection, EntRecAddr, EntUsercode, EntAccesscode)
    VALUES (@EntLogNbr, @EntDateTime, @EntMixNbr, @EntStkNbr, @EntProgNbr, @EntDBNbr,
        @EntSubType, @EntDMSIIVerb, @EntResult, @EntStrNbr, @EntStrName, @EntRSN, @EntAFN, @EntABSN,
        @EntSection, @EntRecAddr, @EntUsercode, @EntAccesscode)
    RETURN 0
GO

-- Completes a log row from its trailer.
CREATE PROCEDURE UpdateLogRecord
    @LogNbr BIGINT, @LogBeginDateTime DATETIME, @LogEndDateTime DATETIME, @LogCount BIGINT
AS
    UPDATE Logs SET LogBeginDateTime = @LogBeginDateTime, LogEndDateTime = @LogEndDateTime,
        LogCount = @LogCount
    WHERE LogNbr = @LogNbr
    RETURN 0
GO

CREATE PROCEDURE AddDBRecord
    @DBName VARCHAR(50), @DBHost VARCHAR(50), @DBNbr INT OUTPUT
AS
    INSERT INTO Databases (DBName, DBHost) VALUES (@DBName, @DBHost)
    SET @DBNbr = SCOPE_IDENTITY()
    RETURN 0
GO

CREATE PROCEDURE AddProgRecord
    @ProgName VARCHAR(250), @ProgHost VARCHAR(50), @ProgNbr INT OUTPUT
AS
    INSERT INTO Programs (ProgName, ProgHost) VALUES (@ProgName, @ProgHost)
    SET @ProgNbr = SCOPE_IDENTITY()
    RETURN 0
GO
