' Stand-in for the hospital system's sign-in (outside this project): serves ~/Login.aspx, takes a user
' code from the sample USERS table, sets the session as the sign-in does and returns to ReturnUrl. No password.
Imports System.Configuration
Imports System.Data
Imports System.Data.Common
Imports System.Globalization
Imports System.Web
Imports System.Web.SessionState

Public Class LoginStub
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim returnUrl As String = If(context.Request("ReturnUrl"), "")
        Dim message As String = ""
        If context.Request.HttpMethod = "POST" Then
            Dim user As DataRow = FindUser(context.Request.Form("UserCode"))
            If user IsNot Nothing Then
                context.Session("HoCode") = user("HO_CODE").ToString()
                context.Session("UserCode") = user("USER_CODE").ToString()
                context.Session("UserName") = user("USER_NAME").ToString()
                context.Session("HospitalTime") = DateTime.Now.ToString("dd/MM/yyyy hh:mm tt", CultureInfo.InvariantCulture)
                context.Response.Redirect(If(returnUrl.StartsWith("/"), returnUrl, "~/"), False)
                Return
            End If
            message = "<p>Unknown user code.</p>"
        End If
        context.Response.ContentType = "text/html"
        context.Response.Write("<!DOCTYPE html><html><head><title>Sign in</title></head><body><h3>Sign in</h3>" & message &
            "<form method=""post"" action=""?ReturnUrl=" & HttpUtility.HtmlAttributeEncode(HttpUtility.UrlEncode(returnUrl)) & """>" &
            "User code <input name=""UserCode"" autofocus /> <input type=""submit"" value=""Sign in"" /></form></body></html>")
    End Sub

    Private Shared Function FindUser(ByVal userCode As String) As DataRow
        Dim setting As ConnectionStringSettings = ConfigurationManager.ConnectionStrings("HIS")
        Using connection As DbConnection = DbProviderFactories.GetFactory(setting.ProviderName).CreateConnection()
            connection.ConnectionString = setting.ConnectionString
            connection.Open()
            Dim command As DbCommand = connection.CreateCommand()
            command.CommandText = "SELECT HO_CODE, USER_CODE, USER_NAME FROM USERS WHERE USER_CODE = @code"
            Dim parameter As DbParameter = command.CreateParameter()
            parameter.ParameterName = "@code"
            parameter.Value = If(userCode, "")
            command.Parameters.Add(parameter)
            Dim table As New DataTable
            table.Load(command.ExecuteReader())
            Return If(table.Rows.Count > 0, table.Rows(0), Nothing)
        End Using
    End Function
End Class
