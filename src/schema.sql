-- The database behind ~/hosts/default.aspx. The start command creates it from this file when it
-- is missing.
CREATE TABLE Hosts (
    HostID INTEGER PRIMARY KEY,
    HostName TEXT NOT NULL,
    HostType TEXT NOT NULL CHECK (HostType IN ('Windows', 'Linux', 'Unix', 'Firewall', 'Router', 'Switch', 'Out-Of-Band')),
    Managed INTEGER NOT NULL DEFAULT 1
);

CREATE TABLE PasswordLists (
    PasswordListID INTEGER PRIMARY KEY,
    TreePath TEXT NOT NULL,
    ImageFileName TEXT
);

CREATE TABLE Passwords (
    PasswordID INTEGER PRIMARY KEY,
    PasswordListID INTEGER NOT NULL REFERENCES PasswordLists (PasswordListID),
    Title TEXT NOT NULL,
    UserName TEXT,
    PasswordResetsEnabled INTEGER NOT NULL DEFAULT 0
);

CREATE TABLE Documents (
    DocumentID INTEGER PRIMARY KEY,
    DocumentType TEXT NOT NULL CHECK (DocumentType IN ('Folder', 'Host'))
);

CREATE TABLE RemoteSessionCredentials (
    CredentialID INTEGER PRIMARY KEY,
    Description TEXT NOT NULL,
    HostName TEXT NOT NULL,
    SiteLocation TEXT,
    RemoteConnectionType TEXT NOT NULL,
    PasswordID INTEGER REFERENCES Passwords (PasswordID)
);

-- The grid layout that each user saved: page size (0 for all rows on one page), sort, filter
-- expression, and each filtered column's text as "UniqueName<tab>text" lines.
CREATE TABLE GridLayouts (
    UserName TEXT PRIMARY KEY,
    PageSize INTEGER NOT NULL,
    SortExpression TEXT NOT NULL,
    FilterExpression TEXT NOT NULL,
    ColumnFilters TEXT NOT NULL
);
