' Drives the served audit page as a browser does: a GET, then posts of the form back with
' __EVENTTARGET set to the clicked control. Arguments: the page's address and the database file.
Module Tests
    ''' <summary>
    ''' The client is shared by every test, so its headers, and any Cookie set on them, carry over
    ''' until Run clears them.
    ''' </summary>
    Private Url, Database As String, Passed, Failed As Integer
    Private Client As New WebClient()

    Sub Main(args As String())
        Url = args(0)
        Database = args(1)
        Run("the page opens with its filter panel, grid and actions", AddressOf PageOpens)
        Run("the filters choose the rows", AddressOf SearchFilters)
        Run("an empty or bad Maximum Records shows all rows", AddressOf MaximumRecordsErrors)
        Run("the grid pages, sorts and filters", AddressOf GridPagesSortsFilters)
        Run("Export downloads the searched rows as .xls", AddressOf ExportToExcel)
        Run("Purge deletes the searched records", AddressOf PurgeRecords)
        Run("the layout actions set, save and restore the layout", AddressOf LayoutActions)
        Console.WriteLine(Passed & " passed, " & Failed & " failed")
        ' A nonzero exit code tells the caller that at least one test failed.
        Environment.Exit(If(Failed = 0, 0, 1))
    End Sub

    ''' <summary>
    ''' Any exception a test throws, including a failed Check, is counted as a failure and the
    ''' remaining tests still run.
    ''' </summary>
    Sub Run(name As String, test As Action)
        Try
            ' Clearing the headers drops the Cookie header that LayoutActions sets, so later tests
            ' load the page without a saved layout.
            Client.Headers.Clear()
            test()
            Passed += 1
            Console.WriteLine("ok: " & name)
        Catch ex As Exception
            Failed += 1
            Console.WriteLine("FAIL: " & name & ": " & ex.Message)
        End Try
    End Sub

    Sub Check(ok As Boolean, what As String)
        If Not ok Then Throw New Exception(what)
    End Sub

    ' Empties both tables, then adds a record for each "Table Platform Instance ActivityType Site",
    ' described R00, R01, ..., a day apart at noon from 2026-01-01.
    Sub Records(ParamArray specs As String())
        Using connection As New SqliteConnection("Data Source=" & Database)
            connection.Open()
            Dim command = connection.CreateCommand()
            command.CommandText = "DELETE FROM AuditRecords; DELETE FROM AuditRecordsArchive"
            command.ExecuteNonQuery()
            For i = 0 To specs.Length - 1
                Dim f = specs(i).Split(" "c)
                ' Each spec is split on single spaces, so no field can contain a space. For
                ' example, the third spec is dated two days after the first at noon and described
                ' R02.
                command.CommandText = "INSERT INTO " & f(0) & " (AuditDate, Platform, Instance, ActivityType, Site, Description) VALUES ('" &
                    New Date(2026, 1, 1, 12, 0, 0).AddDays(i).ToString("yyyy-MM-dd HH:mm:ss") & "', '" & f(1) & "', '" & f(2) & "', '" & f(3) & "', '" & f(4) & "', 'R" & i.ToString("00") & "')"
                command.ExecuteNonQuery()
            Next
        End Using
    End Sub

    Function Many(count As Integer) As String()
        ' All the records match one another apart from date and description, so every search
        ' filter keeps all of them.
        Return Enumerable.Repeat("AuditRecords Web Prod Login SiteA", count).ToArray()
    End Function

    Function Count() As Long
        Using connection As New SqliteConnection("Data Source=" & Database)
            connection.Open()
            Dim command = connection.CreateCommand()
            ' Only live records are counted, never the archive table.
            command.CommandText = "SELECT COUNT(*) FROM AuditRecords"
            Return CLng(command.ExecuteScalar())
        End Using
    End Function

    ' The descriptions of the rows shown, in order.
    Function Rows(html As String) As String
        ' Only cells whose whole text is R plus two digits match, so headers and other cells are
        ' skipped.
        Return String.Join(",", From m In Regex.Matches(html, "<td>(R\d\d)</td>").Cast(Of Match)() Select m.Groups(1).Value)
    End Function

    Function Attribute(tag As String, name As String) As String
        ' The leading space stops a search for "name" from matching inside a longer attribute
        ' name. An absent attribute gives Nothing, and a found value is HTML-decoded.
        Dim m = Regex.Match(tag, " " & name & "=""([^""]*)""")
        Return If(m.Success, WebUtility.HtmlDecode(m.Groups(1).Value), Nothing)
    End Function

    ' Posts the form back as a browser would: its inputs, checked radio buttons and chosen options,
    ' with __EVENTTARGET set to target and each name/value pair of changes set.
    Function Post(html As String, target As String, ParamArray changes As String()) As String
        Dim form As New NameValueCollection()
        For Each m As Match In Regex.Matches(html, "<input [^>]*>")
            Dim name = Attribute(m.Value, "name"), type = Attribute(m.Value, "type")
            ' Image inputs and unchecked radio buttons are left out, as a browser does. An input
            ' with no value attribute posts an empty string.
            If name IsNot Nothing AndAlso type <> "image" AndAlso (type <> "radio" OrElse m.Value.Contains("checked")) Then form(name) = If(Attribute(m.Value, "value"), "")
        Next
        For Each m As Match In Regex.Matches(html, "<select name=""([^""]+)"".*?</select>", RegexOptions.Singleline)
            Dim options = Regex.Matches(m.Value, "<option (selected=""selected"" )?value=""([^""]*)""").Cast(Of Match)()
            ' The selected option wins and otherwise the first option is posted, as a browser
            ' does. A select with no options makes First throw.
            form(m.Groups(1).Value) = WebUtility.HtmlDecode(If(options.FirstOrDefault(Function(o) o.Groups(1).Success), options.First()).Groups(2).Value)
        Next
        ' ASP.NET reads __EVENTTARGET to decide which control's postback event to raise.
        form("__EVENTTARGET") = target
        ' Changes come as name/value pairs, so an odd count throws on the missing value.
        For i = 0 To changes.Length - 1 Step 2
            form(changes(i)) = changes(i + 1)
        Next
        ' Client.ResponseHeaders then holds this response's headers, which ExportToExcel and
        ' LayoutActions inspect.
        Return Encoding.UTF8.GetString(Client.UploadValues(Url, form))
    End Function

    Sub PageOpens()
        Dim html = Client.DownloadString(Url)
        For Each id In {"MainPanel", "Platform", "Instance", "ArchivedData", "MaximumRecords", "PasswordListComboBox", "ActivityTypeComboBox", "Sites", "BeginDatePicker", "EndDatePicker", "SearchButton", "RadGrid1", "ExportButton", "PurgeButton", "GridActionsComboBox"}
            Check(html.Contains("id=""" & id & """"), id & " missing")
        Next
        For Each header In {"Date", "Platform", "Instance", "User", "Password List", "Title", "Activity Type", "Site", "IP Address", "Description"}
            ' Header text sits inside an anchor because each header is rendered as a sort link.
            Check(html.Contains(">" & header & "</a>"), header & " header missing")
        Next
    End Sub

    Sub SearchFilters()
        Records("AuditRecords Web Prod Login SiteA", "AuditRecords Web Test Login SiteB", "AuditRecords Mobile Prod Update SiteA", "AuditRecordsArchive Web Prod Login SiteA")
        Dim html = Client.DownloadString(Url)
        ' The archived record R03 is absent, and live rows come newest first.
        Check(Rows(html) = "R02,R01,R00", "first load: " & Rows(html))
        Check(Rows(Post(html, "SearchButton", "Platform", "Web")) = "R01,R00", "one filter")
        Check(Rows(Post(html, "SearchButton", "Platform", "Web", "Sites", "SiteA")) = "R00", "two filters")
        Check(Rows(Post(html, "SearchButton", "ArchivedData", "1")) = "R03", "archive")
        ' With begin and end on the same day, only that day's record R01 is kept, because the end
        ' bound includes the whole end day.
        Check(Rows(Post(html, "SearchButton", "BeginDatePicker", "2026-01-02", "EndDatePicker", "2026-01-02")) = "R01", "date range")
        Check(Rows(Post(html, "SearchButton", "MaximumRecords", "2")) = "R02,R01", "maximum")
    End Sub

    Sub MaximumRecordsErrors()
        Records(Many(3))
        Dim html = Client.DownloadString(Url)
        ' "-1" parses but is not above zero, so like "" and "abc" it sets no limit.
        For Each bad In {"", "abc", "-1"}
            Check(Rows(Post(html, "SearchButton", "MaximumRecords", bad)) = "R02,R01,R00", "Maximum Records '" & bad & "'")
        Next
    End Sub

    Sub GridPagesSortsFilters()
        Records(Many(20))
        Dim html = Client.DownloadString(Url)
        ' The first page of 20 rows holds 15, so page 2 holds the oldest 5, newest first: R04 down
        ' to R00.
        Check(Rows(html).Split(","c).Length = 15, "page 1: " & Rows(html))
        Dim page2 = Post(html, "RadGrid1", "__EVENTARGUMENT", "Page$2")
        Check(Rows(page2) = "R04,R03,R02,R01,R00", "page 2: " & Rows(page2))
        Dim sorted = Post(html, "RadGrid1", "__EVENTARGUMENT", "Sort$Description")
        Check(Rows(sorted).StartsWith("R00,R01,"), "ascending: " & Rows(sorted))
        ' Posting from the sorted page carries the sort in view state, so a second click on the
        ' same header reverses it.
        Dim reversed = Post(sorted, "RadGrid1", "__EVENTARGUMENT", "Sort$Description")
        Check(Rows(reversed).StartsWith("R19,R18,"), "descending: " & Rows(reversed))
        ' The name ends in "Filter" plus the column's UniqueName, behind a naming-container
        ' prefix, so only its end is matched.
        Dim box = Regex.Match(html, "name=""([^""]*FilterDescription)""").Groups(1).Value
        ' Targeting the box raises its TextChanged. Lowercase "r1" still matching R10 to R19 shows
        ' the match ignores case, and the descending sort is kept.
        Dim filtered = Post(reversed, box, box, "r1")
        Check(Rows(filtered) = "R19,R18,R17,R16,R15,R14,R13,R12,R11,R10", "filter: " & Rows(filtered))
        ' The filter value persists in view state, so re-sorting keeps only the ten R1x rows, now
        ' in ascending order.
        Check(Rows(Post(filtered, "RadGrid1", "__EVENTARGUMENT", "Sort$Description")) = "R10,R11,R12,R13,R14,R15,R16,R17,R18,R19", "filter kept")
    End Sub

    Sub ExportToExcel()
        ' This makes 20 Web records plus one Mobile record, R20, which the Platform search leaves
        ' out.
        Records(Many(20).Concat({"AuditRecords Mobile Prod Login SiteA"}).ToArray())
        Dim searched = Post(Client.DownloadString(Url), "SearchButton", "Platform", "Web")
        Dim xls = Post(searched, "ExportButton")
        Check(Client.ResponseHeaders("Content-Type").StartsWith("application/vnd.ms-excel"), "content type")
        Check(Client.ResponseHeaders("Content-Disposition").Contains(".xls"), "file name")
        ' All 20 rows appear, not just the first 15, because the export ignores paging.
        Check(xls.Contains("<th>Description</th>") AndAlso Rows(xls).Split(","c).Length = 20 AndAlso Not Rows(xls).Contains("R20"), "rows: " & Rows(xls))
    End Sub

    Sub PurgeRecords()
        Records("AuditRecords Web Prod Login SiteA", "AuditRecords Mobile Prod Login SiteA", "AuditRecords Web Test Login SiteA")
        Dim searched = Post(Client.DownloadString(Url), "SearchButton", "Platform", "Web")
        Dim left = Post(searched, "PurgeButton")
        ' The Web records R00 and R02 are deleted, leaving R01. Posting Platform as empty selects
        ' "All" so the remaining row shows.
        Check(Count() = 1 AndAlso Rows(Post(left, "SearchButton", "Platform", "")) = "R01", "left: " & Count())
    End Sub

    Sub LayoutActions()
        Records(Many(20))
        Dim html = Client.DownloadString(Url)
        Dim ten = Post(html, "GridActionsComboBox", "GridActionsComboBox", "10")
        Check(Rows(ten).Split(","c).Length = 10, "10: " & Rows(ten))
        ' A page size of 0 turns paging off, so all 20 rows show on one page.
        Check(Rows(Post(ten, "GridActionsComboBox", "GridActionsComboBox", "0")).Split(","c).Length = 20, "all")
        ' The page size of 10 and the ascending Description sort are saved into the layout cookie.
        Post(Post(ten, "RadGrid1", "__EVENTARGUMENT", "Sort$Description"), "GridActionsComboBox", "GridActionsComboBox", "Save")
        ' Only the name=value part of Set-Cookie is sent back, which is enough for Page_Load to
        ' restore a page of 10 rows sorted ascending.
        Client.Headers("Cookie") = Client.ResponseHeaders("Set-Cookie").Split(";"c)(0)
        Check(Rows(Client.DownloadString(Url)) = "R00,R01,R02,R03,R04,R05,R06,R07,R08,R09", "saved layout")
    End Sub
End Module
