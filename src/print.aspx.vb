' Shows the emergency access URL and password for printing, only to users who hold the PS
' Emergency Access security admin role, and audits each view and print. On first load it checks
' session status, adds styling, turns away users without the role, logs the view, then fills the
' labels. Postbacks skip all of this.
Imports System.Data
Imports System.Reflection
Imports System.Web
Imports System.Web.Profile
Imports Telerik.Web.UI
Imports Passwordstate

Partial Class admin_emergencyaccess_print
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Page.IsPostBack Then

            Common.QuerySessionStatus(Page.Request.Url.AbsolutePath)

            litHead.Text = Environment.NewLine + Common.ReturnCSSStyling()

            If Not SecurityAdmin.QueryIfSecurityAdminRole("PS Emergency Access") Then
                ' Passing True ends the response here, so the audit entry and the password lookup
                ' never run for users without the role.
                Response.Redirect("/error/nonsecurityadmin.aspx", True)
            End If

            ' The view is logged before the password is read, so it is recorded even when no
            ' record exists.
            Audit.AddAuditing("Emergency Access Event", HttpContext.Current.Session("FirstName") & " " & HttpContext.Current.Session("Surname") & " (" & HttpContext.Current.Session("UserID") & ") viewed the Emergency Access Password.", 0, 0)

            PopulateFields()

        End If
    End Sub

    Public Sub PopulateFields()
        Dim dtEmerg As DataTable = EmergencyAccess.QueryEmergencyAccessPassword()

        If dtEmerg.Rows.Count = 0 Then
            ' Saves the page path and method name in session for the error page to report.
            HttpContext.Current.Session("FunctionCall") = "Page = " + Page.Request.Url.AbsolutePath + ", Method = " + MethodBase.GetCurrentMethod().Name
            ' Passing False does not end the response, so execution still reaches the Dispose call
            ' below.
            Response.Redirect("/error/recordnotfound.aspx", False)
        Else
            Dim rowEmerg As DataRow

            ' If several rows come back, each one overwrites the labels, so the last row's values
            ' are shown.
            For Each rowEmerg In dtEmerg.Rows
                URLLabel.Text = HttpUtility.HtmlEncode(Session("SiteURL") & "/emergency")
                PasswordLabel.Text = HttpUtility.HtmlEncode(rowEmerg("EA_Password"))
            Next
        End If

        dtEmerg.Dispose()
    End Sub

    Protected Sub PrintButton_Click(sender As Object, e As EventArgs) Handles PrintButton.Click
        ' Only writes an audit entry with the session user's name and ID.
        Audit.AddAuditing("Emergency Access Event", HttpContext.Current.Session("FirstName") & " " & HttpContext.Current.Session("Surname") & " (" & HttpContext.Current.Session("UserID") & ") printed the Emergency Access Password details.", 0, 0)
    End Sub

End Class
