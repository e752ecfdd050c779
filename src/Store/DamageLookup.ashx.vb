Imports System.Web
Imports System.Web.Script.Serialization
Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain

' Store/DamageLookup.ashx: the entry row's lookups, as JSON, for the signed-in outlet:
' ?term=text the medicines in stock whose name holds the text, ?item=code that medicine's batches in stock.
Public Class Store_DamageLookup
    Implements IHttpHandler, System.Web.SessionState.IReadOnlySessionState

    ''' <summary>
    ''' CheckSession runs first and redirects when no user is signed in; ?item wins when both are
    ''' given, and a missing term reaches GetStockMedicines as Nothing, so it lists every in-stock
    ''' medicine up to 50.
    ''' </summary>
    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim objStore As New GeneralStoreBLL
        Dim dtList As DataTable
        Dim lstRows As New List(Of Dictionary(Of String, Object))
        Dim GFunc As New GenFunction
        GFunc.CheckSession()
        If context.Request("item") IsNot Nothing Then
            dtList = objStore.GetStockBatches(context.Session("OutletCode").ToString(), context.Request("item"))
        Else
            dtList = objStore.GetStockMedicines(context.Session("OutletCode").ToString(), context.Request("term"))
        End If
        For Each row As DataRow In dtList.Rows
            ' Each row becomes a dictionary keyed by column names as PostgreSQL returns them,
            ' folded to lower case (it_code, itc_batchno, mrptype), which is how the tests read
            ' the JSON.
            lstRows.Add(dtList.Columns.Cast(Of DataColumn).ToDictionary(Function(col) col.ColumnName, Function(col) row(col)))
        Next
        context.Response.ContentType = "application/json"
        context.Response.Write(New JavaScriptSerializer().Serialize(lstRows))
    End Sub

    ''' <summary>
    ''' The handler keeps no per-request fields, so one instance may serve many requests.
    ''' </summary>
    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property
End Class
