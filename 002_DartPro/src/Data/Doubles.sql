-- Doubles: schema of .\Data\Doubles.mdb (an SQLite file here). The OleDb stand-in creates the
-- database from this script when the file is missing. Dates are stored as yyyy-MM-dd text.

-- Round The Board games (frmDoubles); Bull is 1 or 0
CREATE TABLE tblDoubles (
    ID INTEGER PRIMARY KEY,
    [Date] DATETIME,
    [Time] TEXT,
    Percentage REAL,
    Bull BOOLEAN NOT NULL DEFAULT 0
);

-- Saved queries: the average percentage per month
CREATE VIEW qDoubles AS
    SELECT substr([Date], 1, 7) || '-01' AS [Date By Month], AVG(Percentage) AS [Avg Of Percentage]
    FROM tblDoubles GROUP BY substr([Date], 1, 7);
CREATE VIEW qDoublesWithBull AS
    SELECT substr([Date], 1, 7) || '-01' AS DateByMonthWithBull, AVG(Percentage) AS AvgPercWithBull
    FROM tblDoubles WHERE Bull <> 0 GROUP BY substr([Date], 1, 7);
CREATE VIEW qDoublesWithOutBull AS
    SELECT substr([Date], 1, 7) || '-01' AS DateByMonthWithOutBull, AVG(Percentage) AS AvgPercWithOutBull
    FROM tblDoubles WHERE Bull = 0 GROUP BY substr([Date], 1, 7);

-- Target Practice (frmTargetPractice): MPR is 1 (Score = marks per round) or 0 (Score = hits as a
-- fraction of the darts thrown); Number is 1-20 or 25 (bull); Part is the Division 0-4
CREATE TABLE tblTargetPractice (
    ID INTEGER PRIMARY KEY,
    [Date] TEXT,
    [Time] TEXT,
    MPR INTEGER NOT NULL DEFAULT 0,
    [Number] INTEGER,
    Part INTEGER,
    Rounds INTEGER,
    Hits INTEGER,
    Score REAL
);
