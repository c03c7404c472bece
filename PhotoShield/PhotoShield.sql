-- PhotoShield catalogue: the tables the program uses, in SQLite form.
-- Where the catalogue is reached through the OleDb stand-in, a missing database file is created
-- from this script, and every connection switches foreign keys on (PRAGMA foreign_keys = ON).
-- Names compare without regard to case, as in Jet. The unique keys make a repeated catalogue
-- update fail instead of adding the same folder, photo or link twice.

CREATE TABLE Folder (
    FolderID    INTEGER PRIMARY KEY,
    FolderName  TEXT COLLATE NOCASE UNIQUE,
    Description TEXT
);

CREATE TABLE Photo (
    PhotoID     INTEGER PRIMARY KEY,
    FolderID    INTEGER REFERENCES Folder (FolderID),
    FileName    TEXT COLLATE NOCASE,
    FileDate    DATETIME,
    Description TEXT,
    UNIQUE (FolderID, FileName)
);

CREATE TABLE Event (
    EventID     INTEGER PRIMARY KEY,
    EventName   TEXT NOT NULL COLLATE NOCASE UNIQUE,
    Description TEXT
);

CREATE TABLE Person (
    PersonID    INTEGER PRIMARY KEY,
    PersonName  TEXT NOT NULL COLLATE NOCASE UNIQUE,
    Description TEXT
);

CREATE TABLE Keyword (
    KeywordID   INTEGER PRIMARY KEY,
    KeywordName TEXT NOT NULL COLLATE NOCASE UNIQUE,
    Description TEXT
);

CREATE TABLE Place (
    PlaceID     INTEGER PRIMARY KEY,
    PlaceName   TEXT NOT NULL COLLATE NOCASE UNIQUE,
    Description TEXT
);

CREATE TABLE PhotoEvent (
    PhotoID INTEGER NOT NULL REFERENCES Photo (PhotoID),
    EventID INTEGER NOT NULL REFERENCES Event (EventID),
    PRIMARY KEY (PhotoID, EventID)
);

CREATE TABLE PhotoKeyword (
    PhotoID   INTEGER NOT NULL REFERENCES Photo (PhotoID),
    KeywordID INTEGER NOT NULL REFERENCES Keyword (KeywordID),
    PRIMARY KEY (PhotoID, KeywordID)
);

CREATE TABLE PhotoPerson (
    PhotoID  INTEGER NOT NULL REFERENCES Photo (PhotoID),
    PersonID INTEGER NOT NULL REFERENCES Person (PersonID),
    PRIMARY KEY (PhotoID, PersonID)
);

CREATE TABLE PhotoPlace (
    PhotoID INTEGER NOT NULL REFERENCES Photo (PhotoID),
    PlaceID INTEGER NOT NULL REFERENCES Place (PlaceID),
    PRIMARY KEY (PhotoID, PlaceID)
);
