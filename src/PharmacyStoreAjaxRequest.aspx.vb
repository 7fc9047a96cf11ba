Imports System.Web.Script.Serialization

''' <summary>
''' The pharmacy store pages' look-ups, answered as JSON at PharmacyStore/PharmacyStoreAjaxRequest.aspx.
''' ReqType PS_GetAltMedicineSingleBatchDetails lists alternative items each with the batch it
''' issues from, PS_GetAltMedicineDetails the items alone; Word is the typed part of the name,
''' stcode the store and itcode the requested item, which is left out.
''' </summary>
Public Class PharmacyStore_PharmacyStoreAjaxRequest
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim gen As New GenFunction
        gen.CheckSession()
        Dim request As HttpRequest = context.Request
        Dim items As DataTable
        Select Case request("ReqType")
            Case "PS_GetAltMedicineSingleBatchDetails", "PS_GetAltMedicineDetails"
                items = New ItemWiseSearchBLL().GetAlternativeItems(Convert.ToString(request("Word")), Convert.ToString(request("stcode")),
                                                                    Convert.ToString(request("itcode")), request("ReqType") = "PS_GetAltMedicineSingleBatchDetails")
            Case Else
                context.Response.StatusCode = 400
                Return
        End Select
        Dim rows As New List(Of Dictionary(Of String, Object))
        For Each row As DataRow In items.Rows
            rows.Add(items.Columns.Cast(Of DataColumn)().ToDictionary(Function(c) c.ColumnName, Function(c) If(IsDBNull(row(c)), "", row(c))))
        Next
        context.Response.ContentType = "application/json"
        context.Response.Write(New JavaScriptSerializer().Serialize(rows))
    End Sub

End Class
