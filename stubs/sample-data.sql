-- Sample data: stands in for the administration screens of the larger program, which fill these tables there.
-- Load it into a fresh database made from src/App_Data/schema.sql. The signed-in user is jsmith (UserID 1).

INSERT INTO SystemSettings (SettingsID, CSSStyling, CultureInfo, MobileAccessEnabled, MobileAccessPermissionsDefault,
    HandshakeListAdminsOnly, RestrictUserSearchToCommonGroups, PreventSecAdminPLPermissions, DeltaPermissionsReport)
VALUES (1, 'body { font-family: Arial, Helvetica, sans-serif; font-size: 12px; color: #333333; }
fieldset { border: 1px solid #cccccc; }
.description { color: #555555; }', 'en-AU', 1, 0, 0, 0, 1, 1);

-- Site 0 "Internal" is implicit; only remote sites are stored.
INSERT INTO SiteLocations (SiteID, SiteLocation) VALUES (1, 'Remote Office');

INSERT INTO UserAccounts (UserID, UserName, FirstName, Surname, SiteID, Enabled, UserIsAdministrator, UserCultureInfo) VALUES
    (1, 'jsmith', 'John', 'Smith', 0, 1, 1, ''),
    (2, 'mbrown', 'Mary', 'Brown', 0, 1, 0, ''),
    (3, 'pjones', 'Peter', 'Jones', 0, 1, 0, ''),
    (4, 'swilson', 'Sarah', 'Wilson', 1, 1, 0, ''),
    (5, 'dlee', 'David', 'Lee', 0, 0, 0, ''),
    (6, 'kwhite', 'Karen', 'White', 0, 1, 0, '');

INSERT INTO SecurityGroups (SecurityGroupID, SecurityGroupName, ADSecurityGroup, SiteID) VALUES
    (1, 'IT Team', 0, 0),
    (2, 'Domain Admins', 1, 0),
    (3, 'Finance', 1, 0),
    (4, 'Remote Staff', 0, 1);

INSERT INTO SecurityGroupMembership (SecurityGroupID, UserID) VALUES
    (1, 1), (1, 2), (1, 6),
    (2, 1),
    (3, 3),
    (4, 4);

INSERT INTO PasswordLists (PasswordListID, PasswordList, TreePath, TimeBasedAccessRequired, HandshakeApprovalRequired) VALUES
    (1, 'IT Infrastructure', '\Root\IT', 0, 0),
    (2, 'Database Servers', '\Root\IT\Databases', 1, 0),
    (3, 'Finance Systems', '\Root\Finance', 0, 1);

INSERT INTO Passwords (PasswordID, PasswordListID, Title) VALUES
    (1, 1, 'Domain Administrator'),
    (2, 1, 'Core Switch'),
    (3, 2, 'SQL sa Account');

INSERT INTO PasswordListACL (ACLID, PasswordListID, MemberType, UserID, SecurityGroupID, SecurityGroupName, Permissions, ExpiryDate, Notes, MobileAccess) VALUES
    (1, 1, 'User Account', 1, NULL, NULL, 'A', NULL, '', 1),
    (2, 2, 'User Account', 1, NULL, NULL, 'A', NULL, '', 1),
    (3, 3, 'User Account', 1, NULL, NULL, 'A', NULL, '', 1),
    (4, 1, 'User Account', 2, NULL, NULL, 'V', NULL, '', 0),
    (5, 3, 'Local Security Group', NULL, 1, 'IT Team', 'A', NULL, 'IT Team administers the finance list', 0);

INSERT INTO PasswordACL (ACLID, PasswordListID, PasswordID, MemberType, UserID, SecurityGroupID, Permissions, ExpiryDate,
    ExpireOnPasswordChange, Notes, OneTimeAccess, ResetExpiry) VALUES
    (1, 1, 1, 'User Account', 2, NULL, 'V', NULL, 0, '', 0, 0);

INSERT INTO AccessRequests (AccessRequestID, UserID, PasswordListID, PasswordID, Permissions, Reason, RequestDate) VALUES
    (1, 3, 1, 0, 'M', 'I need to update the switch passwords during the network upgrade.', '2024-06-03 09:15:00');
