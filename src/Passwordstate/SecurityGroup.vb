Imports System.Web

Namespace Passwordstate

    Public Class SecurityGroup

        ''' <summary>
        ''' Security groups whose name contains strSearch ("" returns all). With
        ''' blnRestrictToCommonGroups only groups the signed-in user is a member of are returned.
        ''' </summary>
        Public Shared Function SearchForSecurityGroups(ByVal strSearch As String, ByVal blnRestrictToCommonGroups As Boolean) As DataTable

            Dim strSQL As String = "SELECT SecurityGroupID, SecurityGroupName, ADSecurityGroup, SiteID FROM SecurityGroups " +
                "WHERE SecurityGroupName LIKE @p0"
            ' With the restriction on, only groups the signed-in user belongs to are kept, so with
            ' no UserID in Session no group is returned.
            If blnRestrictToCommonGroups = True Then
                strSQL = strSQL + " AND SecurityGroupID IN (SELECT SecurityGroupID FROM SecurityGroupMembership WHERE UserID = @p1)"
            End If
            strSQL = strSQL + " ORDER BY SecurityGroupName"

            ' The signed-in UserID is always passed as @p1, even when the SQL has no @p1.
            ' strSearch is wrapped in %, so any % or _ it holds still acts as a wildcard.
            Return Database.Query(strSQL, "%" + strSearch + "%", HttpContext.Current.Session("UserID"))

        End Function

        Public Shared Function QueryIfUserExistsInSecurityGroupsMembership(ByVal intSecurityGroupID As Integer, ByVal intUserID As Integer) As Boolean

            Dim dt As DataTable = Database.Query("SELECT UserID FROM SecurityGroupMembership WHERE SecurityGroupID = @p0 AND UserID = @p1", intSecurityGroupID, intUserID)
            ' True when at least one membership row links the group and the user.
            Return dt.Rows.Count > 0

        End Function

    End Class

End Namespace
