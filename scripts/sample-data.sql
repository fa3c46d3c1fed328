-- Sample data for src/App_Data/host.db (SQLite, made from src/App_Data/schema.sql).
-- Loaded by `scripts/start --sample`; INSERT OR REPLACE, so loading it again resets these rows.
-- Open a host at /hosts/host.aspx?SortSeed=<code> (sign in as alice):
--   HostID 1 web01 RDP, site 0 Internal ............ SortSeed=08
--   HostID 2 lin01 SSH, Internal .................... SortSeed=0B
--   HostID 3 tv01  Teamviewer, Internal ............. SortSeed=0A
--   HostID 4 tel01 Telnet, Internal, no linked credentials (local accounts shown) ... SortSeed=0D
--   HostID 5 vnc01 VNC, site 1 London ............... SortSeed=0C
--   HostID 6 sql01 RDP + SQL Server SQLEXPRESS,1433 . SortSeed=0F

INSERT OR REPLACE INTO Users (UserID, FirstName, Surname, CultureInfo, UserCultureInfo, ClientRSL, BrowserRSL, HideRSLControls,
    HideClientButtonsRemoteSites, AllowDocuments, ImpersonatingUser, PassiveNode, HostsLoadOnDemand, ScreenResolution,
    ShowPasswordListIDs, ManualLaunchButtons, RSLMatchingPasswords, SessionRecordingWarning, KeySleep, SiteURL, ViewAccessRequests)
VALUES
    ('alice', 'Alice', 'Archer', 'en-US', 'en-US', 'True', 'True', 'False', 'False', 'True', '', 'False', 'False', '1920x1080',
     'True', 'True', 'True', 'True', '0', 'http://127.0.0.1:8080', 'False'),
    ('bob',   'Bob',   'Baker',  'en-US', '',      'True', 'True', 'False', 'False', 'True', '', 'False', 'False', '1920x1080',
     'False', 'True', 'True', 'False', '0', 'http://127.0.0.1:8080', 'False');

INSERT OR REPLACE INTO SiteLocations (SiteID, SiteLocation) VALUES (1, 'London');

INSERT OR REPLACE INTO Hosts (HostID, HostName, Title, SiteID, HostType, OperatingSystem, RemoteConnectionType, RemoteConnectionPortNumber,
    RemoteConnectionParameters, Notes, VirtualMachine, VirtualMachineType, DatabaseServerType, SQLInstanceName, DatabasePortNumber,
    InternalIP, ExternalIP, MACAddress, SessionRecording)
VALUES
    (1, 'web01', 'Intranet web server', 0, 'Windows', 'Windows Server 2019', 'RDP', 3389, '', '<b>Patch</b> on Tuesdays.',
     'True', 'Hyper-V', '', '', NULL, '10.0.0.11', '203.0.113.11', '00:15:5D:00:00:11', 'False'),
    (2, 'lin01', '', 0, 'Linux', 'Debian 12', 'SSH', 22, '', '', 'False', '', '', '', NULL, '10.0.0.12', '', '00:15:5D:00:00:12', 'False'),
    (3, 'tv01', 'Support desktop', 0, 'Windows', 'Windows 11', 'Teamviewer', NULL, '', '', 'False', '', '', '', NULL, '10.0.0.13', '', '', 'False'),
    (4, 'tel01', 'Old switch', 0, 'Linux', 'Embedded Linux', 'Telnet', 23, '', '', 'False', '', '', '', NULL, '10.0.0.14', '', '', 'False'),
    (5, 'vnc01', 'London kiosk', 1, 'Windows', 'Windows 10', 'VNC', 5900, '', '', 'True', 'VMware', '', '', NULL, '10.1.0.15', '', '', 'False'),
    (6, 'sql01', 'Database server', 0, 'Windows', 'Windows Server 2022', 'RDP', 3389, '', '', 'False', '', 'SQL Server', 'SQLEXPRESS', 1433,
     '10.0.0.16', '', '00:15:5D:00:00:16', 'True');

