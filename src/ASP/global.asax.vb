Namespace ASP

    ''' <summary>
    ''' The application class (/global.asax), which the page reaches as its ApplicationInstance.
    ''' </summary>
    Public Class global_asax
        Inherits System.Web.HttpApplication

        Protected Sub Session_Start(ByVal sender As Object, ByVal e As EventArgs)
            ' The PassiveNode setting in web.config is True only on a passive node.
            Session("PassiveNode") = CBool(ConfigurationManager.AppSettings("PassiveNode"))
        End Sub

    End Class

End Namespace
