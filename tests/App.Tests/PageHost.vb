Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Net.Sockets
Imports Mono.Data.Sqlite

''' <summary>
''' Serves the built page through the project's start.sh (nginx and fastcgi-mono-server4 on a
''' loopback port of its own) over a copy of the web root, in a folder that only its owner can
''' enter, with a fresh database made from the shipped schema. Users "admin" (who holds the
''' "PS Password Lists" role) and "user" sign in with password "pw".
''' </summary>
Public Class PageHost
    Implements IDisposable

    Public ReadOnly Port As Integer
    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "bulkmove-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Server As Process

    Public Sub New()
        Me.New(False)
    End Sub

    Friend Sub New(ByVal passiveNode As Boolean)
        Dim repo As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(repo, "start.sh"))
            repo = Path.GetDirectoryName(repo.TrimEnd("/"c))
        Loop
        Directory.CreateDirectory(Path.Combine(Folder, "run"))
        Process.Start("chmod", "700 """ & Folder & """").WaitForExit()
        Process.Start("cp", "-r """ & Path.Combine(repo, "web") & """ """ & Folder & """").WaitForExit()
        File.Delete(Path.Combine(Folder, "web/App_Data/security.db"))
        If passiveNode Then
            Dim config As String = Path.Combine(Folder, "web/web.config")
            File.WriteAllText(config, File.ReadAllText(config).Replace("""PassiveNode"" value=""False""", """PassiveNode"" value=""True"""))
        End If
        File.WriteAllText(Path.Combine(Folder, "run/htpasswd"), "admin:{PLAIN}pw" & vbLf & "user:{PLAIN}pw" & vbLf)

        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Port = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        Dim start As New ProcessStartInfo("bash", """" & Path.Combine(repo, "start.sh") & """") With {.UseShellExecute = False}
        start.EnvironmentVariables("NO_BUILD") = "1"
        start.EnvironmentVariables("PORT") = Port.ToString()
        start.EnvironmentVariables("WEB_ROOT") = Path.Combine(Folder, "web")
        start.EnvironmentVariables("RUN_DIR") = Path.Combine(Folder, "run")
        Server = Process.Start(start)

        Dim started As DateTime = DateTime.Now
        Do
            Threading.Thread.Sleep(500)
            Try
                If New Browser(Me, "admin").Open().Status <> 502 Then Exit Do
            Catch ex As AggregateException
            End Try
        Loop Until DateTime.Now > started.AddSeconds(120)
        Seed()
    End Sub

    ''' <summary>
    ''' Root lists \Web and \Finance, the folder \IT and the list \IT\Servers; \Finance alone has
    ''' other generic field settings. \Web holds "root" and the reset-enabled "admin", \IT\Servers "sa".
    ''' </summary>
    Public Sub Seed()
        Query("DELETE FROM Auditing; DELETE FROM Passwords; DELETE FROM PasswordLists; DELETE FROM SecurityAdminRoles;
            INSERT INTO SecurityAdminRoles VALUES ('admin', 'PS Password Lists'), ('user', 'PS Auditing');
            INSERT INTO PasswordLists (PasswordListID, PasswordList, Description, TreePath, Folder, GenericFieldSettings) VALUES
                (1, 'Web', 'Web servers', '\', 0, 'A'), (2, 'IT', '', '\', 1, 'A'), (3, 'Servers', '', '\IT', 0, 'A'), (4, 'Finance', '', '\', 0, 'B');
            INSERT INTO Passwords (PasswordID, PasswordListID, Title, UserName, Password, PasswordResetEnabled) VALUES
                (1, 1, 'root', 'root', 'secret', 0), (2, 1, 'admin', 'admin', 'secret', 1), (3, 3, 'sa', 'sa', 'secret', 0)")
    End Sub

    Public Function Query(ByVal sql As String) As String
        Using conn As New SqliteConnection("Data Source=" & Path.Combine(Folder, "web/App_Data/security.db"))
            conn.Open()
            Dim rows As New List(Of String)
            Using reader As SqliteDataReader = New SqliteCommand(sql, conn).ExecuteReader()
                While reader.Read()
                    rows.Add(String.Join("|", Enumerable.Range(0, reader.FieldCount).Select(Function(i) reader(i).ToString())))
                End While
            End Using
            Return String.Join(";", rows)
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Process.Start("kill", Server.Id.ToString()).WaitForExit()
        Server.WaitForExit(10000)
        Directory.Delete(Folder, True)
    End Sub

End Class

''' <summary>
''' A signed-in browser on the page: it keeps the session cookie and the form as the last response
''' rendered it, and posts that form back as a browser does.
''' </summary>
Public Class Browser

    Private ReadOnly Client As HttpClient
    Private Form As New List(Of KeyValuePair(Of String, String))
    Public Status As Integer
    Public Location As String
    Public Html As String

    Public Sub New(ByVal host As PageHost, ByVal user As String)
        Client = New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False}) With {
            .BaseAddress = New Uri("http://127.0.0.1:" & host.Port & "/admin/passwords/bulkmove.aspx")}
        Client.DefaultRequestHeaders.Authorization = New AuthenticationHeaderValue("Basic", Convert.ToBase64String(Text.Encoding.ASCII.GetBytes(user & ":pw")))
    End Sub

    Public Function Open() As Browser
        Return Answer(Client.GetAsync("").Result)
    End Function

    ''' <summary>Posts the form back: a click on a submit button or a link, or a change of a control.</summary>
    Public Function Post(ByVal target As String) As Browser
        Dim fields As New List(Of KeyValuePair(Of String, String))(Form.Where(Function(f) f.Key <> "__EVENTTARGET"))
        fields.Add(New KeyValuePair(Of String, String)(If(Html.Contains("type=""submit"" name=""" & target & """"), target, "__EVENTTARGET"), target))
        Return Answer(Client.PostAsync("", New FormUrlEncodedContent(fields)).Result)
    End Function

    Public Sub SetField(ByVal name As String, ByVal ParamArray values As String())
        Form.RemoveAll(Function(f) f.Key = name)
        Form.AddRange(values.Select(Function(v) New KeyValuePair(Of String, String)(name, v)))
    End Sub

    ''' <summary>Selects the options of a list box with these texts, and no others.</summary>
    Public Sub SelectItems(ByVal box As String, ByVal ParamArray texts As String())
        SetField(box, Options(box).Where(Function(o) texts.Contains(o.Text)).Select(Function(o) o.Value).ToArray())
    End Sub

    ''' <summary>The texts of a list box's options; with state "selected" or "disabled", those in that state.</summary>
    Public Function Items(ByVal box As String, Optional ByVal state As String = "") As String()
        Return Options(box).Where(Function(o) o.State.Contains(state)).Select(Function(o) o.Text).ToArray()
    End Function

    Private Function Options(ByVal box As String) As IEnumerable(Of (Value As String, State As String, Text As String))
        Dim list As String = Regex.Match(Html, "<select [^>]*name=""" & box & """.*?</select>", RegexOptions.Singleline).Value
        Return Regex.Matches(list, "<option value=""(\d+)""(?: title=""[^""]*"")?([^>]*)>\s*(.*?)\s*</option>", RegexOptions.Singleline).Cast(Of Match)().
            Select(Function(o) (o.Groups(1).Value, o.Groups(2).Value, WebUtility.HtmlDecode(o.Groups(3).Value)))
    End Function

    Private Function Answer(ByVal response As HttpResponseMessage) As Browser
        Status = response.StatusCode
        Location = If(response.Headers.Location Is Nothing, Nothing, response.Headers.Location.ToString())
        Html = response.Content.ReadAsStringAsync().Result
        Form.Clear()
        For Each input As Match In Regex.Matches(Html, "<input ([^>]*)>")
            Dim attributes As Dictionary(Of String, String) = Regex.Matches(input.Groups(1).Value, "(\w+)=""([^""]*)""").Cast(Of Match)().
                ToDictionary(Function(a) a.Groups(1).Value, Function(a) WebUtility.HtmlDecode(a.Groups(2).Value))
            If {"hidden", "text"}.Contains(attributes("type")) OrElse attributes.ContainsKey("checked") Then
                Form.Add(New KeyValuePair(Of String, String)(attributes("name"), If(attributes.ContainsKey("value"), attributes("value"), "")))
            End If
        Next
        For Each box As Match In Regex.Matches(Html, "<select [^>]*name=""(\w+)""")
            Form.AddRange(Options(box.Groups(1).Value).Where(Function(o) o.State.Contains("selected")).
                Select(Function(o) New KeyValuePair(Of String, String)(box.Groups(1).Value, o.Value)))
        Next
        Return Me
    End Function

End Class
