' Builds the server control tree for the hosts page and wires it to the inherited hosts_default
' type. The constructor caches the page's string resource and file dependency list once in shared
' fields. FrameworkInitialize then points the page at that resource and calls __BuildControlTree,
' which descends through the builder methods: each one creates a control, stores it in the
' matching inherited field, sets its properties and adds its children in render order through
' AddParsedSubObject. The result is a head with stylesheets and scripts, and a form holding the
' script and Ajax managers, a statistics panel and a credentials grid in two dock zones. Grid
' cells are filled per row by DataBinding handlers that read fields with Eval.
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports Telerik.Web.UI

Namespace ASP
    ''' <summary>
    ''' Page class behind ~/hosts/default.aspx. ASP.NET creates one instance per request, so every
    ''' instance member and control below is rebuilt on each request, while the three Shared fields
    ''' are filled once per application domain. The named controls are assigned to inherited fields,
    ''' and RadMenu1_ItemClick is also inherited, so those members must keep their names and types
    ''' for this class to work.
    ''' </summary>
    Public Class hosts_default_aspx
        Inherits Global.hosts_default

        ''' <summary>
        ''' Set by the first constructor that runs. Every later instance skips reading the string
        ''' resource and building the dependency list, so that work happens once per application
        ''' domain instead of once per request.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Handle to the page's string resource. FrameworkInitialize passes it to
        ''' SetStringResourcePointer, and every CreateResourceBasedLiteralControl and
        ''' WriteUTF8ResourceString call below reads one slice of it by offset and length, so it has
        ''' to be set before the tree is built.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped list of the markup file and its code file. FrameworkInitialize registers this
        ''' list on each instance, so the two files are tracked as dependencies of the page.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            ' The base constructor runs first. The app-relative path is then set on every
            ' instance, because the page's template source directory, which '~' URLs and relative
            ' references resolve against, is derived from it.
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/hosts/default.aspx"
            ' Only the first instance runs this block. dependencies(1) declares an array whose
            ' upper bound is 1, which gives two slots: one for the markup path and one for its
            ' code file.
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/hosts/default.aspx"
                dependencies(1) = "~/hosts/default.aspx.vb"
                __fileDependencies = GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Returning False turns off name-based wiring of methods such as Page_Load. A handler
        ''' therefore runs only when it is attached explicitly, as RadMenu1_ItemClick is through
        ''' AddHandler in the menu builder.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Main stylesheet link. HtmlLink exposes only Href as a typed property, so rel and type go
        ''' through IAttributeAccessor and are written out verbatim as attributes. The '~' in Href
        ''' is resolved against the application root when the head renders.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control2() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "~/App_Themes/stylesheet-8000.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        ''' <summary>
        ''' Menu skin stylesheet. It is added directly after the main sheet, so its rules come later
        ''' in the head and win over rules of equal specificity from the first sheet.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control3() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "~/App_Themes/Menu.Metro.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        ''' <summary>
        ''' Empty title element. The page title renders empty unless Page.Title or this control's
        ''' content is set later in the request.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control4() As HtmlTitle
            Dim title As New HtmlTitle()
            Return title
        End Function

        ''' <summary>
        ''' Literal stored in the inherited litHead field. It sits after the title inside the head,
        ''' so any markup assigned to its Text at run time is emitted there. With no Text assigned,
        ''' it renders nothing.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllitHead() As Literal
            Dim ctrl As New Literal()
            litHead = ctrl
            ctrl.ID = "litHead"
            Return ctrl
        End Function

        ''' <summary>
        ''' Code block whose entire output comes from __Render__control5 rather than from child
        ''' controls. This lets fixed resource text be mixed with a URL that can only be computed at
        ''' run time.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control5() As RadCodeBlock
            Dim codeBlock As New RadCodeBlock()
            codeBlock.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control5))
            Return codeBlock
        End Function

        ''' <summary>
        ''' Writes resource bytes 0 to 348, then the web-resource URL of the Metro skin's action
        ''' sprite taken from the assembly that holds RadGrid, then the next 440 bytes. The second
        ''' slice starts at 0 + 349 = 349 and ends at 349 + 440 = 789, which is exactly where
        ''' RadCodeBlock1's slice begins. The resource slices therefore sit back to back in the
        ''' order the builders read them.
        ''' </summary>
        Private Sub __Render__control5(ByVal writer As HtmlTextWriter, ByVal parameterContainer As Control)
            Me.WriteUTF8ResourceString(writer, 0, 349, True)
            writer.Write(Telerik.Web.SkinRegistrar.GetWebResourceUrl(Me.Page, GetType(RadGrid), "Telerik.Web.UI.Skins.Metro.Common.radActionsSprite.png"))
            Me.WriteUTF8ResourceString(writer, 349, 440, True)
        End Sub

        ''' <summary>
        ''' Stored in RadCodeBlock1. Its only child is one resource slice, offset 789 with length
        ''' 1709, added as a literal. Unlike most slices on this page, its last argument is False,
        ''' which marks the text as not ASCII-only.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRadCodeBlock1() As RadCodeBlock
            Dim ctrl As New RadCodeBlock()
            RadCodeBlock1 = ctrl
            ctrl.ID = "RadCodeBlock1"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(789, 1709, False))
            Return ctrl
        End Function

        ''' <summary>
        ''' Assembles the head in render order: the two stylesheet links, the three script tags, the
        ''' title, litHead, the sprite style block, the resource slice at 2498 and then
        ''' RadCodeBlock1. The slice offset 2498 equals 789 + 1709, so it follows RadCodeBlock1's
        ''' text in the resource even though it renders before that block. Children render in the
        ''' order AddParsedSubObject receives them, so moving a call moves the tag in the output.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlHead1() As HtmlHead
            Dim ctrl As New HtmlHead("head")
            Head1 = ctrl
            ctrl.ID = "Head1"
            Dim styleLink As HtmlLink = __BuildControl__control2()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(styleLink)
            Dim menuStyleLink As HtmlLink = __BuildControl__control3()
            parser.AddParsedSubObject(menuStyleLink)
            ' These script sources are site-root paths starting with '/'. They are not resolved
            ' the way '~' paths are, so they always point at the root of the site, whatever
            ' virtual directory the application runs under.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<script type=""text/javascript"" src=""/App_JScript/jquery-1.9.1.min.js""></script>" & vbCrLf & "<script type=""text/javascript"" src=""/App_JScript/cs_library-8136.min.js""></script>" & vbCrLf & "<script type=""text/javascript"" src=""/App_JScript/clipboard.min.js""></script>" & vbCrLf))
            Dim title As HtmlTitle = __BuildControl__control4()
            parser.AddParsedSubObject(title)
            Dim headLiteral As Literal = __BuildControllitHead()
            parser.AddParsedSubObject(headLiteral)
            Dim styleBlock As RadCodeBlock = __BuildControl__control5()
            parser.AddParsedSubObject(styleBlock)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2498, 861, True))
            Dim scriptBlock As RadCodeBlock = __BuildControlRadCodeBlock1()
            parser.AddParsedSubObject(scriptBlock)
            Return ctrl
        End Function

        ''' <summary>
        ''' Stored in RadScriptManager1 and placed first inside the form, ahead of every Ajax
        ''' control that needs a script manager. AsyncPostBackTimeout is measured in seconds, so
        ''' 3600 lets an asynchronous postback run for up to one hour before it times out.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRadScriptManager1() As RadScriptManager
            Dim ctrl As New RadScriptManager()
            RadScriptManager1 = ctrl
            ctrl.ID = "RadScriptManager1"
            ctrl.AsyncPostBackTimeout = 3600
            Return ctrl
        End Function

        ''' <summary>
        ''' Names RadGrid1 as a control to be redrawn when the owning setting fires.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control9() As AjaxUpdatedControl
            Dim updated As New AjaxUpdatedControl()
            updated.ControlID = "RadGrid1"
            Return updated
        End Function

        ''' <summary>
        ''' Fills the UpdatedControls collection of the grid's Ajax setting with its single target.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control8(ByVal __ctrl As AjaxUpdatedControlsCollection)
            Dim updated As AjaxUpdatedControl = __BuildControl__control9()
            __ctrl.Add(updated)
        End Sub

        ''' <summary>
        ''' Builds the only AjaxSetting on the page. RadGrid1 is both the control that starts the
        ''' request and the control that is updated, so paging, sorting or filtering the grid
        ''' redraws just the grid instead of refreshing the whole page.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control7() As AjaxSetting
            Dim setting As New AjaxSetting()
            setting.AjaxControlID = "RadGrid1"
            __BuildControl__control8(setting.UpdatedControls)
            Return setting
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control6(ByVal __ctrl As AjaxSettingsCollection)
            Dim setting As AjaxSetting = __BuildControl__control7()
            __ctrl.Add(setting)
        End Sub

        ''' <summary>
        ''' Stored in RadAjaxManager1. ApplyStyleSheetSkin runs before any other property is set, so
        ''' the values assigned here override a theme skin. AsyncPostBackTimeout is passed through
        ''' IAttributeAccessor as a plain string attribute rather than through a typed property, so
        ''' it is a separate setting from the script manager's timeout.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRadAjaxManager1() As RadAjaxManager
            Dim ctrl As New RadAjaxManager()
            RadAjaxManager1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RadAjaxManager1"
            CType(ctrl, IAttributeAccessor).SetAttribute("AsyncPostBackTimeout", "3600")
            __BuildControl__control6(ctrl.AjaxSettings)
            Return ctrl
        End Function

        ''' <summary>
        ''' Warning icon inside the gateway alert. AbsBottom lines up the bottom of the image with
        ''' the lowest point of the line, so the icon sits level with the surrounding text.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlAlertImage() As WebControls.Image
            Dim ctrl As New WebControls.Image()
            AlertImage = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "AlertImage"
            ctrl.ImageUrl = "~/images/red-info-16.png"
            ctrl.ImageAlign = ImageAlign.AbsBottom
            Return ctrl
        End Function

        ''' <summary>
        ''' Div stored in GatewayAlert. It holds the slice 3359 to 3725, the warning icon, and then
        ''' the slice 3726 to 4870. Its first offset, 3359, is 2498 + 861, which is the end of the
        ''' last head slice. Because the icon and the text are all children of this one div, showing
        ''' or hiding GatewayAlert affects the whole alert at once.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlGatewayAlert() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            GatewayAlert = ctrl
            ctrl.ID = "GatewayAlert"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3359, 367, True))
            Dim alertImg As WebControls.Image = __BuildControlAlertImage()
            parser.AddParsedSubObject(alertImg)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3726, 1145, True))
            Return ctrl
        End Function

        ''' <summary>
        ''' Caption label. Its fixed text and black colour are set after ApplyStyleSheetSkin, so a
        ''' theme skin cannot override them. Each of the twelve caption labels in the statistics
        ''' block follows this same pattern and is paired with an empty value label.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabel13() As WebControls.Label
            Dim ctrl As New WebControls.Label()
            Label13 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label13"
            ctrl.Text = "Total Hosts"
            ctrl.ForeColor = System.Drawing.Color.Black
            Return ctrl
        End Function

        ''' <summary>
        ''' Value label paired with the Total Hosts caption. No Text is set here, so it renders an
        ''' empty span unless the inherited TotalHosts field is given a value later in the request.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlTotalHosts() As WebControls.Label
            Dim ctrl As New WebControls.Label()
            TotalHosts = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "TotalHosts"
            Return ctrl
        End Function

        ''' <summary>
        ''' Caption label for the unmanaged-host figure.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabel27() As WebControls.Label
            Dim ctrl As New WebControls.Label()
            Label27 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label27"
            ctrl.Text = "Unmanaged Hosts"
            ctrl.ForeColor = System.Drawing.Color.Black
            Return ctrl
        End Function

        ''' <summary>
        ''' Value label for the unmanaged count. Like the other value labels, it gets its skin first
        ''' and no text, so its content depends entirely on run-time assignment.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlUnmanagedHosts() As WebControls.Label
            Dim ctrl As New WebControls.Label()
            UnmanagedHosts = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "UnmanagedHosts"
            Return ctrl
        End Function

        ''' <summary>
        ''' Caption label for the Windows figure.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabel18() As WebControls.Label
            Dim ctrl As New WebControls.Label()
            Label18 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label18"
            ctrl.Text = "Windows Hosts"
            ctrl.ForeColor = System.Drawing.Color.Black
            Return ctrl
        End Function

        ''' <summary>
        ''' Value label for the Windows count. It has no default text and renders empty until its
        ''' inherited field receives one.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlWindowsHosts() As WebControls.Label
            Dim ctrl As New WebControls.Label()
            WindowsHosts = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "WindowsHosts"
            Return ctrl
        End Function

        ''' <summary>
        ''' Caption label for the Linux figure.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabel17() As WebControls.Label
            Dim ctrl As New WebControls.Label()
            Label17 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label17"
            ctrl.Text = "Linux Hosts"
            ctrl.ForeColor = System.Drawing.Color.Black
            Return ctrl
        End Function

        ''' <summary>
        ''' Value label for the Linux count. It is empty unless it is filled in at run time.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLinuxHosts() As WebControls.Label
            Dim ctrl As New WebControls.Label()
            LinuxHosts = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "LinuxHosts"
            Return ctrl
        End Function

        ''' <summary>
        ''' Caption label for the password-reset figure.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabel23() As WebControls.Label
            Dim ctrl As New WebControls.Label()
            Label23 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label23"
            ctrl.Text = "Password Resets"
            ctrl.ForeColor = System.Drawing.Color.Black
            Return ctrl
        End Function

        ''' <summary>
        ''' Value label for the password-reset count. It has no text of its own.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlPasswordResets() As WebControls.Label
            Dim ctrl As New WebControls.Label()
            PasswordResets = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "PasswordResets"
            Return ctrl
        End Function

        ''' <summary>
        ''' Caption label for the firewall figure.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabel16() As WebControls.Label
            Dim ctrl As New WebControls.Label()
            Label16 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label16"
            ctrl.Text = "Firewall Hosts"
            ctrl.ForeColor = System.Drawing.Color.Black
            Return ctrl
        End Function

        ''' <summary>
        ''' Value label for the firewall count. It renders empty unless it is assigned.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlFirewallHosts() As WebControls.Label
            Dim ctrl As New WebControls.Label()
            FirewallHosts = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "FirewallHosts"
            Return ctrl
        End Function

        ''' <summary>
        ''' Caption label for the out-of-band figure.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabel22() As WebControls.Label
            Dim ctrl As New WebControls.Label()
            Label22 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label22"
            ctrl.Text = "Out-Of-Band Hosts"
            ctrl.ForeColor = System.Drawing.Color.Black
            Return ctrl
        End Function

        ''' <summary>
        ''' Value label for the out-of-band count. It renders empty unless it is assigned.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlOutOfBandHosts() As WebControls.Label
            Dim ctrl As New WebControls.Label()
            OutOfBandHosts = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "OutOfBandHosts"
            Return ctrl
        End Function

        ''' <summary>
        ''' Caption label for the router figure.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabel21() As WebControls.Label
            Dim ctrl As New WebControls.Label()
            Label21 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label21"
            ctrl.Text = "Router Hosts"
            ctrl.ForeColor = System.Drawing.Color.Black
            Return ctrl
        End Function

        ''' <summary>
        ''' Value label for the router count. It renders empty unless it is assigned.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRouterHosts() As WebControls.Label
            Dim ctrl As New WebControls.Label()
            RouterHosts = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RouterHosts"
            Return ctrl
        End Function

        ''' <summary>
        ''' Caption label for the switch figure.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabel19() As WebControls.Label
            Dim ctrl As New WebControls.Label()
            Label19 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label19"
            ctrl.Text = "Switch Hosts"
            ctrl.ForeColor = System.Drawing.Color.Black
            Return ctrl
        End Function

        ''' <summary>
        ''' Value label for the switch count. It renders empty unless it is assigned.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlSwitchHosts() As WebControls.Label
            Dim ctrl As New WebControls.Label()
            SwitchHosts = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "SwitchHosts"
            Return ctrl
        End Function

        ''' <summary>
        ''' Caption label for the Unix figure.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabel20() As WebControls.Label
            Dim ctrl As New WebControls.Label()
            Label20 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label20"
            ctrl.Text = "Unix Hosts"
            ctrl.ForeColor = System.Drawing.Color.Black
            Return ctrl
        End Function

        ''' <summary>
        ''' Value label for the Unix count. It renders empty unless it is assigned.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlUnixHosts() As WebControls.Label
            Dim ctrl As New WebControls.Label()
            UnixHosts = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "UnixHosts"
            Return ctrl
        End Function

        ''' <summary>
        ''' Caption label for the folder-document figure.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabel25() As WebControls.Label
            Dim ctrl As New WebControls.Label()
            Label25 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label25"
            ctrl.Text = "Folder Documents"
            ctrl.ForeColor = System.Drawing.Color.Black
            Return ctrl
        End Function

        ''' <summary>
        ''' Value label for the folder-document count. It renders empty unless it is assigned.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlFolderDocuments() As WebControls.Label
            Dim ctrl As New WebControls.Label()
            FolderDocuments = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "FolderDocuments"
            Return ctrl
        End Function

        ''' <summary>
        ''' Caption label for the host-document figure, the last pair in the block.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabel24() As WebControls.Label
            Dim ctrl As New WebControls.Label()
            Label24 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label24"
            ctrl.Text = "Host Documents"
            ctrl.ForeColor = System.Drawing.Color.Black
            Return ctrl
        End Function

        ''' <summary>
        ''' Value label for the host-document count. It renders empty unless it is assigned.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlHostDocuments() As WebControls.Label
            Dim ctrl As New WebControls.Label()
            HostDocuments = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "HostDocuments"
            Return ctrl
        End Function

        ''' <summary>
        ''' Link with CausesValidation False, so a click does not run page validators and posts back
        ''' even when other inputs are invalid. A LinkButton turns a literal child into its Text, so
        ''' the label 'Add Host' lives in Text, and assigning Text later replaces it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlAddHostButton() As LinkButton
            Dim ctrl As New LinkButton()
            AddHostButton = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "AddHostButton"
            ctrl.CssClass = "stLink"
            ctrl.CausesValidation = False
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Add Host"))
            Return ctrl
        End Function

        ''' <summary>
        ''' Second link of the statistics footer. It uses the same stLink style and skips validation
        ''' just as the first link does.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlViewHostsButton() As LinkButton
            Dim ctrl As New LinkButton()
            ViewHostsButton = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ViewHostsButton"
            ctrl.CssClass = "stLink"
            ctrl.CausesValidation = False
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("View All Host Records"))
            Return ctrl
        End Function

        ''' <summary>
        ''' Third and last footer link. It has no separator after it, so adding a fourth link means
        ''' adding another separator literal before that new link.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlDiscoveryJobsButton() As LinkButton
            Dim ctrl As New LinkButton()
            DiscoveryJobsButton = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "DiscoveryJobsButton"
            ctrl.CssClass = "stLink"
            ctrl.CausesValidation = False
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("View Host Discovery Jobs"))
            Return ctrl
        End Function

        ''' <summary>
        ''' Body of the statistics dock, stored in HostStats_Div. It alternates fixed resource
        ''' slices with twelve caption and value label pairs, then three links. The slices are
        ''' contiguous: the first ends at 4871 + 1327 = 6198, where the next begins, and each later
        ''' offset is the previous offset plus its length, up to 17151 + 812 = 17963, where the
        ''' credentials block's first slice starts. TemplateControl is set because the div is
        ''' created inside a dock template.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlHostStats_Div() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            HostStats_Div = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "HostStats_Div"
            ' break-all lets long text wrap at any character, so a long value cannot push the dock
            ' wider than its column.
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "word-break: break-all;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4871, 1327, True))
            Dim totalHostsCaption As WebControls.Label = __BuildControlLabel13()
            parser.AddParsedSubObject(totalHostsCaption)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6198, 332, True))
            Dim totalHostsValue As WebControls.Label = __BuildControlTotalHosts()
            parser.AddParsedSubObject(totalHostsValue)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6530, 521, True))
            Dim unmanagedCaption As WebControls.Label = __BuildControlLabel27()
            parser.AddParsedSubObject(unmanagedCaption)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7051, 332, True))
            Dim unmanagedValue As WebControls.Label = __BuildControlUnmanagedHosts()
            parser.AddParsedSubObject(unmanagedValue)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7383, 521, True))
            Dim windowsCaption As WebControls.Label = __BuildControlLabel18()
            parser.AddParsedSubObject(windowsCaption)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7904, 422, True))
            Dim windowsValue As WebControls.Label = __BuildControlWindowsHosts()
            parser.AddParsedSubObject(windowsValue)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8326, 428, True))
            Dim linuxCaption As WebControls.Label = __BuildControlLabel17()
            parser.AddParsedSubObject(linuxCaption)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8754, 422, True))
            Dim linuxValue As WebControls.Label = __BuildControlLinuxHosts()
            parser.AddParsedSubObject(linuxValue)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9176, 512, True))
            Dim resetsCaption As WebControls.Label = __BuildControlLabel23()
            parser.AddParsedSubObject(resetsCaption)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9688, 422, True))
            Dim resetsValue As WebControls.Label = __BuildControlPasswordResets()
            parser.AddParsedSubObject(resetsValue)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10110, 426, True))
            Dim firewallCaption As WebControls.Label = __BuildControlLabel16()
            parser.AddParsedSubObject(firewallCaption)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10536, 422, True))
            Dim firewallValue As WebControls.Label = __BuildControlFirewallHosts()
            parser.AddParsedSubObject(firewallValue)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10958, 1151, True))
            Dim outOfBandCaption As WebControls.Label = __BuildControlLabel22()
            parser.AddParsedSubObject(outOfBandCaption)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(12109, 422, True))
            Dim outOfBandValue As WebControls.Label = __BuildControlOutOfBandHosts()
            parser.AddParsedSubObject(outOfBandValue)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(12531, 521, True))
            Dim routerCaption As WebControls.Label = __BuildControlLabel21()
            parser.AddParsedSubObject(routerCaption)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(13052, 422, True))
            Dim routerValue As WebControls.Label = __BuildControlRouterHosts()
            parser.AddParsedSubObject(routerValue)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(13474, 521, True))
            Dim switchCaption As WebControls.Label = __BuildControlLabel19()
            parser.AddParsedSubObject(switchCaption)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(13995, 422, True))
            Dim switchValue As WebControls.Label = __BuildControlSwitchHosts()
            parser.AddParsedSubObject(switchValue)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(14417, 521, True))
            Dim unixCaption As WebControls.Label = __BuildControlLabel20()
            parser.AddParsedSubObject(unixCaption)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(14938, 422, True))
            Dim unixValue As WebControls.Label = __BuildControlUnixHosts()
            parser.AddParsedSubObject(unixValue)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(15360, 521, True))
            Dim folderDocsCaption As WebControls.Label = __BuildControlLabel25()
            parser.AddParsedSubObject(folderDocsCaption)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(15881, 422, True))
            Dim folderDocsValue As WebControls.Label = __BuildControlFolderDocuments()
            parser.AddParsedSubObject(folderDocsValue)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(16303, 426, True))
            Dim hostDocsCaption As WebControls.Label = __BuildControlLabel24()
            parser.AddParsedSubObject(hostDocsCaption)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(16729, 422, True))
            Dim hostDocsValue As WebControls.Label = __BuildControlHostDocuments()
            parser.AddParsedSubObject(hostDocsValue)
            ' The three links are separated by "&nbsp;|&nbsp;". Adding or hiding a link means
            ' adjusting the separator next to it.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(17151, 812, True))
            Dim addHostLink As LinkButton = __BuildControlAddHostButton()
            parser.AddParsedSubObject(addHostLink)
            ' Separator between the first and second links. Space(64) only indents the emitted
            ' HTML and adds a single collapsed space on screen.
            parser.AddParsedSubObject(New LiteralControl("&nbsp;|&nbsp;" & vbCrLf & Space(64)))
            Dim viewHostsLink As LinkButton = __BuildControlViewHostsButton()
            parser.AddParsedSubObject(viewHostsLink)
            parser.AddParsedSubObject(New LiteralControl("&nbsp;|&nbsp;" & vbCrLf & Space(64)))
            Dim discoveryJobsLink As LinkButton = __BuildControlDiscoveryJobsButton()
            parser.AddParsedSubObject(discoveryJobsLink)
            ' The raw '</div>' here closes a div opened in one of this block's earlier resource
            ' slices, because HostStats_Div closes its own tag itself. That opening tag and this
            ' literal must change together.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(60) & "</div>" & vbCrLf & Space(56)))
            Return ctrl
        End Function

        ''' <summary>
        ''' Content template of HostsStatssDock. It surrounds the statistics div with whitespace
        ''' literals and runs when the dock instantiates its content.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control11(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(56)))
            Dim statsDiv As HtmlGenericControl = __BuildControlHostStats_Div()
            parser.AddParsedSubObject(statsDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(52)))
        End Sub

        ''' <summary>
        ''' Stored in HostsStatssDock. DockHandle None removes the drag handle, DefaultCommands None
        ''' removes the title-bar buttons, and DockMode Docked keeps the dock inside a zone;
        ''' together with the rdDisabled class it shows as a fixed panel. AllowedZones lists both
        ''' zones of the layout.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlHostsStatssDock() As RadDock
            Dim ctrl As New RadDock()
            HostsStatssDock = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control11))
            ctrl.ID = "HostsStatssDock"
            ctrl.Title = "Search Passwords"
            ctrl.Width = New Unit(100.0R, UnitType.Percentage)
            ctrl.DockMode = DockMode.Docked
            ctrl.DockHandle = DockHandle.None
            ctrl.DefaultCommands = Telerik.Web.UI.Dock.DefaultCommands.None
            Dim zones(1) As String
            zones(0) = "Zone1"
            zones(1) = "Zone2"
            ctrl.AllowedZones = zones
            ctrl.CssClass = "rdDisabled"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "border: 0px;")
            Return ctrl
        End Function

        ''' <summary>
        ''' Adds the dock through Controls.Add instead of AddParsedSubObject, so no whitespace
        ''' literal is placed around it inside the zone.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control10(ByVal __ctrl As ControlCollection)
            Dim dock As RadDock = __BuildControlHostsStatssDock()
            __ctrl.Add(dock)
        End Sub

        ''' <summary>
        ''' Vertical zone stored in Zone1 that holds only HostsStatssDock. EnableAnimation is set as
        ''' a string attribute rather than as a typed property. The z-index of 30 in the style is
        ''' higher than the 10 given to each grid row's menu.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlZone1() As RadDockZone
            Dim ctrl As New RadDockZone()
            Zone1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Zone1"
            ctrl.Orientation = WebControls.Orientation.Vertical
            CType(ctrl, IAttributeAccessor).SetAttribute("EnableAnimation", "true")
            ctrl.BorderStyle = WebControls.BorderStyle.None
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "z-index: 30 !important;")
            __BuildControl__control10(ctrl.Controls)
            Return ctrl
        End Function

        ''' <summary>
        ''' Left cell of the layout table, stored in RadDockColumn1. Vertical-align top keeps the
        ''' statistics panel at the top of the row when the credentials column is taller.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRadDockColumn1() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            RadDockColumn1 = ctrl
            ctrl.ID = "RadDockColumn1"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "vertical-align: top;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(44)))
            Dim zone As RadDockZone = __BuildControlZone1()
            parser.AddParsedSubObject(zone)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(32) & vbCrLf & Space(40)))
            Return ctrl
        End Function

        ''' <summary>
        ''' Credentials icon placed in the heading of the credentials block. Baseline alignment and
        ''' a 3-pixel left padding line it up with the heading text that surrounds it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlImage2() As WebControls.Image
            Dim ctrl As New WebControls.Image()
            Image2 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Image2"
            ctrl.ImageUrl = "~/images/black-credentials-16.png"
            ctrl.ImageAlign = ImageAlign.Baseline
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "padding-left: 3px;")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the text of the hidden CredentialID cell. The control renders static string 0,
        ''' then bound slot 0, then static string 1, so a CredentialID of 42 renders as a newline
        ''' plus 92 spaces, then '42', then a newline plus 88 spaces.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control18() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & Space(92))
            literal.SetStaticString(1, vbCrLf & Space(88))
            AddHandler literal.DataBinding, AddressOf __DataBind__control18
            Return literal
        End Function

        ''' <summary>
        ''' Runs when the row binds. Eval reads CredentialID from the row's current data item, and
        ''' Convert formats it with the current culture, turning a missing value into an empty
        ''' string.
        ''' </summary>
        Public Sub __DataBind__control18(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As GridItem = CType(target.BindingContainer, GridItem)
            target.SetDataBoundString(0, Convert.ToString(Me.Eval("CredentialID"), Globalization.CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Template for the CredentialID cell. Its only child is the bound literal, with no other
        ''' markup around it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control17(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control18()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        ''' <summary>
        ''' Receives the column's ItemStyle but changes nothing, so the column keeps the grid's
        ''' default item style.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control19(ByVal __ctrl As TableItemStyle)
        End Sub

        ''' <summary>
        ''' Hidden column for CredentialID. Visible False keeps it out of the rendered table, while
        ''' DataKeyNames still carries CredentialID for every row. The
        ''' CompiledBindableTemplateBuilder gets Nothing for extraction, so the template supports
        ''' one-way display binding only.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control16() As GridTemplateColumn
            Dim column As New GridTemplateColumn()
            column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control17), Nothing)
            column.DataField = "CredentialID"
            column.UniqueName = "CredentialID"
            column.SortExpression = "CredentialID"
            column.HeaderText = "CredentialID"
            column.DataType = GetType(Integer)
            column.Visible = False
            __BuildControl__control19(column.ItemStyle)
            Return column
        End Function

        ''' <summary>
        ''' Child item with no PostBack setting, so it keeps the menu default and a click posts back
        ''' to RadMenu1_ItemClick unless onGridMenuClicked cancels it first. Neither child item sets
        ''' a Value, so its Text 'Delete' is the only string that tells it apart from its sibling.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control26() As RadMenuItem
            Dim item As New RadMenuItem()
            item.ApplyStyleSheetSkin(Me)
            item.FocusedCssClass = "BaseColor"
            item.Text = "Delete"
            item.ImageUrl = "~/images/black-delete-16.png"
            CType(item, IAttributeAccessor).SetAttribute("Style", "cursor: pointer;")
            Return item
        End Function

        ''' <summary>
        ''' Second child item of the row menu. Like Delete, it posts back by default and is
        ''' identified only by its Text.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control27() As RadMenuItem
            Dim item As New RadMenuItem()
            item.ApplyStyleSheetSkin(Me)
            item.FocusedCssClass = "BaseColor"
            item.Text = "View Permissions"
            item.ImageUrl = "~/images/black-user-accounts-16.png"
            CType(item, IAttributeAccessor).SetAttribute("Style", "cursor: pointer;")
            Return item
        End Function

        ''' <summary>
        ''' Adds the two child items under the root in display order: Delete first, then View
        ''' Permissions.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control25(ByVal __ctrl As RadMenuItemCollection)
            Dim deleteItem As RadMenuItem = __BuildControl__control26()
            __ctrl.Add(deleteItem)
            Dim permissionsItem As RadMenuItem = __BuildControl__control27()
            __ctrl.Add(permissionsItem)
        End Sub

        ''' <summary>
        ''' Root item of the row menu. PostBack False means clicking the icon only opens the
        ''' drop-down. Value 'RootMenu' lets code recognise the root item, and the three image URLs
        ''' switch between the normal, hovered and expanded states. OffsetX 1 and OffsetY 2 move the
        ''' drop-down one pixel right and two pixels down from its default position.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control24() As RadMenuItem
            Dim item As New RadMenuItem()
            item.ApplyStyleSheetSkin(Me)
            item.GroupSettings.OffsetY = 2
            item.GroupSettings.OffsetX = 1
            item.PostBack = False
            CType(item, IAttributeAccessor).SetAttribute("Style", "height: 18px; margin-top: -2px; cursor: pointer;")
            item.ImageUrl = "~/images/action3.png"
            item.HoveredImageUrl = "~/images/action3_hover.png"
            item.ExpandedImageUrl = "~/images/action3_expanded.png"
            item.Value = "RootMenu"
            __BuildControl__control25(item.Items)
            Return item
        End Function

        ''' <summary>
        ''' Places the single root item into the menu's top-level collection.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control23(ByVal __ctrl As RadMenuItemCollection)
            Dim rootItem As RadMenuItem = __BuildControl__control24()
            __ctrl.Add(rootItem)
        End Sub

        ''' <summary>
        ''' Builds one menu per grid row. Its ID, RadMenu1, repeats in every row but stays unique
        ''' because each GridItem is a naming container. onGridMenuClicked runs in the browser
        ''' before a click is processed and can cancel it, and clicks that go through post back to
        ''' RadMenu1_ItemClick. ClickToOpen means hovering does not open the menu, and the 1 ms
        ''' animations make opening and closing effectively instant.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control22() As RadMenu
            Dim menu As New RadMenu()
            menu.TemplateControl = Me
            menu.ApplyStyleSheetSkin(Me)
            menu.ID = "RadMenu1"
            menu.Skin = "Metro"
            CType(menu, IAttributeAccessor).SetAttribute("Style", "padding-left: 15px; z-index: 10;")
            menu.OnClientItemClicking = "onGridMenuClicked"
            menu.BorderColor = System.Drawing.Color.Transparent
            menu.BackColor = System.Drawing.Color.Transparent
            menu.ForeColor = System.Drawing.Color.Transparent
            menu.ClickToOpen = True
            menu.ExpandAnimation.Duration = 1
            menu.CollapseAnimation.Duration = 1
            __BuildControl__control23(menu.Items)
            AddHandler menu.ItemClick, AddressOf RadMenu1_ItemClick
            Return menu
        End Function

        ''' <summary>
        ''' Template for the Actions cell. It builds a fresh menu for each row and surrounds it with
        ''' whitespace literals.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control21(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(92)))
            Dim menu As RadMenu = __BuildControl__control22()
            parser.AddParsedSubObject(menu)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(88)))
        End Sub

        ''' <summary>
        ''' The Actions column has no DataField, so it is bound to no field, and AllowFiltering
        ''' False removes its filter box. The header and item widths are both fixed at 60 pixels so
        ''' the two stay aligned.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control20() As GridTemplateColumn
            Dim column As New GridTemplateColumn()
            column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control21), Nothing)
            column.UniqueName = "ActionsColumn"
            column.HeaderText = "Actions"
            column.AllowFiltering = False
            column.HeaderStyle.HorizontalAlign = WebControls.HorizontalAlign.Center
            column.ItemStyle.HorizontalAlign = WebControls.HorizontalAlign.Left
            column.HeaderStyle.Width = New Unit(60.0R, UnitType.Pixel)
            column.ItemStyle.Width = New Unit(60.0R, UnitType.Pixel)
            Return column
        End Function

        ''' <summary>
        ''' Builds the link text for the Description cell. It has one bound slot and no static
        ''' strings, so the text is exactly the encoded Description.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control31() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(1, 1)
            AddHandler literal.DataBinding, AddressOf __DataBind__control31
            Return literal
        End Function

        ''' <summary>
        ''' HtmlEncode turns characters such as &lt; and &amp; into entities before the value is
        ''' written out, so a Description of 'A&lt;B' is shown as the text 'A&lt;B' rather than
        ''' starting a tag. Convert then turns a missing value into an empty string.
        ''' </summary>
        Public Sub __DataBind__control31(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As GridItem = CType(target.BindingContainer, GridItem)
            target.SetDataBoundString(0, Convert.ToString(System.Web.HttpUtility.HtmlEncode(Me.Eval("Description")), Globalization.CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Link shown in each row with CommandName EditCredential. As a button inside the grid, its
        ''' click bubbles up to the grid as an item command with that name and with the
        ''' CommandArgument set during binding. Its visible text is the bound Description literal.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control30() As LinkButton
            Dim button As New LinkButton()
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "LinkButton1"
            button.CssClass = "GridHyperlink"
            button.CommandName = "EditCredential"
            Dim literal As DataBoundLiteralControl = __BuildControl__control31()
            Dim parser As IParserAccessor = button
            parser.AddParsedSubObject(literal)
            AddHandler button.DataBinding, AddressOf __DataBinding__control30
            Return button
        End Function

        ''' <summary>
        ''' Packs two keys into CommandArgument, separated by '¿'. For example, CredentialID 12 and
        ''' PasswordID 7 give '12¿7', and a missing PasswordID gives '12¿'. Code that reads the
        ''' argument has to split on that same character.
        ''' </summary>
        Public Sub __DataBinding__control30(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As LinkButton = CType(sender, LinkButton)
            Dim Container As GridItem = CType(target.BindingContainer, GridItem)
            target.CommandArgument = Convert.ToString(String.Format("{0}¿{1}", Me.Eval("CredentialID"), Me.Eval("PasswordID")), Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Template for the Description cell. It places the bound link between indentation
        ''' literals.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control29(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(92)))
            Dim button As LinkButton = __BuildControl__control30()
            parser.AddParsedSubObject(button)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(88)))
        End Sub

        ''' <summary>
        ''' DataField and SortExpression are both Description, so sorting and filtering work on the
        ''' same field the link displays.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control28() As GridTemplateColumn
            Dim column As New GridTemplateColumn()
            column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control29), Nothing)
            column.UniqueName = "Description"
            column.DataField = "Description"
            column.SortExpression = "Description"
            column.HeaderText = "Description"
            column.HeaderStyle.HorizontalAlign = WebControls.HorizontalAlign.Left
            column.ItemStyle.HorizontalAlign = WebControls.HorizontalAlign.Left
            Return column
        End Function

        ''' <summary>
        ''' Fixed 14-pixel host icon shown before the host name. It is not data-bound, so every row
        ''' shows the same image.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control34() As WebControls.Image
            Dim img As New WebControls.Image()
            img.TemplateControl = Me
            img.ApplyStyleSheetSkin(Me)
            img.ID = "HostImage"
            img.BorderWidth = New Unit(0.0R, UnitType.Pixel)
            img.ImageUrl = "~/images/black-hosts-16.png"
            CType(img, IAttributeAccessor).SetAttribute("Style", "vertical-align: middle; width: 14px; height: 14px;")
            Return img
        End Function

        ''' <summary>
        ''' Bound literal for the host name. Its two static strings only add indentation before and
        ''' after the encoded value.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control35() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & Space(92))
            literal.SetStaticString(1, vbCrLf & Space(88))
            AddHandler literal.DataBinding, AddressOf __DataBind__control35
            Return literal
        End Function

        ''' <summary>
        ''' Reads HostName for the current row and HTML-encodes it, so markup characters in a host
        ''' name are shown as text.
        ''' </summary>
        Public Sub __DataBind__control35(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As GridItem = CType(target.BindingContainer, GridItem)
            target.SetDataBoundString(0, Convert.ToString(System.Web.HttpUtility.HtmlEncode(Me.Eval("HostName")), Globalization.CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Template for the HostName cell: the host icon first, then the bound name.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control33(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(92)))
            Dim hostImg As WebControls.Image = __BuildControl__control34()
            parser.AddParsedSubObject(hostImg)
            Dim literal As DataBoundLiteralControl = __BuildControl__control35()
            parser.AddParsedSubObject(literal)
        End Sub

        ''' <summary>
        ''' HostName column. The header reads 'Host Name Match', while sorting and filtering use the
        ''' HostName field.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control32() As GridTemplateColumn
            Dim column As New GridTemplateColumn()
            column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control33), Nothing)
            column.UniqueName = "HostName"
            column.DataField = "HostName"
            column.SortExpression = "HostName"
            column.HeaderText = "Host Name Match"
            column.HeaderStyle.HorizontalAlign = WebControls.HorizontalAlign.Left
            column.ItemStyle.HorizontalAlign = WebControls.HorizontalAlign.Left
            Return column
        End Function

        ''' <summary>
        ''' Bound literal for the site location. It has one slot and no static strings, so the cell
        ''' contains only the encoded value.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control38() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(1, 1)
            literal.TemplateControl = Me
            AddHandler literal.DataBinding, AddressOf __DataBind__control38
            Return literal
        End Function

        ''' <summary>
        ''' Reads SiteLocation for the current row and HTML-encodes it before the value is written
        ''' into the cell.
        ''' </summary>
        Public Sub __DataBind__control38(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As GridItem = CType(target.BindingContainer, GridItem)
            target.SetDataBoundString(0, Convert.ToString(System.Web.HttpUtility.HtmlEncode(Me.Eval("SiteLocation")), Globalization.CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Template for the SiteLocation cell. It holds just the bound literal.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control37(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control38()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        ''' <summary>
        ''' Leaves the SiteLocation column's item style untouched.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control39(ByVal __ctrl As TableItemStyle)
        End Sub

        ''' <summary>
        ''' SiteLocation column. DataType String together with AllowFiltering gives the column a
        ''' filter box whose options are those for text.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control36() As GridTemplateColumn
            Dim column As New GridTemplateColumn()
            column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control37), Nothing)
            column.DataField = "SiteLocation"
            column.UniqueName = "SiteLocation"
            column.SortExpression = "SiteLocation"
            column.HeaderText = "Site Location"
            column.DataType = GetType(String)
            column.AllowFiltering = True
            __BuildControl__control39(column.ItemStyle)
            Return column
        End Function

        ''' <summary>
        ''' Bound literal for the connection type. It renders only the encoded value.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control42() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(1, 1)
            literal.TemplateControl = Me
            AddHandler literal.DataBinding, AddressOf __DataBind__control42
            Return literal
        End Function

        ''' <summary>
        ''' Reads RemoteConnectionType for the current row and encodes it the same way as the other
        ''' text columns.
        ''' </summary>
        Public Sub __DataBind__control42(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As GridItem = CType(target.BindingContainer, GridItem)
            target.SetDataBoundString(0, Convert.ToString(System.Web.HttpUtility.HtmlEncode(Me.Eval("RemoteConnectionType")), Globalization.CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Template for the connection-type cell. It holds just the bound literal.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control41(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control42()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        ''' <summary>
        ''' Leaves the connection-type column's item style untouched.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control43(ByVal __ctrl As TableItemStyle)
        End Sub

        ''' <summary>
        ''' Connection-type column. It is typed as String and can be filtered, in the same way as
        ''' SiteLocation.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control40() As GridTemplateColumn
            Dim column As New GridTemplateColumn()
            column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control41), Nothing)
            column.DataField = "RemoteConnectionType"
            column.UniqueName = "RemoteConnectionType"
            column.SortExpression = "RemoteConnectionType"
            column.HeaderText = "Connection Type"
            column.DataType = GetType(String)
            column.AllowFiltering = True
            __BuildControl__control43(column.ItemStyle)
            Return column
        End Function

        ''' <summary>
        ''' Icon placed before the linked password's title. No ImageUrl is set here, and data
        ''' binding only sets its tooltip, so the image source has to be supplied by other code for
        ''' an image to show.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control46() As WebControls.Image
            Dim img As New WebControls.Image()
            img.TemplateControl = Me
            img.ApplyStyleSheetSkin(Me)
            img.ID = "PasswordListImage"
            img.BorderWidth = New Unit(0.0R, UnitType.Pixel)
            CType(img, IAttributeAccessor).SetAttribute("Style", "vertical-align: middle; margin-top: -2px;")
            AddHandler img.DataBinding, AddressOf __DataBinding__control46
            Return img
        End Function

        ''' <summary>
        ''' Runs during row binding. A missing TreePath converts to an empty string, which leaves
        ''' the icon without a tooltip.
        ''' </summary>
        Public Sub __DataBinding__control46(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As WebControls.Image = CType(sender, WebControls.Image)
            Dim Container As GridItem = CType(target.BindingContainer, GridItem)
            ' The tooltip carries the item's TreePath. The image encodes it when it renders it.
            target.ToolTip = Convert.ToString(Me.Eval("TreePath"), Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Bound literal holding the linked password's title. It has one slot and no static
        ''' strings.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control48() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(1, 1)
            AddHandler literal.DataBinding, AddressOf __DataBind__control48
            Return literal
        End Function

        ''' <summary>
        ''' Reads Title for the current row and HTML-encodes it before the label displays it.
        ''' </summary>
        Public Sub __DataBind__control48(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As GridItem = CType(target.BindingContainer, GridItem)
            target.SetDataBoundString(0, Convert.ToString(System.Web.HttpUtility.HtmlEncode(Me.Eval("Title")), Globalization.CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Label named LinkedPassword whose only content is the bound Title literal. Its ID repeats
        ''' in every row but stays unique within each row's naming container.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control47() As WebControls.Label
            Dim lbl As New WebControls.Label()
            lbl.TemplateControl = Me
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "LinkedPassword"
            Dim literal As DataBoundLiteralControl = __BuildControl__control48()
            Dim parser As IParserAccessor = lbl
            parser.AddParsedSubObject(literal)
            Return lbl
        End Function

        ''' <summary>
        ''' Template for the Linked To Password cell: the tooltip icon, then the title label,
        ''' separated by whitespace literals.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control45(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(92)))
            Dim listImg As WebControls.Image = __BuildControl__control46()
            parser.AddParsedSubObject(listImg)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(92)))
            Dim linkedLabel As WebControls.Label = __BuildControl__control47()
            parser.AddParsedSubObject(linkedLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & Space(88)))
        End Sub

        ''' <summary>
        ''' Leaves the Linked To Password column's item style untouched.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control49(ByVal __ctrl As TableItemStyle)
        End Sub

        ''' <summary>
        ''' DataField and SortExpression are UserName, while the cell displays Title and a TreePath
        ''' tooltip. Sorting and filtering on this column therefore compare UserName values, not the
        ''' text the user sees.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control44() As GridTemplateColumn
            Dim column As New GridTemplateColumn()
            column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control45), Nothing)
            column.DataField = "UserName"
            column.UniqueName = "UserName"
            column.SortExpression = "UserName"
            column.HeaderText = "Linked To Password"
            column.DataType = GetType(String)
            column.AllowFiltering = True
            __BuildControl__control49(column.ItemStyle)
            Return column
        End Function

        ''' <summary>
        ''' Adds the seven columns in their starting display order: hidden CredentialID, Actions,
        ''' Description, HostName, SiteLocation, RemoteConnectionType and UserName.
        ''' AllowColumnsReorder lets the user rearrange them in the browser afterwards.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control15(ByVal __ctrl As GridColumnCollection)
            Dim credentialColumn As GridTemplateColumn = __BuildControl__control16()
            __ctrl.Add(credentialColumn)
            Dim actionsColumn As GridTemplateColumn = __BuildControl__control20()
            __ctrl.Add(actionsColumn)
            Dim descriptionColumn As GridTemplateColumn = __BuildControl__control28()
            __ctrl.Add(descriptionColumn)
            Dim hostNameColumn As GridTemplateColumn = __BuildControl__control32()
            __ctrl.Add(hostNameColumn)
            Dim siteColumn As GridTemplateColumn = __BuildControl__control36()
            __ctrl.Add(siteColumn)
            Dim connectionColumn As GridTemplateColumn = __BuildControl__control40()
            __ctrl.Add(connectionColumn)
            Dim userNameColumn As GridTemplateColumn = __BuildControl__control44()
            __ctrl.Add(userNameColumn)
        End Sub

        ''' <summary>
        ''' DataKeyNames keeps these six values for each row on the server, including fields that no
        ''' column shows, such as PasswordID and ImageFileName, so handlers can read them from the
        ''' row's key values. ClientDataKeyNames exposes the same six values to client script. A new
        ''' array is allocated for the client list, so the two properties do not share one array
        ''' instance.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control14(ByVal __ctrl As GridTableView)
            Dim keyNames(5) As String
            keyNames(0) = "CredentialID"
            keyNames(1) = "HostName"
            keyNames(2) = "ImageFileName"
            keyNames(3) = "Description"
            keyNames(4) = "PasswordID"
            keyNames(5) = "RemoteConnectionType"
            __ctrl.DataKeyNames = keyNames
            keyNames = New String(5) {}
            keyNames(0) = "CredentialID"
            keyNames(1) = "HostName"
            keyNames(2) = "ImageFileName"
            keyNames(3) = "Description"
            keyNames(4) = "PasswordID"
            keyNames(5) = "RemoteConnectionType"
            __ctrl.ClientDataKeyNames = keyNames
            ' Each column shows a filter box unless its AllowFiltering is False, as it is for
            ' Actions. Advanced pager mode adds inputs for jumping to a page and for changing the
            ' page size.
            __ctrl.AllowFilteringByColumn = True
            __ctrl.PagerStyle.Mode = GridPagerMode.Advanced
            __BuildControl__control15(__ctrl.Columns)
        End Sub

        ''' <summary>
        ''' Makes filtering and grouping ignore case, so a SiteLocation filter of 'north' also
        ''' matches 'North'.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control50(ByVal __ctrl As GridGroupingSettings)
            __ctrl.CaseSensitive = False
        End Sub

        ''' <summary>
        ''' Users can resize columns and fit them to their content, but cannot resize rows. A column
        ''' changes width only when the drag is released, because EnableRealTimeResize is False. The
        ''' grid keeps its total width when a column is resized, and cell content is not clipped.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control52(ByVal __ctrl As GridResizing)
            __ctrl.AllowResizeToFit = True
            __ctrl.AllowColumnResize = True
            __ctrl.AllowRowResize = False
            __ctrl.ResizeGridOnColumnResize = False
            __ctrl.ClipCellContentOnResize = False
            __ctrl.EnableRealTimeResize = False
        End Sub

        ''' <summary>
        ''' Client-side behaviour: columns can be reordered by dragging and rows highlight on hover.
        ''' The resizing settings above are applied through this object.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control51(ByVal __ctrl As GridClientSettings)
            __ctrl.AllowColumnsReorder = True
            __ctrl.EnableRowHoverStyle = True
            __BuildControl__control52(__ctrl.Resizing)
        End Sub

        ''' <summary>
        ''' The filter menu collapses over 200 ms using an OutQuint easing curve.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control54(ByVal __ctrl As AnimationSettings)
            __ctrl.Type = AnimationType.OutQuint
            __ctrl.Duration = 200
        End Sub

        ''' <summary>
        ''' Gives the filter menu the same Metro skin as the grid, so its drop-down matches the
        ''' grid's look.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control53(ByVal __ctrl As GridFilterMenu)
            __ctrl.Skin = "Metro"
            __ctrl.EnableTheming = True
            __BuildControl__control54(__ctrl.CollapseAnimation)
        End Sub

        ''' <summary>
        ''' Stored in RadGrid1, with paging at 10 rows per page, the same count as the 'Reset to 10
        ''' Records' action. AutoGenerateColumns False means only the seven template columns appear.
        ''' EnableLinqExpressions False makes the grid build its filter expressions as strings
        ''' rather than as LINQ expressions. No data source is set here, so rows appear only after
        ''' data is supplied to the grid during the request.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRadGrid1() As RadGrid
            Dim ctrl As New RadGrid()
            RadGrid1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RadGrid1"
            ctrl.AllowPaging = True
            ctrl.AllowSorting = True
            ctrl.Skin = "Metro"
            ctrl.AutoGenerateColumns = False
            ' AllowColumnResize is set as a string attribute on the grid itself. The typed setting
            ' with the same name lives in the client resizing settings above.
            CType(ctrl, IAttributeAccessor).SetAttribute("AllowColumnResize", "True")
            ctrl.PageSize = 10
            ctrl.ShowStatusBar = True
            ctrl.EnableLinqExpressions = False
            ctrl.AllowMultiRowSelection = True
            ' The sub-builders run after the grid's own properties are set, configuring the master
            ' table, grouping, client settings and filter menu in that order.
            __BuildControl__control14(ctrl.MasterTableView)
            __BuildControl__control50(ctrl.GroupingSettings)
            __BuildControl__control51(ctrl.ClientSettings)
            __BuildControl__control53(ctrl.FilterMenu)
            Return ctrl
        End Function

        ''' <summary>
        ''' Add Credential link. It skips validation, and its literal child becomes its Text, just
        ''' as with the statistics links.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlAddButton() As LinkButton
            Dim ctrl As New LinkButton()
            AddButton = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "AddButton"
            ctrl.CssClass = "stLink"
            ctrl.CausesValidation = False
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Add Credential"))
            Return ctrl
        End Function

        ''' <summary>
        ''' Launcher link. Its label is long, so it relies on the surrounding inline flow to wrap.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlConfigureBrowserButton() As LinkButton
            Dim ctrl As New LinkButton()
            ConfigureBrowserButton = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ConfigureBrowserButton"
            ctrl.CssClass = "stLink"
            ctrl.CausesValidation = False
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Install and Configure Client Based Remote Session Launcher"))
            Return ctrl
        End Function

        ''' <summary>
        ''' Span stored in ConfigureClientRSLDiv. Its last child is the '&amp;nbsp;|&amp;nbsp;'
        ''' separator that follows the link, so hiding the span removes both the link and its
        ''' separator and leaves the bar between Add Credential and the combo box unbroken.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlConfigureClientRSLDiv() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            ConfigureClientRSLDiv = ctrl
            ctrl.ID = "ConfigureClientRSLDiv"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(68)))
            Dim configureLink As LinkButton = __BuildControlConfigureBrowserButton()
            parser.AddParsedSubObject(configureLink)
            parser.AddParsedSubObject(New LiteralControl("&nbsp;|&nbsp;" & vbCrLf & Space(68)))
            Return ctrl
        End Function

        ''' <summary>
        ''' Prompt item with no Value. As the first item, it is what the combo box shows before a
        ''' choice is made, and it is rendered in italics.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control56() As RadComboBoxItem
            Dim item As New RadComboBoxItem()
            item.ApplyStyleSheetSkin(Me)
            item.Text = "Grid Layout Actions..."
            item.Font.Italic = True
            Return item
        End Function

        ''' <summary>
        ''' Save action, identified by the Value 'Save'. Its image path is site-rooted, not
        ''' '~'-based.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control57() As RadComboBoxItem
            Dim item As New RadComboBoxItem()
            item.ApplyStyleSheetSkin(Me)
            item.Text = "Save Grid Layout"
            item.Value = "Save"
            item.ImageUrl = "/images/black-save-16.png"
            Return item
        End Function

        ''' <summary>
        ''' Page-size action. Its Value '10' holds the row count as text.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control58() As RadComboBoxItem
            Dim item As New RadComboBoxItem()
            item.ApplyStyleSheetSkin(Me)
            item.Text = "Reset to 10 Records"
            item.Value = "10"
            item.ImageUrl = "/images/black-bars-10-16.png"
            Return item
        End Function

        ''' <summary>
        ''' Page-size action with the Value '20'.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control59() As RadComboBoxItem
            Dim item As New RadComboBoxItem()
            item.ApplyStyleSheetSkin(Me)
            item.Text = "Reset to 20 Records"
            item.Value = "20"
            item.ImageUrl = "/images/black-bars-20-16.png"
            Return item
        End Function

        ''' <summary>
        ''' Page-size action with the Value '30'.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control60() As RadComboBoxItem
            Dim item As New RadComboBoxItem()
            item.ApplyStyleSheetSkin(Me)
            item.Text = "Reset to 30 Records"
            item.Value = "30"
            item.ImageUrl = "/images/black-bars-30-16.png"
            Return item
        End Function

        ''' <summary>
        ''' Page-size action with the Value '40'.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control61() As RadComboBoxItem
            Dim item As New RadComboBoxItem()
            item.ApplyStyleSheetSkin(Me)
            item.Text = "Reset to 40 Records"
            item.Value = "40"
            item.ImageUrl = "/images/black-bars-40-16.png"
            Return item
        End Function

        ''' <summary>
        ''' Page-size action with the Value '50'.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control62() As RadComboBoxItem
            Dim item As New RadComboBoxItem()
            item.ApplyStyleSheetSkin(Me)
            item.Text = "Reset to 50 Records"
            item.Value = "50"
            item.ImageUrl = "/images/black-bars-50-16.png"
            Return item
        End Function

        ''' <summary>
        ''' Its Value is '0', while its text says all records, so within this list '0' stands for
        ''' showing every record rather than a page of zero rows.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control63() As RadComboBoxItem
            Dim item As New RadComboBoxItem()
            item.ApplyStyleSheetSkin(Me)
            item.Text = "Reset to All Records"
            item.Value = "0"
            item.ImageUrl = "/images/black-bars-all-16.png"
            Return item
        End Function

        ''' <summary>
        ''' Adds the eight items in list order. The Value strings are what separate the actions:
        ''' none for the prompt, 'Save', and '10' to '50' or '0' for the size choices.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control55(ByVal __ctrl As RadComboBoxItemCollection)
            Dim headerItem As RadComboBoxItem = __BuildControl__control56()
            __ctrl.Add(headerItem)
            Dim saveItem As RadComboBoxItem = __BuildControl__control57()
            __ctrl.Add(saveItem)
            Dim reset10Item As RadComboBoxItem = __BuildControl__control58()
            __ctrl.Add(reset10Item)
            Dim reset20Item As RadComboBoxItem = __BuildControl__control59()
            __ctrl.Add(reset20Item)
            Dim reset30Item As RadComboBoxItem = __BuildControl__control60()
            __ctrl.Add(reset30Item)
            Dim reset40Item As RadComboBoxItem = __BuildControl__control61()
            __ctrl.Add(reset40Item)
            Dim reset50Item As RadComboBoxItem = __BuildControl__control62()
            __ctrl.Add(reset50Item)
            Dim resetAllItem As RadComboBoxItem = __BuildControl__control63()
            __ctrl.Add(resetAllItem)
        End Sub

        ''' <summary>
        ''' Stored in GridActionsComboBox. AutoPostBack posts the page back after each selection,
        ''' but GridActionsIndexChanging runs in the browser first and can cancel the change, which
        ''' also stops the postback. Its width is fixed at 160 pixels.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlGridActionsComboBox() As RadComboBox
            Dim ctrl As New RadComboBox()
            GridActionsComboBox = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "GridActionsComboBox"
            ctrl.Skin = "Metro"
            ctrl.Width = New Unit(160.0R, UnitType.Pixel)
            ctrl.AutoPostBack = True
            ctrl.OnClientSelectedIndexChanging = "GridActionsIndexChanging"
            __BuildControl__control55(ctrl.Items)
            Return ctrl
        End Function

        ''' <summary>
        ''' Div stored in GridActions. Display inline keeps the combo box on the same line as the
        ''' links before it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlGridActions() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            GridActions = ctrl
            ctrl.ID = "GridActions"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: inline;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(72)))
            Dim combo As RadComboBox = __BuildControlGridActionsComboBox()
            parser.AddParsedSubObject(combo)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(68)))
            Return ctrl
        End Function

        ''' <summary>
        ''' Body of the credentials dock. It starts with slice 17963 (17151 + 812, right after the
        ''' last statistics slice), then the icon, then the slice 18316 to 18574, then the grid. The
        ''' literal after the grid opens a div with an 8-pixel top margin that holds the Add
        ''' Credential link, a separator, the launcher span and the layout combo. The final literal
        ''' closes that div.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRemoteSessionCredentials_Div() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            RemoteSessionCredentials_Div = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "RemoteSessionCredentials_Div"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "word-break: break-all;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(17963, 353, True))
            Dim credentialsImg As WebControls.Image = __BuildControlImage2()
            parser.AddParsedSubObject(credentialsImg)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(18316, 259, True))
            Dim grid As RadGrid = __BuildControlRadGrid1()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(Space(71) & vbCrLf & Space(61) & "<div style=""margin-top: 8px;"">" & vbCrLf & Space(68)))
            Dim addLink As LinkButton = __BuildControlAddButton()
            parser.AddParsedSubObject(addLink)
            ' Separator between Add Credential and the launcher span. The span carries its own
            ' trailing separator before the combo box.
            parser.AddParsedSubObject(New LiteralControl("&nbsp;|&nbsp;" & vbCrLf & Space(68)))
            Dim configureSpan As HtmlGenericControl = __BuildControlConfigureClientRSLDiv()
            parser.AddParsedSubObject(configureSpan)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(68)))
            Dim actionsDiv As HtmlGenericControl = __BuildControlGridActions()
            parser.AddParsedSubObject(actionsDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(60) & "</div>" & vbCrLf & Space(56)))
            Return ctrl
        End Function

        ''' <summary>
        ''' Content template of RemoteSessionCredentialsDock. It surrounds the credentials div with
        ''' whitespace literals.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control13(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(56)))
            Dim credentialsDiv As HtmlGenericControl = __BuildControlRemoteSessionCredentials_Div()
            parser.AddParsedSubObject(credentialsDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(52)))
        End Sub

        ''' <summary>
        ''' Stored in RemoteSessionCredentialsDock. It uses the same fixed, handle-less docked
        ''' settings as the statistics dock, but with an empty title.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRemoteSessionCredentialsDock() As RadDock
            Dim ctrl As New RadDock()
            RemoteSessionCredentialsDock = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control13))
            ctrl.ID = "RemoteSessionCredentialsDock"
            ctrl.Title = ""
            ctrl.Width = New Unit(100.0R, UnitType.Percentage)
            ctrl.DockMode = DockMode.Docked
            ctrl.DockHandle = DockHandle.None
            ctrl.DefaultCommands = Telerik.Web.UI.Dock.DefaultCommands.None
            Dim zones(1) As String
            zones(0) = "Zone1"
            zones(1) = "Zone2"
            ctrl.AllowedZones = zones
            ctrl.CssClass = "rdDisabled"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "border: 0px;")
            Return ctrl
        End Function

        ''' <summary>
        ''' Adds the credentials dock straight to Zone2's Controls, with no whitespace literals
        ''' around it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control12(ByVal __ctrl As ControlCollection)
            Dim dock As RadDock = __BuildControlRemoteSessionCredentialsDock()
            __ctrl.Add(dock)
        End Sub

        ''' <summary>
        ''' Vertical zone stored in Zone2 that holds only the credentials dock. Its style adds
        ''' vertical-align top to the same z-index of 30 used by Zone1.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlZone2() As RadDockZone
            Dim ctrl As New RadDockZone()
            Zone2 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Zone2"
            ctrl.Orientation = WebControls.Orientation.Vertical
            CType(ctrl, IAttributeAccessor).SetAttribute("EnableAnimation", "true")
            ctrl.BorderStyle = WebControls.BorderStyle.None
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "vertical-align: top; z-index: 30 !important;")
            __BuildControl__control12(ctrl.Controls)
            Return ctrl
        End Function

        ''' <summary>
        ''' Right cell of the layout table, stored in RadDockColumn2. It is top-aligned like the
        ''' left cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRadDockColumn2() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            RadDockColumn2 = ctrl
            ctrl.ID = "RadDockColumn2"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "vertical-align: top;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(44)))
            Dim zone As RadDockZone = __BuildControlZone2()
            parser.AddParsedSubObject(zone)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(40)))
            Return ctrl
        End Function

        ''' <summary>
        ''' Stored in RadDockLayout1, which wraps both zones so it can manage the docks inside them.
        ''' A single table row with two full-width cells places Zone1 to the left of Zone2. Native
        ''' rendering mode is requested for the layout.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRadDockLayout1() As RadDockLayout
            Dim ctrl As New RadDockLayout()
            RadDockLayout1 = ctrl
            ctrl.ID = "RadDockLayout1"
            ctrl.Skin = "Metro"
            ctrl.RenderingMode = Telerik.Web.UI.RenderMode.Native
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(32) & "<table style=""width: 100%;"">" & vbCrLf & Space(36) & "<tr>" & vbCrLf & Space(40)))
            Dim firstColumn As HtmlTableCell = __BuildControlRadDockColumn1()
            parser.AddParsedSubObject(firstColumn)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & Space(40)))
            Dim secondColumn As HtmlTableCell = __BuildControlRadDockColumn2()
            parser.AddParsedSubObject(secondColumn)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(36) & "</tr>" & vbCrLf & Space(32) & "</table>" & vbCrLf & Space(28)))
            Return ctrl
        End Function

        ''' <summary>
        ''' RadAjaxPanel stored in MainPanel. Postbacks from controls inside it are sent as Ajax
        ''' requests that redraw this panel. Its first slice begins at 18575, which is 18316 + 259,
        ''' the end of the last slice in the credentials block. The closing literal contains two raw
        ''' '&lt;/div&gt;' tags, which must stay balanced with the tags that open them in this
        ''' panel's raw text.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlMainPanel() As RadAjaxPanel
            Dim ctrl As New RadAjaxPanel()
            MainPanel = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "MainPanel"
            ctrl.Width = New Unit(100.0R, UnitType.Percentage)
            ctrl.Height = New Unit(100.0R, UnitType.Percentage)
            ctrl.CssClass = "mainPanel"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(18575, 450, True))
            Dim alertDiv As HtmlGenericControl = __BuildControlGatewayAlert()
            parser.AddParsedSubObject(alertDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(28)))
            Dim layout As RadDockLayout = __BuildControlRadDockLayout1()
            parser.AddParsedSubObject(layout)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & " " & vbCrLf & Space(24) & "</div>" & vbCrLf & Space(20) & "</div>" & vbCrLf & Space(16)))
            Return ctrl
        End Function

        ''' <summary>
        ''' Outer div stored in outerPageContainer. Class and style are set as plain attributes, and
        ''' its width and height of 100 percent let MainPanel's percentage sizes apply.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlouterPageContainer() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            outerPageContainer = ctrl
            ctrl.ID = "outerPageContainer"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "outerPageContainer")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%; height: 100%;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(16)))
            Dim panel As RadAjaxPanel = __BuildControlMainPanel()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(12)))
            Return ctrl
        End Function

        ''' <summary>
        ''' Form stored in form1. Children are added in this order: the script manager, then the
        ''' Ajax manager, then the page content. This keeps both managers ahead of every control
        ''' that relies on them.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlform1() As HtmlForm
            Dim ctrl As New HtmlForm()
            form1 = ctrl
            ctrl.ID = "form1"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(8)))
            Dim scriptManager As RadScriptManager = __BuildControlRadScriptManager1()
            parser.AddParsedSubObject(scriptManager)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(8)))
            Dim ajaxManager As RadAjaxManager = __BuildControlRadAjaxManager1()
            parser.AddParsedSubObject(ajaxManager)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & Space(12)))
            Dim container As HtmlGenericControl = __BuildControlouterPageContainer()
            parser.AddParsedSubObject(container)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(4)))
            Return ctrl
        End Function

        ''' <summary>
        ''' Root builder. ViewStateEncryptionMode Always encrypts view state whether or not any
        ''' control asks for it. InitializeCulture runs before any control is created, so culture
        ''' settings are in place while controls are built. It then emits the doctype and html tag,
        ''' the head, the body with the form, and the closing tags, in that order.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As hosts_default_aspx)
            __ctrl.ViewStateEncryptionMode = ViewStateEncryptionMode.Always
            Me.InitializeCulture()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            Dim head As HtmlHead = __BuildControlHead1()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & Space(4)))
            Dim form As HtmlForm = __BuildControlform1()
            parser.AddParsedSubObject(form)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        ''' <summary>
        ''' The order matters here. The base setup runs first. SetStringResourcePointer must come
        ''' before __BuildControlTree, because the builders read resource slices. Dependencies are
        ''' registered after the tree is built.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation for this request. The check runs when form, query-string
            ' or cookie values are first read, so input that looks like markup raises an error at
            ' that point rather than here.
            Me.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns a fixed value that identifies this page type. The framework uses it when
        ''' checking view state posted back to the page, so view state rendered for this type is
        ''' accepted only while the value stays the same.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1385830928
        End Function

        ''' <summary>
        ''' Only delegates to the base implementation, which runs the full page life cycle for the
        ''' request.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
