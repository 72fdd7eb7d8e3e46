Imports Npgsql

''' <summary>
''' The running site as a browser sees it, and the test rows in its database.
''' </summary>
Public Class Site
    ''' <summary>
    ''' The site address comes from SITE_URL when it is set, and the local address otherwise.
    ''' </summary>
    Public Shared ReadOnly Url As String = If(Environment.GetEnvironmentVariable("SITE_URL"), "http://127.0.0.1:8080")
    Public Const PagePath As String = "/Laundry/UniformWashingVendorList.aspx"
    ''' <summary>
    ''' Form names on the page carry this prefix; PostBack adds it to every changed name that does
    ''' not start with "__".
    ''' </summary>
    Public Const Field As String = "ctl00$ContentPlaceHolder1$"

    ''' <summary>
    ''' The cookie container keeps the session cookie between posts, so each Site instance acts as
    ''' one signed-in browser.
    ''' </summary>
    Private ReadOnly _client As HttpClient = New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer})

    ''' <summary>Signs in through the sign-in page with the head office code and returns the page's first load.</summary>
    Public Function SignIn(ByVal hoCode As String) As String
        ' HttpClient follows the sign-in page's redirect back to ReturnUrl by default. The
        ' returned text is therefore the page itself, and the new session cookie is kept for later
        ' posts.
        Return Post("/Login.aspx?ReturnUrl=" & WebUtility.UrlEncode(PagePath), New Dictionary(Of String, String) From {{"HoCode", hoCode}})
    End Function

    ''' <summary>Posts the page's form back as the browser does, with the given values changed (names without the prefix).</summary>
    Public Function PostBack(ByVal html As String, ByVal changes As Dictionary(Of String, String)) As String
        Dim form As New Dictionary(Of String, String)
        ' Only input tags are read. Submit and button inputs are left out because a browser sends
        ' a button only when it is the one pressed, and an input with no value attribute posts as
        ' "".
        For Each input As Match In Regex.Matches(html, "<input\s[^>]*>")
            Dim name As String = Attribute(input.Value, "name")
            If name IsNot Nothing AndAlso Not {"submit", "button"}.Contains(Attribute(input.Value, "type")) Then
                form(name) = If(Attribute(input.Value, "value"), "")
            End If
        Next
        For Each change In changes
            ' Names such as __EVENTTARGET and __VIEWSTATE carry no prefix; a changed value
            ' replaces the scraped one.
            form(If(change.Key.StartsWith("__"), change.Key, Field & change.Key)) = change.Value
        Next
        Return Post(PagePath, form)
    End Function

    Private Function Post(ByVal path As String, ByVal form As Dictionary(Of String, String)) As String
        Dim response As HttpResponseMessage = _client.PostAsync(Url & path, New FormUrlEncodedContent(form)).Result
        ' A status outside the 2xx range throws here, so a server error fails the test rather than
        ' being parsed as a page.
        Return response.EnsureSuccessStatusCode().Content.ReadAsStringAsync().Result
    End Function

    Public Shared Function Attribute(ByVal tag As String, ByVal name As String) As String
        ' Exactly one of groups 2 and 3 captures, for double or single quotes, so joining them
        ' yields the value. For example, value="a&amp;b" gives "a&b", and a missing attribute
        ' gives Nothing.
        Dim found As Match = Regex.Match(tag, "\s" & name & "=(""([^""]*)""|'([^']*)')")
        Return If(found.Success, WebUtility.HtmlDecode(found.Groups(2).Value & found.Groups(3).Value), Nothing)
    End Function

    Public Shared Function Value(ByVal html As String, ByVal id As String) As String
        ' When no input has that id, the match is empty and the result is Nothing.
        Return Attribute(Regex.Match(html, "<input\s[^>]*id=""" & id & """[^>]*>").Value, "value")
    End Function

    ''' <summary>The list's rows, each the text of its cells.</summary>
    Public Shared Function Rows(ByVal html As String) As List(Of String())
        ' Only rows with class TableData are taken, which skips header rows. Tags inside a cell
        ' are stripped and the text is trimmed, so the first cell reads like "004101".
        Return (From row As Match In Regex.Matches(html, "<tr class=""TableData"">(.*?)</tr>", RegexOptions.Singleline)
                Select (From cell As Match In Regex.Matches(row.Groups(1).Value, "<td[^>]*>(.*?)</td>", RegexOptions.Singleline)
                        Select Regex.Replace(cell.Groups(1).Value, "<[^>]*>", "").Trim()).ToArray()).ToList()
    End Function

    Public Shared Function DocNos(ByVal html As String) As List(Of String)
        Return Rows(html).Select(Function(cells) cells(0)).ToList()
    End Function

    Public Shared Function Day(ByVal value As Date) As String
        Return value.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
    End Function

    Public Shared Sub Execute(ByVal sql As String, ParamArray values() As Object)
        Using connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("Laundry").ConnectionString)
            connection.Open()
            Using command As New NpgsqlCommand(sql, connection)
                For i As Integer = 0 To values.Length - 1
                    ' Values are bound in order as p0, p1 and so on, matching @p0, @p1 in the SQL
                    ' text.
                    command.Parameters.AddWithValue("p" & i, values(i))
                Next
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Public Shared Sub SetBackdays(ByVal hoCode As String, ByVal days As Integer)
        ' The upsert lets a test set a head office's days again without a duplicate-key error.
        Execute("INSERT INTO laundry_settings VALUES (@p0, @p1) ON CONFLICT (ho_code) DO UPDATE SET query_backdays = @p1", hoCode, days)
    End Sub

    ''' <summary>Replaces the document with that number.</summary>
    Public Shared Sub AddDocument(ByVal docNo As Integer, ByVal vendor As String, ByVal transType As String, ByVal transDate As Date,
                                  Optional ByVal refDate As Date = Nothing, Optional ByVal entryDate As Date = Nothing)
        ' Deleting first makes each call replace the document, so tests can be rerun.
        Execute("DELETE FROM uniform_washing_vendor WHERE doc_no = @p0", docNo)
        ' Values follow the table's column order with fixed counts, amounts and item type. A
        ' reference or entry date left at its default takes the transaction date.
        Execute("INSERT INTO uniform_washing_vendor VALUES (@p0, @p1, @p2, @p3, 3, 7.5, 111, 222, @p4, @p5, 'Shirt')",
                docNo, vendor, transType, transDate, If(refDate = Nothing, transDate, refDate), If(entryDate = Nothing, transDate, entryDate))
    End Sub
End Class
