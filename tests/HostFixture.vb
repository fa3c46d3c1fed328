Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Net.Sockets
Imports AngleSharp.Html.Dom
Imports AngleSharp.Html.Parser
Imports Mono.Data.Sqlite

' Starts the page in its host (scripts/start on a free loopback port, with a fresh database) once
' for all tests, and stops it after the run.
Public Class HostFixture
    Implements IDisposable

    ''' <summary>
    ''' The nearest ancestor folder holding scripts/start; Execute builds the database path from it.
    ''' </summary>
    Public ReadOnly Top As String
    Public ReadOnly BaseUrl As String
    Private ReadOnly Server As Process

    Public Sub New()
        ' Starts three levels above the test output directory and walks up one folder at a time
        ' until scripts/start exists.
        Top = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", ".."))
        Do Until File.Exists(Path.Combine(Top, "scripts", "start"))
            Top = Path.GetDirectoryName(Top)
        Loop
        ' Binding to port 0 lets the OS pick a free loopback port; the listener stops at once so
        ' the server can take that port.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        BaseUrl = "http://127.0.0.1:" & port
        ' setsid runs the script as leader of a new process group, which Dispose later signals as
        ' a whole.
        Dim info As New ProcessStartInfo("setsid", Path.Combine(Top, "scripts", "start") & " " & port & " --fresh")
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        Server = Process.Start(info)
        Using client As New HttpClient()
            ' Polls the sign-in page up to 240 times, 500 ms apart, giving the server about two
            ' minutes; connection errors while it starts are swallowed, and the first success
            ' status ends the wait.
            For i As Integer = 1 To 240
                Try
                    Using response As HttpResponseMessage = client.GetAsync(BaseUrl & "/signin.aspx").Result
                        If response.IsSuccessStatusCode Then Exit For
                    End Using
                Catch
                End Try
                Threading.Thread.Sleep(500)
            Next
        End Using
    End Sub

    ' Runs SQL with ? parameters on the page's database.
    Public Function Execute(sql As String, ParamArray values() As Object) As Object
        ' Each call opens its own connection to App_Data/host.db, so none is held between tests.
        Using connection As New SqliteConnection("Data Source=" & Path.Combine(Top, "src", "App_Data", "host.db"))
            connection.Open()
            Using command As New SqliteCommand(sql, connection)
                For Each value As Object In values
                    ' Parameters are added without names, binding to the ? placeholders in order.
                    command.Parameters.Add(New SqliteParameter With {.Value = value})
                Next
                ' ExecuteScalar gives the first column of the first row, a Long for COUNT(*), or
                ' Nothing when the query yields no row.
                Return command.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Runs each statement separately, in order, without parameters.
    ''' </summary>
    Public Sub Sql(ParamArray statements() As String)
        For Each statement As String In statements
            Execute(statement)
        Next
    End Sub

    Public Sub AddHost(id As Integer, siteID As Integer)
        ' The host is named "host" followed by its ID, e.g. host3010, with connection type 'RDP'.
        Execute("INSERT OR REPLACE INTO Hosts (HostID, HostName, SiteID, RemoteConnectionType) VALUES (?, ?, ?, 'RDP')", id, "host" & id, siteID)
    End Sub

    ' A user with settings ("Column = 'value', ...") and feature permissions.
    Public Sub AddUser(name As String, settings As String, ParamArray features() As String)
        ' The bare row is inserted first so the UPDATE has a row to change; settings is pasted
        ' into the SET clause as written, and an empty string skips the update.
        Execute("INSERT OR REPLACE INTO Users (UserID) VALUES (?)", name)
        If settings <> "" Then Execute("UPDATE Users SET " & settings & " WHERE UserID = ?", name)
        For Each feature As String In features
            ' One FeaturePermissions row per feature name.
            Execute("INSERT OR REPLACE INTO FeaturePermissions (UserID, Feature) VALUES (?, ?)", name, feature)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The negative ID after "--" sends SIGTERM to the whole process group, reaching what the
        ' script started; the fixture then waits up to 10 seconds for the script to exit.
        Process.Start("kill", "-TERM -- -" & Server.Id).WaitForExit()
        Server.WaitForExit(10000)
    End Sub
End Class

''' <summary>
''' xUnit creates one HostFixture for every class marked Collection("host") and disposes it after
''' the last of them; tests in one collection do not run in parallel.
''' </summary>
<CollectionDefinition("host")>
Public Class HostCollection
    Implements ICollectionFixture(Of HostFixture)
End Class

