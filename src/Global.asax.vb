''' <summary>The site's application: creates the database's missing tables when it starts.</summary>
Public Class Global_asax
    Inherits HttpApplication

    Sub Application_Start(sender As Object, e As EventArgs)
        Passwordstate.Database.Query(File.ReadAllText(Path.Combine(HttpRuntime.AppDomainAppPath, "App_Data", "schema.sql")))
    End Sub

    ''' <summary>
    ''' Stand-in for the larger program's sign-in, which is not rebuilt here: it signs in the user that
    ''' web.config's appSettings name (key UserID; none named, nobody is signed in) and marks a passive
    ''' node (key PassiveNode, True on a passive node).
    ''' </summary>
    Sub Session_Start(sender As Object, e As EventArgs)
        If ConfigurationManager.AppSettings("UserID") <> "" Then Session("UserID") = ConfigurationManager.AppSettings("UserID")
        Session("PassiveNode") = ConfigurationManager.AppSettings("PassiveNode") = "True"
    End Sub

End Class
