Namespace Passwordstate

    ''' <summary>
    ''' Shared functions over the Passwords and PasswordACL tables; each call goes through Database
    ''' on its own connection.
    ''' </summary>
    Public Class Password

        ''' <summary>
        ''' The password's title, "" when there is no such password.
        ''' </summary>
        Public Shared Function QueryPasswordTitle(ByVal strPasswordID As String) As String

            Dim dt As DataTable = Database.Query("SELECT Title FROM Passwords WHERE PasswordID = @p0", strPasswordID)
            If dt.Rows.Count = 0 Then
                Return ""
            End If
            Return dt.Rows(0)("Title").ToString()

        End Function

        ''' <summary>
        ''' Adds one access entry on the password for a user or a security group, as
        ''' PasswordList.GrantListAccess does for a list. Returns False and adds nothing when that
        ''' member already has an entry on the password.
        ''' </summary>
        Public Shared Function GrantPasswordAccess(ByVal strMemberType As String, ByVal intMemberID As Integer, ByVal intPasswordListID As Integer, ByVal intPasswordID As Integer, ByVal strTitle As String, ByVal strPasswordList As String, ByVal strSecurityGroupName As String, ByVal strPermissions As String, ByVal strExpiryDate As String, ByVal strExpireOnPasswordChange As String, ByVal strNotes As String, ByVal blnOneTimeAccess As Boolean, ByVal blnResetExpiry As Boolean) As Boolean

            ' Both ID columns start as NULL and exactly one is set below. Any strMemberType other
            ' than "User Account" is stored and checked as a security group.
            Dim userID As Object = DBNull.Value
            Dim securityGroupID As Object = DBNull.Value
            Dim dt As DataTable
            If strMemberType = "User Account" Then
                userID = intMemberID
                ' The duplicate check matches on password and member only, with no list or expiry
                ' filter, so an expired entry still blocks a new one.
                dt = Database.Query("SELECT ACLID FROM PasswordACL WHERE PasswordID = @p0 AND UserID = @p1", intPasswordID, intMemberID)
            Else
                securityGroupID = intMemberID
                dt = Database.Query("SELECT ACLID FROM PasswordACL WHERE PasswordID = @p0 AND SecurityGroupID = @p1", intPasswordID, intMemberID)
            End If
            If dt.Rows.Count > 0 Then
                Return False
            End If

            ' An ExpiryDate of "" becomes NULL. strExpireOnPasswordChange goes through CBool, so
            ' "True" and "False" are read, while "" throws InvalidCastException and nothing is
            ' inserted.
            Database.Execute("INSERT INTO PasswordACL (PasswordListID, PasswordID, MemberType, UserID, SecurityGroupID, SecurityGroupName, Permissions, ExpiryDate, ExpireOnPasswordChange, Notes, OneTimeAccess, ResetExpiry) " +
                "VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11)",
                intPasswordListID, intPasswordID, strMemberType, userID, securityGroupID, Database.NullIfEmpty(strSecurityGroupName), strPermissions, Database.DateOrNull(strExpiryDate), CBool(strExpireOnPasswordChange), strNotes, blnOneTimeAccess, blnResetExpiry)
            Return True

        End Function

        ''' <summary>
        ''' The password's current access entries with the member's name.
        ''' </summary>
        Public Shared Function QueryPasswordsACL(ByVal strPasswordID As String, ByVal strPasswordListID As String) As DataTable

            ' MemberID is whichever of UserID and SecurityGroupID is set. Name is the group's name
            ' for a group row, or "FirstName Surname" for a user. Entries are filtered on both
            ' password and list, but not on expiry. GenerateDeltaPermissionsReport matches rows on
            ' MemberType and MemberID and copies Name and Permissions, so these columns must keep
            ' their names.
            Return Database.Query("SELECT a.ACLID, a.MemberType, COALESCE(a.UserID, a.SecurityGroupID) AS MemberID, " +
                "CASE WHEN a.UserID IS NULL THEN g.SecurityGroupName ELSE u.FirstName || ' ' || u.Surname END AS Name, " +
                "a.Permissions, a.ExpiryDate, a.ExpireOnPasswordChange, a.Notes, a.OneTimeAccess, a.ResetExpiry FROM PasswordACL a " +
                "LEFT JOIN UserAccounts u ON u.UserID = a.UserID LEFT JOIN SecurityGroups g ON g.SecurityGroupID = a.SecurityGroupID " +
                "WHERE a.PasswordID = @p0 AND a.PasswordListID = @p1 ORDER BY Name", strPasswordID, strPasswordListID)

        End Function

    End Class

End Namespace
