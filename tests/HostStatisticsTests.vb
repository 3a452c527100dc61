Imports Xunit

Public Class HostStatisticsTests
    <Fact>
    Public Sub StatisticsShowTheCountsOfTheRows()
        Using site As New Site()
            Dim hosts = {"Windows", "Windows", "Windows", "Linux", "Linux", "Unix", "Firewall", "Router", "Router", "Switch", "Out-Of-Band"}
            For index = 0 To hosts.Length - 1
                ' Hosts at indexes 0, 3, 6 and 9 are stored as unmanaged, which gives the expected
                ' UnmanagedHosts count of 4 out of 11.
                site.Execute("INSERT INTO Hosts (HostName, HostType, Managed) VALUES (@p0, @p1, @p2)", "host" & index, hosts(index), If(index Mod 3 = 0, 0, 1))
            Next
            site.Execute("INSERT INTO PasswordLists (TreePath) VALUES ('\Root')")
            ' Only passwords "a" and "c" have resets enabled, so PasswordResets is expected to be
            ' 2.
            site.Execute("INSERT INTO Passwords (PasswordListID, Title, PasswordResetsEnabled) VALUES (1, 'a', 1), (1, 'b', 0), (1, 'c', 1)")
            ' One folder and three host documents give the FolderDocuments count of 1 and the
            ' HostDocuments count of 3.
            site.Execute("INSERT INTO Documents (DocumentType) VALUES ('Folder'), ('Host'), ('Host'), ('Host')")
            Dim page = site.Get()
            Assert.Equal(Net.HttpStatusCode.OK, page.Status)
            Dim expected As New Dictionary(Of String, String) From {
                {"TotalHosts", "11"}, {"UnmanagedHosts", "4"}, {"WindowsHosts", "3"}, {"LinuxHosts", "2"}, {"UnixHosts", "1"},
                {"FirewallHosts", "1"}, {"RouterHosts", "2"}, {"SwitchHosts", "1"}, {"OutOfBandHosts", "1"},
                {"PasswordResets", "2"}, {"FolderDocuments", "1"}, {"HostDocuments", "3"}}
            For Each label In expected
                Assert.Equal(label.Value, page.Text(label.Key))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub GatewayAlertAndLauncherLinkFollowTheSettings()
        Using site As New Site()
            Dim page = site.Get()
            ' The default settings name no gateway, so the page shows both the alert and the
            ' browser configuration box, and an empty database counts 0 hosts.
            Assert.Contains("No remote session gateway has been configured", page.Html)
            Assert.Contains("id=""ConfigureClientRSLDiv""", page.Html)
            Assert.Equal("0", page.Text("TotalHosts"))
        End Using
        ' Each name and value pair is inserted at the start of that appSettings key's value in
        ' web.config. Setting a gateway and a launcher hides both boxes.
        Using site As New Site("RemoteSessionGateway", "https://gateway.example", "RemoteSessionLauncher", "Gateway")
            Dim page = site.Get()
            Assert.DoesNotContain("id=""GatewayAlert""", page.Html)
            Assert.DoesNotContain("id=""ConfigureClientRSLDiv""", page.Html)
        End Using
    End Sub
End Class
