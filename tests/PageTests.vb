''' <summary>
''' The page through the running site, posted to as a browser posts to it.
''' </summary>
Public Class PageTests

    <Fact>
    Public Sub FirstLoadListsTheLookBackRange()
        Site.SetBackdays("HO-FIRST", 20)
        ' With a 20-day setting the first load starts 20 days back, so 4102 on that day is listed
        ' and 4103, one day earlier, is not.
        Site.AddDocument(4101, "First Load Vendor", "Issue", Today.AddDays(-5))
        Site.AddDocument(4102, "First Load Vendor", "Return", Today.AddDays(-20))
        Site.AddDocument(4103, "First Load Vendor", "Issue", Today.AddDays(-21))

        ' SignIn ends on the page's first load, so no postback has happened yet.
        Dim html As String = New Site().SignIn("HO-FIRST")

        Assert.Equal(Site.Day(Today.AddDays(-20)), Site.Value(html, "txtFRMdate"))
        Assert.Equal(Site.Day(Today), Site.Value(html, "txtTOdate"))
        Dim rows = Site.Rows(html)
        Assert.DoesNotContain("004103", Site.DocNos(html))
        Dim issue As String() = rows.Single(Function(cells) cells(0) = "004101")
        Dim returned As String() = rows.Single(Function(cells) cells(0) = "004102")
        ' The expected cells show one amount per transaction type: an Issue row shows 111.00 and
        ' leaves the next cell empty. The Return row below leaves that cell empty and shows 222.00
        ' in the next one.
        Assert.Equal({"First Load Vendor", "Issue", "3", "7.50", "111.00", ""}, issue.Skip(1).Take(6))
        Assert.Equal({"Return", "", "222.00"}, {returned(2), returned(5), returned(6)})
    End Sub

    <Fact>
    Public Sub ShowListsTheRangeEntered()
        Site.SetBackdays("HO-SHOW", 10)
        Site.AddDocument(4201, "Show Vendor", "Issue", Today.AddDays(-30))
        Site.AddDocument(4202, "Show Vendor", "Issue", Today.AddDays(-60))
        Dim page As New Site
        Dim html As String = page.SignIn("HO-SHOW")
        ' Thirty days back is outside the 10-day default range, so 4201 only appears once the
        ' range is changed.
        Assert.DoesNotContain("004201", Site.DocNos(html))

        Dim fromDate As String = Site.Day(Today.AddDays(-40)), toDate As String = Site.Day(Today.AddDays(-20))
        ' The hidden date fields are posted alongside the visible boxes. __EVENTTARGET, which
        ' PostBack sends without the prefix, names the date search button as the page's script
        ' would.
        html = page.PostBack(html, New Dictionary(Of String, String) From {
            {"txtFRMdate", fromDate}, {"hidFrmDate", fromDate}, {"txtTOdate", toDate}, {"hidToDate", toDate},
            {"__EVENTTARGET", Site.Field & "btnSearchDate"}})

        ' The range from 40 to 20 days back takes in 4201 at 30 days but not 4202 at 60.
        Assert.Contains("004201", Site.DocNos(html))
        Assert.DoesNotContain("004202", Site.DocNos(html))
        Assert.Equal(fromDate, Site.Value(html, "txtFRMdate"))
    End Sub

    <Fact>
    Public Sub SearchByDocumentNumberAndVendor()
        Site.SetBackdays("HO-SEARCH", 10)
        Site.AddDocument(4301, "Searchtest Vendor One", "Issue", Today.AddDays(-2))
        Site.AddDocument(4302, "Other Searchtest Supplier", "Return", Today.AddDays(-2))
        Dim page As New Site
        Dim html As String = page.SignIn("HO-SEARCH")
        Dim search = Function(field As String, value As String)
                         Return page.PostBack(html, New Dictionary(Of String, String) From {{field, value}, {"btnSearch", "Search[Alt+R]"}})
                     End Function

        ' The number is typed without zeros and still finds the row shown as 004301.
        Dim byNumber As List(Of String) = Site.DocNos(search("txtDocNoSearch", "4301"))
        Assert.Equal({"004301"}, byNumber)
        ' The vendor text matches regardless of case and also as part of a longer name.
        Dim byVendor As List(Of String) = Site.DocNos(search("txtVendorSearch", "vendor ONE"))
        Assert.Contains("004301", byVendor)
        Assert.DoesNotContain("004302", byVendor)
        ' 31/31/2026 is not a dd/MM/yyyy date, so the page is expected to emit the error script
        ' rather than a list.
        Assert.Contains("ShowError('Error','Invalid Reference Date');", search("txtDateSearch", "31/31/2026"))
    End Sub

    <Fact>
    Public Sub ClearRestoresTheDefaultRangeAndEmptiesTheList()
        Site.SetBackdays("HO-CLEAR", 15)
        Site.AddDocument(4401, "Clear Vendor", "Issue", Today.AddDays(-1))
        Dim page As New Site
        Dim html As String = page.SignIn("HO-CLEAR")
        Assert.Contains("004401", Site.DocNos(html))

        ' The post changes the range and the vendor text before Clear, so the checks below show
        ' that Clear overrides both.
        html = page.PostBack(html, New Dictionary(Of String, String) From {
            {"txtFRMdate", "01/01/2020"}, {"hidFrmDate", "01/01/2020"}, {"txtVendorSearch", "Clear Vendor"}, {"btnClear", "Clear[Alt+C]"}})

        Assert.Equal(Site.Day(Today.AddDays(-15)), Site.Value(html, "txtFRMdate"))
        Assert.Equal(Site.Day(Today.AddDays(-15)), Site.Value(html, "hidFrmDate"))
        Assert.Equal("", Site.Value(html, "txtVendorSearch"))
        ' The list is empty after Clear even though 4401 lies inside the restored range.
        Assert.Empty(Site.Rows(html))
    End Sub

End Class
