-- The site's database. Global.asax.vb runs this when the application starts, creating what is missing.
CREATE TABLE IF NOT EXISTS ADDomains (
    ADDomainID INTEGER PRIMARY KEY AUTOINCREMENT,
    ADDomainNetBIOS TEXT NOT NULL,
    FQDN TEXT NOT NULL,
    ADDomainLDAP TEXT NOT NULL,
    PAReadUserID TEXT NOT NULL
);

-- The security-administrator roles each user holds.
CREATE TABLE IF NOT EXISTS SecurityAdminRoles (
    UserID TEXT NOT NULL,
    RoleName TEXT NOT NULL,
    PRIMARY KEY (UserID, RoleName)
);

-- Each user's page size for a grid at a screen resolution: 0 for no paging.
CREATE TABLE IF NOT EXISTS GridSettings (
    UserID TEXT NOT NULL,
    GridName TEXT NOT NULL,
    ScreenResolution TEXT NOT NULL,
    PageSize INTEGER NOT NULL,
    PRIMARY KEY (UserID, GridName, ScreenResolution)
);
