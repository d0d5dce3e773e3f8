-- The tests' data, laid anew before each test.
DELETE FROM SystemSettings; DELETE FROM SiteLocations; DELETE FROM UserAccounts; DELETE FROM SecurityGroups;
DELETE FROM SecurityGroupMembership; DELETE FROM PasswordLists; DELETE FROM Passwords; DELETE FROM PasswordListACL;
DELETE FROM PasswordACL; DELETE FROM AccessRequests; DELETE FROM HandshakeApprovalRequests; DELETE FROM DeltaPermissionsReport;

INSERT INTO SystemSettings VALUES (1, '.title { color: #336699; }', 'en-AU', 1, 0, 0, 0, 1, 1);
INSERT INTO SiteLocations VALUES (1, 'Remote Office');

-- admin (signed in, security administrator) shares Domain Admins with bob; dave is at the remote site.
INSERT INTO UserAccounts VALUES (1, 'jsmith', 'Alan', 'Admin', 0, 1, 1, '');
INSERT INTO UserAccounts VALUES (2, 'bob', 'Bob', 'Brown', 0, 1, 0, '');
INSERT INTO UserAccounts VALUES (3, 'carol', 'Carol', 'Clark', 0, 1, 0, '');
INSERT INTO UserAccounts VALUES (4, 'dave', 'Dave', 'Day', 1, 1, 0, '');

INSERT INTO SecurityGroups VALUES (1, 'Domain Admins', 1, 0);
INSERT INTO SecurityGroups VALUES (2, 'Helpdesk', 0, 0);
INSERT INTO SecurityGroups VALUES (3, 'Remote Staff', 1, 1);
INSERT INTO SecurityGroups VALUES (4, 'Auditors', 0, 0);
INSERT INTO SecurityGroupMembership VALUES (1, 1);
INSERT INTO SecurityGroupMembership VALUES (1, 2);
INSERT INTO SecurityGroupMembership VALUES (2, 3);
INSERT INTO SecurityGroupMembership VALUES (3, 4);

INSERT INTO PasswordLists VALUES (1, 'Servers', '\Root\IT\Servers', 0, 0);
INSERT INTO PasswordLists VALUES (2, 'Network', '\Root\IT\Network', 1, 0);
INSERT INTO PasswordLists VALUES (3, 'Finance', '\Root\Finance', 0, 1);
INSERT INTO PasswordLists VALUES (4, 'HR', '\Root\HR', 0, 0);
INSERT INTO PasswordLists VALUES (5, 'Secret', '\Root\Secret', 0, 0);
INSERT INTO Passwords VALUES (1, 1, 'Root Server');
INSERT INTO Passwords VALUES (2, 3, 'Bank Portal');

-- admin: Admin on lists 1-3, View on list 4, nothing on list 5. Helpdesk (carol): Admin on list 1.
INSERT INTO PasswordListACL (PasswordListID, MemberType, UserID, SecurityGroupID, Permissions, MobileAccess) VALUES (1, 'User Account', 1, NULL, 'A', 0);
INSERT INTO PasswordListACL (PasswordListID, MemberType, UserID, SecurityGroupID, Permissions, MobileAccess) VALUES (2, 'User Account', 1, NULL, 'A', 0);
INSERT INTO PasswordListACL (PasswordListID, MemberType, UserID, SecurityGroupID, Permissions, MobileAccess) VALUES (3, 'User Account', 1, NULL, 'A', 0);
INSERT INTO PasswordListACL (PasswordListID, MemberType, UserID, SecurityGroupID, Permissions, MobileAccess) VALUES (4, 'User Account', 1, NULL, 'V', 0);
INSERT INTO PasswordListACL (PasswordListID, MemberType, UserID, SecurityGroupID, Permissions, MobileAccess) VALUES (1, 'User Account', 2, NULL, 'V', 0);
INSERT INTO PasswordListACL (PasswordListID, MemberType, UserID, SecurityGroupID, SecurityGroupName, Permissions, MobileAccess) VALUES (1, 'Local Security Group', NULL, 2, 'Helpdesk', 'A', 0);
INSERT INTO PasswordACL (PasswordListID, PasswordID, MemberType, UserID, SecurityGroupID, Permissions) VALUES (1, 1, 'User Account', 2, NULL, 'V');

-- carol asks for Modify on list 1; dave for View on password 1.
INSERT INTO AccessRequests VALUES (1, 3, 1, 0, 'M', 'Need to rotate the server passwords', '2026-12-01 09:00:00');
INSERT INTO AccessRequests VALUES (2, 4, 1, 1, 'V', 'On call this week', '2026-12-01 10:00:00');
