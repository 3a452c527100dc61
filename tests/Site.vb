Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports Microsoft.Data.Sqlite
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The site started as the start command starts it, in a folder of its own with a fresh database
''' and its own port, and requested over HTTP as a browser would.
''' </summary>
Public NotInheritable Class Site
    Implements IDisposable

    Private Shared ReadOnly Root As String = Path.GetFullPath(Path.Combine(AppContext.BaseDirectory, "../../../.."))
    Private Shared _nextPort As Integer = 18080
    Private ReadOnly _folder As String = Directory.CreateTempSubdirectory("site").FullName
    Private ReadOnly _server As Process
    Private ReadOnly _client As New HttpClient(New HttpClientHandler() With {.AllowAutoRedirect = False})
    Private ReadOnly _url As String

    ''' <summary>Starts the site with its web.config's appSettings changed as given.</summary>
    Public Sub New(ParamArray settings As String())
        Dim config As String = File.ReadAllText(Path.Combine(Root, "site/web.config"))
        For index = 0 To settings.Length - 1 Step 2
            config = config.Replace(String.Format("key=""{0}"" value=""", settings(index)), String.Format("key=""{0}"" value=""{1}", settings(index), settings(index + 1)))
        Next
        File.WriteAllText(Path.Combine(_folder, "web.config"), config)
        _nextPort += 2
        _url = String.Format("http://127.0.0.1:{0}/hosts/default.aspx", _nextPort)
        Dim start As New ProcessStartInfo("bash", {"-c", "exec ./start > ""$SITE/start.log"" 2>&1"}) With {.WorkingDirectory = Root}
        start.Environment("SITE") = _folder
        start.Environment("PORT") = _nextPort.ToString()
        _server = Process.Start(start)
        Dim deadline = DateTime.Now.AddMinutes(2)
        Do
            Threading.Thread.Sleep(500)
            Try
                If _client.GetAsync(_url).Result.StatusCode = HttpStatusCode.OK Then Return
            Catch ex As AggregateException
            End Try
        Loop Until DateTime.Now > deadline OrElse _server.HasExited
        Throw New InvalidOperationException("The site did not start: " & File.ReadAllText(Path.Combine(_folder, "start.log")))
    End Sub

    Public Function Execute(sql As String, ParamArray values As Object()) As Object
        Using connection As New SqliteConnection("Data Source=" & Path.Combine(_folder, "App_Data/hosts.db") & ";Pooling=False")
            connection.Open()
            Dim command = connection.CreateCommand()
            command.CommandText = sql
            For index = 0 To values.Length - 1
                command.Parameters.AddWithValue("@p" & index, If(values(index), DBNull.Value))
            Next
            Return command.ExecuteScalar()
        End Using
    End Function

    Public Function Scalar(sql As String) As Long
        Return CLng(Execute(sql))
    End Function

    ''' <summary>Adds a credential, with a password in a list when a user name is given.</summary>
    Public Sub AddCredential(description As String, hostName As String, Optional userName As String = Nothing, Optional siteLocation As String = "London")
        Dim passwordID As Object = Nothing
        If userName IsNot Nothing Then
            Execute("INSERT INTO PasswordLists (TreePath, ImageFileName) VALUES (@p0, @p1)", "\Servers\" & userName, userName & ".png")
            Execute("INSERT INTO Passwords (PasswordListID, Title, UserName) VALUES ((SELECT MAX(PasswordListID) FROM PasswordLists), @p0, @p1)", "Title of " & userName, userName)
            passwordID = Scalar("SELECT MAX(PasswordID) FROM Passwords")
        End If
        Execute("INSERT INTO RemoteSessionCredentials (Description, HostName, SiteLocation, RemoteConnectionType, PasswordID) VALUES (@p0, @p1, @p2, 'RDP', @p3)",
                description, hostName, siteLocation, passwordID)
    End Sub

    Public Sub AddServers(count As Integer)
        For index = 1 To count
            AddCredential(String.Format("Server {0:00}", index), "host*")
        Next
    End Sub

    Public Function [Get]() As Page
        Return New Page(_client.GetAsync(_url).Result)
    End Function

    ''' <summary>Posts the page's form back as a browser does when a control calls __doPostBack,
    ''' or when the button named by target is clicked, with the fields given as name and value
    ''' pairs (__EVENTARGUMENT among them) changed.</summary>
    Public Function PostBack(page As Page, target As String, ParamArray fields As String()) As Page
        Dim form As New Dictionary(Of String, String)()
        For Each input As Match In Regex.Matches(page.Html, "<input type=""(?:hidden|text)""[^>]*?name=""([^""]*)""[^>]*?value=""([^""]*)""|<input type=""(?:hidden|text)""[^>]*?value=""([^""]*)""[^>]*?name=""([^""]*)""")
            If input.Groups(1).Success Then form(input.Groups(1).Value) = WebUtility.HtmlDecode(input.Groups(2).Value) Else form(input.Groups(4).Value) = WebUtility.HtmlDecode(input.Groups(3).Value)
        Next
        If page.Html.Contains(String.Format("type=""submit"" name=""{0}""", target)) Then
            form(target) = "x"
        Else
            form("__EVENTTARGET") = target
        End If
        For index = 0 To fields.Length - 1 Step 2
            form(fields(index)) = fields(index + 1)
        Next
        Return New Page(_client.PostAsync(_url, New FormUrlEncodedContent(form)).Result)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        _server.Kill(True)
        _server.WaitForExit()
        Directory.Delete(_folder, True)
    End Sub
End Class

''' <summary>An answer from the site and what the tests read from it.</summary>
Public NotInheritable Class Page
    Public ReadOnly Status As HttpStatusCode
    Public ReadOnly Location As String
    Public ReadOnly Html As String

    Public Sub New(response As HttpResponseMessage)
        Status = response.StatusCode
        Location = If(response.Headers.Location Is Nothing, Nothing, response.Headers.Location.ToString())
        Html = response.Content.ReadAsStringAsync().Result
    End Sub

    ''' <summary>The text of the element with this id.</summary>
    Public Function Text(id As String) As String
        Return Regex.Match(Html, String.Format("id=""{0}""[^>]*>([^<]*)<", id)).Groups(1).Value
    End Function

    ''' <summary>The description of each row of the grid, in order.</summary>
    Public Function Rows() As List(Of String)
        Return Regex.Matches(Html, "id=""RadGrid1_Item\d+_LinkButton1[^""]*""[^>]*>([^<]*)</a>").Select(Function(row) WebUtility.HtmlDecode(row.Groups(1).Value)).ToList()
    End Function
End Class
