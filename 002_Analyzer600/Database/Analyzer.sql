-- Analyzer database: the tables and stored procedures Analyzer600 uses.
-- Each snapshot section loaded from a snapshot file is one row of the master table of its type
-- (STATS Master, POP Popmast, LEVELS Levmast, LOADING Loadmast, SEGS Segmast), numbered on its own
-- by that table. Its per-structure rows carry that number and the structure number and section.

CREATE TABLE Master (
    Mast_DBNbr BIGINT IDENTITY(1,1) PRIMARY KEY,
    Mast_HostName VARCHAR(18) NOT NULL,
    Mast_DBName VARCHAR(36) NOT NULL,
    Mast_DateTime DATETIME NOT NULL,
    Mast_Elapse VARCHAR(20) NULL,
    Mast_AddressCheck BIT NULL
)
GO

CREATE TABLE Popmast (
    Pm_DBNbr BIGINT IDENTITY(1,1) PRIMARY KEY,
    Pm_HostName VARCHAR(18) NOT NULL,
    Pm_DBName VARCHAR(36) NOT NULL,
    Pm_DateTime DATETIME NOT NULL
)
GO

CREATE TABLE Levmast (
    Lm_DBNbr BIGINT IDENTITY(1,1) PRIMARY KEY,
    Lm_HostName VARCHAR(18) NOT NULL,
    Lm_DBName VARCHAR(36) NOT NULL,
    Lm_DateTime DATETIME NOT NULL
)
GO

CREATE TABLE Loadmast (
    Ldm_DBNbr BIGINT IDENTITY(1,1) PRIMARY KEY,
    Ldm_HostName VARCHAR(18) NOT NULL,
    Ldm_DBName VARCHAR(36) NOT NULL,
    Ldm_DateTime DATETIME NOT NULL
)
GO

CREATE TABLE Segmast (
    Sm_DBNbr BIGINT IDENTITY(1,1) PRIMARY KEY,
    Sm_HostName VARCHAR(18) NOT NULL,
    Sm_DBName VARCHAR(36) NOT NULL,
    Sm_DateTime DATETIME NOT NULL
)
GO

-- STATS: the physical attributes of each structure. Phy_StrType is S for a set, D for a data set;
-- Phy_Familynbr is the structure number of the data set a set belongs to.
CREATE TABLE Physical (
    Phy_DBNbr BIGINT NOT NULL,
    Phy_StrNbr INT NOT NULL,
    Phy_Section INT NOT NULL,
    Phy_StrName VARCHAR(36) NOT NULL,
    Phy_StrType VARCHAR(1) NOT NULL,
    Phy_StrSubtype INT NOT NULL,
    Phy_Familynbr INT NOT NULL,
    Phy_StructNesting INT NOT NULL,
    Phy_RecSize INT NOT NULL,
    Phy_StructBlockSize INT NOT NULL,
    Phy_StructBlockFactor INT NOT NULL,
    Phy_StructAreasize INT NOT NULL,
    Phy_UserAreas INT NOT NULL,
    Phy_SystemAreas INT NOT NULL,
    Phy_Extended BIT NOT NULL,
    Phy_Sectioned BIT NOT NULL,
    Phy_Family VARCHAR(36) NOT NULL,
    Phy_DumpStampSet BIT NULL,
    Phy_StructChecksum BIT NOT NULL
)
GO

-- POP: the structure, its record counts, its variable-format record sizes and one row per record
-- type. PopGrowth holds the growth per day the growth routines work out for a population snapshot.
CREATE TABLE PopStruct (
    Ps_DBNbr BIGINT NOT NULL,
    Ps_StrNbr INT NOT NULL,
    Ps_Section INT NOT NULL,
    Ps_StrName VARCHAR(36) NOT NULL
)
GO

CREATE TABLE Population (
    Pop_DBNbr BIGINT NOT NULL,
    Pop_StrNbr INT NOT NULL,
    Pop_Section INT NOT NULL,
    Pop_DASDL_Population BIGINT NOT NULL,
    Pop_Current_Population BIGINT NOT NULL,
    Pop_Deleted_Records BIGINT NOT NULL,
    Pop_Unused_Records BIGINT NOT NULL,
    Pop_Unallocated_Records BIGINT NOT NULL,
    Pop_Areas INT NOT NULL
)
GO

CREATE TABLE PopVF (
    Pvf_DBNbr BIGINT NOT NULL,
    Pvf_StrNbr INT NOT NULL,
    Pvf_Section INT NOT NULL,
    Pvf_ActAvgRecsize INT NOT NULL,
    Pvf_ActMinRecsize INT NOT NULL,
    Pvf_ActMaxRecsize INT NOT NULL
)
GO

CREATE TABLE PopVFType (
    Pvft_DBNbr BIGINT NOT NULL,
    Pvft_StrNbr INT NOT NULL,
    Pvft_Section INT NOT NULL,
    Pvft_RecType INT NOT NULL,
    Pvft_Recordsize INT NOT NULL,
    Pvft_AvailableSlots BIGINT NOT NULL,
    Pvft_CurrentPop BIGINT NOT NULL
)
GO

