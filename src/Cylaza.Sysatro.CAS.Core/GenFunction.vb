Namespace Cylaza.Sysatro.CAS.Core

    Public Class GenFunction

        ' Sends a request without a signed-in user to web.config's sign-in page, with the way back, and ends it.
        Public Sub CheckSession()
            Dim objContext As HttpContext = HttpContext.Current
            If objContext.Session("UserCode") & "" = "" Then
                objContext.Response.Redirect(ConfigurationManager.AppSettings("LoginUrl") & "?ReturnUrl=" & HttpUtility.UrlEncode(objContext.Request.RawUrl), True)
            End If
        End Sub

        Public Sub RunScript(ByVal objPage As Page, ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
            If addScriptTag = True Then
                Script = "$(document).ready(function() {   " & Script & "});"
            End If
            ScriptManager.RegisterClientScriptBlock(objPage, objPage.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), Script, True)
        End Sub

        ' Appends to the log file that web.config names, in App_Data.
        Public Sub AddToLogFile(ByVal strMessage As String, ByVal ex As Exception, ByVal strUserCode As String, ByVal strPage As String)
            File.AppendAllText(HttpContext.Current.Server.MapPath("~/App_Data/" & ConfigurationManager.AppSettings("LogFile")),
                DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & strMessage & Environment.NewLine & ex.ToString() & Environment.NewLine)
        End Sub

    End Class

End Namespace
