Namespace Passwordstate

    ''' <summary>Pieces shared by the site's pages.</summary>
    Public Class Common

        ''' <summary>The common text styling of the site's pages, as a style element for the head.</summary>
        Public Shared Function ReturnCSSStyling() As String
            Return "<style type=""text/css"">" & Environment.NewLine &
                "    body { font-family: Verdana, Arial, sans-serif; font-size: 12px; color: #333333; }" & Environment.NewLine &
                "    a, a:visited { font-family: Verdana, Arial, sans-serif; color: #1f5fa8; }" & Environment.NewLine &
                "</style>" & Environment.NewLine
        End Function

    End Class

End Namespace
