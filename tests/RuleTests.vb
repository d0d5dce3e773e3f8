''' <summary>The rules, branches and error paths the jobs rest on, grouped by what they guard.</summary>
<Collection("site")>
Public Class RuleTests
    Inherits PageTest

    ''' <summary>
    ''' As in JobTests, the PageTest constructor resets the shared site, so the row edits each test
    ''' makes do not leak into the next.
    ''' </summary>
    Public Sub New(ByVal site As Site)
        MyBase.New(site)
    End Sub

    <Fact>
    Public Sub AccessCheckRedirectsWhoIsNotAnAdminOfTheList()
        ' Three outcomes are shown. List 5, where the user has no entry, gives
        ' insufficientpermissions5. List 4, where the user only has View, gives
        ' insufficientpermissions. An unknown id gives recordnotfound.
        Assert.EndsWith("/error/insufficientpermissions5.aspx", Open("PasswordListID=5&NavFrom=PasswordLists").Location)
        Assert.EndsWith("/error/insufficientpermissions.aspx", Open("PasswordListID=4&NavFrom=PasswordLists").Location)
        Assert.EndsWith("/error/recordnotfound.aspx", Open("PasswordListID=99&NavFrom=PasswordLists").Location)
        ' An Admin entry for the Domain Admins group is enough to open list 5. Once that entry's
        ' ExpiryDate has passed it no longer counts and the redirect returns.
        site.Execute("INSERT INTO PasswordListACL (PasswordListID, MemberType, SecurityGroupID, SecurityGroupName, Permissions) VALUES (5, 'Active Directory Security Group', 1, 'Domain Admins', 'A')")
        Assert.Equal(200, Open("PasswordListID=5&NavFrom=PasswordLists").Status)
        site.Execute("UPDATE PasswordListACL SET ExpiryDate = '2020-01-01 00:00:00' WHERE PasswordListID = 5")
        Assert.EndsWith("/error/insufficientpermissions5.aspx", Open("PasswordListID=5&NavFrom=PasswordLists").Location)
        ' With the administrator flag cleared, NavigatedFromAdministration no longer opens list 5.
        site.Execute("UPDATE UserAccounts SET UserIsAdministrator = 0 WHERE UserID = 1")
        Assert.EndsWith("/error/insufficientpermissions5.aspx", Open("PasswordListID=5&NavFrom=PasswordLists&NavigatedFromAdministration=True").Location)
    End Sub

    <Fact>
    Public Sub AccessRequestFallsBackToTheAdminQueryForAdministratorsOnly()
        site.Execute("INSERT INTO AccessRequests VALUES (3, 2, 4, 0, 'V', 'Payroll', '2026-12-02 09:00:00')")
        site.Execute("INSERT INTO AccessRequests VALUES (4, 2, 5, 0, 'V', 'Audit', '2026-12-02 09:00:00')")
        ' An administrator can open requests 3 and 4 even though neither list grants the user
        ' Admin. Once the flag is cleared, each falls back to the same redirect its list gives in
        ' the access check above.
        Assert.Equal(200, Open("AccessRequestID=3&AccessRequest=True&NavFrom=PasswordLists").Status)
        Assert.Equal(200, Open("AccessRequestID=4&AccessRequest=True&NavFrom=PasswordLists").Status)
        site.Execute("UPDATE UserAccounts SET UserIsAdministrator = 0 WHERE UserID = 1")
        Assert.EndsWith("/error/insufficientpermissions.aspx", Open("AccessRequestID=3&AccessRequest=True&NavFrom=PasswordLists").Location)
        Assert.EndsWith("/error/insufficientpermissions5.aspx", Open("AccessRequestID=4&AccessRequest=True&NavFrom=PasswordLists").Location)
    End Sub

    <Fact>
    Public Sub ListPolicyAndSettingsLockTheirOptions()
        ' Mobile access is switched off system-wide. The assertions expect list 3 to open with the
        ' countdown option checked and its seconds box enabled. The mobile option is forced to its
        ' second choice, the first is disabled, and an explanatory message is shown.
        site.Execute("UPDATE SystemSettings SET MobileAccessEnabled = 0, MobileAccessPermissionsDefault = 1")
        Dim page As Browser = Open("PasswordListID=3&NavFrom=PasswordLists")
        Assert.Contains("checked", page.Tag("CountdownTimerRadioList_1"))
        Assert.DoesNotContain("disabled", page.Tag("HA_Counter_Expires_In_Seconds"))
        Assert.Contains("checked", page.Tag("MobileAccess_1"))
        Assert.Contains("disabled", page.Tag("MobileAccess_0"))
        Assert.Contains("Mobile Access has been disabled by your Security Administrator(s)", page.Html)
    End Sub

    <Fact>
    Public Sub UserSearchFiltersBySiteNameAndCommonGroups()
        ' Dave is not on the default site, so the search is empty and shows a status message. A
        ' later matching search on the same page drops that message. "bob" alone finds Bob Brown.
        Dim page As Browser = Search(OpenList(), "Dave")
        Assert.Empty(page.Items("SearchResultsListBox"))
        Assert.Contains("Status: No user details found", page.Html)
        Assert.DoesNotContain("Status: No user details found", Search(page, "carol").Html)
        Assert.Equal({"Bob Brown"}, Search(OpenList(), "bob").Items("SearchResultsListBox"))
        ' Restricting searches to common groups drops Carol from the user's own search. Opening
        ' from the administration area lifts that restriction and all three return.
        site.Execute("UPDATE SystemSettings SET RestrictUserSearchToCommonGroups = 1")
        Assert.Equal({"Alan Admin", "Bob Brown"}, Search(OpenList(), "*").Items("SearchResultsListBox"))
        Assert.Equal({"Alan Admin", "Bob Brown", "Carol Clark"}, Search(Open("PasswordListID=1&NavFrom=PasswordLists&NavigatedFromAdministration=True"), "*").Items("SearchResultsListBox"))
    End Sub

    <Fact>
    Public Sub GroupSearchReportsNoMatch()
        Dim page As Browser = Search(OpenList(), "Nobody", True)
        Assert.Empty(page.Items("SearchResultsListBox"))
        Assert.Contains("Status: No Security Group found", page.Html)
        Assert.DoesNotContain("Status: No Security Group found", Search(page, "Helpdesk").Html)
    End Sub

    <Fact>
    Public Sub AdministrationAreaDisablesTheAdministratorsOwnEntries()
        ' From the administration area, the signed-in user's own option is disabled with a
        ' tooltip, and so is Domain Admins among the groups. The regex takes each whole option tag
        ' so its attributes can be checked. An ordinary open leaves the user's own entry enabled.
        Dim users As Browser = Search(Open("PasswordListID=1&NavFrom=PasswordLists&NavigatedFromAdministration=True"), "*")
        Dim own As String = Text.RegularExpressions.Regex.Match(users.Html, "<option[^>]*>Alan Admin</option>").Value
        Assert.Contains("disabled", own)
        Assert.Contains("not allowed to grant yourself access", own)
        Assert.DoesNotContain("disabled", Text.RegularExpressions.Regex.Match(users.Html, "<option[^>]*>Bob Brown</option>").Value)
        Dim groups As Browser = Search(Open("PasswordListID=1&NavFrom=PasswordLists&NavigatedFromAdministration=True"), "*", True)
        Assert.Contains("disabled", Text.RegularExpressions.Regex.Match(groups.Html, "<option[^>]*>Domain Admins</option>").Value)
        Assert.DoesNotContain("disabled", Text.RegularExpressions.Regex.Match(groups.Html, "<option[^>]*>Helpdesk</option>").Value)
        Assert.DoesNotContain("disabled", Text.RegularExpressions.Regex.Match(Search(OpenList(), "*").Html, "<option[^>]*>Alan Admin</option>").Value)
    End Sub

    <Fact>
    Public Sub RevokingViewDropsEntriesOfAnotherSite()
        ' Dave is found only after switching to site 1. He is granted View there, and then the
        ' site is switched back to 0. Revoking him empties the View box but does not return him to
        ' the results, because he belongs to the other site.
        site.Execute("UPDATE UserAccounts SET SiteID = 1 WHERE UserID = 1")
        Dim page As Browser = OpenList()
        page.Fill("Sites", "1").PostBack("Sites")
        Grant(Search(page, "*"), "GrantViewButton", "Dave Day")
        page.Fill("Sites", "0").PostBack("Sites")
        page.SelectItems("ViewPasswordsAccessListBox", "Dave Day").Click("RevokeViewButton")
        Assert.Empty(page.Items("ViewPasswordsAccessListBox"))
        Assert.Empty(page.Items("SearchResultsListBox"))
    End Sub

    <Fact>
    Public Sub ExistingAccessIsNotGrantedAgain()
        ' Bob already holds View on list 1, and granting him Modify adds nothing: his only row
        ' stays V. Carol gets exactly one M row.
        Dim page As Browser = Grant(Search(OpenList(), "*"), "GrantModifyButton", "Bob Brown", "Carol Clark")
        page.PostBack("SaveButton")
        Assert.EndsWith("/passwords/shared/viewpasswordlistpermissions.aspx", page.Location)
        Assert.Equal({"V"}, Rows("SELECT Permissions FROM PasswordListACL WHERE PasswordListID = 1 AND UserID = 2").Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString()).ToArray())
        Assert.Equal(1, Rows("SELECT * FROM PasswordListACL WHERE PasswordListID = 1 AND UserID = 3 AND Permissions = 'M'").Rows.Count)
    End Sub

    <Fact>
    Public Sub ExpiryDatesComeFromInAndAt()
        Dim page As Browser = Grant(Search(OpenList(), "Carol"), "GrantViewButton", "Carol Clark")
        page.Fill("TimeBasedRadioList", "Expires_In").PostBack("TimeBasedRadioList_1")
        ' The expected time is taken before saving. The ±2 minute window absorbs the gap between
        ' this clock reading and the page's own.
        Dim expected As DateTime = DateTime.Now.AddDays(2).AddHours(3).AddMinutes(30)
        page.Fill("TBA_Expires_In_Days", "2").Fill("TBA_Expires_In_Hours", "3").Fill("TBA_Expires_In_Minutes", "30").PostBack("SaveButton")
        Dim expiry As DateTime = CDate(Rows("SELECT ExpiryDate FROM PasswordListACL WHERE UserID = 3").Rows(0)(0))
        Assert.InRange(expiry, expected.AddMinutes(-2), expected.AddMinutes(2))

        ' An empty box counts as 0 (list 2 requires time-based access, so In is chosen).
        page = Grant(Search(Open("PasswordListID=2&NavFrom=PasswordLists"), "Bob"), "GrantViewButton", "Bob Brown")
        expected = DateTime.Now.AddHours(5)
        page.Fill("TBA_Expires_In_Days", "").Fill("TBA_Expires_In_Hours", "5").Fill("TBA_Expires_In_Minutes", "").PostBack("SaveButton")
        expiry = CDate(Rows("SELECT ExpiryDate FROM PasswordListACL WHERE PasswordListID = 2 AND UserID = 2").Rows(0)(0))
        Assert.InRange(expiry, expected.AddMinutes(-2), expected.AddMinutes(2))

        ' For a password, Expires_At combines the date and time boxes into the exact stored
        ' expiry, 2027-01-15 14:07:00. The ResetPasswordAccessExpires box sets ResetExpiry.
        page = Grant(Search(Open("PasswordListID=1&PasswordID=1"), "Carol"), "GrantViewButton", "Carol Clark")
        page.Fill("TimeBasedRadioList", "Expires_At").PostBack("TimeBasedRadioList_2")
        page.Fill("TBA_Expires_At_Date", "2027-01-15").Fill("TBA_Expires_At_Time", "14:07").Fill("ResetPasswordAccessExpires", "on").PostBack("SaveButton")
        Dim acl As DataRow = Rows("SELECT ExpiryDate, ResetExpiry FROM PasswordACL WHERE UserID = 3").Rows(0)
        Assert.Equal(New DateTime(2027, 1, 15, 14, 7, 0), CDate(acl("ExpiryDate")))
        Assert.Equal(True, acl("ResetExpiry"))
    End Sub

    <Fact>
    Public Sub TheSameApproverTwiceIsRefusedAndNothingStored()
        ' Choosing the same approver twice makes save return 200 with an alert. Nothing is stored,
        ' either as a request or as an ACL row.
        Dim page As Browser = Grant(Search(OpenList(), "Carol"), "GrantViewButton", "Carol Clark")
        ChooseApprovers(page, "Alan Admin", "Alan Admin")
        page.PostBack("SaveButton")
        Assert.Equal(200, page.Status)
        Assert.Contains("alert(""You cannot select the same user as the Primary and Secondary Approver.", page.Html)
        Assert.Equal(0, Rows("SELECT * FROM HandshakeApprovalRequests").Rows.Count)
        Assert.Equal(0, Rows("SELECT * FROM PasswordListACL WHERE UserID = 3").Rows.Count)
    End Sub

    <Fact>
    Public Sub PasswordHandshakeRequestsCarryThePasswordAndItsOptions()
        ' A group request on a password carries PasswordID and Title, the group's id and name, and
        ' OneTimeAccess True. UserID is null, so ToString gives an empty string. Mobile access and
        ' expire-on-change stay False.
        Dim page As Browser = Search(Open("PasswordListID=1&PasswordID=1"), "Helpdesk", True)
        Grant(page, "GrantModifyButton", "Helpdesk")
        ChooseApprovers(page, "Alan Admin", "Bob Brown")
        page.Fill("OneTimeAccess", "on").PostBack("SaveButton")
        Assert.EndsWith("/passwords/shared/viewpasswordpermissions.aspx", page.Location)
        Dim request As DataRow = Rows("SELECT * FROM HandshakeApprovalRequests").Rows(0)
        Assert.Equal({"Local Security Group", "1", "Root Server", "M", "2", "Helpdesk", "", "True", "False", "False"},
                     {request("MemberType"), request("PasswordID").ToString(), request("Title"), request("Permissions"), request("SecurityGroupID").ToString(), request("SecurityGroupName"), request("UserID").ToString(), request("OneTimeAccess").ToString(), request("MobileAccess").ToString(), request("ExpireOnPasswordChange").ToString()})
    End Sub

    <Fact>
    Public Sub ApproverListsHoldTheListAdminsWhenHandshakesAreLimitedToThem()
        ' With handshakes limited to list admins, both approver boxes arrive filled with list 1's
        ' admins without any search. The approver search blocks are not rendered.
        site.Execute("UPDATE SystemSettings SET HandshakeListAdminsOnly = 1")
        Dim page As Browser = OpenList()
        Assert.Equal({"Alan Admin", "Carol Clark"}, page.Items("SearchResultsListBox1"))
        Assert.Equal({"Alan Admin", "Carol Clark"}, page.Items("SearchResultsListBox2"))
        Assert.Empty(page.Tag("Approver1Div"))
        Assert.Empty(page.Tag("Approver2Div"))
    End Sub

    <Fact>
    Public Sub NoDeltaReportWhenItIsSwitchedOff()
        ' With the delta report switched off, the save still writes the ACL row but adds no report
        ' row.
        site.Execute("UPDATE SystemSettings SET DeltaPermissionsReport = 0")
        Grant(Search(OpenList(), "Carol"), "GrantViewButton", "Carol Clark").PostBack("SaveButton")
        Assert.Equal(1, Rows("SELECT * FROM PasswordListACL WHERE UserID = 3").Rows.Count)
        Assert.Equal(0, Rows("SELECT * FROM DeltaPermissionsReport").Rows.Count)
    End Sub

End Class
