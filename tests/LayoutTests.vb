Imports Xunit

Public Class LayoutTests
    <Fact>
    Public Sub ASavedLayoutComesBackOnAFreshRequest()
        Using site As New Site()
            site.AddServers(12)
            ' "SERVER 1" matches Server 10, 11 and 12 regardless of case. Two sort clicks order
            ' them descending, and a page size of 2 splits the 3 rows into 2 pages.
            Dim page = site.PostBack(site.Get(), "RadGrid1$FilterButtonDescription", "RadGrid1$FilterDescription", "SERVER 1")
            page = site.PostBack(page, "RadGrid1$SortDescription")
            page = site.PostBack(page, "RadGrid1$SortDescription")
            page = site.PostBack(page, "RadGrid1$PageSizeButton", "RadGrid1$PageSizeBox", "2")
            ' The Save action stores the current filter, sort and page size, and the combo box is
            ' expected to come back empty afterwards.
            page = site.PostBack(page, "GridActionsComboBox", "GridActionsComboBox", "Save")
            Assert.Contains("name=""GridActionsComboBox"" value=""""", page.Html)
            ' A plain GET carries no view state, so the rows, the pager text and the filter box
            ' can only match the saved layout if the site reloads it.
            page = site.Get()
            Assert.Equal({"Server 12", "Server 11"}, page.Rows())
            Assert.Contains("3 items in 2 pages", page.Html)
            Assert.Contains("value=""SERVER 1"" size=""12"" name=""RadGrid1$FilterDescription""", page.Html)
        End Using
    End Sub

    <Fact>
    Public Sub ResetsSetThePageSizeClearSortAndFiltersAndLast()
        Using site As New Site()
            site.AddServers(25)
            ' "Server 2" narrows the 25 servers to Server 20 through 25, and two sort clicks then
            ' order them descending.
            Dim page = site.PostBack(site.Get(), "RadGrid1$FilterButtonDescription", "RadGrid1$FilterDescription", "Server 2")
            page = site.PostBack(page, "RadGrid1$SortDescription")
            page = site.PostBack(page, "RadGrid1$SortDescription")
            ' The "20" action sets 20 rows per page and drops the filter and sort, so Server 01
            ' comes first again. The fresh GET that follows shows this reset is kept as well.
            page = site.PostBack(page, "GridActionsComboBox", "GridActionsComboBox", "20")
            Assert.Equal(20, page.Rows().Count)
            Assert.Equal("Server 01", page.Rows()(0))
            Assert.Equal(20, site.Get().Rows().Count)
            ' A page size of "0" shows all 25 rows on one page and leaves out the pager.
            page = site.PostBack(page, "GridActionsComboBox", "GridActionsComboBox", "0")
            Assert.Equal(25, page.Rows().Count)
            Assert.DoesNotContain("class=""rgPager""", page.Html)
            Assert.Equal(25, site.Get().Rows().Count)
        End Using
    End Sub

    <Fact>
    Public Sub TheHeadingChangesNothing()
        Using site As New Site()
            site.AddServers(12)
            ' An empty value is the combo box heading. It must leave the default 10 rows in place
            ' and store no layout row.
            Dim page = site.PostBack(site.Get(), "GridActionsComboBox", "GridActionsComboBox", "")
            Assert.Equal(10, page.Rows().Count)
            Assert.Equal(0, site.Scalar("SELECT COUNT(*) FROM GridLayouts"))
        End Using
    End Sub

    <Fact>
    Public Sub EachLinkRedirectsToItsOwnPage()
        Using site As New Site()
            Dim page = site.Get()
            Dim expected As New Dictionary(Of String, String) From {
                {"AddHostButton", "/hosts/addhost.aspx"}, {"ViewHostsButton", "/hosts/viewhosts.aspx"},
                {"DiscoveryJobsButton", "/hosts/discoveryjobs.aspx"}, {"AddButton", "/hosts/addcredential.aspx"},
                {"ConfigureBrowserButton", "/hosts/configureclientrsl.aspx"}}
            ' The client does not follow redirects, so each button's target can be read from the
            ' Location header of its own response.
            For Each link In expected
                Assert.Equal(link.Value, site.PostBack(page, link.Key).Location)
            Next
        End Using
    End Sub
End Class
