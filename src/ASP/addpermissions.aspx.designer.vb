Option Strict On
Option Explicit On


Namespace ASP
Partial Public Class passwords_shared_addpermissions_aspx
    Inherits Global.passwords_Shared_addpermissions

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As Global.Telerik.Web.UI.AjaxSettingsCollection)
        Dim setting1 As Global.Telerik.Web.UI.AjaxSetting = Me.__BuildControl__control11()
        __ctrl.Add(setting1)
        Dim setting2 As Global.Telerik.Web.UI.AjaxSetting = Me.__BuildControl__control14()
        __ctrl.Add(setting2)
        Dim setting3 As Global.Telerik.Web.UI.AjaxSetting = Me.__BuildControl__control17()
        __ctrl.Add(setting3)
        Dim setting4 As Global.Telerik.Web.UI.AjaxSetting = Me.__BuildControl__control20()
        __ctrl.Add(setting4)
        Dim setting5 As Global.Telerik.Web.UI.AjaxSetting = Me.__BuildControl__control23()
        __ctrl.Add(setting5)
        Dim setting6 As Global.Telerik.Web.UI.AjaxSetting = Me.__BuildControl__control26()
        __ctrl.Add(setting6)
        Dim setting7 As Global.Telerik.Web.UI.AjaxSetting = Me.__BuildControl__control29()
        __ctrl.Add(setting7)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadAjaxManager1() As Global.Telerik.Web.UI.RadAjaxManager
        Dim __ctrl As Global.Telerik.Web.UI.RadAjaxManager = New Global.Telerik.Web.UI.RadAjaxManager()
        Me.RadAjaxManager1 = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "RadAjaxManager1"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("AsyncPostBackTimeout", "3600")
        Me.__BuildControl__control10(__ctrl.AjaxSettings)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11395, 2150, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "    <div id=""outerPageContainer"" class=""outerPageContainer"">" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 13545, 72, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control33() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "        <div id=""innerPageContainer"" class=""innerPageContainer"" style=""overflow: visible;"">" & vbCrLf & "            <div id=""paddingContainer"" class=""paddingContainer"">" & vbCrLf & "    <div class=""title"">")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 13717, 184, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlImage2() As Global.System.Web.UI.WebControls.Image
        Dim __ctrl As Global.System.Web.UI.WebControls.Image = New Global.System.Web.UI.WebControls.Image()
        Me.Image2 = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Image2"
        __ctrl.ImageUrl = "~/images/black-user-accounts-16.png"
        __ctrl.ImageAlign = Global.System.Web.UI.WebControls.ImageAlign.Baseline
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 13901, 109, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control34() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("&nbsp;&nbsp;Grant New Permissions</div> " & vbCrLf & "    <div class=""line"" style=""width: 220px;""></div>  " & vbCrLf & vbCrLf & "    <table cellpadding=""0"" cellspacing=""0"" style=""width: 685px; border: 0px;"">" & vbCrLf & "        <tr>" & vbCrLf & "        " & vbTab & "<td style=""width: 100%; vertical-align: top;"">" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14010, 265, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDescriptionLabel() As Global.System.Web.UI.WebControls.Label
        Dim __ctrl As Global.System.Web.UI.WebControls.Label = New Global.System.Web.UI.WebControls.Label()
        Me.DescriptionLabel = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "DescriptionLabel"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14275, 60, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control35() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "                <td>" & vbCrLf & "            " & vbCrLf & vbTab & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14335, 95, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control37() As Global.Telerik.Web.UI.RadTab
        Dim __ctrl As Global.Telerik.Web.UI.RadTab = New Global.Telerik.Web.UI.RadTab()
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.Text = "Access Permissions"
        __ctrl.PostBack = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14688, 76, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control38() As Global.Telerik.Web.UI.RadTab
        Dim __ctrl As Global.Telerik.Web.UI.RadTab = New Global.Telerik.Web.UI.RadTab()
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.Text = "Time Based Access"
        __ctrl.PostBack = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14780, 75, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control39() As Global.Telerik.Web.UI.RadTab
        Dim __ctrl As Global.Telerik.Web.UI.RadTab = New Global.Telerik.Web.UI.RadTab()
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.Text = "Handshake Approval"
        __ctrl.PostBack = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14871, 76, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control36(ByVal __ctrl As Global.Telerik.Web.UI.RadTabCollection)
        Dim tab1 As Global.Telerik.Web.UI.RadTab = Me.__BuildControl__control37()
        __ctrl.Add(tab1)
        Dim tab2 As Global.Telerik.Web.UI.RadTab = Me.__BuildControl__control38()
        __ctrl.Add(tab2)
        Dim tab3 As Global.Telerik.Web.UI.RadTab = Me.__BuildControl__control39()
        __ctrl.Add(tab3)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadTabStrip1() As Global.Telerik.Web.UI.RadTabStrip
        Dim __ctrl As Global.Telerik.Web.UI.RadTabStrip = New Global.Telerik.Web.UI.RadTabStrip()
        Me.RadTabStrip1 = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "RadTabStrip1"
        __ctrl.Orientation = Global.Telerik.Web.UI.TabStripOrientation.HorizontalTop
        __ctrl.SelectedIndex = 0
        __ctrl.MultiPageID = "RadMultiPage1"
        __ctrl.Skin = "Metro"
        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(798.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        __ctrl.CausesValidation = False
        __ctrl.AutoPostBack = False
        __ctrl.ClickSelectedTab = True
        Me.__BuildControl__control36(__ctrl.Tabs)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14430, 566, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control40() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & vbTab & vbTab & "    " & vbCrLf & vbTab & vbTab & "    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14996, 16, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control41() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "            <!-- Start of AccessPermissionsPage -->" & vbCrLf & vbTab & vbTab & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15107, 67, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control42() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    <div style=""padding: 10px; padding-top: 25px;"">" & vbCrLf & vbCrLf & "                    Search for an appropriate user or security group (use * to search for all)." & vbCrLf & "                    <br /><br />" & vbCrLf & "                    <table style=""padding-bottom: 10px;"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td style=""width: 75px; vertical-align: top;"">Site Location</td>" & vbCrLf & "                        <td style=""width: 10px; vertical-align: top;"">&nbsp;:&nbsp;</td>" & vbCrLf & "                        <td style=""vertical-align: top;"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15237, 556, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlSites() As Global.Telerik.Web.UI.RadComboBox
        Dim __ctrl As Global.Telerik.Web.UI.RadComboBox = New Global.Telerik.Web.UI.RadComboBox()
        Me.Sites = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Sites"
        __ctrl.Skin = "Metro"
        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(420.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        __ctrl.MaxHeight = New Global.System.Web.UI.WebControls.Unit(300.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        __ctrl.DropDownWidth = New Global.System.Web.UI.WebControls.Unit(420.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        __ctrl.NoWrap = True
        __ctrl.AutoPostBack = True
        __ctrl.CausesValidation = False
        __ctrl.Filter = Global.Telerik.Web.UI.RadComboBoxFilter.Contains
        __ctrl.AllowCustomText = False
        __ctrl.MarkFirstMatch = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15793, 333, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control43() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td style=""vertical-align: middle;"">")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16126, 146, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabel9() As Global.System.Web.UI.WebControls.Label
        Dim __ctrl As Global.System.Web.UI.WebControls.Label = New Global.System.Web.UI.WebControls.Label()
        Me.Label9 = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Label9"
        __ctrl.Text = "Search"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16272, 64, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control44() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("&nbsp;</td>" & vbCrLf & "                        <td style=""width: 15px; vertical-align: top;"">&nbsp;:&nbsp;</td>" & vbCrLf & "                        <td>")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16336, 131, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlSearchTextBox() As Global.System.Web.UI.WebControls.TextBox
        Dim __ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
        Me.SearchTextBox = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "SearchTextBox"
        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(416.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        __ctrl.MaxLength = 50
        __ctrl.Text = "*"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeydown", "if (event.keyCode == 13) { document.getElementById('SearchButton').click(); return false; }")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16467, 203, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control45() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("&nbsp;")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16670, 6, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlSearchButton() As Global.System.Web.UI.WebControls.ImageButton
        Dim __ctrl As Global.System.Web.UI.WebControls.ImageButton = New Global.System.Web.UI.WebControls.ImageButton()
        Me.SearchButton = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "SearchButton"
        __ctrl.ImageAlign = Global.System.Web.UI.WebControls.ImageAlign.AbsMiddle
        __ctrl.ImageUrl = "/images/search.gif"
        __ctrl.CausesValidation = False
        __ctrl.OnClientClick = "showLoadingPanel(this);"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16676, 170, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control46() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td style=""vertical-align: middle;"">Search For</td>" & vbCrLf & "                        <td style=""width: 15px; vertical-align: top;"">&nbsp;:&nbsp;</td>" & vbCrLf & "                        <td>" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16846, 285, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control48() As Global.System.Web.UI.WebControls.ListItem
        Dim __ctrl As Global.System.Web.UI.WebControls.ListItem = New Global.System.Web.UI.WebControls.ListItem()
        __ctrl.Selected = True
        __ctrl.Value = "User"
        __ctrl.Text = "User"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control49() As Global.System.Web.UI.WebControls.ListItem
        Dim __ctrl As Global.System.Web.UI.WebControls.ListItem = New Global.System.Web.UI.WebControls.ListItem()
        __ctrl.Value = "Security Group"
        __ctrl.Text = "Security Group"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control47(ByVal __ctrl As Global.System.Web.UI.WebControls.ListItemCollection)
        Dim item1 As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control48()
        __ctrl.Add(item1)
        Dim item2 As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control49()
        __ctrl.Add(item2)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlSearchForRadioButton() As Global.System.Web.UI.WebControls.RadioButtonList
        Dim __ctrl As Global.System.Web.UI.WebControls.RadioButtonList = New Global.System.Web.UI.WebControls.RadioButtonList()
        Me.SearchForRadioButton = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "SearchForRadioButton"
        __ctrl.RepeatDirection = Global.System.Web.UI.WebControls.RepeatDirection.Horizontal
        __ctrl.AutoPostBack = True
        Me.__BuildControl__control47(__ctrl.Items)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17131, 359, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control50() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                   </table>" & vbCrLf & "    " & vbCrLf & "                    <div class=""line"" style=""padding-bottom: 10px;""></div>  " & vbCrLf & vbCrLf & "                     <table cellpadding=""0"" cellspacing=""0"" style=""position: relative;"">" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td style=""vertical-align: top;"">" & vbCrLf & "                                    <table style=""width: 223px;"">" & vbCrLf & "                                        <tr>" & vbCrLf & "                                            <td style=""width: 207px; vertical-align: top;"">" & vbCrLf & "                                                <b>Search Results</b>" & vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""width: 16px; vertical-align: top;"">" & vbCrLf & "                                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17490, 834, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlViewDetailsButton() As Global.System.Web.UI.WebControls.ImageButton
        Dim __ctrl As Global.System.Web.UI.WebControls.ImageButton = New Global.System.Web.UI.WebControls.ImageButton()
        Me.ViewDetailsButton = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "ViewDetailsButton"
        __ctrl.ImageUrl = "~/images/grey-view-members-16.png"
        __ctrl.ImageAlign = Global.System.Web.UI.WebControls.ImageAlign.TextTop
        __ctrl.AlternateText = "Click to view membership of the selected Security Group"
        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(16.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        __ctrl.Height = New Global.System.Web.UI.WebControls.Unit(16.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        __ctrl.CausesValidation = False
        __ctrl.OnClientClick = "viewSecurityGroupMembership();"
        __ctrl.Enabled = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18324, 310, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control51() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                        </tr>" & vbCrLf & "                                    </table>                                    " & vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18634, 214, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control52() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(" " & vbCrLf & "                                     ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18918, 40, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlSearchResultsListBox() As Global.Telerik.Web.UI.RadListBox
        Dim __ctrl As Global.Telerik.Web.UI.RadListBox = New Global.Telerik.Web.UI.RadListBox()
        Me.SearchResultsListBox = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "SearchResultsListBox"
        __ctrl.Height = New Global.System.Web.UI.WebControls.Unit(350.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(220.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        __ctrl.Skin = "Metro"
        __ctrl.SelectionMode = Global.Telerik.Web.UI.ListBoxSelectionMode.Multiple
        __ctrl.Sort = Global.Telerik.Web.UI.RadListBoxSort.Ascending
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18958, 162, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control53() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("   " & vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19120, 37, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadAjaxPanel1() As Global.Telerik.Web.UI.RadAjaxPanel
        Dim __ctrl As Global.Telerik.Web.UI.RadAjaxPanel = New Global.Telerik.Web.UI.RadAjaxPanel()
        Me.RadAjaxPanel1 = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "RadAjaxPanel1"
        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(220.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Dim leadingLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control52()
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(leadingLiteral)
        Dim resultsListBox As Global.Telerik.Web.UI.RadListBox = Me.__BuildControlSearchResultsListBox()
        __parser.AddParsedSubObject(resultsListBox)
        Dim trailingLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control53()
        __parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18848, 332, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control54() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(" " & vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""vertical-align: top;"">" & vbCrLf & "                                <table style=""border-width: 0px; vertical-align: top;"" border=""0px"" cellpadding=""0px"" cellspacing=""0px"">" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td style=""height: 18px; width: 25px; vertical-align: top;""></td>" & vbCrLf & "                                        <td></td>" & vbCrLf & "                                        <td style=""height: 18px; width: 125px; vertical-align: top;""><b>View Permissions</b></td>" & vbCrLf & vbTab & "                                </tr>" & vbCrLf & vbTab & "                                <tr>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        <div style=""text-align: center;"" >" & vbCrLf & "                                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19180, 819, True})
        Return __ctrl
    End Function

End Class
End Namespace
