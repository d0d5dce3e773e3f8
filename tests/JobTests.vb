''' <summary>One test for each job of the page, through the page as the host serves it.</summary>
<Collection("site")>
Public Class JobTests
    Inherits PageTest

    ''' <summary>
    ''' The shared Site fixture goes to PageTest, whose constructor resets it. Each test therefore
    ''' starts from the same data, whatever earlier tests in the "site" collection wrote.
    ''' </summary>
    Public Sub New(ByVal site As Site)
        MyBase.New(site)
    End Sub

    <Fact>
    Public Sub OpensAListWithItsPolicyNameAndSites()
        ' List 2 is opened the way its permissions page links here. The assertions expect the page
        ' to take the list's settings: the second time-based option is checked with its days box
        ' enabled, mobile access is on, the grant button carries its tooltip, and only the
        ' Internal site is offered.
        Dim page As Browser = Open("PasswordListID=2&NavFrom=PasswordLists")
        Assert.Equal(200, page.Status)
        Assert.Contains("#336699", page.Html)
        Assert.Contains("To grant additional permissions to the <strong>'Network'</strong> Password List", page.Html)
        Assert.Contains("checked", page.Tag("TimeBasedRadioList_1"))
        Assert.DoesNotContain("disabled", page.Tag("TBA_Expires_In_Days"))
        Assert.Contains("checked", page.Tag("MobileAccess_1"))
        Assert.Contains("title=""Grant View Access to the Password List""", page.Tag("GrantViewButton"))
        Assert.Equal({"Internal"}, page.Items("Sites"))
    End Sub

    <Fact>
    Public Sub OpensAPasswordWithTitleAndPasswordOptions()
        ' Adding PasswordID switches the page from list 1 to one of its passwords. The heading
        ' names the password with its list in parentheses, and the list-admin grant controls come
        ' out disabled. The three password-only blocks are rendered and the mobile access block is
        ' not.
        Dim page As Browser = Open("PasswordListID=1&PasswordID=1")
        Assert.Contains("<strong>'Root Server (Servers)'</strong> Password,", page.Html)
        Assert.Contains("disabled", page.Tag("GrantListAdminButton"))
        Assert.Contains("disabled", page.Tag("ListAdminAccessListBox"))
        Assert.NotEmpty(page.Tag("OnPasswordChangeFieldSet"))
        Assert.NotEmpty(page.Tag("OneTimeAccessFieldset"))
        Assert.NotEmpty(page.Tag("ResetPasswordAccessExpiresDIV"))
        Assert.Empty(page.Tag("MobileAccessDiv"))
    End Sub

    <Fact>
    Public Sub OpensFromTheAdministrationAreaWithoutListAccess()
        ' Opened without the administration flag, list 5 redirects (see the access check in
        ' RuleTests). With NavigatedFromAdministration=True the same request returns 200.
        ' RuleTests also shows that this only holds while the user is an administrator.
        Dim page As Browser = Open("PasswordListID=5&NavFrom=PasswordLists&NavigatedFromAdministration=True")
        Assert.Equal(200, page.Status)
        Assert.Contains("<strong>'Secret'</strong> Password List", page.Html)
    End Sub

    <Fact>
    Public Sub ReviewsAPendingAccessRequest()
        ' Opening by AccessRequestID loads request 1 instead of a list. The requester is
        ' pre-placed in the Modify box, the request's reason fills a textarea, and the regex
        ' accepts either CRLF or LF before that text. Approve (SaveButton2) and deny buttons
        ' replace the ordinary SaveButton.
        Dim page As Browser = Open("AccessRequestID=1&AccessRequest=True&NavFrom=PasswordLists&NavFromEmail=True")
        Assert.Equal({"Carol Clark"}, page.Items("ModifyPasswordsAccessListBox"))
        Assert.Empty(page.Items("ViewPasswordsAccessListBox"))
        Assert.Matches(">\r?\nNeed to rotate the server passwords</textarea>", page.Html)
        Assert.Contains("(TreePath = \Root\IT\Servers)", page.Html)
        Assert.NotEmpty(page.Tag("SaveButton2"))
        Assert.NotEmpty(page.Tag("DenyRequestButton"))
        Assert.Empty(page.Tag("SaveButton"))
    End Sub

    <Fact>
    Public Sub SearchesUsersOfTheSelectedSite()
        ' "*" matches every user of the default site, and the expected array shows the results are
        ' listed alphabetically.
        Dim page As Browser = Search(OpenList(), "*")
        Assert.Equal({"Alan Admin", "Bob Brown", "Carol Clark"}, page.Items("SearchResultsListBox"))
    End Sub

    <Fact>
    Public Sub SearchesSecurityGroups()
        ' Passing True makes Search post back the Security Group radio choice first, so the same
        ' text box then queries groups.
        Dim page As Browser = Search(OpenList(), "*", True)
        Assert.Equal({"Auditors", "Domain Admins", "Helpdesk"}, page.Items("SearchResultsListBox"))
    End Sub

    <Fact>
    Public Sub SwitchingUsersAndGroupsClearsResults()
        ' After a user search the View Details button is rendered with ASP.NET's aspNetDisabled
        ' class. Switching to groups posts back, empties the results and enables the button with
        ' the black icon. Switching back to users gives the grey icon again.
        Dim page As Browser = Search(OpenList(), "*")
        Assert.Contains("aspNetDisabled", page.Tag("ViewDetailsButton"))
        page.Fill("SearchForRadioButton", "Security Group").PostBack("SearchForRadioButton_1")
        Assert.Empty(page.Items("SearchResultsListBox"))
        Assert.DoesNotContain("aspNetDisabled", page.Tag("ViewDetailsButton"))
        Assert.Contains("black-view-members-16.png", page.Tag("ViewDetailsButton"))
        page.Fill("SearchForRadioButton", "User").PostBack("SearchForRadioButton_0")
        Assert.Contains("grey-view-members-16.png", page.Tag("ViewDetailsButton"))
    End Sub

    <Fact>
    Public Sub ViewsTheMembersOfTheSelectedGroup()
        ' Clicking View Details with nothing selected still returns 200, and the page carries the
        ' client-side null-selection guard. Selecting Helpdesk and clicking again leaves the
        ' results box unchanged after the round trip.
        Dim page As Browser = Search(OpenList(), "Helpdesk", True)
        Assert.Contains("onclick=""viewSecurityGroupMembership();""", page.Tag("ViewDetailsButton"))
        Assert.Equal(200, page.Click("ViewDetailsButton").Status)
        Assert.Contains("listBox1.get_selectedItem() == null", page.Html)
        page.SelectItems("SearchResultsListBox", "Helpdesk").Click("ViewDetailsButton")
        Assert.Equal(200, page.Status)
        Assert.Contains("function viewSecurityGroupMembership()", page.Html)
        Assert.Equal({"Helpdesk"}, page.Items("SearchResultsListBox"))
    End Sub

    <Fact>
    Public Sub ARemoteSiteAllowsViewOnly()
        ' Moving the signed-in user to SiteID 1 makes both sites appear in the Sites dropdown.
        ' Posting value 1 clears the results, disables the Modify grant and puts the remote-site
        ' tooltip on the list-admin revoke button, while View stays enabled. Posting 0 restores
        ' those buttons.
        site.Execute("UPDATE UserAccounts SET SiteID = 1 WHERE UserID = 1")
        Dim page As Browser = Search(OpenList(), "*")
        Assert.Equal({"Internal", "Remote Office"}, page.Items("Sites"))
        page.Fill("Sites", "1").PostBack("Sites")
        Assert.Empty(page.Items("SearchResultsListBox"))
        Assert.Contains("disabled", page.Tag("GrantModifyButton"))
        Assert.Contains("Remote Site Location Users are only allowed View access.", page.Tag("RevokeListAdminButton"))
        Assert.DoesNotContain("disabled", page.Tag("GrantViewButton"))
        page.Fill("Sites", "0").PostBack("Sites")
        Assert.DoesNotContain("disabled", page.Tag("GrantModifyButton"))
        Assert.DoesNotContain("disabled", page.Tag("RevokeListAdminButton"))
    End Sub

    <Fact>
    Public Sub GrantsMoveTheSelectedResultsSorted()
        ' Carol is selected before Bob, yet the View box lists Bob first, so granted entries end
        ' up sorted. Granted names leave the results box. The selected check slices the HTML from
        ' the box's id to its first closing select tag, so no option inside the target box stays
        ' selected.
        Dim page As Browser = Grant(Search(OpenList(), "*"), "GrantViewButton", "Carol Clark", "Bob Brown")
        Assert.Equal({"Bob Brown", "Carol Clark"}, page.Items("ViewPasswordsAccessListBox"))
        Assert.Equal({"Alan Admin"}, page.Items("SearchResultsListBox"))
        Assert.DoesNotContain("selected", page.Html.Substring(page.Html.IndexOf("id=""ViewPasswordsAccessListBox""")).Split({"</select>"}, StringSplitOptions.None)(0))
        ' Grant returns the same Browser it was given, so the page keeps its state across calls
        ' without reassignment.
        Grant(page, "GrantModifyButton", "Alan Admin")
        Assert.Equal({"Alan Admin"}, page.Items("ModifyPasswordsAccessListBox"))
    End Sub

    <Fact>
    Public Sub RevokesMoveEntriesBackToTheResults()
        ' Revoking moves the selected entry back into the results, sorted into place. Bob returns
        ' after Alan, and Carol stays in the List Admin box.
        Dim page As Browser = Grant(Search(OpenList(), "*"), "GrantListAdminButton", "Bob Brown", "Carol Clark")
        page.SelectItems("ListAdminAccessListBox", "Bob Brown").Click("RevokeListAdminButton")
        Assert.Equal({"Carol Clark"}, page.Items("ListAdminAccessListBox"))
        Assert.Equal({"Alan Admin", "Bob Brown"}, page.Items("SearchResultsListBox"))
    End Sub

    <Fact>
    Public Sub ExpiryChoiceOpensItsInputs()
        ' Under the default expiry choice the days box is disabled. Choosing Expires_In enables
        ' the relative inputs and keeps the absolute date disabled.
        Dim page As Browser = OpenList()
        Assert.Contains("disabled", page.Tag("TBA_Expires_In_Days"))
        page.Fill("TimeBasedRadioList", "Expires_In").PostBack("TimeBasedRadioList_1")
        Assert.DoesNotContain("disabled", page.Tag("TBA_Expires_In_Minutes"))
        Assert.Contains("disabled", page.Tag("TBA_Expires_At_Date"))
        ' A 3 typed into days is reset to 0 and disabled when Expires_At is chosen, so a value
        ' left in the inactive option does not survive the switch. The date and time inputs become
        ' enabled.
        page.Fill("TBA_Expires_In_Days", "3").Fill("TimeBasedRadioList", "Expires_At").PostBack("TimeBasedRadioList_2")
        Assert.Contains("value=""0""", page.Tag("TBA_Expires_In_Days"))
        Assert.Contains("disabled", page.Tag("TBA_Expires_In_Days"))
        Assert.DoesNotContain("disabled", page.Tag("TBA_Expires_At_Date"))
        Assert.DoesNotContain("disabled", page.Tag("TBA_Expires_At_Time"))
    End Sub

    <Fact>
    Public Sub HandshakeChoiceOpensTheCountdown()
        Dim page As Browser = OpenList()
        ' The countdown follows the same pattern. YesCountdownTimer enables the minutes box, and
        ' going back to NoHandshake resets the typed 7 to 0 and disables it.
        page.Fill("CountdownTimerRadioList", "YesCountdownTimer").PostBack("CountdownTimerRadioList_1")
        Assert.DoesNotContain("disabled", page.Tag("HA_Counter_Expires_In_Minutes"))
        page.Fill("HA_Counter_Expires_In_Minutes", "7").Fill("CountdownTimerRadioList", "NoHandshake").PostBack("CountdownTimerRadioList_0")
        Assert.Contains("disabled", page.Tag("HA_Counter_Expires_In_Minutes"))
        Assert.Contains("value=""0""", page.Tag("HA_Counter_Expires_In_Minutes"))
    End Sub

    <Fact>
    Public Sub SearchesTheApprovers()
        ' The two approver searches are independent. Box 1 lists all three users for "*", while
        ' box 2 matches lowercase "bob" to Bob Brown alone.
        Dim page As Browser = OpenList().Fill("SearchTextBox1", "*").Click("SearchButton1")
        Assert.Equal({"Alan Admin", "Bob Brown", "Carol Clark"}, page.Items("SearchResultsListBox1"))
        page.Fill("SearchTextBox2", "bob").Click("SearchButton2")
        Assert.Equal({"Bob Brown"}, page.Items("SearchResultsListBox2"))
    End Sub

    <Fact>
    Public Sub SavesListGrantsDirectly()
        ' One user and two groups are granted at three levels, and the page is saved with notes
        ' and mobile access on. Save answers 302 and redirects to the list permissions page.
        Dim page As Browser = Grant(Search(OpenList(), "Carol"), "GrantViewButton", "Carol Clark")
        Search(page, "*", True)
        Grant(page, "GrantModifyButton", "Domain Admins")
        Grant(page, "GrantListAdminButton", "Auditors")
        page.Fill("AccessNotes", "Quarterly review").Fill("MobileAccess", "True").PostBack("SaveButton")
        Assert.Equal(302, page.Status)
        Assert.EndsWith("/passwords/shared/viewpasswordlistpermissions.aspx", page.Location)
        ' Only rows with ACLID above 6 are read, and the three expected rows match the three
        ' grants. Ordering by Permissions gives A, M, V: Auditors as List Admin, then Domain
        ' Admins as Modify, then Carol as View. MemberType tells a local group from an Active
        ' Directory one.
        Dim acl As DataTable = Rows("SELECT MemberType, UserID, SecurityGroupID, SecurityGroupName, Permissions, Notes, MobileAccess, ExpiryDate FROM PasswordListACL WHERE PasswordListID = 1 AND ACLID > 6 ORDER BY Permissions")
        Assert.Equal(3, acl.Rows.Count)
        Assert.Equal({"Local Security Group", "4", "Auditors", "A"}, {acl.Rows(0)("MemberType"), acl.Rows(0)("SecurityGroupID").ToString(), acl.Rows(0)("SecurityGroupName"), acl.Rows(0)("Permissions")})
        Assert.Equal({"Active Directory Security Group", "1", "Domain Admins", "M"}, {acl.Rows(1)("MemberType"), acl.Rows(1)("SecurityGroupID").ToString(), acl.Rows(1)("SecurityGroupName"), acl.Rows(1)("Permissions")})
        Assert.Equal({"User Account", "3", "V"}, {acl.Rows(2)("MemberType"), acl.Rows(2)("UserID").ToString(), acl.Rows(2)("Permissions")})
        Assert.Equal("Quarterly review", acl.Rows(2)("Notes"))
        Assert.Equal(True, acl.Rows(2)("MobileAccess"))
        ' No expiry option was chosen, so the user's row stores a null ExpiryDate rather than a
        ' date.
        Assert.Equal(DBNull.Value, acl.Rows(2)("ExpiryDate"))
        ' Each of the three grants also writes one 'Added' row to the delta report for list 1.
        Assert.Equal(3, Rows("SELECT * FROM DeltaPermissionsReport WHERE PasswordListID = 1 AND Change = 'Added'").Rows.Count)
    End Sub

    <Fact>
    Public Sub SavesPasswordGrantsDirectly()
        ' A save at password level writes to PasswordACL instead and redirects to the password
        ' permissions page. Carol's row takes ExpireOnPasswordChange and OneTimeAccess from the
        ' two checked boxes. ResetExpiry stays False because its box was not filled.
        Dim page As Browser = Grant(Search(Open("PasswordListID=1&PasswordID=1"), "Carol"), "GrantViewButton", "Carol Clark")
        Search(page, "Helpdesk", True)
        Grant(page, "GrantModifyButton", "Helpdesk")
        page.Fill("TBA_AccessExpiresOnPasswordChange", "on").Fill("OneTimeAccess", "on").Fill("AccessNotes", "Audit").PostBack("SaveButton")
        Assert.EndsWith("/passwords/shared/viewpasswordpermissions.aspx", page.Location)
        Dim acl As DataTable = Rows("SELECT MemberType, UserID, SecurityGroupID, SecurityGroupName, Permissions, ExpireOnPasswordChange, OneTimeAccess, ResetExpiry, Notes FROM PasswordACL WHERE PasswordID = 1 AND ACLID > 1 ORDER BY Permissions")
        Assert.Equal(2, acl.Rows.Count)
        Assert.Equal({"Local Security Group", "2", "Helpdesk", "M"}, {acl.Rows(0)("MemberType"), acl.Rows(0)("SecurityGroupID").ToString(), acl.Rows(0)("SecurityGroupName"), acl.Rows(0)("Permissions")})
        Assert.Equal({"User Account", "3", "V"}, {acl.Rows(1)("MemberType"), acl.Rows(1)("UserID").ToString(), acl.Rows(1)("Permissions")})
        Assert.Equal({True, True, False}, {acl.Rows(1)("ExpireOnPasswordChange"), acl.Rows(1)("OneTimeAccess"), acl.Rows(1)("ResetExpiry")})
        Assert.Equal("Audit", acl.Rows(1)("Notes"))
        Assert.Equal(2, Rows("SELECT * FROM DeltaPermissionsReport WHERE PasswordID = 1 AND Change = 'Added'").Rows.Count)
    End Sub

    <Fact>
    Public Sub SavesDualApprovalRequests()
        ' With dual approval chosen, saving stores a request instead of an ACL row. The request
        ' holds both approvers, the 5-minute 30-second countdown and Carol (UserID 3), and no
        ' PasswordListACL row exists for her afterwards.
        Dim page As Browser = Grant(Search(OpenList(), "Carol"), "GrantViewButton", "Carol Clark")
        ChooseApprovers(page, "Alan Admin", "Bob Brown")
        page.Fill("HA_Counter_Expires_In_Minutes", "5").Fill("HA_Counter_Expires_In_Seconds", "30").PostBack("SaveButton")
        Assert.EndsWith("/passwords/shared/viewpasswordlistpermissions.aspx", page.Location)
        Dim requests As DataTable = Rows("SELECT MemberType, PasswordListID, PasswordList, Permissions, Approver1_UserID, Approver1_Name, Approver2_UserID, Approver2_Name, CountdownMinutes, CountdownSeconds, UserID, UserName FROM HandshakeApprovalRequests")
        Assert.Equal(1, requests.Rows.Count)
        ' ItemArray follows the SELECT's column order, so each value is compared as a string in
        ' that order.
        Assert.Equal({"User Account", "1", "Servers", "V", "1", "Alan Admin", "2", "Bob Brown", "5", "30", "3", "Carol Clark"}, requests.Rows(0).ItemArray.Select(Function(v) v.ToString()).ToArray())
        Assert.Equal(0, Rows("SELECT * FROM PasswordListACL WHERE UserID = 3").Rows.Count)
    End Sub

    <Fact>
    Public Sub ApprovesAnAccessRequest()
        ' Approving redirects to the completion page and keeps NavFromEmail. It deletes request 1
        ' and adds a Modify row on list 1 for UserID 3, with the request's reason as the notes.
        Dim page As Browser = Open("AccessRequestID=1&AccessRequest=True&NavFrom=PasswordLists&NavFromEmail=True").PostBack("SaveButton2")
        Assert.EndsWith("/passwords/shared/accessrequestcompleted2.aspx?NavFromEmail=True", page.Location)
        Assert.Equal(0, Rows("SELECT * FROM AccessRequests WHERE AccessRequestID = 1").Rows.Count)
        Assert.Equal(1, Rows("SELECT * FROM PasswordListACL WHERE PasswordListID = 1 AND UserID = 3 AND Permissions = 'M' AND Notes = 'Need to rotate the server passwords'").Rows.Count)
    End Sub

    <Fact>
    Public Sub DeniesAnAccessRequest()
        ' Denying only redirects to the denial page with the request id, and the request row is
        ' still there afterwards.
        Dim page As Browser = Open("AccessRequestID=1&AccessRequest=True&NavFrom=PasswordLists&NavFromEmail=True").PostBack("DenyRequestButton")
        Assert.EndsWith("/passwords/shared/accessrequestdenied.aspx?AccessRequestID=1&NavFromEmail=True", page.Location)
        Assert.Equal(1, Rows("SELECT * FROM AccessRequests WHERE AccessRequestID = 1").Rows.Count)
    End Sub

    <Fact>
    Public Sub CancelGoesBackToThePermissionsPage()
        ' Cancel returns to the permissions page matching what was opened: the list page for a
        ' list, the password page when PasswordID is given.
        Assert.EndsWith("/passwords/shared/viewpasswordlistpermissions.aspx", OpenList().PostBack("CancelButton").Location)
        Assert.EndsWith("/passwords/shared/viewpasswordpermissions.aspx", Open("PasswordListID=1&PasswordID=1").PostBack("CancelButton").Location)
    End Sub

    <Fact>
    Public Sub SaveRunsTheClientSideValidation()
        Dim page As Browser = OpenList()
        ' Save posts only if clientSideValidation returns true. The page must emit that function
        ' together with the loading panel, the item count and its own $find. Each of the four
        ' validators must be rendered and enabled by its id in the script.
        Assert.Contains("onclick=""return clientSideValidation();""", page.Tag("SaveButton"))
        Assert.Contains("function clientSideValidation()", page.Html)
        Assert.Contains("function showLoadingPanel(sender)", page.Html)
        Assert.Contains("var listBox1Count = listBox1.get_items().get_count();", page.Html)
        Assert.Contains("function $find(id)", page.Html)
        For Each validator As String In {"Validator_HA_SearchResultsListBox1", "Validator_HA_SearchResultsListBox2", "Validator_TBA_Expires_At_Date", "Validator_TBA_Expires_At_Time"}
            Assert.NotEmpty(page.Tag(validator))
            Assert.Contains("enableValidator(""" & validator & """", page.Html)
        Next
    End Sub

End Class
