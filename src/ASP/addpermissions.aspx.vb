' Builds the control tree for a page that grants and revokes view, modify and list-admin access.
' The head holds a stylesheet link, an inline script and style block, an empty title, a literal
' the page logic can fill, and two Telerik code blocks that render script from stored resource
' text mixed with live control client IDs. The body part sets up a Telerik script manager and
' seven AJAX settings that each refresh the control with ID MainPanel. Each builder hands its new
' control to an optional tracing hook, which is loaded once by reflection and does nothing when
' the tracing assembly is absent. The constructor's one-time setup must run before any render
' method, since those methods copy text out of the string resource it reads.
Imports System.Reflection
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Telerik.Web.UI

Namespace ASP
<Global.System.Runtime.CompilerServices.CompilerGlobalScope()>
Partial Public Class passwords_shared_addpermissions_aspx
    Inherits Global.passwords_Shared_addpermissions

    ''' <summary>
    ''' Shared across all instances, so the resource and dependency setup in the constructor runs
    ''' only on the first construction of this page type.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Holds the object returned by ReadStringResource on first construction; the render delegates
    ''' later copy byte ranges from the page's string resource with WriteUTF8ResourceString.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Wrapped list of the markup and code-behind paths, built once and then reused by every
    ''' instance.
    ''' </summary>
    Private Shared __fileDependencies As Object
    ''' <summary>
    ''' These three shared fields are set during type initialization by looking each helper up by
    ''' name; any of them can be Nothing, and the matching wrapper then skips the call.
    ''' </summary>
    Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")
    Private Shared __PageInspector_BeginRenderTracingMethod As MethodInfo = __PageInspector_LoadHelper("BeginRenderTracing")
    Private Shared __PageInspector_EndRenderTracingMethod As MethodInfo = __PageInspector_LoadHelper("EndRenderTracing")

    <DebuggerNonUserCode()>
    Public Sub New()
        ' Set on every instance before anything else, so that "~" paths and the dependency list
        ' refer to this page's virtual location.
        Me.AppRelativeVirtualPath = "~/passwords/shared/addpermissions.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            ' New String(1) makes a two-slot array in Visual Basic, indexes 0 and 1, one for each
            ' path that follows.
            Dim dependencies As String() = New String(1) {}
            dependencies(0) = "~/passwords/shared/addpermissions.aspx"
            dependencies(1) = "~/passwords/shared/addpermissions.aspx.vb"
            ' Stored only once because __initialized is set straight after; a later change to this
            ' list would not take effect for instances built after the first.
            __fileDependencies = GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        ' ScriptTimeout is measured in seconds, so this sets a very long execution allowance for
        ' requests to this page.
        Server.ScriptTimeout = 30000000
    End Sub

    ''' <summary>
    ''' Returning False turns off automatic wiring of Page_Load-style methods by name, so any page
    ''' event handler has to be attached explicitly to be called.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As LiteralControl
        ' Static opening markup for the document type and html element; it carries no server state
        ' and renders exactly as written.
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf)
        ' Every builder fills the same five-slot array: the control, Nothing, two numbers and a
        ' flag. It is passed unchanged to the tracing hook and has no effect when that hook is not
        ' loaded.
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 242
        traceData(3) = 68
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    ''' <summary>
    ''' Resolves one static method on the tracing helper type. Because Type.GetType is called with
    ''' throwOnError set to False, a missing assembly gives Nothing instead of an exception, and the
    ''' page still works without tracing.
    ''' </summary>
    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As MethodInfo
        ' The ignoreCase argument is False, so the type name must match exactly.
        Dim helperType As Type = Type.GetType("Microsoft.VisualStudio.Web.PageInspector.Runtime.WebForms.TraceHelpers, Microsoft.VisualStudio.Web.PageInspector.Tracing, Version=14.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            Return helperType.GetMethod(helperName)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Calls the traced static method with Nothing as the target. The parameter array is passed
    ''' through unchanged, so its slot order must match what the helper expects.
    ''' </summary>
    Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    ''' <summary>
    ''' Opens a traced render region. Each call in the render delegates is paired with
    ''' __PageInspector_EndRenderTracing, which receives only the writer.
    ''' </summary>
    Private Sub __PageInspector_BeginRenderTracing(ByVal parameters As Object())
        If __PageInspector_BeginRenderTracingMethod IsNot Nothing Then
            __PageInspector_BeginRenderTracingMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    Private Sub __PageInspector_EndRenderTracing(ByVal parameters As Object())
        If __PageInspector_EndRenderTracingMethod IsNot Nothing Then
            __PageInspector_EndRenderTracingMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As HtmlLink
        Dim link As HtmlLink = New HtmlLink()
        ' HtmlLink resolves the "~" prefix against the application root when it renders, so the
        ' stylesheet path holds from any page depth.
        link.Href = "~/App_Themes/stylesheet-8000.css"
        ' rel and type are set through IAttributeAccessor because HtmlLink has no typed properties
        ' for them; they are written out as plain attributes.
        DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = link
        traceData(1) = Nothing
        traceData(2) = 346
        traceData(3) = 81
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As LiteralControl
        ' Adds the jQuery include and page-local CSS to the head as one static literal. The body
        ' and form overflow rule here replaces the shared stylesheet's setting for this page only.
        Dim literal As LiteralControl = New LiteralControl(vbCrLf &
            "<script src=""/App_JScript/jquery-1.9.1.min.js"" type=""text/javascript""></script>" & vbCrLf &
            "<style type=""text/css"">" & vbCrLf &
            "    html,body,form " & vbCrLf &
            "    { " & vbCrLf &
            "    /* We need to change the autoflow here compare to stylesheet-7000.css as we are using a table to wrap all content so the Password Strength image will scroll with the page. " & vbCrLf &
            "        To ensure the image scrolls we need 'position: absolute' on the wrapping table */" & vbCrLf &
            "    overflow: hidden; " & vbCrLf &
            "    padding: 0;" & vbCrLf &
            "    margin: 0;" & vbCrLf &
            "    height: 100%; " & vbCrLf &
            "    }" & vbCrLf &
            "    " & vbCrLf &
            ".loadingImage" & vbCrLf &
            "{" & vbCrLf &
            "    float: left;" & vbCrLf &
            "    padding-top: 5px;" & vbCrLf &
            "    padding-left: 5px;" & vbCrLf &
            "}" & vbCrLf &
            ".style1" & vbCrLf &
            "    {" & vbCrLf &
            "        height: 25px;" & vbCrLf &
            "        width: 25px;" & vbCrLf &
            "    }" & vbCrLf &
            "</style>" & vbCrLf)
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 427
        traceData(3) = 660
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As HtmlTitle
        ' The title starts empty; since it sits inside a server-side head, its text can be set at
        ' run time through the page's Title.
        Dim title As HtmlTitle = New HtmlTitle()
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = title
        traceData(1) = Nothing
        traceData(2) = 1087
        traceData(3) = 15
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return title
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllitHead() As Literal
        Dim headLiteral As Literal = New Literal()
        ' Assigning the new Literal to the litHead field lets the code-behind set its text before
        ' render, so extra head markup can be injected.
        litHead = headLiteral
        headLiteral.ID = "litHead"
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = headLiteral
        traceData(1) = Nothing
        traceData(2) = 1104
        traceData(3) = 43
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return headLiteral
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As RadCodeBlock
        Dim codeBlock As RadCodeBlock = New RadCodeBlock()
        ' With a render delegate set, the code block renders by calling __Render__control6 instead
        ' of rendering parsed child controls.
        codeBlock.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control6))
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = codeBlock
        traceData(1) = Nothing
        traceData(2) = 1149
        traceData(3) = 980
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return codeBlock
    End Function

    ''' <summary>
    ''' Writes three pieces in order: a stored resource chunk, a Telerik skin image URL, and a
    ''' second resource chunk. The URL is spliced between the two static pieces, so the three writes
    ''' must stay in this order.
    ''' </summary>
    Private Sub __Render__control6(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        Dim traceArgs As Object() = New Object(4) {}
        traceArgs(0) = __w
        traceArgs(1) = "/Passwordstate8/passwords/shared/addpermissions.aspx"
        traceArgs(2) = 1186
        traceArgs(3) = 349
        traceArgs(4) = True
        Me.__PageInspector_BeginRenderTracing(traceArgs)
        ' Copies 349 bytes starting at offset 0 of the string resource; the final True marks the
        ' range as ASCII-only.
        Me.WriteUTF8ResourceString(__w, 0, 349, True)
        traceArgs = New Object(0) {}
        traceArgs(0) = __w
        Me.__PageInspector_EndRenderTracing(traceArgs)
        traceArgs = New Object(4) {}
        traceArgs(0) = __w
        traceArgs(1) = "/Passwordstate8/passwords/shared/addpermissions.aspx"
        traceArgs(2) = 1535
        traceArgs(3) = 131
        traceArgs(4) = False
        Me.__PageInspector_BeginRenderTracing(traceArgs)
        ' Asks Telerik's skin registrar for the web-resource URL of the Metro action sprite
        ' embedded with RadGrid, so the link follows the installed Telerik assembly and is not a
        ' fixed path.
        __w.Write(Telerik.Web.SkinRegistrar.GetWebResourceUrl(Me.Page, GetType(RadGrid), "Telerik.Web.UI.Skins.Metro.Common.radActionsSprite.png"))
        traceArgs = New Object(0) {}
        traceArgs(0) = __w
        Me.__PageInspector_EndRenderTracing(traceArgs)
        traceArgs = New Object(4) {}
        traceArgs(0) = __w
        traceArgs(1) = "/Passwordstate8/passwords/shared/addpermissions.aspx"
        traceArgs(2) = 1666
        traceArgs(3) = 440
        traceArgs(4) = True
        Me.__PageInspector_BeginRenderTracing(traceArgs)
        ' Continues right after the first chunk: offset 0 plus 349 bytes gives offset 349, then
        ' 440 bytes, which ends at 789.
        Me.WriteUTF8ResourceString(__w, 349, 440, True)
        traceArgs = New Object(0) {}
        traceArgs(0) = __w
        Me.__PageInspector_EndRenderTracing(traceArgs)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadCodeBlock2() As RadCodeBlock
        Dim codeBlock As RadCodeBlock = New RadCodeBlock()
        ' Stores the block in the RadCodeBlock2 field so code-behind can reach it by name.
        RadCodeBlock2 = codeBlock
        codeBlock.ID = "RadCodeBlock2"
        codeBlock.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderRadCodeBlock2))
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = codeBlock
        traceData(1) = Nothing
        traceData(2) = 2131
        traceData(3) = 9074
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return codeBlock
    End Function

    ''' <summary>
    ''' Renders client script by alternating stored resource chunks with the ClientID of four list
    ''' boxes. The literal fragments close one $find(" call and open the next. Every ClientID has to
    ''' land exactly between a pair of quotes, so adding or reordering a write shifts which script
    ''' variable each list box is bound to.
    ''' </summary>
    Private Sub __RenderRadCodeBlock2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        Dim traceArgs As Object() = New Object(4) {}
        traceArgs(0) = __w
        traceArgs(1) = "/Passwordstate8/passwords/shared/addpermissions.aspx"
        traceArgs(2) = 2187
        traceArgs(3) = 1515
        traceArgs(4) = True
        Me.__PageInspector_BeginRenderTracing(traceArgs)
        ' Picks up where __Render__control6 stopped: 349 plus 440 gives 789, and 1515 bytes are
        ' read from there.
        Me.WriteUTF8ResourceString(__w, 789, 1515, True)
        traceArgs = New Object(0) {}
        traceArgs(0) = __w
        Me.__PageInspector_EndRenderTracing(traceArgs)
        traceArgs = New Object(4) {}
        traceArgs(0) = __w
        traceArgs(1) = "/Passwordstate8/passwords/shared/addpermissions.aspx"
        traceArgs(2) = 3702
        traceArgs(3) = 36
        traceArgs(4) = False
        Me.__PageInspector_BeginRenderTracing(traceArgs)
        ' ClientID is used instead of the server ID because naming containers can prefix the
        ' rendered id, and $find needs the exact client id.
        __w.Write(SearchResultsListBox.ClientID)
        traceArgs = New Object(0) {}
        traceArgs(0) = __w
        Me.__PageInspector_EndRenderTracing(traceArgs)
        traceArgs = New Object(4) {}
        traceArgs(0) = __w
        traceArgs(1) = "/Passwordstate8/passwords/shared/addpermissions.aspx"
        traceArgs(2) = 3738
        traceArgs(3) = 34
        traceArgs(4) = True
        Me.__PageInspector_BeginRenderTracing(traceArgs)
        ' Closes the preceding $find(" argument and opens the assignment of listBox2, so the next
        ' write supplies listBox2's id.
        __w.Write(""");" & vbCrLf & "           listBox2 = $find(""")
        traceArgs = New Object(0) {}
        traceArgs(0) = __w
        Me.__PageInspector_EndRenderTracing(traceArgs)
        traceArgs = New Object(4) {}
        traceArgs(0) = __w
        traceArgs(1) = "/Passwordstate8/passwords/shared/addpermissions.aspx"
        traceArgs(2) = 3772
        traceArgs(3) = 42
        traceArgs(4) = False
        Me.__PageInspector_BeginRenderTracing(traceArgs)
        __w.Write(ViewPasswordsAccessListBox.ClientID)
        traceArgs = New Object(0) {}
        traceArgs(0) = __w
        Me.__PageInspector_EndRenderTracing(traceArgs)
        traceArgs = New Object(4) {}
        traceArgs(0) = __w
        traceArgs(1) = "/Passwordstate8/passwords/shared/addpermissions.aspx"
        traceArgs(2) = 3814
        traceArgs(3) = 34
        traceArgs(4) = True
        Me.__PageInspector_BeginRenderTracing(traceArgs)
        __w.Write(""");" & vbCrLf & "           listBox3 = $find(""")
        traceArgs = New Object(0) {}
        traceArgs(0) = __w
        Me.__PageInspector_EndRenderTracing(traceArgs)
        traceArgs = New Object(4) {}
        traceArgs(0) = __w
        traceArgs(1) = "/Passwordstate8/passwords/shared/addpermissions.aspx"
        traceArgs(2) = 3848
        traceArgs(3) = 44
        traceArgs(4) = False
        Me.__PageInspector_BeginRenderTracing(traceArgs)
        __w.Write(ModifyPasswordsAccessListBox.ClientID)
        traceArgs = New Object(0) {}
        traceArgs(0) = __w
        Me.__PageInspector_EndRenderTracing(traceArgs)
        traceArgs = New Object(4) {}
        traceArgs(0) = __w
        traceArgs(1) = "/Passwordstate8/passwords/shared/addpermissions.aspx"
        traceArgs(2) = 3892
        traceArgs(3) = 34
        traceArgs(4) = True
        Me.__PageInspector_BeginRenderTracing(traceArgs)
        __w.Write(""");" & vbCrLf & "           listBox4 = $find(""")
        traceArgs = New Object(0) {}
        traceArgs(0) = __w
        Me.__PageInspector_EndRenderTracing(traceArgs)
        traceArgs = New Object(4) {}
        traceArgs(0) = __w
        traceArgs(1) = "/Passwordstate8/passwords/shared/addpermissions.aspx"
        traceArgs(2) = 3926
        traceArgs(3) = 38
        traceArgs(4) = False
        Me.__PageInspector_BeginRenderTracing(traceArgs)
        __w.Write(ListAdminAccessListBox.ClientID)
        traceArgs = New Object(0) {}
        traceArgs(0) = __w
        Me.__PageInspector_EndRenderTracing(traceArgs)
        traceArgs = New Object(4) {}
        traceArgs(0) = __w
        traceArgs(1) = "/Passwordstate8/passwords/shared/addpermissions.aspx"
        traceArgs(2) = 3964
        traceArgs(3) = 3149
        traceArgs(4) = True
        Me.__PageInspector_BeginRenderTracing(traceArgs)
        ' The next chunk starts at 2304, which is 789 plus 1515, and runs for 3149 bytes. The
        ' second $find group begins inside it.
        Me.WriteUTF8ResourceString(__w, 2304, 3149, True)
        traceArgs = New Object(0) {}
        traceArgs(0) = __w
        Me.__PageInspector_EndRenderTracing(traceArgs)
        traceArgs = New Object(4) {}
        traceArgs(0) = __w
        traceArgs(1) = "/Passwordstate8/passwords/shared/addpermissions.aspx"
        traceArgs(2) = 7113
        traceArgs(3) = 42
        traceArgs(4) = False
        Me.__PageInspector_BeginRenderTracing(traceArgs)
        ' In the second group the numbering shifts: the view-access box is listBox1, the modify
        ' box listBox2 and the list-admin box listBox3. The fragments also read each box's item
        ' count into listBoxNCount.
        __w.Write(ViewPasswordsAccessListBox.ClientID)
        traceArgs = New Object(0) {}
        traceArgs(0) = __w
        Me.__PageInspector_EndRenderTracing(traceArgs)
        traceArgs = New Object(4) {}
        traceArgs(0) = __w
        traceArgs(1) = "/Passwordstate8/passwords/shared/addpermissions.aspx"
        traceArgs(2) = 7155
        traceArgs(3) = 102
        traceArgs(4) = True
        Me.__PageInspector_BeginRenderTracing(traceArgs)
        ' Ends the listBox1 lookup, stores its item count, then opens the listBox2 lookup.
        __w.Write(""");" & vbCrLf & "           var listBox1Count = listBox1.get_items().get_count();" & vbCrLf & vbCrLf & "           listBox2 = $find(""")
        traceArgs = New Object(0) {}
        traceArgs(0) = __w
        Me.__PageInspector_EndRenderTracing(traceArgs)
        traceArgs = New Object(4) {}
        traceArgs(0) = __w
        traceArgs(1) = "/Passwordstate8/passwords/shared/addpermissions.aspx"
        traceArgs(2) = 7257
        traceArgs(3) = 44
        traceArgs(4) = False
        Me.__PageInspector_BeginRenderTracing(traceArgs)
        __w.Write(ModifyPasswordsAccessListBox.ClientID)
        traceArgs = New Object(0) {}
        traceArgs(0) = __w
        Me.__PageInspector_EndRenderTracing(traceArgs)
        traceArgs = New Object(4) {}
        traceArgs(0) = __w
        traceArgs(1) = "/Passwordstate8/passwords/shared/addpermissions.aspx"
        traceArgs(2) = 7301
        traceArgs(3) = 102
        traceArgs(4) = True
        Me.__PageInspector_BeginRenderTracing(traceArgs)
        __w.Write(""");" & vbCrLf & "           var listBox2Count = listBox2.get_items().get_count();" & vbCrLf & vbCrLf & "           listBox3 = $find(""")
        traceArgs = New Object(0) {}
        traceArgs(0) = __w
        Me.__PageInspector_EndRenderTracing(traceArgs)
        traceArgs = New Object(4) {}
        traceArgs(0) = __w
        traceArgs(1) = "/Passwordstate8/passwords/shared/addpermissions.aspx"
        traceArgs(2) = 7403
        traceArgs(3) = 38
        traceArgs(4) = False
        Me.__PageInspector_BeginRenderTracing(traceArgs)
        __w.Write(ListAdminAccessListBox.ClientID)
        traceArgs = New Object(0) {}
        traceArgs(0) = __w
        Me.__PageInspector_EndRenderTracing(traceArgs)
        traceArgs = New Object(4) {}
        traceArgs(0) = __w
        traceArgs(1) = "/Passwordstate8/passwords/shared/addpermissions.aspx"
        traceArgs(2) = 7441
        traceArgs(3) = 3741
        traceArgs(4) = True
        Me.__PageInspector_BeginRenderTracing(traceArgs)
        ' Final chunk: 2304 plus 3149 gives offset 5453, and 3741 bytes are read from there,
        ' completing the script text after the last ClientID.
        Me.WriteUTF8ResourceString(__w, 5453, 3741, True)
        traceArgs = New Object(0) {}
        traceArgs(0) = __w
        Me.__PageInspector_EndRenderTracing(traceArgs)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlHead1() As HtmlHead
        ' Creates the server-side head element with tag name "head" and stores it in Head1. Its
        ' children are built and added in this function.
        Dim head As HtmlHead = New HtmlHead("head")
        Head1 = head
        head.ID = "Head1"
        Dim link As HtmlLink = __BuildControl__control3()
        Dim styleLiteral As LiteralControl
        Dim title As HtmlTitle
        Dim headLiteral As Literal
        Dim codeBlock As RadCodeBlock
        Dim codeBlock2 As RadCodeBlock
        ' Children go through IParserAccessor.AddParsedSubObject in the order they should render:
        ' stylesheet link, inline script and style, title, litHead, then the two code blocks.
        Dim parser As IParserAccessor = head
        parser.AddParsedSubObject(link)
        styleLiteral = __BuildControl__control4()
        parser.AddParsedSubObject(styleLiteral)
        title = __BuildControl__control5()
        parser.AddParsedSubObject(title)
        headLiteral = __BuildControllitHead()
        parser.AddParsedSubObject(headLiteral)
        codeBlock = __BuildControl__control6()
        parser.AddParsedSubObject(codeBlock)
        codeBlock2 = __BuildControlRadCodeBlock2()
        ' RadCodeBlock2 is added last, so its script renders after the jQuery include and the
        ' first code block's output.
        parser.AddParsedSubObject(codeBlock2)
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = head
        traceData(1) = Nothing
        traceData(2) = 310
        traceData(3) = 10904
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return head
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As LiteralControl
        ' Opens the body element as static text; the closing tags are not part of this literal.
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 11214
        traceData(3) = 14
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "    ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 11260
        traceData(3) = 6
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadScriptManager1() As RadScriptManager
        ' Stores the script manager in RadScriptManager1 so the page holds a reference to it.
        Dim manager As RadScriptManager = New RadScriptManager()
        RadScriptManager1 = manager
        manager.ID = "RadScriptManager1"
        ' AsyncPostBackTimeout is in seconds, so a partial postback may run up to 3600 seconds,
        ' one hour, before the client gives up.
        manager.AsyncPostBackTimeout = 3600
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = manager
        traceData(1) = Nothing
        traceData(2) = 11266
        traceData(3) = 119
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return manager
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "        ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 11385
        traceData(3) = 10
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As AjaxUpdatedControl
        ' Names MainPanel by its server ID string, so renaming that control in markup requires
        ' changing every such string in this file.
        Dim updated As AjaxUpdatedControl = New AjaxUpdatedControl()
        updated.ControlID = "MainPanel"
        ' Inline mode makes the AJAX wrapper render as an inline element, so the refreshed panel
        ' does not add a block-level box around MainPanel.
        updated.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
        Return updated
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control12(ByVal __ctrl As AjaxUpdatedControlsCollection)
        Dim updated As AjaxUpdatedControl = __BuildControl__control13()
        __ctrl.Add(updated)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As AjaxSetting
        ' Ties a trigger control to the controls it refreshes. Each of the seven settings in this
        ' file uses the same pattern and refreshes only MainPanel.
        Dim setting As AjaxSetting = New AjaxSetting()
        ' The trigger is found by this ID string at run time, so it must match the grant-view
        ' button's server ID exactly.
        setting.AjaxControlID = "GrantViewButton"
        __BuildControl__control12(setting.UpdatedControls)
        Return setting
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As AjaxUpdatedControl
        Dim updated As AjaxUpdatedControl = New AjaxUpdatedControl()
        updated.ControlID = "MainPanel"
        updated.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
        Return updated
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control15(ByVal __ctrl As AjaxUpdatedControlsCollection)
        Dim updated As AjaxUpdatedControl = __BuildControl__control16()
        __ctrl.Add(updated)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As AjaxSetting
        Dim setting As AjaxSetting = New AjaxSetting()
        ' Same refresh target as the grant setting, so revoking view access also redraws
        ' MainPanel.
        setting.AjaxControlID = "RevokeViewButton"
        __BuildControl__control15(setting.UpdatedControls)
        Return setting
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As AjaxUpdatedControl
        Dim updated As AjaxUpdatedControl = New AjaxUpdatedControl()
        updated.ControlID = "MainPanel"
        updated.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
        Return updated
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control18(ByVal __ctrl As AjaxUpdatedControlsCollection)
        Dim updated As AjaxUpdatedControl = __BuildControl__control19()
        __ctrl.Add(updated)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As AjaxSetting
        Dim setting As AjaxSetting = New AjaxSetting()
        ' Postbacks from the grant-modify button refresh MainPanel in place, not the whole page.
        setting.AjaxControlID = "GrantModifyButton"
        __BuildControl__control18(setting.UpdatedControls)
        Return setting
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As AjaxUpdatedControl
        Dim updated As AjaxUpdatedControl = New AjaxUpdatedControl()
        updated.ControlID = "MainPanel"
        updated.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
        Return updated
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control21(ByVal __ctrl As AjaxUpdatedControlsCollection)
        Dim updated As AjaxUpdatedControl = __BuildControl__control22()
        __ctrl.Add(updated)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As AjaxSetting
        Dim setting As AjaxSetting = New AjaxSetting()
        ' The revoke-modify trigger shares the same single MainPanel target.
        setting.AjaxControlID = "RevokeModifyButton"
        __BuildControl__control21(setting.UpdatedControls)
        Return setting
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As AjaxUpdatedControl
        Dim updated As AjaxUpdatedControl = New AjaxUpdatedControl()
        updated.ControlID = "MainPanel"
        updated.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
        Return updated
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control24(ByVal __ctrl As AjaxUpdatedControlsCollection)
        Dim updated As AjaxUpdatedControl = __BuildControl__control25()
        __ctrl.Add(updated)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As AjaxSetting
        Dim setting As AjaxSetting = New AjaxSetting()
        ' The grant-list-admin trigger refreshes MainPanel like the other permission buttons.
        setting.AjaxControlID = "GrantListAdminButton"
        __BuildControl__control24(setting.UpdatedControls)
        Return setting
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As AjaxUpdatedControl
        Dim updated As AjaxUpdatedControl = New AjaxUpdatedControl()
        updated.ControlID = "MainPanel"
        updated.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
        Return updated
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control27(ByVal __ctrl As AjaxUpdatedControlsCollection)
        Dim updated As AjaxUpdatedControl = __BuildControl__control28()
        __ctrl.Add(updated)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As AjaxSetting
        Dim setting As AjaxSetting = New AjaxSetting()
        ' The revoke-list-admin trigger refreshes MainPanel like the other permission buttons.
        setting.AjaxControlID = "RevokeListAdminButton"
        __BuildControl__control27(setting.UpdatedControls)
        Return setting
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As AjaxUpdatedControl
        Dim updated As AjaxUpdatedControl = New AjaxUpdatedControl()
        updated.ControlID = "MainPanel"
        updated.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
        Return updated
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control30(ByVal __ctrl As AjaxUpdatedControlsCollection)
        Dim updated As AjaxUpdatedControl = __BuildControl__control31()
        __ctrl.Add(updated)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As AjaxSetting
        Dim setting As AjaxSetting = New AjaxSetting()
        ' A radio list, not a button, is the trigger here, so changing its selection also
        ' refreshes MainPanel by AJAX.
        setting.AjaxControlID = "CountdownTimerRadioList"
        __BuildControl__control30(setting.UpdatedControls)
        Return setting
    End Function

End Class
End Namespace
