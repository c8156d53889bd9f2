Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Web
Imports System.Web.SessionState
Imports Xunit

Public Class PageTests

    Private Const SessionKey As String = "AccessExistsAlert"

    Shared Sub New()
        AppDomain.CurrentDomain.SetData(".appVPath", "/")
        AppDomain.CurrentDomain.SetData(".appPath", AppDomain.CurrentDomain.BaseDirectory)
    End Sub

    ''' <summary>Runs the page as the host does, on a request with the given query and session.</summary>
    Private Shared Function Run(query As String, session As SessionStateItemCollection) As String
        Dim output As New StringWriter()
        Dim context As New HttpContext(New HttpRequest("accessexistsalert.aspx", "http://localhost/passwords/shared/accessexistsalert.aspx", query), New HttpResponse(output))
        SessionStateUtility.AddHttpSessionStateToContext(context, New HttpSessionStateContainer("s", session, New HttpStaticObjectsCollection(), 20, True, HttpCookieMode.UseCookies, SessionStateMode.InProc, False))
        HttpContext.Current = context
        Dim page As New ASP.passwords_shared_accessexistsalert_aspx()
        page.ProcessRequest(context)
        Return output.ToString()
    End Function

    Private Shared Function NewSession(alert As String) As SessionStateItemCollection
        Dim session As New SessionStateItemCollection()
        session(SessionKey) = alert
        Return session
    End Function

    Private Shared Function HiddenField(html As String, name As String) As String
        Return Regex.Match(html, "name=""" & name & """ id=""" & name & """ value=""([^""]*)""").Groups(1).Value
    End Function

    <Fact>
    Public Sub OpenRendersTheWholeDialogWithTheCommonStylingInItsHead()
        Dim html = Run("", NewSession(""))
        Dim head = html.Substring(0, html.IndexOf("</head>"))
        Assert.Contains("<link href=""App_Themes/stylesheet-8000.css"" rel=""stylesheet"" type=""text/css"" />", head)
        Assert.Contains("<script type=""text/javascript"" src=""/App_JScript/jquery-1.9.1.min.js""></script>", head)
        Assert.Contains("<script type=""text/javascript"" src=""/App_JScript/cs_library-8397.min.js""></script>", head)
        Assert.Contains(Passwordstate.Common.ReturnCSSStyling(), head)
        Assert.Contains("function ResizeWindow()", head)
        Assert.Contains("function Close_Window()", head)
        Assert.Matches("<div id=""MainPanel"" class=""mainPanel""[^>]*>\s*<div id=""innerPageContainer""", html)
        Assert.Contains("<img id=""Image2"" src=""images/black-view-members-16.png"" align=""baseline"" />&nbsp;&nbsp;Access Exists Alert</div>", html)
        Assert.Contains("<a id=""CloseButton"" class=""stLink2"" onclick=""Close_Window();"" href=""javascript:__doPostBack(", html)
    End Sub

    <Fact>
    Public Sub FirstLoadShowsTheAlertOnceAndClearsIt()
        Dim session = NewSession("Jane already has access")
        Assert.Contains("<span id=""AccessAlertLabel"">Jane already has access</span>", Run("", session))
        Assert.Equal("", session(SessionKey))
        Assert.Contains("<span id=""AccessAlertLabel""></span>", Run("", session))
    End Sub

    <Fact>
    Public Sub CloseLinkPostBackKeepsTheMessageInViewStateAndLeavesTheSession()
        Dim html = Run("", NewSession("Jane already has access"))
        Dim session = NewSession("a later alert")
        Dim postBack = Run("__EVENTTARGET=CloseButton&__EVENTARGUMENT=&__VIEWSTATE=" & HttpUtility.UrlEncode(HiddenField(html, "__VIEWSTATE")) &
                           "&__EVENTVALIDATION=" & HttpUtility.UrlEncode(HiddenField(html, "__EVENTVALIDATION")), session)
        Assert.Contains("<span id=""AccessAlertLabel"">Jane already has access</span>", postBack)
        Assert.Equal("a later alert", session(SessionKey))
    End Sub

    <Fact>
    Public Sub MarkupAndTamperedViewStateAreRefused()
        Dim markup = Assert.ThrowsAny(Of HttpException)(Function() Run("name=%3Cb%3Ex%3C/b%3E", NewSession("")))
        Assert.IsType(Of HttpRequestValidationException)(markup.GetBaseException())
        Dim viewState = HiddenField(Run("", NewSession("Jane already has access")), "__VIEWSTATE")
        Dim tampered = If(viewState.StartsWith("A"), "B", "A") & viewState.Substring(1)
        Assert.ThrowsAny(Of HttpException)(Function() Run("__VIEWSTATE=" & HttpUtility.UrlEncode(tampered), NewSession("")))
    End Sub

End Class
