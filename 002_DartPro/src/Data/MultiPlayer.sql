-- MultiPlayer: schema of .\Data\MultiPlayer.mdb (an SQLite file here). The OleDb stand-in creates the
-- database from this script when the file is missing. Dates are stored as yyyy-MM-dd text.

-- Local Cricket matches (frmCricketL)
CREATE TABLE tblCricket (
    ID INTEGER PRIMARY KEY,
    [Date] DATETIME,
    [Time] TEXT,
    Winner TEXT,
    Player1 TEXT,
    MPR1 REAL,
    BestLeg1 REAL,
    Player2 TEXT,
    MPR2 REAL,
    BestLeg2 REAL,
    LegsPlayed INTEGER
);

-- Single Cricket games (frmCricket)
CREATE TABLE tblSingleCricket (
    ID INTEGER PRIMARY KEY,
    [Date] TEXT,
    [Time] TEXT,
    Darts INTEGER,
    Marks INTEGER,
    MPR REAL,
    Points INTEGER
);

-- Remote 501 matches (frm1on1Remote); each side saves its own copy. Avg1/Avg2 are 3-dart match averages.
CREATE TABLE tbl1on1Remote (
    ID INTEGER PRIMARY KEY,
    [Date] DATETIME,
    [Time] TEXT,
    Winner TEXT,
    Player1 TEXT,
    Avg1 REAL,
    Player2 TEXT,
    Avg2 REAL,
    Sets INTEGER,
    Legs INTEGER
);

-- Local 501 matches (frm1on1). Avg1/Avg2 are 3-dart match averages, BestLeg1/BestLeg2 each
-- player's best 3-dart leg average; Sets and Legs are the match length (best of).
CREATE TABLE tbl1on1 (
    ID INTEGER PRIMARY KEY,
    [Date] DATETIME,
    [Time] TEXT,
    Winner TEXT,
    Player1 TEXT,
    Avg1 REAL,
    BestLeg1 REAL,
    Player2 TEXT,
    Avg2 REAL,
    BestLeg2 REAL,
    Sets INTEGER,
    Legs INTEGER
);