INSERT OR REPLACE INTO PasswordLists (PasswordListID, PasswordList, TreePath, RequiresCheckOut, ProvideAccessReason, CheckInHour, CheckInMin)
VALUES
    (1, 'Windows Servers', 'Infrastructure', 'False', 'False', 1, 0),
    (2, 'Linux Servers', 'Infrastructure', 'False', 'False', 1, 0),
    (3, 'Database Accounts', 'Databases', 'True', 'False', 2, 30),   -- checked out on launch
    (4, 'Local Accounts', 'Infrastructure', 'False', 'True', 1, 0);   -- a reason is required

INSERT OR REPLACE INTO Passwords (PasswordID, PasswordListID, Title, UserName, Description, AccountType, ImageFileName, HostName, LinkID, CheckOutUserID, CheckOutUntil)
VALUES
    (101, 1, 'Domain admin', 'corp\administrator', 'Domain administrator', 'Active Directory', '', '', NULL, NULL, NULL),
    (102, 1, 'Web operations', 'corp\webops', '', 'Windows', '', '', NULL, NULL, NULL),
    (103, 2, 'Linux root', 'root', '', 'Linux', '', '', NULL, NULL, NULL),
    (104, 1, 'Teamviewer account', 'support@example.com', '', 'Teamviewer', '', '', NULL, NULL, NULL),
    (105, 2, 'VNC operator', 'vncop', '', 'Windows', '', '', NULL, NULL, NULL),
    (106, 3, 'Web database owner', 'corp\webdbo', 'Checked out to bob', 'Windows', '', '', NULL, 'bob', '2099-12-31 23:59:59'),
    -- local accounts (HostName), not linked
    (107, 4, 'tel01 local admin', 'admin', '', 'Linux', '', 'tel01', NULL, NULL, NULL),
    (108, 4, 'tel01 Windows account', 'tel01\user', 'Dropped by the page for Telnet', 'Windows', '', 'tel01', NULL, NULL, NULL),
    (109, 4, 'sql01 sa', 'sa', '', 'SQL Server', '', 'sql01', NULL, NULL, NULL),
    (110, 4, 'sql01 local administrator', 'sql01\Administrator', '', 'Windows', '', 'sql01', NULL, NULL, NULL),
    -- linked SQL Server credential
    (111, 3, 'SQL admin', 'sqladmin', 'SQL login', 'SQL Server', '', '', NULL, NULL, NULL);

INSERT OR REPLACE INTO HostCredentials (HostCredentialID, HostID, PasswordID, SQLServer)
VALUES
    (1, 1, 101, 'False'),
    (2, 1, 102, 'False'),
    (3, 1, 106, 'False'),
    (4, 2, 103, 'False'),
    (5, 3, 104, 'False'),
    (6, 5, 105, 'False'),
    (7, 6, 101, 'False'),
    (8, 6, 111, 'True'),
    (9, 6, NULL, 'True');   -- "currently logged in AD account"

INSERT OR REPLACE INTO Documents (DocumentID, HostID, DocumentName, DocumentDescription, DocumentContent, Modified, ModifiedBy)
VALUES
    (1, 1, 'runbook.txt', 'Restart steps', 'Stop the app pool, then start it again.', '2024-03-01 09:30:00', 'alice'),
    (2, 1, 'notes.html', 'Notes page', '<h1>web01</h1><p>Owner: web team</p><script>alert(1)</script>', '2024-03-02 14:00:00', 'alice');

INSERT OR REPLACE INTO ExternalLinks (LinkID, HostID, URL, Description)
VALUES
    (1, 1, 'https://intranet.example.com/web01', 'Web01 wiki'),
    (2, 1, 'https://monitoring.example.com/web01', 'Monitoring');

INSERT OR REPLACE INTO FeaturePermissions (UserID, Feature)
VALUES
    ('alice', 'Host Document and External Link Permissions'),
    ('alice', 'Hosts Folder Permissions'),
    ('alice', 'Host Permissions'),
    ('alice', 'Remote Session Credential Permissions'),
    ('alice', 'Record Remote Sessions');

INSERT OR REPLACE INTO Settings (Name, Value) VALUES ('ThemeColour', '#1F6FB2');
