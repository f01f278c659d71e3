Public Class Global_asax
    Inherits System.Web.HttpApplication

    Sub Application_Start(ByVal sender As Object, ByVal e As EventArgs)
        ' Creates the in-memory database and serves Mono's missing EF schema resources (stubs/).
        NorthwindStore.Start()
    End Sub

End Class
