Option Strict On
Option Explicit On


Namespace ASP
Partial Public Class passwords_shared_addpermissions_aspx
    Inherits Global.passwords_Shared_addpermissions

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTBA_Expires_At_Date() As Global.Telerik.Web.UI.RadDatePicker
        Dim ctrl As Global.Telerik.Web.UI.RadDatePicker = New Global.Telerik.Web.UI.RadDatePicker()
        Me.TBA_Expires_At_Date = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TBA_Expires_At_Date"
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(100.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Skin = "Metro"
        ctrl.Enabled = False
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("Style", "vertical-align: middle;")
        Me.__BuildControl__control92(ctrl.DateInput)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 29811, 300, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control93() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 30111, 38, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabel10() As Global.System.Web.UI.WebControls.Label
        Dim ctrl As Global.System.Web.UI.WebControls.Label = New Global.System.Web.UI.WebControls.Label()
        Me.Label10 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label10"
        ctrl.Text = "Time:"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 30149, 91, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control94() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("&nbsp;")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 30240, 6, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control95(ByVal ctrl As Global.Telerik.Web.UI.RadDateInput)
        ctrl.ID = "TimeEndPeriod"
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTBA_Expires_At_Time() As Global.Telerik.Web.UI.RadTimePicker
        Dim ctrl As Global.Telerik.Web.UI.RadTimePicker = New Global.Telerik.Web.UI.RadTimePicker()
        Me.TBA_Expires_At_Time = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TBA_Expires_At_Time"
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(100.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Skin = "Metro"
        ctrl.Enabled = False
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("Style", "vertical-align: middle;")
        Me.__BuildControl__control95(ctrl.DateInput)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 30246, 300, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control96() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                            </table>" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 30546, 142, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control97() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                 <br />" & vbCrLf & "                                 ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 30771, 76, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlResetPasswordAccessExpires() As Global.System.Web.UI.WebControls.CheckBox
        Dim ctrl As Global.System.Web.UI.WebControls.CheckBox = New Global.System.Web.UI.WebControls.CheckBox()
        Me.ResetPasswordAccessExpires = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ResetPasswordAccessExpires"
        ctrl.Text = "Automatically generate new Password when this access expires (uses the Password List's Password " & ChrW(160) & ChrW(160) & ChrW(160) & ChrW(160) & ChrW(160) & ChrW(160) & "Generator options, and will execute any associated Password Reset Tasks if there are any)"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 30847, 292, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control98() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("<br /><br />" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 31139, 42, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlResetPasswordAccessExpiresDIV() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.ResetPasswordAccessExpiresDIV = ctrl
        ctrl.ID = "ResetPasswordAccessExpiresDIV"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "padding-left: 10px;")
        Dim child1 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control97()
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(child1)
        Dim child2 As Global.System.Web.UI.WebControls.CheckBox = Me.__BuildControlResetPasswordAccessExpires()
        parser.AddParsedSubObject(child2)
        Dim child3 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control98()
        parser.AddParsedSubObject(child3)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 30688, 499, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control99() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </fieldset>  " & vbCrLf & "                        <br /><br />" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 31187, 103, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control100() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            <legend>Access Expires when Password Changes : ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 31381, 77, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlImage3() As Global.System.Web.UI.WebControls.Image
        Dim ctrl As Global.System.Web.UI.WebControls.Image = New Global.System.Web.UI.WebControls.Image()
        Me.Image3 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Image3"
        ctrl.ImageUrl = "~/images/comment.png"
        ctrl.ToolTip = "You can choose to have the access<br />automatically removed as soon as a <br />user changes the password."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 31458, 189, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control101() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("</legend>" & vbCrLf & "                            <div style=""padding: 10px"">" & vbCrLf & "                                If you would like to have the access removed on next Password change, please select this checkbox." & vbCrLf & "                                <br /><br />" & vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 31647, 278, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTBA_AccessExpiresOnPasswordChange() As Global.System.Web.UI.WebControls.CheckBox
        Dim ctrl As Global.System.Web.UI.WebControls.CheckBox = New Global.System.Web.UI.WebControls.CheckBox()
        Me.TBA_AccessExpiresOnPasswordChange = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TBA_AccessExpiresOnPasswordChange"
        ctrl.Text = "Remove Access on Next Password Change"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 31925, 115, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control102() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("<br /><br />" & vbCrLf & "                            </div>" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 32040, 74, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlOnPasswordChangeFieldSet() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("fieldset")
        Me.OnPasswordChangeFieldSet = ctrl
        ctrl.ID = "OnPasswordChangeFieldSet"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 620px; height: 85px;")
        Dim child1 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control100()
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(child1)
        Dim child2 As Global.System.Web.UI.WebControls.Image = Me.__BuildControlImage3()
        parser.AddParsedSubObject(child2)
        Dim child3 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control101()
        parser.AddParsedSubObject(child3)
        Dim child4 As Global.System.Web.UI.WebControls.CheckBox = Me.__BuildControlTBA_AccessExpiresOnPasswordChange()
        parser.AddParsedSubObject(child4)
        Dim child5 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control102()
        parser.AddParsedSubObject(child5)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 31290, 835, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control103() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("                          " & vbCrLf & "                        <br /><br />" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 32125, 90, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control104() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            <legend>One-Time Access : ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 32289, 56, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlImage6() As Global.System.Web.UI.WebControls.Image
        Dim ctrl As Global.System.Web.UI.WebControls.Image = New Global.System.Web.UI.WebControls.Image()
        Me.Image6 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Image6"
        ctrl.ImageUrl = "~/images/comment.png"
        ctrl.ToolTip = "You can choose to allow the user or security group<br />to only access this password once."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 32345, 173, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control105() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("</legend>" & vbCrLf & "                            <div style=""padding: 10px"">" & vbCrLf & "                                If you only require the user or security group members to access this password once, please check the option below." & vbCrLf & "                                <br /><br />" & vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 32518, 295, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlOneTimeAccess() As Global.System.Web.UI.WebControls.CheckBox
        Dim ctrl As Global.System.Web.UI.WebControls.CheckBox = New Global.System.Web.UI.WebControls.CheckBox()
        Me.OneTimeAccess = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "OneTimeAccess"
        ctrl.Text = "Provide One-Time Access to this Password"
        ctrl.AutoPostBack = True
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 32813, 118, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control106() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("<br /><br />" & vbCrLf & "                            </div>" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 32931, 74, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlOneTimeAccessFieldset() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("fieldset")
        Me.OneTimeAccessFieldset = ctrl
        ctrl.ID = "OneTimeAccessFieldset"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 620px;")
        Dim child1 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control104()
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(child1)
        Dim child2 As Global.System.Web.UI.WebControls.Image = Me.__BuildControlImage6()
        parser.AddParsedSubObject(child2)
        Dim child3 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control105()
        parser.AddParsedSubObject(child3)
        Dim child4 As Global.System.Web.UI.WebControls.CheckBox = Me.__BuildControlOneTimeAccess()
        parser.AddParsedSubObject(child4)
        Dim child5 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control106()
        parser.AddParsedSubObject(child5)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 32215, 801, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control107() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(" " & vbCrLf & vbTab & vbTab & "            </div>          " & vbCrLf & vbCrLf & vbTab & vbTab & "        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 33016, 47, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTimeBasedAccessPage() As Global.Telerik.Web.UI.RadPageView
        Dim ctrl As Global.Telerik.Web.UI.RadPageView = New Global.Telerik.Web.UI.RadPageView()
        Me.TimeBasedAccessPage = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TimeBasedAccessPage"
        Dim child1 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control80()
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(child1)
        Dim child2 As Global.Telerik.Web.UI.RadCodeBlock = Me.__BuildControlRadCodeBlock3()
        parser.AddParsedSubObject(child2)
        Dim child3 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control81()
        parser.AddParsedSubObject(child3)
        Dim child4 As Global.System.Web.UI.WebControls.Image = Me.__BuildControlImage1()
        parser.AddParsedSubObject(child4)
        Dim child5 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control82()
        parser.AddParsedSubObject(child5)
        Dim child6 As Global.System.Web.UI.WebControls.RadioButtonList = Me.__BuildControlTimeBasedRadioList()
        parser.AddParsedSubObject(child6)
        Dim child7 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control87()
        parser.AddParsedSubObject(child7)
        Dim child8 As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControlTBA_Expires_In_Days()
        parser.AddParsedSubObject(child8)
        Dim child9 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control88()
        parser.AddParsedSubObject(child9)
        Dim child10 As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControlTBA_Expires_In_Hours()
        parser.AddParsedSubObject(child10)
        Dim child11 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control89()
        parser.AddParsedSubObject(child11)
        Dim child12 As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControlTBA_Expires_In_Minutes()
        parser.AddParsedSubObject(child12)
        Dim child13 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control90()
        parser.AddParsedSubObject(child13)
        Dim child14 As Global.System.Web.UI.WebControls.Label = Me.__BuildControlLabel8()
        parser.AddParsedSubObject(child14)
        Dim child15 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control91()
        parser.AddParsedSubObject(child15)
        Dim child16 As Global.Telerik.Web.UI.RadDatePicker = Me.__BuildControlTBA_Expires_At_Date()
        parser.AddParsedSubObject(child16)
        Dim child17 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control93()
        parser.AddParsedSubObject(child17)
        Dim child18 As Global.System.Web.UI.WebControls.Label = Me.__BuildControlLabel10()
        parser.AddParsedSubObject(child18)
        Dim child19 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control94()
        parser.AddParsedSubObject(child19)
        Dim child20 As Global.Telerik.Web.UI.RadTimePicker = Me.__BuildControlTBA_Expires_At_Time()
        parser.AddParsedSubObject(child20)
        Dim child21 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control96()
        parser.AddParsedSubObject(child21)
        Dim child22 As Global.System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControlResetPasswordAccessExpiresDIV()
        parser.AddParsedSubObject(child22)
        Dim child23 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control99()
        parser.AddParsedSubObject(child23)
        Dim child24 As Global.System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControlOnPasswordChangeFieldSet()
        parser.AddParsedSubObject(child24)
        Dim child25 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control103()
        parser.AddParsedSubObject(child25)
        Dim child26 As Global.System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControlOneTimeAccessFieldset()
        parser.AddParsedSubObject(child26)
        Dim child27 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control107()
        parser.AddParsedSubObject(child27)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 26635, 6450, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control108() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "             <!-- End of TimeBasedAccessPage -->" & vbCrLf & vbCrLf & "             <!-- Start of HandshakeApprovalPage -->" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 33085, 124, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control109() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & _
            "                    " & vbCrLf & _
            "                    <div style=""padding: 10px; padding-top: 25px;"">" & vbCrLf & _
            "                        Handshake Approval requires two people to approve the access specified under the <strong>'Access Permissions'</strong> tab, prior to access being given. " & vbCrLf & _
            "                        <br /><br />" & vbCrLf & _
            "                        Once you have selected the two approvers and specified the countdown timer, each user will receive an email notification letting them know" & vbCrLf & _
            "                        approval is required." & vbCrLf & _
            "                        <br /><br />" & vbCrLf & _
            "                        <table cellpadding=""0"" cellspacing=""0"">" & vbCrLf & _
            "                            <tr>" & vbCrLf & _
            "                                <td>" & vbCrLf & _
            "                                    <br />" & vbCrLf & _
            "                                    <table>" & vbCrLf & _
            "                                        <tr>" & vbCrLf & _
            "                                        <td style=""width: 220px; vertical-align: top;"">" & vbCrLf & _
            "                                                <b>Primary Approver</b>")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 33272, 991, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlImage4() As Global.System.Web.UI.WebControls.Image
        Dim ctrl As Global.System.Web.UI.WebControls.Image = New Global.System.Web.UI.WebControls.Image()
        Me.Image4 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Image4"
        ctrl.ImageUrl = "~/images/spacer.gif"
        ctrl.ImageAlign = Global.System.Web.UI.WebControls.ImageAlign.TextTop
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(0.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Height = New Global.System.Web.UI.WebControls.Unit(16.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34263, 118, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control110() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                <br />" & vbCrLf & "                                                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34381, 106, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control111() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34525, 50, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlSearchTextBox1() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
        Me.SearchTextBox1 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "SearchTextBox1"
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(180.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.MaxLength = 50
        ctrl.Text = "*"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeydown", "if (event.keyCode == 13) { document.getElementById('SearchButton1').click(); return false; }")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34575, 205, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control112() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34780, 50, True})
        Return ctrl
    End Function

End Class
End Namespace