' A browser's side of the page: a cookie jar, the last response, and postbacks with its hidden fields.
Public Class Browser
    ''' <summary>
    ''' The handler's cookie container keeps the sign-in cookie across requests, and automatic
    ''' redirects leave Response on the final page.
    ''' </summary>
    Public ReadOnly Client As HttpClient
    ''' <summary>
    ''' Document, Text and Response are overwritten by each request through Take.
    ''' </summary>
    Public Document As IHtmlDocument
    Public Text As String
    Public Response As HttpResponseMessage
    Private ReadOnly BaseUrl As String

    Public Sub New(fixture As HostFixture, userName As String)
        BaseUrl = fixture.BaseUrl
        Client = New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer(), .AllowAutoRedirect = True})
        ' Signs in through the query string before any page is opened; an empty user name leaves
        ' the browser signed out.
        If userName <> "" Then [Get]("/signin.aspx?user=" & userName & "&ReturnUrl=%2f")
    End Sub

    ''' <summary>
    ''' Each digit of the host ID's text is XORed with the matching character of "9119", cycling,
    ''' and written as two hex digits: for 2001, '2' xor '9' is 0x0b, each '0' xor '1' is 0x01, and
    ''' '1' xor '9' is 0x08, giving "0b010108".
    ''' </summary>
    Public Shared Function SortSeed(hostID As Integer) As String
        Dim key As String = "9119"
        Dim text As String = hostID.ToString()
        Dim result As String = ""
        For i As Integer = 0 To text.Length - 1
            result &= (AscW(text(i)) Xor AscW(key(i Mod key.Length))).ToString("x2")
        Next
        Return result
    End Function

    Public Function OpenHost(hostID As Integer) As Browser
        ' The host page takes the encoded ID as SortSeed rather than a plain HostID.
        Return [Get]("/hosts/host.aspx?SortSeed=" & SortSeed(hostID))
    End Function

    ''' <summary>
    ''' Blocks on the async call and returns Me so calls can be chained.
    ''' </summary>
    Public Function [Get](url As String) As Browser
        Return Take(Client.GetAsync(BaseUrl & url).Result)
    End Function

    ' Posts the page's form back as __doPostBack(target, argument) does, with extra fields set.
    Public Function PostBack(target As String, argument As String, ParamArray fields() As String) As Browser
        Dim form As IHtmlFormElement = Document.Forms(0)
        Dim values As New Dictionary(Of String, String)
        ' Only named hidden and text inputs are sent, and each select sends its selected option's
        ' value; other input types are not posted.
        For Each input As IHtmlInputElement In form.QuerySelectorAll("input").OfType(Of IHtmlInputElement)()
            If input.Name <> "" AndAlso (input.Type = "hidden" OrElse input.Type = "text") Then values(input.Name) = input.Value
        Next
        For Each selectBox As IHtmlSelectElement In form.QuerySelectorAll("select").OfType(Of IHtmlSelectElement)()
            If selectBox.Name <> "" AndAlso selectBox.SelectedIndex >= 0 Then values(selectBox.Name) = selectBox.Options(selectBox.SelectedIndex).Value
        Next
        ' Set after the form's own values, so they overwrite any event fields the page left in its
        ' hidden inputs.
        values("__EVENTTARGET") = target
        values("__EVENTARGUMENT") = argument
        ' Extra fields come as name, value pairs: {"GridActionsComboBox", "20"} runs one pass
        ' setting that field, and a trailing unpaired name is ignored.
        For i As Integer = 0 To fields.Length - 2 Step 2
            values(fields(i)) = fields(i + 1)
        Next
        Dim action As String = form.GetAttribute("action")
        ' A relative action such as "./host.aspx" has its leading dots and slashes removed and is
        ' rooted under /hosts/.
        If Not action.StartsWith("/") Then action = "/hosts/" & action.TrimStart("."c, "/"c)
        Return Take(Client.PostAsync(BaseUrl & action, New FormUrlEncodedContent(values)).Result)
    End Function

    ' The name of the first form field whose name ends with the control's ID.
    Public Function FieldName(id As String) As String
        ' Matches the exact name or one ending in "$" plus the ID, such as a name ending
        ' "$Credentials"; First throws when nothing matches.
        Return Document.QuerySelectorAll("[name]").Select(Function(e) e.GetAttribute("name")).First(Function(n) n = id OrElse n.EndsWith("$" & id))
    End Function

    ' The data rows' cells of a grid, after the Actions cell.
    Public Function Rows(grid As String) As List(Of String())
        ' Rows with class rgRow or rgAltRow come back in document order, so alternating rows stay
        ' interleaved; the first cell, the Actions menu, is skipped.
        Return Document.QuerySelectorAll("#" & grid & "_ctl00 > tbody > tr.rgRow, #" & grid & "_ctl00 > tbody > tr.rgAltRow").
            Select(Function(r) r.Children.Skip(1).Select(Function(c) c.TextContent.Trim()).ToArray()).ToList()
    End Function

    ' The enabled items of a row's menu, joined by "|".
    Public Function EnabledItems(menu As String) As String
        ' An item counts as enabled when it has no data-disabled attribute; the texts come from
        ' data-text in document order.
        Return String.Join("|", Document.QuerySelectorAll("div[data-rm-uid='" & menu & "'] .rmGroup a.rmLink").
            Where(Function(a) a.GetAttribute("data-disabled") Is Nothing).Select(Function(a) a.GetAttribute("data-text")))
    End Function

    ' Clicks the menu item of the row whose value starts with the record's ID, as the menu's script posts it back.
    Public Sub ClickMenu(id As Integer, text As String)
        ' data-value must start with the record ID followed by "¿", so ID 3010 does not also match
        ' 30101; the menu's data-rm-uid becomes the event target and the item's data-arg the
        ' argument.
        Dim item As AngleSharp.Dom.IElement = Document.QuerySelectorAll("a.rmLink[data-arg]").
            First(Function(a) a.GetAttribute("data-text") = text AndAlso a.GetAttribute("data-value").StartsWith(id & "¿"))
        PostBack(item.Closest("[data-rm-uid]").GetAttribute("data-rm-uid"), item.GetAttribute("data-arg"))
    End Sub

    ' The startup scripts the code registered (inline scripts after the grids).
    Public Function StartupScripts() As String
        ' Inline scripts inside the form, dropping any that define a function, so what remains are
        ' the registered calls.
        Return String.Join(vbLf, Document.QuerySelectorAll("form script:not([src])").Select(Function(s) s.TextContent).
            Where(Function(s) Not s.Contains("function ")))
    End Function

    Private Function Take(message As HttpResponseMessage) As Browser
        ' Get and PostBack both end here, so Document reflects the last request even when it was a
        ' downloaded file rather than a page.
        Response = message
        Text = message.Content.ReadAsStringAsync().Result
        Document = New HtmlParser().ParseDocument(Text)
        Return Me
    End Function
End Class
