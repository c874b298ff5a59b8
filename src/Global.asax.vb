Namespace ASP
''' <summary>
''' Declares no members or handlers, so HttpApplication's behaviour applies unchanged.
''' </summary>
Public Class _global_asax
    Inherits System.Web.HttpApplication
End Class
End Namespace
