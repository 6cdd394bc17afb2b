Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions

''' <summary>
''' Copies the built web root to a temporary folder and starts it there the README's way
''' (start.sh: a fresh database from the schema, fastcgi-mono-server4 behind nginx). The tests'
''' own business calls use the same database, through the test assembly's DatabaseDocument1.
''' </summary>
Public Class SiteFixture
    Implements IDisposable

    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "valvato-tests-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Port As Integer = 18080
    Private ReadOnly Server As Process

    Public Sub New()
        Dim repo As String = FindRepo()
        Dim web As String = Path.Combine(repo, "002_ValvaTo", "src")
        CopyTree(web, Root)
        ' setsid starts bash in a new session, so Dispose can end the script and everything it
        ' launched in one step.
        Dim info As New ProcessStartInfo("setsid", "bash " & Path.Combine(repo, "start.sh"))
        info.UseShellExecute = False
        ' start.sh reads these three variables; WEB_ROOT and PORT point it at the copied folder
        ' and this fixture's port.
        info.EnvironmentVariables("SKIP_BUILD") = "1"
        info.EnvironmentVariables("WEB_ROOT") = Root
        info.EnvironmentVariables("PORT") = Port.ToString()
        Server = Process.Start(info)
        ' Sets |DataDirectory| for this test process to the copy's App_Data, so the tests' own
        ' business calls open the database the site creates there.
        AppDomain.CurrentDomain.SetData("DataDirectory", Path.Combine(Root, "App_Data"))
        ' Readiness is polled once a second; errors are swallowed until 120 seconds have passed,
        ' and after that the last one is rethrown.
        Dim deadline As Date = Date.Now.AddSeconds(120)
        Do
            Threading.Thread.Sleep(1000)
            Try
                ' Ready means the add-course page returns content and the database file exists in
                ' the copy.
                If NewBrowser().Get("AddTrainingCoursePage.aspx").Length > 0 AndAlso File.Exists(Path.Combine(Root, "App_Data", "ValvaTo.db")) Then Exit Do
            Catch ex As Exception
                If Date.Now > deadline Then Throw
            End Try
        Loop
    End Sub

    Private Shared Function FindRepo() As String
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(dir, "start.sh"))
            ' BaseDirectory ends with a separator; without TrimEnd, GetDirectoryName would return
            ' the same folder and the loop would never climb.
            dir = Path.GetDirectoryName(dir.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Return dir
    End Function

    Private Shared Sub CopyTree(ByVal source As String, ByVal target As String)
        Directory.CreateDirectory(target)
        For Each f As String In Directory.GetFiles(source)
            ' Database files are not copied, so the site starts without one and creates it; obj
            ' folders are skipped below.
            If Not f.EndsWith(".db") Then File.Copy(f, Path.Combine(target, Path.GetFileName(f)))
        Next
        For Each d As String In Directory.GetDirectories(source)
            If Path.GetFileName(d) <> "obj" Then CopyTree(d, Path.Combine(target, Path.GetFileName(d)))
        Next
    End Sub

    ''' <summary>
    ''' Each Browser has its own cookie container, so tests share no session; the base address is
    ''' the site's UI folder on this port.
    ''' </summary>
    Public Function NewBrowser(Optional ByVal userAgent As String = Nothing) As Browser
        Return New Browser("http://127.0.0.1:" & Port & "/UI/", userAgent)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' pkill -s sends TERM to every process in the server's session, whose id is the setsid
        ' process's id; the fixture then waits up to ten seconds for it to exit.
        Process.Start("pkill", "-TERM -s " & Server.Id).WaitForExit()
        Server.WaitForExit(10000)
    End Sub
End Class

''' <summary>
''' A browser's part of a Web Forms conversation: cookies, redirects, and posting a page's form
''' back with its hidden fields, as a click on a control does.
''' </summary>
Public Class Browser
    Private ReadOnly Client As HttpClient
    Public Html As String
    Public Url As Uri

    Public Sub New(ByVal baseUrl As String, Optional ByVal userAgent As String = Nothing)
        Dim handler As New HttpClientHandler()
        handler.CookieContainer = New CookieContainer()
        Client = New HttpClient(handler)
        If userAgent IsNot Nothing Then Client.DefaultRequestHeaders.UserAgent.ParseAdd(userAgent)
        Client.BaseAddress = New Uri(baseUrl)
        Client.Timeout = TimeSpan.FromSeconds(120)
    End Sub

    Public Function [Get](ByVal url As String) As String
        Return Receive(Client.GetAsync(url).Result)
    End Function

    ''' <summary>Posts the current page back with the form's own values, the given ones on top,
    ''' and the control named by target as the one clicked.</summary>
    Public Function Post(ByVal target As String, Optional ByVal fields As Dictionary(Of String, String) = Nothing) As String
        Dim data As New Dictionary(Of String, String)
        ' Inputs send their decoded value, except radio buttons and checkboxes, which send it only
        ' when the tag contains checked.
        For Each m As Match In Regex.Matches(Html, "<input [^>]*>")
            Dim name As Match = Regex.Match(m.Value, "name=""([^""]+)""")
            Dim value As Match = Regex.Match(m.Value, "value=""([^""]*)""")
            Dim type As String = Regex.Match(m.Value, "type=""([^""]+)""").Groups(1).Value
            If name.Success AndAlso (type <> "radio" AndAlso type <> "checkbox" OrElse m.Value.Contains("checked")) Then
                data(name.Groups(1).Value) = WebUtility.HtmlDecode(value.Groups(1).Value)
            End If
        Next
        For Each m As Match In Regex.Matches(Html, "<select name=""([^""]+)""[^>]*>(.*?)</select>", RegexOptions.Singleline)
            ' A select sends its selected option's value, or an empty string when none is marked;
            ' the pattern needs selected to come before value in the option tag.
            Dim selected As Match = Regex.Match(m.Groups(2).Value, "selected=""selected"" value=""([^""]*)""")
            data(m.Groups(1).Value) = If(selected.Success, WebUtility.HtmlDecode(selected.Groups(1).Value), "")
        Next
        ' This is set before the caller's fields, so those can still replace it or add
        ' __EVENTARGUMENT.
        data("__EVENTTARGET") = target
        If fields IsNot Nothing Then
            For Each f As KeyValuePair(Of String, String) In fields
                data(f.Key) = f.Value
            Next
        End If
        Return Receive(Client.PostAsync(Url, New FormUrlEncodedContent(data)).Result)
    End Function

    Private Function Receive(ByVal response As HttpResponseMessage) As String
        ' The handler follows redirects, so this is the final address, which the tests read to see
        ' where a click led.
        Url = response.RequestMessage.RequestUri
        Html = response.Content.ReadAsStringAsync().Result
        ' Html and Url already hold the error response when this throws with its status, address
        ' and body.
        If Not response.IsSuccessStatusCode Then Throw New HttpRequestException(CInt(response.StatusCode) & " " & Url.ToString() & vbLf & Html)
        Return Html
    End Function
End Class

''' <summary>
''' xUnit makes one SiteFixture for every class in the Site collection, disposes it after the last
''' one, and runs those classes one at a time.
''' </summary>
<CollectionDefinition("Site")>
Public Class SiteCollection
    Implements ICollectionFixture(Of SiteFixture)
End Class
