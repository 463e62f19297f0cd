-- Seed data: the signed-in user of the sign-in stand-in (fsurname), another user, templates and a folder tree.

INSERT INTO Users (UserID, FirstName, Surname) VALUES ('fsurname', 'First', 'Surname'), ('jdoe', 'Jane', 'Doe');

INSERT INTO SystemSettings (FontFamily, FontSize, TitleColour) VALUES ('Arial, Helvetica, sans-serif', '13px', '#1b75bb');

INSERT INTO PasswordListTemplates (PasswordListTemplateID, PasswordList, Description, ImageFileName, Inbuilt, ShowURL, ShowNotes) VALUES
    (1, 'Standard Password List', 'The standard fields for a list of passwords.', 'key.png', 1, 1, 1),
    (2, 'Web Logins', 'Logins for web sites, with their URLs.', 'globe.png', 0, 1, 0),
    (3, 'Server Accounts', '', 'server.png', 0, 0, 1),
    (4, 'Personal Notes', 'Passwords kept with notes.', '', 0, 0, 1),
    (5, 'Database Accounts', 'Accounts on database servers.', 'database.png', 0, 0, 0);

INSERT INTO PasswordListTemplateUsers (PasswordListTemplateID, UserID) VALUES
    (1, 'fsurname'), (2, 'fsurname'), (3, 'fsurname'), (4, 'fsurname'),
    (1, 'jdoe'), (5, 'jdoe');

INSERT INTO NavigationTree (NodeID, ParentNodeID, FolderName) VALUES
    (1, 0, 'Infrastructure'), (2, 1, 'Servers'), (3, 0, 'Personal');

INSERT INTO FolderPermissions (NodeID, UserID) VALUES (1, 'fsurname'), (3, 'fsurname'), (1, 'jdoe'), (2, 'jdoe');
