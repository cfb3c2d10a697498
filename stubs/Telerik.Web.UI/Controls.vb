' Stand-in for Telerik UI for ASP.NET AJAX, which no registry serves: only the four controls the
' Emergency Access print page builds, each on the System.Web control that does the same work.
Namespace Telerik.Web.UI

    ''' <summary>A plain container for the head script block.</summary>
    Public Class RadCodeBlock
        Inherits System.Web.UI.Control
    End Class

    ''' <summary>The page's script manager; AsyncPostBackTimeout comes from ScriptManager.</summary>
    Public Class RadScriptManager
        Inherits System.Web.UI.ScriptManager
    End Class

    ''' <summary>Takes the page's attributes through WebControl's IAttributeAccessor.</summary>
    Public Class RadAjaxManager
        Inherits System.Web.UI.WebControls.WebControl
    End Class

    ''' <summary>The panel wrapping the page content, with Width, Height and CssClass.</summary>
    Public Class RadAjaxPanel
        Inherits System.Web.UI.WebControls.Panel
    End Class

End Namespace
