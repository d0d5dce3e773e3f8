Option Strict On
Option Explicit On

Imports System.Web.UI
Imports Telerik.Web.UI

Namespace ASP
Partial Public Class passwords_shared_addpermissions_aspx
    Inherits Global.passwords_Shared_addpermissions

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlGrantViewButton() As RadButton
        Dim ctrl As RadButton = New RadButton()
        Me.GrantViewButton = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "GrantViewButton"
        ctrl.Width = New System.Web.UI.WebControls.Unit(24, System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Height = New System.Web.UI.WebControls.Unit(24, System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Skin = "Metro"
        ctrl.Text = ">>"
        ctrl.CausesValidation = False
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-bottom: 5px; padding-left: 2px;")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 19999, 193, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control55() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl("<br />" & vbCrLf & "                                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 20192, 52, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRevokeViewButton() As RadButton
        Dim ctrl As RadButton = New RadButton()
        Me.RevokeViewButton = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RevokeViewButton"
        ctrl.Width = New System.Web.UI.WebControls.Unit(24, System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Height = New System.Web.UI.WebControls.Unit(24, System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Skin = "Metro"
        ctrl.Text = "<<"
        ctrl.CausesValidation = False
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-bottom: 5px; padding-left: 2px;")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 20244, 194, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control56() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
            "                                         </div>" & vbCrLf &
            "                                    </td>" & vbCrLf &
            "                                    <td>&nbsp;</td>" & vbCrLf &
            "                                    <td style=""width: 125px; vertical-align: top;"">" & vbCrLf &
            "                                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 20438, 272, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control57() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(" " & vbCrLf & "                                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 20780, 47, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlViewPasswordsAccessListBox() As RadListBox
        Dim ctrl As RadListBox = New RadListBox()
        Me.ViewPasswordsAccessListBox = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ViewPasswordsAccessListBox"
        ctrl.Height = New System.Web.UI.WebControls.Unit(95, System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Width = New System.Web.UI.WebControls.Unit(220, System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Skin = "Metro"
        ctrl.SelectionMode = ListBoxSelectionMode.Multiple
        ctrl.AutoPostBack = True
        ctrl.Sort = RadListBoxSort.Ascending
        ctrl.CausesValidation = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 20827, 216, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control58() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 21043, 42, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadAjaxPanel2() As RadAjaxPanel
        Dim ctrl As RadAjaxPanel = New RadAjaxPanel()
        Me.RadAjaxPanel2 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RadAjaxPanel2"
        ctrl.Width = New System.Web.UI.WebControls.Unit(220, System.Web.UI.WebControls.UnitType.Pixel)
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControl__control57())
        parser.AddParsedSubObject(Me.__BuildControlViewPasswordsAccessListBox())
        parser.AddParsedSubObject(Me.__BuildControl__control58())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 20710, 398, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control59() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(" " & vbCrLf &
            "                                    </td>" & vbCrLf &
            vbTab & "                                </tr>" & vbCrLf &
            vbTab & "                                <tr><td>&nbsp;</td><td>&nbsp;</td><td>&nbsp;</td></tr>" & vbCrLf &
            vbTab & "                                <tr>" & vbCrLf &
            "                                        <td style=""height: 15px; width: 25px; vertical-align: top;""></td>" & vbCrLf &
            "                                        <td></td>" & vbCrLf &
            "                                        <td style=""height: 15px; width: 150px; vertical-align: top;""><b>Modify Permissions</b></td>" & vbCrLf &
            vbTab & "                                </tr>" & vbCrLf &
            vbTab & "                                <tr>" & vbCrLf &
            "                                    <td class=""style1"">" & vbCrLf &
            "                                        <div style=""text-align: center;"" >" & vbCrLf &
            "                                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 21108, 761, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlGrantModifyButton() As RadButton
        Dim ctrl As RadButton = New RadButton()
        Me.GrantModifyButton = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "GrantModifyButton"
        ctrl.Width = New System.Web.UI.WebControls.Unit(24, System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Height = New System.Web.UI.WebControls.Unit(24, System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Skin = "Metro"
        ctrl.Text = ">>"
        ctrl.CausesValidation = False
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-bottom: 5px; padding-left: 2px;")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 21869, 195, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control60() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl("<br />" & vbCrLf & "                                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 22064, 52, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRevokeModifyButton() As RadButton
        Dim ctrl As RadButton = New RadButton()
        Me.RevokeModifyButton = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RevokeModifyButton"
        ctrl.Width = New System.Web.UI.WebControls.Unit(24, System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Height = New System.Web.UI.WebControls.Unit(24, System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Skin = "Metro"
        ctrl.Text = "<<"
        ctrl.CausesValidation = False
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-bottom: 5px; padding-left: 2px;")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 22116, 196, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control61() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
            "                                            </div>" & vbCrLf &
            "                                        </td>" & vbCrLf &
            "                                    <td>" & vbCrLf &
            "                                        &nbsp;</td>" & vbCrLf &
            "                                        <td>" & vbCrLf &
            "                                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 22312, 282, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control62() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(" " & vbCrLf & "                                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 22664, 47, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlModifyPasswordsAccessListBox() As RadListBox
        Dim ctrl As RadListBox = New RadListBox()
        Me.ModifyPasswordsAccessListBox = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ModifyPasswordsAccessListBox"
        ctrl.Height = New System.Web.UI.WebControls.Unit(95, System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Width = New System.Web.UI.WebControls.Unit(220, System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Skin = "Metro"
        ctrl.SelectionMode = ListBoxSelectionMode.Multiple
        ctrl.CausesValidation = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 22711, 181, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control63() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 22892, 42, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadAjaxPanel3() As RadAjaxPanel
        Dim ctrl As RadAjaxPanel = New RadAjaxPanel()
        Me.RadAjaxPanel3 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RadAjaxPanel3"
        ctrl.Width = New System.Web.UI.WebControls.Unit(220, System.Web.UI.WebControls.UnitType.Pixel)
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControl__control62())
        parser.AddParsedSubObject(Me.__BuildControlModifyPasswordsAccessListBox())
        parser.AddParsedSubObject(Me.__BuildControl__control63())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 22594, 363, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control64() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(" " & vbCrLf &
            "                                        </td>" & vbCrLf &
            vbTab & "                                </tr><tr><td>&nbsp;</td><td>&nbsp;</td><td>&nbsp;</td></tr>" & vbCrLf &
            vbTab & "                                    <tr>" & vbCrLf &
            "                                        <td style=""height: 15px; width: 25px; vertical-align: top;""></td>" & vbCrLf &
            "                                        <td></td>" & vbCrLf &
            "                                        <td style=""height: 15px; width: 225px; vertical-align: top;""><b>Administrator Permissions</b></td>" & vbCrLf &
            vbTab & "                                </tr>" & vbCrLf &
            vbTab & "                                <tr>" & vbCrLf &
            "                                    <td class=""style1"">" & vbCrLf &
            "                                        <div style=""text-align: center;"" >" & vbCrLf &
            "                                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 22957, 741, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlGrantListAdminButton() As RadButton
        Dim ctrl As RadButton = New RadButton()
        Me.GrantListAdminButton = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "GrantListAdminButton"
        ctrl.Width = New System.Web.UI.WebControls.Unit(24, System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Height = New System.Web.UI.WebControls.Unit(24, System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Skin = "Metro"
        ctrl.Text = ">>"
        ctrl.CausesValidation = False
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-bottom: 5px; padding-left: 2px;")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 23698, 198, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control65() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl("<br />" & vbCrLf & "                                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 23896, 52, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRevokeListAdminButton() As RadButton
        Dim ctrl As RadButton = New RadButton()
        Me.RevokeListAdminButton = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RevokeListAdminButton"
        ctrl.Width = New System.Web.UI.WebControls.Unit(24, System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Height = New System.Web.UI.WebControls.Unit(24, System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Skin = "Metro"
        ctrl.Text = "<<"
        ctrl.CausesValidation = False
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-bottom: 5px; padding-left: 2px;")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 23948, 199, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control66() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
            "                                            </div>" & vbCrLf &
            "                                        </td>" & vbCrLf &
            "                                    <td>" & vbCrLf &
            "                                        &nbsp;</td>" & vbCrLf &
            "                                        <td>" & vbCrLf &
            "                                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 24147, 282, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control67() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(" " & vbCrLf & "                                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 24499, 47, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlListAdminAccessListBox() As RadListBox
        Dim ctrl As RadListBox = New RadListBox()
        Me.ListAdminAccessListBox = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ListAdminAccessListBox"
        ctrl.Height = New System.Web.UI.WebControls.Unit(95, System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Width = New System.Web.UI.WebControls.Unit(220, System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Skin = "Metro"
        ctrl.SelectionMode = ListBoxSelectionMode.Multiple
        ctrl.CausesValidation = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 24546, 175, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control68() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 24721, 42, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadAjaxPanel4() As RadAjaxPanel
        Dim ctrl As RadAjaxPanel = New RadAjaxPanel()
        Me.RadAjaxPanel4 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RadAjaxPanel4"
        ctrl.Width = New System.Web.UI.WebControls.Unit(220, System.Web.UI.WebControls.UnitType.Pixel)
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControl__control67())
        parser.AddParsedSubObject(Me.__BuildControlListAdminAccessListBox())
        parser.AddParsedSubObject(Me.__BuildControl__control68())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 24429, 357, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control69() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(" " & vbCrLf &
            "                                        </td>" & vbCrLf &
            vbTab & "                                </tr>" & vbCrLf &
            "                                </table>" & vbCrLf &
            "                                </td>" & vbCrLf &
            "                                <td style=""width: 10px; vertical-align: top;""></td>" & vbCrLf &
            "                                <td style=""width: 280px; vertical-align: top;"">" & vbCrLf &
            "                                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 24786, 373, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control70() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                    <b>Mobile Access</b>")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 25200, 58, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlImage7() As System.Web.UI.WebControls.Image
        Dim ctrl As System.Web.UI.WebControls.Image = New System.Web.UI.WebControls.Image()
        Me.Image7 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Image7"
        ctrl.ImageUrl = "~/images/spacer.gif"
        ctrl.ImageAlign = System.Web.UI.WebControls.ImageAlign.TextTop
        ctrl.Width = New System.Web.UI.WebControls.Unit(0, System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Height = New System.Web.UI.WebControls.Unit(16, System.Web.UI.WebControls.UnitType.Pixel)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 25258, 118, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control71() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl("<br />" & vbCrLf &
            "                                    Enabled Mobile Access for these permissions:" & vbCrLf &
            "                                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 25376, 126, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control73() As System.Web.UI.WebControls.ListItem
        Dim item As System.Web.UI.WebControls.ListItem = New System.Web.UI.WebControls.ListItem()
        item.Value = "True"
        item.Text = "Yes"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control74() As System.Web.UI.WebControls.ListItem
        Dim item As System.Web.UI.WebControls.ListItem = New System.Web.UI.WebControls.ListItem()
        item.Value = "False"
        item.Text = "No"
        Return item
    End Function
End Class
End Namespace
