<%@ Page Language="VB" AutoEventWireup="false" CodeFile="print.aspx.vb" Inherits="admin_emergencyaccess_print" ViewStateEncryptionMode="Always" ValidateRequestMode="Disabled" %>

<!DOCTYPE html>

<html xmlns="http://www.w3.org/1999/xhtml">
<head id="Head1" runat="server">
	
	<link href="~/App_Themes/stylesheet-8000.css" type="text/css" rel="stylesheet" />
<script type="text/javascript" src="/App_JScript/jquery-1.12.4.min.js"></script>
<script type="text/javascript" src="/App_JScript/cs_library-8537.min.js"></script>
    <title></title>
    <asp:Literal ID="litHead" runat="server" />
<style type="text/css">
    html,body,form 
    { 
    /* We need to change the autoflow here compare to stylesheet-7000.css as we are using a table to wrap all content so the Password Strength image will scroll with the page. 
        To ensure the image scrolls we need 'position: absolute' on the wrapping table */
    overflow: auto; 
    padding: 0;
    margin: 0;
    height: 100%; 
} 
</style>
    <telerik:RadCodeBlock ID="RadCodeBlock1" runat="server">
<script type="text/javascript">

    $(document).ready(function () {
        ResizeWindow();
    });

    //Automatically resize the window based on the different browser types
    function ResizeWindow() {
        //Get the Rad Window
        var oWindow = GetRadWindow();
        var BrowserHeight = $(window.top).height();
	    var x = $('#innerPageContainer').outerHeight();
	    var requiredHeight = x + 55; //Add extra height for the footer

	    if (requiredHeight > BrowserHeight) {
	        //Since the RadWindow is higher than the browser window, we need to allow overflow to occur
	        changecss('html', 'overflow', 'auto')
	        changecss('body', 'overflow', 'auto')
	        changecss('form', 'overflow', 'auto')
	        $('#innerPageContainer').height(requiredHeight); //Give the innerpage a little more height so we can see the entire page when scrolling occurs
	        oWindow.set_height(BrowserHeight - 20);
	    }
	    else {
	        oWindow.set_height(requiredHeight);
	    }

	    oWindow.center();
    }

    //This code is used to provide a reference to the radwindow "wrapper"
    function GetRadWindow() {
        var oWindow = null;
        if (window.radWindow) oWindow = window.radWindow;
        else if (window.frameElement.radWindow) oWindow = window.frameElement.radWindow;
        return oWindow;
    }

    function Close_Window() {
        var oWindow = GetRadWindow();
        oWindow.close("Confirmed");
    }

    function Print_Window() {
        window.print();
        return false;
    }
</script>
</telerik:RadCodeBlock>
</head>
<body class="helpBody">
    <form id="form1" runat="server">
     <telerik:RadScriptManager ID="RadScriptManager1" AsyncPostBackTimeout="3600" runat="server" />
    <telerik:RadAjaxManager ID="RadAjaxManager1" AsyncPostBackTimeout="3600" runat="server">
    </telerik:RadAjaxManager>
<div id="outerPageContainer" class="outerPageContainer" style="overflow: auto !important;">
        <telerik:RadAjaxPanel ID="MainPanel" Width="100%" Height="100%" CssClass="mainPanel" runat="server">
        <div id="innerPageContainer" class="innerPageContainer">
     <div id="paddingContainer" class="paddingContainer">
         <div class="title"><asp:Image ID="Image1" ImageUrl="~/images/black-emergency-access-16.png" ImageAlign="Baseline" runat="server" />&nbsp;Passwordstate Emergency Access Details</div> 
    <div class="line" style="width: 350px;"></div>  
        <!-- Beginning of Content Area -->
         
         Please print and store securely away the Emergency Access Details below. 
         <br /><br />
         Emergency Access provides you a full administrative logon to Passwordstate in the event other forms of authentication are not working or available.

        <br /><br />
        <div class="helpHeader">Emergency Access Login Details</div>
        
        <table cellpadding="0" cellspacing="0" border="0">
            <tr>
                <td valign="top" style="line-height: 17px;">Login URL :</td>
                <td valign="top" style="line-height: 17px;">&nbsp;</td>
                <td valign="top" style="line-height: 17px;"><asp:Label ID="URLLabel" runat="server" /></td>
            </tr>
            <tr>
                <td valign="top" style="line-height: 17px;">Password :</td>
                <td valign="top" style="line-height: 17px;">&nbsp;</td>
                <td valign="top" style="line-height: 17px;"><asp:Label ID="PasswordLabel" runat="server" /></td>
            </tr>
            
        </table>

        <!-- End of Content Area -->
        <br /><br /><br /><br />
        </div>
                </div>
         <div id="popupFooter" class="popupFooter">
            <asp:LinkButton ID="PrintButton" CssClass="stLink2" CausesValidation="false" OnClientClick="Print_Window()" runat="server">Print</asp:LinkButton>
            <asp:LinkButton ID="CloseButton" CssClass="stLink2" CausesValidation="false" OnClientClick="Close_Window()" style="margin-right: 20px;" runat="server">Close</asp:LinkButton>
        </div> 
        </telerik:RadAjaxPanel>
        </div>
    </form>
</body>
</html>
