-- Database of the add-permissions page. Boolean columns are BOOLEAN (read back as Boolean),
-- dates DATETIME.

CREATE TABLE SystemSettings (
    SettingsID INTEGER PRIMARY KEY,
    CSSStyling TEXT,
    CultureInfo TEXT,
    MobileAccessEnabled BOOLEAN,
    MobileAccessPermissionsDefault BOOLEAN,
    HandshakeListAdminsOnly BOOLEAN,
    RestrictUserSearchToCommonGroups BOOLEAN,
    PreventSecAdminPLPermissions BOOLEAN,
    DeltaPermissionsReport BOOLEAN
);

CREATE TABLE SiteLocations (
    SiteID INTEGER PRIMARY KEY,
    SiteLocation TEXT
);

CREATE TABLE UserAccounts (
    UserID INTEGER PRIMARY KEY,
    UserName TEXT,
    FirstName TEXT,
    Surname TEXT,
    SiteID INTEGER,
    Enabled BOOLEAN,
    UserIsAdministrator BOOLEAN,
    UserCultureInfo TEXT
);

CREATE TABLE SecurityGroups (
    SecurityGroupID INTEGER PRIMARY KEY,
    SecurityGroupName TEXT,
    ADSecurityGroup BOOLEAN,
    SiteID INTEGER
);

CREATE TABLE SecurityGroupMembership (
    SecurityGroupID INTEGER,
    UserID INTEGER
);

CREATE TABLE PasswordLists (
    PasswordListID INTEGER PRIMARY KEY,
    PasswordList TEXT,
    TreePath TEXT,
    TimeBasedAccessRequired BOOLEAN,
    HandshakeApprovalRequired BOOLEAN
);

CREATE TABLE Passwords (
    PasswordID INTEGER PRIMARY KEY,
    PasswordListID INTEGER,
    Title TEXT
);

-- Access entries on a list: UserID is set for a user, SecurityGroupID and SecurityGroupName for a group.
CREATE TABLE PasswordListACL (
    ACLID INTEGER PRIMARY KEY,
    PasswordListID INTEGER,
    MemberType TEXT,
    UserID INTEGER,
    SecurityGroupID INTEGER,
    SecurityGroupName TEXT,
    Permissions TEXT,
    ExpiryDate DATETIME,
    Notes TEXT,
    MobileAccess BOOLEAN
);

-- Access entries on a single password.
CREATE TABLE PasswordACL (
    ACLID INTEGER PRIMARY KEY,
    PasswordListID INTEGER,
    PasswordID INTEGER,
    MemberType TEXT,
    UserID INTEGER,
    SecurityGroupID INTEGER,
    SecurityGroupName TEXT,
    Permissions TEXT,
    ExpiryDate DATETIME,
    ExpireOnPasswordChange BOOLEAN,
    Notes TEXT,
    OneTimeAccess BOOLEAN,
    ResetExpiry BOOLEAN
);

-- Pending access requests; PasswordID is 0 for a request on a list.
CREATE TABLE AccessRequests (
    AccessRequestID INTEGER PRIMARY KEY,
    UserID INTEGER,
    PasswordListID INTEGER,
    PasswordID INTEGER,
    Permissions TEXT,
    Reason TEXT,
    RequestDate DATETIME
);

-- Pending dual-approval (handshake) requests; PasswordID is NULL for a list.
CREATE TABLE HandshakeApprovalRequests (
    RequestID INTEGER PRIMARY KEY,
    MemberType TEXT,
    PasswordListID INTEGER,
    PasswordList TEXT,
    PasswordID INTEGER,
    Title TEXT,
    Permissions TEXT,
    Approver1_UserID INTEGER,
    Approver1_Name TEXT,
    Approver2_UserID INTEGER,
    Approver2_Name TEXT,
    CountdownMinutes INTEGER,
    CountdownSeconds INTEGER,
    UserID INTEGER,
    UserName TEXT,
    SecurityGroupID INTEGER,
    SecurityGroupName TEXT,
    ExpiryDate DATETIME,
    ExpireOnPasswordChange BOOLEAN,
    Notes TEXT,
    OneTimeAccess BOOLEAN,
    MobileAccess BOOLEAN,
    ResetExpiry BOOLEAN,
    RequestDate DATETIME
);

-- One row per permission change made on a list or password (PasswordID NULL for a list).
CREATE TABLE DeltaPermissionsReport (
    ReportID INTEGER PRIMARY KEY,
    PasswordListID INTEGER,
    PasswordID INTEGER,
    PasswordList TEXT,
    Title TEXT,
    MemberType TEXT,
    MemberID INTEGER,
    MemberName TEXT,
    Change TEXT,
    OldPermissions TEXT,
    NewPermissions TEXT,
    ReportDate DATETIME
);
