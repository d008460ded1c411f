Imports System.Globalization
Imports System.IO
Imports System.Web
Imports System.Web.Security
Imports System.Web.UI

Namespace Cylaza.Sysatro.CAS.Core
    Public Class GenFunction

        ''' <summary>Sends a visitor whose session holds no signed-in user to sign-in, to come back after it.</summary>
        Public Sub CheckSession()
            Dim context As HttpContext = HttpContext.Current
            If context.Session("UserCode") Is Nothing OrElse context.Session("UserCode").ToString() = "" Then
                context.Response.Redirect(FormsAuthentication.LoginUrl & "?ReturnUrl=" & HttpUtility.UrlEncode(context.Request.RawUrl), True)
            End If
        End Sub

        ''' <summary>Runs the script in the browser after the response, for full and partial postbacks;
        ''' onDocumentReady waits for the page to be ready first.</summary>
        Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal onDocumentReady As Boolean)
            If onDocumentReady Then
                script = "$(function() { " & script & " });"
            End If
            ScriptManager.RegisterStartupScript(page, page.GetType(), script, script, True)
        End Sub

        ''' <summary>Appends the time, the message, the exception and the other texts to the log file in App_Data.</summary>
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal source As String, ByVal details As String)
            Dim folder As String = AppDomain.CurrentDomain.GetData("DataDirectory")
            Dim entry As String = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & " " & message &
                If(ex Is Nothing, "", " " & ex.ToString()) & " " & source & " " & details & Environment.NewLine
            File.AppendAllText(Path.Combine(folder, "ErrorLog.txt"), entry)
        End Sub

        ''' <summary>Exact parse in the invariant culture; False where the text does not parse.</summary>
        Public Function ConvertToDate(ByVal text As String, ByRef result As DateTime, ByVal format As String) As Boolean
            Return DateTime.TryParseExact(text, format, CultureInfo.InvariantCulture, DateTimeStyles.None, result)
        End Function
    End Class
End Namespace
