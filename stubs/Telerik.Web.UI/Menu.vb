' Stand-in for the Telerik.Web.UI menu (RadMenu). It renders its items as nested lists; a click on
' an item first calls the page's client function named by OnClientItemClicking, which may cancel
' it, then opens the item's children or posts the item back, and the server raises ItemClick.

Imports System.Web

Namespace Telerik.Web.UI
    ''' <summary>
    ''' The stub never reads OffsetX or OffsetY, so child groups are not shifted from their usual
    ''' place as they are in Telerik's RadMenu.
    ''' </summary>
    Public Class RadMenuItemGroupSettings
        Public Property OffsetX As Integer
        Public Property OffsetY As Integer
    End Class

    Public Class RadMenuItemCollection
        Inherits Collections.ObjectModel.Collection(Of RadMenuItem)
    End Class

    Public Class RadMenuItem
        Inherits WebControl
        Public Property Text As String = ""
        Public Property Value As String = ""
        Public Property ImageUrl As String
        Public Property HoveredImageUrl As String
        Public Property ExpandedImageUrl As String
        Public Property FocusedCssClass As String
        Public Property PostBack As Boolean = True
        Public ReadOnly Property GroupSettings As New RadMenuItemGroupSettings()
        Public ReadOnly Property Items As New RadMenuItemCollection()
    End Class

    Public Class RadMenuEventArgs
        Inherits EventArgs
        Public ReadOnly Property Item As RadMenuItem

        Friend Sub New(ByVal item As RadMenuItem)
            Me.Item = item
        End Sub
    End Class

    Public Class RadMenu
        Inherits WebControl
        Implements IPostBackEventHandler

        Private Const Script As String =
            "function RadMenu_Clicking(link, handler) {" & vbLf &
            "  var item = { get_text: function () { return link.getAttribute('data-text'); }, get_value: function () { return link.getAttribute('data-value'); } };" & vbLf &
            "  var cancel = false, args = { get_item: function () { return item; }, set_cancel: function (value) { cancel = value; } };" & vbLf &
            "  if (handler) window[handler](link.closest('.RadMenu'), args);" & vbLf &
            "  var group = link.parentNode.querySelector('ul'), parent = link.closest('.rmGroup');" & vbLf &
            "  if (!group && parent) { parent.style.display = 'none'; RadMenu_Image(parent.parentNode.querySelector('img'), false); }" & vbLf &
            "  if (cancel) return false;" & vbLf &
            "  if (group) { group.style.display = group.style.display == 'none' ? '' : 'none'; RadMenu_Image(link.querySelector('img'), false); }" & vbLf &
            "  return true;" & vbLf &
            "}" & vbLf &
            "function RadMenu_Image(image, hovered) {" & vbLf &
            "  var group = image.parentNode.parentNode.querySelector('ul');" & vbLf &
            "  var name = hovered ? 'data-hovered' : group && group.style.display != 'none' ? 'data-expanded' : 'data-image';" & vbLf &
            "  if (image.getAttribute(name)) image.src = image.getAttribute(name);" & vbLf &
            "}" & vbLf

        Public Event ItemClick(ByVal sender As Object, ByVal e As RadMenuEventArgs)
        ''' <summary>
        ''' The stub stores Skin but never reads it, so no skin styling is applied as it is in
        ''' Telerik's RadMenu.
        ''' </summary>
        Public Property Skin As String
        Public Property OnClientItemClicking As String
        Public Property ClickToOpen As Boolean
        ''' <summary>
        ''' The stub never reads ExpandAnimation or CollapseAnimation, so groups appear and
        ''' disappear at once instead of animating as in Telerik's RadMenu.
        ''' </summary>
        Public ReadOnly Property ExpandAnimation As New AnimationSettings()
        Public ReadOnly Property CollapseAnimation As New AnimationSettings()
        Public ReadOnly Property Items As New RadMenuItemCollection()

        Public Sub New()
            MyBase.New(HtmlTextWriterTag.Div)
            CssClass = "RadMenu"
        End Sub

        Protected Overrides Sub OnPreRender(ByVal e As EventArgs)
            MyBase.OnPreRender(e)
            Page.ClientScript.RegisterClientScriptBlock(GetType(RadMenu), "RadMenu", Script, True)
        End Sub

        Protected Overrides Sub RenderContents(ByVal writer As HtmlTextWriter)
            RenderItems(writer, Items, "", "rmRootGroup")
        End Sub

        ' An item's path is its index under each parent, such as "0:1".
        Private Sub RenderItems(ByVal writer As HtmlTextWriter, ByVal items As RadMenuItemCollection, ByVal parentPath As String, ByVal cssClass As String)
            ' With ClickToOpen false, the stub renders child groups already visible, while
            ' Telerik's RadMenu keeps them hidden until the parent item is hovered.
            writer.Write("<ul class=""{0}""{1}>", cssClass, If(parentPath = "" OrElse Not ClickToOpen, "", " style=""display: none;"""))
            For index = 0 To items.Count - 1
                Dim item = items(index)
                Dim path As String = parentPath & If(parentPath = "", "", ":") & index
                Dim click As String = String.Format("RadMenu_Clicking(this, '{0}')", OnClientItemClicking)
                click = If(item.PostBack, String.Format("if ({0}) {1};", click, Page.ClientScript.GetPostBackEventReference(Me, path)), click & ";")
                writer.Write("<li")
                item.Attributes.Render(writer)
                writer.Write("><a href=""#"" data-text=""{0}"" data-value=""{1}"" onclick=""{2} return false;"">", HttpUtility.HtmlAttributeEncode(item.Text), HttpUtility.HtmlAttributeEncode(item.Value), HttpUtility.HtmlAttributeEncode(click))
                If Not String.IsNullOrEmpty(item.ImageUrl) Then
                    writer.Write("<img src=""{0}"" data-image=""{0}"" alt="""" onmouseover=""RadMenu_Image(this, true)"" onmouseout=""RadMenu_Image(this, false)""", ResolveClientUrl(item.ImageUrl))
                    If Not String.IsNullOrEmpty(item.HoveredImageUrl) Then writer.Write(" data-hovered=""{0}""", ResolveClientUrl(item.HoveredImageUrl))
                    If Not String.IsNullOrEmpty(item.ExpandedImageUrl) Then writer.Write(" data-expanded=""{0}""", ResolveClientUrl(item.ExpandedImageUrl))
                    writer.Write(" />")
                End If
                writer.WriteEncodedText(item.Text)
                writer.Write("</a>")
                If item.Items.Count > 0 Then RenderItems(writer, item.Items, path, "rmGroup")
                writer.Write("</li>")
            Next
            writer.Write("</ul>")
        End Sub

        Public Sub RaisePostBackEvent(ByVal eventArgument As String) Implements IPostBackEventHandler.RaisePostBackEvent
            Dim item As RadMenuItem = Nothing
            Dim level = Items
            For Each index In eventArgument.Split(":"c)
                item = level(CInt(index))
                level = item.Items
            Next
            RaiseEvent ItemClick(Me, New RadMenuEventArgs(item))
        End Sub
    End Class
End Namespace
