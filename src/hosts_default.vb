Imports System.Configuration
Imports System.Data.Common
Imports Telerik.Web.UI

''' <summary>
''' The code-behind of ~/hosts/default.aspx: host statistics, the remote session credentials grid
''' with its row actions, the links and the grid layout actions.
''' </summary>
Public Class hosts_default
    Inherits System.Web.UI.Page

    Protected Head1 As HtmlHead
    Protected litHead As Literal
    Protected RadCodeBlock1 As RadCodeBlock
    Protected form1 As HtmlForm
    Protected RadScriptManager1 As RadScriptManager
    Protected RadAjaxManager1 As RadAjaxManager
    Protected outerPageContainer As HtmlGenericControl
    Protected MainPanel As RadAjaxPanel
    Protected GatewayAlert As HtmlGenericControl
    Protected AlertImage As WebControls.Image
    Protected RadDockLayout1 As RadDockLayout
    Protected RadDockColumn1 As HtmlTableCell
    Protected RadDockColumn2 As HtmlTableCell
    Protected Zone1 As RadDockZone
    Protected Zone2 As RadDockZone
    Protected HostsStatssDock As RadDock
    Protected RemoteSessionCredentialsDock As RadDock
    Protected HostStats_Div As HtmlGenericControl
    Protected Label13, Label27, Label18, Label17, Label23, Label16, Label22, Label21, Label19, Label20, Label25, Label24 As Label
    Protected TotalHosts, UnmanagedHosts, WindowsHosts, LinuxHosts, PasswordResets, FirewallHosts As Label
    Protected OutOfBandHosts, RouterHosts, SwitchHosts, UnixHosts, FolderDocuments, HostDocuments As Label
    Protected WithEvents AddHostButton, ViewHostsButton, DiscoveryJobsButton As LinkButton
    Protected RemoteSessionCredentials_Div As HtmlGenericControl
    Protected Image2 As WebControls.Image
    Protected WithEvents RadGrid1 As RadGrid
    Protected WithEvents AddButton As LinkButton
    Protected ConfigureClientRSLDiv As HtmlGenericControl
    Protected WithEvents ConfigureBrowserButton As LinkButton
    Protected GridActions As HtmlGenericControl
    Protected WithEvents GridActionsComboBox As RadComboBox

    ''' <summary>
    ''' The "Hosts" entry's ProviderName picks the ADO.NET provider factory and its ConnectionString
    ''' is used as is, so every query on this page runs against whatever database that entry names;
    ''' if the entry is missing, this returns Nothing and the first query throws a
    ''' NullReferenceException.
    ''' </summary>
    Private Shared ReadOnly Property Database As ConnectionStringSettings
        Get
            Return ConfigurationManager.ConnectionStrings("Hosts")
        End Get
    End Property

    ''' <summary>
    ''' Returns a connection that is already open; each caller owns it and disposes it with Using,
    ''' which also closes it.
    ''' </summary>
    Private Shared Function OpenConnection() As DbConnection
        Dim connection As DbConnection = DbProviderFactories.GetFactory(Database.ProviderName).CreateConnection()
        connection.ConnectionString = Database.ConnectionString
        connection.Open()
        Return connection
    End Function

    ' The values are the parameters @p0, @p1 and so on.
    Private Shared Function NewCommand(ByVal connection As DbConnection, ByVal sql As String, ByVal ParamArray values As Object()) As DbCommand
        ' Values are bound by position: values(0) becomes @p0 and values(4) becomes @p4, so the
        ' SQL must use the same numbering. Each value is assigned unchanged.
        Dim command As DbCommand = connection.CreateCommand()
        command.CommandText = sql
        For index = 0 To values.Length - 1
            Dim parameter As DbParameter = command.CreateParameter()
            parameter.ParameterName = "@p" & index
            parameter.Value = values(index)
            command.Parameters.Add(parameter)
        Next
        Return command
    End Function

    ''' <summary>
    ''' Opens a fresh connection for each call and returns the first column of the first row. It
    ''' serves both the COUNT(*) reads, which always return one row, and the INSERT and DELETE
    ''' statements, whose result is ignored.
    ''' </summary>
    Private Shared Function Execute(ByVal sql As String, ByVal ParamArray values As Object()) As Object
        Using connection = OpenConnection()
            Return NewCommand(connection, sql, values).ExecuteScalar()
        End Using
    End Function

    Private Shared Function CountHosts(ByVal hostType As String) As String
        ' The type is bound as @p0 rather than pasted into the SQL, and the count comes back as
        ' text ready for a label.
        Return Execute("SELECT COUNT(*) FROM Hosts WHERE HostType = @p0", hostType).ToString()
    End Function

    Private ReadOnly Property UserName As String
        Get
            ' This is the key of the saved grid layout; with no user on the context it is the
            ' empty string, so every such request reads and writes the same layout row.
            Return If(Context.User Is Nothing, "", Context.User.Identity.Name)
        End Get
    End Property

    Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' The alert shows when the setting is missing or empty, and the client launcher panel
        ' shows only when the setting is exactly "Client".
        GatewayAlert.Visible = String.IsNullOrEmpty(ConfigurationManager.AppSettings("RemoteSessionGateway"))
        ConfigureClientRSLDiv.Visible = ConfigurationManager.AppSettings("RemoteSessionLauncher") = "Client"

        ' The statistics are recounted on every request, postbacks included, with one new
        ' connection per count.
        TotalHosts.Text = Execute("SELECT COUNT(*) FROM Hosts").ToString()
        UnmanagedHosts.Text = Execute("SELECT COUNT(*) FROM Hosts WHERE Managed = 0").ToString()
        WindowsHosts.Text = CountHosts("Windows")
        LinuxHosts.Text = CountHosts("Linux")
        UnixHosts.Text = CountHosts("Unix")
        FirewallHosts.Text = CountHosts("Firewall")
        RouterHosts.Text = CountHosts("Router")
        SwitchHosts.Text = CountHosts("Switch")
        OutOfBandHosts.Text = CountHosts("Out-Of-Band")
        PasswordResets.Text = Execute("SELECT COUNT(*) FROM Passwords WHERE PasswordResetsEnabled = 1").ToString()
        FolderDocuments.Text = Execute("SELECT COUNT(*) FROM Documents WHERE DocumentType = @p0", "Folder").ToString()
        HostDocuments.Text = Execute("SELECT COUNT(*) FROM Documents WHERE DocumentType = @p0", "Host").ToString()
        ' The saved layout is restored only on the first request, before the grid first binds; on
        ' postbacks the grid's state comes from view state, and reloading here would undo the
        ' user's own paging, sorting and filtering.
        If Not IsPostBack Then LoadGridLayout()
    End Sub

    ''' <summary>
    ''' The whole table is loaded and the grid filters, sorts and pages it in memory. The LEFT JOINs
    ''' keep credentials that have no password or password list, and for those rows the joined
    ''' columns come back as DBNull.
    ''' </summary>
    Private Sub RadGrid1_NeedDataSource(ByVal sender As Object, ByVal e As GridNeedDataSourceEventArgs) Handles RadGrid1.NeedDataSource
        Dim factory As DbProviderFactory = DbProviderFactories.GetFactory(Database.ProviderName)
        Dim credentials As New DataTable()
        Using connection = OpenConnection(), adapter = factory.CreateDataAdapter()
            adapter.SelectCommand = NewCommand(connection,
                "SELECT c.CredentialID, c.Description, c.HostName, c.SiteLocation, c.RemoteConnectionType, c.PasswordID, " &
                "p.Title, p.UserName, l.TreePath, l.ImageFileName FROM RemoteSessionCredentials c " &
                "LEFT JOIN Passwords p ON p.PasswordID = c.PasswordID LEFT JOIN PasswordLists l ON l.PasswordListID = p.PasswordListID")
            adapter.Fill(credentials)
        End Using
        RadGrid1.DataSource = credentials
    End Sub

    ' The password list's image, or none when the credential has no password.
    Private Sub RadGrid1_ItemDataBound(ByVal sender As Object, ByVal e As GridItemEventArgs) Handles RadGrid1.ItemDataBound
        ' Rows other than data rows have no image to set.
        Dim item = TryCast(e.Item, GridDataItem)
        If item Is Nothing Then Return
        Dim image = CType(item.FindControl("PasswordListImage"), WebControls.Image)
        ' PasswordID and ImageFileName must be among the grid's data keys. Convert.ToString turns
        ' Nothing or DBNull into "", so a credential with no password hides the image, and its URL
        ' becomes just "~/images/".
        image.Visible = Convert.ToString(item.GetDataKeyValue("PasswordID")) <> ""
        image.ImageUrl = "~/images/" & Convert.ToString(item.GetDataKeyValue("ImageFileName"))
    End Sub

    ' The description link's argument is "CredentialID¿PasswordID".
    Private Sub RadGrid1_ItemCommand(ByVal sender As Object, ByVal e As GridCommandEventArgs) Handles RadGrid1.ItemCommand
        ' Commands other than EditCredential are ignored.
        If e.CommandName <> "EditCredential" Then Return
        ' For example, "12¿7" gives ids = {"12", "7"} and a redirect to
        ' editcredential.aspx?CredentialID=12&PasswordID=7. An argument without ¿ yields one
        ' element, and ids(1) then throws.
        Dim ids As String() = e.CommandArgument.ToString().Split("¿"c)
        Response.Redirect(String.Format("~/hosts/editcredential.aspx?CredentialID={0}&PasswordID={1}", ids(0), ids(1)))
    End Sub

    ''' <summary>
    ''' This method has no Handles clause, so it runs only where it is wired to a menu by name. The
    ''' menu's naming container is the row it sits in, which gives the credential's data key.
    ''' </summary>
    Protected Sub RadMenu1_ItemClick(ByVal sender As Object, ByVal e As RadMenuEventArgs)
        Dim item = CType(CType(sender, Control).NamingContainer, GridDataItem)
        Dim credentialID As Object = item.GetDataKeyValue("CredentialID")
        ' The choice is made on the item's visible text, so renaming a menu item disables its
        ' action without any error.
        Select Case e.Item.Text
            Case "Delete"
                Execute("DELETE FROM RemoteSessionCredentials WHERE CredentialID = @p0", credentialID)
                ' Rebinding after the delete asks NeedDataSource again, so the deleted row
                ' disappears on this response.
                RadGrid1.Rebind()
            Case "View Permissions"
                Response.Redirect("~/hosts/credentialpermissions.aspx?CredentialID=" & credentialID)
        End Select
    End Sub

    ''' <summary>
    ''' These link buttons only navigate. Response.Redirect ends the current response, so nothing
    ''' after it runs.
    ''' </summary>
    Private Sub AddHostButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AddHostButton.Click
        Response.Redirect("~/hosts/addhost.aspx")
    End Sub

    Private Sub ViewHostsButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ViewHostsButton.Click
        Response.Redirect("~/hosts/viewhosts.aspx")
    End Sub

    Private Sub DiscoveryJobsButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DiscoveryJobsButton.Click
        Response.Redirect("~/hosts/discoveryjobs.aspx")
    End Sub

    Private Sub AddButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AddButton.Click
        Response.Redirect("~/hosts/addcredential.aspx")
    End Sub

    Private Sub ConfigureBrowserButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ConfigureBrowserButton.Click
        Response.Redirect("~/hosts/configureclientrsl.aspx")
    End Sub

    ' Page size 0 stands for all rows on one page.
    Private Sub SetPageSize(ByVal size As Integer)
        ' When paging is turned off, PageSize keeps its old value. That is why SaveGridLayout
        ' stores 0 and LoadGridLayout maps 0 back to no paging. A negative size also turns paging
        ' off.
        RadGrid1.AllowPaging = size > 0
        If size > 0 Then RadGrid1.PageSize = size
    End Sub

    Private Sub GridActionsComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As RadComboBoxSelectedIndexChangedEventArgs) Handles GridActionsComboBox.SelectedIndexChanged
        Dim records As Integer
        ' "Save" stores the current layout. A numeric value resets the grid first and then stores
        ' it; for example "25" shows 25 rows per page and "0" shows all rows. Any other value does
        ' nothing but reset the box.
        If e.Value = "Save" Then
            SaveGridLayout()
        ElseIf Integer.TryParse(e.Value, records) Then
            ' Both the grid's FilterExpression and each column's filter text are cleared, because
            ' the first decides which rows are kept and the second is what the filter boxes show
            ' and what gets saved.
            RadGrid1.MasterTableView.SortExpressions.Clear()
            RadGrid1.MasterTableView.FilterExpression = ""
            For Each column In RadGrid1.MasterTableView.Columns
                column.CurrentFilterValue = ""
            Next
            SetPageSize(records)
            RadGrid1.CurrentPageIndex = 0
            RadGrid1.Rebind()
            SaveGridLayout()
        End If
        ' Returning to the first item makes the same action count as a new change when it is
        ' chosen again; otherwise no SelectedIndexChanged would be raised.
        GridActionsComboBox.SelectedIndex = 0
    End Sub

    Private Sub SaveGridLayout()
        Dim filters As New Text.StringBuilder()
        For Each column In RadGrid1.MasterTableView.Columns
            ' Each filter is stored as one line of UniqueName, tab, value. For example, a HostName
            ' filter "web" is stored as "HostName" + tab + "web" + line feed. LoadGridLayout
            ' splits on the same two characters.
            If column.CurrentFilterValue <> "" Then filters.Append(column.UniqueName & vbTab & column.CurrentFilterValue & vbLf)
        Next
        ' Page size 0 stands for no paging. The sort and filter strings are stored exactly as the
        ' grid holds them, so they are restored verbatim.
        Execute("INSERT OR REPLACE INTO GridLayouts (UserName, PageSize, SortExpression, FilterExpression, ColumnFilters) VALUES (@p0, @p1, @p2, @p3, @p4)",
                UserName, If(RadGrid1.AllowPaging, RadGrid1.PageSize, 0), RadGrid1.MasterTableView.SortExpressions.GetSortString(),
                RadGrid1.MasterTableView.FilterExpression, filters.ToString())
    End Sub

    Private Sub LoadGridLayout()
        Using connection = OpenConnection(), reader = NewCommand(connection, "SELECT PageSize, SortExpression, FilterExpression, ColumnFilters FROM GridLayouts WHERE UserName = @p0", UserName).ExecuteReader()
            ' With no saved row, the grid keeps its defaults.
            If Not reader.Read() Then Return
            SetPageSize(reader.GetInt32(0))
            ' An empty sort string is skipped. On the first request the sort list is empty, so
            ' AddSortExpression sets the sort rather than appending to it.
            If reader.GetString(1) <> "" Then RadGrid1.MasterTableView.SortExpressions.AddSortExpression(reader.GetString(1))
            RadGrid1.MasterTableView.FilterExpression = reader.GetString(2)
            For Each line In reader.GetString(3).Split(New Char() {ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
                Dim filter As String() = line.Split(ControlChars.Tab)
                For Each column In RadGrid1.MasterTableView.Columns
                    ' A saved column name that matches no current column is ignored, so renamed or
                    ' removed columns drop their filters.
                    If column.UniqueName = filter(0) Then column.CurrentFilterValue = filter(1)
                Next
            Next
        End Using
    End Sub
End Class