CREATE TABLE PopGrowth (
    Pg_DBNbr BIGINT NOT NULL,
    Pg_StrNbr INT NOT NULL,
    Pg_Section INT NOT NULL,
    Pg_Growth FLOAT NULL
)
GO

-- LEVELS, LOADING and SEGS: one row per structure.
CREATE TABLE Levels (
    Lev_DBNbr BIGINT NOT NULL,
    Lev_StrNbr INT NOT NULL,
    Lev_Section INT NOT NULL,
    Lev_DASDL_LoadFactor INT NOT NULL,
    Lev_Current_Levels INT NOT NULL
)
GO

CREATE TABLE Loading (
    Load_DBNbr BIGINT NOT NULL,
    Load_StrNbr INT NOT NULL,
    Load_Section INT NOT NULL,
    Load_DASDL_Loadfactor INT NOT NULL,
    Load_Overall_Loading INT NOT NULL,
    Load_Fine_Tbl_Loading INT NOT NULL,
    Load_Coarse_Tbl_Loading INT NOT NULL,
    Load_Record_Bias INT NOT NULL,
    Load_Block_Bias INT NOT NULL
)
GO

CREATE TABLE Segments (
    Seg_DBNbr BIGINT NOT NULL,
    Seg_StrNbr INT NOT NULL,
    Seg_Section INT NOT NULL,
    Seg_DASDL_Segments BIGINT NOT NULL,
    Seg_Allocated_Segments BIGINT NOT NULL,
    Seg_Inuse_Segments BIGINT NOT NULL,
    Seg_Allocated_UserAreas BIGINT NOT NULL,
    Seg_Allocated_SystemAreas BIGINT NOT NULL
)
GO

-- Print jobs: the header (read by column: 0 name, 1 host, 2 database, 3 printer - Default, PDF or
-- a printer name -, 4 PDF directory) and one detail row per report (2 report name, 5 "type,subtype").
CREATE TABLE PJHeader (
    PJ_Name VARCHAR(100) NOT NULL PRIMARY KEY,
    PJ_Host VARCHAR(18) NOT NULL,
    PJ_Database VARCHAR(36) NOT NULL,
    PJ_Printer VARCHAR(100) NOT NULL,
    PJ_PDFdir VARCHAR(255) NULL
)
GO

CREATE TABLE PJDetail (
    PJD_Nbr INT IDENTITY(1,1) PRIMARY KEY,
    PJD_Name VARCHAR(100) NOT NULL,
    PJD_Report VARCHAR(100) NOT NULL,
    PJD_Type INT NOT NULL,
    PJD_SubType INT NOT NULL,
    PJD_TypeSub VARCHAR(10) NOT NULL
)
GO

-- Adds the master row of a snapshot section and returns its number; -1 when a section of that
-- type, host, database and date-time is already loaded.
CREATE PROCEDURE AddSnapshot
    @SnapType VARCHAR(10), @HostName VARCHAR(18), @DBName VARCHAR(36), @SnapDateTime DATETIME,
    @Elapse VARCHAR(20), @AddressCheck BIT
AS
    DECLARE @DBNbr BIGINT
    SET @DBNbr = -1
    IF @SnapType = 'STATS' AND NOT EXISTS (SELECT Mast_DBNbr FROM Master WHERE Mast_HostName = @HostName AND Mast_DBName = @DBName AND Mast_DateTime = @SnapDateTime)
    BEGIN
        INSERT INTO Master (Mast_HostName, Mast_DBName, Mast_DateTime, Mast_Elapse, Mast_AddressCheck)
        VALUES (@HostName, @DBName, @SnapDateTime, @Elapse, @AddressCheck)
        SET @DBNbr = SCOPE_IDENTITY()
    END
    IF @SnapType = 'POP' AND NOT EXISTS (SELECT Pm_DBNbr FROM Popmast WHERE Pm_HostName = @HostName AND Pm_DBName = @DBName AND Pm_DateTime = @SnapDateTime)
    BEGIN
        INSERT INTO Popmast (Pm_HostName, Pm_DBName, Pm_DateTime) VALUES (@HostName, @DBName, @SnapDateTime)
        SET @DBNbr = SCOPE_IDENTITY()
    END
    IF @SnapType = 'LEVELS' AND NOT EXISTS (SELECT Lm_DBNbr FROM Levmast WHERE Lm_HostName = @HostName AND Lm_DBName = @DBName AND Lm_DateTime = @SnapDateTime)
    BEGIN
        INSERT INTO Levmast (Lm_HostName, Lm_DBName, Lm_DateTime) VALUES (@HostName, @DBName, @SnapDateTime)
        SET @DBNbr = SCOPE_IDENTITY()
    END
    IF @SnapType = 'LOADING' AND NOT EXISTS (SELECT Ldm_DBNbr FROM Loadmast WHERE Ldm_HostName = @HostName AND Ldm_DBName = @DBName AND Ldm_DateTime = @SnapDateTime)
    BEGIN
        INSERT INTO Loadmast (Ldm_HostName, Ldm_DBName, Ldm_DateTime) VALUES (@HostName, @DBName, @SnapDateTime)
        SET @DBNbr = SCOPE_IDENTITY()
    END
    IF @SnapType = 'SEGS' AND NOT EXISTS (SELECT Sm_DBNbr FROM Segmast WHERE Sm_HostName = @HostName AND Sm_DBName = @DBName AND Sm_DateTime = @SnapDateTime)
    BEGIN
        INSERT INTO Segmast (Sm_HostName, Sm_DBName, Sm_DateTime) VALUES (@HostName, @DBName, @SnapDateTime)
        SET @DBNbr = SCOPE_IDENTITY()
    END
    SELECT @DBNbr AS DBNbr
