Namespace ASP

    ' The application's class: Global.asax inherits it.
    Public Class GlobalParam
        Inherits System.Web.HttpApplication
    End Class

End Namespace
