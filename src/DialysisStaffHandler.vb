Imports System.Web
Imports System.Web.Script.Serialization
Imports System.Web.SessionState
Imports Cylaza.Sysatro.CAS.Core
Imports Cylaza.Sysatro.CAS.Domain

''' <summary>The dialysis staff whose name holds the typed text (term), as JSON for the page's staff field; signed-in users only.</summary>
Public Class DialysisStaffHandler
    Implements IHttpHandler, IReadOnlySessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Call New GenFunction().CheckSession()
        Dim staff As DataTable = New DialysisBLL().GetDialysisStaff("", If(context.Request("term"), ""))
        context.Response.ContentType = "application/json"
        context.Response.Write(New JavaScriptSerializer().Serialize(staff.Rows.Cast(Of DataRow).Select(Function(row) New With {.label = row("STC_DESC"), .code = row("ST_CODE")})))
    End Sub
End Class
