' Shows a pending access alert from session once, on first load with shared styling, then blanks
' it.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Telerik.Web.UI

Partial Public Class passwords_Shared_accessexistsalert
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Page.IsPostBack Then
            litHead.Text = Environment.NewLine & Passwordstate.Common.ReturnCSSStyling()

            AccessAlertLabel.Text = CStr(Session("AccessExistsAlert"))
            ' Blanked after reading so a refresh or later visit won't repeat the alert.
            Session("AccessExistsAlert") = ""
        End If
    End Sub

End Class
