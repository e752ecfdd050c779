Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports System.Web.Script.Serialization
Imports Npgsql

' Store/Damage.aspx as a browser sees it, served by tests/run: signs in through the stand-in, reads the
' rendered boxes and posts the form back as a browser does (no disabled box, only the clicked button;
' the page script adds the entry row's disabled boxes to its add postback).
Public Class DamagePage
    Private ReadOnly client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer}) With {.BaseAddress = New Uri("http://127.0.0.1:8081/")}
    Public Property Html As String
    Public Property Url As Uri

    Public Shared Function SignedIn(ByVal sOutletCode As String, Optional ByVal sPath As String = "Store/Damage.aspx") As DamagePage
        Dim page As New DamagePage
        page.Send("SignIn.ashx", New Dictionary(Of String, String) From {{"UserCode", "U01"}, {"UserName", "Test User"}, {"OutletCode", sOutletCode}, {"HoCode", "MH01"}})
        If sPath <> "Store/Damage.aspx" Then page.Send(sPath, Nothing)
        Return page
    End Function

    ' GET without fields, else POST.
    Public Sub Send(ByVal sPath As String, ByVal fields As Dictionary(Of String, String))
        Dim response As HttpResponseMessage = If(fields Is Nothing, client.GetAsync(sPath).Result, client.PostAsync(sPath, New FormUrlEncodedContent(fields)).Result)
        Url = response.RequestMessage.RequestUri
        Html = response.Content.ReadAsStringAsync().Result
    End Sub

    ' The page's inputs and text areas in page order: name, type, value, disabled.
    Public Function Boxes() As List(Of Tuple(Of String, String, String, Boolean))
        Dim lstBoxes As New List(Of Tuple(Of String, String, String, Boolean))
        For Each m As Match In Regex.Matches(Html, "<input\b[^>]*>|<textarea\b[^>]*>([^<]*)</textarea>")
            Dim sText As String = If(m.Groups(1).Success, WebUtility.HtmlDecode(m.Groups(1).Value), Attr(m.Value, "value"))
            lstBoxes.Add(Tuple.Create(Attr(m.Value, "name"), If(Attr(m.Value, "type"), "textarea"), If(sText, ""), m.Value.Contains("disabled=")))
        Next
        Return lstBoxes
    End Function

    Private Shared Function Attr(ByVal sTag As String, ByVal sName As String) As String
        Dim m As Match = Regex.Match(sTag, "\s" & sName & "=""([^""]*)""")
        Return If(m.Success, WebUtility.HtmlDecode(m.Groups(1).Value), Nothing)
    End Function

    ' The first box named sName, or whose name ends in $sName.
    Public Function Box(ByVal sName As String) As Tuple(Of String, String, String, Boolean)
        Return Boxes().First(Function(b) b.Item1 = sName OrElse (b.Item1 IsNot Nothing AndAlso b.Item1.EndsWith("$" & sName)))
    End Function

    Public Function Value(ByVal sName As String) As String
        Return Box(sName).Item3
    End Function

    ' The item list's rows as "medicine:qty".
    Public Function ListRows() As List(Of String)
        Dim lstValues = Boxes().Where(Function(b) b.Item1 IsNot Nothing AndAlso b.Item1.StartsWith("Rptr_DamageList$")).ToList()
        Return lstValues.Where(Function(b) b.Item1.EndsWith("$hdnMedName")).Select(Function(b) b.Item3 & ":" & lstValues.First(Function(q) q.Item1 = b.Item1.Replace("hdnMedName", "hdnQty")).Item3).ToList()
    End Function

    ' Whether the page's scripts show this message.
    Public Function Says(ByVal sText As String) As Boolean
        Return Html.Contains("'" & sText)
    End Function

    ' Clicks the button named sButton (or ending in $sButton), with the boxes in typed set as the user or the page script set them.
    Public Sub Click(ByVal sButton As String, Optional ByVal typed As Dictionary(Of String, String) = Nothing)
        Dim button = Box(sButton)
        Dim sRow As String = button.Item1.Substring(0, button.Item1.LastIndexOf("$") + 1)
        Dim fields As New Dictionary(Of String, String)
        For Each b In Boxes().Where(Function(x) x.Item1 IsNot Nothing AndAlso (x.Item2 = "text" OrElse x.Item2 = "hidden" OrElse x.Item2 = "textarea"))
            If Not b.Item4 OrElse (sButton.EndsWith("StoreReqImagebtnAdd") AndAlso b.Item1.StartsWith(sRow)) Then fields(b.Item1) = b.Item3
        Next
        For Each kv In If(typed, New Dictionary(Of String, String))
            fields(Box(kv.Key).Item1) = kv.Value
        Next
        If button.Item2 = "image" Then
            fields(button.Item1 & ".x") = "4"
            fields(button.Item1 & ".y") = "4"
        Else
            fields(button.Item1) = button.Item3
        End If
        Send(New Uri(Url, Attr(Regex.Match(Html, "<form\b[^>]*>").Value, "action")).PathAndQuery.TrimStart("/"c), fields)
    End Sub

    ' The entry row's lookup: ?term=text or ?item=code.
    Public Function Lookup(ByVal sQuery As String) As List(Of Dictionary(Of String, Object))
        Return New JavaScriptSerializer().Deserialize(Of List(Of Dictionary(Of String, Object)))(client.GetStringAsync("Store/DamageLookup.ashx?" & sQuery).Result)
    End Function

    ' Picks medicine sItemCode and batch sBatch as the page script fills the entry row, types sQty, and adds.
    Public Sub AddItem(ByVal sItemCode As String, ByVal sBatch As String, ByVal sQty As String)
        Dim batch = Lookup("item=" & sItemCode).First(Function(b) CStr(b("itc_batchno")) = sBatch)
        Click("StoreReqImagebtnAdd", New Dictionary(Of String, String) From {
            {"txt_MedList", CStr(TestData.Scalar("SELECT ITC_DESC FROM ITEM WHERE IT_CODE = @p0", sItemCode))}, {"hdnFooterMedCode", sItemCode},
            {"txt_batchCode", sBatch}, {"hdnFooterBatchCode", sBatch}, {"txt_expDate", CStr(batch("itd_expdate"))},
            {"span_batchQty", CStr(batch("itn_stock"))}, {"hdnFooterBatchQty", CStr(batch("itn_stock"))}, {"txt_type", CStr(batch("mrptype"))},
            {"hdnFootertypeCode", CStr(batch("itc_mrptype"))}, {"txt_rate", CStr(batch("itn_prate"))}, {"txt_qty", sQty},
            {"txt_amount", (CDec(sQty) * CDec(batch("itn_prate"))).ToString("0.000")}})
    End Sub

    ' Adds the items ({item code, batch, qty}) and saves them with description sDesc.
    Public Sub SaveEntry(ByVal sDesc As String, ParamArray items()() As String)
        For Each item In items
            AddItem(item(0), item(1), item(2))
        Next
        Click("SaveButton", New Dictionary(Of String, String) From {{"txt_desc", sDesc}})
    End Sub
