' Stand-in for the Telerik.Web.UI combo box (RadComboBox): one choice among its items, shown with
' their images. A choice first calls the page's client function named by
' OnClientSelectedIndexChanging, which may cancel it, then posts back when AutoPostBack is set,
' and the server raises SelectedIndexChanged.

Imports System.Collections.Specialized
Imports System.Web

Namespace Telerik.Web.UI
    Public Class RadComboBoxItem
        Inherits WebControl
        Public Property Text As String = ""
        Public Property Value As String = ""
        Public Property ImageUrl As String
    End Class

    Public Class RadComboBoxItemCollection
        Inherits Collections.ObjectModel.Collection(Of RadComboBoxItem)
    End Class

    ''' <summary>
    ''' These event args carry only Text and Value in this stub; RadComboBox's SelectedIndexChanged
    ''' args also carry OldText and OldValue.
    ''' </summary>
    Public Class RadComboBoxSelectedIndexChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Text As String
        Public ReadOnly Property Value As String

        Friend Sub New(ByVal text As String, ByVal value As String)
            Me.Text = text
            Me.Value = value
        End Sub
    End Class

    Public Class RadComboBox
        Inherits WebControl
        Implements IPostBackDataHandler

        ''' <summary>
        ''' The client handler gets the combo's div element as its sender and an args object with
        ''' only get_item and set_cancel, whereas RadComboBox passes its client-side combo object
        ''' and fuller event args.
        ''' </summary>
        Private Const Script As String =
            "function RadComboBox_Changing(choice, handler) {" & vbLf &
            "  var item = { get_text: function () { return choice.getAttribute('data-text'); }, get_value: function () { return choice.getAttribute('data-value'); } };" & vbLf &
            "  var cancel = false, args = { get_item: function () { return item; }, set_cancel: function (value) { cancel = value; } };" & vbLf &
            "  var combo = choice.closest('.RadComboBox');" & vbLf &
            "  combo.querySelector('ul').style.display = 'none';" & vbLf &
            "  if (handler) window[handler](combo, args);" & vbLf &
            "  if (cancel) return false;" & vbLf &
            "  combo.querySelector('input').value = item.get_value();" & vbLf &
            "  combo.querySelector('.rcbInput').innerHTML = choice.innerHTML;" & vbLf &
            "  return true;" & vbLf &
            "}" & vbLf

        Public Event SelectedIndexChanged(ByVal sender As Object, ByVal e As RadComboBoxSelectedIndexChangedEventArgs)
        Public Property Skin As String
        Public Property AutoPostBack As Boolean
        Public Property OnClientSelectedIndexChanging As String
        Public ReadOnly Property Items As New RadComboBoxItemCollection()

        Public Property SelectedIndex As Integer
            Get
                Return If(ViewState("SelectedIndex"), 0)
            End Get
            Set(ByVal value As Integer)
                ViewState("SelectedIndex") = value
            End Set
        End Property

        Public Sub New()
            MyBase.New(HtmlTextWriterTag.Div)
            CssClass = "RadComboBox"
        End Sub

        Protected Overrides Sub OnPreRender(ByVal e As EventArgs)
            MyBase.OnPreRender(e)
            Page.ClientScript.RegisterClientScriptBlock(GetType(RadComboBox), "RadComboBox", Script, True)
        End Sub

        Protected Overrides Sub RenderContents(ByVal writer As HtmlTextWriter)
            ' With no items, Items(SelectedIndex) throws here, while RadComboBox renders an empty
            ' box.
            writer.Write("<input type=""hidden"" name=""{0}"" value=""{1}"" />", UniqueID, HttpUtility.HtmlAttributeEncode(Items(SelectedIndex).Value))
            writer.Write("<div class=""rcbInput"" onclick=""var list = this.nextSibling; list.style.display = list.style.display == 'none' ? '' : 'none';"">")
            RenderItem(writer, Items(SelectedIndex))
            writer.Write("</div><ul class=""rcbList"" style=""display: none;"">")
            Dim change As String = String.Format("RadComboBox_Changing(this, '{0}')", OnClientSelectedIndexChanging)
            If AutoPostBack Then change = String.Format("if ({0}) {1};", change, Page.ClientScript.GetPostBackEventReference(Me, ""))
            For Each item In Items
                writer.Write("<li data-text=""{0}"" data-value=""{1}"" onclick=""{2}"">", HttpUtility.HtmlAttributeEncode(item.Text), HttpUtility.HtmlAttributeEncode(item.Value), HttpUtility.HtmlAttributeEncode(change))
                RenderItem(writer, item)
                writer.Write("</li>")
            Next
            writer.Write("</ul>")
        End Sub

        Private Sub RenderItem(ByVal writer As HtmlTextWriter, ByVal item As RadComboBoxItem)
            writer.Write(If(item.Font.Italic, "<span style=""font-style: italic;"">", "<span>"))
            If Not String.IsNullOrEmpty(item.ImageUrl) Then writer.Write("<img src=""{0}"" alt="""" /> ", ResolveClientUrl(item.ImageUrl))
            writer.WriteEncodedText(item.Text)
            writer.Write("</span>")
        End Sub

        Public Function LoadPostData(ByVal postDataKey As String, ByVal postCollection As NameValueCollection) As Boolean Implements IPostBackDataHandler.LoadPostData
            Dim index As Integer = Items.ToList().FindIndex(Function(item) item.Value = postCollection(postDataKey))
            If index < 0 OrElse index = SelectedIndex Then Return False
            SelectedIndex = index
            Return True
        End Function

        Public Sub RaisePostDataChangedEvent() Implements IPostBackDataHandler.RaisePostDataChangedEvent
            RaiseEvent SelectedIndexChanged(Me, New RadComboBoxSelectedIndexChangedEventArgs(Items(SelectedIndex).Text, Items(SelectedIndex).Value))
        End Sub
    End Class
End Namespace
