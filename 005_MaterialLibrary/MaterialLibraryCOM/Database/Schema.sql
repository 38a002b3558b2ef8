-- Schema of the material library database (.meb, SQLite).
-- Feeds and speeds: each operation names up to five values (Label1-Label5); a speeds and feeds
-- row holds them as Value1-Value5, Value1 being the speed and Value2 the feed.

CREATE TABLE MaterialClass (
    MaterialClassID INTEGER PRIMARY KEY AUTOINCREMENT,
    ClassName TEXT NOT NULL
);

CREATE TABLE Material (
    MaterialID INTEGER PRIMARY KEY AUTOINCREMENT,
    MaterialClassID INTEGER NOT NULL REFERENCES MaterialClass (MaterialClassID),
    CommonName TEXT NOT NULL,
    UnifiedNumber TEXT NOT NULL DEFAULT '',
    ASTM TEXT NOT NULL DEFAULT '',
    SAE TEXT NOT NULL DEFAULT '',
    MaterialName5 TEXT NOT NULL DEFAULT '',
    MaterialName6 TEXT NOT NULL DEFAULT '',
    MaterialName7 TEXT NOT NULL DEFAULT '',
    MaterialName8 TEXT NOT NULL DEFAULT '',
    MaterialName9 TEXT NOT NULL DEFAULT '',
    MaterialName10 TEXT NOT NULL DEFAULT '',
    Description TEXT NOT NULL DEFAULT '',
    Active INTEGER NOT NULL DEFAULT 1
);

-- Machine duties.
CREATE TABLE MaterialDuty (
    MaterialDutyID INTEGER PRIMARY KEY AUTOINCREMENT,
    DutyName TEXT NOT NULL
);

-- Operations and the labels of their five values.
CREATE TABLE MaterialSFOp (
    OpID INTEGER PRIMARY KEY,
    OpName TEXT NOT NULL,
    Label1 TEXT NOT NULL DEFAULT '',
    Label2 TEXT NOT NULL DEFAULT '',
    Label3 TEXT NOT NULL DEFAULT '',
    Label4 TEXT NOT NULL DEFAULT '',
    Label5 TEXT NOT NULL DEFAULT ''
);

-- Tool names, each belonging to one operation.
CREATE TABLE MaterialToolName (
    ToolNameID INTEGER PRIMARY KEY AUTOINCREMENT,
    ToolName TEXT NOT NULL,
    OpID INTEGER NOT NULL REFERENCES MaterialSFOp (OpID)
);

CREATE TABLE MaterialSpeedFeed (
    SpeedFeedID INTEGER PRIMARY KEY AUTOINCREMENT,
    MaterialID INTEGER NOT NULL,
    ToolNameID INTEGER NOT NULL,
    MaterialDutyID INTEGER NOT NULL,
    OpID INTEGER NOT NULL,
    Value1 REAL,
    Value2 REAL,
    Value3 REAL,
    Value4 REAL,
    Value5 REAL
);
CREATE INDEX IX_MaterialSpeedFeed ON MaterialSpeedFeed (MaterialID, ToolNameID, MaterialDutyID, OpID);

-- Axial depth of cut: the feed rate to use for a share of the tool buried in the cut.
CREATE TABLE MaterialAxialDOC (
    AxialMeasureID INTEGER PRIMARY KEY AUTOINCREMENT,
    MaterialID INTEGER NOT NULL,
    ToolNameID INTEGER NOT NULL,
    MaterialDutyID INTEGER NOT NULL,
    OpID INTEGER NOT NULL,
    AxialPercentBuried REAL NOT NULL,
    FeedRatePercent REAL NOT NULL
);

-- Archived materials, kept in the older database's form: Name1-Name4 are the common name, unified
-- number, ASTM and SAE; each data row is one value (ColData 1-5) of a machine duty (ClassName),
-- operation (OpIndex) and tool.
CREATE TABLE MaterialArchive (
    ArchiveID INTEGER PRIMARY KEY AUTOINCREMENT,
    Name1 TEXT NOT NULL,
    Name2 TEXT NOT NULL DEFAULT '',
    Name3 TEXT NOT NULL DEFAULT '',
    Name4 TEXT NOT NULL DEFAULT '',
    Description TEXT NOT NULL DEFAULT '',
    MaterialClassID INTEGER
);

CREATE TABLE MaterialArchiveData (
    ArchiveID INTEGER NOT NULL REFERENCES MaterialArchive (ArchiveID),
    ClassName TEXT NOT NULL,
    OpIndex INTEGER NOT NULL,
    ToolName TEXT NOT NULL,
    ColData INTEGER NOT NULL,
    SFData REAL
);

-- Import staging: materials (and their data, in the same form as the archive) waiting to be moved
-- into the library.
CREATE TABLE ImportMaterial (
    ImportMaterialID INTEGER PRIMARY KEY AUTOINCREMENT,
    Name1 TEXT NOT NULL,
    Name2 TEXT NOT NULL DEFAULT '',
    Name3 TEXT NOT NULL DEFAULT '',
    Name4 TEXT NOT NULL DEFAULT '',
    Description TEXT NOT NULL DEFAULT '',
    MaterialClassID INTEGER
);

CREATE TABLE ImportMaterialData (
    ImportMaterialID INTEGER NOT NULL REFERENCES ImportMaterial (ImportMaterialID),
    ClassName TEXT NOT NULL,
    OpIndex INTEGER NOT NULL,
    ToolName TEXT NOT NULL,
    ColData INTEGER NOT NULL,
    SFData REAL
);
