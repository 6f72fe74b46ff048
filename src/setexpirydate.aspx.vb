Partial Public Class admin_privilegedaccounts_setexpirydate
    Inherits System.Web.UI.Page

End Class
