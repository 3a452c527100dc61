Imports Xunit

Public Class RowActionTests
    <Fact>
    Public Sub DeleteRemovesTheCredentialOfTheRowClicked()
        Using site As New Site()
            site.AddServers(15)
            ' Page1 counts from zero, so this is the second page, which shows Server 11 to 15.
            Dim page = site.PostBack(site.Get(), "RadGrid1$Page1")
            ' Item2 is the third row on the page, Server 13. The menu path "0:0" names the first
            ' child under the first root item, and here that child deletes the row's credential.
            page = site.PostBack(page, "RadGrid1$Item2$RadMenu1", "__EVENTARGUMENT", "0:0")
            Assert.Equal({"Server 11", "Server 12", "Server 14", "Server 15"}, page.Rows())
            Assert.Equal(14, site.Scalar("SELECT COUNT(*) FROM RemoteSessionCredentials"))
            Assert.Equal(0, site.Scalar("SELECT COUNT(*) FROM RemoteSessionCredentials WHERE Description = 'Server 13'"))
        End Using
    End Sub

    <Fact>
    Public Sub ViewPermissionsAndTheDescriptionLinkRedirectWithTheRowsIDs()
        Using site As New Site()
            site.AddCredential("No password", "db*")
            site.AddCredential("With password", "web*", "alice")
            Dim page = site.Get()
            ' Path "0:1" names the second child of the first root item. On row Item1 it redirects
            ' with that row's credential ID, 2.
            Dim permissions = site.PostBack(page, "RadGrid1$Item1$RadMenu1", "__EVENTARGUMENT", "0:1")
            Assert.Equal(Net.HttpStatusCode.Found, permissions.Status)
            Assert.Equal("/hosts/credentialpermissions.aspx?CredentialID=2", permissions.Location)
            ' The second credential owns the only password, ID 1.
            Assert.Equal("/hosts/editcredential.aspx?CredentialID=2&PasswordID=1", site.PostBack(page, "RadGrid1$Item1$LinkButton1").Location)
            ' The first credential has no password, so PasswordID is left empty in the URL.
            Assert.Equal("/hosts/editcredential.aspx?CredentialID=1&PasswordID=", site.PostBack(page, "RadGrid1$Item0$LinkButton1").Location)
        End Using
    End Sub
End Class
