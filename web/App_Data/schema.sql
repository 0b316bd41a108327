-- The database of the bulk copy/move page. The start command loads this file into
-- App_Data/security.db when that file is absent.

CREATE TABLE PasswordLists (
    PasswordListID INTEGER PRIMARY KEY,
    PasswordList TEXT NOT NULL,
    Description TEXT NOT NULL DEFAULT '',
    -- "\" for a list at the root, else the path of its folders, e.g. "\IT\Servers".
    TreePath TEXT NOT NULL DEFAULT '\',
    Folder BOOLEAN NOT NULL DEFAULT 0,
    -- A file name in /images/LookupImages/, or '' for the default icon.
    ImageFileName TEXT NOT NULL DEFAULT '',
    -- Passwords move between lists only when both lists' settings are the same.
    GenericFieldSettings TEXT NOT NULL DEFAULT ''
);

CREATE TABLE Passwords (
    PasswordID INTEGER PRIMARY KEY,
    PasswordListID INTEGER NOT NULL REFERENCES PasswordLists (PasswordListID),
    Title TEXT NOT NULL,
    UserName TEXT NOT NULL DEFAULT '',
    Password TEXT NOT NULL DEFAULT '',
    Description TEXT NOT NULL DEFAULT '',
    PasswordResetEnabled BOOLEAN NOT NULL DEFAULT 0,
    -- For a copy made with Copy & Link: the password it was copied from.
    LinkedPasswordID INTEGER REFERENCES Passwords (PasswordID)
);

-- The security administrator roles that each user holds, e.g. 'PS Password Lists'.
CREATE TABLE SecurityAdminRoles (
    UserID TEXT NOT NULL,
    Role TEXT NOT NULL,
    PRIMARY KEY (UserID, Role)
);

CREATE TABLE Auditing (
    AuditID INTEGER PRIMARY KEY,
    AuditDate TEXT NOT NULL,
    UserID TEXT NOT NULL,
    PasswordID INTEGER NOT NULL,
    Activity TEXT NOT NULL,
    Description TEXT NOT NULL
);
