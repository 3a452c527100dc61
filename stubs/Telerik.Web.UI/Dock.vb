' Stand-in for the Telerik.Web.UI dock controls: a layout, its zones and docks that render their
' title and content in place. Docks are not moved or stored.

Namespace Telerik.Web.UI
    Public Enum RenderMode
        Native
    End Enum

    Public Enum DockMode
        Docked
    End Enum

    Public Enum DockHandle
        None
    End Enum

    Public Class RadDockLayout
        Inherits Control
        Public Property Skin As String
        Public Property RenderingMode As RenderMode
    End Class

    Public Class RadDockZone
        Inherits WebControl
        Public Property Orientation As Orientation

        Public Sub New()
            MyBase.New(HtmlTextWriterTag.Div)
        End Sub
    End Class

    Public Class RadDock
        Inherits WebControl
        Public Property ContentTemplate As ITemplate
        Public Property Title As String
        Public Property DockMode As DockMode
        Public Property DockHandle As DockHandle
        Public Property DefaultCommands As Dock.DefaultCommands
        Public Property AllowedZones As String()

        Public Sub New()
            MyBase.New(HtmlTextWriterTag.Div)
        End Sub

        ' The content is there from Init on, so that the page's fields for the controls in it are
        ' set before the page loads.
        Protected Overrides Sub OnInit(ByVal e As EventArgs)
            MyBase.OnInit(e)
            If ContentTemplate IsNot Nothing Then ContentTemplate.InstantiateIn(Me)
        End Sub

        Protected Overrides Sub RenderContents(ByVal writer As HtmlTextWriter)
            If Not String.IsNullOrEmpty(Title) Then
                writer.Write("<div class=""rdTitleBar""><span class=""rdTitle"">")
                writer.WriteEncodedText(Title)
                writer.Write("</span></div>")
            End If
            MyBase.RenderContents(writer)
        End Sub
    End Class
End Namespace

Namespace Telerik.Web.UI.Dock
    Public Enum DefaultCommands
        None
    End Enum
End Namespace
