' Reaches the page over HTTP as start.sh serves it, and MariaDB through src/web.config's settings.
Public Module Site
    Public Const PageUrl As String = "http://127.0.0.1:8080/LabResult/ReagentStockNotification.aspx"
    ''' <summary>
    ''' The web.config is read from the test output folder, so it must be copied there.
    ''' </summary>
    Private ReadOnly Config As XElement = XElement.Load(IO.Path.Combine(AppContext.BaseDirectory, "web.config"))
    ''' <summary>
    ''' This is the same setting the page reads, so stock seeded here lands at the outlet the page
    ''' searches.
    ''' </summary>
    Public ReadOnly OutletCode As String = Config...<add>.First(Function(a) a.@key = "OutletCode").@value
    Private ReadOnly ConnectionString As String = Config...<add>.First(Function(a) a.@name = "LabDb").@connectionString
    Private ReadOnly Http As New HttpClient()

    Public Sub Execute(ByVal sql As String, ByVal ParamArray values() As Object)
        Using con As New MySqlConnection(ConnectionString), cmd As New MySqlCommand(sql, con)
            ' Parameters are named @p0, @p1… by position, so the SQL passed in must use those
            ' names.
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            con.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ' An item in the prefix's own category, with its stock (qty, loose) at the outlet.
    Public Sub AddStock(ByVal prefix As String, ByVal outlet As String, ByVal name As String, ByVal qty As Decimal, ByVal loose As Decimal)
        ' INSERT IGNORE lets many items share one outlet and one category per prefix. The outlet's
        ' name is set to its code.
        Execute("INSERT IGNORE INTO Outlet VALUES (@p0, @p0)", outlet)
        Execute("INSERT IGNORE INTO ItemCategory VALUES (@p0, @p1)", prefix, prefix & " Reagents")
        ' With prefix T1234567 and name Urea, this gives code T1234567Urea, label "T1234567 Urea"
        ' and alias T1234567Ure. Names need at least three characters for Substring.
        Execute("INSERT INTO Item VALUES (@p0, @p1, @p2, @p3)", prefix & name, prefix & " " & name, prefix & name.Substring(0, 3), prefix)
        Execute("INSERT INTO OutletStock VALUES (@p0, @p1, @p2, @p3)", outlet, prefix & name, qty, loose)
    End Sub

    Public Function NewPrefix() As String
        ' Returns "T" plus 7 hex digits, which contain no LIKE wildcards or regex metacharacters.
        Return "T" & Guid.NewGuid().ToString("N").Substring(0, 7)
    End Function

    Public Function GetPage() As String
        ' .Result blocks until the response arrives, which keeps the helpers synchronous.
        Return Http.GetStringAsync(PageUrl).Result
    End Function

    ' Opens the page, fills the given fields and clicks Search; returns the table's rows.
    Public Function Search(ByVal fields As Dictionary(Of String, String)) As List(Of String())
        Dim form As New Dictionary(Of String, String)
        ' Every hidden input is copied back, including view state and the page's own hidden
        ' fields, so the postback looks like the browser's. Values are HTML-decoded because
        ' attributes arrive encoded.
        For Each input As Match In Regex.Matches(GetPage(), "<input[^>]*type=""hidden""[^>]*>")
            Dim name As Match = Regex.Match(input.Value, "name=""([^""]*)""")
            form(name.Groups(1).Value) = WebUtility.HtmlDecode(Regex.Match(input.Value, "value=""([^""]*)""").Groups(1).Value)
        Next
        ' Defaults to "S", the same as an untouched form, and the caller's fields can override it.
        form("selStockType") = "S"
        For Each field In fields
            form(field.Key) = field.Value
        Next
        ' Posting the button's name is what makes the page raise its click handler.
        form("imgsearch") = "Search"
        Dim html As String = Http.PostAsync(PageUrl, New FormUrlEncodedContent(form)).Result.Content.ReadAsStringAsync().Result
        ' Only rows whose first child is a td count as data, so header rows built from th are
        ' skipped. Cells are trimmed and HTML-decoded.
        Return Regex.Matches(html, "<tr>\s*(<td.*?)</tr>", RegexOptions.Singleline).
            Select(Function(row) Regex.Matches(row.Groups(1).Value, "<td[^>]*>\s*(.*?)\s*</td>", RegexOptions.Singleline).
                Select(Function(cell) WebUtility.HtmlDecode(cell.Groups(1).Value)).ToArray()).ToList()
    End Function

    Public Function CallPageMethod(ByVal method As String, ByVal text As String) As String
        ' Page methods are reached at page.aspx/MethodName with a JSON body whose "text" key
        ' matches the method's parameter name.
        Dim body As New StringContent("{""text"":""" & text & """}", System.Text.Encoding.UTF8, "application/json")
        Return Http.PostAsync(PageUrl & "/" & method, body).Result.Content.ReadAsStringAsync().Result
    End Function
End Module