GO

CREATE PROCEDURE AddPhysical
    @DBNbr BIGINT, @StrNbr INT, @Section INT, @StrName VARCHAR(36), @StrType VARCHAR(1),
    @StrSubtype INT, @Familynbr INT, @StructNesting INT, @RecSize INT, @BlockSize INT,
    @BlockFactor INT, @Areasize INT, @UserAreas INT, @SystemAreas INT, @Extended BIT,
    @Sectioned BIT, @Family VARCHAR(36), @DumpStampSet BIT, @Checksum BIT
AS
    INSERT INTO Physical (Phy_DBNbr, Phy_StrNbr, Phy_Section, Phy_StrName, Phy_StrType,
        Phy_StrSubtype, Phy_Familynbr, Phy_StructNesting, Phy_RecSize, Phy_StructBlockSize,
        Phy_StructBlockFactor, Phy_StructAreasize, Phy_UserAreas, Phy_SystemAreas, Phy_Extended,
        Phy_Sectioned, Phy_Family, Phy_DumpStampSet, Phy_StructChecksum)
    VALUES (@DBNbr, @StrNbr, @Section, @StrName, @StrType, @StrSubtype, @Familynbr,
        @StructNesting, @RecSize, @BlockSize, @BlockFactor, @Areasize, @UserAreas, @SystemAreas,
        @Extended, @Sectioned, @Family, @DumpStampSet, @Checksum)
GO

CREATE PROCEDURE AddPopStruct
    @DBNbr BIGINT, @StrNbr INT, @Section INT, @StrName VARCHAR(36)
AS
    INSERT INTO PopStruct (Ps_DBNbr, Ps_StrNbr, Ps_Section, Ps_StrName)
    VALUES (@DBNbr, @StrNbr, @Section, @StrName)
GO

CREATE PROCEDURE AddPopulation
    @DBNbr BIGINT, @StrNbr INT, @Section INT, @DASDL BIGINT, @Current BIGINT, @Deleted BIGINT,
    @Unused BIGINT, @Unallocated BIGINT, @Areas INT
AS
    INSERT INTO Population (Pop_DBNbr, Pop_StrNbr, Pop_Section, Pop_DASDL_Population,
        Pop_Current_Population, Pop_Deleted_Records, Pop_Unused_Records, Pop_Unallocated_Records, Pop_Areas)
    VALUES (@DBNbr, @StrNbr, @Section, @DASDL, @Current, @Deleted, @Unused, @Unallocated, @Areas)
GO

CREATE PROCEDURE AddPopVF
    @DBNbr BIGINT, @StrNbr INT, @Section INT, @AvgSize INT, @MinSize INT, @MaxSize INT
AS
    INSERT INTO PopVF (Pvf_DBNbr, Pvf_StrNbr, Pvf_Section, Pvf_ActAvgRecsize, Pvf_ActMinRecsize, Pvf_ActMaxRecsize)
    VALUES (@DBNbr, @StrNbr, @Section, @AvgSize, @MinSize, @MaxSize)
GO

CREATE PROCEDURE AddPopVFType
    @DBNbr BIGINT, @StrNbr INT, @Section INT, @RecType INT, @Recordsize INT, @Slots BIGINT, @Current BIGINT
AS
    INSERT INTO PopVFType (Pvft_DBNbr, Pvft_StrNbr, Pvft_Section, Pvft_RecType, Pvft_Recordsize,
        Pvft_AvailableSlots, Pvft_CurrentPop)
    VALUES (@DBNbr, @StrNbr, @Section, @RecType, @Recordsize, @Slots, @Current)
GO

CREATE PROCEDURE AddLevel
    @DBNbr BIGINT, @StrNbr INT, @Section INT, @LoadFactor INT, @Levels INT
AS
    INSERT INTO Levels (Lev_DBNbr, Lev_StrNbr, Lev_Section, Lev_DASDL_LoadFactor, Lev_Current_Levels)
    VALUES (@DBNbr, @StrNbr, @Section, @LoadFactor, @Levels)
