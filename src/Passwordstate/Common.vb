Namespace Passwordstate

    Public Class Common

        ''' <summary>Ends the request with a redirect to the sign-in page when nobody is signed in.</summary>
        Public Shared Sub QuerySessionStatus(path As String)
            Dim context As HttpContext = HttpContext.Current
            ' Session("UserID") is an Object, so comparing it with "" treats a missing key
            ' (Nothing) as empty too, and both cases redirect.
            If context.Session("UserID") = "" Then
                ' With True the response ends here, so the caller's code after this call does not
                ' run; URL-encoding keeps the path's own ? and & inside ReturnUrl.
                context.Response.Redirect("/logon.aspx?ReturnUrl=" & HttpUtility.UrlEncode(path), True)
            End If
        End Sub

        ''' <summary>The theme's style element, its colours computed from appSettings' BaseColour.</summary>
        Public Shared Function ReturnCSSStyling() As String
            Dim base As Color = ColorTranslator.FromHtml(ConfigurationManager.AppSettings("BaseColour"))
            Dim colour As String = ColorTranslator.ToHtml(base)
            ' Each channel is scaled to three quarters, rounded down: #336699 gives 153\4=38,
            ' 306\4=76, 459\4=114, so #264C72; the result is opaque whatever the base's alpha.
            Dim hover As String = ColorTranslator.ToHtml(Color.FromArgb(base.R * 3 \ 4, base.G * 3 \ 4, base.B * 3 \ 4))
            Return "<style type=""text/css"">" & Environment.NewLine &
                "    .BaseColor { background-color: " & colour & "; color: #FFFFFF; }" & Environment.NewLine &
                "    .title, a.stLink, a.GridHyperlink { color: " & colour & "; }" & Environment.NewLine &
                "    a.stLink:hover, a.GridHyperlink:hover { color: " & hover & "; }" & Environment.NewLine &
                "    .line { border-bottom: 2px solid " & colour & "; }" & Environment.NewLine &
                "</style>"
        End Function

    End Class

End Namespace
