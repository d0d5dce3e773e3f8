Namespace Passwordstate

    ''' <summary>
    ''' Holds only AddHandshakeApprovalRequest, which writes one request row and returns nothing, so
    ''' callers get no ID for the new request.
    ''' </summary>
    Public Class Handshake

        ''' <summary>
        ''' Stores one pending dual-approval request with every value given. strPasswordID is ""
        ''' for a list; for a user the group fields are "", for a group the user fields are "".
        ''' </summary>
        Public Shared Sub AddHandshakeApprovalRequest(ByVal strMemberType As String, ByVal intPasswordListID As Integer, ByVal strPasswordList As String, ByVal strPasswordID As String, ByVal strTitle As String, ByVal strPermissions As String,
                                                      ByVal strApprover1_UserID As String, ByVal strApprover1_Name As String, ByVal strApprover2_UserID As String, ByVal strApprover2_Name As String,
                                                      ByVal strCountdownMinutes As String, ByVal strCountdownSeconds As String,
                                                      ByVal strUserID As String, ByVal strUserName As String, ByVal strSecurityGroupID As String, ByVal strSecurityGroupName As String,
                                                      ByVal strExpiryDate As String, ByVal blnExpireOnPasswordChange As Boolean, ByVal strNotes As String, ByVal blnOneTimeAccess As Boolean, ByVal blnMobileAccess As Boolean, ByVal blnResetExpiry As Boolean)

            ' The 23 values map in order onto @p0 to @p22 and the columns listed, with RequestDate
            ' (@p22) set to the server's DateTime.Now. PasswordID, UserID and SecurityGroupID go
            ' through NullIfEmpty and ExpiryDate through DateOrNull, so a list request stores a
            ' NULL PasswordID and a user request a NULL SecurityGroupID. The approver fields,
            ' names, Title, Notes and countdown strings are kept as given, "" included. An
            ' ExpiryDate that is not a date throws before anything is inserted.
            Database.Execute("INSERT INTO HandshakeApprovalRequests (MemberType, PasswordListID, PasswordList, PasswordID, Title, Permissions, " +
                "Approver1_UserID, Approver1_Name, Approver2_UserID, Approver2_Name, CountdownMinutes, CountdownSeconds, " +
                "UserID, UserName, SecurityGroupID, SecurityGroupName, ExpiryDate, ExpireOnPasswordChange, Notes, OneTimeAccess, MobileAccess, ResetExpiry, RequestDate) " +
                "VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13, @p14, @p15, @p16, @p17, @p18, @p19, @p20, @p21, @p22)",
                strMemberType, intPasswordListID, strPasswordList, Database.NullIfEmpty(strPasswordID), strTitle, strPermissions,
                strApprover1_UserID, strApprover1_Name, strApprover2_UserID, strApprover2_Name, strCountdownMinutes, strCountdownSeconds,
                Database.NullIfEmpty(strUserID), strUserName, Database.NullIfEmpty(strSecurityGroupID), strSecurityGroupName,
                Database.DateOrNull(strExpiryDate), blnExpireOnPasswordChange, strNotes, blnOneTimeAccess, blnMobileAccess, blnResetExpiry, DateTime.Now)

        End Sub

    End Class

End Namespace
