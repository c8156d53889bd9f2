' Stand-in for the commercial Telerik.Web.UI control library, which no registry serves: only the
' four controls that the page declares, with only the members that it calls.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Telerik.Web.UI

    ''' <summary>A container that renders its children as they are.</summary>
    Public Class RadCodeBlock
        Inherits Control
    End Class

    ''' <summary>The framework's script manager, which serves the AJAX client scripts.</summary>
    Public Class RadScriptManager
        Inherits ScriptManager
    End Class

    ''' <summary>Takes the skin and the attributes that the page sets on it; renders nothing.</summary>
    Public Class RadAjaxManager
        Inherits Control
        Implements IAttributeAccessor

        Private ReadOnly attributes As New Dictionary(Of String, String)

        Public Function GetAttribute(key As String) As String Implements IAttributeAccessor.GetAttribute
            Dim value As String = Nothing
            attributes.TryGetValue(key, value)
            Return value
        End Function

        Public Sub SetAttribute(key As String, value As String) Implements IAttributeAccessor.SetAttribute
            attributes(key) = value
        End Sub
    End Class

    ''' <summary>A panel: a div with its CssClass, Width, Height and children.</summary>
    Public Class RadAjaxPanel
        Inherits Panel
    End Class

End Namespace
