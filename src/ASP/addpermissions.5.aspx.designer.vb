Option Strict On
Option Explicit On


Namespace ASP
Partial Public Class passwords_shared_addpermissions_aspx
    Inherits Global.passwords_Shared_addpermissions

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlSearchButton1() As Global.System.Web.UI.WebControls.ImageButton
        Dim result As Global.System.Web.UI.WebControls.ImageButton
        Dim ctrl As New Global.System.Web.UI.WebControls.ImageButton()
        Me.SearchButton1 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "SearchButton1"
        ctrl.ImageUrl = "/images/search.gif"
        ctrl.CausesValidation = False
        ctrl.OnClientClick = "showLoadingPanel(this);"
        ctrl.ImageAlign = Global.System.Web.UI.WebControls.ImageAlign.AbsMiddle
        Dim pageInstance As passwords_shared_addpermissions_aspx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 34830
        traceData(3) = 171
        traceData(4) = False
        pageInstance.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control113() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                <br />" & vbCrLf & "                                                ")
        Dim pageInstance As passwords_shared_addpermissions_aspx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 35001
        traceData(3) = 106
        traceData(4) = True
        pageInstance.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlApprover1Div() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim result As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.Approver1Div = ctrl
        ctrl.ID = "Approver1Div"
        Dim literal1 As Global.System.Web.UI.LiteralControl = __BuildControl__control111()
        Dim searchBox As Global.System.Web.UI.WebControls.TextBox
        Dim literal2 As Global.System.Web.UI.LiteralControl
        Dim searchButton As Global.System.Web.UI.WebControls.ImageButton
        Dim literal3 As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(literal1)
        searchBox = __BuildControlSearchTextBox1()
        parser.AddParsedSubObject(searchBox)
        literal2 = __BuildControl__control112()
        parser.AddParsedSubObject(literal2)
        searchButton = __BuildControlSearchButton1()
        parser.AddParsedSubObject(searchButton)
        literal3 = __BuildControl__control113()
        parser.AddParsedSubObject(literal3)
        Dim pageInstance As passwords_shared_addpermissions_aspx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 34487
        traceData(3) = 626
        traceData(4) = False
        pageInstance.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control114() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                ")
        Dim pageInstance As passwords_shared_addpermissions_aspx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 35113
        traceData(3) = 50
        traceData(4) = True
        pageInstance.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control115() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                    ")
        Dim pageInstance As passwords_shared_addpermissions_aspx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 35259
        traceData(3) = 54
        traceData(4) = True
        pageInstance.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlSearchResultsListBox1() As Global.Telerik.Web.UI.RadListBox
        Dim result As Global.Telerik.Web.UI.RadListBox
        Dim ctrl As New Global.Telerik.Web.UI.RadListBox()
        Me.SearchResultsListBox1 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "SearchResultsListBox1"
        Dim heightTarget As Global.Telerik.Web.UI.RadListBox = ctrl
        Dim unitValue As New Global.System.Web.UI.WebControls.Unit(310.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        heightTarget.Height = unitValue
        Dim widthTarget As Global.Telerik.Web.UI.RadListBox = ctrl
        unitValue = New Global.System.Web.UI.WebControls.Unit(210.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        widthTarget.Width = unitValue
        ctrl.Skin = "Metro"
        ctrl.SelectionMode = Global.Telerik.Web.UI.ListBoxSelectionMode.Single
        ctrl.Sort = Global.Telerik.Web.UI.RadListBoxSort.Ascending
        ctrl.AutoPostBack = False
        Dim pageInstance As passwords_shared_addpermissions_aspx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 35313
        traceData(3) = 186
        traceData(4) = False
        pageInstance.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control116() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                ")
        Dim pageInstance As passwords_shared_addpermissions_aspx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 35499
        traceData(3) = 50
        traceData(4) = True
        pageInstance.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRadAjaxPanel6() As Global.Telerik.Web.UI.RadAjaxPanel
        Dim result As Global.Telerik.Web.UI.RadAjaxPanel
        Dim ctrl As New Global.Telerik.Web.UI.RadAjaxPanel()
        Me.RadAjaxPanel6 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RadAjaxPanel6"
        Dim widthTarget As Global.Telerik.Web.UI.RadAjaxPanel = ctrl
        Dim literal1 As Global.System.Web.UI.LiteralControl
        Dim listBox As Global.Telerik.Web.UI.RadListBox
        Dim literal2 As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor
        Dim unitValue As New Global.System.Web.UI.WebControls.Unit(210.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        widthTarget.Width = unitValue
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("Style", "padding-top: 5px;")
        literal1 = __BuildControl__control115()
        parser = ctrl
        parser.AddParsedSubObject(literal1)
        listBox = __BuildControlSearchResultsListBox1()
        parser.AddParsedSubObject(listBox)
        literal2 = __BuildControl__control116()
        parser.AddParsedSubObject(literal2)
        Dim pageInstance As passwords_shared_addpermissions_aspx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 35163
        traceData(3) = 409
        traceData(4) = False
        pageInstance.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control117() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf &
            "                                            </td>" & vbCrLf &
            "                                            <td style=""width: 20px;"">" & vbCrLf &
            "                                                &nbsp;" & vbCrLf &
            "                                            </td>" & vbCrLf &
            "                                            <td style=""width: 220px; vertical-align: top;"">" & vbCrLf &
            "                                                <b>Secondary Approver</b>")
        Dim pageInstance As passwords_shared_addpermissions_aspx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 35572
        traceData(3) = 397
        traceData(4) = True
        pageInstance.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlVertSpacingImage2() As Global.System.Web.UI.WebControls.Image
        Dim result As Global.System.Web.UI.WebControls.Image
        Dim ctrl As New Global.System.Web.UI.WebControls.Image()
        Me.VertSpacingImage2 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "VertSpacingImage2"
        ctrl.ImageUrl = "~/images/spacer.gif"
        ctrl.ImageAlign = Global.System.Web.UI.WebControls.ImageAlign.TextTop
        Dim widthTarget As Global.System.Web.UI.WebControls.Image = ctrl
        Dim unitValue As New Global.System.Web.UI.WebControls.Unit(0.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        widthTarget.Width = unitValue
        Dim heightTarget As Global.System.Web.UI.WebControls.Image = ctrl
        unitValue = New Global.System.Web.UI.WebControls.Unit(16.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        heightTarget.Height = unitValue
        Dim pageInstance As passwords_shared_addpermissions_aspx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 35969
        traceData(3) = 129
        traceData(4) = False
        pageInstance.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control118() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                <br />" & vbCrLf & "                                                ")
        Dim pageInstance As passwords_shared_addpermissions_aspx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 36098
        traceData(3) = 106
        traceData(4) = True
        pageInstance.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control119() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                ")
        Dim pageInstance As passwords_shared_addpermissions_aspx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 36242
        traceData(3) = 50
        traceData(4) = True
        pageInstance.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlSearchTextBox2() As Global.System.Web.UI.WebControls.TextBox
        Dim result As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As New Global.System.Web.UI.WebControls.TextBox()
        Me.SearchTextBox2 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "SearchTextBox2"
        Dim widthTarget As Global.System.Web.UI.WebControls.TextBox = ctrl
        Dim unitValue As New Global.System.Web.UI.WebControls.Unit(180.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        widthTarget.Width = unitValue
        ctrl.MaxLength = 50
        ctrl.Text = "*"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeydown", "if (event.keyCode == 13) { document.getElementById('SearchButton2').click(); return false; }")
        Dim pageInstance As passwords_shared_addpermissions_aspx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 36292
        traceData(3) = 205
        traceData(4) = False
        pageInstance.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control120() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                ")
        Dim pageInstance As passwords_shared_addpermissions_aspx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 36497
        traceData(3) = 50
        traceData(4) = True
        pageInstance.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlSearchButton2() As Global.System.Web.UI.WebControls.ImageButton
        Dim result As Global.System.Web.UI.WebControls.ImageButton
        Dim ctrl As New Global.System.Web.UI.WebControls.ImageButton()
        Me.SearchButton2 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "SearchButton2"
        ctrl.ImageUrl = "/images/search.gif"
        ctrl.CausesValidation = False
        ctrl.OnClientClick = "showLoadingPanel(this);"
        ctrl.ImageAlign = Global.System.Web.UI.WebControls.ImageAlign.AbsMiddle
        Dim pageInstance As passwords_shared_addpermissions_aspx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 36547
        traceData(3) = 171
        traceData(4) = False
        pageInstance.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control121() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                <br />" & vbCrLf & "                                                ")
        Dim pageInstance As passwords_shared_addpermissions_aspx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 36718
        traceData(3) = 106
        traceData(4) = True
        pageInstance.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlApprover2Div() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim result As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.Approver2Div = ctrl
        ctrl.ID = "Approver2Div"
        Dim literal1 As Global.System.Web.UI.LiteralControl = __BuildControl__control119()
        Dim searchBox As Global.System.Web.UI.WebControls.TextBox
        Dim literal2 As Global.System.Web.UI.LiteralControl
        Dim searchButton As Global.System.Web.UI.WebControls.ImageButton
        Dim literal3 As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(literal1)
        searchBox = __BuildControlSearchTextBox2()
        parser.AddParsedSubObject(searchBox)
        literal2 = __BuildControl__control120()
        parser.AddParsedSubObject(literal2)
        searchButton = __BuildControlSearchButton2()
        parser.AddParsedSubObject(searchButton)
        literal3 = __BuildControl__control121()
        parser.AddParsedSubObject(literal3)
        Dim pageInstance As passwords_shared_addpermissions_aspx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 36204
        traceData(3) = 626
        traceData(4) = False
        pageInstance.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control122() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                ")
        Dim pageInstance As passwords_shared_addpermissions_aspx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 36830
        traceData(3) = 50
        traceData(4) = True
        pageInstance.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control123() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                    ")
        Dim pageInstance As passwords_shared_addpermissions_aspx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 36976
        traceData(3) = 54
        traceData(4) = True
        pageInstance.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlSearchResultsListBox2() As Global.Telerik.Web.UI.RadListBox
        Dim result As Global.Telerik.Web.UI.RadListBox
        Dim ctrl As New Global.Telerik.Web.UI.RadListBox()
        Me.SearchResultsListBox2 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "SearchResultsListBox2"
        Dim heightTarget As Global.Telerik.Web.UI.RadListBox = ctrl
        Dim unitValue As New Global.System.Web.UI.WebControls.Unit(310.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        heightTarget.Height = unitValue
        Dim widthTarget As Global.Telerik.Web.UI.RadListBox = ctrl
        unitValue = New Global.System.Web.UI.WebControls.Unit(210.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        widthTarget.Width = unitValue
        ctrl.Skin = "Metro"
        ctrl.SelectionMode = Global.Telerik.Web.UI.ListBoxSelectionMode.Single
        ctrl.Sort = Global.Telerik.Web.UI.RadListBoxSort.Ascending
        ctrl.AutoPostBack = False
        Dim pageInstance As passwords_shared_addpermissions_aspx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 37030
        traceData(3) = 186
        traceData(4) = False
        pageInstance.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control124() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                ")
        Dim pageInstance As passwords_shared_addpermissions_aspx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 37216
        traceData(3) = 50
        traceData(4) = True
        pageInstance.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRadAjaxPanel5() As Global.Telerik.Web.UI.RadAjaxPanel
        Dim result As Global.Telerik.Web.UI.RadAjaxPanel
        Dim ctrl As New Global.Telerik.Web.UI.RadAjaxPanel()
        Me.RadAjaxPanel5 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RadAjaxPanel5"
        Dim widthTarget As Global.Telerik.Web.UI.RadAjaxPanel = ctrl
        Dim literal1 As Global.System.Web.UI.LiteralControl
        Dim listBox As Global.Telerik.Web.UI.RadListBox
        Dim literal2 As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor
        Dim unitValue As New Global.System.Web.UI.WebControls.Unit(210.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        widthTarget.Width = unitValue
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("Style", "padding-top: 5px;")
        literal1 = __BuildControl__control123()
        parser = ctrl
        parser.AddParsedSubObject(literal1)
        listBox = __BuildControlSearchResultsListBox2()
        parser.AddParsedSubObject(listBox)
        literal2 = __BuildControl__control124()
        parser.AddParsedSubObject(literal2)
        Dim pageInstance As passwords_shared_addpermissions_aspx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 36880
        traceData(3) = 409
        traceData(4) = False
        pageInstance.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control125() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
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
        Dim pageInstance As passwords_shared_addpermissions_aspx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 37289
        traceData(3) = 817
        traceData(4) = True
        pageInstance.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCountdownHelp() As Global.System.Web.UI.WebControls.Image
        Dim result As Global.System.Web.UI.WebControls.Image
        Dim ctrl As New Global.System.Web.UI.WebControls.Image()
        Me.CountdownHelp = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "CountdownHelp"
        ctrl.ImageUrl = "~/images/comment.png"
        ctrl.ToolTip = "By specifying a countdown timer, the second approver has a set period of time to approve the request once the initial approver has done so. If not, the request will expire and be deleted."
        Dim pageInstance As passwords_shared_addpermissions_aspx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 38106
        traceData(3) = 277
        traceData(4) = False
        pageInstance.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control126() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl("</legend>" & vbCrLf &
            "                                                                <table cellpadding=""0"" cellspacing=""0"">" & vbCrLf &
            "                                                                    <tr>" & vbCrLf &
            "                                                                        <td>" & vbCrLf &
            "                                                                            <table cellpadding=""0"" cellspacing=""0"">" & vbCrLf &
            "                                                                                <tr>" & vbCrLf &
            "                                                                                    <td>" & vbCrLf &
            "                                                                                        ")
        Dim pageInstance As passwords_shared_addpermissions_aspx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 38383
        traceData(3) = 649
        traceData(4) = True
        pageInstance.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control128() As Global.System.Web.UI.WebControls.ListItem
        Dim result As Global.System.Web.UI.WebControls.ListItem
        Dim item As New Global.System.Web.UI.WebControls.ListItem()
        item.Selected = True
        item.Value = "NoHandshake"
        item.Text = "No Handshake Approval Required"
        result = item
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control129() As Global.System.Web.UI.WebControls.ListItem
        Dim result As Global.System.Web.UI.WebControls.ListItem
        Dim item As New Global.System.Web.UI.WebControls.ListItem()
        item.Value = "YesCountdownTimer"
        item.Text = "Yes, with Dual Approval Required In:"
        result = item
        Return result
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
        Dim result As Global.System.Web.UI.WebControls.RadioButtonList
        Dim ctrl As New Global.System.Web.UI.WebControls.RadioButtonList()
        Me.CountdownTimerRadioList = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "CountdownTimerRadioList"
        ctrl.RepeatDirection = Global.System.Web.UI.WebControls.RepeatDirection.Vertical
        ctrl.AutoPostBack = True
        ctrl.CellSpacing = 10
        __BuildControl__control127(ctrl.Items)
        Dim pageInstance As passwords_shared_addpermissions_aspx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 39032
        traceData(3) = 615
        traceData(4) = False
        pageInstance.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control130() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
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
        Dim pageInstance As passwords_shared_addpermissions_aspx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 39647
        traceData(3) = 1001
        traceData(4) = True
        pageInstance.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlHA_Counter_Expires_In_Minutes() As Global.System.Web.UI.WebControls.TextBox
        Dim result As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As New Global.System.Web.UI.WebControls.TextBox()
        Me.HA_Counter_Expires_In_Minutes = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "HA_Counter_Expires_In_Minutes"
        Dim widthTarget As Global.System.Web.UI.WebControls.TextBox = ctrl
        Dim unitValue As New Global.System.Web.UI.WebControls.Unit(20.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        widthTarget.Width = unitValue
        ctrl.MaxLength = 50
        ctrl.Text = "0"
        ctrl.Enabled = False
        Dim pageInstance As passwords_shared_addpermissions_aspx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 40648
        traceData(3) = 223
        traceData(4) = False
        pageInstance.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control131() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf &
            "                                                                                    </td>" & vbCrLf &
            "                                                                                    <td>" & vbCrLf &
            "                                                                                        Seconds:" & vbCrLf &
            "                                                                                    </td>" & vbCrLf &
            "                                                                                    <td style=""padding-left: 5px; padding-right: 5px;"">" & vbCrLf &
            "                                                                                        ")
        Dim pageInstance As passwords_shared_addpermissions_aspx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 40871
        traceData(3) = 597
        traceData(4) = True
        pageInstance.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlHA_Counter_Expires_In_Seconds() As Global.System.Web.UI.WebControls.TextBox
        Dim result As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As New Global.System.Web.UI.WebControls.TextBox()
        Me.HA_Counter_Expires_In_Seconds = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "HA_Counter_Expires_In_Seconds"
        Dim widthTarget As Global.System.Web.UI.WebControls.TextBox = ctrl
        Dim unitValue As New Global.System.Web.UI.WebControls.Unit(20.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        widthTarget.Width = unitValue
        ctrl.MaxLength = 50
        ctrl.Text = "0"
        ctrl.Enabled = False
        Dim pageInstance As passwords_shared_addpermissions_aspx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 41468
        traceData(3) = 223
        traceData(4) = False
        pageInstance.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control132() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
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
        Dim pageInstance As passwords_shared_addpermissions_aspx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 41691
        traceData(3) = 1134
        traceData(4) = True
        pageInstance.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function
End Class
End Namespace
