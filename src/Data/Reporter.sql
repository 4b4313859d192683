-- Reporter.mdb in the program folder: the report buffer Module1.Go_For_Crystal fills through
-- Open_Report_Connection (one Master row of header fields, one Details row per grid line).
CREATE TABLE Master (
    S_no INTEGER,
    Field1 TEXT COLLATE NOCASE,
    Field2 TEXT COLLATE NOCASE,
    Field3 TEXT COLLATE NOCASE,
    Field4 TEXT COLLATE NOCASE,
    Field5 TEXT COLLATE NOCASE,
    Field6 TEXT COLLATE NOCASE,
    Field7 TEXT COLLATE NOCASE,
    Field8 TEXT COLLATE NOCASE,
    Field9 TEXT COLLATE NOCASE,
    Field10 TEXT COLLATE NOCASE,
    Field11 TEXT COLLATE NOCASE,
    Field12 TEXT COLLATE NOCASE
);

CREATE TABLE Details (
    S_no INTEGER,
    Field1 TEXT COLLATE NOCASE,
    Field2 TEXT COLLATE NOCASE,
    Field3 TEXT COLLATE NOCASE,
    Field4 TEXT COLLATE NOCASE,
    Field5 TEXT COLLATE NOCASE,
    Field6 TEXT COLLATE NOCASE,
    Field7 TEXT COLLATE NOCASE,
    Field8 TEXT COLLATE NOCASE,
    Field9 TEXT COLLATE NOCASE,
    Field10 TEXT COLLATE NOCASE,
    Field11 TEXT COLLATE NOCASE,
    Field12 TEXT COLLATE NOCASE
);
