Imports System.Configuration
Imports System.Globalization
Imports System.IO
Imports System.Web
Imports System.Web.UI

Namespace Cylaza.Mediware.CAS.Core
    Public Class GenFunction

        ' Sends a request whose session has no signed-in user to the sign-in page (setting SignInPage).
        Public Sub CheckSession()
            Dim objContext As HttpContext = HttpContext.Current
            If objContext.Session Is Nothing OrElse objContext.Session("UserCode") Is Nothing Then
                objContext.Response.Redirect(VirtualPathUtility.ToAbsolute(ConfigurationManager.AppSettings("SignInPage")))
            End If
        End Sub

        ' Runs the script in the browser once the page, or the panel of a partial postback, is loaded;
        ' with bBeforeLoad it runs before the page's controls are loaded. Each distinct script runs once a request.
        Public Sub RunScript(ByVal objPage As Page, ByVal sScript As String, ByVal bBeforeLoad As Boolean)
            If bBeforeLoad Then
                ScriptManager.RegisterClientScriptBlock(objPage, objPage.GetType(), sScript, sScript, True)
            Else
                ScriptManager.RegisterStartupScript(objPage, objPage.GetType(), sScript, sScript, True)
            End If
        End Sub

        Public Function GetDateString(ByVal dtDate As Date, ByVal sFormat As String) As String
            Return dtDate.ToString(sFormat, CultureInfo.InvariantCulture)
        End Function

        ' Appends a line to the application's log file (setting LogFile).
        Public Sub AddToLogFile(ByVal sMessage As String, ByVal objException As Exception, ByVal sUserCode As String, ByVal sFormName As String)
            Dim sPath As String = System.Web.Hosting.HostingEnvironment.MapPath(ConfigurationManager.AppSettings("LogFile"))
            Directory.CreateDirectory(Path.GetDirectoryName(sPath))
            File.AppendAllText(sPath, String.Join(" | ", Date.Now.ToString("yyyy-MM-dd HH:mm:ss"), sUserCode, sFormName, sMessage, objException.ToString()) & Environment.NewLine)
        End Sub
    End Class
End Namespace
