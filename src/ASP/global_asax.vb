Namespace ASP

    ''' <summary>
    ''' Adds nothing to HttpApplication, so the site keeps its default application behaviour.
    ''' </summary>
    Public Class global_asax
        Inherits System.Web.HttpApplication
    End Class

End Namespace