GO

CREATE PROCEDURE AddLoading
    @DBNbr BIGINT, @StrNbr INT, @Section INT, @LoadFactor INT, @Overall INT, @Fine INT,
    @Coarse INT, @RecordBias INT, @BlockBias INT
AS
    INSERT INTO Loading (Load_DBNbr, Load_StrNbr, Load_Section, Load_DASDL_Loadfactor,
        Load_Overall_Loading, Load_Fine_Tbl_Loading, Load_Coarse_Tbl_Loading, Load_Record_Bias, Load_Block_Bias)
    VALUES (@DBNbr, @StrNbr, @Section, @LoadFactor, @Overall, @Fine, @Coarse, @RecordBias, @BlockBias)
GO

CREATE PROCEDURE AddSegment
    @DBNbr BIGINT, @StrNbr INT, @Section INT, @DASDL BIGINT, @Allocated BIGINT, @Inuse BIGINT,
    @UserAreas BIGINT, @SystemAreas BIGINT
AS
    INSERT INTO Segments (Seg_DBNbr, Seg_StrNbr, Seg_Section, Seg_DASDL_Segments,
        Seg_Allocated_Segments, Seg_Inuse_Segments, Seg_Allocated_UserAreas, Seg_Allocated_SystemAreas)
    VALUES (@DBNbr, @StrNbr, @Section, @DASDL, @Allocated, @Inuse, @UserAreas, @SystemAreas)
GO

-- The newest snapshot of each type for one database; no row when there is none.
CREATE PROCEDURE GetNewestDBNbrfromMaster @HostName VARCHAR(18), @DBName VARCHAR(36)
AS
    SELECT TOP 1 Mast_DBNbr FROM Master WHERE Mast_HostName = @HostName AND Mast_DBName = @DBName
    ORDER BY Mast_DateTime DESC, Mast_DBNbr DESC
GO

CREATE PROCEDURE GetNewestDBNbrfromPopmast @HostName VARCHAR(18), @DBName VARCHAR(36)
AS
    SELECT TOP 1 Pm_DBNbr FROM Popmast WHERE Pm_HostName = @HostName AND Pm_DBName = @DBName
    ORDER BY Pm_DateTime DESC, Pm_DBNbr DESC
GO

CREATE PROCEDURE GetNewestDBNbrfromLevmast @HostName VARCHAR(18), @DBName VARCHAR(36)
AS
    SELECT TOP 1 Lm_DBNbr FROM Levmast WHERE Lm_HostName = @HostName AND Lm_DBName = @DBName
    ORDER BY Lm_DateTime DESC, Lm_DBNbr DESC
GO

CREATE PROCEDURE GetNewestDBNbrfromLoadmast @HostName VARCHAR(18), @DBName VARCHAR(36)
AS
    SELECT TOP 1 Ldm_DBNbr FROM Loadmast WHERE Ldm_HostName = @HostName AND Ldm_DBName = @DBName
    ORDER BY Ldm_DateTime DESC, Ldm_DBNbr DESC
GO

CREATE PROCEDURE GetNewestDBNbrfromSegmast @HostName VARCHAR(18), @DBName VARCHAR(36)
AS
    SELECT TOP 1 Sm_DBNbr FROM Segmast WHERE Sm_HostName = @HostName AND Sm_DBName = @DBName
    ORDER BY Sm_DateTime DESC, Sm_DBNbr DESC
GO

-- Every host and database with at least one snapshot, with its number of snapshots and the newest
-- snapshot date-time.
CREATE PROCEDURE ListSnapDatabases
AS
    SELECT HostName, DBName, COUNT(*) AS Snapshots, MAX(SnapDateTime) AS Newest FROM (
        SELECT Mast_HostName AS HostName, Mast_DBName AS DBName, Mast_DateTime AS SnapDateTime FROM Master
        UNION ALL SELECT Pm_HostName, Pm_DBName, Pm_DateTime FROM Popmast
        UNION ALL SELECT Lm_HostName, Lm_DBName, Lm_DateTime FROM Levmast
        UNION ALL SELECT Ldm_HostName, Ldm_DBName, Ldm_DateTime FROM Loadmast
        UNION ALL SELECT Sm_HostName, Sm_DBName, Sm_DateTime FROM Segmast) AS Snaps
    GROUP BY HostName, DBName ORDER BY HostName, DBName
GO

