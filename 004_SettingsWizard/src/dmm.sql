-- The dmm database: its schema and first rows. The build makes dmm.mdb (a SQLite file that the
-- OLE DB stand-in opens) from this file in the output folder.
CREATE TABLE Setups (
    UserID INTEGER PRIMARY KEY,
    SIMPIN TEXT,
    RedirectNumber TEXT,
    RingsBeforeRedirect INTEGER,
    recieveCallsFromAny BOOLEAN,
    RedirectonlytoSkype BOOLEAN,
    redirectSkypeName TEXT,
    SkypeToPhoneDisable BOOLEAN,
    [Language] INTEGER
);
CREATE TABLE receiveLists (
    UserID INTEGER,
    receiveList TEXT
);
CREATE TABLE Languages (
    id INTEGER PRIMARY KEY,
    SRing TEXT,
    SDirectForward TEXT
);
INSERT INTO Setups VALUES (1, '', '', 1, 0, 0, '', 1, 1);
INSERT INTO receiveLists VALUES (1, 'yourphone');
INSERT INTO Languages VALUES (1, 'rings', 'Direct forwarding');
