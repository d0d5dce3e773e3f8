Imports System.Web

Namespace Passwordstate

    Public Class User

        ''' <summary>
        ''' Enabled users whose first name, surname or user name contains strSearch ("" returns all).
        ''' With blnRestrictToCommonGroups only users sharing a security group with the signed-in
        ''' user are returned. blnFlag is not used here.
        ''' </summary>
        Public Shared Function SearchForUsers(ByVal strSearch As String, ByVal blnRestrictToCommonGroups As Boolean, ByVal blnFlag As Boolean) As DataTable

            Dim strSQL As String = "SELECT UserID, FirstName, Surname, SiteID FROM UserAccounts " +
                "WHERE Enabled = 1 AND (FirstName LIKE @p0 OR Surname LIKE @p0 OR UserName LIKE @p0)"
            If blnRestrictToCommonGroups = True Then
                strSQL = strSQL + " AND UserID IN (SELECT m.UserID FROM SecurityGroupMembership m WHERE m.SecurityGroupID IN " +
                    "(SELECT SecurityGroupID FROM SecurityGroupMembership WHERE UserID = @p1))"
            End If
            strSQL = strSQL + " ORDER BY FirstName, Surname"

            Return Database.Query(strSQL, "%" + strSearch + "%", HttpContext.Current.Session("UserID"))

        End Function

    End Class

End Namespace
