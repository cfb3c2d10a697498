''' <summary>
''' Requests the Emergency Access print page over HTTP against the running site and checks the
''' response together with the Auditing rows it leaves. Each test seeds the password with Store,
''' makes a fresh account with NewAccount, and signs in through NewClient, which does not follow
''' redirects, so the 302 responses and their Location headers can be checked directly. The tests
''' cover the encoded output and the styling for a role holder, redirects for a missing role, a
''' missing user or a missing password, and a print post-back that adds a printing audit without a
''' second viewing audit.
''' </summary>
Public Class PageTests

    <Fact>
    Public Sub RoleHolderSeesEncodedPasswordAndViewingIsAudited()
        Store("p<a&ss")
        Dim account = NewAccount(True, True)
        Dim response = NewClient(account).GetAsync(PagePath).Result
        Dim body = response.Content.ReadAsStringAsync().Result

        Assert.Equal(HttpStatusCode.OK, response.StatusCode)
        Assert.Contains("<span id=""URLLabel"">https://ps.test/emergency</span>", body)
        ' "p<a&ss" must come back HTML-encoded, not as raw markup.
        Assert.Contains("<span id=""PasswordLabel"">p&lt;a&amp;ss</span>", body)
        Assert.Matches("<head[^>]*>[\s\S]*<style type=""text/css"">[^<]*font-family: Verdana; font-size: 13px;[\s\S]*</head>", body)
        ' Exactly one row: the GET audits viewing once.
        Assert.Equal({"First Last (" & account & ") viewed the Emergency Access Password."}, Audits(account))
    End Sub

    <Fact>
    Public Sub UserWithoutRoleIsRedirectedUnaudited()
        Store("p<a&ss")
        Dim account = NewAccount(True, False)
        Dim response = NewClient(account).GetAsync(PagePath).Result

        ' 302 is seen directly because the client does not follow redirects.
        Assert.Equal(HttpStatusCode.Found, response.StatusCode)
        Assert.EndsWith("/error/nonsecurityadmin.aspx", response.Headers.Location.ToString())
        ' The redirect body must not leak the password.
        Assert.DoesNotContain("p&lt;a&amp;ss", response.Content.ReadAsStringAsync().Result)
        Assert.Empty(Audits(account))
    End Sub

    <Fact>
    Public Sub AccountWithoutUserIsRedirectedUnaudited()
        Store("p<a&ss")
        Dim account = NewAccount(False, False)
        Dim response = NewClient(account).GetAsync(PagePath).Result

        Assert.Equal(HttpStatusCode.Found, response.StatusCode)
        Assert.Contains("/error/", response.Headers.Location.ToString())
        ' Path is matched ignoring case because HttpUtility encodes with lower-case hex while
        ' WebUtility uses upper-case.
        Assert.Contains(WebUtility.UrlEncode(PagePath), response.Headers.Location.ToString(), StringComparison.OrdinalIgnoreCase)
        Assert.Empty(Audits(account))
    End Sub

    <Fact>
    Public Sub NoStoredPasswordRedirectsToRecordNotFound()
        Store(Nothing)
        Dim response = NewClient(NewAccount(True, True)).GetAsync(PagePath).Result
        Dim body = response.Content.ReadAsStringAsync().Result

        Assert.Equal(HttpStatusCode.Found, response.StatusCode)
        Assert.EndsWith("/error/recordnotfound.aspx", response.Headers.Location.ToString())
        ' The redirect response still carries the rendered labels, and both are empty.
        Assert.Contains("<span id=""URLLabel""></span>", body)
        Assert.Contains("<span id=""PasswordLabel""></span>", body)
    End Sub

    <Fact>
    Public Sub PrintPostBackIsAuditedWithoutAnotherViewing()
        Store("p<a&ss")
        Dim account = NewAccount(True, True)
        Dim client = NewClient(account)
        Dim page = client.GetAsync(PagePath).Result.Content.ReadAsStringAsync().Result
        Dim fields As New Dictionary(Of String, String)
        ' Carries the hidden fields, such as view state and event validation, back so the server
        ' accepts the post-back; the values are HTML-decoded because they were encoded in the
        ' attributes.
        For Each hidden As Match In Regex.Matches(page, "<input type=""hidden"" name=""([^""]+)"" id=""[^""]+"" value=""([^""]*)""")
            fields(hidden.Groups(1).Value) = WebUtility.HtmlDecode(hidden.Groups(2).Value)
        Next
        ' Naming PrintButton as the event target raises its server-side click.
        fields("__EVENTTARGET") = "PrintButton"

        Dim response = client.PostAsync(PagePath, New Net.Http.FormUrlEncodedContent(fields)).Result

        Assert.Equal(HttpStatusCode.OK, response.StatusCode)
        ' Only one viewing row: the post-back must not audit viewing again.
        Assert.Equal({"First Last (" & account & ") viewed the Emergency Access Password.",
                      "First Last (" & account & ") printed the Emergency Access Password details."}, Audits(account))
    End Sub

End Class
