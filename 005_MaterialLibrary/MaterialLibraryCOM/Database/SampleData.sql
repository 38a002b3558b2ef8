-- A small sample set for the default database.

INSERT INTO MaterialClass (MaterialClassID, ClassName) VALUES
    (1, 'Carbon and Alloy Steel'),
    (2, 'Stainless Steel'),
    (3, 'Aluminum');

INSERT INTO Material (MaterialID, MaterialClassID, CommonName, UnifiedNumber, ASTM, SAE, MaterialName5, Description) VALUES
    (1, 1, '1018 Steel', 'G10180', 'A108', '1018', '', 'Low carbon steel, cold drawn.'),
    (2, 1, '4140 Steel', 'G41400', 'A29', '4140', 'Chromoly', 'Chromium-molybdenum alloy steel, annealed.'),
    (3, 2, '304 Stainless', 'S30400', 'A240', '30304', '', 'Austenitic stainless steel.'),
    (4, 3, '6061-T6 Aluminum', 'A96061', 'B221', '', '', 'Heat treated wrought aluminum alloy.'),
    (5, 3, '7075-T6 Aluminum', 'A97075', 'B209', '', '', 'High strength aluminum alloy.');

INSERT INTO MaterialDuty (MaterialDutyID, DutyName) VALUES
    (1, 'Light Duty'),
    (2, 'Medium Duty'),
    (3, 'Heavy Duty');

INSERT INTO MaterialSFOp (OpID, OpName, Label1, Label2, Label3, Label4, Label5) VALUES
    (1, 'Turning', 'Speed (SFM)', 'Feed (IPR)', 'Depth of Cut (in)', '', ''),
    (2, 'Drilling', 'Speed (SFM)', 'Feed (IPR)', 'Peck Depth (xD)', '', ''),
    (3, 'Reaming', 'Speed (SFM)', 'Feed (IPR)', 'Stock Allowance (in)', '', ''),
    (4, 'Tapping', 'Speed (SFM)', 'Feed (IPR)', '', '', ''),
    (9, 'Milling', 'Speed (SFM)', 'Feed (IPT)', 'Radial Width (%)', 'Axial Depth (xD)', '');

INSERT INTO MaterialToolName (ToolNameID, ToolName, OpID) VALUES
    (1, 'Carbide Insert', 1),
    (2, 'HSS Tool Bit', 1),
    (3, 'HSS Drill', 2),
    (4, 'Carbide Drill', 2),
    (5, 'HSS Reamer', 3),
    (6, 'HSS Tap', 4),
    (7, 'HSS End Mill', 9),
    (8, 'Carbide End Mill', 9);

-- Speeds and feeds for every material, tool and duty: a base per tool scaled by material and duty.
WITH
    mat (MaterialID, k) AS (VALUES (1, 1.0), (2, 0.75), (3, 0.6), (4, 3.0), (5, 2.5)),
    tool (ToolNameID, speed, feed, v3, v4) AS (VALUES
        (1, 600, 0.012, 0.1, NULL), (2, 120, 0.008, 0.05, NULL), (3, 90, 0.006, 3, NULL),
        (4, 300, 0.008, 5, NULL), (5, 60, 0.01, 0.01, NULL), (6, 40, 0.05, NULL, NULL),
        (7, 100, 0.002, 50, 1), (8, 400, 0.003, 50, 1)),
    duty (MaterialDutyID, d) AS (VALUES (1, 1.1), (2, 1.0), (3, 0.85))
INSERT INTO MaterialSpeedFeed (MaterialID, ToolNameID, MaterialDutyID, OpID, Value1, Value2, Value3, Value4, Value5)
SELECT mat.MaterialID, tool.ToolNameID, duty.MaterialDutyID, t.OpID,
       round(tool.speed * mat.k * duty.d), round(tool.feed * duty.d, 4), tool.v3, tool.v4, NULL
FROM mat, tool, duty, MaterialToolName t
WHERE t.ToolNameID = tool.ToolNameID;

-- Axial depth-of-cut rules for milling.
WITH rule (AxialPercentBuried, FeedRatePercent) AS (VALUES (50, 100), (100, 75), (150, 50))
INSERT INTO MaterialAxialDOC (MaterialID, ToolNameID, MaterialDutyID, OpID, AxialPercentBuried, FeedRatePercent)
SELECT m.MaterialID, t.ToolNameID, d.MaterialDutyID, 9, rule.AxialPercentBuried, rule.FeedRatePercent
FROM Material m, MaterialToolName t, MaterialDuty d, rule
WHERE t.OpID = 9;

INSERT INTO MaterialArchive (ArchiveID, Name1, Name2, Name3, Name4, Description, MaterialClassID) VALUES
    (1, '1045 Steel', 'G10450', 'A29', '1045', 'Medium carbon steel.', 1),
    (2, '316 Stainless', 'S31600', 'A240', '30316', 'Molybdenum bearing austenitic stainless steel.', 2);

INSERT INTO MaterialArchiveData (ArchiveID, ClassName, OpIndex, ToolName, ColData, SFData) VALUES
    (1, 'Medium Duty', 1, 'Carbide Insert', 1, 500), (1, 'Medium Duty', 1, 'Carbide Insert', 2, 0.01),
    (1, 'Medium Duty', 2, 'HSS Drill', 1, 70), (1, 'Medium Duty', 2, 'HSS Drill', 2, 0.006),
    (1, 'Heavy Duty', 1, 'Carbide Insert', 1, 420), (1, 'Heavy Duty', 1, 'Carbide Insert', 2, 0.008),
    (2, 'Medium Duty', 1, 'Carbide Insert', 1, 330), (2, 'Medium Duty', 1, 'Carbide Insert', 2, 0.007),
    (2, 'Medium Duty', 9, 'Carbide End Mill', 1, 250), (2, 'Medium Duty', 9, 'Carbide End Mill', 2, 0.002);
