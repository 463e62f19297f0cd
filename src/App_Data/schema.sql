-- The site's SQLite database: only the tables and columns that the wizard page's classes read or write.

CREATE TABLE Users (
    UserID TEXT PRIMARY KEY,
    FirstName TEXT NOT NULL,
    Surname TEXT NOT NULL,
    AddPasswordListWizard BOOLEAN NOT NULL DEFAULT 1
);

-- One row: the site's styling.
CREATE TABLE SystemSettings (
    FontFamily TEXT NOT NULL,
    FontSize TEXT NOT NULL,
    TitleColour TEXT NOT NULL
);

CREATE TABLE PasswordListTemplates (
    PasswordListTemplateID INTEGER PRIMARY KEY,
    PasswordList TEXT NOT NULL,
    Description TEXT NOT NULL DEFAULT '',
    ImageFileName TEXT NOT NULL DEFAULT '',
    Inbuilt BOOLEAN NOT NULL DEFAULT 0,
    ShowURL BOOLEAN NOT NULL DEFAULT 1,
    ShowNotes BOOLEAN NOT NULL DEFAULT 1
);

-- Which users may use which template.
CREATE TABLE PasswordListTemplateUsers (
    PasswordListTemplateID INTEGER NOT NULL REFERENCES PasswordListTemplates,
    UserID TEXT NOT NULL REFERENCES Users
);

CREATE TABLE PasswordLists (
    PasswordListID INTEGER PRIMARY KEY,
    PasswordList TEXT NOT NULL,
    Description TEXT NOT NULL,
    ImageFileName TEXT NOT NULL,
    Private BOOLEAN NOT NULL,
    SiteID INTEGER NOT NULL,
    PasswordListTemplateID INTEGER NOT NULL REFERENCES PasswordListTemplates,
    ShowURL BOOLEAN NOT NULL,
    ShowNotes BOOLEAN NOT NULL,
    TreePath TEXT
);

CREATE TABLE PasswordListPermissions (
    PasswordListID INTEGER NOT NULL REFERENCES PasswordLists,
    UserID TEXT NOT NULL REFERENCES Users,
    Name TEXT NOT NULL,
    Permission TEXT NOT NULL
);

CREATE TABLE PasswordListTemplateLinks (
    PasswordListTemplateID INTEGER NOT NULL REFERENCES PasswordListTemplates,
    PasswordListID INTEGER NOT NULL REFERENCES PasswordLists,
    PasswordList TEXT NOT NULL,
    Linked BOOLEAN NOT NULL,
    Private BOOLEAN NOT NULL
);

-- The navigation tree: a folder node has a FolderName, a password list node a PasswordListID.
-- ParentNodeID 0 is the root.
CREATE TABLE NavigationTree (
    NodeID INTEGER PRIMARY KEY,
    ParentNodeID INTEGER NOT NULL DEFAULT 0,
    FolderName TEXT,
    PasswordListID INTEGER REFERENCES PasswordLists,
    Expanded BOOLEAN NOT NULL DEFAULT 0
);

CREATE TABLE FolderPermissions (
    NodeID INTEGER NOT NULL REFERENCES NavigationTree,
    UserID TEXT NOT NULL REFERENCES Users
);
