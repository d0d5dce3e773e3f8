Option Strict On
Option Explicit On

Imports Telerik.Web.UI

Namespace ASP
Partial Public Class passwords_shared_addpermissions_aspx
    Inherits Global.passwords_Shared_addpermissions

    <DebuggerNonUserCode()>
    Private Function __BuildControlHandshakeApprovalPage() As Global.Telerik.Web.UI.RadPageView
        Dim pageView As New Global.Telerik.Web.UI.RadPageView()
        HandshakeApprovalPage = pageView
        pageView.ApplyStyleSheetSkin(Me)
        pageView.ID = "HandshakeApprovalPage"
        Dim firstLiteral As Global.System.Web.UI.LiteralControl = __BuildControl__control109()
        Dim parser As Global.System.Web.UI.IParserAccessor = pageView
        parser.AddParsedSubObject(firstLiteral)
        parser.AddParsedSubObject(__BuildControlImage4())
        parser.AddParsedSubObject(__BuildControl__control110())
        parser.AddParsedSubObject(__BuildControlApprover1Div())
        parser.AddParsedSubObject(__BuildControl__control114())
        parser.AddParsedSubObject(__BuildControlRadAjaxPanel6())
        parser.AddParsedSubObject(__BuildControl__control117())
        parser.AddParsedSubObject(__BuildControlVertSpacingImage2())
        parser.AddParsedSubObject(__BuildControl__control118())
        parser.AddParsedSubObject(__BuildControlApprover2Div())
        parser.AddParsedSubObject(__BuildControl__control122())
        parser.AddParsedSubObject(__BuildControlRadAjaxPanel5())
        parser.AddParsedSubObject(__BuildControl__control125())
        parser.AddParsedSubObject(__BuildControlCountdownHelp())
        parser.AddParsedSubObject(__BuildControl__control126())
        parser.AddParsedSubObject(__BuildControlCountdownTimerRadioList())
        parser.AddParsedSubObject(__BuildControl__control130())
        parser.AddParsedSubObject(__BuildControlHA_Counter_Expires_In_Minutes())
        parser.AddParsedSubObject(__BuildControl__control131())
        parser.AddParsedSubObject(__BuildControlHA_Counter_Expires_In_Seconds())
        parser.AddParsedSubObject(__BuildControl__control132())
        Me.__PageInspector_SetTraceData(New Object() {pageView, Nothing, 33209, 9638, False})
        Return pageView
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control133() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "            <!-- End of HandshakeApprovalPage -->" & vbCrLf & "                       " & vbCrLf & vbTab & vbTab & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 42847, 84, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadMultiPage1() As Global.Telerik.Web.UI.RadMultiPage
        Dim multiPage As New Global.Telerik.Web.UI.RadMultiPage()
        RadMultiPage1 = multiPage
        multiPage.ApplyStyleSheetSkin(Me)
        multiPage.ID = "RadMultiPage1"
        multiPage.SelectedIndex = 0
        multiPage.CssClass = "multiPage"
        Dim firstLiteral As Global.System.Web.UI.LiteralControl = __BuildControl__control41()
        Dim parser As Global.System.Web.UI.IParserAccessor = multiPage
        parser.AddParsedSubObject(firstLiteral)
        parser.AddParsedSubObject(__BuildControlAccessPermissionsPage())
        parser.AddParsedSubObject(__BuildControl__control79())
        parser.AddParsedSubObject(__BuildControlTimeBasedAccessPage())
        parser.AddParsedSubObject(__BuildControl__control108())
        parser.AddParsedSubObject(__BuildControlHandshakeApprovalPage())
        parser.AddParsedSubObject(__BuildControl__control133())
        Me.__PageInspector_SetTraceData(New Object() {multiPage, Nothing, 15012, 27942, False})
        Return multiPage
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control134() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "</table>" & vbCrLf & "    " & vbCrLf & "    <table style=""width: 800px; margin-top: 8px;"">" & vbCrLf & "        <tr><td><div style=""text-align: left"">")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 42954, 150, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlStatusLabel() As Global.System.Web.UI.WebControls.Label
        Dim label As New Global.System.Web.UI.WebControls.Label()
        StatusLabel = label
        label.ApplyStyleSheetSkin(Me)
        label.ID = "StatusLabel"
        label.Text = "Status: "
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 43104, 71, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control135() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl("</div></td>" & vbCrLf & "        <td>" & vbCrLf & "        <div style=""text-align: right"">" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 43175, 80, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control136() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 43297, 18, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control137() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl("Save")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 43428, 4, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlSaveButton() As Global.System.Web.UI.WebControls.LinkButton
        Dim button As New Global.System.Web.UI.WebControls.LinkButton()
        SaveButton = button
        button.ApplyStyleSheetSkin(Me)
        button.ID = "SaveButton"
        button.CssClass = "stLink2"
        button.OnClientClick = "return clientSideValidation();"
        Dim caption As Global.System.Web.UI.LiteralControl = __BuildControl__control137()
        Dim parser As Global.System.Web.UI.IParserAccessor = button
        parser.AddParsedSubObject(caption)
        Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 43315, 134, False})
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control138() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(" <!-- Enabling/Disabling Validator_HA_SearchResultsListBox2 in code-behind wasn't working, so had to move it to client-side -->" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 43449, 145, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control139() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl("Cancel")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 43687, 6, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCancelButton() As Global.System.Web.UI.WebControls.LinkButton
        Dim button As New Global.System.Web.UI.WebControls.LinkButton()
        CancelButton = button
        button.ApplyStyleSheetSkin(Me)
        button.ID = "CancelButton"
        button.CssClass = "stLink2"
        button.CausesValidation = False
        Dim caption As Global.System.Web.UI.LiteralControl = __BuildControl__control139()
        Dim parser As Global.System.Web.UI.IParserAccessor = button
        parser.AddParsedSubObject(caption)
        Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 43594, 116, False})
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control140() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 43710, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlNormalProcessing() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim div As New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
        NormalProcessing = div
        div.ID = "NormalProcessing"
        Dim firstLiteral As Global.System.Web.UI.LiteralControl = __BuildControl__control136()
        Dim parser As Global.System.Web.UI.IParserAccessor = div
        parser.AddParsedSubObject(firstLiteral)
        parser.AddParsedSubObject(__BuildControlSaveButton())
        parser.AddParsedSubObject(__BuildControl__control138())
        parser.AddParsedSubObject(__BuildControlCancelButton())
        parser.AddParsedSubObject(__BuildControl__control140())
        Me.__PageInspector_SetTraceData(New Object() {div, Nothing, 43255, 475, False})
        Return div
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control141() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 43730, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control142() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 43809, 18, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control143() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl("Approve Request")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 43941, 15, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlSaveButton2() As Global.System.Web.UI.WebControls.LinkButton
        Dim button As New Global.System.Web.UI.WebControls.LinkButton()
        SaveButton2 = button
        button.ApplyStyleSheetSkin(Me)
        button.ID = "SaveButton2"
        button.CssClass = "stLink2"
        button.OnClientClick = "return clientSideValidation();"
        Dim caption As Global.System.Web.UI.LiteralControl = __BuildControl__control143()
        Dim parser As Global.System.Web.UI.IParserAccessor = button
        parser.AddParsedSubObject(caption)
        Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 43827, 146, False})
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control144() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(" <!-- Enabling/Disabling Validator_HA_SearchResultsListBox2 in code-behind wasn't working, so had to move it to client-side -->" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 43973, 145, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control145() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl("Deny Request")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 44216, 12, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDenyRequestButton() As Global.System.Web.UI.WebControls.LinkButton
        Dim button As New Global.System.Web.UI.WebControls.LinkButton()
        DenyRequestButton = button
        button.ApplyStyleSheetSkin(Me)
        button.ID = "DenyRequestButton"
        button.CssClass = "stLink2"
        button.CausesValidation = False
        Dim caption As Global.System.Web.UI.LiteralControl = __BuildControl__control145()
        Dim parser As Global.System.Web.UI.IParserAccessor = button
        parser.AddParsedSubObject(caption)
        Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 44118, 127, False})
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control146() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 44245, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlAccessRequestProcessing() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim div As New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
        AccessRequestProcessing = div
        div.ID = "AccessRequestProcessing"
        div.Visible = False
        Dim firstLiteral As Global.System.Web.UI.LiteralControl = __BuildControl__control142()
        Dim parser As Global.System.Web.UI.IParserAccessor = div
        parser.AddParsedSubObject(firstLiteral)
        parser.AddParsedSubObject(__BuildControlSaveButton2())
        parser.AddParsedSubObject(__BuildControl__control144())
        parser.AddParsedSubObject(__BuildControlDenyRequestButton())
        parser.AddParsedSubObject(__BuildControl__control146())
        Me.__PageInspector_SetTraceData(New Object() {div, Nothing, 43744, 521, False})
        Return div
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control147() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 44265, 72, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlloadingImage1() As Global.System.Web.UI.WebControls.Image
        Dim image As New Global.System.Web.UI.WebControls.Image()
        loadingImage1 = image
        image.ApplyStyleSheetSkin(Me)
        image.ID = "loadingImage1"
        image.ImageUrl = "~/images/loading.gif"
        image.CssClass = "loadingImage"
        Me.__PageInspector_SetTraceData(New Object() {image, Nothing, 44436, 103, False})
        Return image
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadAjaxLoadingPanel1() As Global.Telerik.Web.UI.RadAjaxLoadingPanel
        Dim loadingPanel As New Global.Telerik.Web.UI.RadAjaxLoadingPanel()
        RadAjaxLoadingPanel1 = loadingPanel
        loadingPanel.ApplyStyleSheetSkin(Me)
        loadingPanel.ID = "RadAjaxLoadingPanel1"
        loadingPanel.Width = New Global.System.Web.UI.WebControls.Unit(220.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        loadingPanel.Height = New Global.System.Web.UI.WebControls.Unit(300.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Dim image As Global.System.Web.UI.WebControls.Image = __BuildControlloadingImage1()
        Dim parser As Global.System.Web.UI.IParserAccessor = loadingPanel
        parser.AddParsedSubObject(image)
        Me.__PageInspector_SetTraceData(New Object() {loadingPanel, Nothing, 44337, 232, False})
        Return loadingPanel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control148() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 44569, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlloadingImage2() As Global.System.Web.UI.WebControls.Image
        Dim image As New Global.System.Web.UI.WebControls.Image()
        loadingImage2 = image
        image.ApplyStyleSheetSkin(Me)
        image.ID = "loadingImage2"
        image.ImageUrl = "~/images/loading.gif"
        image.CssClass = "loadingImage"
        Me.__PageInspector_SetTraceData(New Object() {image, Nothing, 44678, 103, False})
        Return image
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadAjaxLoadingPanel2() As Global.Telerik.Web.UI.RadAjaxLoadingPanel
        Dim loadingPanel As New Global.Telerik.Web.UI.RadAjaxLoadingPanel()
        RadAjaxLoadingPanel2 = loadingPanel
        loadingPanel.ApplyStyleSheetSkin(Me)
        loadingPanel.ID = "RadAjaxLoadingPanel2"
        loadingPanel.Width = New Global.System.Web.UI.WebControls.Unit(220.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        loadingPanel.Height = New Global.System.Web.UI.WebControls.Unit(300.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Dim image As Global.System.Web.UI.WebControls.Image = __BuildControlloadingImage2()
        Dim parser As Global.System.Web.UI.IParserAccessor = loadingPanel
        parser.AddParsedSubObject(image)
        Me.__PageInspector_SetTraceData(New Object() {loadingPanel, Nothing, 44579, 232, False})
        Return loadingPanel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control149() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(" " & vbCrLf & vbCrLf & "       </div>" & vbCrLf & "            </div>" & vbCrLf & "      ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 44811, 46, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlMainPanel() As Global.Telerik.Web.UI.RadAjaxPanel
        Dim panel As New Global.Telerik.Web.UI.RadAjaxPanel()
        MainPanel = panel
        panel.ApplyStyleSheetSkin(Me)
        panel.ID = "MainPanel"
        panel.Width = New Global.System.Web.UI.WebControls.Unit(100.0R, Global.System.Web.UI.WebControls.UnitType.Percentage)
        panel.Height = New Global.System.Web.UI.WebControls.Unit(100.0R, Global.System.Web.UI.WebControls.UnitType.Percentage)
        panel.CssClass = "mainPanel"
        Dim firstLiteral As Global.System.Web.UI.LiteralControl = __BuildControl__control33()
        Dim parser As Global.System.Web.UI.IParserAccessor = panel
        parser.AddParsedSubObject(firstLiteral)
        parser.AddParsedSubObject(__BuildControlImage2())
        parser.AddParsedSubObject(__BuildControl__control34())
        parser.AddParsedSubObject(__BuildControlDescriptionLabel())
        parser.AddParsedSubObject(__BuildControl__control35())
        parser.AddParsedSubObject(__BuildControlRadTabStrip1())
        parser.AddParsedSubObject(__BuildControl__control40())
        parser.AddParsedSubObject(__BuildControlRadMultiPage1())
        parser.AddParsedSubObject(__BuildControl__control134())
        parser.AddParsedSubObject(__BuildControlStatusLabel())
        parser.AddParsedSubObject(__BuildControl__control135())
        parser.AddParsedSubObject(__BuildControlNormalProcessing())
        parser.AddParsedSubObject(__BuildControl__control141())
        parser.AddParsedSubObject(__BuildControlAccessRequestProcessing())
        parser.AddParsedSubObject(__BuildControl__control147())
        parser.AddParsedSubObject(__BuildControlRadAjaxLoadingPanel1())
        parser.AddParsedSubObject(__BuildControl__control148())
        parser.AddParsedSubObject(__BuildControlRadAjaxLoadingPanel2())
        parser.AddParsedSubObject(__BuildControl__control149())
        Me.__PageInspector_SetTraceData(New Object() {panel, Nothing, 13617, 31263, False})
        Return panel
    End Function
End Class
End Namespace
