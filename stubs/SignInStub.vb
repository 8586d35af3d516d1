''' <summary>
''' Stand-in for the hospital application's sign-in, which is not part of this page: it puts the
''' StoreCounter of the query string into the session and sends the user to the page.
''' </summary>
Public Class SignInStub
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        context.Session("StoreCounter") = context.Request.QueryString("StoreCounter")
        context.Response.Redirect("~/PharmacyStore/ItemwiseReorderLevelUpdation.aspx")
    End Sub

End Class
