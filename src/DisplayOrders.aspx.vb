''' <summary>
''' Empty code-behind page class whose behavior comes entirely from System.Web.UI.Page.
''' </summary>
Public Class DisplayOrders
    Inherits System.Web.UI.Page

End Class
