Namespace Passwordstate

    Public Class Common

        ''' <summary>
        ''' Ties the session to the user that the web server signed in. With nobody signed in, the
        ''' browser goes to the login page, which sends it back to PageURL.
        ''' </summary>
        Public Shared Sub QuerySessionStatus(ByVal PageURL As String)
            ' Session("UserID") is compared with "", and VB treats Nothing as equal to "", so a
            ' new session with no UserID yet also takes this branch.
            Dim context As HttpContext = HttpContext.Current
            If context.Session("UserID") = "" Then
                ' REMOTE_USER holds the name the web server authenticated for this request, such
                ' as a Basic sign-in; it is empty when the request was not authenticated.
                Dim userID As String = context.Request.ServerVariables("REMOTE_USER")
                If userID = "" Then
                    ' Redirect with True ends the response at once, so the assignment below is
                    ' never reached with an empty name. PageURL is URL-encoded so that its own
                    ' query string survives inside ReturnUrl.
                    context.Response.Redirect("/login.aspx?ReturnUrl=" & HttpUtility.UrlEncode(PageURL), True)
                End If
                ' Once stored, later requests of this session skip the server variable, so the
                ' session keeps the first user it saw.
                context.Session("UserID") = userID
            End If
        End Sub

        ''' <summary>
        ''' The styles of the CSS classes that the admin pages' controls name.
        ''' </summary>
        Public Shared Function ReturnCSSStyling() As String
            ' Returns a whole style element, to be written into the page as is. The .rbClear
            ' background is an inline SVG data URI that draws two crossed strokes, with %3C, %3E
            ' and %23 standing for <, > and #.
            Return "<style type=""text/css"">" & Environment.NewLine &
                "body { font-family: Segoe UI, Arial, sans-serif; font-size: 13px; color: #333333; background-color: #F2F2F2; }" & Environment.NewLine &
                ".outerPageContainer { margin: 10px; } .paddingContainer { padding: 10px; background-color: #FFFFFF; }" & Environment.NewLine &
                ".title { font-size: 18px; margin-bottom: 10px; } .mainPanel, .multiPage { background-color: #FFFFFF; }" & Environment.NewLine &
                ".multiPage { border: 1px solid #CCCCCC; padding: 5px; } .rtsSelected { display: inline-block; padding: 4px 12px; background-color: #0072C6; color: #FFFFFF; }" & Environment.NewLine &
                ".stLink2 { display: inline-block; padding: 4px 12px; margin-left: 4px; background-color: #0072C6; color: #FFFFFF; text-decoration: none; }" & Environment.NewLine &
                ".stLink2:hover { background-color: #005A9E; }" & Environment.NewLine &
                ".stLink2_Disabled { display: inline-block; padding: 4px 12px; margin-left: 4px; background-color: #CCCCCC; color: #888888; text-decoration: none; cursor: default; }" & Environment.NewLine &
                ".rbClear { height: 24px; cursor: pointer; background: #EEEEEE no-repeat center url(""data:image/svg+xml,%3Csvg xmlns='http://www.w3.org/2000/svg' width='10' height='10'%3E%3Cpath d='M1 1L9 9M9 1L1 9' stroke='%23333333' stroke-width='2'/%3E%3C/svg%3E""); }" & Environment.NewLine &
                "</style>"
        End Function

    End Class

End Namespace