-- The snapshots of one database, oldest first.
CREATE PROCEDURE ListSnapshots @HostName VARCHAR(18), @DBName VARCHAR(36)
AS
    SELECT SnapType, DBNbr, SnapDateTime FROM (
        SELECT 'STATS' AS SnapType, Mast_DBNbr AS DBNbr, Mast_DateTime AS SnapDateTime FROM Master WHERE Mast_HostName = @HostName AND Mast_DBName = @DBName
        UNION ALL SELECT 'POP', Pm_DBNbr, Pm_DateTime FROM Popmast WHERE Pm_HostName = @HostName AND Pm_DBName = @DBName
        UNION ALL SELECT 'LEVELS', Lm_DBNbr, Lm_DateTime FROM Levmast WHERE Lm_HostName = @HostName AND Lm_DBName = @DBName
        UNION ALL SELECT 'LOADING', Ldm_DBNbr, Ldm_DateTime FROM Loadmast WHERE Ldm_HostName = @HostName AND Ldm_DBName = @DBName
        UNION ALL SELECT 'SEGS', Sm_DBNbr, Sm_DateTime FROM Segmast WHERE Sm_HostName = @HostName AND Sm_DBName = @DBName) AS Snaps
    ORDER BY SnapDateTime, SnapType
GO

-- Deletes one snapshot with all its rows.
CREATE PROCEDURE DeleteSnapshot @SnapType VARCHAR(10), @DBNbr BIGINT
AS
    IF @SnapType = 'STATS'
    BEGIN
        DELETE FROM Physical WHERE Phy_DBNbr = @DBNbr
        DELETE FROM Master WHERE Mast_DBNbr = @DBNbr
    END
    IF @SnapType = 'POP'
    BEGIN
        DELETE FROM PopStruct WHERE Ps_DBNbr = @DBNbr
        DELETE FROM Population WHERE Pop_DBNbr = @DBNbr
        DELETE FROM PopVF WHERE Pvf_DBNbr = @DBNbr
        DELETE FROM PopVFType WHERE Pvft_DBNbr = @DBNbr
        DELETE FROM PopGrowth WHERE Pg_DBNbr = @DBNbr
        DELETE FROM Popmast WHERE Pm_DBNbr = @DBNbr
    END
    IF @SnapType = 'LEVELS'
    BEGIN
        DELETE FROM Levels WHERE Lev_DBNbr = @DBNbr
        DELETE FROM Levmast WHERE Lm_DBNbr = @DBNbr
    END
    IF @SnapType = 'LOADING'
    BEGIN
        DELETE FROM Loading WHERE Load_DBNbr = @DBNbr
        DELETE FROM Loadmast WHERE Ldm_DBNbr = @DBNbr
    END
    IF @SnapType = 'SEGS'
    BEGIN
        DELETE FROM Segments WHERE Seg_DBNbr = @DBNbr
        DELETE FROM Segmast WHERE Sm_DBNbr = @DBNbr
    END
GO

-- The structures of a statistics snapshot, for structure selection.
CREATE PROCEDURE ListStructures @DBNbr BIGINT
AS
    SELECT Phy_StrNbr, Phy_Section, Phy_StrName, Phy_StrType FROM Physical WHERE Phy_DBNbr = @DBNbr
    ORDER BY Phy_StrNbr, Phy_Section
GO

-- The structure views: physical attributes (statistics snapshot), levels, loading, segments and,
-- for a data set, population.
CREATE PROCEDURE ViewDataSet1 @DBNbr BIGINT, @StrNbr BIGINT, @Section INT
AS
    SELECT * FROM Physical WHERE Phy_DBNbr = @DBNbr AND Phy_StrNbr = @StrNbr AND Phy_Section = @Section
GO

CREATE PROCEDURE ViewDataSet2 @DBNbr BIGINT, @StrNbr BIGINT, @Section INT
AS
    SELECT * FROM Population WHERE Pop_DBNbr = @DBNbr AND Pop_StrNbr = @StrNbr AND Pop_Section = @Section
GO

CREATE PROCEDURE ViewSet2 @DBNbr BIGINT, @StrNbr BIGINT, @Section INT
AS
    SELECT * FROM Levels WHERE Lev_DBNbr = @DBNbr AND Lev_StrNbr = @StrNbr AND Lev_Section = @Section
GO

CREATE PROCEDURE ViewSet3 @DBNbr BIGINT, @StrNbr BIGINT, @Section INT
AS
    SELECT * FROM Loading WHERE Load_DBNbr = @DBNbr AND Load_StrNbr = @StrNbr AND Load_Section = @Section
GO

CREATE PROCEDURE ViewSet4 @DBNbr BIGINT, @StrNbr BIGINT, @Section INT
AS
    SELECT * FROM Segments WHERE Seg_DBNbr = @DBNbr AND Seg_StrNbr = @StrNbr AND Seg_Section = @Section
GO

-- Reports and print jobs

-- The area (set) and file (segment) growth per day the growth routines work out for a segments
-- snapshot, as PopGrowth holds the population growth.
CREATE TABLE SegGrowth (
    Sg_DBNbr BIGINT NOT NULL,
    Sg_StrNbr INT NOT NULL,
    Sg_Section INT NOT NULL,
    Sg_AreaGrowth FLOAT NULL,
    Sg_SegGrowth FLOAT NULL
)
GO

