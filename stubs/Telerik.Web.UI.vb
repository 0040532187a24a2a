' Stand-in for Telerik.Web.UI (Telerik's ASP.NET AJAX controls), which no registry here serves.
' Only the members that src/ASP/healthreport.aspx.vb calls; the framework does the real work:
' postbacks from RadAjaxPanel are plain full-page postbacks.
Imports System.Collections.ObjectModel
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Telerik.Web.UI

    ''' <summary>
    ''' Renders nothing and registers no stylesheets in this stub, unlike Telerik's manager, which
    ''' writes out the stylesheets its controls need.
    ''' </summary>
    Public Class RadStyleSheetManager
        Inherits Control
    End Class

    Public Class RadScriptManager
        Inherits ScriptManager
    End Class

    Public Class RadAjaxPanel
        Inherits Panel
    End Class

    Public Class RadAjaxManager
        Inherits Control
        Implements IAttributeAccessor

        Private ReadOnly _attributes As New Dictionary(Of String, String)

        ''' <summary>
        ''' Settings added here are only stored and nothing reads them, so this stub sets up no
        ''' partial updates, unlike Telerik's manager, which refreshes just the listed controls
        ''' after an AJAX request.
        ''' </summary>
        Public ReadOnly Property AjaxSettings As New AjaxSettingsCollection

        Public Function GetAttribute(key As String) As String Implements IAttributeAccessor.GetAttribute
            Dim value As String = Nothing
            _attributes.TryGetValue(key, value)
            Return value
        End Function

        Public Sub SetAttribute(key As String, value As String) Implements IAttributeAccessor.SetAttribute
            _attributes(key) = value
        End Sub
    End Class

    Public Class AjaxSetting
        Public Property AjaxControlID As String
        Public ReadOnly Property UpdatedControls As New AjaxUpdatedControlsCollection
    End Class

    Public Class AjaxSettingsCollection
        Inherits Collection(Of AjaxSetting)
    End Class

    Public Class AjaxUpdatedControl
        Public Property ControlID As String
    End Class

    Public Class AjaxUpdatedControlsCollection
        Inherits Collection(Of AjaxUpdatedControl)
    End Class

End Namespace
