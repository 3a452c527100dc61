' Stand-in for the Telerik.Web.UI ajax and script controls that the page builds. Ajax is not
' rebuilt: postbacks are full page postbacks, and these controls only hold what the page sets.

Namespace Telerik.Web
    Public NotInheritable Class SkinRegistrar
        Public Shared Function GetWebResourceUrl(ByVal page As Page, ByVal type As Type, ByVal name As String) As String
            Return page.ClientScript.GetWebResourceUrl(type, name)
        End Function
    End Class
End Namespace

Namespace Telerik.Web.UI
    Public Class RadCodeBlock
        Inherits Control
    End Class

    Public Class RadScriptManager
        Inherits Control
        Public Property AsyncPostBackTimeout As Integer
    End Class

    Public Class AjaxUpdatedControl
        Public Property ControlID As String
    End Class

    Public Class AjaxUpdatedControlsCollection
        Inherits Collections.ObjectModel.Collection(Of AjaxUpdatedControl)
    End Class

    Public Class AjaxSetting
        Public Property AjaxControlID As String
        Public ReadOnly Property UpdatedControls As New AjaxUpdatedControlsCollection()
    End Class

    Public Class AjaxSettingsCollection
        Inherits Collections.ObjectModel.Collection(Of AjaxSetting)
    End Class

    Public Class RadAjaxManager
        Inherits WebControl
        Public ReadOnly Property AjaxSettings As New AjaxSettingsCollection()

        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
        End Sub
    End Class

    ''' <summary>A plain div: its postbacks are full page postbacks.</summary>
    Public Class RadAjaxPanel
        Inherits Panel
    End Class
End Namespace
