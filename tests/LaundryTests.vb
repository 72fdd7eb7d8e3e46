''' <summary>
''' Checks LaundryBLL's search and look-back queries against the database, GenFunction's
''' exact-format date parsing, and the redirect that the running site gives a request with no
''' session. Each test seeds its own rows through Site, which replaces a document with the same
''' number and updates an existing setting, so the tests can run again on the same database. Search
''' results are narrowed to the seeded numbers because the table is shared with other rows.
''' </summary>
Public Class LaundryTests

    <Fact>
    Public Sub SearchAppliesOnlyTheFiltersGiven()
        Site.AddDocument(5101, "Rules Alpha Wash", "Issue", #3/10/2001#, #3/9/2001#, #3/11/2001#)
        Site.AddDocument(5102, "Rules Beta Clean", "Return", #3/20/2001#, #3/19/2001#, #3/21/2001#)
        Site.AddDocument(5103, "rules ALPHA wash", "Return", #4/5/2001#, #4/1/2001#, #4/6/2001#)
        Dim bll As New LaundryBLL
        Dim docNos = Function(table As DataTable) table.Rows.Cast(Of DataRow).Select(Function(row) CInt(row("DocNo"))).ToArray()
        Dim search = Function(fromDate As Date, toDate As Date, vendor As String, docNo As Integer, refDate As Date, entryDate As Date)
                         Dim table As DataTable = bll.GetSearchGridUniformIRVendor(fromDate, toDate, vendor, docNo, refDate, entryDate)
                         ' Keeping only 5101 to 5103 stops rows that other tests or older data
                         ' left in the table from changing the expected arrays.
                         Return docNos(table).Where(Function(no) no > 5100 AndAlso no < 5104).ToArray()
                     End Function

        ' Nothing for every date and 0 for the number mean no filter at all, so the ordering check
        ' runs over every row in the table.
        Dim all As DataTable = bll.GetSearchGridUniformIRVendor(Nothing, Nothing, "", 0, Nothing, Nothing)
        Dim order As Integer() = docNos(all)
        Assert.Equal(order.OrderBy(Function(no) no), order)
        Assert.Equal({5101, 5102, 5103}, search(Nothing, Nothing, "", 0, Nothing, Nothing))
        Dim first As DataRow = all.Rows.Cast(Of DataRow).First(Function(row) CInt(row("DocNo")) = 5101)
        ' The query formats the dates itself, so the literal #3/9/2001# (month first) comes back
        ' as "09/03/2001".
        Assert.Equal({"Rules Alpha Wash", "Issue", "09/03/2001", "11/03/2001", "Shirt"},
                     {first("VENDORNAME"), first("TransType"), first("ReferenceDate"), first("EntryDate"), first("ITEMTYPE")})

        ' Both ends are inclusive: 5101 falls on 3/10 and 5102 on 3/20, while 5103 on 4/5 is past
        ' the upper end.
        Assert.Equal({5101, 5102}, search(#3/10/2001#, #3/20/2001#, "", 0, Nothing, Nothing))
        ' Both case variants match because the query lowercases the vendor name and the search
        ' text before comparing them.
        Assert.Equal({5101, 5103}, search(Nothing, Nothing, "alpha", 0, Nothing, Nothing))
        Assert.Equal({5102}, docNos(bll.GetSearchGridUniformIRVendor(Nothing, Nothing, "", 5102, Nothing, Nothing)))
        Assert.Equal({5103}, search(Nothing, Nothing, "", 0, #4/1/2001#, Nothing))
        Assert.Equal({5102}, search(Nothing, Nothing, "", 0, Nothing, #3/21/2001#))
        ' The filters combine with AND: the date range drops 5103, and 5103 is the only row with
        ' reference date 4/1.
        Assert.Empty(search(#3/10/2001#, #3/20/2001#, "alpha", 0, #4/1/2001#, Nothing))
    End Sub

    <Fact>
    Public Sub LookBackIsTheHeadOfficesSetting()
        Site.SetBackdays("HO-LOOKBACK", 45)
        Assert.Equal(45, New LaundryBLL().GetLaundryQueryBackdays("HO-LOOKBACK"))
    End Sub

    <Fact>
    Public Sub ConvertToDateTakesOnlyTheExactFormat()
        Dim genFun As New GenFunction
        Dim value As Date
        ' The first text fails because February has no 31st, and the second because its shape
        ' differs from dd/MM/yyyy.
        Assert.False(genFun.ConvertToDate("31/02/2026", value, "dd/MM/yyyy"))
        Assert.False(genFun.ConvertToDate("2026-02-05", value, "dd/MM/yyyy"))
        Assert.False(genFun.ConvertToDate("abc", value, "dd/MM/yyyy"))
        Assert.True(genFun.ConvertToDate("05/02/2026", value, "dd/MM/yyyy"))
        Assert.Equal(#2/5/2026#, value)
    End Sub

    <Fact>
    Public Sub RequestWithoutSessionGoesToSignIn()
        Using client As New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False})
            Dim response As HttpResponseMessage = client.GetAsync(Site.Url & Site.PagePath).Result
            Assert.Equal(HttpStatusCode.Found, response.StatusCode)
            ' HttpUtility.UrlEncode writes lowercase hex, so each slash in the raw URL shows up as
            ' %2f.
            Assert.Equal("/Login.aspx?ReturnUrl=%2fLaundry%2fUniformWashingVendorList.aspx", response.Headers.Location.OriginalString)
        End Using
    End Sub

End Class