End Class

' The tests' own data in database damage_test.
Public Class TestData
    Private Shared iOutlets As Integer

    Public Shared Function Scalar(ByVal sSql As String, ByVal ParamArray values() As Object) As Object
        Using con As New NpgsqlConnection("Host=127.0.0.1;Database=damage_test;Username=damage;Password=damage")
            con.Open()
            Dim cmd As New NpgsqlCommand(sSql, con)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, values(i))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ' A new outlet "Tn" with medicines Tn-1 "Tn Paracetamol" (batch B1: 100 at 2.5; B2: none left) and Tn-2 "Tn Saline" (S1: 10 at 20).
    Public Shared Function NewOutlet() As String
        Dim sOutlet As String = "T" & Threading.Interlocked.Increment(iOutlets)
        Scalar("INSERT INTO HOSPITAL VALUES ('MH01', 3) ON CONFLICT DO NOTHING")
        Scalar("INSERT INTO OUTLET VALUES (@p0, @p0 || ' Store'); INSERT INTO ITEM VALUES (@p0 || '-1', @p0 || ' Paracetamol', 'Y'), (@p0 || '-2', @p0 || ' Saline', 'N');" &
               "INSERT INTO ITEM_STOCK VALUES (@p0, @p0 || '-1', 'B1', '2027-06-30', 2.5, 100), (@p0, @p0 || '-1', 'B2', '2027-01-31', 2.5, 0), (@p0, @p0 || '-2', 'S1', '2028-01-31', 20, 10)", sOutlet)
        Return sOutlet
    End Function

    Public Shared Function Stock(ByVal sOutlet As String, ByVal sItemCode As String, ByVal sBatch As String) As Decimal
        Return CDec(Scalar("SELECT ITN_STOCK FROM ITEM_STOCK WHERE OU_CODE = @p0 AND IT_CODE = @p1 AND ITC_BATCHNO = @p2", sOutlet, sItemCode, sBatch))
    End Function
End Class
