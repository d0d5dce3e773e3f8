Imports System.Web

Namespace Passwordstate

    ''' <summary>
    ''' Shared functions over PasswordLists and PasswordListACL. The access checks read the
    ''' signed-in user from Session("UserID"), so they need a current HttpContext with a session.
    ''' </summary>
    Public Class PasswordList

        ''' <summary>
        ''' The list's name when the signed-in user has access to it, else "".
        ''' </summary>
        Public Shared Function ReturnPasswordListName(ByVal strPasswordListID As String) As String

            ' A one-element array (upper bound 0) is built because QueryPasswordListAccess takes
            ' an array and reads only its first element.
            Dim pwlID(0) As String
            pwlID(0) = strPasswordListID
            ' Any unexpired entry lets the name through, whatever its permissions. With no UserID
            ' in Session the parameter is NULL, no row matches, and the result is "".
            If QueryPasswordListAccess(pwlID).Rows.Count = 0 Then
                Return ""
            End If
            Return ReturnPasswordListNameWithoutPermissionCheck(strPasswordListID)

        End Function

        Public Shared Function ReturnPasswordListNameWithoutPermissionCheck(ByVal strPasswordListID As String) As String

            Dim dt As DataTable = Database.Query("SELECT PasswordList FROM PasswordLists WHERE PasswordListID = @p0", strPasswordListID)
            If dt.Rows.Count = 0 Then
                Return ""
            End If
            Return dt.Rows(0)("PasswordList").ToString()

        End Function

        ''' <summary>
        ''' The signed-in user's unexpired access entries on list strPasswordListID(0), their own and
        ''' those of the security groups they belong to: Permissions and the list's TreePath.
        ''' </summary>
        Public Shared Function QueryPasswordListAccess(ByVal strPasswordListID() As String) As DataTable

            ' @p0 is the list, @p1 the user (used twice) and @p2 the current time; entries with a
            ' NULL ExpiryDate never lapse. One row comes back per matching entry. A user with an
            ' own entry and another through a group gets two rows, each repeating the list's
            ' TreePath.
            Return Database.Query("SELECT a.Permissions, l.TreePath FROM PasswordListACL a " +
                "INNER JOIN PasswordLists l ON l.PasswordListID = a.PasswordListID " +
                "WHERE a.PasswordListID = @p0 AND (a.ExpiryDate IS NULL OR a.ExpiryDate > @p2) " +
                "AND (a.UserID = @p1 OR a.SecurityGroupID IN (SELECT SecurityGroupID FROM SecurityGroupMembership WHERE UserID = @p1))",
                strPasswordListID(0), HttpContext.Current.Session("UserID"), DateTime.Now)

        End Function

        ''' <summary>
        ''' A security administrator gets one Admin row for an existing list; anyone else gets
        ''' their own access rows.
        ''' </summary>
        Public Shared Function QueryPasswordListAccess_Admin_AccessRequest(ByVal strPasswordListID() As String) As DataTable

            ' CBool of a missing session value is False, so a session without UserIsAdministrator
            ' takes the ordinary path.
            If CBool(HttpContext.Current.Session("UserIsAdministrator")) = True Then
                ' 'A' is a fixed literal, so an administrator gets exactly one row when the list
                ' exists and none when it does not, whatever entries the list has.
                Return Database.Query("SELECT 'A' AS Permissions, TreePath FROM PasswordLists WHERE PasswordListID = @p0", strPasswordListID(0))
            End If
            Return QueryPasswordListAccess(strPasswordListID)

        End Function

        Public Shared Function QueryPasswordLists(ByVal strPasswordListID() As String) As DataTable

            Return Database.Query("SELECT PasswordListID, PasswordList, TreePath, TimeBasedAccessRequired, HandshakeApprovalRequired " +
                "FROM PasswordLists WHERE PasswordListID = @p0", strPasswordListID(0))

        End Function

        ''' <summary>
        ''' Users with unexpired Admin access to the list, directly or through a security group.
        ''' </summary>
        Public Shared Function EnumeratedAllAdminsOfAPasswordList(ByVal strPasswordListID As String) As DataTable

            ' @p1 is the current time. Because membership is tested with IN, a user who is an
            ' admin both directly and through groups is listed once.
            Return Database.Query("SELECT UserID, FirstName, Surname, SiteID FROM UserAccounts WHERE UserID IN " +
                "(SELECT a.UserID FROM PasswordListACL a WHERE a.PasswordListID = @p0 AND a.Permissions = 'A' AND (a.ExpiryDate IS NULL OR a.ExpiryDate > @p1)) " +
                "OR UserID IN (SELECT m.UserID FROM SecurityGroupMembership m INNER JOIN PasswordListACL a ON a.SecurityGroupID = m.SecurityGroupID " +
                "WHERE a.PasswordListID = @p0 AND a.Permissions = 'A' AND (a.ExpiryDate IS NULL OR a.ExpiryDate > @p1)) " +
                "ORDER BY FirstName, Surname", strPasswordListID, DateTime.Now)

        End Function

        ''' <summary>
        ''' Adds one access entry for a user ("User Account", intMemberID = UserID) or a security
        ''' group (intMemberID = SecurityGroupID). Returns False and adds nothing when that member
        ''' already has an entry on the list. strExpiryDate "" means no expiry. A group's entry
        ''' keeps the group's name too.
        ''' </summary>
        Public Shared Function GrantListAccess(ByVal strMemberType As String, ByVal intMemberID As Integer, ByVal intPasswordListID As Integer, ByVal strPasswordList As String, ByVal strSecurityGroupName As String, ByVal strPermissions As String, ByVal strExpiryDate As String, ByVal strNotes As String, ByVal strMobileAccess As String) As Boolean

            ' As in Password.GrantPasswordAccess, exactly one ID column is set, and every member
            ' type other than "User Account" is treated as a group.
            Dim userID As Object = DBNull.Value
            Dim securityGroupID As Object = DBNull.Value
            Dim dt As DataTable
            If strMemberType = "User Account" Then
                userID = intMemberID
                ' The check ignores expiry and permissions, so any existing entry, even an expired
                ' one, makes the call return False.
                dt = Database.Query("SELECT ACLID FROM PasswordListACL WHERE PasswordListID = @p0 AND UserID = @p1", intPasswordListID, intMemberID)
            Else
                securityGroupID = intMemberID
                dt = Database.Query("SELECT ACLID FROM PasswordListACL WHERE PasswordListID = @p0 AND SecurityGroupID = @p1", intPasswordListID, intMemberID)
            End If
            If dt.Rows.Count > 0 Then
                Return False
            End If

            ' strMobileAccess goes through CBool, so "True" and "False" are read, while "" throws
            ' InvalidCastException before the insert.
            Database.Execute("INSERT INTO PasswordListACL (PasswordListID, MemberType, UserID, SecurityGroupID, SecurityGroupName, Permissions, ExpiryDate, Notes, MobileAccess) " +
                "VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8)",
                intPasswordListID, strMemberType, userID, securityGroupID, Database.NullIfEmpty(strSecurityGroupName), strPermissions, Database.DateOrNull(strExpiryDate), strNotes, CBool(strMobileAccess))
            Return True

        End Function

        ''' <summary>
        ''' The list's current access entries with the member's name.
        ''' </summary>
        Public Shared Function QueryPasswordListsACL(ByVal strPasswordListID() As String) As DataTable

            ' Includes expired entries. MemberID and Name are built as in
            ' Password.QueryPasswordsACL, so either table can serve as dtBefore.
            Return Database.Query("SELECT a.ACLID, a.MemberType, COALESCE(a.UserID, a.SecurityGroupID) AS MemberID, " +
                "CASE WHEN a.UserID IS NULL THEN g.SecurityGroupName ELSE u.FirstName || ' ' || u.Surname END AS Name, " +
                "a.Permissions, a.ExpiryDate, a.Notes, a.MobileAccess FROM PasswordListACL a " +
                "LEFT JOIN UserAccounts u ON u.UserID = a.UserID LEFT JOIN SecurityGroups g ON g.SecurityGroupID = a.SecurityGroupID " +
                "WHERE a.PasswordListID = @p0 ORDER BY Name", strPasswordListID(0))

        End Function

        ''' <summary>
        ''' Compares the entries of the list (strPasswordID "") or of the password now with
        ''' dtBefore, and stores one report row per member added, removed or changed. blnFlag is not
        ''' used here.
        ''' </summary>
        Public Shared Sub GenerateDeltaPermissionsReport(ByVal strPasswordListID As String, ByVal strPasswordID As String, ByVal strPasswordList As String, ByVal strTitle As String, ByVal dtBefore As DataTable, ByVal blnFlag As Boolean)

            ' dtBefore must come from the same query as dtAfter (QueryPasswordListsACL for a list,
            ' Password.QueryPasswordsACL for a password), taken before the change. FindMember and
            ' AddReportRow read its MemberType, MemberID, Name and Permissions columns.
            Dim dtAfter As DataTable
            If strPasswordID = "" Then
                Dim pwlID(0) As String
                pwlID(0) = strPasswordListID
                dtAfter = QueryPasswordListsACL(pwlID)
            Else
                dtAfter = Password.QueryPasswordsACL(strPasswordID, strPasswordListID)
            End If

            ' Only Permissions are compared, so a member whose expiry or notes changed but whose
            ' permissions did not gives no row. For example, if before holds user 5 with "B" and
            ' after holds user 5 with "A" plus group 3 with "B", this loop stores "Changed" from
            ' "B" to "A" for user 5 and "Added" for group 3.
            For Each drAfter As DataRow In dtAfter.Rows
                Dim drBefore As DataRow = FindMember(dtBefore, drAfter)
                If drBefore Is Nothing Then
                    AddReportRow(strPasswordListID, strPasswordID, strPasswordList, strTitle, drAfter, "Added", "", drAfter("Permissions").ToString())
                ElseIf drBefore("Permissions").ToString() <> drAfter("Permissions").ToString() Then
                    AddReportRow(strPasswordListID, strPasswordID, strPasswordList, strTitle, drAfter, "Changed", drBefore("Permissions").ToString(), drAfter("Permissions").ToString())
                End If
            Next

            ' A member present before but absent now is stored as "Removed", with its old
            ' permissions and its name taken from dtBefore. In the example, a user 7 present only
            ' before gives one "Removed" row.
            For Each drBefore As DataRow In dtBefore.Rows
                If FindMember(dtAfter, drBefore) Is Nothing Then
                    AddReportRow(strPasswordListID, strPasswordID, strPasswordList, strTitle, drBefore, "Removed", drBefore("Permissions").ToString(), "")
                End If
            Next

        End Sub

        ''' <summary>
        ''' Compares MemberType and MemberID as text, so user 5 and group 5 are different members.
        ''' Returns the first match, or Nothing when there is none.
        ''' </summary>
        Private Shared Function FindMember(ByVal dt As DataTable, ByVal drMember As DataRow) As DataRow

            For Each dr As DataRow In dt.Rows
                If dr("MemberType").ToString() = drMember("MemberType").ToString() And dr("MemberID").ToString() = drMember("MemberID").ToString() Then
                    Return dr
                End If
            Next
            Return Nothing

        End Function

        Private Shared Sub AddReportRow(ByVal strPasswordListID As String, ByVal strPasswordID As String, ByVal strPasswordList As String, ByVal strTitle As String, ByVal drMember As DataRow, ByVal strChange As String, ByVal strOldPermissions As String, ByVal strNewPermissions As String)

            ' A PasswordID of "" becomes NULL for list reports, and ReportDate is the server's
            ' current time. Each row is inserted on its own connection, so a failure part way
            ' through leaves the earlier rows stored.
            Database.Execute("INSERT INTO DeltaPermissionsReport (PasswordListID, PasswordID, PasswordList, Title, MemberType, MemberID, MemberName, Change, OldPermissions, NewPermissions, ReportDate) " +
                "VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10)",
                strPasswordListID, Database.NullIfEmpty(strPasswordID), strPasswordList, strTitle, drMember("MemberType"), drMember("MemberID"), drMember("Name"),
                strChange, strOldPermissions, strNewPermissions, DateTime.Now)

        End Sub

        ''' <summary>
        ''' Deletes the pending access request. blnFlag and strText are not used here.
        ''' </summary>
        Public Shared Sub DeleteAccessRequest(ByVal intAccessRequestID As Integer, ByVal blnFlag As Boolean, ByVal strText As String)

            ' Deleting an ID that does not exist changes nothing and raises no error.
            Database.Execute("DELETE FROM AccessRequests WHERE AccessRequestID = @p0", intAccessRequestID)

        End Sub

    End Class

End Namespace
