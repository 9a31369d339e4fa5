Imports System.IO
Imports System.Web.UI

Namespace Cylaza.Mediware.CAS.Domain
    Public Class GenFunction
        ' Sends a request without a signed-in user to the sign-in page and ends it there.
        Public Sub CheckSession()
            Dim context As HttpContext = HttpContext.Current
            If Len(context.Session("UserId")) = 0 Then
                context.Response.Redirect(ConfigurationManager.AppSettings("LoginPage"), True)
            End If
        End Sub

        ' Runs the script once the page, or its UpdatePanel postback, has loaded; each call is kept, in call order.
        Public Sub RunScript(ByVal oPage As Page, ByVal sScript As String, ByVal bAddScriptTags As Boolean)
            ScriptManager.RegisterStartupScript(oPage, oPage.GetType, Guid.NewGuid.ToString, sScript, bAddScriptTags)
        End Sub

        ' Appends a dated line with the message and the exception to the log file that Web.config names.
        Public Sub AddToLogFile(ByVal sMessage As String, ByVal ex As Exception, ByVal sFormName As String, ByVal sUserId As String)
            Dim sPath As String = HttpContext.Current.Server.MapPath(ConfigurationManager.AppSettings("LogFile"))
            File.AppendAllText(sPath, Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & sFormName & " " & sUserId & " " & sMessage &
                " " & ex.GetType.FullName & ": " & ex.Message.Replace(vbLf, " ") & vbLf)
        End Sub
    End Class
End Namespace
