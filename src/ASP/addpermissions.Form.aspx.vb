' Builds the server-control tree for the add-permissions page: the form's literal markup, the
' validators for the handshake-approver and time-based-access inputs, and the one
' ValidationSummary that reports them. FrameworkInitialize starts the build by calling
' __BuildControlTree, which appends head, form and closing markup in order; __BuildControlform1
' then calls each per-control builder and appends its result through AddParsedSubObject, so the
' order of appends is the render order. Each builder creates one control and stores it in the
' matching page field where one exists. It then sets properties, passes the control to
' __PageInspector_SetTraceData and returns it. Validators with Display None reach the user only
' through the summary's message box.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Telerik.Web.UI


Namespace ASP
Partial Public Class passwords_shared_addpermissions_aspx
    Inherits passwords_Shared_addpermissions

    ''' <summary>
    ''' Literal text that ends a div in the rendered output. Its place in __BuildControlform1,
    ''' directly after MainPanel, fixes where that closing tag lands relative to the validators.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control150() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl


        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & vbCrLf & "        ")
        ' Passes the new control, Nothing, two fixed integers and a flag to
        ' __PageInspector_SetTraceData unchanged. Every builder in this class ends with this call,
        ' with values that differ per control.
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 44880, 24, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Required-field check on the primary approver list. It fails when the value read from
    ''' SearchResultsListBox1, after trimming, equals the default empty InitialValue, for example
    ''' when no item is selected.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlValidator_HA_SearchResultsListBox1() As System.Web.UI.WebControls.RequiredFieldValidator

        Dim __ctrl As System.Web.UI.WebControls.RequiredFieldValidator


        __ctrl = New System.Web.UI.WebControls.RequiredFieldValidator()

        ' Assigned to the page field before any property is set, so page code can reach this
        ' validator through Validator_HA_SearchResultsListBox1 once the tree is built.
        Me.Validator_HA_SearchResultsListBox1 = __ctrl
        ' The skin is applied before the assignments below, so the explicit ID, target, display
        ' and message override anything the page's style-sheet theme supplies.
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Validator_HA_SearchResultsListBox1"
        ' Resolved by ID when validation runs, not by position in the tree. If no control with
        ' this ID can be found from the validator's naming container, ASP.NET throws, so renaming
        ' the list box means changing this string too.
        __ctrl.ControlToValidate = "SearchResultsListBox1"
        ' With Display None nothing renders inline. The message appears only in
        ' ValidationSummary1's message box.
        __ctrl.Display = System.Web.UI.WebControls.ValidatorDisplay.None
        ' The message names the tab where the field lives because the summary box is the only
        ' place the user sees it.
        __ctrl.ErrorMessage = "You must search and select a Primary Handshake Approver in the 'Handshake Appro" & _
        "val' tab"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 44904, 272, False})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Whitespace only. It keeps the rendered markup laid out between the validators and has no
    ''' effect on validation.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control151() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl


        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 45176, 10, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Same required check as the primary list, applied to SearchResultsListBox2. The two
    ''' validators are independent, so with neither list selected the summary shows both messages.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlValidator_HA_SearchResultsListBox2() As System.Web.UI.WebControls.RequiredFieldValidator

        Dim __ctrl As System.Web.UI.WebControls.RequiredFieldValidator


        __ctrl = New System.Web.UI.WebControls.RequiredFieldValidator()

        Me.Validator_HA_SearchResultsListBox2 = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Validator_HA_SearchResultsListBox2"
        __ctrl.ControlToValidate = "SearchResultsListBox2"
        __ctrl.Display = System.Web.UI.WebControls.ValidatorDisplay.None
        __ctrl.ErrorMessage = "You must search and select a Secondary Handshake Approver in the 'Handshake App" & _
        "roval' tab"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 45186, 274, False})
        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control152() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl


        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 45460, 10, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Required-field check on the expiry date input of the time-based-access tab.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlValidator_TBA_Expires_At_Date() As System.Web.UI.WebControls.RequiredFieldValidator

        Dim __ctrl As System.Web.UI.WebControls.RequiredFieldValidator


        __ctrl = New System.Web.UI.WebControls.RequiredFieldValidator()

        Me.Validator_TBA_Expires_At_Date = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Validator_TBA_Expires_At_Date"
        ' Display is left at its default Static, and Text is empty, so once this validator is
        ' enabled a failure shows ErrorMessage inline as well as in the summary box.
        __ctrl.ControlToValidate = "TBA_Expires_At_Date"
        ' While Enabled is False this validator emits no client script and is skipped by page
        ' validation, so an empty date passes. Enabled must be True before validation runs for the
        ' date to be enforced.
        __ctrl.Enabled = False
        __ctrl.ErrorMessage = "Please enter a valid date value for the Date field in the 'Time Based Access' tab"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 45470, 260, False})
        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control153() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl


        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 45730, 10, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Same pattern as the date validator, applied to TBA_Expires_At_Time.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlValidator_TBA_Expires_At_Time() As System.Web.UI.WebControls.RequiredFieldValidator

        Dim __ctrl As System.Web.UI.WebControls.RequiredFieldValidator


        __ctrl = New System.Web.UI.WebControls.RequiredFieldValidator()

        Me.Validator_TBA_Expires_At_Time = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Validator_TBA_Expires_At_Time"
        __ctrl.ControlToValidate = "TBA_Expires_At_Time"
        ' Starts disabled like the date check, so an empty time is accepted until Enabled is set
        ' to True.
        __ctrl.Enabled = False
        __ctrl.ErrorMessage = "Please enter a valid time value for the Time field in the 'Time Based Access' tab"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 45740, 260, False})
        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control154() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl


        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 46000, 10, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Format check on the days count. Like every RegularExpressionValidator, it treats an empty or
    ''' all-space value as valid, so leaving Days blank raises no message.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlValidator_TBA_Expires_In_Days() As System.Web.UI.WebControls.RegularExpressionValidator

        Dim __ctrl As System.Web.UI.WebControls.RegularExpressionValidator


        __ctrl = New System.Web.UI.WebControls.RegularExpressionValidator()

        Me.Validator_TBA_Expires_In_Days = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Validator_TBA_Expires_In_Days"
        __ctrl.ControlToValidate = "TBA_Expires_In_Days"
        __ctrl.Display = System.Web.UI.WebControls.ValidatorDisplay.None
        ' The match must start at index 0 and cover the whole value. For example, "12" passes,
        ' while "-3", "1.5", " 12" and "12d" fail because no single match spans the full input.
        ' "0" also matches, and there is no upper limit.
        __ctrl.ValidationExpression = "\b\d+\b"
        __ctrl.ErrorMessage = "Please enter a positive integer value for the Days field in the 'Time Based Access" & _
        "' tab"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 46010, 304, False})
        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control155() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl


        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 46314, 10, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Hours check with the same expression and blank-passes rule as the days validator. A value
    ''' such as "48" is accepted because nothing caps it at 23.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlValidator_TBA_Expires_In_Hours() As System.Web.UI.WebControls.RegularExpressionValidator

        Dim __ctrl As System.Web.UI.WebControls.RegularExpressionValidator


        __ctrl = New System.Web.UI.WebControls.RegularExpressionValidator()

        Me.Validator_TBA_Expires_In_Hours = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Validator_TBA_Expires_In_Hours"
        __ctrl.ControlToValidate = "TBA_Expires_In_Hours"
        __ctrl.Display = System.Web.UI.WebControls.ValidatorDisplay.None
        __ctrl.ValidationExpression = "\b\d+\b"
        __ctrl.ErrorMessage = "Please enter a positive integer value for the Hours field in the 'Time Based Acces" & _
        "s' tab"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 46324, 307, False})
        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control156() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl


        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 46631, 10, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Minutes check for the time-based-access tab. The rules match the days and hours validators,
    ''' so "90" passes and an empty field is not flagged.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlValidator_TBA_Expires_In_Minutes() As System.Web.UI.WebControls.RegularExpressionValidator

        Dim __ctrl As System.Web.UI.WebControls.RegularExpressionValidator


        __ctrl = New System.Web.UI.WebControls.RegularExpressionValidator()

        Me.Validator_TBA_Expires_In_Minutes = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Validator_TBA_Expires_In_Minutes"
        __ctrl.ControlToValidate = "TBA_Expires_In_Minutes"
        __ctrl.Display = System.Web.UI.WebControls.ValidatorDisplay.None
        __ctrl.ValidationExpression = "\b\d+\b"
        __ctrl.ErrorMessage = "Please enter a positive integer value for the Minutes field in the 'Time Based Ac" & _
        "cess' tab"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 46641, 313, False})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Whitespace spanning a blank line; it only shapes the rendered markup between the two groups
    ''' of validators.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control157() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl


        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                " & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 46954, 28, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Minutes check on the handshake-approval counter. It uses the same expression, so blank input
    ''' passes and any run of digits, such as "0" or "600", is accepted.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlValidator_HA_Counter_Expires_In_Minutes() As System.Web.UI.WebControls.RegularExpressionValidator

        Dim __ctrl As System.Web.UI.WebControls.RegularExpressionValidator


        __ctrl = New System.Web.UI.WebControls.RegularExpressionValidator()

        Me.Validator_HA_Counter_Expires_In_Minutes = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Validator_HA_Counter_Expires_In_Minutes"
        __ctrl.ControlToValidate = "HA_Counter_Expires_In_Minutes"
        __ctrl.Display = System.Web.UI.WebControls.ValidatorDisplay.None
        __ctrl.ValidationExpression = "\b\d+\b"
        __ctrl.ErrorMessage = "Please enter a positive integer value for the Minutes field in the 'Handshake Appr" & _
        "oval' tab"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 46982, 328, False})
        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control158() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl


        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 47310, 10, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Seconds check on the handshake-approval counter, following the same rules as the minutes
    ''' validator above it. For example, "75" passes because no range is enforced.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlValidator_HA_Counter_Expires_In_Seconds() As System.Web.UI.WebControls.RegularExpressionValidator

        Dim __ctrl As System.Web.UI.WebControls.RegularExpressionValidator


        __ctrl = New System.Web.UI.WebControls.RegularExpressionValidator()

        Me.Validator_HA_Counter_Expires_In_Seconds = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Validator_HA_Counter_Expires_In_Seconds"
        __ctrl.ControlToValidate = "HA_Counter_Expires_In_Seconds"
        __ctrl.Display = System.Web.UI.WebControls.ValidatorDisplay.None
        __ctrl.ValidationExpression = "\b\d+\b"
        __ctrl.ErrorMessage = "Please enter a positive integer value for the Seconds field in the 'Handshake Appr" & _
        "oval' tab"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 47320, 328, False})
        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control159() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl


        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 47648, 10, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Collects the ErrorMessage of every failed validator in the default validation group. None of
    ''' the validators in this class set a ValidationGroup, so all of them report here.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlValidationSummary1() As System.Web.UI.WebControls.ValidationSummary

        Dim __ctrl As System.Web.UI.WebControls.ValidationSummary


        __ctrl = New System.Web.UI.WebControls.ValidationSummary()

        Me.ValidationSummary1 = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "ValidationSummary1"
        ' ShowMessageBox True with ShowSummary False means client-side failures pop up as one
        ' browser alert listing each message, and no summary list is written into the page.
        __ctrl.ShowMessageBox = True
        __ctrl.ShowSummary = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 47658, 106, False})
        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control160() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl


        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 47764, 6, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Builds the form element and fills it in render order: script manager, ajax manager,
    ''' MainPanel, closing markup, the validators each followed by whitespace, and finally the
    ''' summary.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlform1() As System.Web.UI.HtmlControls.HtmlForm

        Dim __parser As System.Web.UI.IParserAccessor
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlForm


        __ctrl = New System.Web.UI.HtmlControls.HtmlForm()

        ' Stored in the form1 field before its children are added, so the page can reach the form
        ' through that field.
        Me.form1 = __ctrl
        __ctrl.ID = "form1"

        ' The Dim order below differs from the append order. Only the sequence of
        ' AddParsedSubObject calls decides how the children are placed and rendered.
        Dim __parsedCtrl__control8 As System.Web.UI.LiteralControl
        __parsedCtrl__control8 = Me.__BuildControl__control8()

        Dim __parsedValidator_HA_SearchResultsListBox2 As System.Web.UI.WebControls.RequiredFieldValidator
        Dim __parsedCtrl__control152 As System.Web.UI.LiteralControl

        Dim __parsedValidator_TBA_Expires_At_Date As System.Web.UI.WebControls.RequiredFieldValidator
        Dim __parsedCtrl__control153 As System.Web.UI.LiteralControl

        Dim __parsedValidator_TBA_Expires_At_Time As System.Web.UI.WebControls.RequiredFieldValidator
        Dim __parsedCtrl__control154 As System.Web.UI.LiteralControl

        Dim __parsedValidator_TBA_Expires_In_Days As System.Web.UI.WebControls.RegularExpressionValidator
        Dim __parsedCtrl__control155 As System.Web.UI.LiteralControl

        Dim __parsedValidator_TBA_Expires_In_Hours As System.Web.UI.WebControls.RegularExpressionValidator
        Dim __parsedCtrl__control156 As System.Web.UI.LiteralControl

        Dim __parsedRadScriptManager1 As Telerik.Web.UI.RadScriptManager

        Dim __parsedValidator_TBA_Expires_In_Minutes As System.Web.UI.WebControls.RegularExpressionValidator
        Dim __parsedCtrl__control157 As System.Web.UI.LiteralControl

        Dim __parsedValidator_HA_Counter_Expires_In_Minutes As System.Web.UI.WebControls.RegularExpressionValidator
        Dim __parsedCtrl__control158 As System.Web.UI.LiteralControl

        Dim __parsedValidator_HA_Counter_Expires_In_Seconds As System.Web.UI.WebControls.RegularExpressionValidator
        Dim __parsedCtrl__control159 As System.Web.UI.LiteralControl

        Dim __parsedValidationSummary1 As System.Web.UI.WebControls.ValidationSummary
        Dim __parsedCtrl__control160 As System.Web.UI.LiteralControl
        Dim __parsedCtrl__control9 As System.Web.UI.LiteralControl

        Dim __parsedRadAjaxManager1 As Telerik.Web.UI.RadAjaxManager
        Dim __parsedCtrl__control32 As System.Web.UI.LiteralControl
        Dim __parsedMainPanel As Telerik.Web.UI.RadAjaxPanel
        Dim __parsedCtrl__control150 As System.Web.UI.LiteralControl
        Dim __parsedValidator_HA_SearchResultsListBox1 As System.Web.UI.WebControls.RequiredFieldValidator
        Dim __parsedCtrl__control151 As System.Web.UI.LiteralControl

        ' Children are added through IParserAccessor, the same path markup parsing uses, so each
        ' sub-object joins the form's Controls collection in call order.
        __parser = __ctrl
        __parser.AddParsedSubObject(__parsedCtrl__control8)

        ' The script manager is appended before RadAjaxManager1 and MainPanel. ASP.NET AJAX
        ' expects the script manager to appear ahead of the controls that register scripts with
        ' it.
        __parsedRadScriptManager1 = Me.__BuildControlRadScriptManager1()
        __parser.AddParsedSubObject(__parsedRadScriptManager1)

        __parsedCtrl__control9 = Me.__BuildControl__control9()
        __parser.AddParsedSubObject(__parsedCtrl__control9)

        __parsedRadAjaxManager1 = Me.__BuildControlRadAjaxManager1()
        __parser.AddParsedSubObject(__parsedRadAjaxManager1)

        __parsedCtrl__control32 = Me.__BuildControl__control32()
        __parser.AddParsedSubObject(__parsedCtrl__control32)

        ' MainPanel is appended before the validators, so it is created and in the tree by the
        ' time they resolve ControlToValidate by ID.
        __parsedMainPanel = Me.__BuildControlMainPanel()
        __parser.AddParsedSubObject(__parsedMainPanel)

        __parsedCtrl__control150 = Me.__BuildControl__control150()
        __parser.AddParsedSubObject(__parsedCtrl__control150)

        ' The validators sit after MainPanel as siblings within the form. Their position affects
        ' only where any inline output renders, not which control they check.
        __parsedValidator_HA_SearchResultsListBox1 = Me.__BuildControlValidator_HA_SearchResultsListBox1()
        __parser.AddParsedSubObject(__parsedValidator_HA_SearchResultsListBox1)

        __parsedCtrl__control151 = Me.__BuildControl__control151()
        __parser.AddParsedSubObject(__parsedCtrl__control151)

        __parsedValidator_HA_SearchResultsListBox2 = Me.__BuildControlValidator_HA_SearchResultsListBox2()
        __parser.AddParsedSubObject(__parsedValidator_HA_SearchResultsListBox2)

        __parsedCtrl__control152 = Me.__BuildControl__control152()
        __parser.AddParsedSubObject(__parsedCtrl__control152)

        ' The two disabled time-based-access validators are appended here like the others. They
        ' are part of the tree and only their Enabled flag keeps them inactive.
        __parsedValidator_TBA_Expires_At_Date = Me.__BuildControlValidator_TBA_Expires_At_Date()
        __parser.AddParsedSubObject(__parsedValidator_TBA_Expires_At_Date)

        __parsedCtrl__control153 = Me.__BuildControl__control153()
        __parser.AddParsedSubObject(__parsedCtrl__control153)

        __parsedValidator_TBA_Expires_At_Time = Me.__BuildControlValidator_TBA_Expires_At_Time()
        __parser.AddParsedSubObject(__parsedValidator_TBA_Expires_At_Time)

        __parsedCtrl__control154 = Me.__BuildControl__control154()
        __parser.AddParsedSubObject(__parsedCtrl__control154)

        __parsedValidator_TBA_Expires_In_Days = Me.__BuildControlValidator_TBA_Expires_In_Days()
        __parser.AddParsedSubObject(__parsedValidator_TBA_Expires_In_Days)

        __parsedCtrl__control155 = Me.__BuildControl__control155()
        __parser.AddParsedSubObject(__parsedCtrl__control155)

        __parsedValidator_TBA_Expires_In_Hours = Me.__BuildControlValidator_TBA_Expires_In_Hours()
        __parser.AddParsedSubObject(__parsedValidator_TBA_Expires_In_Hours)

        __parsedCtrl__control156 = Me.__BuildControl__control156()
        __parser.AddParsedSubObject(__parsedCtrl__control156)

        __parsedValidator_TBA_Expires_In_Minutes = Me.__BuildControlValidator_TBA_Expires_In_Minutes()
        __parser.AddParsedSubObject(__parsedValidator_TBA_Expires_In_Minutes)

        __parsedCtrl__control157 = Me.__BuildControl__control157()
        __parser.AddParsedSubObject(__parsedCtrl__control157)

        __parsedValidator_HA_Counter_Expires_In_Minutes = Me.__BuildControlValidator_HA_Counter_Expires_In_Minutes()
        __parser.AddParsedSubObject(__parsedValidator_HA_Counter_Expires_In_Minutes)

        __parsedCtrl__control158 = Me.__BuildControl__control158()
        __parser.AddParsedSubObject(__parsedCtrl__control158)

        __parsedValidator_HA_Counter_Expires_In_Seconds = Me.__BuildControlValidator_HA_Counter_Expires_In_Seconds()
        __parser.AddParsedSubObject(__parsedValidator_HA_Counter_Expires_In_Seconds)

        __parsedCtrl__control159 = Me.__BuildControl__control159()
        __parser.AddParsedSubObject(__parsedCtrl__control159)

        ' The summary comes after every validator, but its place in the markup does not limit
        ' which validators it reports.
        __parsedValidationSummary1 = Me.__BuildControlValidationSummary1()
        __parser.AddParsedSubObject(__parsedValidationSummary1)

        __parsedCtrl__control160 = Me.__BuildControl__control160()
        __parser.AddParsedSubObject(__parsedCtrl__control160)


        ' The form's own trace call runs only after all children are added.
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11228, 36549, False})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Closing body and html text, appended last by __BuildControlTree so it renders after the
    ''' form.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control161() As System.Web.UI.LiteralControl

        Dim __ctrl As System.Web.UI.LiteralControl


        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 47777, 20, True})
        Return __ctrl

    End Function

    ''' <summary>
    ''' Fills the page itself, given as __ctrl, with leading markup, the head, more markup, the form
    ''' and the closing tags, in that order.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControlTree(ByVal __ctrl As passwords_shared_addpermissions_aspx)

        Dim __parser As System.Web.UI.IParserAccessor
        ' View state for this page is always encrypted, whether or not any control asks for it.
        __ctrl.ViewStateEncryptionMode = System.Web.UI.ViewStateEncryptionMode.Always

        ' Culture is set before any child control is built.
        Me.InitializeCulture()

        Dim __parsedCtrl__control2 As System.Web.UI.LiteralControl
        __parsedCtrl__control2 = Me.__BuildControl__control2()

        ' The page is used as the parser target, so these five appends become the page's top-level
        ' controls in order.
        __parser = __ctrl
        __parser.AddParsedSubObject(__parsedCtrl__control2)

        Dim __parsedHead1 As System.Web.UI.HtmlControls.HtmlHead
        __parsedHead1 = Me.__BuildControlHead1()
        __parser.AddParsedSubObject(__parsedHead1)

        Dim __parsedCtrl__control7 As System.Web.UI.LiteralControl
        __parsedCtrl__control7 = Me.__BuildControl__control7()
        __parser.AddParsedSubObject(__parsedCtrl__control7)

        Dim __parsedform1 As System.Web.UI.HtmlControls.HtmlForm
        ' The whole form subtree, including every validator above, is built inside this one call
        ' before it is attached to the page.
        __parsedform1 = Me.__BuildControlform1()
        __parser.AddParsedSubObject(__parsedform1)

        Dim __parsedCtrl__control161 As System.Web.UI.LiteralControl
        ' Appended after the form so the document's closing tags come last in the output.
        __parsedCtrl__control161 = Me.__BuildControl__control161()
        __parser.AddParsedSubObject(__parsedCtrl__control161)

    End Sub

    ''' <summary>
    ''' Entry point for building the page. The base initialization runs first, then the string
    ''' resource is set, then the tree is built, then file dependencies are added.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Registers __stringResource at offset 0 before __BuildControlTree runs, so it is in place
        ' while the controls are being created.
        Me.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        ' Adds __fileDependencies to the page's dependency list after the tree exists.
        Me.AddWrappedFileDependencies(__fileDependencies)
        ' Set on the page after the tree is built. Child controls left at the default Inherit read
        ' this value when it is needed, so they also skip ASP.NET request validation for values
        ' they read.
        Me.ValidateRequestMode = System.Web.UI.ValidateRequestMode.Disabled
    End Sub

    ''' <summary>
    ''' Returns the same fixed constant on every call; nothing is computed at run time.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1302990198
    End Function

    ''' <summary>
    ''' Hands the request straight to the base page, which runs the page lifecycle, including
    ''' FrameworkInitialize above.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub

End Class
End Namespace
