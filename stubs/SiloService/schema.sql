-- Schema of the SiloService stand-in's SQLite database: the tables and columns that ActiveAPI
-- reads and writes. Loaded when the database file is new.
CREATE TABLE API (
    IDKey INTEGER PRIMARY KEY AUTOINCREMENT,
    Batch INT NOT NULL DEFAULT 0,
    Ready INT NOT NULL DEFAULT 1,
    Done INT NOT NULL DEFAULT 0,
    Client VARCHAR(100) NOT NULL DEFAULT '',
    ClientCode VARCHAR(100) NOT NULL DEFAULT '',
    APIKey VARCHAR(200) NOT NULL DEFAULT '',
    SecretKey VARCHAR(200) DEFAULT '',
    LastAPICall DATETIME NOT NULL DEFAULT (datetime('now', 'localtime')),
    LastAPIData DATETIME,
    LastResponse VARCHAR(640),
    CycleStarted DATETIME,
    CycleEnded DATETIME,
    APIReturned DATETIME
);

CREATE TABLE APIBuffer (
    IDBuffer INTEGER PRIMARY KEY AUTOINCREMENT,
    SiteID INTEGER,
    AssetID INTEGER,
    Serial VARCHAR(100),
    EventType VARCHAR(100),
    Tag VARCHAR(200),
    EventDate DATETIME,
    ReceivedDate DATETIME,
    Legacy VARCHAR(100),
    Longitude FLOAT,
    Latitude FLOAT,
    GPSDate DATETIME
);

CREATE TABLE Assets (
    IDAsset INTEGER PRIMARY KEY AUTOINCREMENT,
    IDSite INT,
    Asset VARCHAR(200),
    [Device id] INT,
    ID VARCHAR(100),
    Serial VARCHAR(100),
    IMEI VARCHAR(100),
    Cell VARCHAR(50)
);

CREATE TABLE ImportClientCodes (
    client_id VARCHAR(100),
    client_name VARCHAR(200)
);
