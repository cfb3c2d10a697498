' The started site (bash run.sh start) and its database, as the tests reach them.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Tests run one at a time, as the assembly attribute above sets, because Store deletes and
''' rewrites the SystemSettings and EmergencyAccess rows that every test reads.
''' </summary>
Public Module Site

    Public Const PagePath As String = "/admin/emergencyaccess/print.aspx"
    ''' <summary>
    ''' The site port comes from PORT and defaults to 8080.
    ''' </summary>
    Public ReadOnly BaseUrl As String = "http://127.0.0.1:" & If(Environment.GetEnvironmentVariable("PORT"), "8080")
    Private ReadOnly Root As String = FindRoot(AppContext.BaseDirectory)

    Private Function FindRoot(ByVal folder As String) As String
        ' Walks up from the test binaries to the first folder holding run.sh; TrimEnd strips a
        ' trailing slash so GetDirectoryName returns the parent rather than the same folder.
        Return If(IO.File.Exists(IO.Path.Combine(folder, "run.sh")), folder, FindRoot(IO.Path.GetDirectoryName(folder.TrimEnd("/"c))))
    End Function

    Private Function Connect() As Npgsql.NpgsqlConnection
        Dim config = Xml.Linq.XDocument.Load(IO.Path.Combine(Root, "src", "web.config"))
        ' Takes the connectionString of the first <add> element in the site's web.config, so the
        ' tests use the same database as the site.
        Dim connection As New Npgsql.NpgsqlConnection(config.Descendants("add").First().Attribute("connectionString").Value)
        connection.Open()
        Return connection
    End Function

    Public Sub Execute(ByVal sql As String, ByVal ParamArray values As Object())
        Using connection = Connect(), command As New Npgsql.NpgsqlCommand(sql, connection)
            For i = 0 To values.Length - 1
                ' Uses the same @p0, @p1 naming as the site's query helper.
                command.Parameters.AddWithValue("p" & i, values(i))
            Next
            command.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>The audit descriptions naming this account, oldest first.</summary>
    Public Function Audits(ByVal account As String) As List(Of String)
        Dim found As New List(Of String)
        ' Ordering by AuditTime returns the rows oldest first.
        Using connection = Connect(), command As New Npgsql.NpgsqlCommand("SELECT Description FROM Auditing WHERE Description LIKE @p0 ORDER BY AuditTime", connection)
            ' Matches descriptions containing "(account)", as in "First Last (t1a2b3c4d5e6f)
            ' viewed ..."; account names are letters and hex digits only, so they hold no LIKE
            ' wildcards.
            command.Parameters.AddWithValue("p0", "%(" & account & ")%")
            Using reader = command.ExecuteReader()
                While reader.Read()
                    found.Add(reader.GetString(0))
                End While
            End Using
        End Using
        Return found
    End Function

    ''' <summary>Sets the site URL and styling, and the stored password (none when Nothing).</summary>
    Public Sub Store(ByVal password As String)
        ' Leaves exactly one SystemSettings row whose positional values are the site URL, font
        ' family and font size, which the page tests expect back; it also empties EmergencyAccess.
        Execute("DELETE FROM SystemSettings; INSERT INTO SystemSettings VALUES ('https://ps.test', 'Verdana', '13px'); DELETE FROM EmergencyAccess")
        ' Passing Nothing leaves EmergencyAccess empty, which drives the record-not-found
        ' redirect.
        If password IsNot Nothing Then Execute("INSERT INTO EmergencyAccess VALUES (@p0)", password)
    End Sub

    ''' <summary>A new sign-in account (password = name), with a user row and the role as asked.</summary>
    Public Function NewAccount(ByVal withUser As Boolean, ByVal withRole As Boolean) As String
        ' A "t" followed by 12 hex digits from a GUID gives each test its own account, so its
        ' audit rows never mix with another test's.
        Dim account = "t" & Guid.NewGuid().ToString("N").Substring(0, 12)
        ' Uses the {PLAIN} scheme in htpasswd, with the password equal to the account name.
        IO.File.AppendAllText(IO.Path.Combine(Root, ".run", "htpasswd"), account & ":{PLAIN}" & account & vbLf)
        ' The names First and Last appear in every audit description.
        If withUser Then Execute("INSERT INTO Users VALUES (@p0, 'First', 'Last')", account)
        ' 'PS Emergency Access' is the role the page requires.
        If withRole Then Execute("INSERT INTO SecurityAdministrators VALUES (@p0, 'PS Emergency Access')", account)
        Return account
    End Function

    ''' <summary>Signed in as the account, keeping its session cookie and not following redirects.</summary>
    Public Function NewClient(ByVal account As String) As Net.Http.HttpClient
        ' AllowAutoRedirect is off so the tests see the 302 itself and its Location.
        Dim client As New Net.Http.HttpClient(New Net.Http.HttpClientHandler With {.AllowAutoRedirect = False}) With {.BaseAddress = New Uri(BaseUrl)}
        ' Basic credentials are account:account, matching the htpasswd entry written by
        ' NewAccount.
        client.DefaultRequestHeaders.Authorization = New Net.Http.Headers.AuthenticationHeaderValue("Basic", Convert.ToBase64String(Text.Encoding.ASCII.GetBytes(account & ":" & account)))
        Return client
    End Function

End Module
