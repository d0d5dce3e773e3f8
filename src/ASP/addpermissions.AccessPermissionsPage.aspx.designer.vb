Option Strict On
Option Explicit On

Imports System.Web.UI

Namespace ASP
Partial Public Class passwords_shared_addpermissions_aspx
    Inherits Global.passwords_Shared_addpermissions

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control72(ByVal __ctrl As WebControls.ListItemCollection)
        Dim firstItem As WebControls.ListItem = Me.__BuildControl__control73()
        __ctrl.Add(firstItem)
        Dim secondItem As WebControls.ListItem = Me.__BuildControl__control74()
        __ctrl.Add(secondItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlMobileAccess() As WebControls.RadioButtonList
        Dim __ctrl As New WebControls.RadioButtonList()
        Me.MobileAccess = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "MobileAccess"
        __ctrl.RepeatDirection = WebControls.RepeatDirection.Horizontal
        Me.__BuildControl__control72(__ctrl.Items)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25502, 317, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control75() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                                    <br />" & vbCrLf & "                                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25819, 82, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlMobileAccessDiv() As HtmlControls.HtmlGenericControl
        Dim __ctrl As New HtmlControls.HtmlGenericControl("div")
        Me.MobileAccessDiv = __ctrl
        __ctrl.ID = "MobileAccessDiv"
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(Me.__BuildControl__control70())
        __parser.AddParsedSubObject(Me.__BuildControlImage7())
        __parser.AddParsedSubObject(Me.__BuildControl__control71())
        __parser.AddParsedSubObject(Me.__BuildControlMobileAccess())
        __parser.AddParsedSubObject(Me.__BuildControl__control75())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25159, 748, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control76() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                                    <b>Reason for Access</b>")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25907, 62, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlImage5() As WebControls.Image
        Dim __ctrl As New WebControls.Image()
        Me.Image5 = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Image5"
        __ctrl.ImageUrl = "~/images/spacer.gif"
        __ctrl.ImageAlign = WebControls.ImageAlign.TextTop
        __ctrl.Width = New WebControls.Unit(0.0R, WebControls.UnitType.Pixel)
        __ctrl.Height = New WebControls.Unit(16.0R, WebControls.UnitType.Pixel)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25969, 118, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control77() As LiteralControl
        Dim __ctrl As New LiteralControl("<br />" & vbCrLf & "                                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26087, 44, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlAccessNotes() As WebControls.TextBox
        Dim __ctrl As New WebControls.TextBox()
        Me.AccessNotes = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "AccessNotes"
        __ctrl.Width = New WebControls.Unit(260.0R, WebControls.UnitType.Pixel)
        __ctrl.Height = New WebControls.Unit(271.0R, WebControls.UnitType.Pixel)
        __ctrl.MaxLength = 8000
        __ctrl.TextMode = WebControls.TextBoxMode.MultiLine
        __ctrl.Rows = 10
        __ctrl.AutoPostBack = False
        __ctrl.CausesValidation = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26131, 182, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control78() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        </table>" & vbCrLf & vbTab & vbTab & vbTab & "        </div>               " & vbCrLf & vbTab & vbTab & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26313, 154, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlAccessPermissionsPage() As Global.Telerik.Web.UI.RadPageView
        Dim __ctrl As New Global.Telerik.Web.UI.RadPageView()
        Me.AccessPermissionsPage = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "AccessPermissionsPage"
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(Me.__BuildControl__control42())
        __parser.AddParsedSubObject(Me.__BuildControlSites())
        __parser.AddParsedSubObject(Me.__BuildControl__control43())
        __parser.AddParsedSubObject(Me.__BuildControlLabel9())
        __parser.AddParsedSubObject(Me.__BuildControl__control44())
        __parser.AddParsedSubObject(Me.__BuildControlSearchTextBox())
        __parser.AddParsedSubObject(Me.__BuildControl__control45())
        __parser.AddParsedSubObject(Me.__BuildControlSearchButton())
        __parser.AddParsedSubObject(Me.__BuildControl__control46())
        __parser.AddParsedSubObject(Me.__BuildControlSearchForRadioButton())
        __parser.AddParsedSubObject(Me.__BuildControl__control50())
        __parser.AddParsedSubObject(Me.__BuildControlViewDetailsButton())
        __parser.AddParsedSubObject(Me.__BuildControl__control51())
        __parser.AddParsedSubObject(Me.__BuildControlRadAjaxPanel1())
        __parser.AddParsedSubObject(Me.__BuildControl__control54())
        __parser.AddParsedSubObject(Me.__BuildControlGrantViewButton())
        __parser.AddParsedSubObject(Me.__BuildControl__control55())
        __parser.AddParsedSubObject(Me.__BuildControlRevokeViewButton())
        __parser.AddParsedSubObject(Me.__BuildControl__control56())
        __parser.AddParsedSubObject(Me.__BuildControlRadAjaxPanel2())
        __parser.AddParsedSubObject(Me.__BuildControl__control59())
        __parser.AddParsedSubObject(Me.__BuildControlGrantModifyButton())
        __parser.AddParsedSubObject(Me.__BuildControl__control60())
        __parser.AddParsedSubObject(Me.__BuildControlRevokeModifyButton())
        __parser.AddParsedSubObject(Me.__BuildControl__control61())
        __parser.AddParsedSubObject(Me.__BuildControlRadAjaxPanel3())
        __parser.AddParsedSubObject(Me.__BuildControl__control64())
        __parser.AddParsedSubObject(Me.__BuildControlGrantListAdminButton())
        __parser.AddParsedSubObject(Me.__BuildControl__control65())
        __parser.AddParsedSubObject(Me.__BuildControlRevokeListAdminButton())
        __parser.AddParsedSubObject(Me.__BuildControl__control66())
        __parser.AddParsedSubObject(Me.__BuildControlRadAjaxPanel4())
        __parser.AddParsedSubObject(Me.__BuildControl__control69())
        __parser.AddParsedSubObject(Me.__BuildControlMobileAccessDiv())
        __parser.AddParsedSubObject(Me.__BuildControl__control76())
        __parser.AddParsedSubObject(Me.__BuildControlImage5())
        __parser.AddParsedSubObject(Me.__BuildControl__control77())
        __parser.AddParsedSubObject(Me.__BuildControlAccessNotes())
        __parser.AddParsedSubObject(Me.__BuildControl__control78())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15174, 11315, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control79() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & vbTab & vbTab & "    <!-- End of AccessPermissionsPage -->" & vbCrLf & "                                    " & vbCrLf & vbTab & vbTab & "    <!-- Start of TimeBasedAccessPage -->" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26489, 146, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control80() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & vbTab & vbTab & "            " & vbCrLf & "                    <div style=""padding: 10px; padding-top: 25px;"">" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26696, 111, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadCodeBlock3() As Global.Telerik.Web.UI.RadCodeBlock
        Dim __ctrl As New Global.Telerik.Web.UI.RadCodeBlock()
        Me.RadCodeBlock3 = __ctrl
        __ctrl.ID = "RadCodeBlock3"
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderRadCodeBlock3))
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26807, 691, False})
        Return __ctrl
    End Function

    Private Sub __RenderRadCodeBlock3(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/passwords/shared/addpermissions.aspx", 26863, 26, True})
        __w.Write(vbCrLf & "                        ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/passwords/shared/addpermissions.aspx", 26889, 61, False})
        If Request.QueryString("NavFrom") = "PasswordLists" Then
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/passwords/shared/addpermissions.aspx", 26950, 238, True})
            __w.Write(vbCrLf & "                            <!-- Adding permissions for a Password List -->" & vbCrLf & vbTab & vbTab & "                    To apply time based access to the selected Password List, please use the appropriate options below.<br /><br />" & vbCrLf & "                        ")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/passwords/shared/addpermissions.aspx", 27188, 9, False})
        Else
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/passwords/shared/addpermissions.aspx", 27197, 246, True})
            __w.Write(vbCrLf & "                            <!-- Adding permissions for an individual Password -->" & vbCrLf & "                            To apply time based access to the selected Password, please use the appropriate options below.<br /><br />" & vbCrLf & "                        ")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/passwords/shared/addpermissions.aspx", 27443, 12, False})
        End If
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control81() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & vbTab & vbTab & "                 <fieldset style=""width: 620px;"">" & vbCrLf & "                            <legend>Access Expires : ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 27498, 108, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlImage1() As WebControls.Image
        Dim __ctrl As New WebControls.Image()
        Me.Image1 = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Image1"
        __ctrl.ImageUrl = "~/images/comment.png"
        __ctrl.ToolTip = "You can specify time based access for the<br />selected Users, or Security Groups, by chosing <br />on of the options below."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 27606, 207, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control82() As LiteralControl
        Dim __ctrl As New LiteralControl("</legend>" & vbCrLf & vbCrLf & "                            <table cellpadding=""0"" cellspacing=""0"">" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td>" & vbCrLf & "                                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 27813, 190, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control84() As WebControls.ListItem
        Dim __ctrl As New WebControls.ListItem()
        __ctrl.Selected = True
        __ctrl.Value = "Expires_Never"
        __ctrl.Text = "Never"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control85() As WebControls.ListItem
        Dim __ctrl As New WebControls.ListItem()
        __ctrl.Value = "Expires_In"
        __ctrl.Text = "In:"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control86() As WebControls.ListItem
        Dim __ctrl As New WebControls.ListItem()
        __ctrl.Value = "Expires_At"
        __ctrl.Text = "At:"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control83(ByVal __ctrl As WebControls.ListItemCollection)
        Dim neverItem As WebControls.ListItem = Me.__BuildControl__control84()
        __ctrl.Add(neverItem)
        Dim inItem As WebControls.ListItem = Me.__BuildControl__control85()
        __ctrl.Add(inItem)
        Dim atItem As WebControls.ListItem = Me.__BuildControl__control86()
        __ctrl.Add(atItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTimeBasedRadioList() As WebControls.RadioButtonList
        Dim __ctrl As New WebControls.RadioButtonList()
        Me.TimeBasedRadioList = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "TimeBasedRadioList"
        __ctrl.RepeatDirection = WebControls.RepeatDirection.Vertical
        __ctrl.AutoPostBack = True
        __ctrl.CellSpacing = 10
        Me.__BuildControl__control83(__ctrl.Items)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 28003, 484, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control87() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""padding-top: 35px;"">" & vbCrLf & "                                    <table cellpadding=""0"" cellspacing=""0"">" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td>Days:</td>" & vbCrLf & "                                        <td style=""padding-left: 5px; padding-right: 5px;"">")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 28487, 372, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTBA_Expires_In_Days() As WebControls.TextBox
        Dim __ctrl As New WebControls.TextBox()
        Me.TBA_Expires_In_Days = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "TBA_Expires_In_Days"
        __ctrl.Width = New WebControls.Unit(20.0R, WebControls.UnitType.Pixel)
        __ctrl.MaxLength = 50
        __ctrl.Text = "0"
        __ctrl.Enabled = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 28859, 120, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control88() As LiteralControl
        Dim __ctrl As New LiteralControl("</td>" & vbCrLf & "                                        <td>Hours:</td>" & vbCrLf & "                                        <td style=""padding-left: 5px; padding-right: 5px;"">")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 28979, 155, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTBA_Expires_In_Hours() As WebControls.TextBox
        Dim __ctrl As New WebControls.TextBox()
        Me.TBA_Expires_In_Hours = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "TBA_Expires_In_Hours"
        __ctrl.Width = New WebControls.Unit(20.0R, WebControls.UnitType.Pixel)
        __ctrl.MaxLength = 50
        __ctrl.Text = "0"
        __ctrl.Enabled = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 29134, 121, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control89() As LiteralControl
        Dim __ctrl As New LiteralControl("</td>" & vbCrLf & "                                        <td>Minutes:</td>" & vbCrLf & "                                        <td style=""padding-left: 5px; padding-right: 5px;"">")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 29255, 157, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTBA_Expires_In_Minutes() As WebControls.TextBox
        Dim __ctrl As New WebControls.TextBox()
        Me.TBA_Expires_In_Minutes = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "TBA_Expires_In_Minutes"
        __ctrl.Width = New WebControls.Unit(20.0R, WebControls.UnitType.Pixel)
        __ctrl.MaxLength = 50
        __ctrl.Text = "0"
        __ctrl.Enabled = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 29412, 123, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control90() As LiteralControl
        Dim __ctrl As New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    </table>" & vbCrLf & "                                   <div style=""padding-top: 10px;""></div>" & vbCrLf & "                                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 29535, 207, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabel8() As WebControls.Label
        Dim __ctrl As New WebControls.Label()
        Me.Label8 = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Label8"
        __ctrl.Text = "Date:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 29742, 63, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control91() As LiteralControl
        Dim __ctrl As New LiteralControl("&nbsp;")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 29805, 6, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control92(ByVal __ctrl As Global.Telerik.Web.UI.RadDateInput)
        __ctrl.ID = "DateEndPeriod"
    End Sub
End Class
End Namespace
