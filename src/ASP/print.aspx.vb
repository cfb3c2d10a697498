' Builds the full control tree for a popup page that shows two values in labels beside "Login URL"
' and "Password", with Print and Close links at the bottom. FrameworkInitialize calls
' __BuildControlTree, which asks each __BuildControl function for its piece and adds the pieces to
' their parent with AddParsedSubObject in render order. The head holds the stylesheet, scripts,
' title, litHead and an inline script that sizes the Telerik RadWindow hosting the page; the form
' holds the Telerik script and ajax managers and MainPanel. Static literal text is split around
' each server control so that the labels and buttons land inside the right table cells and divs.
' The shared fields are set once per application domain and used by every instance.
Imports System.Reflection
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Partial Public Class admin_emergencyaccess_print_aspx
    Inherits Global.admin_emergencyaccess_print

    ''' <summary>
    ''' Shared by every instance of the page, so the dependency list below is built only by the
    ''' first constructor call in the application domain.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Filled by GetWrappedFileDependencies on first construction and handed back to
    ''' AddWrappedFileDependencies in FrameworkInitialize. It is Nothing until the first constructor
    ''' has run.
    ''' </summary>
    Private Shared __fileDependencies As Object
    ''' <summary>
    ''' Resolved once, when the class is first used. It is Nothing when the tracing helper type
    ''' cannot be loaded, and then every trace call in this class does nothing.
    ''' </summary>
    Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        ' The page's own virtual path, which is also the first entry in the dependency list below.
        Me.AppRelativeVirtualPath = "~/admin/emergencyaccess/print.aspx"
        If Not __initialized Then
            ' String(1) has an upper bound of 1, so the array has exactly two slots: one for the
            ' markup file and one for the code file.
            Dim dependencies As String() = New String(1) {}
            dependencies(0) = "~/admin/emergencyaccess/print.aspx"
            dependencies(1) = "~/admin/emergencyaccess/print.aspx.vb"
            ' Registers both files as dependencies, so a change to either one makes ASP.NET treat
            ' the page as out of date.
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        ' ScriptTimeout is in seconds, so this allows 30,000,000 seconds before ASP.NET stops the
        ' request. The runtime ignores this value when debugging is enabled.
        Me.Server.ScriptTimeout = 30000000
    End Sub

    ''' <summary>
    ''' Returning False stops ASP.NET from wiring handlers such as Page_Load by their names. Page
    ''' events must therefore be hooked up explicitly.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As LiteralControl
        ' Opens the document with the doctype and the html start tag. The head control comes next
        ' as its own child of the page.
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf)
        ' The trace array holds the control, Nothing and three further values. The last value is
        ' True for every LiteralControl in this class and False for every other control.
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 229, 68, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Looks the helper type up by its full assembly-qualified name. The False arguments make
    ''' Type.GetType return Nothing instead of throwing, and GetMethod returns Nothing for an
    ''' unknown name, so in either case the caller gets Nothing.
    ''' </summary>
    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As MethodInfo
        Dim helperType As Type = Type.GetType("Microsoft.VisualStudio.Web.PageInspector.Runtime.WebForms.TraceHelpers, Microsoft.VisualStudio.Web.PageInspector.Tracing, Version=15.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            Return helperType.GetMethod(helperName)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Invoke is called with no target instance, so the resolved helper is used as a shared method,
    ''' and the array is its argument list.
    ''' </summary>
    Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As HtmlLink
        Dim ctrl As HtmlLink = New HtmlLink()
        ' The "~/" prefix is resolved against the application root when the link renders.
        ctrl.Href = "~/App_Themes/stylesheet-8000.css"
        ' HtmlLink exposes only Href as a typed property, so rel and type are set as plain
        ' attributes.
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 333, 81, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As LiteralControl
        ' jQuery is emitted before the script library and before the inline script in
        ' RadCodeBlock1. That inline script calls $(document).ready, so it needs $ to be defined
        ' first.
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
            "<script type=""text/javascript"" src=""/App_JScript/jquery-1.12.4.min.js""></script>" & vbCrLf &
            "<script type=""text/javascript"" src=""/App_JScript/cs_library-8537.min.js""></script>" & vbCrLf &
            "    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 414, 172, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As HtmlTitle
        ' The title is created empty here.
        Dim ctrl As HtmlTitle = New HtmlTitle()
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 586, 15, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllitHead() As Literal
        ' Stored in the litHead field so other page code can reach it. Because it sits after the
        ' title and before the inline style block, any Text it gets renders at that point in the
        ' head.
        Dim ctrl As Literal = New Literal()
        Me.litHead = ctrl
        ctrl.ID = "litHead"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 603, 43, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As LiteralControl
        ' This style block follows the stylesheet link, so its html, body and form rules override
        ' matching rules of the same specificity in that file.
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
            "<style type=""text/css"">" & vbCrLf &
            "    html,body,form " & vbCrLf &
            "    { " & vbCrLf &
            "    /* We need to change the autoflow here compare to stylesheet-7000.css as we are using a table to wrap all content so the Password Strength image will scroll with the page. " & vbCrLf &
            "        To ensure the image scrolls we need 'position: absolute' on the wrapping table */" & vbCrLf &
            "    overflow: auto; " & vbCrLf &
            "    padding: 0;" & vbCrLf &
            "    margin: 0;" & vbCrLf &
            "    height: 100%; " & vbCrLf &
            "} " & vbCrLf &
            "</style>" & vbCrLf &
            "    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 646, 418, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As LiteralControl
        ' The script sizes the hosting RadWindow to fit #innerPageContainer plus 55px. For
        ' example, with a container of 600px the required height is 655. In a 500px tall top
        ' window, 655 is greater than 500, so overflow is set to auto, the container is set to
        ' 655px and the window to 480px. In an 800px top window the window is set to 655px. The
        ' window is then centered either way.
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
            "<script type=""text/javascript"">" & vbCrLf &
            vbCrLf &
            "    $(document).ready(function () {" & vbCrLf &
            "        ResizeWindow();" & vbCrLf &
            "    });" & vbCrLf &
            vbCrLf &
            "    //Automatically resize the window based on the different browser types" & vbCrLf &
            "    function ResizeWindow() {" & vbCrLf &
            "        //Get the Rad Window" & vbCrLf &
            "        var oWindow = GetRadWindow();" & vbCrLf &
            "        var BrowserHeight = $(window.top).height();" & vbCrLf &
            vbTab & "    var x = $('#innerPageContainer').outerHeight();" & vbCrLf &
            vbTab & "    var requiredHeight = x + 55; //Add extra height for the footer" & vbCrLf &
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
            vbCrLf &
            "    function Print_Window() {" & vbCrLf &
            "        window.print();" & vbCrLf &
            "        return false;" & vbCrLf &
            "    }" & vbCrLf &
            "</script>" & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1120, 1598, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadCodeBlock1() As Telerik.Web.UI.RadCodeBlock
        ' The script literal is the only child of this code block.
        Dim ctrl As Telerik.Web.UI.RadCodeBlock = New Telerik.Web.UI.RadCodeBlock()
        Me.RadCodeBlock1 = ctrl
        ctrl.ID = "RadCodeBlock1"
        Dim scriptLiteral As LiteralControl = Me.__BuildControl__control7()
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(scriptLiteral)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1064, 1677, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlHead1() As HtmlHead
        ' Children are added in render order: the stylesheet link, the script tags, the title,
        ' litHead, the style block and the code block. Moving the code block ahead of the script
        ' tags would run $(document).ready before jQuery loads.
        Dim ctrl As HtmlHead = New HtmlHead("head")
        Me.Head1 = ctrl
        ctrl.ID = "Head1"
        Dim link As HtmlLink = Me.__BuildControl__control3()
        Dim scriptsLiteral As LiteralControl
        Dim title As HtmlTitle
        Dim headLiteral As Literal
        Dim styleLiteral As LiteralControl
        Dim codeBlock As Telerik.Web.UI.RadCodeBlock
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(link)
        scriptsLiteral = Me.__BuildControl__control4()
        parser.AddParsedSubObject(scriptsLiteral)
        title = Me.__BuildControl__control5()
        parser.AddParsedSubObject(title)
        headLiteral = Me.__BuildControllitHead()
        parser.AddParsedSubObject(headLiteral)
        styleLiteral = Me.__BuildControl__control6()
        parser.AddParsedSubObject(styleLiteral)
        codeBlock = Me.__BuildControlRadCodeBlock1()
        parser.AddParsedSubObject(codeBlock)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 297, 2453, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As LiteralControl
        ' Opens the body; the form is the next top-level child.
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "<body class=""helpBody"">" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2750, 31, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "     ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2813, 7, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadScriptManager1() As Telerik.Web.UI.RadScriptManager
        ' Added as the form's first server control, ahead of the ajax manager and MainPanel that
        ' come after it. AsyncPostBackTimeout is in seconds, so async postbacks may run for up to
        ' an hour.
        Dim ctrl As Telerik.Web.UI.RadScriptManager = New Telerik.Web.UI.RadScriptManager()
        Me.RadScriptManager1 = ctrl
        ctrl.ID = "RadScriptManager1"
        ctrl.AsyncPostBackTimeout = 3600
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2820, 119, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2939, 6, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadAjaxManager1() As Telerik.Web.UI.RadAjaxManager
        Dim ctrl As Telerik.Web.UI.RadAjaxManager = New Telerik.Web.UI.RadAjaxManager()
        Me.RadAjaxManager1 = ctrl
        ' Applies the page's stylesheet-theme skin before any other property is set, so the values
        ' assigned afterwards take precedence over the skin.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RadAjaxManager1"
        ' Set through IAttributeAccessor as a string attribute, unlike the typed
        ' AsyncPostBackTimeout property on the script manager.
        CType(ctrl, IAttributeAccessor).SetAttribute("AsyncPostBackTimeout", "3600")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2945, 168, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As LiteralControl
        ' Opens outerPageContainer ahead of MainPanel. It is closed by the literal that follows
        ' the panel, so the whole panel renders inside it.
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
            "<div id=""outerPageContainer"" class=""outerPageContainer"" style=""overflow: auto !important;"">" & vbCrLf &
            "        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3113, 103, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As LiteralControl
        ' Opens innerPageContainer, which is the element ResizeWindow measures, then
        ' paddingContainer and the title div. The title div is left open so Image1 renders inside
        ' it.
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf &
            "        <div id=""innerPageContainer"" class=""innerPageContainer"">" & vbCrLf &
            "     <div id=""paddingContainer"" class=""paddingContainer"">" & vbCrLf &
            "         <div class=""title"">")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3316, 155, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlImage1() As Image
        Dim ctrl As Image = New Image()
        Me.Image1 = ctrl
        ' The skin is applied before ID, ImageUrl and ImageAlign so that those assignments win
        ' over skin values.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Image1"
        ctrl.ImageUrl = "~/images/black-emergency-access-16.png"
        ctrl.ImageAlign = Global.System.Web.UI.WebControls.ImageAlign.Baseline
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3471, 112, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As LiteralControl
        ' Closes the title div that holds Image1, then adds the intro text and the table. The text
        ' ends inside an open third cell of the "Login URL" row, so URLLabel renders in that cell.
        Dim ctrl As LiteralControl = New LiteralControl("&nbsp;Passwordstate Emergency Access Details</div> " & vbCrLf &
            "    <div class=""line"" style=""width: 350px;""></div>  " & vbCrLf &
            "        <!-- Beginning of Content Area -->" & vbCrLf &
            "         " & vbCrLf &
            "         Please print and store securely away the Emergency Access Details below. " & vbCrLf &
            "         <br /><br />" & vbCrLf &
            "         Emergency Access provides you a full administrative logon to Passwordstate in the event other forms of authentication are not working or available." & vbCrLf &
            vbCrLf &
            "        <br /><br />" & vbCrLf &
            "        <div class=""helpHeader"">Emergency Access Login Details</div>" & vbCrLf &
            "        " & vbCrLf &
            "        <table cellpadding=""0"" cellspacing=""0"" border=""0"">" & vbCrLf &
            "            <tr>" & vbCrLf &
            "                <td valign=""top"" style=""line-height: 17px;"">Login URL :</td>" & vbCrLf &
            "                <td valign=""top"" style=""line-height: 17px;"">&nbsp;</td>" & vbCrLf &
            "                <td valign=""top"" style=""line-height: 17px;"">")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3583, 820, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlURLLabel() As Label
        ' Created with no Text. Whatever it shows is set by other page code.
        Dim ctrl As Label = New Label()
        Me.URLLabel = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "URLLabel"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4403, 52, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As LiteralControl
        ' Closes the URL cell and row, then opens the "Password" row with its third cell left open
        ' for PasswordLabel.
        Dim ctrl As LiteralControl = New LiteralControl("</td>" & vbCrLf &
            "            </tr>" & vbCrLf &
            "            <tr>" & vbCrLf &
            "                <td valign=""top"" style=""line-height: 17px;"">Password :</td>" & vbCrLf &
            "                <td valign=""top"" style=""line-height: 17px;"">&nbsp;</td>" & vbCrLf &
            "                <td valign=""top"" style=""line-height: 17px;"">")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4455, 254, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPasswordLabel() As Label
        ' Like URLLabel, it is created with no Text and sits inside the open Password cell.
        Dim ctrl As Label = New Label()
        Me.PasswordLabel = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "PasswordLabel"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4709, 57, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As LiteralControl
        ' Closes the table, paddingContainer and innerPageContainer, then opens popupFooter so the
        ' two link buttons render inside it.
        Dim ctrl As LiteralControl = New LiteralControl("</td>" & vbCrLf &
            "            </tr>" & vbCrLf &
            "            " & vbCrLf &
            "        </table>" & vbCrLf &
            vbCrLf &
            "        <!-- End of Content Area -->" & vbCrLf &
            "        <br /><br /><br /><br />" & vbCrLf &
            "        </div>" & vbCrLf &
            "                </div>" & vbCrLf &
            "         <div id=""popupFooter"" class=""popupFooter"">" & vbCrLf &
            "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4766, 237, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl("Print")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5126, 5, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPrintButton() As LinkButton
        ' The client click runs Print_Window, which calls window.print. CausesValidation is False,
        ' so no validators run when the link is used. The "Print" literal added below becomes the
        ' link's text.
        Dim ctrl As LinkButton = New LinkButton()
        Me.PrintButton = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "PrintButton"
        ctrl.CssClass = "stLink2"
        ctrl.CausesValidation = False
        ctrl.OnClientClick = "Print_Window()"
        Dim textLiteral As LiteralControl = Me.__BuildControl__control16()
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(textLiteral)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5003, 145, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5148, 14, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As LiteralControl
        Dim ctrl As LiteralControl = New LiteralControl("Close")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5313, 5, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCloseButton() As LinkButton
        ' The client click runs Close_Window, which closes the hosting RadWindow and passes it the
        ' argument "Confirmed". The inline style adds a 20px right margin.
        Dim ctrl As LinkButton = New LinkButton()
        Me.CloseButton = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "CloseButton"
        ctrl.CssClass = "stLink2"
        ctrl.CausesValidation = False
        ctrl.OnClientClick = "Close_Window()"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-right: 20px;")
        Dim textLiteral As LiteralControl = Me.__BuildControl__control18()
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(textLiteral)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5162, 173, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As LiteralControl
        ' Closes the popupFooter div opened at the end of the footer literal.
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "        </div> " & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5335, 27, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlMainPanel() As Telerik.Web.UI.RadAjaxPanel
        ' Each literal here opens or closes tags around the server control that follows it.
        ' Reordering these AddParsedSubObject calls would break the nesting, for example by
        ' putting a label outside its table cell.
        Dim ctrl As Telerik.Web.UI.RadAjaxPanel = New Telerik.Web.UI.RadAjaxPanel()
        Me.MainPanel = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "MainPanel"
        Dim openLiteral As LiteralControl
        Dim closeButtonControl As LinkButton
        Dim closingLiteral As LiteralControl
        Dim titleImage As Image
        Dim urlRowLiteral As LiteralControl
        Dim urlLabelControl As Label
        Dim passwordRowLiteral As LiteralControl
        Dim passwordLabelControl As Label
        Dim footerLiteral As LiteralControl
        Dim printButtonControl As LinkButton
        Dim spacerLiteral As LiteralControl
        Dim parser As IParserAccessor
        ' Unit(100.0R, Percentage) renders as 100%, so the panel fills its container in both
        ' directions.
        ctrl.Width = New Unit(100.0R, UnitType.Percentage)
        ctrl.Height = New Unit(100.0R, UnitType.Percentage)
        ctrl.CssClass = "mainPanel"
        openLiteral = Me.__BuildControl__control12()
        parser = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(openLiteral)
        titleImage = Me.__BuildControlImage1()
        parser.AddParsedSubObject(titleImage)
        urlRowLiteral = Me.__BuildControl__control13()
        parser.AddParsedSubObject(urlRowLiteral)
        urlLabelControl = Me.__BuildControlURLLabel()
        parser.AddParsedSubObject(urlLabelControl)
        passwordRowLiteral = Me.__BuildControl__control14()
        parser.AddParsedSubObject(passwordRowLiteral)
        passwordLabelControl = Me.__BuildControlPasswordLabel()
        parser.AddParsedSubObject(passwordLabelControl)
        footerLiteral = Me.__BuildControl__control15()
        parser.AddParsedSubObject(footerLiteral)
        printButtonControl = Me.__BuildControlPrintButton()
        parser.AddParsedSubObject(printButtonControl)
        spacerLiteral = Me.__BuildControl__control17()
        parser.AddParsedSubObject(spacerLiteral)
        closeButtonControl = Me.__BuildControlCloseButton()
        parser.AddParsedSubObject(closeButtonControl)
        closingLiteral = Me.__BuildControl__control19()
        parser.AddParsedSubObject(closingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3216, 2169, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As LiteralControl
        ' Closes outerPageContainer after MainPanel.
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5385, 22, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlform1() As HtmlForm
        ' The script manager is added first, ahead of the ajax manager and MainPanel. The
        ' whitespace literals around it only keep the markup's line layout.
        Dim ctrl As HtmlForm = New HtmlForm()
        Me.form1 = ctrl
        ctrl.ID = "form1"
        Dim openLiteral As LiteralControl = Me.__BuildControl__control9()
        Dim scriptManager As Telerik.Web.UI.RadScriptManager
        Dim spacerLiteral As LiteralControl
        Dim ajaxManager As Telerik.Web.UI.RadAjaxManager
        Dim containerLiteral As LiteralControl
        Dim panel As Telerik.Web.UI.RadAjaxPanel
        Dim closingLiteral As LiteralControl
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(openLiteral)
        scriptManager = Me.__BuildControlRadScriptManager1()
        parser.AddParsedSubObject(scriptManager)
        spacerLiteral = Me.__BuildControl__control10()
        parser.AddParsedSubObject(spacerLiteral)
        ajaxManager = Me.__BuildControlRadAjaxManager1()
        parser.AddParsedSubObject(ajaxManager)
        containerLiteral = Me.__BuildControl__control11()
        parser.AddParsedSubObject(containerLiteral)
        panel = Me.__BuildControlMainPanel()
        parser.AddParsedSubObject(panel)
        closingLiteral = Me.__BuildControl__control20()
        parser.AddParsedSubObject(closingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2781, 2633, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As LiteralControl
        ' Closes the body and html elements opened by the first top-level literals.
        Dim ctrl As LiteralControl = New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5414, 18, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_emergencyaccess_print_aspx)
        ' With Always, view state for this page is encrypted whether or not any control requests
        ' it.
        __ctrl.ViewStateEncryptionMode = Global.System.Web.UI.ViewStateEncryptionMode.Always
        ' Culture is initialized before any child control is built.
        Me.InitializeCulture()
        Dim doctypeLiteral As LiteralControl = Me.__BuildControl__control2()
        Dim head As HtmlHead
        Dim bodyLiteral As LiteralControl
        Dim form As HtmlForm
        Dim endLiteral As LiteralControl
        ' Top-level children are added in render order: the doctype and html opening, the head,
        ' the body opening, the form and the closing tags. Their output is written one after
        ' another to form the full document.
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(doctypeLiteral)
        head = Me.__BuildControlHead1()
        parser.AddParsedSubObject(head)
        bodyLiteral = Me.__BuildControl__control8()
        parser.AddParsedSubObject(bodyLiteral)
        form = Me.__BuildControlform1()
        parser.AddParsedSubObject(form)
        endLiteral = Me.__BuildControl__control21()
        parser.AddParsedSubObject(endLiteral)
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' The base setup runs first, then the control tree is built, and then the shared
        ' dependency list is attached. That list was filled in the constructor, which has already
        ' run by the time FrameworkInitialize is called.
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
#If Not MONO Then
        Me.ValidateRequestMode = Global.System.Web.UI.ValidateRequestMode.Disabled
#End If
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' Returns a fixed value rather than computing one at run time.
        Return -819324768
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