-- Host, database and date-time of one snapshot (@SnapType as in the snapshot files), for the
-- report banners; a statistics snapshot adds its elapse time and address check.
CREATE PROCEDURE GetSnapFields @SnapType VARCHAR(10), @DBNbr BIGINT
AS
    IF @SnapType = 'STATS'
        SELECT Mast_HostName AS HostName, Mast_DBName AS DBName, Mast_DateTime AS SnapDateTime,
            Mast_Elapse AS Elapse, Mast_AddressCheck AS AddressCheck FROM Master WHERE Mast_DBNbr = @DBNbr
    IF @SnapType = 'POP'
        SELECT Pm_HostName AS HostName, Pm_DBName AS DBName, Pm_DateTime AS SnapDateTime FROM Popmast WHERE Pm_DBNbr = @DBNbr
    IF @SnapType = 'LEVELS'
        SELECT Lm_HostName AS HostName, Lm_DBName AS DBName, Lm_DateTime AS SnapDateTime FROM Levmast WHERE Lm_DBNbr = @DBNbr
    IF @SnapType = 'LOADING'
        SELECT Ldm_HostName AS HostName, Ldm_DBName AS DBName, Ldm_DateTime AS SnapDateTime FROM Loadmast WHERE Ldm_DBNbr = @DBNbr
    IF @SnapType = 'SEGS'
        SELECT Sm_HostName AS HostName, Sm_DBName AS DBName, Sm_DateTime AS SnapDateTime FROM Segmast WHERE Sm_DBNbr = @DBNbr
GO

-- Population growth per day of each structure of population snapshot @DBNbr, against the oldest
-- earlier snapshot of its database taken at most @Days days before it. Returns the number of
-- structures worked out: 0 when there is no such snapshot.
CREATE PROCEDURE CalcPopGrowth @DBNbr BIGINT, @Days INT
AS
    DECLARE @Time DATETIME
    DECLARE @Old BIGINT
    DECLARE @OldTime DATETIME
    SELECT @Time = Pm_DateTime FROM Popmast WHERE Pm_DBNbr = @DBNbr
    SELECT TOP 1 @Old = o.Pm_DBNbr, @OldTime = o.Pm_DateTime FROM Popmast o JOIN Popmast n ON n.Pm_DBNbr = @DBNbr
        AND o.Pm_HostName = n.Pm_HostName AND o.Pm_DBName = n.Pm_DBName
        WHERE o.Pm_DateTime < @Time AND o.Pm_DateTime >= DATEADD(day, 0 - @Days, @Time) ORDER BY o.Pm_DateTime
    DELETE FROM PopGrowth WHERE Pg_DBNbr = @DBNbr
    INSERT INTO PopGrowth (Pg_DBNbr, Pg_StrNbr, Pg_Section, Pg_Growth)
        SELECT @DBNbr, n.Pop_StrNbr, n.Pop_Section,
            (n.Pop_Current_Population - o.Pop_Current_Population) * 86400.0 / DATEDIFF(second, @OldTime, @Time)
        FROM Population n JOIN Population o ON o.Pop_DBNbr = @Old AND o.Pop_StrNbr = n.Pop_StrNbr AND o.Pop_Section = n.Pop_Section
        WHERE n.Pop_DBNbr = @DBNbr
    SELECT COUNT(*) AS Structures FROM PopGrowth WHERE Pg_DBNbr = @DBNbr
GO

-- Area and file growth per day of each structure of segments snapshot @DBNbr, the same way.
CREATE PROCEDURE CalcSegGrowth @DBNbr BIGINT, @Days INT
AS
    DECLARE @Time DATETIME
    DECLARE @Old BIGINT
    DECLARE @OldTime DATETIME
    SELECT @Time = Sm_DateTime FROM Segmast WHERE Sm_DBNbr = @DBNbr
    SELECT TOP 1 @Old = o.Sm_DBNbr, @OldTime = o.Sm_DateTime FROM Segmast o JOIN Segmast n ON n.Sm_DBNbr = @DBNbr
        AND o.Sm_HostName = n.Sm_HostName AND o.Sm_DBName = n.Sm_DBName
        WHERE o.Sm_DateTime < @Time AND o.Sm_DateTime >= DATEADD(day, 0 - @Days, @Time) ORDER BY o.Sm_DateTime
    DELETE FROM SegGrowth WHERE Sg_DBNbr = @DBNbr
    INSERT INTO SegGrowth (Sg_DBNbr, Sg_StrNbr, Sg_Section, Sg_AreaGrowth, Sg_SegGrowth)
        SELECT @DBNbr, n.Seg_StrNbr, n.Seg_Section,
            (n.Seg_Allocated_UserAreas - o.Seg_Allocated_UserAreas) * 86400.0 / DATEDIFF(second, @OldTime, @Time),
            (n.Seg_Inuse_Segments - o.Seg_Inuse_Segments) * 86400.0 / DATEDIFF(second, @OldTime, @Time)
        FROM Segments n JOIN Segments o ON o.Seg_DBNbr = @Old AND o.Seg_StrNbr = n.Seg_StrNbr AND o.Seg_Section = n.Seg_Section
        WHERE n.Seg_DBNbr = @DBNbr
    SELECT COUNT(*) AS Structures FROM SegGrowth WHERE Sg_DBNbr = @DBNbr
