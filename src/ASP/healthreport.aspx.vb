' Builds the server control tree for a health report page. The tree has a head with a stylesheet,
' scripts and inline styles, and a form. The form holds Telerik script and AJAX managers, an AJAX
' panel with four report sections, a log-size input with two validators, and the closing markup.
' FrameworkInitialize drives the build through __BuildControlTree, which calls one builder per
' node; each builder creates its control, stores it in the inherited field of the same name,
' attaches its children in markup order and returns it for its parent to add. Labels and the text
' box get no content here, so the inherited page logic supplies status, recommendation and size
' values. The constructor must run before FrameworkInitialize because it fills the shared
' dependency list that FrameworkInitialize registers.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()>
    Public Class help_healthreport_aspx
        Inherits Global.help_healthreport
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' Shared by every instance of the page type. It becomes True after the first constructor
        ''' computes the file dependency list, so later instances reuse __fileDependencies instead
        ''' of rebuilding it.
        ''' </summary>
        Private Shared __initialized As Boolean

        ''' <summary>
        ''' Holds the wrapped list returned by GetWrappedFileDependencies. It is typed as Object
        ''' because its only use is being handed back to AddWrappedFileDependencies in
        ''' FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' Resolved once, when the type is initialized. It stays Nothing if the tracing helper type
        ''' cannot be found, and __PageInspector_SetTraceData checks for that, so every trace call
        ''' made by the builders then does nothing.
        ''' </summary>
        Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub New()
            MyBase.New()
            ' Records the app-relative path of the markup this tree mirrors. The framework
            ' resolves relative and ~ URLs against it, such as the stylesheet and image paths set
            ' further down.
            Me.AppRelativeVirtualPath = "~/help/healthreport.aspx"
            ' Only the first instance builds the array. In Visual Basic an upper bound of 1 gives
            ' two slots, one for the markup file and one for its code file.
            If (__initialized = False) Then
                Dim dependencies(1) As String
                dependencies(0) = "~/help/healthreport.aspx"
                dependencies(1) = "~/help/healthreport.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is in seconds, so 30000000 lets a request run about 347 days before
            ' the server aborts it. This line sits outside the If block, so it runs on every
            ' construction, not just the first.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False turns off name-based wiring of handlers such as Page_Load. Any page
        ''' event logic must therefore be attached explicitly, for example with Handles clauses.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control2() As LiteralControl
            Dim __ctrl As LiteralControl
            ' The opening markup up to the html start tag. It renders first because
            ' __BuildControlTree adds it before the head.
            __ctrl = New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf)
            ' Hands the control and four position values to the tracing hook. On this page the
            ' last element is True for every literal fragment and False for every server control.
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 202, 68, True})
            Return __ctrl
        End Function

        Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
            ' Looks the helper type up by its assembly-qualified name with throwOnError and
            ' ignoreCase both False, so a missing assembly yields Nothing rather than an
            ' exception.
            Dim helperType As System.Type = System.Type.GetType("Microsoft.VisualStudio.Web.PageInspector.Runtime.WebForms.TraceHelpers, Microsoft.VisualStudio.Web.PageInspector.Tracing, Version=15.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperType IsNot Nothing Then
                ' GetMethod also returns Nothing when the type has no public method of that name,
                ' which leaves tracing switched off in the same way.
                Return helperType.GetMethod(helperName)
            Else
                Return Nothing
            End If
        End Function

        Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                ' Invoked with a Nothing target, so it only works when the helper is a shared
                ' method. The parameters array is passed through exactly as each builder made it.
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control3() As HtmlLink
            Dim __ctrl As HtmlLink
            ' HtmlLink resolves the ~ in Href against the application root at render time. The
            ' script paths in the next literal, by contrast, are emitted exactly as written.
            __ctrl = New HtmlLink()
            __ctrl.Href = "~/App_Themes/stylesheet-8000.css"
            ' rel and type have no typed properties on HtmlLink, so they are set through the
            ' attribute accessor and render as plain attributes.
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 306, 81, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control4() As LiteralControl
            Dim __ctrl As LiteralControl
            ' Loads jQuery before the second library script. The inline functions added later in
            ' the head call $, so this fragment must stay ahead of them.
            __ctrl = New LiteralControl(vbCrLf & "<script type=""text/javascript"" src=""/App_JScript/jquery-1.12.4.min.js""></script>" & vbCrLf &
                "<script type=""text/javascript"" src=""/App_JScript/cs_library-8397.min.js""></script>" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 387, 168, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control5() As HtmlTitle
            Dim __ctrl As HtmlTitle
            ' Left empty. Setting the page's Title property writes into this control, which the
            ' framework finds through the page header.
            __ctrl = New HtmlTitle()
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 555, 15, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControllitHead() As Literal
            Dim __ctrl As Literal
            __ctrl = New Literal()
            ' Storing the literal in the inherited field gives page logic a handle on it. Because
            ' it sits in the head after the title, any text assigned to it is emitted inside the
            ' head section.
            Me.litHead = __ctrl
            __ctrl.ID = "litHead"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 572, 43, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control6() As LiteralControl
            Dim __ctrl As LiteralControl
            ' The inline CSS hides the left, right and bottom edges of dock elements, restyles
            ' their title bar and defines fixed-width style classes. The script defines three
            ' client functions. updateClientTime writes the current time into the element with id
            ' WebTimeStart. roundTripFinished reads that value back and shows it in one alert,
            ' together with the two database times passed in and the current time.
            ' updateClientTime must run first, or the alert's web start line is blank.
            __ctrl = New LiteralControl(vbCrLf &
                "<style type=""text/css"">" & vbCrLf &
                "    .rdContent:hover" & vbCrLf &
                "    {" & vbCrLf &
                "        background-color: #f0f8ff;" & vbCrLf &
                "        cursor: pointer;" & vbCrLf &
                "    }" & vbCrLf &
                vbCrLf &
                "    .rdLeft, .rdRight, .rdBottom" & vbCrLf &
                "    {" & vbCrLf &
                "        display: none !important;" & vbCrLf &
                "    }" & vbCrLf &
                "    .RadDock" & vbCrLf &
                "    {" & vbCrLf &
                "        border: 1px solid #b7d2e6;" & vbCrLf &
                "        border-top: 0px;" & vbCrLf &
                "    }" & vbCrLf &
                "    " & vbCrLf &
                "    .rdTitleBar" & vbCrLf &
                "    {" & vbCrLf &
                "         display: block;" & vbCrLf &
                "         padding-left: 10px; " & vbCrLf &
                "    }" & vbCrLf &
                vbCrLf &
                "    .style3" & vbCrLf &
                "    {" & vbCrLf &
                "        width: 111px;" & vbCrLf &
                "        height: 10px;" & vbCrLf &
                "    }" & vbCrLf &
                "    .style4" & vbCrLf &
                "    {" & vbCrLf &
                "        width: 570px;" & vbCrLf &
                "    }" & vbCrLf &
                "    .style5" & vbCrLf &
                "    {" & vbCrLf &
                "        width: 5px;" & vbCrLf &
                "    }" & vbCrLf &
                "    .style7" & vbCrLf &
                "    {" & vbCrLf &
                "        text-align: left;" & vbCrLf &
                "        width: 12px;" & vbCrLf &
                "    }" & vbCrLf &
                "    .style8" & vbCrLf &
                "    {" & vbCrLf &
                "        text-align: left;" & vbCrLf &
                "        width: 10px;" & vbCrLf &
                "    }" & vbCrLf &
                "    .style9" & vbCrLf &
                "    {" & vbCrLf &
                "        width: 179px;" & vbCrLf &
                "        height: 10px;" & vbCrLf &
                "    }" & vbCrLf &
                "    .style10" & vbCrLf &
                "    {" & vbCrLf &
                "        width: 179px;" & vbCrLf &
                "        height: 10px;" & vbCrLf &
                "        font-weight: bold;" & vbCrLf &
                "    }" & vbCrLf &
                "    .style12" & vbCrLf &
                "    {" & vbCrLf &
                "        text-align: left;" & vbCrLf &
                "        width: 12px;" & vbCrLf &
                "        height: 10px;" & vbCrLf &
                "    }" & vbCrLf &
                "    .style13" & vbCrLf &
                "    {" & vbCrLf &
                "        height: 10px;" & vbCrLf &
                "    }" & vbCrLf &
                "    .style14" & vbCrLf &
                "    {" & vbCrLf &
                "        width: 179px;" & vbCrLf &
                "        height: 10px;" & vbCrLf &
                "    }" & vbCrLf &
                "    .style15" & vbCrLf &
                "    {" & vbCrLf &
                "        width: 100%;" & vbCrLf &
                "    }" & vbCrLf &
                "    .style16" & vbCrLf &
                "    {" & vbCrLf &
                "        width: 108%;" & vbCrLf &
                "        vertical-align: top;" & vbCrLf &
                "    }" & vbCrLf &
                "    .style17" & vbCrLf &
                "    {" & vbCrLf &
                "        width: 355px;" & vbCrLf &
                "    }" & vbCrLf &
                "</style>" & vbCrLf &
                "     <script type=""text/javascript"">" & vbCrLf &
                vbCrLf &
                "        function disableMainenanceMode() {" & vbCrLf &
                "            top.hideMaintenanceModeLabel();" & vbCrLf &
                "        }" & vbCrLf &
                vbCrLf &
                "        function updateClientTime() {" & vbCrLf &
                "            var d = new Date().format(""dd/MM/yyyy h:mm:ss tt"");" & vbCrLf &
                "            //var n = d.getTime();" & vbCrLf &
                "            $(""#WebTimeStart"").val(d);" & vbCrLf &
                vbCrLf &
                "            //window.location.href = document.getElementById('SpeedTestButton2').href;" & vbCrLf &
                "            //alert($(""#WebTimeStart"").val());" & vbCrLf &
                "        }" & vbCrLf &
                vbCrLf &
                "        function roundTripFinished(DBTimeStart, DBTimeFinish) {" & vbCrLf &
                "            var d = new Date().format(""dd/MM/yyyy h:mm:ss tt"");" & vbCrLf &
                "            var alertText = 'Web Start Time:           ' + $(""#WebTimeStart"").val() + '\n';" & vbCrLf &
                "            alertText = alertText + 'Database Start Time:   ' + DBTimeStart + '\n';" & vbCrLf &
                "            alertText = alertText + 'Database Finish Time: ' + DBTimeFinish + '\n';" & vbCrLf &
                "            alertText = alertText + 'Web Finish Time:         ' + d + '\n';" & vbCrLf &
                vbCrLf &
                "            alert(alertText);" & vbCrLf &
                "            //alert($(""#WebTimeStart"").val());" & vbCrLf &
                "        }" & vbCrLf &
                "        </script>" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 615, 2364, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlHead1() As HtmlHead
            Dim __ctrl As HtmlHead
            ' Built with the tag name head and registered as Head1. The page's Header property
            ' returns this control, and the title and theme stylesheets depend on it.
            __ctrl = New HtmlHead("head")
            Me.Head1 = __ctrl
            __ctrl.ID = "Head1"
            Dim __ctrl1 As HtmlLink = Me.__BuildControl__control3()
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            ' Children are appended in markup order: stylesheet link, scripts, title, the litHead
            ' slot, then inline styles and scripts. Reordering these calls reorders the rendered
            ' head.
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As LiteralControl = Me.__BuildControl__control4()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As HtmlTitle = Me.__BuildControl__control5()
            __parser.AddParsedSubObject(__ctrl3)
            Dim __ctrl4 As Literal = Me.__BuildControllitHead()
            __parser.AddParsedSubObject(__ctrl4)
            Dim __ctrl5 As LiteralControl = Me.__BuildControl__control6()
            __parser.AddParsedSubObject(__ctrl5)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 270, 2716, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control7() As LiteralControl
            Dim __ctrl As LiteralControl
            ' Opens the body. Only the form and the closing literal follow, so every server
            ' control after the head lives inside that single form.
            __ctrl = New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2986, 14, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control8() As LiteralControl
            Dim __ctrl As LiteralControl
            ' Whitespace-only fragments like this one only keep the rendered indentation. Removing
            ' them changes spacing in the output, not behavior.
            __ctrl = New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3032, 10, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlRadStyleSheetManager1() As Telerik.Web.UI.RadStyleSheetManager
            Dim __ctrl As Telerik.Web.UI.RadStyleSheetManager
            __ctrl = New Telerik.Web.UI.RadStyleSheetManager()
            ' The first server control placed in the form, ahead of the script manager and every
            ' other Telerik control.
            Me.RadStyleSheetManager1 = __ctrl
            __ctrl.ID = "RadStyleSheetManager1"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3042, 103, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control9() As LiteralControl
            Dim __ctrl As LiteralControl
            __ctrl = New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3145, 10, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlRadScriptManager1() As Telerik.Web.UI.RadScriptManager
            Dim __ctrl As Telerik.Web.UI.RadScriptManager
            ' A script manager has to exist in the form before any AJAX control initializes. That
            ' is why it is added ahead of RadAjaxManager1 and MainPanel.
            __ctrl = New Telerik.Web.UI.RadScriptManager()
            Me.RadScriptManager1 = __ctrl
            __ctrl.ID = "RadScriptManager1"
            ' AsyncPostBackTimeout is in seconds, so a partial postback may take up to 3600
            ' seconds, one hour, before it times out.
            __ctrl.AsyncPostBackTimeout = 3600
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3155, 119, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control10() As LiteralControl
            Dim __ctrl As LiteralControl
            __ctrl = New LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3274, 6, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control14() As Telerik.Web.UI.AjaxUpdatedControl
            Dim __ctrl As Telerik.Web.UI.AjaxUpdatedControl
            __ctrl = New Telerik.Web.UI.AjaxUpdatedControl()
            ' The target is named only by an ID string. That name is resolved when the AJAX
            ' manager runs, not while this tree is being built.
            __ctrl.ControlID = "WebTimeStart"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControl__control13(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            Dim __ctrl1 As Telerik.Web.UI.AjaxUpdatedControl = Me.__BuildControl__control14()
            __ctrl.Add(__ctrl1)
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control12() As Telerik.Web.UI.AjaxSetting
            Dim __ctrl As Telerik.Web.UI.AjaxSetting
            __ctrl = New Telerik.Web.UI.AjaxSetting()
            ' When the control with ID SpeedTestButton posts back, the control with ID
            ' WebTimeStart is refreshed through AJAX. This is the same element the client script
            ' writes the start time into.
            __ctrl.AjaxControlID = "SpeedTestButton"
            Me.__BuildControl__control13(__ctrl.UpdatedControls)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControl__control11(ByVal __ctrl As Telerik.Web.UI.AjaxSettingsCollection)
            Dim __ctrl1 As Telerik.Web.UI.AjaxSetting = Me.__BuildControl__control12()
            __ctrl.Add(__ctrl1)
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlRadAjaxManager1() As Telerik.Web.UI.RadAjaxManager
            Dim __ctrl As Telerik.Web.UI.RadAjaxManager
            __ctrl = New Telerik.Web.UI.RadAjaxManager()
            Me.RadAjaxManager1 = __ctrl
            ' The skin is applied before the ID and other settings. Any value assigned afterward
            ' in the builder therefore overrides the theme's skin value, and the same order is
            ' used for every skinned control below.
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "RadAjaxManager1"
            ' This timeout is set through the attribute accessor, not a typed property. It is
            ' stored as a string attribute on the manager and is separate from the numeric timeout
            ' set on RadScriptManager1.
            CType(__ctrl, IAttributeAccessor).SetAttribute("AsyncPostBackTimeout", "3600")
            Me.__BuildControl__control11(__ctrl.AjaxSettings)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3280, 420, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control15() As LiteralControl
            Dim __ctrl As LiteralControl
            ' Opens the outer container div. Its matching close is in the fragment built by
            ' control38, after the validators, so MainPanel and the validators both sit inside it.
            __ctrl = New LiteralControl(vbCrLf & "       <div id=""outerPageContainer"" class=""outerPageContainer"">" & vbCrLf & "         ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3700, 76, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control16() As LiteralControl
            Dim __ctrl As LiteralControl
            ' Opens the inner and padding containers and the title div inside MainPanel. The title
            ' div closes at the start of control17, right after the icon. The two containers close
            ' in control34, the panel's last fragment.
            __ctrl = New LiteralControl(vbCrLf &
                "        <div id=""innerPageContainer"" class=""innerPageContainer"" style=""overflow: visible;"">" & vbCrLf &
                "            <div id=""paddingContainer"" class=""paddingContainer"">" & vbCrLf &
                "    <div class=""title"">")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3900, 184, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlImage1() As Image
            Dim __ctrl As Image
            __ctrl = New Image()
            Me.Image1 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Image1"
            ' An app-relative URL; the Image control resolves the ~ against the application root
            ' when it renders.
            __ctrl.ImageUrl = "~/images/black-health-16.png"
            __ctrl.ImageAlign = ImageAlign.Baseline
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4084, 102, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control17() As LiteralControl
            Dim __ctrl As LiteralControl
            ' Closes the title and opens the first of four fieldsets. Each section has the same
            ' shape: a short explanation, then a table whose first row leaves the Status cell open
            ' for a label, and whose second row leaves a cell open for the recommendation heading
            ' and text.
            __ctrl = New LiteralControl("&nbsp;Passwordstate Health Report</div> " & vbCrLf &
                "    <div class=""line"" style=""width: 295px;""></div>   " & vbCrLf &
                "        <div style=""padding-bottom: 25px;"">" & vbCrLf &
                "            Below is some 'Health' information for Passwordstate, and any recommendations for issues which may need to be investigated, or for improving the performance of Passwordstate." & vbCrLf &
                "        </div>" & vbCrLf &
                vbCrLf &
                "         <fieldset style=""width: 940px;"">" & vbCrLf &
                "        <legend>Errors in the Error Console</legend>" & vbCrLf &
                "            <div style=""padding-top: 15px; padding-left: 5px;"">" & vbCrLf &
                "                The 'Error Console' you see in the Administration Navigation Tree to the left will report any errors which have occurred in Passwordstate. It is recommended that any errors being investigated, to ensure uninterrupted access to Passwordstate." & vbCrLf &
                "                <br /><br />" & vbCrLf &
                "                <table style=""padding: 0px; border: 0px;"">" & vbCrLf &
                "                    <tr>" & vbCrLf &
                "                        <td style=""vertical-align: top;""><strong>Status : </strong>")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4186, 968, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlErrorConsoleStatus() As Label
            Dim __ctrl As Label
            __ctrl = New Label()
            ' No text is set here, so the status cell stays blank unless page logic assigns a
            ' value through this field.
            Me.ErrorConsoleStatus = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "ErrorConsoleStatus"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5154, 62, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control18() As LiteralControl
            Dim __ctrl As LiteralControl
            ' Closes the status row and opens the recommendation cell. The same fragment shape
            ' follows each of the four status labels.
            __ctrl = New LiteralControl("</td>" & vbCrLf &
                "                        <td style=""vertical-align: top; width: 20px;"">&nbsp;</td>" & vbCrLf &
                "                        <td style=""vertical-align: top;""></td>" & vbCrLf &
                "                    </tr>" & vbCrLf &
                "                    <tr>" & vbCrLf &
                "                        <td style=""vertical-align: top;"">")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5216, 264, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control19() As LiteralControl
            Dim __ctrl As LiteralControl
            __ctrl = New LiteralControl("<strong>Recommendation : </strong>")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5543, 34, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlErrorConsoleRecommendationLabel() As Label
            Dim __ctrl As Label
            __ctrl = New Label()
            ' The bold heading is parsed into this label rather than placed beside it. It
            ' therefore shows and hides together with this label, independently of the
            ' recommendation text label that follows.
            Me.ErrorConsoleRecommendationLabel = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "ErrorConsoleRecommendationLabel"
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control19()
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5480, 109, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlErrorConsoleRecommendation() As Label
            Dim __ctrl As Label
            __ctrl = New Label()
            ' Holds the recommendation text itself. It renders right after the heading label, in
            ' the same table cell.
            Me.ErrorConsoleRecommendation = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "ErrorConsoleRecommendation"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5589, 70, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control20() As LiteralControl
            Dim __ctrl As LiteralControl
            ' Closes the first section's table and fieldset, then opens the queued email section
            ' with the same two-row layout.
            __ctrl = New LiteralControl("</td>" & vbCrLf &
                "                        <td style=""vertical-align: top; width: 20px;""></td>" & vbCrLf &
                "                        <td style=""vertical-align: top;""></td>" & vbCrLf &
                "                    </tr>" & vbCrLf &
                "                </table>" & vbCrLf &
                "            </div>" & vbCrLf &
                "        </fieldset> " & vbCrLf &
                vbCrLf &
                "        <br />" & vbCrLf &
                vbCrLf &
                "        <fieldset style=""width: 940px;"">" & vbCrLf &
                "        <legend>Excessive Queued Emails</legend>" & vbCrLf &
                "            <div style=""padding-top: 15px; padding-left: 5px;"">" & vbCrLf &
                "                If there are an excessive number of emails sitting in the queue, this may indicate the Passwordstate Windows Service is having issues sending these emails." & vbCrLf &
                "                <br /><br />" & vbCrLf &
                "                <table style=""padding: 0px; border: 0px;"">" & vbCrLf &
                "                    <tr>" & vbCrLf &
                "                        <td style=""vertical-align: top;""><strong>Status : </strong>")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5659, 792, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlQueuedEmailStatus() As Label
            Dim __ctrl As Label
            __ctrl = New Label()
            ' Plays the same role as ErrorConsoleStatus, for the queued email section.
            Me.QueuedEmailStatus = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "QueuedEmailStatus"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6451, 61, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control21() As LiteralControl
            Dim __ctrl As LiteralControl
            __ctrl = New LiteralControl("</td>" & vbCrLf &
                "                        <td style=""vertical-align: top; width: 20px;"">&nbsp;</td>" & vbCrLf &
                "                        <td style=""vertical-align: top;""></td>" & vbCrLf &
                "                    </tr>" & vbCrLf &
                "                    <tr>" & vbCrLf &
                "                        <td style=""vertical-align: top;"">")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6512, 264, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control22() As LiteralControl
            Dim __ctrl As LiteralControl
            __ctrl = New LiteralControl("<strong>Recommendation : </strong>")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6838, 34, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlQueuedEmailRecommendationLabel() As Label
            Dim __ctrl As Label
            __ctrl = New Label()
            ' Heading label for the queued email recommendation; its bold text is parsed into it,
            ' as with the error console section.
            Me.QueuedEmailRecommendationLabel = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "QueuedEmailRecommendationLabel"
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control22()
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6776, 108, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlQueuedEmailRecommendation() As Label
            Dim __ctrl As Label
            __ctrl = New Label()
            Me.QueuedEmailRecommendation = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "QueuedEmailRecommendation"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6884, 69, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control23() As LiteralControl
            Dim __ctrl As LiteralControl
            ' Closes the queued email section and opens the auditing records section, again with a
            ' status row and a recommendation row.
            __ctrl = New LiteralControl("</td>" & vbCrLf &
                "                        <td style=""vertical-align: top; width: 20px;""></td>" & vbCrLf &
                "                        <td style=""vertical-align: top;""></td>" & vbCrLf &
                "                    </tr>" & vbCrLf &
                "                </table>" & vbCrLf &
                "            </div>" & vbCrLf &
                "        </fieldset>" & vbCrLf &
                vbCrLf &
                "         <br />" & vbCrLf &
                "                " & vbCrLf &
                "        <fieldset style=""width: 940px;"">" & vbCrLf &
                "        <legend>Excessive Auditing Records</legend>" & vbCrLf &
                "            <div style=""padding-top: 15px; padding-left: 5px;"">" & vbCrLf &
                "                If there are an excessive number of auditing records in the database, this can effect performance of Passwordstate when accessing various screens." & vbCrLf &
                "                <br /><br />" & vbCrLf &
                "                <table style=""padding: 0px; border: 0px;"">" & vbCrLf &
                "                    <tr>" & vbCrLf &
                "                        <td style=""vertical-align: top;""><strong>Status : </strong>")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6953, 802, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlAuditingStatus() As Label
            Dim __ctrl As Label
            __ctrl = New Label()
            ' Status slot for the auditing section, filled only by page logic.
            Me.AuditingStatus = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "AuditingStatus"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7755, 58, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control24() As LiteralControl
            Dim __ctrl As LiteralControl
            __ctrl = New LiteralControl("</td>" & vbCrLf &
                "                        <td style=""vertical-align: top; width: 20px;"">&nbsp;</td>" & vbCrLf &
                "                        <td style=""vertical-align: top;""></td>" & vbCrLf &
                "                    </tr>" & vbCrLf &
                "                    <tr>" & vbCrLf &
                "                        <td style=""vertical-align: top;"">")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7813, 264, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control25() As LiteralControl
            Dim __ctrl As LiteralControl
            __ctrl = New LiteralControl("<strong>Recommendation : </strong>")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8136, 34, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlAuditingRecommendationLabel() As Label
            Dim __ctrl As Label
            __ctrl = New Label()
            ' Heading label for the auditing recommendation, which carries its own bold child
            ' text.
            Me.AuditingRecommendationLabel = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "AuditingRecommendationLabel"
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control25()
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8077, 105, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlAuditingRecommendation() As Label
            Dim __ctrl As Label
            __ctrl = New Label()
            Me.AuditingRecommendation = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "AuditingRecommendation"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8182, 66, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control26() As LiteralControl
            Dim __ctrl As LiteralControl
            ' Opens the last section, on the database transaction log. It differs from the other
            ' three by adding rows for a configurable size limit after the recommendation.
            __ctrl = New LiteralControl("</td>" & vbCrLf &
                "                        <td style=""vertical-align: top; width: 20px;""></td>" & vbCrLf &
                "                        <td style=""vertical-align: top;""></td>" & vbCrLf &
                "                    </tr>" & vbCrLf &
                "                </table>" & vbCrLf &
                "            </div>" & vbCrLf &
                "        </fieldset>" & vbCrLf &
                "          <br />" & vbCrLf &
                vbCrLf &
                "         <fieldset style=""width: 940px;"">" & vbCrLf &
                "        <legend>Database Transaction Log Size</legend>" & vbCrLf &
                "            <div style=""padding-top: 15px; padding-left: 5px;"">" & vbCrLf &
                "                If the Microsoft SQL Server transaction log file for your database grows too large, this can take up unnecessary space on your server, and also affect performance." & vbCrLf &
                "                <br /><br />" & vbCrLf &
                "                <table style=""padding: 0px; border: 0px;"">" & vbCrLf &
                "                    <tr>" & vbCrLf &
                "                        <td style=""vertical-align: top;""><strong>Status : </strong>")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8248, 806, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlDBLogStatus() As Label
            Dim __ctrl As Label
            __ctrl = New Label()
            ' Status slot for the transaction log section.
            Me.DBLogStatus = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "DBLogStatus"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9054, 55, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control27() As LiteralControl
            Dim __ctrl As LiteralControl
            __ctrl = New LiteralControl("</td>" & vbCrLf &
                "                        <td style=""vertical-align: top; width: 20px;"">&nbsp;</td>" & vbCrLf &
                "                        <td style=""vertical-align: top;""></td>" & vbCrLf &
                "                    </tr>" & vbCrLf &
                "                    <tr>" & vbCrLf &
                "                        <td style=""vertical-align: top;"">")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9109, 264, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control28() As LiteralControl
            Dim __ctrl As LiteralControl
            __ctrl = New LiteralControl("<strong>Recommendation : </strong>")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9429, 34, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlDBLogRecommendationLabel() As Label
            Dim __ctrl As Label
            __ctrl = New Label()
            ' Heading label for the transaction log recommendation.
            Me.DBLogRecommendationLabel = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "DBLogRecommendationLabel"
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control28()
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9373, 102, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlDBLogRecommendation() As Label
            Dim __ctrl As Label
            __ctrl = New Label()
            Me.DBLogRecommendation = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "DBLogRecommendation"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9475, 63, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control29() As LiteralControl
            Dim __ctrl As LiteralControl
            ' Adds a spacer row and an explanatory row, then leaves a cell open for the size text
            ' box, the MB unit and the Save button. The row text says 0 disables the check, and 0
            ' passes both validators defined at form level.
            __ctrl = New LiteralControl("</td>" & vbCrLf &
                "                        <td style=""vertical-align: top; width: 20px;""></td>" & vbCrLf &
                "                        <td style=""vertical-align: top;""></td>" & vbCrLf &
                "                    </tr>" & vbCrLf &
                "                    <tr>" & vbCrLf &
                "                        <td style=""vertical-align: top;"">&nbsp;</td>" & vbCrLf &
                "                        <td style=""vertical-align: top; width: 20px;""></td>" & vbCrLf &
                "                        <td style=""vertical-align: top;""></td>" & vbCrLf &
                "                    </tr>" & vbCrLf &
                "                    <tr>" & vbCrLf &
                "                        <td style=""vertical-align: top;"">To customize the size of the monitoring for the SQL Server Transaction Log, you can make changes below (setting to 0 means it will ignore this health check)</td>" & vbCrLf &
                "                        <td style=""vertical-align: top; width: 20px;""></td>" & vbCrLf &
                "                        <td style=""vertical-align: top;""></td>" & vbCrLf &
                "                    </tr>" & vbCrLf &
                "                     <tr>" & vbCrLf &
                "                        <td style=""vertical-align: top;"">")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9538, 937, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlHealthSQLLogSize() As TextBox
            Dim __ctrl As TextBox
            __ctrl = New TextBox()
            ' The box starts empty here and gets its value from page logic. If it is still empty
            ' when Save is clicked, RequiredFieldValidator1 fails.
            Me.HealthSQLLogSize = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "HealthSQLLogSize"
            ' MaxLength 100 limits only how many characters the browser accepts.
            ' RegularExpressionValidator1 is what restricts the content to digits.
            __ctrl.MaxLength = 100
            __ctrl.Width = New Unit(150.0R, UnitType.Pixel)
            __ctrl.Text = ""
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10475, 102, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control30() As LiteralControl
            Dim __ctrl As LiteralControl
            ' The unit text rendered between the box and the Save button, so the entered number
            ' reads as megabytes.
            __ctrl = New LiteralControl("&nbsp;MB&nbsp;&nbsp;&nbsp;")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10577, 26, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control31() As LiteralControl
            Dim __ctrl As LiteralControl
            __ctrl = New LiteralControl("Save")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10693, 4, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlSaveButton() As LinkButton
            Dim __ctrl As LinkButton
            __ctrl = New LinkButton()
            Me.SaveButton = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "SaveButton"
            __ctrl.CssClass = "stLink2"
            ' CausesValidation True makes a click run both validators on HealthSQLLogSize first.
            ' With client script, an invalid value stops the postback and shows the message box,
            ' because no ValidationGroup separates them.
            __ctrl.CausesValidation = True
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control31()
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10603, 111, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control32() As LiteralControl
            Dim __ctrl As LiteralControl
            ' Closes the last section's table and fieldset; the Return button follows directly
            ' after the spacing.
            __ctrl = New LiteralControl("</td>" & vbCrLf &
                "                        <td style=""vertical-align: top; width: 20px;""></td>" & vbCrLf &
                "                        <td style=""vertical-align: top;""></td>" & vbCrLf &
                "                    </tr>" & vbCrLf &
                "                </table>" & vbCrLf &
                "            </div>" & vbCrLf &
                "        </fieldset>" & vbCrLf &
                "          <br />" & vbCrLf &
                vbCrLf &
                "          ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10714, 272, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control33() As LiteralControl
            Dim __ctrl As LiteralControl
            __ctrl = New LiteralControl("Return Previous Screen")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11079, 22, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlReturnButton() As LinkButton
            Dim __ctrl As LinkButton
            __ctrl = New LinkButton()
            Me.ReturnButton = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "ReturnButton"
            __ctrl.CssClass = "stLink2"
            ' CausesValidation False lets this button post back even when the size box is empty or
            ' not numeric, so leaving the screen is not held up by the validators.
            __ctrl.CausesValidation = False
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control33()
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10986, 132, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control34() As LiteralControl
            Dim __ctrl As LiteralControl
            ' Closes the padding and inner containers opened in control16, which completes
            ' MainPanel's markup.
            __ctrl = New LiteralControl(vbCrLf & "         </div>" & vbCrLf & "        </div>" & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11118, 43, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlMainPanel() As Telerik.Web.UI.RadAjaxPanel
            Dim __ctrl As Telerik.Web.UI.RadAjaxPanel
            __ctrl = New Telerik.Web.UI.RadAjaxPanel()
            ' Wraps every report section, the size box and both buttons, so postbacks from inside
            ' it go out as AJAX requests and refresh this panel. The validators and the summary
            ' are built outside it, directly in the form.
            Me.MainPanel = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "MainPanel"
            __ctrl.Width = New Unit(100.0R, UnitType.Percentage)
            __ctrl.Height = New Unit(100.0R, UnitType.Percentage)
            __ctrl.CssClass = "mainPanel"
            ' 100 percent width and height, plus overflow auto, make the panel fill its container
            ' and scroll its content instead of stretching the page.
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "overflow: auto;")
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control16()
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            ' Children are added in markup order: container opening, icon, section fragments with
            ' their labels, the size row, the buttons and the closing fragment. Each label must
            ' stay between the two literal fragments that open and close its table cell, or the
            ' table markup breaks apart.
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As Image = Me.__BuildControlImage1()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As LiteralControl = Me.__BuildControl__control17()
            __parser.AddParsedSubObject(__ctrl3)
            Dim __ctrl4 As Label = Me.__BuildControlErrorConsoleStatus()
            __parser.AddParsedSubObject(__ctrl4)
            Dim __ctrl5 As LiteralControl = Me.__BuildControl__control18()
            __parser.AddParsedSubObject(__ctrl5)
            Dim __ctrl6 As Label = Me.__BuildControlErrorConsoleRecommendationLabel()
            __parser.AddParsedSubObject(__ctrl6)
            Dim __ctrl7 As Label = Me.__BuildControlErrorConsoleRecommendation()
            __parser.AddParsedSubObject(__ctrl7)
            Dim __ctrl8 As LiteralControl = Me.__BuildControl__control20()
            __parser.AddParsedSubObject(__ctrl8)
            Dim __ctrl9 As Label = Me.__BuildControlQueuedEmailStatus()
            __parser.AddParsedSubObject(__ctrl9)
            Dim __ctrl10 As LiteralControl = Me.__BuildControl__control21()
            __parser.AddParsedSubObject(__ctrl10)
            Dim __ctrl11 As Label = Me.__BuildControlQueuedEmailRecommendationLabel()
            __parser.AddParsedSubObject(__ctrl11)
            Dim __ctrl12 As Label = Me.__BuildControlQueuedEmailRecommendation()
            __parser.AddParsedSubObject(__ctrl12)
            Dim __ctrl13 As LiteralControl = Me.__BuildControl__control23()
            __parser.AddParsedSubObject(__ctrl13)
            Dim __ctrl14 As Label = Me.__BuildControlAuditingStatus()
            __parser.AddParsedSubObject(__ctrl14)
            Dim __ctrl15 As LiteralControl = Me.__BuildControl__control24()
            __parser.AddParsedSubObject(__ctrl15)
            Dim __ctrl16 As Label = Me.__BuildControlAuditingRecommendationLabel()
            __parser.AddParsedSubObject(__ctrl16)
            Dim __ctrl17 As Label = Me.__BuildControlAuditingRecommendation()
            __parser.AddParsedSubObject(__ctrl17)
            Dim __ctrl18 As LiteralControl = Me.__BuildControl__control26()
            __parser.AddParsedSubObject(__ctrl18)
            Dim __ctrl19 As Label = Me.__BuildControlDBLogStatus()
            __parser.AddParsedSubObject(__ctrl19)
            Dim __ctrl20 As LiteralControl = Me.__BuildControl__control27()
            __parser.AddParsedSubObject(__ctrl20)
            Dim __ctrl21 As Label = Me.__BuildControlDBLogRecommendationLabel()
            __parser.AddParsedSubObject(__ctrl21)
            Dim __ctrl22 As Label = Me.__BuildControlDBLogRecommendation()
            __parser.AddParsedSubObject(__ctrl22)
            Dim __ctrl23 As LiteralControl = Me.__BuildControl__control29()
            __parser.AddParsedSubObject(__ctrl23)
            Dim __ctrl24 As TextBox = Me.__BuildControlHealthSQLLogSize()
            __parser.AddParsedSubObject(__ctrl24)
            Dim __ctrl25 As LiteralControl = Me.__BuildControl__control30()
            __parser.AddParsedSubObject(__ctrl25)
            Dim __ctrl26 As LinkButton = Me.__BuildControlSaveButton()
            __parser.AddParsedSubObject(__ctrl26)
            Dim __ctrl27 As LiteralControl = Me.__BuildControl__control32()
            __parser.AddParsedSubObject(__ctrl27)
            Dim __ctrl28 As LinkButton = Me.__BuildControlReturnButton()
            __parser.AddParsedSubObject(__ctrl28)
            Dim __ctrl29 As LiteralControl = Me.__BuildControl__control34()
            __parser.AddParsedSubObject(__ctrl29)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3776, 7408, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control35() As LiteralControl
            Dim __ctrl As LiteralControl
            __ctrl = New LiteralControl(vbCrLf & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11184, 16, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlRequiredFieldValidator1() As RequiredFieldValidator
            Dim __ctrl As RequiredFieldValidator
            __ctrl = New RequiredFieldValidator()
            Me.RequiredFieldValidator1 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "RequiredFieldValidator1"
            ' Fails only when the trimmed text equals the initial value, which is empty by
            ' default. Whitespace-only input therefore fails too.
            __ctrl.ControlToValidate = "HealthSQLLogSize"
            ' Display None renders nothing beside the field. The message reaches the user only
            ' through ValidationSummary1.
            __ctrl.Display = ValidatorDisplay.None
            __ctrl.ErrorMessage = "SQL Transaction Log Size is a required field"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11200, 213, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control36() As LiteralControl
            Dim __ctrl As LiteralControl
            __ctrl = New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11413, 10, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlRegularExpressionValidator1() As RegularExpressionValidator
            Dim __ctrl As RegularExpressionValidator
            __ctrl = New RegularExpressionValidator()
            Me.RegularExpressionValidator1 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "RegularExpressionValidator1"
            __ctrl.ControlToValidate = "HealthSQLLogSize"
            __ctrl.Display = ValidatorDisplay.None
            ' This validator accepts only a match that covers the whole text, so \b\d+\b reduces
            ' to digits only: 250 passes, while 25a, 2.5 and -5 fail. Empty text is skipped by
            ' this validator, which is why the required field validator is paired with it.
            __ctrl.ValidationExpression = "\b\d+\b"
            __ctrl.ErrorMessage = "Please enter a positive integer value for the SQL Transaction Log Size"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11423, 282, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control37() As LiteralControl
            Dim __ctrl As LiteralControl
            __ctrl = New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11705, 10, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlValidationSummary1() As ValidationSummary
            Dim __ctrl As ValidationSummary
            __ctrl = New ValidationSummary()
            Me.ValidationSummary1 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "ValidationSummary1"
            __ctrl.Height = New Unit(67.0R, UnitType.Pixel)
            __ctrl.ShowMessageBox = True
            ' With ShowMessageBox True and ShowSummary False, errors appear only in a browser
            ' alert. An empty box shows just the required-field message, and 25a shows just the
            ' positive integer message.
            __ctrl.ShowSummary = False
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11715, 120, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control38() As LiteralControl
            Dim __ctrl As LiteralControl
            ' Closes the outer container opened in control15, after the validators and summary.
            __ctrl = New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "   " & vbCrLf & "     ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11835, 28, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControlform1() As HtmlForm
            Dim __ctrl As HtmlForm
            __ctrl = New HtmlForm()
            ' The single server form. The builder adds the stylesheet and script managers first,
            ' then the AJAX manager, the outer container with MainPanel, and the validators and
            ' summary last.
            Me.form1 = __ctrl
            __ctrl.ID = "form1"
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control8()
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As Telerik.Web.UI.RadStyleSheetManager = Me.__BuildControlRadStyleSheetManager1()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As LiteralControl = Me.__BuildControl__control9()
            __parser.AddParsedSubObject(__ctrl3)
            Dim __ctrl4 As Telerik.Web.UI.RadScriptManager = Me.__BuildControlRadScriptManager1()
            __parser.AddParsedSubObject(__ctrl4)
            Dim __ctrl5 As LiteralControl = Me.__BuildControl__control10()
            __parser.AddParsedSubObject(__ctrl5)
            Dim __ctrl6 As Telerik.Web.UI.RadAjaxManager = Me.__BuildControlRadAjaxManager1()
            __parser.AddParsedSubObject(__ctrl6)
            Dim __ctrl7 As LiteralControl = Me.__BuildControl__control15()
            __parser.AddParsedSubObject(__ctrl7)
            Dim __ctrl8 As Telerik.Web.UI.RadAjaxPanel = Me.__BuildControlMainPanel()
            __parser.AddParsedSubObject(__ctrl8)
            Dim __ctrl9 As LiteralControl = Me.__BuildControl__control35()
            __parser.AddParsedSubObject(__ctrl9)
            Dim __ctrl10 As RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator1()
            __parser.AddParsedSubObject(__ctrl10)
            Dim __ctrl11 As LiteralControl = Me.__BuildControl__control36()
            __parser.AddParsedSubObject(__ctrl11)
            Dim __ctrl12 As RegularExpressionValidator = Me.__BuildControlRegularExpressionValidator1()
            __parser.AddParsedSubObject(__ctrl12)
            Dim __ctrl13 As LiteralControl = Me.__BuildControl__control37()
            __parser.AddParsedSubObject(__ctrl13)
            Dim __ctrl14 As ValidationSummary = Me.__BuildControlValidationSummary1()
            __parser.AddParsedSubObject(__ctrl14)
            Dim __ctrl15 As LiteralControl = Me.__BuildControl__control38()
            __parser.AddParsedSubObject(__ctrl15)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3000, 8870, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Function __BuildControl__control39() As LiteralControl
            Dim __ctrl As LiteralControl
            ' Closes the body and html elements opened at the top of the tree.
            __ctrl = New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11870, 18, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControlTree(ByVal __ctrl As help_healthreport_aspx)
            ' Sets the page to encrypt view state on every request, whatever individual controls
            ' ask for. It is set before any child control exists.
            __ctrl.ViewStateEncryptionMode = System.Web.UI.ViewStateEncryptionMode.Always
            ' Runs culture setup before any control is built, so controls created afterward
            ' already see the culture it sets.
            Me.InitializeCulture()
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control2()
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            ' Top-level order is the doctype literal, the head, the body opening, the form and the
            ' closing literal, matching the document's element nesting.
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As HtmlHead = Me.__BuildControlHead1()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As LiteralControl = Me.__BuildControl__control7()
            __parser.AddParsedSubObject(__ctrl3)
            Dim __ctrl4 As HtmlForm = Me.__BuildControlform1()
            __parser.AddParsedSubObject(__ctrl4)
            Dim __ctrl5 As LiteralControl = Me.__BuildControl__control39()
            __parser.AddParsedSubObject(__ctrl5)
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base call runs first, then the tree is built on this instance. Every inherited
            ' control field is therefore assigned before any later page event reads it.
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
            ' Registers the dependency list built in the constructor. The list is already filled
            ' at this point because construction always precedes this call.
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation. Form, query string and cookie values are checked for
            ' markup-like content when the page first reads them, and a rejected value raises an
            ' exception instead of reaching the handlers.
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed value the framework uses to identify this page type when view state
            ' is validated.
            Return -1480335038
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Only delegates. The base class runs the request lifecycle, and that lifecycle is
            ' what calls FrameworkInitialize above.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
