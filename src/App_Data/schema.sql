-- Schema of the host page's database (SQLite): src/App_Data/host.db.
-- Yes/no columns hold the text 'True' or 'False', which is what the page compares against.
-- Site 0 is "Internal" and has no row in SiteLocations.

CREATE TABLE Users (
    UserID                       TEXT PRIMARY KEY,      -- sign-in name, lower case
    FirstName                    TEXT NOT NULL DEFAULT '',
    Surname                      TEXT NOT NULL DEFAULT '',
    CultureInfo                  TEXT NOT NULL DEFAULT 'en-US',
    UserCultureInfo              TEXT NOT NULL DEFAULT '',
    ClientRSL                    TEXT NOT NULL DEFAULT 'True',
    BrowserRSL                   TEXT NOT NULL DEFAULT 'True',
    HideRSLControls              TEXT NOT NULL DEFAULT 'False',
    HideClientButtonsRemoteSites TEXT NOT NULL DEFAULT 'False',
    AllowDocuments               TEXT NOT NULL DEFAULT 'True',
    ImpersonatingUser            TEXT NOT NULL DEFAULT '',  -- 'True' while impersonating
    PassiveNode                  TEXT NOT NULL DEFAULT 'False',
    HostsLoadOnDemand            TEXT NOT NULL DEFAULT 'False',
    ScreenResolution             TEXT NOT NULL DEFAULT '1920x1080',
    ShowPasswordListIDs          TEXT NOT NULL DEFAULT 'False',
    ManualLaunchButtons          TEXT NOT NULL DEFAULT 'True',
    RSLMatchingPasswords         TEXT NOT NULL DEFAULT 'True',
    SessionRecordingWarning      TEXT NOT NULL DEFAULT 'True',
    KeySleep                     TEXT NOT NULL DEFAULT '0',
    SiteURL                      TEXT NOT NULL DEFAULT '',
    ViewAccessRequests           TEXT NOT NULL DEFAULT 'False',
    LastHostsNavTreeNode         TEXT NOT NULL DEFAULT ''
);

CREATE TABLE SiteLocations (
    SiteID       INTEGER PRIMARY KEY,
    SiteLocation TEXT NOT NULL
);

CREATE TABLE Hosts (
    HostID                     INTEGER PRIMARY KEY,
    HostName                   TEXT NOT NULL,
    Title                      TEXT NOT NULL DEFAULT '',
    SiteID                     INTEGER NOT NULL DEFAULT 0,
    HostType                   TEXT NOT NULL DEFAULT '',
    OperatingSystem            TEXT NOT NULL DEFAULT '',
    RemoteConnectionType       TEXT NOT NULL DEFAULT '',   -- RDP, SSH, Teamviewer, Telnet, VNC
    RemoteConnectionPortNumber INTEGER,
    RemoteConnectionParameters TEXT NOT NULL DEFAULT '',
    Notes                      TEXT NOT NULL DEFAULT '',
    VirtualMachine             TEXT NOT NULL DEFAULT 'False',
    VirtualMachineType         TEXT NOT NULL DEFAULT '',
    DatabaseServerType         TEXT NOT NULL DEFAULT '',   -- e.g. 'SQL Server'
    SQLInstanceName            TEXT NOT NULL DEFAULT '',
    DatabasePortNumber         INTEGER,
    InternalIP                 TEXT NOT NULL DEFAULT '',
    ExternalIP                 TEXT NOT NULL DEFAULT '',
    MACAddress                 TEXT NOT NULL DEFAULT '',
    SessionRecording           TEXT NOT NULL DEFAULT 'False'
);

CREATE TABLE PasswordLists (
    PasswordListID      INTEGER PRIMARY KEY,
    PasswordList        TEXT NOT NULL,
    TreePath            TEXT NOT NULL DEFAULT '',
    RequiresCheckOut    TEXT NOT NULL DEFAULT 'False',
    ProvideAccessReason TEXT NOT NULL DEFAULT 'False',
    CheckInHour         INTEGER NOT NULL DEFAULT 1,     -- how long a check-out lasts
    CheckInMin          INTEGER NOT NULL DEFAULT 0
);

