' Builds the fixed control tree of an ASP.NET Web Forms alert page that shows a label message
' inside a Telerik RadWindow popup and lets the user close it. FrameworkInitialize calls
' __BuildControlTree, which nests the head, body and form content by calling one builder per
' control and adding each result to its parent with AddParsedSubObject, so the order of calls is
' the render order. Literal markup fragments open and close HTML elements across separate
' controls, so sibling order inside each parent must be kept. Every builder hands its control to
' __PageInspector_SetTraceData, which forwards it to a tracing helper found by reflection and does
' nothing when that helper cannot be loaded.
Imports System.Reflection
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope>
    Partial Public Class passwords_shared_accessexistsalert_aspx
        Inherits Global.passwords_Shared_accessexistsalert

        ''' <summary>
        ''' Set by the first constructed instance, so the dependency list is built once per
        ''' application domain and later instances reuse __fileDependencies.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the wrapped list from GetWrappedFileDependencies; FrameworkInitialize registers it
        ''' on every request so that changes to the markup or code-behind file are tracked.
        ''' </summary>
        Private Shared __fileDependencies As Object
        ''' <summary>
        ''' Resolved once when the type is initialized. It stays Nothing when the tracing assembly
        ''' or its SetTraceData method is unavailable, which turns every trace call into a no-op.
        ''' </summary>
        Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")

        <DebuggerNonUserCode>
        Public Sub New()
            ' Sets the app-relative path first, so the page identifies itself by its .aspx
            ' location.
            Me.AppRelativeVirtualPath = "~/passwords/shared/accessexistsalert.aspx"
            If Not __initialized Then
                ' Two entries: the markup file and then its code-behind.
                Dim dependencies As String() = New String(1) {}
                dependencies(0) = "~/passwords/shared/accessexistsalert.aspx"
                dependencies(1) = "~/passwords/shared/accessexistsalert.aspx.vb"
                __fileDependencies = GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is measured in seconds, so this value lets a request on this page run
            ' far longer than usual before the server ends it.
            Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False turns off automatic wiring of page event handlers by name, so handlers
        ''' such as Page_Load run only if they are attached explicitly, for example with Handles
        ''' clauses.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode>
        Private Function __BuildControl__control2() As LiteralControl
            ' Opens the document with the doctype and the html element; __BuildControl__control17
            ' writes the matching closing tags.
            Dim control As New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf)
            ' The fixed arguments sent with each control go to the tracing helper unchanged; on
            ' this page the trailing Boolean is True for literal text and False for server
            ' controls.
            Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 224, 68, True})
            Return control
        End Function

        Private Shared Function __PageInspector_LoadHelper(helperName As String) As MethodInfo
            ' Passing False for throwOnError and ignoreCase makes GetType return Nothing instead
            ' of throwing when the assembly cannot be found, so the page still runs without the
            ' tracing tools installed.
            Dim helperType As Type = Type.GetType("Microsoft.VisualStudio.Web.PageInspector.Runtime.WebForms.TraceHelpers, Microsoft.VisualStudio.Web.PageInspector.Tracing, Version=15.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperType IsNot Nothing Then
                ' GetMethod looks up a public method by its exact name and yields Nothing if there
                ' is none.
                Return helperType.GetMethod(helperName)
            Else
                Return Nothing
            End If
        End Function

        Private Sub __PageInspector_SetTraceData(parameters As Object())
            ' Invoking with a Nothing target calls the helper as a shared method, so the
            ' parameters must match its signature in count and order.
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        <DebuggerNonUserCode>
        Private Function __BuildControl__control3() As HtmlLink
            Dim link As New HtmlLink()
            ' The ~ prefix is resolved against the application root when the link renders, unlike
            ' the script paths in __BuildControl__control4, which are absolute from the site root.
            link.Href = "~/App_Themes/stylesheet-8000.css"
            ' HtmlLink has no typed properties for rel and type, so they go through
            ' IAttributeAccessor and render as plain attributes.
            DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Me.__PageInspector_SetTraceData(New Object() {link, Nothing, 328, 81, False})
            Return link
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control4() As LiteralControl
            ' jQuery is included before the inline script in RadCodeBlock1, because that script
            ' calls $ on document ready.
            Dim control As New LiteralControl(vbCrLf & "<script type=""text/javascript"" src=""/App_JScript/jquery-1.9.1.min.js""></script>" & vbCrLf &
                "<script type=""text/javascript"" src=""/App_JScript/cs_library-8397.min.js""></script>" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 409, 171, True})
            Return control
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control5() As HtmlTitle
            ' The title element is created empty; its text is not set here.
            Dim title As New HtmlTitle()
            Me.__PageInspector_SetTraceData(New Object() {title, Nothing, 580, 15, False})
            Return title
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControllitHead() As Literal
            Dim control As New Literal()
            ' Stores the control in the page's litHead field so other page code can inject markup
            ' at this spot in the head, after the title and before the inline styles.
            litHead = control
            control.ID = "litHead"
            Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 597, 43, False})
            Return control
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control6() As LiteralControl
            ' Giving html, body and form full height with no margin or padding lets the 100%
            ' height of MainPanel resolve against the popup frame.
            Dim control As New LiteralControl(vbCrLf & "<style type=""text/css"">" & vbCrLf &
                "    html,body,form " & vbCrLf &
                "    { " & vbCrLf &
                "    overflow: auto; " & vbCrLf &
                "    padding: 0;" & vbCrLf &
                "    margin: 0;" & vbCrLf &
                "    height: 100%; " & vbCrLf &
                "} " & vbCrLf &
                "</style>" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 640, 149, True})
            Return control
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control7() As LiteralControl
            ' ResizeWindow runs on document ready. It measures innerPageContainer and sizes the
            ' hosting RadWindow to that height plus 75 pixels. For example, an inner height of 500
            ' gives 575. In an 800 pixel top window that height is applied directly. In a 540
            ' pixel window it is too tall, so overflow is enabled, the container grows to 575 and
            ' the window is set to 520. GetRadWindow checks window.radWindow and then
            ' frameElement.radWindow. Close_Window closes the window, passing "Confirmed".
            Dim control As New LiteralControl(vbCrLf & "<script type=""text/javascript"">" & vbCrLf &
                vbCrLf &
                "    $(document).ready(function () {" & vbCrLf &
                "        ResizeWindow();" & vbCrLf &
                "    });" & vbCrLf &
                vbCrLf &
                "    function ResizeWindow() {" & vbCrLf &
                "        //Get the Rad Window" & vbCrLf &
                "        var oWindow = GetRadWindow();" & vbCrLf &
                "        var BrowserHeight = $(window.top).height();" & vbCrLf &
                vbTab & "    var x = $('#innerPageContainer').outerHeight();" & vbCrLf &
                vbTab & "    var requiredHeight = x + 75; //Add extra height for the footer" & vbCrLf &
                vbCrLf &
                vbTab & "    if (requiredHeight > BrowserHeight) {" & vbCrLf &
                vbTab & "        //Since the RadWindow is higher than the browser window, we need to allow overflow to occur" & vbCrLf &
                vbTab & "        changecss('html', 'overflow', 'auto')" & vbCrLf &
                vbTab & "        changecss('body', 'overflow', 'auto')" & vbCrLf &
                vbTab & "        changecss('form', 'overflow', 'auto')" & vbCrLf &
                vbTab & "        $('#innerPageContainer').height(requiredHeight); //Give the innerpage a little more height so we can see the entire page when scrolling occurs" & vbCrLf &
                vbTab & "        oWindow.set_height(BrowserHeight - 20);" & vbCrLf &
                vbTab & "    }" & vbCrLf &
                vbTab & "    else {" & vbCrLf &
                vbTab & "        oWindow.set_height(requiredHeight);" & vbCrLf &
                vbTab & "    }" & vbCrLf &
                vbCrLf &
                vbTab & "    oWindow.center();" & vbCrLf &
                "    }" & vbCrLf &
                vbCrLf &
                "    //This code is used to provide a reference to the radwindow ""wrapper""" & vbCrLf &
                "    function GetRadWindow() {" & vbCrLf &
                "        var oWindow = null;" & vbCrLf &
                "        if (window.radWindow) oWindow = window.radWindow;" & vbCrLf &
                "        else if (window.frameElement.radWindow) oWindow = window.frameElement.radWindow;" & vbCrLf &
                "        return oWindow;" & vbCrLf &
                "    }" & vbCrLf &
                vbCrLf &
                "    function Close_Window() {" & vbCrLf &
                "        var oWindow = GetRadWindow();" & vbCrLf &
                "        oWindow.close(""Confirmed"");" & vbCrLf &
                "    }" & vbCrLf &
                vbTab & vbCrLf &
                vbTab & "</script>" & vbCrLf &
                vbTab)
            Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 845, 1439, True})
            Return control
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlRadCodeBlock1() As Telerik.Web.UI.RadCodeBlock
            ' The script literal is the block's only child, and the block is the last child of the
            ' head, so the script follows the stylesheet and the jQuery include.
            Dim codeBlock As New Telerik.Web.UI.RadCodeBlock()
            RadCodeBlock1 = codeBlock
            codeBlock.ID = "RadCodeBlock1"
            Dim script As LiteralControl = __BuildControl__control7()
            Dim parser As IParserAccessor = codeBlock
            parser.AddParsedSubObject(script)
            Me.__PageInspector_SetTraceData(New Object() {codeBlock, Nothing, 789, 1518, False})
            Return codeBlock
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlHead1() As HtmlHead
            ' Passing "head" sets the tag name. Children are then added in document order:
            ' stylesheet link, script includes, title, litHead, inline styles and the code block.
            Dim head As New HtmlHead("head")
            Head1 = head
            head.ID = "Head1"
            Dim styleLink As HtmlLink = __BuildControl__control3()
            Dim scripts As LiteralControl
            Dim title As HtmlTitle
            Dim headLiteral As Literal
            Dim styles As LiteralControl
            Dim codeBlock As Telerik.Web.UI.RadCodeBlock
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(styleLink)
            scripts = __BuildControl__control4()
            parser.AddParsedSubObject(scripts)
            title = __BuildControl__control5()
            parser.AddParsedSubObject(title)
            headLiteral = __BuildControllitHead()
            parser.AddParsedSubObject(headLiteral)
            styles = __BuildControl__control6()
            parser.AddParsedSubObject(styles)
            codeBlock = __BuildControlRadCodeBlock1()
            parser.AddParsedSubObject(codeBlock)
            Me.__PageInspector_SetTraceData(New Object() {head, Nothing, 292, 2024, False})
            Return head
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control8() As LiteralControl
            ' The body opens here and is closed by __BuildControl__control17, so the form must be
            ' added between the two.
            Dim control As New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 2316, 14, True})
            Return control
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control9() As LiteralControl
            Dim control As New LiteralControl(vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 2362, 2, True})
            Return control
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlRadScriptManager1() As Telerik.Web.UI.RadScriptManager
            ' The script manager is added to the form before the ajax manager and MainPanel, which
            ' rely on it appearing earlier in the control tree.
            Dim scriptManager As New Telerik.Web.UI.RadScriptManager()
            RadScriptManager1 = scriptManager
            scriptManager.ID = "RadScriptManager1"
            ' AsyncPostBackTimeout is in seconds, so a partial postback may run for up to an hour
            ' before the client gives up.
            scriptManager.AsyncPostBackTimeout = 3600
            Me.__PageInspector_SetTraceData(New Object() {scriptManager, Nothing, 2364, 119, False})
            Return scriptManager
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control10() As LiteralControl
            Dim control As New LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 2483, 6, True})
            Return control
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlRadAjaxManager1() As Telerik.Web.UI.RadAjaxManager
            Dim ajaxManager As New Telerik.Web.UI.RadAjaxManager()
            RadAjaxManager1 = ajaxManager
            ' The page's stylesheet theme skin is applied before the ID and other values are set,
            ' so those explicit values take precedence over the skin.
            ajaxManager.ApplyStyleSheetSkin(Me)
            ajaxManager.ID = "RadAjaxManager1"
            ' Set through IAttributeAccessor, so the value is stored as a string attribute instead
            ' of being assigned to a typed property, as the script manager's timeout is.
            DirectCast(ajaxManager, IAttributeAccessor).SetAttribute("AsyncPostBackTimeout", "3600")
            Me.__PageInspector_SetTraceData(New Object() {ajaxManager, Nothing, 2489, 172, False})
            Return ajaxManager
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control11() As LiteralControl
            ' Opens outerPageContainer, which __BuildControl__control16 closes after MainPanel;
            ' the inline overflow rule keeps the container scrollable.
            Dim control As New LiteralControl(vbCrLf & "<div id=""outerPageContainer"" class=""outerPageContainer"" style=""overflow: auto !important;"">" & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 2661, 103, True})
            Return control
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control12() As LiteralControl
            ' Opens innerPageContainer, whose height ResizeWindow measures, then paddingContainer
            ' and the title div. Control13 closes the title and control14 closes both containers,
            ' so these literals must stay in sequence.
            Dim control As New LiteralControl(vbCrLf & "        <div id=""innerPageContainer"" class=""innerPageContainer"">" & vbCrLf &
                "     <div id=""paddingContainer"" class=""paddingContainer"">" & vbCrLf &
                "    <div class=""title"">")
            Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 2864, 150, True})
            Return control
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlImage2() As System.Web.UI.WebControls.Image
            Dim image As New System.Web.UI.WebControls.Image()
            Image2 = image
            image.ApplyStyleSheetSkin(Me)
            image.ID = "Image2"
            ' The ~ path is resolved against the application root, and Baseline alignment keeps
            ' the icon in line with the title text that follows it.
            image.ImageUrl = "~/images/black-view-members-16.png"
            image.ImageAlign = ImageAlign.Baseline
            Me.__PageInspector_SetTraceData(New Object() {image, Nothing, 3014, 108, False})
            Return image
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control13() As LiteralControl
            ' Finishes the title with two non-breaking spaces after the icon, then opens an inline
            ' div that holds AccessAlertLabel; control14 closes that div.
            Dim control As New LiteralControl("&nbsp;&nbsp;Access Exists Alert</div> " & vbCrLf &
                "    <div class=""line"" style=""width: 220px;""></div>  " & vbCrLf &
                "        <br />" & vbCrLf &
                "        <div style=""display: inline;"">" & vbCrLf &
                "            ")
            Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 3122, 162, True})
            Return control
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlAccessAlertLabel() As Label
            Dim label As New Label()
            ' No text is set here, so the label stays empty unless page code fills it through the
            ' AccessAlertLabel field.
            AccessAlertLabel = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "AccessAlertLabel"
            Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 3284, 60, False})
            Return label
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control14() As LiteralControl
            ' Closes the inline div, paddingContainer and innerPageContainer, then opens
            ' popupFooter, which control15 closes after CloseButton.
            Dim control As New LiteralControl(vbCrLf & "        </div>" & vbCrLf &
                vbCrLf &
                "        <br /><br /><br />" & vbCrLf &
                vbCrLf &
                "    " & vbCrLf &
                "     </div>" & vbCrLf &
                "            </div>" & vbCrLf &
                "    <div id=""popupFooter"" class=""popupFooter"">" & vbCrLf &
                "    ")
            Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 3344, 141, True})
            Return control
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlCloseButton() As LinkButton
            Dim button As New LinkButton()
            CloseButton = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "CloseButton"
            button.CssClass = "stLink2"
            button.Text = "Close"
            ' On the client, the click runs Close_Window from the script in RadCodeBlock1, which
            ' closes the RadWindow with the "Confirmed" argument.
            button.OnClientClick = "Close_Window();"
            ' The style is set as a raw attribute and rendered exactly as given.
            DirectCast(button, IAttributeAccessor).SetAttribute("style", "margin-right: 30px;")
            Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 3485, 157, False})
            Return button
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control15() As LiteralControl
            ' Closes popupFooter; this is the last child of MainPanel.
            Dim control As New LiteralControl("    " & vbCrLf & "    </div> " & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 3642, 23, True})
            Return control
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlMainPanel() As Telerik.Web.UI.RadAjaxPanel
            Dim panel As New Telerik.Web.UI.RadAjaxPanel()
            MainPanel = panel
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "MainPanel"
            Dim innerStart As LiteralControl
            Dim image As System.Web.UI.WebControls.Image
            Dim titleEnd As LiteralControl
            Dim label As Label
            Dim footerStart As LiteralControl
            Dim button As LinkButton
            Dim footerEnd As LiteralControl
            Dim parser As IParserAccessor
            ' Full width and height, together with the 100% height rule on html, body and form,
            ' let the panel fill the popup.
            panel.Width = New Unit(100.0R, UnitType.Percentage)
            panel.Height = New Unit(100.0R, UnitType.Percentage)
            panel.CssClass = "mainPanel"
            ' Children are added in the order their markup must appear; moving one would unbalance
            ' the divs that the literals open and close.
            innerStart = __BuildControl__control12()
            parser = panel
            parser.AddParsedSubObject(innerStart)
            image = __BuildControlImage2()
            parser.AddParsedSubObject(image)
            titleEnd = __BuildControl__control13()
            parser.AddParsedSubObject(titleEnd)
            label = __BuildControlAccessAlertLabel()
            parser.AddParsedSubObject(label)
            footerStart = __BuildControl__control14()
            parser.AddParsedSubObject(footerStart)
            button = __BuildControlCloseButton()
            parser.AddParsedSubObject(button)
            footerEnd = __BuildControl__control15()
            parser.AddParsedSubObject(footerEnd)
            Me.__PageInspector_SetTraceData(New Object() {panel, Nothing, 2764, 924, False})
            Return panel
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control16() As LiteralControl
            ' Closes outerPageContainer, which control11 opened before MainPanel.
            Dim control As New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 3688, 18, True})
            Return control
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlform1() As HtmlForm
            Dim form As New HtmlForm()
            ' The form receives, in order: a line break, the script manager, spacing, the ajax
            ' manager, the start of the outer container, MainPanel and the end of the outer
            ' container.
            form1 = form
            form.ID = "form1"
            Dim formStart As LiteralControl = __BuildControl__control9()
            Dim scriptManager As Telerik.Web.UI.RadScriptManager
            Dim afterScriptManager As LiteralControl
            Dim ajaxManager As Telerik.Web.UI.RadAjaxManager
            Dim outerStart As LiteralControl
            Dim panel As Telerik.Web.UI.RadAjaxPanel
            Dim outerEnd As LiteralControl
            Dim parser As IParserAccessor = form
            parser.AddParsedSubObject(formStart)
            scriptManager = __BuildControlRadScriptManager1()
            parser.AddParsedSubObject(scriptManager)
            afterScriptManager = __BuildControl__control10()
            parser.AddParsedSubObject(afterScriptManager)
            ajaxManager = __BuildControlRadAjaxManager1()
            parser.AddParsedSubObject(ajaxManager)
            outerStart = __BuildControl__control11()
            parser.AddParsedSubObject(outerStart)
            panel = __BuildControlMainPanel()
            parser.AddParsedSubObject(panel)
            outerEnd = __BuildControl__control16()
            parser.AddParsedSubObject(outerEnd)
            Me.__PageInspector_SetTraceData(New Object() {form, Nothing, 2330, 1383, False})
            Return form
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control17() As LiteralControl
            Dim control As New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 3713, 22, True})
            Return control
        End Function

        <DebuggerNonUserCode>
        Private Sub __BuildControlTree(__ctrl As passwords_shared_accessexistsalert_aspx)
            ' Always makes the page encrypt its view state whether or not any control requests it.
            __ctrl.ViewStateEncryptionMode = ViewStateEncryptionMode.Always
            ' InitializeCulture runs before any control is created, so culture settings made there
            ' already apply while the tree is built.
            InitializeCulture()
            Dim docStart As LiteralControl = __BuildControl__control2()
            Dim head As HtmlHead
            Dim bodyStart As LiteralControl
            Dim form As HtmlForm
            Dim docEnd As LiteralControl
            ' The page itself is the root. Its five children are the doctype and html opening, the
            ' head, the body opening, the form and the closing tags.
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(docStart)
            head = __BuildControlHead1()
            parser.AddParsedSubObject(head)
            bodyStart = __BuildControl__control8()
            parser.AddParsedSubObject(bodyStart)
            form = __BuildControlform1()
            parser.AddParsedSubObject(form)
            docEnd = __BuildControl__control17()
            parser.AddParsedSubObject(docEnd)
        End Sub

        <DebuggerNonUserCode>
        Protected Overrides Sub FrameworkInitialize()
            ' Base initialization runs first and the tree is built next, so the controls exist
            ' before dependencies are registered and before input validation is turned on.
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            AddWrappedFileDependencies(__fileDependencies)
            ' ValidateInput makes later reads of form, query string and cookie values check for
            ' potentially dangerous content and throw when it is found.
            Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a constant that the page framework uses as this page type's hash, for
            ' example when checking view state.
            Return -704205229
        End Function

        <DebuggerNonUserCode>
        Public Overrides Sub ProcessRequest(context As System.Web.HttpContext)
            ' Delegates to the base page, which runs the full page life cycle, including
            ' FrameworkInitialize.
            MyBase.ProcessRequest(context)
        End Sub

    End Class
End Namespace
