Namespace Passwordstate

    Public Module Common

        ''' <summary>
        ''' Starts the session for the account the web server signed in (REMOTE_USER) when it holds
        ''' no UserID yet. No signed-in account, or no such user, ends the request with a redirect.
        ''' </summary>
        Public Sub QuerySessionStatus(ByVal PagePath As String)
            Dim context As HttpContext = HttpContext.Current
            If context.Session("UserID") IsNot Nothing Then Return

            Dim dtUser As DataTable = Database.Query("SELECT UserID, FirstName, Surname, (SELECT SiteURL FROM SystemSettings LIMIT 1) AS SiteURL FROM Users WHERE UserID = @p0", context.Request.ServerVariables("REMOTE_USER") & "")
            If dtUser.Rows.Count = 0 Then
                context.Response.Redirect("/error/sessionexpired.aspx?Path=" & HttpUtility.UrlEncode(PagePath), True)
            End If

            For Each column As String In {"UserID", "FirstName", "Surname", "SiteURL"}
                context.Session(column) = dtUser.Rows(0)(column)
            Next
        End Sub

        ''' <summary>The head markup of the site's styling, from the font kept in SystemSettings.</summary>
        Public Function ReturnCSSStyling() As String
            Dim styling As String = ""
            For Each rowStyle As DataRow In Database.Query("SELECT FontFamily, FontSize FROM SystemSettings").Rows
                styling = "body, td, div { font-family: " & rowStyle("FontFamily") & "; font-size: " & rowStyle("FontSize") & "; }"
            Next
            Return "<style type=""text/css"">" & styling & "</style>"
        End Function

    End Module

End Namespace
