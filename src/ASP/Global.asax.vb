Namespace ASP

    ''' <summary>
    ''' The site's application class, the type of the page's ApplicationInstance.
    ''' </summary>
    Public Class global_asax
        Inherits HttpApplication
    End Class

End Namespace
