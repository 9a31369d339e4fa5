' Stand-in for the larger program's sign-in, which is not rebuilt here. It checks no password: it puts the user
' and the outlet codes given in its query string (UserId, OutletCode, PHCode, HoCode) into the session, as the
' real sign-in does, and sends the browser on to the Store Issue Marking page with the rest of the query string.
Imports System.Web.SessionState

Public Class SignIn
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        If Len(context.Request.QueryString("UserId")) = 0 Then
            context.Response.Write("Sign-in stand-in: give UserId, OutletCode, PHCode and HoCode in the query string.")
            Return
        End If
        For Each sKey As String In New String() {"UserId", "OutletCode", "PHCode", "HoCode"}
            context.Session(sKey) = context.Request.QueryString(sKey)
        Next
        context.Response.Redirect("~/Indent/StoreIssueMarking.aspx" & context.Request.Url.Query, False)
    End Sub
End Class
