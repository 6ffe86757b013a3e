Imports System.Web.Script.Serialization
Imports Cylaza.Mediware.CAS.Domain

' Source of the search panel's TPA and insurance company autocomplete (Insurance/PayerLookup.ashx?type=TPA|INSURANCE&term=...):
' the payers whose name holds term, as [{label: name, value: code}].
Public Class PayerLookup
    Implements IHttpHandler, System.Web.SessionState.IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        If Len(context.Session("UserCode")) = 0 Then
            context.Response.StatusCode = 403
            Return
        End If
        Dim payers As DataTable = (New InsuranceBLL).GetPayers(context.Request.QueryString("type"), Convert.ToString(context.Request.QueryString("term")))
        context.Response.ContentType = "application/json"
        context.Response.Write(New JavaScriptSerializer().Serialize(payers.Rows.Cast(Of DataRow).Select(Function(r) New With {.label = r("name"), .value = r("code")})))
    End Sub

End Class
