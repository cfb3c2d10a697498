-- The tables and columns the Emergency Access print page reads and writes (PostgreSQL).
CREATE TABLE Users (
    UserID varchar(100) PRIMARY KEY,
    FirstName varchar(100) NOT NULL,
    Surname varchar(100) NOT NULL
);

CREATE TABLE SystemSettings (
    SiteURL varchar(255) NOT NULL,
    FontFamily varchar(100) NOT NULL,
    FontSize varchar(20) NOT NULL
);

CREATE TABLE SecurityAdministrators (
    UserID varchar(100) NOT NULL REFERENCES Users (UserID),
    Role varchar(100) NOT NULL
);

CREATE TABLE EmergencyAccess (
    EA_Password varchar(255) NOT NULL
);

CREATE TABLE Auditing (
    Activity varchar(100) NOT NULL,
    Description text NOT NULL,
    PasswordListID integer NOT NULL,
    PasswordID integer NOT NULL,
    AuditTime timestamp NOT NULL
);
