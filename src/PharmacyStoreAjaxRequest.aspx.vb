Imports System.Collections.Generic
Imports System.Web
Imports System.Web.Script.Serialization
Imports Cylaza.Mediware.CAS.Core

' The look-ups of the pharmacy store's pages (PharmacyStore/PharmacyStoreAjaxRequest.aspx):
' ReqType GetItemNameforCommonSearch and GetItemCodeforCommonSearch give the items of the store
' counter stcode whose name or code starts with Word, as {"d": ["<item code>#<label>", ...]}.
Public Class PharmacyStore_PharmacyStoreAjaxRequest
    Implements IHttpHandler

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim request As HttpRequest = context.Request
        Dim items As New List(Of String)
        Dim reqType As String = request.QueryString("ReqType")
        If reqType = "GetItemNameforCommonSearch" Or reqType = "GetItemCodeforCommonSearch" Then
            Dim objStore As New PharmacyStoreBLL
            For Each row As DataRow In objStore.GetItemsforCommonSearch(request.QueryString("Word"), request.QueryString("stcode"), reqType = "GetItemCodeforCommonSearch").Rows
                items.Add(row("IT_CODE").ToString() & "#" & row("LABEL").ToString())
            Next
        End If
        context.Response.ContentType = "application/json"
        context.Response.Write(New JavaScriptSerializer().Serialize(New Dictionary(Of String, Object) From {{"d", items}}))
    End Sub
End Class
