Option Strict On
Option Explicit On


Namespace ASP
Partial Public Class passwords_shared_addpermissions_aspx
    Inherits Global.passwords_Shared_addpermissions

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlSearchButton1() As Global.System.Web.UI.WebControls.ImageButton
        Dim ctrl As New Global.System.Web.UI.WebControls.ImageButton()
        Me.SearchButton1 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "SearchButton1"
        ctrl.ImageUrl = "/images/search.gif"
        ctrl.CausesValidation = False
        ctrl.OnClientClick = "showLoadingPanel(this);"
        ctrl.ImageAlign = Global.System.Web.UI.WebControls.ImageAlign.AbsMiddle
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34830, 171, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control113() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                <br />" & vbCrLf & "                                                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 35001, 106, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlApprover1Div() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.Approver1Div = ctrl
        ctrl.ID = "Approver1Div"
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(__BuildControl__control111())
        parser.AddParsedSubObject(__BuildControlSearchTextBox1())
        parser.AddParsedSubObject(__BuildControl__control112())
        parser.AddParsedSubObject(__BuildControlSearchButton1())
        parser.AddParsedSubObject(__BuildControl__control113())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34487, 626, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control114() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 35113, 50, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control115() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 35259, 54, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlSearchResultsListBox1() As Global.Telerik.Web.UI.RadListBox
        Dim ctrl As New Global.Telerik.Web.UI.RadListBox()
        Me.SearchResultsListBox1 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "SearchResultsListBox1"
        ctrl.Height = New Global.System.Web.UI.WebControls.Unit(310.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(210.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Skin = "Metro"
        ctrl.SelectionMode = Global.Telerik.Web.UI.ListBoxSelectionMode.Single
        ctrl.Sort = Global.Telerik.Web.UI.RadListBoxSort.Ascending
        ctrl.AutoPostBack = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 35313, 186, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control116() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 35499, 50, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRadAjaxPanel6() As Global.Telerik.Web.UI.RadAjaxPanel
        Dim ctrl As New Global.Telerik.Web.UI.RadAjaxPanel()
        Me.RadAjaxPanel6 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RadAjaxPanel6"
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(210.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("Style", "padding-top: 5px;")
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(__BuildControl__control115())
        parser.AddParsedSubObject(__BuildControlSearchResultsListBox1())
        parser.AddParsedSubObject(__BuildControl__control116())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 35163, 409, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control117() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf &
            "                                            </td>" & vbCrLf &
            "                                            <td style=""width: 20px;"">" & vbCrLf &
            "                                                &nbsp;" & vbCrLf &
            "                                            </td>" & vbCrLf &
            "                                            <td style=""width: 220px; vertical-align: top;"">" & vbCrLf &
            "                                                <b>Secondary Approver</b>")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 35572, 397, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlVertSpacingImage2() As Global.System.Web.UI.WebControls.Image
        Dim ctrl As New Global.System.Web.UI.WebControls.Image()
        Me.VertSpacingImage2 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "VertSpacingImage2"
        ctrl.ImageUrl = "~/images/spacer.gif"
        ctrl.ImageAlign = Global.System.Web.UI.WebControls.ImageAlign.TextTop
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(0.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Height = New Global.System.Web.UI.WebControls.Unit(16.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 35969, 129, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control118() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                <br />" & vbCrLf & "                                                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 36098, 106, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control119() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 36242, 50, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlSearchTextBox2() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As New Global.System.Web.UI.WebControls.TextBox()
        Me.SearchTextBox2 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "SearchTextBox2"
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(180.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.MaxLength = 50
        ctrl.Text = "*"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeydown", "if (event.keyCode == 13) { document.getElementById('SearchButton2').click(); return false; }")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 36292, 205, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control120() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 36497, 50, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlSearchButton2() As Global.System.Web.UI.WebControls.ImageButton
        Dim ctrl As New Global.System.Web.UI.WebControls.ImageButton()
        Me.SearchButton2 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "SearchButton2"
        ctrl.ImageUrl = "/images/search.gif"
        ctrl.CausesValidation = False
        ctrl.OnClientClick = "showLoadingPanel(this);"
        ctrl.ImageAlign = Global.System.Web.UI.WebControls.ImageAlign.AbsMiddle
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 36547, 171, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control121() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                <br />" & vbCrLf & "                                                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 36718, 106, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlApprover2Div() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.Approver2Div = ctrl
        ctrl.ID = "Approver2Div"
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(__BuildControl__control119())
        parser.AddParsedSubObject(__BuildControlSearchTextBox2())
        parser.AddParsedSubObject(__BuildControl__control120())
        parser.AddParsedSubObject(__BuildControlSearchButton2())
        parser.AddParsedSubObject(__BuildControl__control121())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 36204, 626, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control122() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 36830, 50, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control123() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 36976, 54, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlSearchResultsListBox2() As Global.Telerik.Web.UI.RadListBox
        Dim ctrl As New Global.Telerik.Web.UI.RadListBox()
        Me.SearchResultsListBox2 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "SearchResultsListBox2"
        ctrl.Height = New Global.System.Web.UI.WebControls.Unit(310.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(210.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Skin = "Metro"
        ctrl.SelectionMode = Global.Telerik.Web.UI.ListBoxSelectionMode.Single
        ctrl.Sort = Global.Telerik.Web.UI.RadListBoxSort.Ascending
        ctrl.AutoPostBack = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 37030, 186, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control124() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 37216, 50, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRadAjaxPanel5() As Global.Telerik.Web.UI.RadAjaxPanel
        Dim ctrl As New Global.Telerik.Web.UI.RadAjaxPanel()
        Me.RadAjaxPanel5 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RadAjaxPanel5"
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(210.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("Style", "padding-top: 5px;")
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(__BuildControl__control123())
        parser.AddParsedSubObject(__BuildControlSearchResultsListBox2())
        parser.AddParsedSubObject(__BuildControl__control124())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 36880, 409, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control125() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf &
            "                                            </td>" & vbCrLf &
            "                                            <td style=""width: 20px;"">" & vbCrLf &
            "                                                &nbsp;" & vbCrLf &
            "                                            </td>" & vbCrLf &
            "                                            <td style=""vertical-align: top;"">" & vbCrLf &
            "                                                <table cellpadding=""0"" cellspacing=""0"">" & vbCrLf &
            vbCrLf &
            "                                                    <!-- Beginning of 'Countdown Timer' -->" & vbCrLf &
            "                                                    <tr>" & vbCrLf &
            "                                                        <td>" & vbCrLf &
            "                                                            <fieldset style=""width: 270px; height: 340px;"">" & vbCrLf &
            "                                                                <legend>Use Countdown Timer : ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 37289, 817, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCountdownHelp() As Global.System.Web.UI.WebControls.Image
        Dim ctrl As New Global.System.Web.UI.WebControls.Image()
        Me.CountdownHelp = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "CountdownHelp"
        ctrl.ImageUrl = "~/images/comment.png"
        ctrl.ToolTip = "By specifying a countdown timer, the second approver has a set period of time to approve the request once the initial approver has done so. If not, the request will expire and be deleted."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 38106, 277, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control126() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl("</legend>" & vbCrLf &
            "                                                                <table cellpadding=""0"" cellspacing=""0"">" & vbCrLf &
            "                                                                    <tr>" & vbCrLf &
            "                                                                        <td>" & vbCrLf &
            "                                                                            <table cellpadding=""0"" cellspacing=""0"">" & vbCrLf &
            "                                                                                <tr>" & vbCrLf &
            "                                                                                    <td>" & vbCrLf &
            "                                                                                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 38383, 649, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control128() As Global.System.Web.UI.WebControls.ListItem
        Dim item As New Global.System.Web.UI.WebControls.ListItem()
        item.Selected = True
        item.Value = "NoHandshake"
        item.Text = "No Handshake Approval Required"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control129() As Global.System.Web.UI.WebControls.ListItem
        Dim item As New Global.System.Web.UI.WebControls.ListItem()
        item.Value = "YesCountdownTimer"
        item.Text = "Yes, with Dual Approval Required In:"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control127(ByVal items As Global.System.Web.UI.WebControls.ListItemCollection)
        Dim firstItem As Global.System.Web.UI.WebControls.ListItem = __BuildControl__control128()
        items.Add(firstItem)
        Dim secondItem As Global.System.Web.UI.WebControls.ListItem = __BuildControl__control129()
        items.Add(secondItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCountdownTimerRadioList() As Global.System.Web.UI.WebControls.RadioButtonList
        Dim ctrl As New Global.System.Web.UI.WebControls.RadioButtonList()
        Me.CountdownTimerRadioList = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "CountdownTimerRadioList"
        ctrl.RepeatDirection = Global.System.Web.UI.WebControls.RepeatDirection.Vertical
        ctrl.AutoPostBack = True
        ctrl.CellSpacing = 10
        __BuildControl__control127(ctrl.Items)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 39032, 615, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control130() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf &
            "                                                                                    </td>" & vbCrLf &
            "                                                                                </tr>" & vbCrLf &
            "                                                                            </table>" & vbCrLf &
            "                                                                            <table cellpadding=""0"" cellspacing=""0"" style=""padding-left: 35px;"">" & vbCrLf &
            "                                                                                <tr>" & vbCrLf &
            "                                                                                    <td>" & vbCrLf &
            "                                                                                        Minutes:" & vbCrLf &
            "                                                                                    </td>" & vbCrLf &
            "                                                                                    <td style=""padding-left: 5px; padding-right: 5px;"">" & vbCrLf &
            "                                                                                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 39647, 1001, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlHA_Counter_Expires_In_Minutes() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As New Global.System.Web.UI.WebControls.TextBox()
        Me.HA_Counter_Expires_In_Minutes = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "HA_Counter_Expires_In_Minutes"
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(20.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.MaxLength = 50
        ctrl.Text = "0"
        ctrl.Enabled = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 40648, 223, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control131() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf &
            "                                                                                    </td>" & vbCrLf &
            "                                                                                    <td>" & vbCrLf &
            "                                                                                        Seconds:" & vbCrLf &
            "                                                                                    </td>" & vbCrLf &
            "                                                                                    <td style=""padding-left: 5px; padding-right: 5px;"">" & vbCrLf &
            "                                                                                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 40871, 597, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlHA_Counter_Expires_In_Seconds() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As New Global.System.Web.UI.WebControls.TextBox()
        Me.HA_Counter_Expires_In_Seconds = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "HA_Counter_Expires_In_Seconds"
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(20.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.MaxLength = 50
        ctrl.Text = "0"
        ctrl.Enabled = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 41468, 223, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control132() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf &
            "                                                                                    </td>" & vbCrLf &
            "                                                                                </tr>" & vbCrLf &
            "                                                                            </table>" & vbCrLf &
            "                                                                        </td>" & vbCrLf &
            "                                                                    </tr>" & vbCrLf &
            "                                                                </table>" & vbCrLf &
            "                                                            </fieldset>" & vbCrLf &
            "                                                        </td>" & vbCrLf &
            "                                                    </tr>" & vbCrLf &
            "                                                    <!-- End of 'Countdown Timer' -->" & vbCrLf &
            "                                                </table>" & vbCrLf &
            "                                            </td>" & vbCrLf &
            "                                        </tr>" & vbCrLf &
            "                                    </table>" & vbCrLf &
            "                                </td>" & vbCrLf &
            "                            </tr>" & vbCrLf &
            "                        </table>" & vbCrLf &
            vbCrLf &
            "                    </div>" & vbCrLf &
            vbCrLf &
            "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 41691, 1134, True})
        Return ctrl
    End Function
End Class
End Namespace