CREATE TABLE Passwords (
    PasswordID     INTEGER PRIMARY KEY,
    PasswordListID INTEGER NOT NULL REFERENCES PasswordLists(PasswordListID),
    Title          TEXT NOT NULL DEFAULT '',
    UserName       TEXT NOT NULL DEFAULT '',
    Description    TEXT NOT NULL DEFAULT '',
    AccountType    TEXT NOT NULL DEFAULT '',   -- e.g. 'Windows', 'Active Directory', 'Linux', 'SQL Server'
    ImageFileName  TEXT NOT NULL DEFAULT '',
    HostName       TEXT NOT NULL DEFAULT '',   -- set for a local account of that host
    LinkID         INTEGER,                    -- passwords sharing a LinkID are checked out together
    CheckOutUserID TEXT,                       -- checked out to this user ...
    CheckOutUntil  TEXT                        -- ... until then ('yyyy-MM-dd HH:mm:ss', local time)
);

-- Credentials linked to a host for remote sessions; SQLServer = 'True' for the SQL Server
-- credentials. A SQL link with no PasswordID stands for "the currently logged in AD account".
CREATE TABLE HostCredentials (
    HostCredentialID INTEGER PRIMARY KEY,
    HostID           INTEGER NOT NULL REFERENCES Hosts(HostID),
    PasswordID       INTEGER REFERENCES Passwords(PasswordID),
    SQLServer        TEXT NOT NULL DEFAULT 'False'
);

CREATE TABLE Documents (
    DocumentID          INTEGER PRIMARY KEY,
    HostID              INTEGER NOT NULL REFERENCES Hosts(HostID),
    DocumentName        TEXT NOT NULL,
    DocumentDescription TEXT NOT NULL DEFAULT '',
    DocumentContent     TEXT NOT NULL DEFAULT '',
    Modified            DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
    ModifiedBy          TEXT NOT NULL DEFAULT ''
);

CREATE TABLE ExternalLinks (
    LinkID      INTEGER PRIMARY KEY,
    HostID      INTEGER NOT NULL REFERENCES Hosts(HostID),
    URL         TEXT NOT NULL,
    Description TEXT NOT NULL DEFAULT ''
);

-- A row grants the feature to the user.
CREATE TABLE FeaturePermissions (
    UserID  TEXT NOT NULL,
    Feature TEXT NOT NULL,
    PRIMARY KEY (UserID, Feature)
);

-- Page size per user, grid and screen resolution; 0 shows all rows.
CREATE TABLE GridSettings (
    UserID           TEXT NOT NULL,
    GridName         TEXT NOT NULL,
    ScreenResolution TEXT NOT NULL,
    PageSize         INTEGER NOT NULL,
    PRIMARY KEY (UserID, GridName, ScreenResolution)
);

CREATE TABLE SessionRecordings (
    SessionRecordingID INTEGER PRIMARY KEY,
    HostName           TEXT NOT NULL,
    UserID             TEXT NOT NULL,
    UserName           TEXT NOT NULL DEFAULT '',
    ConnectionType     TEXT NOT NULL DEFAULT '',
    SiteID             INTEGER,
    StartTime          DATETIME NOT NULL
);

CREATE TABLE Auditing (
    AuditID        INTEGER PRIMARY KEY,
    Activity       TEXT NOT NULL,
    Description    TEXT NOT NULL DEFAULT '',
    UserID         TEXT,
    PasswordListID INTEGER,
    PasswordID     INTEGER,
    HostID         INTEGER,
    AuditDate      DATETIME NOT NULL
);

-- Name/value settings; ThemeColour is the page's .BaseColor, e.g. '#1F6FB2'.
CREATE TABLE Settings (
    Name  TEXT PRIMARY KEY,
    Value TEXT NOT NULL
);

CREATE TABLE DebugLog (
    DebugID  INTEGER PRIMARY KEY,
    Type     TEXT NOT NULL,
    Message  TEXT NOT NULL,
    Level    TEXT NOT NULL,
    UserID   TEXT,
    LoggedAt DATETIME NOT NULL
);
