Imports Xunit

Public Class GridTests
    <Fact>
    Public Sub GridListsTheCredentialsWithTheirColumns()
        Using site As New Site()
            ' Only this first credential is given a user name, so the site holds exactly one
            ' password list, and that list belongs to this row.
            site.AddCredential("Web <servers>", "web*", "alice", "Paris")
            site.AddCredential("No password", "db*")
            ' Every PasswordLists row gets a tree path containing an ampersand and backslashes, so
            ' the title check below can prove the ampersand is written as &amp;.
            site.Execute("UPDATE PasswordLists SET TreePath = @p0", "\Servers & Routers\alice")
            Dim page = site.Get()
            Assert.Equal({"Web <servers>", "No password"}, page.Rows())
            Assert.Matches("<td style=""display:none;"">\s*1\s*</td>", page.Html)
            Assert.Contains("Host Name Match", page.Html)
            Assert.Contains("Linked To Password", page.Html)
            Assert.Contains("Paris", page.Html)
            Assert.Contains("Title of alice", page.Html)
            Assert.Matches("id=""RadGrid1_Item0_PasswordListImage[^""]*"" title=""\\Servers &amp; Routers\\alice"" src=""../images/alice.png""", page.Html)
            ' The second credential has no password and therefore no list, so its row must render
            ' no list image at all.
            Assert.DoesNotContain("RadGrid1_Item1_PasswordListImage", page.Html)
        End Using
    End Sub

    <Fact>
    Public Sub PagingAndSortingChangeTheRowsShown()
        Using site As New Site()
            site.AddServers(25)
            Dim page = site.Get()
            ' With 25 rows and 10 shown per page, the pages hold 10, 10 and 5 rows, which gives
            ' the "3 pages" text.
            Assert.Equal(10, page.Rows().Count)
            Assert.Contains("25 items in 3 pages", page.Html)
            ' The page argument counts from zero, so Page2 is the third page and holds the last
            ' five servers, 21 to 25.
            page = site.PostBack(page, "RadGrid1$Page2")
            Assert.Equal({"Server 21", "Server 22", "Server 23", "Server 24", "Server 25"}, page.Rows())
            ' The first sort click gives ascending order and the second gives descending. The grid
            ' stays on the third page, which now holds the five lowest servers in reverse.
            page = site.PostBack(page, "RadGrid1$SortDescription")
            page = site.PostBack(page, "RadGrid1$SortDescription")
            Assert.Equal({"Server 05", "Server 04", "Server 03", "Server 02", "Server 01"}, page.Rows())
            page = site.PostBack(page, "RadGrid1$SortDescription")
            ' After a third click, Server 21 again heads the third page, as it did before any
            ' sorting.
            Assert.Equal("Server 21", page.Rows()(0))
            ' A page size of 4 splits 25 rows into 7 pages, six full pages and Server 25 alone.
            ' The go-to box counts from one, so "7" shows that last page.
            page = site.PostBack(page, "RadGrid1$PageSizeButton", "RadGrid1$PageSizeBox", "4")
            page = site.PostBack(page, "RadGrid1$GoToPageButton", "RadGrid1$GoToPageBox", "7")
            Assert.Equal({"Server 25"}, page.Rows())
        End Using
    End Sub

    <Fact>
    Public Sub FiltersIgnoreCaseAndMatchTheUserNameUnderLinkedToPassword()
        Using site As New Site()
            site.AddCredential("Web one", "web1", "alice")
            site.AddCredential("Web two", "web2", "bob")
            site.AddCredential("Database", "db", "Alice.Admin")
            ' The filter "WEB" keeps both descriptions that start with "Web", which shows that
            ' case is ignored.
            Dim page = site.PostBack(site.Get(), "RadGrid1$FilterButtonDescription", "RadGrid1$FilterDescription", "WEB")
            Assert.Equal({"Web one", "Web two"}, page.Rows())
            ' The description filter is cleared with an empty value. "ALICE" then matches both
            ' "alice" and "Alice.Admin", so it matches part of the user name and ignores case.
            page = site.PostBack(page, "RadGrid1$FilterButtonUserName", "RadGrid1$FilterDescription", "", "RadGrid1$FilterUserName", "ALICE")
            Assert.Equal({"Web one", "Database"}, page.Rows())
            ' "Title of" appears only in password titles, never in user names, so the user name
            ' filter leaves no rows.
            page = site.PostBack(page, "RadGrid1$FilterButtonUserName", "RadGrid1$FilterUserName", "Title of")
            Assert.Empty(page.Rows())
        End Using
    End Sub

    <Fact>
    Public Sub NoMatchingRowsShowAnEmptyGrid()
        Using site As New Site()
            Dim page = site.Get()
            Assert.Contains("No records to display.", page.Html)
            site.AddCredential("Web one", "web1")
            ' The filter text holds percent signs, brackets, quotes and an asterisk. These are
            ' wildcard or quoting characters in SQL patterns, and the page must still answer OK
            ' with an empty grid.
            page = site.PostBack(page, "RadGrid1$FilterButtonHostName", "RadGrid1$FilterHostName", "100% ['x'] *")
            Assert.Equal(Net.HttpStatusCode.OK, page.Status)
            Assert.Contains("No records to display.", page.Html)
        End Using
    End Sub
End Class
