-- DartPro: schema of .\Data\DartPro.mdb (an SQLite file here). The OleDb stand-in creates the
-- database from this script when the file is missing. Dates are stored as yyyy-MM-dd text.

-- 301 games (frm301)
CREATE TABLE [301] (
    [Date] TEXT,
    [Time] TEXT,
    [3 Dart Avg] REAL,
    [1 Dart Avg] REAL,
    [1] TEXT DEFAULT '',
    [2] TEXT DEFAULT '',
    [3] TEXT DEFAULT '',
    [4] TEXT DEFAULT '',
    [5] TEXT DEFAULT '',
    [6] TEXT DEFAULT '',
    [7] TEXT DEFAULT '',
    [8] TEXT DEFAULT '',
    [9] TEXT DEFAULT '',
    [10] TEXT DEFAULT '',
    [11] TEXT DEFAULT '',
    [12] TEXT DEFAULT '',
    [13] TEXT DEFAULT '',
    [14] TEXT DEFAULT '',
    [15] TEXT DEFAULT '',
    [16] TEXT DEFAULT '',
    [17] TEXT DEFAULT '',
    [18] TEXT DEFAULT '',
    [19] TEXT DEFAULT '',
    [20] TEXT DEFAULT '',
    [100+] TEXT,
    [140+] TEXT,
    [180] TEXT,
    ID INTEGER PRIMARY KEY
);

-- 501 games (frm501); ID is written by the program
CREATE TABLE [Main] (
    [Date] TEXT,
    [Time] TEXT,
    [3 Dart Avg] REAL,
    [1 Dart Avg] REAL,
    [1] TEXT DEFAULT '',
    [2] TEXT DEFAULT '',
    [3] TEXT DEFAULT '',
    [4] TEXT DEFAULT '',
    [5] TEXT DEFAULT '',
    [6] TEXT DEFAULT '',
    [7] TEXT DEFAULT '',
    [8] TEXT DEFAULT '',
    [9] TEXT DEFAULT '',
    [10] TEXT DEFAULT '',
    [11] TEXT DEFAULT '',
    [12] TEXT DEFAULT '',
    [13] TEXT DEFAULT '',
    [14] TEXT DEFAULT '',
    [15] TEXT DEFAULT '',
    [16] TEXT DEFAULT '',
    [17] TEXT DEFAULT '',
    [18] TEXT DEFAULT '',
    [19] TEXT DEFAULT '',
    [20] TEXT DEFAULT '',
    [100+] TEXT,
    [140+] TEXT,
    [180] TEXT,
    ID INTEGER PRIMARY KEY
);

-- Saved queries
CREATE VIEW Count100in301 AS SELECT SUM([100+]) AS [Sum Of 100+] FROM [301];
CREATE VIEW Count140in301 AS SELECT SUM([140+]) AS [Sum Of 140+] FROM [301];
CREATE VIEW Count180in301 AS SELECT SUM([180]) AS [Sum Of 180] FROM [301];
CREATE VIEW GlobalAverage301 AS SELECT AVG([3 Dart Avg]) AS [Avg Of 3 Dart Avg] FROM [301];
CREATE VIEW [301AverageByMonth] AS
    SELECT substr([Date], 1, 7) || '-01' AS [Date By Month],
           AVG([3 Dart Avg]) AS [Avg Of 3 Dart Avg],
           AVG([1 Dart Avg]) AS [Avg Of 1 Dart Avg]
    FROM [301] GROUP BY substr([Date], 1, 7);

CREATE VIEW Count100in501 AS SELECT SUM([100+]) AS [Sum Of 100+] FROM [Main];
CREATE VIEW Count140in501 AS SELECT SUM([140+]) AS [Sum Of 140+] FROM [Main];
CREATE VIEW Count180in501 AS SELECT SUM([180]) AS [Sum Of 180] FROM [Main];
CREATE VIEW GlobalAverage501 AS SELECT AVG([3 Dart Avg]) AS [Avg Of 3 Dart Avg] FROM [Main];
CREATE VIEW [501AverageByMonth] AS
    SELECT substr([Date], 1, 7) || '-01' AS [Date By Month],
           AVG([3 Dart Avg]) AS [Avg Of 3 Dart Avg],
           AVG([1 Dart Avg]) AS [Avg Of 1 Dart Avg]
    FROM [Main] GROUP BY substr([Date], 1, 7);

-- Average ShootOut games (frmStamina): counts of visits per score category
CREATE TABLE tblStamina (
    ID INTEGER PRIMARY KEY,
    [Date] TEXT,
    [Time] TEXT,
    Visits INTEGER,
    Average REAL,
    Below60 INTEGER,
    From60 INTEGER,
    From100 INTEGER,
    From140 INTEGER,
    Hit180 INTEGER
);

-- 501 v. Me (frm501Me): games played visit for visit against a saved game of Main; Won is 1 or 0
CREATE TABLE tbl501Me (
    ID INTEGER PRIMARY KEY,
    [Date] TEXT,
    [Time] TEXT,
    Won INTEGER NOT NULL DEFAULT 0,
    [3 Dart Avg] REAL,
    [1 Dart Avg] REAL,
    Darts INTEGER,
    [Opponent Date] TEXT,
    [Opponent Avg] REAL
);
