' Lets an administrator of a password list grant View ("V"), Modify ("M") and Admin ("A") access
' on that list, or View and Modify access on one password in it, to user accounts and security
' groups, either directly or as handshake approval requests. On the first load Page_Load checks
' that the caller's permission rows on the list are all "A". It picks list or password mode from
' Session("PasswordID") and normal or access-request mode from the AccessRequestID query value,
' then fills the site combo. Search handlers fill SearchResultsListBox with items carrying
' MemberType, SiteID and, for groups, SecurityGroupID attributes, and the Grant and Revoke buttons
' shuttle items between it and the three access list boxes. The save buttons call
' SavePasswordListPermissions or SavePasswordPermissions according to the NavFrom query value,
' with the list and password IDs, names and feature flags read from Session throughout.
Imports System.Drawing
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Telerik.Web.UI
Imports Passwordstate

''' <summary>
''' Implementing IRequiresSessionState gives every handler read and write access to Session, which
''' holds the list, password and requester values this page works on. The class declares no fields
''' beyond its controls, so anything needed across postbacks lives in control view state or in
''' Session.
''' </summary>
Public Class passwords_Shared_addpermissions
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    Protected WithEvents litHead As Global.System.Web.UI.WebControls.Literal
    Protected WithEvents RadCodeBlock2 As Global.Telerik.Web.UI.RadCodeBlock
    Protected WithEvents Head1 As Global.System.Web.UI.HtmlControls.HtmlHead
    Protected WithEvents RadScriptManager1 As Global.Telerik.Web.UI.RadScriptManager
    Protected WithEvents RadAjaxManager1 As Global.Telerik.Web.UI.RadAjaxManager
    Protected WithEvents Image2 As Global.System.Web.UI.WebControls.Image
    Protected WithEvents DescriptionLabel As Global.System.Web.UI.WebControls.Label
    Protected WithEvents RadTabStrip1 As Global.Telerik.Web.UI.RadTabStrip
    ''' <summary>
    ''' Site filter for every search on the page: a result row is shown only when its SiteID text
    ''' equals this combo's SelectedValue, and "0" is the internal site that QuerySites adds.
    ''' Changing it also limits which grant and revoke buttons are enabled; see
    ''' Sites_SelectedIndexChanged.
    ''' </summary>
    Protected WithEvents Sites As Global.Telerik.Web.UI.RadComboBox
    Protected WithEvents Label9 As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' Main search text. "*" is sent to the search as an empty string, and an empty box makes the
    ''' main search do nothing, not even a status update.
    ''' </summary>
    Protected WithEvents SearchTextBox As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents SearchButton As Global.System.Web.UI.WebControls.ImageButton
    ''' <summary>
    ''' "User" searches user accounts and any other value searches security groups; changing it
    ''' clears the results and toggles ViewDetailsButton.
    ''' </summary>
    Protected WithEvents SearchForRadioButton As Global.System.Web.UI.WebControls.RadioButtonList
    Protected WithEvents ViewDetailsButton As Global.System.Web.UI.WebControls.ImageButton
    ''' <summary>
    ''' Holds search hits for the grantees being chosen. Grant buttons take selected items from here
    ''' and Revoke buttons put items back, so its items and the three access lists share one
    ''' attribute layout.
    ''' </summary>
    Protected WithEvents SearchResultsListBox As Global.Telerik.Web.UI.RadListBox
    Protected WithEvents RadAjaxPanel1 As Global.Telerik.Web.UI.RadAjaxPanel
    Protected WithEvents GrantViewButton As Global.Telerik.Web.UI.RadButton
    Protected WithEvents RevokeViewButton As Global.Telerik.Web.UI.RadButton
    ''' <summary>
    ''' View grantees, which a save turns into "V" grants or "V" approval requests. Items keep the
    ''' attributes set when a search found them or when ProcessAccessRequest added them.
    ''' </summary>
    Protected WithEvents ViewPasswordsAccessListBox As Global.Telerik.Web.UI.RadListBox
    Protected WithEvents RadAjaxPanel2 As Global.Telerik.Web.UI.RadAjaxPanel
    Protected WithEvents GrantModifyButton As Global.Telerik.Web.UI.RadButton
    Protected WithEvents RevokeModifyButton As Global.Telerik.Web.UI.RadButton
    ''' <summary>
    ''' Modify grantees, saved with permission "M" by both save methods.
    ''' </summary>
    Protected WithEvents ModifyPasswordsAccessListBox As Global.Telerik.Web.UI.RadListBox
    Protected WithEvents RadAjaxPanel3 As Global.Telerik.Web.UI.RadAjaxPanel
    Protected WithEvents GrantListAdminButton As Global.Telerik.Web.UI.RadButton
    Protected WithEvents RevokeListAdminButton As Global.Telerik.Web.UI.RadButton
    ''' <summary>
    ''' Admin grantees, saved with "A". Only SavePasswordListPermissions reads this list, so its
    ''' items are not saved in password mode, where Page_Load disables it.
    ''' </summary>
    Protected WithEvents ListAdminAccessListBox As Global.Telerik.Web.UI.RadListBox
    Protected WithEvents RadAjaxPanel4 As Global.Telerik.Web.UI.RadAjaxPanel
    Protected WithEvents Image7 As Global.System.Web.UI.WebControls.Image
    ''' <summary>
    ''' Mobile access choice passed to list-level saves. Password-level handshake requests pass
    ''' Session("MobileAccessPermissionsDefault") instead, and Page_Load hides this control's div in
    ''' password mode.
    ''' </summary>
    Protected WithEvents MobileAccess As Global.System.Web.UI.WebControls.RadioButtonList
    Protected WithEvents MobileAccessDiv As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents Image5 As Global.System.Web.UI.WebControls.Image
    Protected WithEvents AccessNotes As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents AccessPermissionsPage As Global.Telerik.Web.UI.RadPageView
    Protected WithEvents RadCodeBlock3 As Global.Telerik.Web.UI.RadCodeBlock
    Protected WithEvents Image1 As Global.System.Web.UI.WebControls.Image
    Protected WithEvents TimeBasedRadioList As Global.System.Web.UI.WebControls.RadioButtonList
    ''' <summary>
    ''' Days, hours and minutes added to the current time for Expires_In. They are parsed with Val,
    ''' so an empty box gives 0 and "3x" gives 3.
    ''' </summary>
    Protected WithEvents TBA_Expires_In_Days As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents TBA_Expires_In_Hours As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents TBA_Expires_In_Minutes As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Label8 As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' Expires_At date picker; Page_Load sets its Culture from the user culture or the environment
    ''' culture.
    ''' </summary>
    Protected WithEvents TBA_Expires_At_Date As Global.Telerik.Web.UI.RadDatePicker
    Protected WithEvents Label10 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents TBA_Expires_At_Time As Global.Telerik.Web.UI.RadTimePicker
    ''' <summary>
    ''' Read only by SavePasswordPermissions, and only when an expiry option other than
    ''' Expires_Never is chosen.
    ''' </summary>
    Protected WithEvents ResetPasswordAccessExpires As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents ResetPasswordAccessExpiresDIV As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents Image3 As Global.System.Web.UI.WebControls.Image
    ''' <summary>
    ''' Password-change expiry option, shown only in password mode; list saves pass False in its
    ''' place.
    ''' </summary>
    Protected WithEvents TBA_AccessExpiresOnPasswordChange As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents OnPasswordChangeFieldSet As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents Image6 As Global.System.Web.UI.WebControls.Image
    ''' <summary>
    ''' One-time access option, shown only in password mode; list saves pass False in its place.
    ''' </summary>
    Protected WithEvents OneTimeAccess As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents OneTimeAccessFieldset As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents TimeBasedAccessPage As Global.Telerik.Web.UI.RadPageView
    Protected WithEvents Image4 As Global.System.Web.UI.WebControls.Image
    Protected WithEvents SearchTextBox1 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents SearchButton1 As Global.System.Web.UI.WebControls.ImageButton
    Protected WithEvents Approver1Div As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    ''' <summary>
    ''' Primary approver list for handshake requests: its SelectedValue and SelectedItem.Text become
    ''' the first approver's ID and name. It is filled by SearchButton1 or, when approvals are
    ''' limited to list admins, by QueryPasswordListAdmins.
    ''' </summary>
    Protected WithEvents SearchResultsListBox1 As Global.Telerik.Web.UI.RadListBox
    Protected WithEvents RadAjaxPanel6 As Global.Telerik.Web.UI.RadAjaxPanel
    Protected WithEvents VertSpacingImage2 As Global.System.Web.UI.WebControls.Image
    Protected WithEvents SearchTextBox2 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents SearchButton2 As Global.System.Web.UI.WebControls.ImageButton
    Protected WithEvents Approver2Div As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    ''' <summary>
    ''' Secondary approver list, filled like SearchResultsListBox1; the save buttons refuse a value
    ''' equal to the primary approver's value.
    ''' </summary>
    Protected WithEvents SearchResultsListBox2 As Global.Telerik.Web.UI.RadListBox
    Protected WithEvents RadAjaxPanel5 As Global.Telerik.Web.UI.RadAjaxPanel
    Protected WithEvents CountdownHelp As Global.System.Web.UI.WebControls.Image
    Protected WithEvents CountdownTimerRadioList As Global.System.Web.UI.WebControls.RadioButtonList
    ''' <summary>
    ''' Countdown minutes and seconds, passed as text to each handshake approval request.
    ''' CountdownTimerRadioList_SelectedIndexChanged resets them to "0" and disables them for any
    ''' choice other than YesCountdownTimer.
    ''' </summary>
    Protected WithEvents HA_Counter_Expires_In_Minutes As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents HA_Counter_Expires_In_Seconds As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents HandshakeApprovalPage As Global.Telerik.Web.UI.RadPageView
    ''' <summary>
    ''' Holds the three page views (access permissions, time-based access, handshake approval) that
    ''' the description text calls the three tabs.
    ''' </summary>
    Protected WithEvents RadMultiPage1 As Global.Telerik.Web.UI.RadMultiPage
    ''' <summary>
    ''' Search status line: "Status: " after matching hits, or a not-found message when no hit is at
    ''' the selected site.
    ''' </summary>
    Protected WithEvents StatusLabel As Global.System.Web.UI.WebControls.Label
    Protected WithEvents SaveButton As Global.System.Web.UI.WebControls.LinkButton
    Protected WithEvents CancelButton As Global.System.Web.UI.WebControls.LinkButton
    ''' <summary>
    ''' Normal Save and Cancel buttons. On first load Page_Load makes exactly one of this and
    ''' AccessRequestProcessing visible, according to the AccessRequestID query value.
    ''' </summary>
    Protected WithEvents NormalProcessing As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents SaveButton2 As Global.System.Web.UI.WebControls.LinkButton
    Protected WithEvents DenyRequestButton As Global.System.Web.UI.WebControls.LinkButton
    ''' <summary>
    ''' Holds SaveButton2 and DenyRequestButton, used for acting on a pending access request.
    ''' </summary>
    Protected WithEvents AccessRequestProcessing As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents loadingImage1 As Global.System.Web.UI.WebControls.Image
    Protected WithEvents RadAjaxLoadingPanel1 As Global.Telerik.Web.UI.RadAjaxLoadingPanel
    Protected WithEvents loadingImage2 As Global.System.Web.UI.WebControls.Image
    Protected WithEvents RadAjaxLoadingPanel2 As Global.Telerik.Web.UI.RadAjaxLoadingPanel
    Protected WithEvents MainPanel As Global.Telerik.Web.UI.RadAjaxPanel
    ''' <summary>
    ''' Validators for the approver choices, the expiry fields and the countdown fields; the save
    ''' methods switch the expiry and countdown validators on or off to match the chosen options.
    ''' </summary>
    Protected WithEvents Validator_HA_SearchResultsListBox1 As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents Validator_HA_SearchResultsListBox2 As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents Validator_TBA_Expires_At_Date As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents Validator_TBA_Expires_At_Time As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents Validator_TBA_Expires_In_Days As Global.System.Web.UI.WebControls.RegularExpressionValidator
    Protected WithEvents Validator_TBA_Expires_In_Hours As Global.System.Web.UI.WebControls.RegularExpressionValidator
    Protected WithEvents Validator_TBA_Expires_In_Minutes As Global.System.Web.UI.WebControls.RegularExpressionValidator
    Protected WithEvents Validator_HA_Counter_Expires_In_Minutes As Global.System.Web.UI.WebControls.RegularExpressionValidator
    Protected WithEvents Validator_HA_Counter_Expires_In_Seconds As Global.System.Web.UI.WebControls.RegularExpressionValidator
    Protected WithEvents ValidationSummary1 As Global.System.Web.UI.WebControls.ValidationSummary
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm

    ''' <summary>
    ''' Typed view of the request's profile object, cast to the default profile type.
    ''' </summary>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' Typed view of the running application instance, cast to the global.asax class.
    ''' </summary>
    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

#Region "Page Events"

    ''' <summary>
    ''' Does all set-up on the first request only; on postbacks the controls keep their view state
    ''' and the click and change handlers work on it. Every redirect here uses the one-argument
    ''' Response.Redirect, which ends the request, so no code after a failed check runs.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Not Page.IsPostBack Then

            Common.QuerySessionStatus(Page.Request.Url.AbsolutePath)
            ' Puts the styling markup returned by Common.ReturnCSSStyling into the head literal,
            ' after a newline.
            litHead.Text = System.Environment.NewLine + Common.ReturnCSSStyling()

            ' May redirect to the record-not-found page when PasswordListID matches no list,
            ' before any other set-up; it also sets the time-based and handshake defaults that the
            ' rest of Page_Load leaves in place.
            SetPasswordListOptions()

            ' Sets Session("PasswordList") for the description text and the saves. An access
            ' request keeps the name already in session (the empty branch), the administration
            ' area looks it up without a permission check, and other callers use the
            ' permission-checked lookup.
            If Request.QueryString("AccessRequest") = "True" Then
            ElseIf Session("NavigatedFromAdministration") = "True" Then
                Session("PasswordList") = PasswordList.ReturnPasswordListNameWithoutPermissionCheck(Session("PasswordListID"))
            Else
                Session("PasswordList") = PasswordList.ReturnPasswordListName(Session("PasswordListID"))
            End If

            ' A PasswordID present in session means password mode. Mobile access is hidden because
            ' password saves use the session default, the notes box is made 348 tall, and the
            ' password title is cached in Session("Title") for the description and the saves.
            If Not Session("PasswordID") Is Nothing Then
                MobileAccessDiv.Visible = False
                AccessNotes.Height = 348
                Session("Title") = Password.QueryPasswordTitle(Session("PasswordID"))
            End If

            ' Query permissions to determine if the user is an admin for the Password List
            Dim dt As New DataTable
            ' Filled from the TreePath column of the permission rows and shown only in the
            ' access-request description; with several rows the last row's value is kept.
            Dim TreePath As String = ""
            ' Chooses how the caller's rights on the list are read. The administration area uses
            ' the admin access query, an access request reads the caller's own rows with a
            ' fallback to the admin query for site administrators, and every other caller reads
            ' their own rows. The check below then applies to whatever rows come back.
            If Session("NavigatedFromAdministration") = "True" Then
                Dim pwlID(0) As String
                pwlID(0) = CType(Session("PasswordListID"), String)
                dt = PasswordList.QueryPasswordListAccess_Admin_AccessRequest(pwlID)
            ElseIf Request.QueryString("AccessRequest") = "True" Then
                Dim pwlID(0) As String
                pwlID(0) = CType(Session("PasswordListID"), String)
                dt = PasswordList.QueryPasswordListAccess(pwlID)
                ' No own rows: a caller whose Session("UserIsAdministrator") is True gets the
                ' admin query result instead; anyone else keeps the empty table and is sent to the
                ' insufficient-permissions page below.
                If dt.Rows.Count = 0 Then
                    If Session("UserIsAdministrator") = True Then
                        Dim pwlID2(0) As String
                        pwlID2(0) = CType(Session("PasswordListID"), String)
                        dt = PasswordList.QueryPasswordListAccess_Admin_AccessRequest(pwlID2)
                    End If
                Else ' user has some access to the PL, so only give their highest role for Edit permissions
                    ' The caller has rows: if any row is not "A" and the caller is an
                    ' administrator, the table is replaced by the admin query result. A
                    ' non-administrator holding, say, a "V" row keeps it and fails the check
                    ' below.
                    For Each dr As DataRow In dt.Rows
                        If dr("Permissions") <> "A" Then
                            If Session("UserIsAdministrator") = True Then
                                Dim pwlID2(0) As String
                                pwlID2(0) = CType(Session("PasswordListID"), String)
                                dt = PasswordList.QueryPasswordListAccess_Admin_AccessRequest(pwlID2)
                            End If
                        End If
                    Next
                End If
            Else
                Dim pwlID(0) As String
                pwlID(0) = CType(Session("PasswordListID"), String)
                dt = PasswordList.QueryPasswordListAccess(pwlID)
            End If

            ' Gate for the whole page: no rows redirects to insufficientpermissions5.aspx, and any
            ' row whose Permissions is not "A" redirects to insufficientpermissions.aspx. Example:
            ' rows "A" then "M" pass the first row and redirect on the second, so only callers
            ' whose rows are all "A" continue.
            If dt.Rows.Count = 0 Then
                Response.Redirect("/error/insufficientpermissions5.aspx")
            Else
                For Each dr As DataRow In dt.Rows
                    TreePath = dr("TreePath").ToString()
                    If dr("Permissions") <> "A" Then
                        Response.Redirect("/error/insufficientpermissions.aspx")
                    End If
                Next
            End If

            dt.Dispose()

            ' Preselects the session default for mobile access. When
            ' Session("MobileAccessEnabled") is "False", the choice is forced to False, stored as
            ' the text "False", and locked with an explanatory tooltip.
            MobileAccess.SelectedValue = CType(Session("MobileAccessPermissionsDefault"), String)
            If Session("MobileAccessEnabled") = "False" Then
                MobileAccess.SelectedValue = False
                MobileAccess.Enabled = False
                MobileAccess.ToolTip = "Mobile Access has been disabled by your Security Administrator(s)"
            End If

            ' A non-empty AccessRequestID switches to request mode: the Save and Deny panel
            ' replaces Save and Cancel, and ProcessAccessRequest puts the requester into the list
            ' that matches the requested permission.
            If Request.QueryString("AccessRequestID") <> "" Then
                NormalProcessing.Visible = False
                AccessRequestProcessing.Visible = True
                ProcessAccessRequest()

                ' In request mode a PasswordID of "0" marks list-level access, while the normal
                ' branch below tests for Nothing. In either branch, password mode disables the
                ' Admin controls, shows the password-change and one-time options, and sets
                ' tooltips naming the password rather than the list.
                If Session("PasswordID") <> "0" Then
                    GrantListAdminButton.Enabled = False
                    RevokeListAdminButton.Enabled = False
                    ListAdminAccessListBox.Enabled = False
                    OnPasswordChangeFieldSet.Visible = True
                    OneTimeAccessFieldset.Visible = True
                    GrantViewButton.ToolTip = "Grant View Access to the Password"
                    GrantModifyButton.ToolTip = "Grant Modify Access to the Password"
                    GrantListAdminButton.ToolTip = "Admin permissions only apply to Password Lists, not Passwords"
                    RevokeViewButton.ToolTip = "Revoke View Access from the Password"
                    RevokeModifyButton.ToolTip = "Revoke Modify Access from the Password"
                    RevokeListAdminButton.ToolTip = "Admin permissions only apply to Password Lists, not Passwords"
                Else
                    OnPasswordChangeFieldSet.Visible = False
                    OneTimeAccessFieldset.Visible = False
                    GrantViewButton.ToolTip = "Grant View Access to the Password List"
                    GrantModifyButton.ToolTip = "Grant Modify Access to the Password List"
                    GrantListAdminButton.ToolTip = "Grant Admin Access to the Password List"
                    RevokeViewButton.ToolTip = "Revoke View Access from the Password List"
                    RevokeModifyButton.ToolTip = "Revoke Modify Access from the Password List"
                    RevokeListAdminButton.ToolTip = "Revoke Admin Access from the Password List"
                End If
            Else
                ' Normal mode: Save and Cancel are visible, and password mode follows from a
                ' PasswordID being present in session.
                NormalProcessing.Visible = True
                AccessRequestProcessing.Visible = False

                If Not Session("PasswordID") Is Nothing Then
                    GrantListAdminButton.Enabled = False
                    RevokeListAdminButton.Enabled = False
                    ListAdminAccessListBox.Enabled = False
                    OnPasswordChangeFieldSet.Visible = True
                    OneTimeAccessFieldset.Visible = True
                    GrantViewButton.ToolTip = "Grant View Access to the Password"
                    GrantModifyButton.ToolTip = "Grant Modify Access to the Password"
                    GrantListAdminButton.ToolTip = "Admin permissions only apply to Password Lists, not Passwords"
                    RevokeViewButton.ToolTip = "Revoke View Access from the Password"
                    RevokeModifyButton.ToolTip = "Revoke Modify Access from the Password"
                    RevokeListAdminButton.ToolTip = "Admin permissions only apply to Password Lists, not Passwords"
                Else
                    OnPasswordChangeFieldSet.Visible = False
                    OneTimeAccessFieldset.Visible = False
                    GrantViewButton.ToolTip = "Grant View Access to the Password List"
                    GrantModifyButton.ToolTip = "Grant Modify Access to the Password List"
                    GrantListAdminButton.ToolTip = "Grant Admin Access to the Password List"
                    RevokeViewButton.ToolTip = "Revoke View Access from the Password List"
                    RevokeModifyButton.ToolTip = "Revoke Modify Access from the Password List"
                    RevokeListAdminButton.ToolTip = "Revoke Admin Access from the Password List"
                End If
            End If

            ' Gives the date picker the user's culture when Session("UserCultureInfo") has text,
            ' and Session("CultureInfo") otherwise. Both must be names that CultureInfo accepts,
            ' and the user value must be present in session because ToString is called on it.
            Dim culture_user As System.Globalization.CultureInfo
            Dim culture_env As System.Globalization.CultureInfo

            If Session("UserCultureInfo").ToString() <> "" Then
                culture_user = New System.Globalization.CultureInfo(Session("UserCultureInfo").ToString())
                TBA_Expires_At_Date.Culture = culture_user
            Else
                culture_env = New System.Globalization.CultureInfo(Session("CultureInfo").ToString())
                TBA_Expires_At_Date.Culture = culture_env
            End If


            ' Description wording depends on request or normal mode and on list or password mode.
            ' PasswordID counts as list-level when it equals "" or "0", and in VB a Nothing
            ' session value compares equal to "", so an absent ID also gives list wording. Session
            ' text is HTML-encoded because the label renders the surrounding markup.
            If Request.QueryString("AccessRequestID") <> "" Then
                If Session("PasswordID") = "" _
                Or Session("PasswordID") = "0" Then

                    DescriptionLabel.Text = "You have a pending Access Request to the <strong>'" + HttpUtility.HtmlEncode(Session("PasswordList")) + "'</strong> Password List (TreePath = " + HttpUtility.HtmlEncode(TreePath) + "). Please review the detail below and action accordingly.<br /><br />"
                Else
                    DescriptionLabel.Text = "You have a pending Access Request to the <strong>'" + HttpUtility.HtmlEncode(Session("Title")) + " (" + HttpUtility.HtmlEncode(Session("PasswordList")) + ", TreePath = " + HttpUtility.HtmlEncode(TreePath) + ")'</strong> Password. Please review the detail below and action accordingly.<br /><br />"
                End If
            Else
                If Session("PasswordID") = "" _
                Or Session("PasswordID") = "0" Then

                    DescriptionLabel.Text = "To grant additional permissions to the <strong>'" + HttpUtility.HtmlEncode(Session("PasswordList")) + "'</strong> Password List, simply click on the three <strong>Tabs</strong> below to specify appropriate permissions and/or settings.<br /><br />"
                Else
                    DescriptionLabel.Text = "To grant additional permissions to the <strong>'" + HttpUtility.HtmlEncode(Session("Title")) + " (" + HttpUtility.HtmlEncode(Session("PasswordList")) + ")'</strong> Password, simply click on the three <strong>Tabs</strong> below to specify appropriate permissions and/or settings.<br /><br />"
                End If
            End If

            ' Adds the internal site and, for a remote-site user, that user's site to the combo;
            ' every search reads its SelectedValue.
            QuerySites()

            ' When Session("HandshakeListAdminsOnly") is True, approvers can only be admins of
            ' this list. The approver search areas are hidden, both approver lists are made taller
            ' and filled now with the list's admins, filtered by whatever site is selected after
            ' QuerySites.
            If Session("HandshakeListAdminsOnly") = True Then
                Approver1Div.Visible = False
                Approver2Div.Visible = False
                ' The text "333" is converted to a Unit for the list height.
                SearchResultsListBox1.Height = "333"
                SearchResultsListBox2.Height = "333"

                ' Can query directly in here with the Password List selected
                QueryPasswordListAdmins()
            End If

            ' The reset-expiry option is only read by SavePasswordPermissions, so it is hidden
            ' when PasswordID is "" or "0", or absent, which compares equal to "".
            If Session("PasswordID") = "" _
            Or Session("PasswordID") = "0" Then

                ResetPasswordAccessExpiresDIV.Visible = False
            End If

        End If
    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Builds the site combo. For a user whose Session("SiteID") is not "0", all site locations are
    ''' fetched with a one-element empty query array, and rows with that SiteID are inserted in
    ''' order. "Internal" with value "0" is then inserted at index 0. Example: SiteID "4" gives
    ''' Internal followed by the site-4 row, and SiteID "0" gives Internal alone.
    ''' </summary>
    Public Sub QuerySites()

        ' Query the Site location if required
        If Session("SiteID") <> "0" Then

            Dim dt_site As DataTable
            Dim strAryQuery(0) As String
            strAryQuery(0) = ""
            dt_site = SiteLocation.QuerySiteLocations(strAryQuery)

            Dim loopCount As Integer = 0
            For Each dr_site As DataRow In dt_site.Rows
                ' Session and row SiteIDs are compared with late binding; each matching row adds
                ' one item, so duplicate rows produce duplicate entries.
                If Session("SiteID") = dr_site("SiteID") Then
                    Dim siteListItem As New RadComboBoxItem
                    siteListItem.Text = dr_site("SiteLocation").ToString()
                    siteListItem.Value = CType(dr_site("SiteID"), String)
                    ' loopCount keeps matched sites in the order they were read; inserting the
                    ' internal item at index 0 later shifts them down by one.
                    Sites.Items.Insert(loopCount, siteListItem)
                    loopCount = loopCount + 1
                End If
            Next

            dt_site.Dispose()

        End If

        ' Add the internal site dynamically
        Dim siteInternalListItem As New RadComboBoxItem
        siteInternalListItem.Text = "Internal"
        siteInternalListItem.Value = "0"
        ' Inserted last but at index 0, so Internal ends up first, ahead of the user's own site.
        Sites.Items.Insert(0, siteInternalListItem)

        Sites.DataBind()

    End Sub

    ''' <summary>
    ''' Reads the list's settings by PasswordListID and applies the mandatory ones. A missing list
    ''' records the page path and method name in Session("FunctionCall") and redirects to the
    ''' record-not-found page. A list requiring time-based access disables the first expiry choice
    ''' and selects the second, and one requiring handshake approval does the same on the countdown
    ''' list and enables the counter fields.
    ''' </summary>
    Public Sub SetPasswordListOptions()

        ' query Database for Password List details, and set relevant options if required
        Dim dt As New DataTable
        Dim strArySQL(0) As String

        strArySQL(0) = CType(Session("PasswordListID"), String)
        dt = PasswordList.QueryPasswordLists(strArySQL)

        If dt.Rows.Count = 0 Then
            System.Web.HttpContext.Current.Session("FunctionCall") = "Page = " + Page.Request.Url.AbsolutePath + ", Method = " + System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()
            Response.Redirect("/error/recordnotfound.aspx")
        Else
            For Each dr As DataRow In dt.Rows

                ' The flag is compared with True through late binding, so the column must hold a
                ' value convertible to Boolean; each returned row applies its flags again.
                If dr("TimeBasedAccessRequired") = True Then
                    ' Disable default radio button first
                    TimeBasedRadioList.Items(0).Enabled = False
                    ' Item 0 is unselected before item 1 is selected, because a list control
                    ' reports its lowest selected index, so leaving item 0 selected would keep it
                    ' as the SelectedValue.
                    TimeBasedRadioList.Items(0).Selected = False

                    TimeBasedRadioList.Items(1).Selected = True

                    ' Enable the Time Based fields
                    TBA_Expires_In_Days.Enabled = True
                    TBA_Expires_In_Hours.Enabled = True
                    TBA_Expires_In_Minutes.Enabled = True
                End If

                If dr("HandshakeApprovalRequired") = True Then
                    ' Disable default radio button first
                    CountdownTimerRadioList.Items(0).Enabled = False
                    CountdownTimerRadioList.Items(0).Selected = False

                    ' Same ordering as the time-based list: unselect item 0, then select item 1,
                    ' so SelectedValue reports the second choice.
                    CountdownTimerRadioList.Items(1).Selected = True

                    ' Enable the Countdown Timer fields
                    HA_Counter_Expires_In_Minutes.Enabled = True
                    HA_Counter_Expires_In_Seconds.Enabled = True
                End If

            Next
        End If

        dt.Dispose()

    End Sub

    ''' <summary>
    ''' Clears old results before each search, then searches users or groups according to
    ''' SearchForRadioButton.
    ''' </summary>
    Protected Sub SearchButton_Click(ByVal sender As Object, ByVal e As System.Web.UI.ImageClickEventArgs) Handles SearchButton.Click

        SearchResultsListBox.Items.Clear()

        If SearchForRadioButton.SelectedValue = "User" Then
            QueryUserAccounts("SearchResultsListBox")
        Else
            QuerySecurityGroups()
        End If

    End Sub

    ''' <summary>
    ''' Approver searches look for users only and fill just their own list, using their own search
    ''' box.
    ''' </summary>
    Protected Sub SearchButton1_Click(ByVal sender As Object, ByVal e As System.Web.UI.ImageClickEventArgs) Handles SearchButton1.Click

        SearchResultsListBox1.Items.Clear()

        QueryUserAccounts("SearchResultsListBox1")

    End Sub

    Protected Sub SearchButton2_Click(ByVal sender As Object, ByVal e As System.Web.UI.ImageClickEventArgs) Handles SearchButton2.Click

        SearchResultsListBox2.Items.Clear()

        QueryUserAccounts("SearchResultsListBox2")

    End Sub

    ''' <summary>
    ''' Leaves without saving: NavFrom "PasswordLists" returns to the list permissions page, and any
    ''' other value returns to the password permissions page.
    ''' </summary>
    Protected Sub CancelButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelButton.Click

        If Request.QueryString("NavFrom") = "PasswordLists" Then
            Response.Redirect("viewpasswordlistpermissions.aspx")
        Else
            Response.Redirect("viewpasswordpermissions.aspx")
        End If

    End Sub

    ''' <summary>
    ''' Fills both approver lists with the list's admins at the selected site. A separate item is
    ''' built for each list, so the two boxes never share an item object. A list with no admins
    ''' leaves both lists as they were.
    ''' </summary>
    Public Sub QueryPasswordListAdmins()

        Dim strSQL As String = ""
        Dim strSQLParameterised As String = ""
        Dim dt As New DataTable

        ' Returns all admins of the list whatever their site; the loop keeps only rows whose
        ' SiteID matches the combo.
        dt = PasswordList.EnumeratedAllAdminsOfAPasswordList(Session("PasswordListID"))

        If dt.Rows.Count = 0 Then
        Else
            For Each dr As DataRow In dt.Rows
                If Sites.SelectedValue = dr("SiteID").ToString() Then

                    ' Item text is first name and surname, Value is the UserID, and the tooltip
                    ' adds the ID in brackets; the saves read Value as the approver ID and Text as
                    ' the approver name.
                    Dim radListBoxItem1 As New RadListBoxItem(dr("FirstName").ToString() + " " + dr("Surname").ToString(), dr("UserID").ToString())
                    radListBoxItem1.ImageUrl = "~/images/useraccount_12x12.png"
                    radListBoxItem1.ToolTip = dr("FirstName").ToString() + " " + dr("Surname").ToString() + " (" + dr("UserID").ToString() + ")"
                    radListBoxItem1.Attributes.Add("MemberType", "User Account")
                    radListBoxItem1.Attributes.Add("SiteID", dr("SiteID").ToString())

                    Dim radListBoxItem2 As New RadListBoxItem(dr("FirstName").ToString() + " " + dr("Surname").ToString(), dr("UserID").ToString())
                    radListBoxItem2.ImageUrl = "~/images/useraccount_12x12.png"
                    radListBoxItem2.ToolTip = dr("FirstName").ToString() + " " + dr("Surname").ToString() + " (" + dr("UserID").ToString() + ")"
                    radListBoxItem2.Attributes.Add("MemberType", "User Account")
                    radListBoxItem2.Attributes.Add("SiteID", dr("SiteID").ToString())

                    SearchResultsListBox1.Items.Add(radListBoxItem1)
                    SearchResultsListBox2.Items.Add(radListBoxItem2)
                End If

            Next
        End If

        dt.Dispose()

    End Sub

    ''' <summary>
    ''' Runs a user search for one of the three result lists, chosen by name.
    ''' "SearchResultsListBox1" and "SearchResultsListBox2" read their own search boxes, and
    ''' "SearchResultsListBox" reads SearchTextBox. An empty box does nothing. Hits are filtered to
    ''' the selected site and added to the named list, and the status label reports whether any hit
    ''' matched.
    ''' </summary>
    Public Sub QueryUserAccounts(ByVal strSearchResultsListBox As String)

        Dim strSearchText As String = SearchTextBox.Text
        If strSearchResultsListBox = "SearchResultsListBox1" Then strSearchText = SearchTextBox1.Text
        If strSearchResultsListBox = "SearchResultsListBox2" Then strSearchText = SearchTextBox2.Text

        If strSearchText <> "" Then

            Dim innerHTMLTable As String = ""
            Dim dt As New DataTable
            Dim strSearch As String = ""
            Dim blnUsersFound As Boolean = False

            If strSearchResultsListBox = "SearchResultsListBox" Then
                ' "*" is sent as an empty search string; any other text is sent as typed.
                If SearchTextBox.Text = "*" Then
                    strSearch = ""
                Else
                    strSearch = SearchTextBox.Text
                End If
            End If

            If strSearchResultsListBox = "SearchResultsListBox1" Then
                If SearchTextBox1.Text = "*" Then
                    strSearch = ""
                Else
                    strSearch = SearchTextBox1.Text
                End If
            End If

            If strSearchResultsListBox = "SearchResultsListBox2" Then
                If SearchTextBox2.Text = "*" Then
                    strSearch = ""
                Else
                    strSearch = SearchTextBox2.Text
                End If
            End If

            ' From the administration area the search passes False for the restriction flag;
            ' elsewhere it passes Session("RestrictUserSearchToCommonGroups").
            If Session("NavigatedFromAdministration") = "True" Then
                dt = Passwordstate.User.SearchForUsers(strSearch, False, False)
            Else
                dt = Passwordstate.User.SearchForUsers(strSearch, Session("RestrictUserSearchToCommonGroups"), False)
            End If

            If dt.Rows.Count = 0 Then
            Else
                For Each dr As DataRow In dt.Rows
                    ' Only rows whose SiteID text equals the combo value count. When rows come
                    ' back but none is at the selected site, blnUsersFound stays False and the
                    ' not-found status is shown.
                    If Sites.SelectedValue = dr("SiteID").ToString() Then

                        blnUsersFound = True
                        ' Every user item carries MemberType "User Account" and its SiteID, which
                        ' the saves and RevokeViewButton_Click read.
                        Dim radListBoxItem As New RadListBoxItem(dr("FirstName").ToString() + " " + dr("Surname").ToString(), dr("UserID").ToString())
                        radListBoxItem.ImageUrl = "~/images/useraccount_12x12.png"
                        radListBoxItem.ToolTip = dr("FirstName").ToString() + " " + dr("Surname").ToString() + " (" + dr("UserID").ToString() + ")"
                        radListBoxItem.Attributes.Add("MemberType", "User Account")
                        radListBoxItem.Attributes.Add("SiteID", dr("SiteID").ToString())

                        ' Only the main grantee list applies the self-grant rule. In the
                        ' administration area with PreventSecAdminPLPermissions "True", the
                        ' caller's own account is still listed but is disabled, greyed, italic and
                        ' explained in its tooltip, so it shows but cannot be picked.
                        If strSearchResultsListBox = "SearchResultsListBox" Then
                            If Session("NavigatedFromAdministration") = "True" Then
                                If Session("PreventSecAdminPLPermissions") = "True" Then
                                    If dr("UserID").ToString() = Session("UserID") Then
                                        radListBoxItem.Enabled = False
                                        radListBoxItem.ToolTip = "Disabled as you are not allowed to grant yourself access to the Password List via the Administration Area"
                                        radListBoxItem.ForeColor = Drawing.Color.DarkGray
                                        radListBoxItem.BackColor = Color.Transparent
                                        radListBoxItem.BorderColor = Color.Transparent
                                        radListBoxItem.Font.Italic = True
                                    End If
                                End If
                            End If
                            SearchResultsListBox.Items.Add(radListBoxItem)
                        ElseIf strSearchResultsListBox = "SearchResultsListBox1" Then
                            SearchResultsListBox1.Items.Add(radListBoxItem)
                        Else
                            SearchResultsListBox2.Items.Add(radListBoxItem)
                        End If
                    End If
                Next
            End If

            dt.Dispose()

            If blnUsersFound = False Then
                ' The status text reflects only the latest search.
                StatusLabel.Text = "Status: No user details found"
            Else
                StatusLabel.Text = "Status: "
            End If

        End If

    End Sub

    ''' <summary>
    ''' Group counterpart of QueryUserAccounts, for the main list only. Each hit at the selected
    ''' site becomes an item whose text is the group name, with an icon, tooltip and MemberType
    ''' telling Active Directory groups from local ones, and the group ID in the SecurityGroupID
    ''' attribute read by the saves.
    ''' </summary>
    Public Sub QuerySecurityGroups()

        If SearchTextBox.Text <> "" Then

            Dim dt As New DataTable
            Dim blnSecurityGroupsFound As Boolean = False
            Dim strSearch As String = ""

            If SearchTextBox.Text = "*" Then
                strSearch = ""
            Else
                strSearch = SearchTextBox.Text
            End If

            If Session("NavigatedFromAdministration") = "True" Then
                ' Same rule as the user search: no restriction from the administration area,
                ' otherwise the session's restriction flag.
                dt = Passwordstate.SecurityGroup.SearchForSecurityGroups(strSearch, False)
            Else
                dt = Passwordstate.SecurityGroup.SearchForSecurityGroups(strSearch, Session("RestrictUserSearchToCommonGroups"))
            End If

            If dt.Rows.Count = 0 Then
                ' No groups were found
            Else
                For Each dr As DataRow In dt.Rows
                    If Sites.SelectedValue = dr("SiteID").ToString() Then
                        blnSecurityGroupsFound = True
                        Dim radListBoxItem As New RadListBoxItem(dr("SecurityGroupName").ToString())
                        ' ADSecurityGroup is compared as text, so only a value that prints as
                        ' "True" marks an Active Directory group; anything else, including DBNull,
                        ' which prints as an empty string, gives a local group.
                        If dr("ADSecurityGroup").ToString() = "True" Then
                            radListBoxItem.ImageUrl = "~/images/securitygroups_12x12.png"
                            radListBoxItem.ToolTip = "Active Directory Security Group"
                            radListBoxItem.Attributes.Add("MemberType", "Active Directory Security Group")
                            radListBoxItem.Attributes.Add("SecurityGroupID", dr("SecurityGroupID"))
                        Else
                            radListBoxItem.ImageUrl = "~/images/securitygroupslocal_12x12.png"
                            radListBoxItem.ToolTip = "Local Security Group"
                            radListBoxItem.Attributes.Add("MemberType", "Local Security Group")
                            radListBoxItem.Attributes.Add("SecurityGroupID", dr("SecurityGroupID"))
                        End If

                        ' Self-grant rule for groups: in the administration area with
                        ' PreventSecAdminPLPermissions "True", each listed group costs one
                        ' membership query, and a group that contains the caller is shown disabled
                        ' and greyed.
                        If Session("NavigatedFromAdministration") = "True" Then
                            If Session("PreventSecAdminPLPermissions") = "True" Then
                                Dim blnUserIsMember As Boolean = SecurityGroup.QueryIfUserExistsInSecurityGroupsMembership(dr("SecurityGroupID"), Session("UserID"))
                                If blnUserIsMember = True Then
                                    radListBoxItem.Enabled = False
                                    radListBoxItem.ToolTip = "Disabled as you are not allowed to grant yourself access to the Password List via the Administration Area - you're a member of this Security Group"
                                    radListBoxItem.ForeColor = Drawing.Color.DarkGray
                                    radListBoxItem.BackColor = Color.Transparent
                                    radListBoxItem.BorderColor = Color.Transparent
                                    radListBoxItem.Font.Italic = True
                                End If
                            End If
                        End If

                        ' SiteID is attached to every group item so that RevokeViewButton_Click
                        ' can decide whether it returns to the results.
                        radListBoxItem.Attributes.Add("SiteID", dr("SiteID").ToString())
                        SearchResultsListBox.Items.Add(radListBoxItem)
                    End If

                Next
            End If

            dt.Dispose()

            If blnSecurityGroupsFound = False Then
                StatusLabel.Text = "Status: No Security Group found"
            Else
                StatusLabel.Text = "Status: "
            End If

        End If

    End Sub

    ''' <summary>
    ''' Each pass that finds a selected index adds the box's current SelectedItem to the View list.
    ''' The loop walks from the last index to the first, so if an item leaves the source collection
    ''' during the pass, the indexes not yet visited stay valid.
    ''' </summary>
    Protected Sub GrantViewButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrantViewButton.Click

        For intCount As Integer = SearchResultsListBox.Items.Count - 1 To 0 Step -1
            If SearchResultsListBox.Items(intCount).Selected = True Then
                ViewPasswordsAccessListBox.Items.Add(SearchResultsListBox.SelectedItem)
            End If
        Next
        ' Sorting keeps the access list ordered after additions, and clearing its selection stops
        ' a following Revoke from acting on the items just added.
        ViewPasswordsAccessListBox.SortItems()
        ViewPasswordsAccessListBox.ClearSelection()

    End Sub

    ''' <summary>
    ''' Same as the View grant but for Modify; Sites_SelectedIndexChanged disables this button for
    ''' remote sites.
    ''' </summary>
    Protected Sub GrantModifyButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrantModifyButton.Click

        For intCount As Integer = SearchResultsListBox.Items.Count - 1 To 0 Step -1
            If SearchResultsListBox.Items(intCount).Selected = True Then
                ModifyPasswordsAccessListBox.Items.Add(SearchResultsListBox.SelectedItem)
            End If
        Next
        ModifyPasswordsAccessListBox.SortItems()
        ModifyPasswordsAccessListBox.ClearSelection()

    End Sub

    ''' <summary>
    ''' Same as the View grant but for Admin; disabled in password mode and for remote sites.
    ''' </summary>
    Protected Sub GrantListAdminButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrantListAdminButton.Click

        For intCount As Integer = SearchResultsListBox.Items.Count - 1 To 0 Step -1
            If SearchResultsListBox.Items(intCount).Selected = True Then
                ListAdminAccessListBox.Items.Add(SearchResultsListBox.SelectedItem)
            End If
        Next
        ListAdminAccessListBox.SortItems()
        ListAdminAccessListBox.ClearSelection()

    End Sub

    ''' <summary>
    ''' Returns selected View grantees to the search results when their SiteID attribute equals the
    ''' selected site, and removes them outright otherwise, because the results list only holds hits
    ''' for the current site. Example: with site "0" selected, an item with SiteID "3" is dropped
    ''' rather than shown among internal results.
    ''' </summary>
    Protected Sub RevokeViewButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RevokeViewButton.Click

        For intCount As Integer = ViewPasswordsAccessListBox.Items.Count - 1 To 0 Step -1
            If ViewPasswordsAccessListBox.Items(intCount).Selected = True Then
                If ViewPasswordsAccessListBox.SelectedItem.Attributes("SiteID") = Sites.SelectedValue Then
                    SearchResultsListBox.Items.Add(ViewPasswordsAccessListBox.SelectedItem)
                Else
                    ViewPasswordsAccessListBox.SelectedItem.Remove()
                End If
            End If
        Next
        ' Sorting and clearing the results selection leaves the list ready for the next grant.
        SearchResultsListBox.SortItems()
        SearchResultsListBox.ClearSelection()

    End Sub

    ''' <summary>
    ''' Unlike the View revoke there is no site check here: every selected Modify grantee goes back
    ''' to the results.
    ''' </summary>
    Protected Sub RevokeModifyButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RevokeModifyButton.Click

        For intCount As Integer = ModifyPasswordsAccessListBox.Items.Count - 1 To 0 Step -1
            If ModifyPasswordsAccessListBox.Items(intCount).Selected = True Then
                SearchResultsListBox.Items.Add(ModifyPasswordsAccessListBox.SelectedItem)
            End If
        Next
        SearchResultsListBox.SortItems()
        SearchResultsListBox.ClearSelection()

    End Sub

    ''' <summary>
    ''' Like the Modify revoke, with no site check.
    ''' </summary>
    Protected Sub RevokeListAdminButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RevokeListAdminButton.Click

        For intCount As Integer = ListAdminAccessListBox.Items.Count - 1 To 0 Step -1
            If ListAdminAccessListBox.Items(intCount).Selected = True Then
                SearchResultsListBox.Items.Add(ListAdminAccessListBox.SelectedItem)
            End If
        Next
        SearchResultsListBox.SortItems()
        SearchResultsListBox.ClearSelection()

    End Sub

    ''' <summary>
    ''' Blocks saving when the countdown handshake is chosen and both approver lists report the same
    ''' SelectedValue. Otherwise it saves for the list or the password according to NavFrom and
    ''' redirects to the matching permissions view, and that redirect ends the request.
    ''' </summary>
    Protected Sub SaveButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveButton.Click

        Dim strHandshakeApproval As String = CountdownTimerRadioList.SelectedValue
        Dim blnUserCanSave As Boolean = True

        If strHandshakeApproval = "YesCountdownTimer" Then
            ' Example: primary "12" and secondary "12" give the alert, while "12" and "15"
            ' continue to the save.
            If SearchResultsListBox1.SelectedValue = SearchResultsListBox2.SelectedValue Then
                blnUserCanSave = False
            End If
        End If

        If blnUserCanSave = False Then
            ' The Ajax manager shows the message in the browser, and the method ends without
            ' saving or redirecting.
            RadAjaxManager1.Alert("You cannot select the same user as the Primary and Secondary Approver. Please choose a different Secondary Approver.")
        Else
            If Request.QueryString("NavFrom") = "PasswordLists" Then
                ' Just save permissions for the Password List
                SavePasswordListPermissions()
                Response.Redirect("viewpasswordlistpermissions.aspx")
            Else
                SavePasswordPermissions()
                Response.Redirect("viewpasswordpermissions.aspx")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Access-request save: same approver check, then it deletes the request named by
    ''' AccessRequestID, saves according to NavFrom, and redirects to the completion page with
    ''' NavFromEmail passed through. AccessRequestID is converted to Integer, so non-numeric text
    ''' throws before anything is saved.
    ''' </summary>
    Protected Sub SaveButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveButton2.Click

        Dim strHandshakeApproval As String = CountdownTimerRadioList.SelectedValue
        Dim blnUserCanSave As Boolean = True

        If strHandshakeApproval = "YesCountdownTimer" Then
            If SearchResultsListBox1.SelectedValue = SearchResultsListBox2.SelectedValue Then
                blnUserCanSave = False
            End If
        End If

        If blnUserCanSave = False Then
            ' Same check and message as SaveButton_Click; when blocked, the access request is left
            ' in place.
            RadAjaxManager1.Alert("You cannot select the same user as the Primary and Secondary Approver. Please choose a different Secondary Approver.")
        Else
            ' Delete the Access Request, and save permissions
            PasswordList.DeleteAccessRequest(CType(Request.QueryString("AccessRequestID"), Integer), False, "")

            If Request.QueryString("NavFrom") = "PasswordLists" Then
                ' Just save permissions for the Password List
                SavePasswordListPermissions()
            Else
                SavePasswordPermissions()
            End If

            Response.Redirect("accessrequestcompleted2.aspx?NavFromEmail=" + Request.QueryString("NavFromEmail"))

        End If

    End Sub

    ''' <summary>
    ''' Saves list-level grants from the three access lists. It turns the expiry option into
    ''' strExpirationDate and sets validator flags. It then either files one handshake approval
    ''' request per grantee per list, or grants access directly and collects grantees that already
    ''' had access into Session("AccessExistsAlert"). Example: user X in both the View and Modify
    ''' lists under handshake gives two requests, "V" and "M".
    ''' </summary>
    Public Sub SavePasswordListPermissions()

        ' Refreshes Session("Title") when a PasswordID is present, though the list-level calls
        ' below pass "" for the password ID and title.
        If Not Session("PasswordID") Is Nothing Then
            Session("Title") = Password.QueryPasswordTitle(Session("PasswordID"))
        End If

        ' strExpirationDate stays "" for Expires_Never or any unmatched value, and that empty text
        ' is what the grant calls receive as no expiry.
        Dim strTimeBased As String = TimeBasedRadioList.SelectedValue
        Dim strHandshakeApproval As String = CountdownTimerRadioList.SelectedValue
        Dim strExpirationDate As String = ""
        Dim strDatesToExpire As String = ""

        ' Do some validation here if need be - this will be server side validation firstly, then
        Select Case strTimeBased
            Case "Expires_Never"
                Validator_TBA_Expires_In_Days.Enabled = False
                Validator_TBA_Expires_In_Hours.Enabled = False
                Validator_TBA_Expires_In_Minutes.Enabled = False

            Case "Expires_In"
                Validator_TBA_Expires_In_Days.Enabled = True
                Validator_TBA_Expires_In_Hours.Enabled = True
                Validator_TBA_Expires_In_Minutes.Enabled = True

                ' Expires_In adds days, then hours, then minutes to the current time. Example: 2
                ' days, 3 hours and 30 minutes at 10:00 gives 13:30 two days later. An empty box
                ' counts as 0. The running value is held as a string and converted between steps
                ' with the current culture.
                strExpirationDate = DateAdd(DateInterval.Day, Val(TBA_Expires_In_Days.Text), Common.GetCurrentDateTime())
                ' Each step converts the previous text back to a Date with CDate before adding the
                ' next unit.
                strExpirationDate = DateAdd(DateInterval.Hour, Val(TBA_Expires_In_Hours.Text), CDate(strExpirationDate))
                strExpirationDate = DateAdd(DateInterval.Minute, Val(TBA_Expires_In_Minutes.Text), CDate(strExpirationDate))

            Case "Expires_At"
                Validator_TBA_Expires_In_Days.Enabled = False
                Validator_TBA_Expires_In_Hours.Enabled = False
                Validator_TBA_Expires_In_Minutes.Enabled = False
                ' Expires_At joins the picked date with the hour and minute from the time picker
                ' and ":00" seconds, then converts with CDate under the current culture. Minutes
                ' are not zero-padded, so hour 9 and minute 5 give "9:5:00", which is read as
                ' 9:05.
                strExpirationDate = CDate(TBA_Expires_At_Date.SelectedDate & " " & Hour(TBA_Expires_At_Time.SelectedDate) & ":" & Minute(TBA_Expires_At_Time.SelectedDate) & ":00")

        End Select

        ' Do some validation here if need be - this will be server side validation firstly, then
        Select Case strHandshakeApproval
            ' Countdown validators follow the handshake choice; NoCountdownTimer matches no Case,
            ' so their flags stay as they were.
            Case "NoHandshake"
                Validator_HA_Counter_Expires_In_Minutes.Enabled = False
                Validator_HA_Counter_Expires_In_Seconds.Enabled = False

            Case "YesCountdownTimer"
                Validator_HA_Counter_Expires_In_Minutes.Enabled = True
                Validator_HA_Counter_Expires_In_Seconds.Enabled = True

        End Select

        ' Grant the relevant Access here - put into Requests table if Handshake required
        If CountdownTimerRadioList.SelectedValue = "YesCountdownTimer" Then

            ' Each View grantee becomes one request with permission "V", with primary and
            ' secondary approvers from the two approver lists and the countdown text passed
            ' unchanged. Users fill the user ID and name arguments from Value and Text and leave
            ' the group arguments empty. Groups leave the user arguments empty and pass the
            ' SecurityGroupID attribute and the item's Value. Items with any other MemberType are
            ' skipped. List saves pass False for the password-change, one-time and reset flags.
            For intCount As Integer = ViewPasswordsAccessListBox.Items.Count - 1 To 0 Step -1
                Dim strMemberType As String = ViewPasswordsAccessListBox.Items(intCount).Attributes.Item("MemberType")
                If strMemberType = "User Account" Then
                    Handshake.AddHandshakeApprovalRequest("User Account", CType(Session("PasswordListID"), Integer), Session("PasswordList"), "", "", "V", SearchResultsListBox1.SelectedValue, SearchResultsListBox1.SelectedItem.Text, SearchResultsListBox2.SelectedValue, SearchResultsListBox2.SelectedItem.Text, HA_Counter_Expires_In_Minutes.Text, HA_Counter_Expires_In_Seconds.Text, ViewPasswordsAccessListBox.Items(intCount).Value, ViewPasswordsAccessListBox.Items(intCount).Text, "", "", strExpirationDate, False, AccessNotes.Text, False, MobileAccess.SelectedValue, False)
                ElseIf strMemberType = "Active Directory Security Group" Then
                    Handshake.AddHandshakeApprovalRequest("Active Directory Security Group", CType(Session("PasswordListID"), Integer), Session("PasswordList"), "", "", "V", SearchResultsListBox1.SelectedValue, SearchResultsListBox1.SelectedItem.Text, SearchResultsListBox2.SelectedValue, SearchResultsListBox2.SelectedItem.Text, HA_Counter_Expires_In_Minutes.Text, HA_Counter_Expires_In_Seconds.Text, "", "", ViewPasswordsAccessListBox.Items(intCount).Attributes.Item("SecurityGroupID"), ViewPasswordsAccessListBox.Items(intCount).Value, strExpirationDate, False, AccessNotes.Text, False, MobileAccess.SelectedValue, False)
                ElseIf strMemberType = "Local Security Group" Then
                    Handshake.AddHandshakeApprovalRequest("Local Security Group", CType(Session("PasswordListID"), Integer), Session("PasswordList"), "", "", "V", SearchResultsListBox1.SelectedValue, SearchResultsListBox1.SelectedItem.Text, SearchResultsListBox2.SelectedValue, SearchResultsListBox2.SelectedItem.Text, HA_Counter_Expires_In_Minutes.Text, HA_Counter_Expires_In_Seconds.Text, "", "", ViewPasswordsAccessListBox.Items(intCount).Attributes.Item("SecurityGroupID"), ViewPasswordsAccessListBox.Items(intCount).Value, strExpirationDate, False, AccessNotes.Text, False, MobileAccess.SelectedValue, False)
                End If
            Next

            ' Same request-building as the View loop, with permission "M".
            For intCount As Integer = ModifyPasswordsAccessListBox.Items.Count - 1 To 0 Step -1
                Dim strMemberType As String = ModifyPasswordsAccessListBox.Items(intCount).Attributes.Item("MemberType")
                If strMemberType = "User Account" Then
                    Handshake.AddHandshakeApprovalRequest("User Account", CType(Session("PasswordListID"), Integer), Session("PasswordList"), "", "", "M", SearchResultsListBox1.SelectedValue, SearchResultsListBox1.SelectedItem.Text, SearchResultsListBox2.SelectedValue, SearchResultsListBox2.SelectedItem.Text, HA_Counter_Expires_In_Minutes.Text, HA_Counter_Expires_In_Seconds.Text, ModifyPasswordsAccessListBox.Items(intCount).Value, ModifyPasswordsAccessListBox.Items(intCount).Text, "", "", strExpirationDate, False, AccessNotes.Text, False, MobileAccess.SelectedValue, False)
                ElseIf strMemberType = "Active Directory Security Group" Then
                    Handshake.AddHandshakeApprovalRequest("Active Directory Security Group", CType(Session("PasswordListID"), Integer), Session("PasswordList"), "", "", "M", SearchResultsListBox1.SelectedValue, SearchResultsListBox1.SelectedItem.Text, SearchResultsListBox2.SelectedValue, SearchResultsListBox2.SelectedItem.Text, HA_Counter_Expires_In_Minutes.Text, HA_Counter_Expires_In_Seconds.Text, "", "", ModifyPasswordsAccessListBox.Items(intCount).Attributes.Item("SecurityGroupID"), ModifyPasswordsAccessListBox.Items(intCount).Value, strExpirationDate, False, AccessNotes.Text, False, MobileAccess.SelectedValue, False)
                ElseIf strMemberType = "Local Security Group" Then
                    Handshake.AddHandshakeApprovalRequest("Local Security Group", CType(Session("PasswordListID"), Integer), Session("PasswordList"), "", "", "M", SearchResultsListBox1.SelectedValue, SearchResultsListBox1.SelectedItem.Text, SearchResultsListBox2.SelectedValue, SearchResultsListBox2.SelectedItem.Text, HA_Counter_Expires_In_Minutes.Text, HA_Counter_Expires_In_Seconds.Text, "", "", ModifyPasswordsAccessListBox.Items(intCount).Attributes.Item("SecurityGroupID"), ModifyPasswordsAccessListBox.Items(intCount).Value, strExpirationDate, False, AccessNotes.Text, False, MobileAccess.SelectedValue, False)
                End If
            Next

            ' Same again with permission "A"; this Admin loop exists only in the list save.
            For intCount As Integer = ListAdminAccessListBox.Items.Count - 1 To 0 Step -1
                Dim strMemberType As String = ListAdminAccessListBox.Items(intCount).Attributes.Item("MemberType")
                If strMemberType = "User Account" Then
                    Handshake.AddHandshakeApprovalRequest("User Account", CType(Session("PasswordListID"), Integer), Session("PasswordList"), "", "", "A", SearchResultsListBox1.SelectedValue, SearchResultsListBox1.SelectedItem.Text, SearchResultsListBox2.SelectedValue, SearchResultsListBox2.SelectedItem.Text, HA_Counter_Expires_In_Minutes.Text, HA_Counter_Expires_In_Seconds.Text, ListAdminAccessListBox.Items(intCount).Value, ListAdminAccessListBox.Items(intCount).Text, "", "", strExpirationDate, False, AccessNotes.Text, False, MobileAccess.SelectedValue, False)
                ElseIf strMemberType = "Active Directory Security Group" Then
                    Handshake.AddHandshakeApprovalRequest("Active Directory Security Group", CType(Session("PasswordListID"), Integer), Session("PasswordList"), "", "", "A", SearchResultsListBox1.SelectedValue, SearchResultsListBox1.SelectedItem.Text, SearchResultsListBox2.SelectedValue, SearchResultsListBox2.SelectedItem.Text, HA_Counter_Expires_In_Minutes.Text, HA_Counter_Expires_In_Seconds.Text, "", "", ListAdminAccessListBox.Items(intCount).Attributes.Item("SecurityGroupID"), ListAdminAccessListBox.Items(intCount).Value, strExpirationDate, False, AccessNotes.Text, False, MobileAccess.SelectedValue, False)
                ElseIf strMemberType = "Local Security Group" Then
                    Handshake.AddHandshakeApprovalRequest("Local Security Group", CType(Session("PasswordListID"), Integer), Session("PasswordList"), "", "", "A", SearchResultsListBox1.SelectedValue, SearchResultsListBox1.SelectedItem.Text, SearchResultsListBox2.SelectedValue, SearchResultsListBox2.SelectedItem.Text, HA_Counter_Expires_In_Minutes.Text, HA_Counter_Expires_In_Seconds.Text, "", "", ListAdminAccessListBox.Items(intCount).Attributes.Item("SecurityGroupID"), ListAdminAccessListBox.Items(intCount).Value, strExpirationDate, False, AccessNotes.Text, False, MobileAccess.SelectedValue, False)
                End If
            Next

        Else ' Add any new Access directly here

            ' With the delta report setting on, the list's current ACL is read before any grant
            ' runs, so the report below receives the state that existed before this save; with the
            ' setting off, the table stays empty and is not used.
            Dim dtCurrent = New DataTable
            If Session("Delta Permissions Report") = True Then
                Dim pwlID(0) As String
                pwlID(0) = CType(Session("PasswordListID"), String)

                dtCurrent = PasswordList.QueryPasswordListsACL(pwlID)
            End If

            ' A False return from GrantListAccess is treated as access already existing, and each
            ' such grantee adds a line such as "User: name<br />" or "Local Security Group:
            ' name<br />" to the warning.
            Dim strAccessWarning As String = ""
            For intCount As Integer = ViewPasswordsAccessListBox.Items.Count - 1 To 0 Step -1
                Dim strMemberType As String = ViewPasswordsAccessListBox.Items(intCount).Attributes.Item("MemberType")
                If strMemberType = "User Account" Then
                    ' Users are identified by the item Value converted to Integer. The same
                    ' expiry, notes and mobile choice apply to every grantee in all three loops.
                    If PasswordList.GrantListAccess("User Account", CType(ViewPasswordsAccessListBox.Items(intCount).Value, Integer), CType(Session("PasswordListID"), Integer), Session("PasswordList"), "", "V", strExpirationDate, AccessNotes.Text, MobileAccess.SelectedValue) = False Then
                        strAccessWarning = strAccessWarning + "User: " + ViewPasswordsAccessListBox.Items(intCount).Text + "<br />"
                    End If
                ElseIf strMemberType = "Active Directory Security Group" Then
                    ' For groups, the ID comes from the SecurityGroupID attribute converted to
                    ' Integer, and the item Value is passed alongside it.
                    If PasswordList.GrantListAccess("Active Directory Security Group", CType(ViewPasswordsAccessListBox.Items(intCount).Attributes.Item("SecurityGroupID"), Integer), CType(Session("PasswordListID"), Integer), Session("PasswordList"), ViewPasswordsAccessListBox.Items(intCount).Value, "V", strExpirationDate, AccessNotes.Text, MobileAccess.SelectedValue) = False Then
                        strAccessWarning = strAccessWarning + "Active Directory Security Group: " + ViewPasswordsAccessListBox.Items(intCount).Text + "<br />"
                    End If
                ElseIf strMemberType = "Local Security Group" Then
                    If PasswordList.GrantListAccess("Local Security Group", CType(ViewPasswordsAccessListBox.Items(intCount).Attributes.Item("SecurityGroupID"), Integer), CType(Session("PasswordListID"), Integer), Session("PasswordList"), ViewPasswordsAccessListBox.Items(intCount).Value, "V", strExpirationDate, AccessNotes.Text, MobileAccess.SelectedValue) = False Then
                        strAccessWarning = strAccessWarning + "Local Security Group: " + ViewPasswordsAccessListBox.Items(intCount).Text + "<br />"
                    End If
                End If
            Next

            For intCount As Integer = ModifyPasswordsAccessListBox.Items.Count - 1 To 0 Step -1
                Dim strMemberType As String = ModifyPasswordsAccessListBox.Items(intCount).Attributes.Item("MemberType")
                If strMemberType = "User Account" Then
                    If PasswordList.GrantListAccess("User Account", CType(ModifyPasswordsAccessListBox.Items(intCount).Value, Integer), CType(Session("PasswordListID"), Integer), Session("PasswordList"), "", "M", strExpirationDate, AccessNotes.Text, MobileAccess.SelectedValue) = False Then
                        strAccessWarning = strAccessWarning + "User: " + ModifyPasswordsAccessListBox.Items(intCount).Text + "<br />"
                    End If
                ElseIf strMemberType = "Active Directory Security Group" Then
                    If PasswordList.GrantListAccess("Active Directory Security Group", CType(ModifyPasswordsAccessListBox.Items(intCount).Attributes.Item("SecurityGroupID"), Integer), CType(Session("PasswordListID"), Integer), Session("PasswordList"), ModifyPasswordsAccessListBox.Items(intCount).Value, "M", strExpirationDate, AccessNotes.Text, MobileAccess.SelectedValue) = False Then
                        strAccessWarning = strAccessWarning + "Active Directory Security Group: " + ModifyPasswordsAccessListBox.Items(intCount).Text + "<br />"
                    End If
                ElseIf strMemberType = "Local Security Group" Then
                    If PasswordList.GrantListAccess("Local Security Group", CType(ModifyPasswordsAccessListBox.Items(intCount).Attributes.Item("SecurityGroupID"), Integer), CType(Session("PasswordListID"), Integer), Session("PasswordList"), ModifyPasswordsAccessListBox.Items(intCount).Value, "M", strExpirationDate, AccessNotes.Text, MobileAccess.SelectedValue) = False Then
                        strAccessWarning = strAccessWarning + "Local Security Group: " + ModifyPasswordsAccessListBox.Items(intCount).Text + "<br />"
                    End If
                End If
            Next

            For intCount As Integer = ListAdminAccessListBox.Items.Count - 1 To 0 Step -1
                Dim strMemberType As String = ListAdminAccessListBox.Items(intCount).Attributes.Item("MemberType")
                If strMemberType = "User Account" Then
                    If PasswordList.GrantListAccess("User Account", CType(ListAdminAccessListBox.Items(intCount).Value, Integer), CType(Session("PasswordListID"), Integer), Session("PasswordList"), "", "A", strExpirationDate, AccessNotes.Text, MobileAccess.SelectedValue) = False Then
                        strAccessWarning = strAccessWarning + "User: " + ListAdminAccessListBox.Items(intCount).Text + "<br />"
                    End If
                ElseIf strMemberType = "Active Directory Security Group" Then
                    If PasswordList.GrantListAccess("Active Directory Security Group", CType(ListAdminAccessListBox.Items(intCount).Attributes.Item("SecurityGroupID"), Integer), CType(Session("PasswordListID"), Integer), Session("PasswordList"), ListAdminAccessListBox.Items(intCount).Value, "A", strExpirationDate, AccessNotes.Text, MobileAccess.SelectedValue) = False Then
                        strAccessWarning = strAccessWarning + "Active Directory Security Group: " + ListAdminAccessListBox.Items(intCount).Text + "<br />"
                    End If
                ElseIf strMemberType = "Local Security Group" Then
                    If PasswordList.GrantListAccess("Local Security Group", CType(ListAdminAccessListBox.Items(intCount).Attributes.Item("SecurityGroupID"), Integer), CType(Session("PasswordListID"), Integer), Session("PasswordList"), ListAdminAccessListBox.Items(intCount).Value, "A", strExpirationDate, AccessNotes.Text, MobileAccess.SelectedValue) = False Then
                        strAccessWarning = strAccessWarning + "Local Security Group: " + ListAdminAccessListBox.Items(intCount).Text + "<br />"
                    End If
                End If
            Next

            ' The report is generated after all grants from the snapshot taken above; it is
            ' list-level, so the password ID and title are "".
            If Session("Delta Permissions Report") = True Then
                PasswordList.GenerateDeltaPermissionsReport(Session("PasswordListID"), "", Session("PasswordList"), "", dtCurrent, False)
            End If

            ' Wraps the collected lines in an HTML message; nothing is stored when every grant
            ' succeeded.
            If strAccessWarning <> "" Then
                Dim strTmp As String = ""
                strTmp = "Please be aware the following requests for access were not processed as access already exists for the Password List: <br /><br />"
                strTmp = strTmp + strAccessWarning
                strTmp = strTmp + "<br />Please modify existing access instead of trying to add new access."
                ' Overwrites any earlier text under that session key.
                Session("AccessExistsAlert") = strTmp
            End If
        End If

    End Sub

    ''' <summary>
    ''' Password-level counterpart of SavePasswordListPermissions. It passes PasswordID and Title
    ''' plus the password-change, one-time and reset-expiry options, and it only processes the View
    ''' and Modify lists, so Admin items are not saved here. Handshake requests take mobile access
    ''' from Session("MobileAccessPermissionsDefault") rather than from the hidden radio list.
    ''' </summary>
    Public Sub SavePasswordPermissions()

        If Not Session("PasswordID") Is Nothing Then
            Session("Title") = Password.QueryPasswordTitle(Session("PasswordID"))
        End If

        Dim blnResetPasswordAccessExpires As Boolean = False
        Dim strTimeBased As String = TimeBasedRadioList.SelectedValue
        Dim strHandshakeApproval As String = CountdownTimerRadioList.SelectedValue
        Dim strExpirationDate As String = ""
        Dim strDatesToExpire As String = ""

        ' Reset-expiry only counts when an expiry is set: Expires_Never gives False even if the
        ' box is ticked, while Expires_In or Expires_At with the box ticked gives True.
        If strTimeBased = "Expires_Never" Then
            blnResetPasswordAccessExpires = False
        Else
            blnResetPasswordAccessExpires = ResetPasswordAccessExpires.Checked
        End If

        ' Do some validation here if need be - this will be server side validation firstly, then
        Select Case strTimeBased
            Case "Expires_Never"
                Validator_TBA_Expires_In_Days.Enabled = False
                Validator_TBA_Expires_In_Hours.Enabled = False
                Validator_TBA_Expires_In_Minutes.Enabled = False

            Case "Expires_In"
                Validator_TBA_Expires_In_Days.Enabled = True
                Validator_TBA_Expires_In_Hours.Enabled = True
                Validator_TBA_Expires_In_Minutes.Enabled = True

                ' Same day, hour and minute addition as the list save. Example: days 0, hours 0
                ' and minutes 90 add ninety minutes, rolling one full hour into the hour value.
                strExpirationDate = DateAdd(DateInterval.Day, Val(TBA_Expires_In_Days.Text), Common.GetCurrentDateTime())
                strExpirationDate = DateAdd(DateInterval.Hour, Val(TBA_Expires_In_Hours.Text), CDate(strExpirationDate))
                strExpirationDate = DateAdd(DateInterval.Minute, Val(TBA_Expires_In_Minutes.Text), CDate(strExpirationDate))

            Case "Expires_At"
                Validator_TBA_Expires_In_Days.Enabled = False
                Validator_TBA_Expires_In_Hours.Enabled = False
                Validator_TBA_Expires_In_Minutes.Enabled = False
                ' Same Expires_At text-and-CDate conversion as the list save.
                strExpirationDate = CDate(TBA_Expires_At_Date.SelectedDate & " " & Hour(TBA_Expires_At_Time.SelectedDate) & ":" & Minute(TBA_Expires_At_Time.SelectedDate) & ":00")

        End Select

        ' Do some validation here if need be - this will be server side validation firstly, then
        Select Case strHandshakeApproval
            Case "NoHandshake"
                Validator_HA_Counter_Expires_In_Minutes.Enabled = False
                Validator_HA_Counter_Expires_In_Seconds.Enabled = False

            Case "YesCountdownTimer"
                Validator_HA_Counter_Expires_In_Minutes.Enabled = True
                Validator_HA_Counter_Expires_In_Seconds.Enabled = True

        End Select

        ' Grant the relevant Access here - put into Requests table if Handshake required
        If CountdownTimerRadioList.SelectedValue = "YesCountdownTimer" Then

            ' Handshake requests for the password work as in the list save, but with PasswordID
            ' and Title filled in and the password-change, one-time and reset flags taken from the
            ' form.
            For intCount As Integer = ViewPasswordsAccessListBox.Items.Count - 1 To 0 Step -1
                Dim strMemberType As String = ViewPasswordsAccessListBox.Items(intCount).Attributes.Item("MemberType")
                If strMemberType = "User Account" Then
                    Handshake.AddHandshakeApprovalRequest("User Account", CType(Session("PasswordListID"), Integer), Session("PasswordList"), CType(Session("PasswordID"), String), CType(Session("Title"), String), "V", SearchResultsListBox1.SelectedValue, SearchResultsListBox1.SelectedItem.Text, SearchResultsListBox2.SelectedValue, SearchResultsListBox2.SelectedItem.Text, HA_Counter_Expires_In_Minutes.Text, HA_Counter_Expires_In_Seconds.Text, ViewPasswordsAccessListBox.Items(intCount).Value, ViewPasswordsAccessListBox.Items(intCount).Text, "", "", strExpirationDate, TBA_AccessExpiresOnPasswordChange.Checked, AccessNotes.Text, OneTimeAccess.Checked, Session("MobileAccessPermissionsDefault"), blnResetPasswordAccessExpires)
                ElseIf strMemberType = "Active Directory Security Group" Then
                    Handshake.AddHandshakeApprovalRequest("Active Directory Security Group", CType(Session("PasswordListID"), Integer), Session("PasswordList"), CType(Session("PasswordID"), String), CType(Session("Title"), String), "V", SearchResultsListBox1.SelectedValue, SearchResultsListBox1.SelectedItem.Text, SearchResultsListBox2.SelectedValue, SearchResultsListBox2.SelectedItem.Text, HA_Counter_Expires_In_Minutes.Text, HA_Counter_Expires_In_Seconds.Text, "", "", ViewPasswordsAccessListBox.Items(intCount).Attributes.Item("SecurityGroupID"), ViewPasswordsAccessListBox.Items(intCount).Value, strExpirationDate, TBA_AccessExpiresOnPasswordChange.Checked, AccessNotes.Text, OneTimeAccess.Checked, Session("MobileAccessPermissionsDefault"), blnResetPasswordAccessExpires)
                ElseIf strMemberType = "Local Security Group" Then
                    Handshake.AddHandshakeApprovalRequest("Local Security Group", CType(Session("PasswordListID"), Integer), Session("PasswordList"), CType(Session("PasswordID"), String), CType(Session("Title"), String), "V", SearchResultsListBox1.SelectedValue, SearchResultsListBox1.SelectedItem.Text, SearchResultsListBox2.SelectedValue, SearchResultsListBox2.SelectedItem.Text, HA_Counter_Expires_In_Minutes.Text, HA_Counter_Expires_In_Seconds.Text, "", "", ViewPasswordsAccessListBox.Items(intCount).Attributes.Item("SecurityGroupID"), ViewPasswordsAccessListBox.Items(intCount).Value, strExpirationDate, TBA_AccessExpiresOnPasswordChange.Checked, AccessNotes.Text, OneTimeAccess.Checked, Session("MobileAccessPermissionsDefault"), blnResetPasswordAccessExpires)
                End If
            Next

            For intCount As Integer = ModifyPasswordsAccessListBox.Items.Count - 1 To 0 Step -1
                Dim strMemberType As String = ModifyPasswordsAccessListBox.Items(intCount).Attributes.Item("MemberType")
                If strMemberType = "User Account" Then
                    Handshake.AddHandshakeApprovalRequest("User Account", CType(Session("PasswordListID"), Integer), Session("PasswordList"), CType(Session("PasswordID"), String), CType(Session("Title"), String), "M", SearchResultsListBox1.SelectedValue, SearchResultsListBox1.SelectedItem.Text, SearchResultsListBox2.SelectedValue, SearchResultsListBox2.SelectedItem.Text, HA_Counter_Expires_In_Minutes.Text, HA_Counter_Expires_In_Seconds.Text, ModifyPasswordsAccessListBox.Items(intCount).Value, ModifyPasswordsAccessListBox.Items(intCount).Text, "", "", strExpirationDate, TBA_AccessExpiresOnPasswordChange.Checked, AccessNotes.Text, OneTimeAccess.Checked, Session("MobileAccessPermissionsDefault"), blnResetPasswordAccessExpires)
                ElseIf strMemberType = "Active Directory Security Group" Then
                    Handshake.AddHandshakeApprovalRequest("Active Directory Security Group", CType(Session("PasswordListID"), Integer), Session("PasswordList"), CType(Session("PasswordID"), String), CType(Session("Title"), String), "M", SearchResultsListBox1.SelectedValue, SearchResultsListBox1.SelectedItem.Text, SearchResultsListBox2.SelectedValue, SearchResultsListBox2.SelectedItem.Text, HA_Counter_Expires_In_Minutes.Text, HA_Counter_Expires_In_Seconds.Text, "", "", ModifyPasswordsAccessListBox.Items(intCount).Attributes.Item("SecurityGroupID"), ModifyPasswordsAccessListBox.Items(intCount).Value, strExpirationDate, TBA_AccessExpiresOnPasswordChange.Checked, AccessNotes.Text, OneTimeAccess.Checked, Session("MobileAccessPermissionsDefault"), blnResetPasswordAccessExpires)
                ElseIf strMemberType = "Local Security Group" Then
                    Handshake.AddHandshakeApprovalRequest("Local Security Group", CType(Session("PasswordListID"), Integer), Session("PasswordList"), CType(Session("PasswordID"), String), CType(Session("Title"), String), "M", SearchResultsListBox1.SelectedValue, SearchResultsListBox1.SelectedItem.Text, SearchResultsListBox2.SelectedValue, SearchResultsListBox2.SelectedItem.Text, HA_Counter_Expires_In_Minutes.Text, HA_Counter_Expires_In_Seconds.Text, "", "", ModifyPasswordsAccessListBox.Items(intCount).Attributes.Item("SecurityGroupID"), ModifyPasswordsAccessListBox.Items(intCount).Value, strExpirationDate, TBA_AccessExpiresOnPasswordChange.Checked, AccessNotes.Text, OneTimeAccess.Checked, Session("MobileAccessPermissionsDefault"), blnResetPasswordAccessExpires)
                End If
            Next

        Else ' Add any new Access directly here

            Dim dtCurrent = New DataTable
            If Session("Delta Permissions Report") = True Then
                ' Delta snapshot of the password's ACL, read by password and list IDs before any
                ' grant runs.
                dtCurrent = Password.QueryPasswordsACL(CType(Session("PasswordID"), String), CType(Session("PasswordListID"), String))
            End If

            Dim strAccessWarning As String = ""
            For intCount As Integer = ViewPasswordsAccessListBox.Items.Count - 1 To 0 Step -1
                Dim strMemberType As String = ViewPasswordsAccessListBox.Items(intCount).Attributes.Item("MemberType")
                If strMemberType = "User Account" Then
                    ' Password grants pass the password-change flag as text ("True" or "False")
                    ' and the one-time and reset flags as Booleans. A False return is collected as
                    ' existing access, as in the list save.
                    If Password.GrantPasswordAccess("User Account", CType(ViewPasswordsAccessListBox.Items(intCount).Value, Integer), CType(Session("PasswordListID"), Integer), CType(Session("PasswordID"), Integer), Session("Title"), Session("PasswordList"), "", "V", strExpirationDate, CType(TBA_AccessExpiresOnPasswordChange.Checked, String), AccessNotes.Text, OneTimeAccess.Checked, blnResetPasswordAccessExpires) = False Then
                        strAccessWarning = strAccessWarning + "User: " + ViewPasswordsAccessListBox.Items(intCount).Text + "<br />"
                    End If
                ElseIf strMemberType = "Active Directory Security Group" Then
                    If Password.GrantPasswordAccess("Active Directory Security Group", CType(ViewPasswordsAccessListBox.Items(intCount).Attributes.Item("SecurityGroupID"), Integer), CType(Session("PasswordListID"), Integer), CType(Session("PasswordID"), Integer), Session("Title"), Session("PasswordList"), ViewPasswordsAccessListBox.Items(intCount).Value, "V", strExpirationDate, CType(TBA_AccessExpiresOnPasswordChange.Checked, String), AccessNotes.Text, OneTimeAccess.Checked, blnResetPasswordAccessExpires) = False Then
                        strAccessWarning = strAccessWarning + "Active Directory Security Group: " + ViewPasswordsAccessListBox.Items(intCount).Text + "<br />"
                    End If
                ElseIf strMemberType = "Local Security Group" Then
                    If Password.GrantPasswordAccess("Local Security Group", CType(ViewPasswordsAccessListBox.Items(intCount).Attributes.Item("SecurityGroupID"), Integer), CType(Session("PasswordListID"), Integer), CType(Session("PasswordID"), Integer), Session("Title"), Session("PasswordList"), ViewPasswordsAccessListBox.Items(intCount).Value, "V", strExpirationDate, CType(TBA_AccessExpiresOnPasswordChange.Checked, String), AccessNotes.Text, OneTimeAccess.Checked, blnResetPasswordAccessExpires) = False Then
                        strAccessWarning = strAccessWarning + "Local Security Group: " + ViewPasswordsAccessListBox.Items(intCount).Text + "<br />"
                    End If
                End If
            Next

            For intCount As Integer = ModifyPasswordsAccessListBox.Items.Count - 1 To 0 Step -1
                Dim strMemberType As String = ModifyPasswordsAccessListBox.Items(intCount).Attributes.Item("MemberType")
                If strMemberType = "User Account" Then
                    If Password.GrantPasswordAccess("User Account", CType(ModifyPasswordsAccessListBox.Items(intCount).Value, Integer), CType(Session("PasswordListID"), Integer), CType(Session("PasswordID"), Integer), Session("Title"), Session("PasswordList"), "", "M", strExpirationDate, CType(TBA_AccessExpiresOnPasswordChange.Checked, String), AccessNotes.Text, OneTimeAccess.Checked, blnResetPasswordAccessExpires) = False Then
                        strAccessWarning = strAccessWarning + "User: " + ModifyPasswordsAccessListBox.Items(intCount).Text + "<br />"
                    End If
                ElseIf strMemberType = "Active Directory Security Group" Then
                    If Password.GrantPasswordAccess("Active Directory Security Group", CType(ModifyPasswordsAccessListBox.Items(intCount).Attributes.Item("SecurityGroupID"), Integer), CType(Session("PasswordListID"), Integer), CType(Session("PasswordID"), Integer), Session("Title"), Session("PasswordList"), ModifyPasswordsAccessListBox.Items(intCount).Value, "M", strExpirationDate, CType(TBA_AccessExpiresOnPasswordChange.Checked, String), AccessNotes.Text, OneTimeAccess.Checked, blnResetPasswordAccessExpires) = False Then
                        strAccessWarning = strAccessWarning + "Active Directory Security Group: " + ModifyPasswordsAccessListBox.Items(intCount).Text + "<br />"
                    End If
                ElseIf strMemberType = "Local Security Group" Then
                    If Password.GrantPasswordAccess("Local Security Group", CType(ModifyPasswordsAccessListBox.Items(intCount).Attributes.Item("SecurityGroupID"), Integer), CType(Session("PasswordListID"), Integer), CType(Session("PasswordID"), Integer), Session("Title"), Session("PasswordList"), ModifyPasswordsAccessListBox.Items(intCount).Value, "M", strExpirationDate, CType(TBA_AccessExpiresOnPasswordChange.Checked, String), AccessNotes.Text, OneTimeAccess.Checked, blnResetPasswordAccessExpires) = False Then
                        strAccessWarning = strAccessWarning + "Local Security Group: " + ModifyPasswordsAccessListBox.Items(intCount).Text + "<br />"
                    End If
                End If
            Next

            If Session("Delta Permissions Report") = True Then
                ' Report for this password, passing its ID and title along with the snapshot taken
                ' before the grants.
                PasswordList.GenerateDeltaPermissionsReport(Session("PasswordListID"), Session("PasswordID"), Session("PasswordList"), Session("Title"), dtCurrent, False)
            End If

            If strAccessWarning <> "" Then
                Dim strTmp As String = ""
                strTmp = "Please be aware the following requests for access were not processed as access already exists for the Password List: <br /><br />"
                strTmp = strTmp + strAccessWarning
                strTmp = strTmp + "<br />Please modify existing access instead of trying to add new access."
                Session("AccessExistsAlert") = strTmp
            End If
        End If

    End Sub

#End Region

#Region "Events"

    ''' <summary>
    ''' Switching between users and groups empties the results; the group details button is enabled
    ''' only for group searches.
    ''' </summary>
    Protected Sub SearchForRadioButton_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchForRadioButton.SelectedIndexChanged

        SearchResultsListBox.Items.Clear()

        ' "User" disables the details button and shows the grey icon; any other value enables it
        ' and shows the black icon.
        If SearchForRadioButton.SelectedValue = "User" Then
            ViewDetailsButton.Enabled = False
            ViewDetailsButton.ImageUrl = "~/images/grey-view-members-16.png"
        Else
            ViewDetailsButton.Enabled = True
            ViewDetailsButton.ImageUrl = "~/images/black-view-members-16.png"
        End If

    End Sub

    ''' <summary>
    ''' Enables only the inputs of the chosen expiry method. Expires_Never disables everything,
    ''' resets the In boxes and clears the pickers. Expires_In enables the boxes and clears the
    ''' pickers. Expires_At enables the pickers and resets the boxes.
    ''' </summary>
    Protected Sub TimeBasedRadioList_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TimeBasedRadioList.SelectedIndexChanged

        Dim strExpiryDateMethodology As String = TimeBasedRadioList.SelectedValue

        Select Case strExpiryDateMethodology

            ' User has chosen for account never to expire radio button
            Case "Expires_Never"
                TBA_Expires_In_Days.Enabled = False
                TBA_Expires_In_Hours.Enabled = False
                TBA_Expires_In_Minutes.Enabled = False
                TBA_Expires_At_Date.Enabled = False
                TBA_Expires_At_Time.Enabled = False
                ' Assigning the integer 0 to Text stores "0", which Val reads back as 0 at save
                ' time.
                TBA_Expires_In_Days.Text = 0
                TBA_Expires_In_Hours.Text = 0
                TBA_Expires_In_Minutes.Text = 0
                TBA_Expires_At_Date.Clear()
                TBA_Expires_At_Time.Clear()

                ' User has chosen the account will expire in a specific number of days, hours and or minutes from now
            Case "Expires_In"
                TBA_Expires_In_Days.Enabled = True
                TBA_Expires_In_Hours.Enabled = True
                TBA_Expires_In_Minutes.Enabled = True
                ' Expires_In clears the pickers but keeps whatever numbers are already in the In
                ' boxes.
                TBA_Expires_At_Date.Enabled = False
                TBA_Expires_At_Time.Enabled = False
                TBA_Expires_At_Date.Clear()
                TBA_Expires_At_Time.Clear()

                ' User has chosen the account will expire on a specific date and time
            Case "Expires_At"
                TBA_Expires_In_Days.Enabled = False
                TBA_Expires_In_Hours.Enabled = False
                TBA_Expires_In_Minutes.Enabled = False
                TBA_Expires_At_Date.Enabled = True
                TBA_Expires_At_Time.Enabled = True
                ' Expires_At resets the In boxes but keeps any values already in the pickers.
                TBA_Expires_In_Days.Text = 0
                TBA_Expires_In_Hours.Text = 0
                TBA_Expires_In_Minutes.Text = 0
        End Select

    End Sub

    ''' <summary>
    ''' NoHandshake and NoCountdownTimer both disable the counters and set them to "0". Only
    ''' YesCountdownTimer enables them, and only that value sends the saves down the
    ''' approval-request path.
    ''' </summary>
    Protected Sub CountdownTimerRadioList_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CountdownTimerRadioList.SelectedIndexChanged

        Dim strHandShakeApprovalMethodology As String = CountdownTimerRadioList.SelectedValue

        Select Case strHandShakeApprovalMethodology
            Case "NoHandshake"
                HA_Counter_Expires_In_Minutes.Enabled = False
                HA_Counter_Expires_In_Seconds.Enabled = False
                ' The counters show "0" if YesCountdownTimer is chosen again later.
                HA_Counter_Expires_In_Minutes.Text = 0
                HA_Counter_Expires_In_Seconds.Text = 0

            Case "NoCountdownTimer"
                HA_Counter_Expires_In_Minutes.Enabled = False
                HA_Counter_Expires_In_Seconds.Enabled = False
                HA_Counter_Expires_In_Minutes.Text = 0
                HA_Counter_Expires_In_Seconds.Text = 0

            Case "YesCountdownTimer"
                HA_Counter_Expires_In_Minutes.Enabled = True
                HA_Counter_Expires_In_Seconds.Enabled = True

        End Select

    End Sub

    ''' <summary>
    ''' Preloads the requester as a user grantee. The name and ID come from
    ''' Session("Requesting_UserName") and Session("Requesting_UserID"), and Session("Permissions")
    ''' of "V", "M" or "A" picks the target list; any other value adds nothing. The item gets no
    ''' SiteID attribute.
    ''' </summary>
    Public Sub ProcessAccessRequest()

        Dim item As New RadListBoxItem(Session("Requesting_UserName"), Session("Requesting_UserID"))
        item.ImageUrl = "~/images/useraccount_12x12.png"
        item.ToolTip = Session("Requesting_UserName") & " (" & Session("Requesting_UserID") & ")"
        item.Attributes.Add("MemberType", "User Account")

        Select Case Session("Permissions")
            Case "V"
                ViewPasswordsAccessListBox.Items.Add(item)
            Case "M"
                ModifyPasswordsAccessListBox.Items.Add(item)
            Case "A"
                ListAdminAccessListBox.Items.Add(item)
        End Select

        ' Shows the request reason as the access notes, which the saves pass on, then clears it in
        ' session so later loads of the page start with empty notes.
        AccessNotes.Text = Session("Requesting_Reason")
        Session("Requesting_Reason") = ""

    End Sub

    Protected Sub DenyRequestButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DenyRequestButton.Click

        ' Denial is handled by accessrequestdenied.aspx, which receives the request ID and
        ' NavFromEmail as they appear in this page's query string.
        Response.Redirect("accessrequestdenied.aspx?AccessRequestID=" + Request.QueryString("AccessRequestID") + "&NavFromEmail=" + Request.QueryString("NavFromEmail"))

    End Sub

    ''' <summary>
    ''' This button is enabled only while searching groups, so the selected item carries
    ''' SecurityGroupID. With no item selected nothing is kept.
    ''' </summary>
    Protected Sub ViewDetailsButton_Click(ByVal sender As Object, ByVal e As System.Web.UI.ImageClickEventArgs) Handles ViewDetailsButton.Click

        If Not SearchResultsListBox.SelectedItem Is Nothing Then
            Session("SecurityGroupID") = SearchResultsListBox.SelectedItem.Attributes("SecurityGroupID")
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Changing site empties the results, since they were filtered by the old site. A remote site
    ''' (any value other than "0") disables the Modify and Admin grant and revoke buttons with a
    ''' View-only tooltip, and the internal site re-enables them and clears the tooltips. Items
    ''' already in the access lists are left as they are.
    ''' </summary>
    Private Sub Sites_SelectedIndexChanged(ByVal sender As Object, ByVal e As Telerik.Web.UI.RadComboBoxSelectedIndexChangedEventArgs) Handles Sites.SelectedIndexChanged

        SearchResultsListBox.Items.Clear()

        If Sites.SelectedValue <> "0" Then
            GrantModifyButton.Enabled = False
            GrantModifyButton.ToolTip = "Remote Site Location Users are only allowed View access."
            GrantListAdminButton.Enabled = False
            GrantListAdminButton.ToolTip = "Remote Site Location Users are only allowed View access."
            RevokeModifyButton.Enabled = False
            RevokeModifyButton.ToolTip = "Remote Site Location Users are only allowed View access."
            RevokeListAdminButton.Enabled = False
            RevokeListAdminButton.ToolTip = "Remote Site Location Users are only allowed View access."
        Else
            GrantModifyButton.Enabled = True
            GrantModifyButton.ToolTip = ""
            GrantListAdminButton.Enabled = True
            GrantListAdminButton.ToolTip = ""
            RevokeModifyButton.Enabled = True
            RevokeModifyButton.ToolTip = ""
            RevokeListAdminButton.Enabled = True
            RevokeListAdminButton.ToolTip = ""
        End If

    End Sub

End Class