GO

-- Wasted Space: each structure of the statistics snapshot with the words its block leaves unused
-- up to the next 30-word segment, the DASDL load factor of the loading snapshot and the DASDL
-- population of the population snapshot (a set without its own row takes its data set's).
CREATE PROCEDURE RptWasted @DBNbr BIGINT, @PopDBNbr BIGINT, @LoadDBNbr BIGINT
AS
    SELECT Phy_StrNbr, Phy_StrName, Phy_StrType, Phy_RecSize, Phy_StructBlockFactor, Phy_StructBlockSize,
        (30 - Phy_StructBlockSize % 30) % 30 AS calWastedSpace, Phy_StructChecksum, Load_DASDL_Loadfactor,
        ISNULL(Pop_DASDL_Population, (SELECT MAX(f.Pop_DASDL_Population) FROM Population f
            WHERE f.Pop_DBNbr = @PopDBNbr AND f.Pop_StrNbr = Phy_Familynbr)) AS Pop_DASDL_Population
    FROM Physical
    LEFT JOIN Loading ON Load_DBNbr = @LoadDBNbr AND Load_StrNbr = Phy_StrNbr AND Load_Section = Phy_Section
    LEFT JOIN Population ON Pop_DBNbr = @PopDBNbr AND Pop_StrNbr = Phy_StrNbr AND Pop_Section = Phy_Section
    WHERE Phy_DBNbr = @DBNbr
    ORDER BY calWastedSpace DESC, Phy_StrName
GO

-- Variable Format Detail: one row per record type of each variable-format data set of the
-- population snapshot, with its counts, sizes and growth.
CREATE PROCEDURE RptVFDet @DBNbr BIGINT
AS
    SELECT Ps_StrName, Pvf_StrNbr, Pvf_Section, Pop_DASDL_Population, Pop_Current_Population,
        Pop_Areas AS Areas, Pg_Growth, Pvf_ActAvgRecsize, Pvf_ActMinRecsize, Pvf_ActMaxRecsize,
        Pop_Deleted_Records, Pop_Unused_Records, Pop_Unallocated_Records,
        Pvft_RecType, Pvft_Recordsize, Pvft_AvailableSlots, Pvft_CurrentPop
    FROM PopVF
    JOIN PopStruct ON Ps_DBNbr = Pvf_DBNbr AND Ps_StrNbr = Pvf_StrNbr AND Ps_Section = Pvf_Section
    JOIN Population ON Pop_DBNbr = Pvf_DBNbr AND Pop_StrNbr = Pvf_StrNbr AND Pop_Section = Pvf_Section
    JOIN PopVFType ON Pvft_DBNbr = Pvf_DBNbr AND Pvft_StrNbr = Pvf_StrNbr AND Pvft_Section = Pvf_Section
    LEFT JOIN PopGrowth ON Pg_DBNbr = Pvf_DBNbr AND Pg_StrNbr = Pvf_StrNbr AND Pg_Section = Pvf_Section
    WHERE Pvf_DBNbr = @DBNbr
    ORDER BY Ps_StrName, Pvf_Section, Pvft_RecType
GO

-- The same for the newest population snapshot of every database.
CREATE PROCEDURE RptVFDetM
AS
    SELECT Pm_DBName, Pm_HostName, Pm_DateTime, Ps_StrName, Pvf_StrNbr, Pvf_Section,
        Pop_DASDL_Population, Pop_Current_Population, Pop_Areas AS Areas, Pg_Growth,
        Pvf_ActAvgRecsize, Pvf_ActMinRecsize, Pvf_ActMaxRecsize,
        Pop_Deleted_Records, Pop_Unused_Records, Pop_Unallocated_Records,
        Pvft_RecType, Pvft_Recordsize, Pvft_AvailableSlots, Pvft_CurrentPop
    FROM Popmast
    JOIN PopVF ON Pvf_DBNbr = Pm_DBNbr
    JOIN PopStruct ON Ps_DBNbr = Pvf_DBNbr AND Ps_StrNbr = Pvf_StrNbr AND Ps_Section = Pvf_Section
    JOIN Population ON Pop_DBNbr = Pvf_DBNbr AND Pop_StrNbr = Pvf_StrNbr AND Pop_Section = Pvf_Section
    JOIN PopVFType ON Pvft_DBNbr = Pvf_DBNbr AND Pvft_StrNbr = Pvf_StrNbr AND Pvft_Section = Pvf_Section
    LEFT JOIN PopGrowth ON Pg_DBNbr = Pvf_DBNbr AND Pg_StrNbr = Pvf_StrNbr AND Pg_Section = Pvf_Section
    WHERE NOT EXISTS (SELECT n.Pm_DBNbr FROM Popmast n WHERE n.Pm_HostName = Popmast.Pm_HostName
        AND n.Pm_DBName = Popmast.Pm_DBName AND n.Pm_DateTime > Popmast.Pm_DateTime)
    ORDER BY Pm_DBName, Pm_HostName, Ps_StrName, Pvf_Section, Pvft_RecType
GO

-- Print jobs: the names, a header (columns as RunPrintJob reads them), its report lines in order
-- and its number of multi-database (type 6) lines.
CREATE PROCEDURE GetPJNames
AS
    SELECT PJ_Name FROM PJHeader ORDER BY PJ_Name
GO

CREATE PROCEDURE GetPJHeader @PJName VARCHAR(100)
AS
    SELECT PJ_Name, PJ_Host, PJ_Database, PJ_Printer, PJ_PDFdir FROM PJHeader WHERE PJ_Name = @PJName
GO

CREATE PROCEDURE GetPJDetail @PJName VARCHAR(100)
AS
    SELECT PJD_Nbr, PJD_Name, PJD_Report, PJD_Type, PJD_SubType, PJD_TypeSub FROM PJDetail
    WHERE PJD_Name = @PJName ORDER BY PJD_Nbr
GO

CREATE PROCEDURE PJDetailMuliCount @PJName VARCHAR(100), @RowCount INT OUTPUT
AS
    SELECT @RowCount = COUNT(*) FROM PJDetail WHERE PJD_Name = @PJName AND PJD_Type = 6
GO

CREATE PROCEDURE PJAddHeader @PJName VARCHAR(100), @Host VARCHAR(18), @Database VARCHAR(36),
    @Printer VARCHAR(100), @PDFdir VARCHAR(255)
AS
    INSERT INTO PJHeader (PJ_Name, PJ_Host, PJ_Database, PJ_Printer, PJ_PDFdir)
    VALUES (@PJName, @Host, @Database, @Printer, @PDFdir)
GO

CREATE PROCEDURE PJAddDetail @PJName VARCHAR(100), @RptName VARCHAR(100), @Type INT, @SubType INT
AS
    INSERT INTO PJDetail (PJD_Name, PJD_Report, PJD_Type, PJD_SubType, PJD_TypeSub)
    VALUES (@PJName, @RptName, @Type, @SubType, CAST(@Type AS VARCHAR(4)) + ',' + CAST(@SubType AS VARCHAR(4)))
GO

CREATE PROCEDURE PJDelete @PJName VARCHAR(100)
AS
    DELETE FROM PJDetail WHERE PJD_Name = @PJName
    DELETE FROM PJHeader WHERE PJ_Name = @PJName
GO

-- The databases of an All job, host and name: every database with a snapshot (PJDBs1), those of
-- host @Param1 (PJDBs2) or those named @Param1 on any host (PJDBs3).
CREATE PROCEDURE PJDBs1 @Param1 VARCHAR(100)
AS
    SELECT HostName, DBName FROM (
        SELECT Mast_HostName AS HostName, Mast_DBName AS DBName FROM Master
        UNION ALL SELECT Pm_HostName, Pm_DBName FROM Popmast
        UNION ALL SELECT Lm_HostName, Lm_DBName FROM Levmast
        UNION ALL SELECT Ldm_HostName, Ldm_DBName FROM Loadmast
        UNION ALL SELECT Sm_HostName, Sm_DBName FROM Segmast) AS Dbs
    GROUP BY HostName, DBName ORDER BY HostName, DBName
GO

CREATE PROCEDURE PJDBs2 @Param1 VARCHAR(100)
AS
    SELECT HostName, DBName FROM (
        SELECT Mast_HostName AS HostName, Mast_DBName AS DBName FROM Master
        UNION ALL SELECT Pm_HostName, Pm_DBName FROM Popmast
        UNION ALL SELECT Lm_HostName, Lm_DBName FROM Levmast
        UNION ALL SELECT Ldm_HostName, Ldm_DBName FROM Loadmast
        UNION ALL SELECT Sm_HostName, Sm_DBName FROM Segmast) AS Dbs
    WHERE HostName = @Param1 GROUP BY HostName, DBName ORDER BY HostName, DBName
GO

CREATE PROCEDURE PJDBs3 @Param1 VARCHAR(100)
AS
    SELECT HostName, DBName FROM (
        SELECT Mast_HostName AS HostName, Mast_DBName AS DBName FROM Master
        UNION ALL SELECT Pm_HostName, Pm_DBName FROM Popmast
        UNION ALL SELECT Lm_HostName, Lm_DBName FROM Levmast
        UNION ALL SELECT Ldm_HostName, Ldm_DBName FROM Loadmast
        UNION ALL SELECT Sm_HostName, Sm_DBName FROM Segmast) AS Dbs
    WHERE DBName = @Param1 GROUP BY HostName, DBName ORDER BY HostName, DBName
GO
