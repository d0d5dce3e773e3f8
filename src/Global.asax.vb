' Stand-in: this application class takes the place of the larger program's sign-in and of the
' pages that link to addpermissions.aspx (list and password permission pages, the Administration
' area, the access-request link). It only puts into Session what those would put there, read
' from the database.
Imports System.Configuration
Imports System.Web
Imports Passwordstate

Namespace ASP

    Public Class global_asax
        Inherits System.Web.HttpApplication

        ''' <summary>
        ''' Sign-in stand-in: the user named by the "SignedInUserName" app setting is signed in,
        ''' with the user's values and the stored system settings. No such user leaves the session
        ''' empty.
        ''' </summary>
        Sub Session_Start(ByVal sender As Object, ByVal e As EventArgs)

            Dim dtUser As DataTable = Database.Query("SELECT UserID, SiteID, UserIsAdministrator, UserCultureInfo FROM UserAccounts WHERE UserName = @p0",
                ConfigurationManager.AppSettings("SignedInUserName"))
            If dtUser.Rows.Count = 0 Then
                Return
            End If

            Dim drUser As DataRow = dtUser.Rows(0)
            Session("UserID") = CInt(drUser("UserID"))
            Session("SiteID") = CInt(drUser("SiteID"))
            Session("UserIsAdministrator") = CBool(drUser("UserIsAdministrator"))
            Session("UserCultureInfo") = drUser("UserCultureInfo").ToString()

            Dim dtSettings As DataTable = Database.Query("SELECT CultureInfo, MobileAccessEnabled, MobileAccessPermissionsDefault, HandshakeListAdminsOnly, " +
                "RestrictUserSearchToCommonGroups, PreventSecAdminPLPermissions, DeltaPermissionsReport FROM SystemSettings")
            If dtSettings.Rows.Count > 0 Then
                Dim drSettings As DataRow = dtSettings.Rows(0)
                Session("CultureInfo") = drSettings("CultureInfo").ToString()
                Session("MobileAccessEnabled") = drSettings("MobileAccessEnabled").ToString()
                Session("MobileAccessPermissionsDefault") = drSettings("MobileAccessPermissionsDefault").ToString()
                Session("HandshakeListAdminsOnly") = CBool(drSettings("HandshakeListAdminsOnly"))
                Session("RestrictUserSearchToCommonGroups") = drSettings("RestrictUserSearchToCommonGroups").ToString()
                Session("PreventSecAdminPLPermissions") = drSettings("PreventSecAdminPLPermissions").ToString()
                Session("Delta Permissions Report") = CBool(drSettings("DeltaPermissionsReport"))
            End If

        End Sub

        ''' <summary>
        ''' Navigation stand-in: the target carried in the query string by the linking pages is put
        ''' into Session. An AccessRequestID is looked up; a request that is gone is skipped.
        ''' </summary>
        Sub Application_AcquireRequestState(ByVal sender As Object, ByVal e As EventArgs)

            If Context.Session Is Nothing Then
                Return
            End If

            If Request.QueryString("PasswordListID") IsNot Nothing Then
                Session("PasswordListID") = Request.QueryString("PasswordListID")
                Session("PasswordID") = Request.QueryString("PasswordID")
                Session("NavigatedFromAdministration") = Request.QueryString("NavigatedFromAdministration")
            End If

            If Request.QueryString("AccessRequestID") IsNot Nothing Then
                Dim dt As DataTable = Database.Query("SELECT r.UserID, r.PasswordListID, r.PasswordID, r.Permissions, r.Reason, l.PasswordList, u.FirstName, u.Surname " +
                    "FROM AccessRequests r INNER JOIN PasswordLists l ON l.PasswordListID = r.PasswordListID INNER JOIN UserAccounts u ON u.UserID = r.UserID " +
                    "WHERE r.AccessRequestID = @p0", Request.QueryString("AccessRequestID"))
                If dt.Rows.Count > 0 Then
                    Dim dr As DataRow = dt.Rows(0)
                    Session("PasswordListID") = dr("PasswordListID").ToString()
                    Session("PasswordID") = dr("PasswordID").ToString()
                    Session("PasswordList") = dr("PasswordList").ToString()
                    Session("Requesting_UserID") = dr("UserID").ToString()
                    Session("Requesting_UserName") = dr("FirstName").ToString() + " " + dr("Surname").ToString()
                    Session("Permissions") = dr("Permissions").ToString()
                    Session("Requesting_Reason") = dr("Reason").ToString()
                End If
            End If

        End Sub

    End Class

End Namespace
