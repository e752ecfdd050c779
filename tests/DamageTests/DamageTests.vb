Imports System.Globalization

' Store/Damage.aspx served with its database, used as a browser does.
Public Class DamageTests

    ''' <summary>
    ''' Pairs alternating arguments: Typed("a","1","b","2") gives {a:1, b:2}; a repeated name keeps
    ''' its later value, and an odd count throws at the last name.
    ''' </summary>
    Private Shared Function Typed(ParamArray pairs() As String) As Dictionary(Of String, String)
        Dim dict As New Dictionary(Of String, String)
        For i As Integer = 0 To pairs.Length - 1 Step 2
            dict(pairs(i)) = pairs(i + 1)
        Next
        Return dict
    End Function

    ''' <summary>
    ''' With entry 4 already stored, the next number is MAX + 1 = 5; also checked are the outlet
    ''' name, user, today's date as dd/MM/yyyy, MH01's HOSPITALDECIMAL 3, an empty item list and the
    ''' earlier entry in the history.
    ''' </summary>
    <Fact>
    Public Sub OpensSignedInWithNextNumberOutletUserDateDecimalsAndHistory()
        Dim sOutlet = TestData.NewOutlet()
        TestData.Scalar("INSERT INTO DAMAGE (OU_CODE, DM_NO, DMC_DESCRIPTION, DMD_DATE, DMN_AMOUNT, DMC_CANCEL, US_CODE) VALUES (@p0, 4, 'Earlier entry', now(), 12, 'N', 'U01')", sOutlet)
        Dim page = DamagePage.SignedIn(sOutlet)
        Assert.Equal("5", page.Value("div_DamageId"))
        Assert.Equal(sOutlet & " Store", page.Value("div_outLetName"))
        Assert.Equal("Test User", page.Value("div_UserName"))
        Assert.Equal(Date.Today.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture), page.Value("div_systemDate"))
        Assert.Equal("3", page.Value("hfDecimalCount"))
        Assert.Empty(page.ListRows())
        Assert.Equal("", page.Value("txt_MedList"))
        Assert.Contains("Earlier entry", page.Html)
    End Sub

    ''' <summary>
    ''' A fresh client has no session cookie, so CheckSession redirects and HttpClient ends on the
    ''' sign-in handler.
    ''' </summary>
    <Fact>
    Public Sub SendsWhoIsNotSignedInToTheSignInPage()
        Dim page As New DamagePage
        page.Send("Store/Damage.aspx", Nothing)
        Assert.Equal("/SignIn.ashx", page.Url.AbsolutePath)
    End Sub

    <Fact>
    Public Sub AddsEditsDeletesAndClearsItems()
        Dim sOutlet = TestData.NewOutlet()
        Dim page = DamagePage.SignedIn(sOutlet)
        page.AddItem(sOutlet & "-1", "B1", "4")
        page.AddItem(sOutlet & "-2", "S1", "2")
        Assert.Equal({sOutlet & " Paracetamol:4", sOutlet & " Saline:2"}, page.ListRows())
        ' 4 × 2.5 + 2 × 20 = 10 + 40 = 50.
        Assert.Equal(50D, CDec(page.Value("txt_Totalamount")))

        ' ctl01 is the first repeater row; editing moves it back into the entry row, and the next
        ' add replaces it instead of appending: 6 × 2.5 = 15, so 15 + 40 = 55.
        page.Click("Rptr_DamageList$ctl01$ListingEdit")
        Assert.Equal("4", page.Value("txt_qty"))
        Assert.Equal("B1", page.Value("hdnFooterBatchCode"))
        page.Click("StoreReqImagebtnAdd", Typed("txt_qty", "6", "txt_amount", "15.000"))
        Assert.Equal({sOutlet & " Paracetamol:6", sOutlet & " Saline:2"}, page.ListRows())
        Assert.Equal(55D, CDec(page.Value("txt_Totalamount")))

        ' Deleting the second row (Saline, 40) leaves 55 − 40 = 15.
        page.Click("Rptr_DamageList$ctl02$ListingDelete")
        Assert.Equal({sOutlet & " Paracetamol:6"}, page.ListRows())
        Assert.Equal(15D, CDec(page.Value("txt_Totalamount")))

        ' Clear empties the entry row even with values typed in, so a following add fails as if no
        ' medicine were chosen.
        page.Click("StoreReqImagebtnClear", Typed("txt_MedList", sOutlet & " Saline", "hdnFooterMedCode", sOutlet & "-2", "txt_qty", "1"))
        Assert.Equal("", page.Value("txt_MedList"))
        Assert.Equal("", page.Value("hdnFooterMedCode"))
        Assert.Equal("", page.Value("txt_qty"))
        page.Click("StoreReqImagebtnAdd")
        Assert.True(page.Says("Medicine cannot be Blank"))
    End Sub

    ''' <summary>
    ''' Each refusal is reached by supplying one more field: no medicine, no batch, no quantity, 11
    ''' against batch stock 10, then 0; none adds a row.
    ''' </summary>
    <Fact>
    Public Sub RefusesAnItemWithoutMedicineBatchOrFittingQuantity()
        Dim sOutlet = TestData.NewOutlet()
        Dim page = DamagePage.SignedIn(sOutlet)
        page.Click("StoreReqImagebtnAdd")
        Assert.True(page.Says("Medicine cannot be Blank"))
        page.Click("StoreReqImagebtnAdd", Typed("txt_MedList", sOutlet & " Saline", "hdnFooterMedCode", sOutlet & "-2"))
        Assert.True(page.Says("Batch cannot be Blank"))
        Dim row = Typed("txt_MedList", sOutlet & " Saline", "hdnFooterMedCode", sOutlet & "-2", "hdnFooterBatchCode", "S1", "hdnFooterBatchQty", "10", "txt_rate", "20")
        page.Click("StoreReqImagebtnAdd", row)
        Assert.True(page.Says("Qty cannot be Blank"))
        row("txt_qty") = "11"
        page.Click("StoreReqImagebtnAdd", row)
        Assert.True(page.Says("Qty Exceeded Batch Qty"))
        row("txt_qty") = "0"
        page.Click("StoreReqImagebtnAdd", row)
        Assert.True(page.Says("Qty Less Then Zero"))
        Assert.Empty(page.ListRows())
        page.AddItem(sOutlet & "-2", "S1", "1")
        ' The same medicine and batch a second time is refused, and the first row keeps quantity
        ' 1.
        page.AddItem(sOutlet & "-2", "S1", "2")
        Assert.True(page.Says("Entry already added"))
        Assert.Equal({sOutlet & " Saline:1"}, page.ListRows())
    End Sub

    <Fact>
    Public Sub LookupOffersOnlyBatchesInStockAtTheSignedInOutlet()
        Dim sOutlet = TestData.NewOutlet()
        Dim sOther = TestData.NewOutlet()
        ' Gives the other outlet a batch X9 of this outlet's medicine code; only B1 comes back,
        ' since X9 is at another outlet and B2 has stock 0.
        TestData.Scalar("INSERT INTO ITEM_STOCK VALUES (@p0, @p1 || '-1', 'X9', '2027-06-30', 2.5, 50)", sOther, sOutlet)
        Dim page = DamagePage.SignedIn(sOutlet)
        ' Filtered to the two outlets' codes because ITEM is shared by every test's outlets.
        Assert.Equal({sOutlet & "-1"}, page.Lookup("term=paracetamol").Select(Function(m) CStr(m("it_code"))).Where(Function(c) c.StartsWith(sOutlet & "-") OrElse c.StartsWith(sOther & "-")))
        Assert.Equal({"B1"}, page.Lookup("item=" & sOutlet & "-1").Select(Function(b) CStr(b("itc_batchno"))))
    End Sub

    <Fact>
    Public Sub SavesTheEntryAndWritesItsItemsOffStock()
        Dim sOutlet = TestData.NewOutlet()
        Dim page = DamagePage.SignedIn(sOutlet)
        page.SaveEntry("Rats", {sOutlet & "-1", "B1", "4"}, {sOutlet & "-2", "S1", "2"})
        Assert.True(page.Says("Data Saved"))
        ' Entry 1 is stored, so 2 is shown next and the form is reset.
        Assert.Equal("2", page.Value("div_DamageId"))
        Assert.Empty(page.ListRows())
        Assert.Equal("", page.Value("txt_desc"))
        Assert.Contains("Rats", page.Html)
        Assert.Equal(50D, CDec(TestData.Scalar("SELECT DMN_AMOUNT FROM DAMAGE WHERE OU_CODE = @p0 AND DM_NO = 1 AND DMC_DESCRIPTION = 'Rats' AND DMC_CANCEL = 'N'", sOutlet)))
        Assert.Equal(2L, TestData.Scalar("SELECT COUNT(*) FROM DAMAGE_DETAIL D JOIN DAMAGE M ON M.DMC_SLNO = D.DMC_SLNO WHERE M.OU_CODE = @p0", sOutlet))
        ' 100 − 4 = 96 and 10 − 2 = 8: MoveStock with sign −1 takes each item's quantity off its
        ' batch.
        Assert.Equal(96D, TestData.Stock(sOutlet, sOutlet & "-1", "B1"))
        Assert.Equal(8D, TestData.Stock(sOutlet, sOutlet & "-2", "S1"))
    End Sub

    <Fact>
    Public Sub RefusesToSaveWithoutDescriptionOrItems()
        Dim sOutlet = TestData.NewOutlet()
        Dim page = DamagePage.SignedIn(sOutlet)
        page.AddItem(sOutlet & "-1", "B1", "4")
        page.Click("SaveButton")
        Assert.True(page.Says("Description Is Empty"))
        page.Click("Rptr_DamageList$ctl01$ListingDelete")
        page.Click("SaveButton", Typed("txt_desc", "Rats"))
        Assert.True(page.Says("No Items Enlisted"))
        ' Neither refusal stores a DAMAGE row.
        Assert.Equal(0L, TestData.Scalar("SELECT COUNT(*) FROM DAMAGE WHERE OU_CODE = @p0", sOutlet))
    End Sub

    <Fact>
    Public Sub ShowsAnEarlierEntrysItems()
        Dim sOutlet = TestData.NewOutlet()
        Dim page = DamagePage.SignedIn(sOutlet)
        page.SaveEntry("Flood", {sOutlet & "-2", "S1", "3"})
        ' History is newest first, so ctl01 is the one entry; its item shows expiry 31/01/2028 and
        ' type NO for the N-type saline, total 3 × 20 = 60.
        page.Click("RptrDamageHistory$ctl01$ListingEdit")
        Assert.Equal("Flood", page.Value("txt_desc"))
        Assert.Equal(60D, CDec(page.Value("txt_Totalamount")))
        Assert.Matches(sOutlet & " Saline\s*</td>\s*<td[^>]*>\s*S1\s*</td>\s*<td[^>]*>\s*31/01/2028\s*</td>\s*<td[^>]*>\s*3\s*</td>\s*<td[^>]*>\s*NO", page.Html)
        Assert.Contains("$('#div_DamageItemHistDetails').show()", page.Html)
    End Sub

    <Fact>
    Public Sub CancelsAnEntryAndPutsItsStockBack()
        Dim sOutlet = TestData.NewOutlet()
        Dim page = DamagePage.SignedIn(sOutlet)
        page.SaveEntry("Older", {sOutlet & "-1", "B1", "4"})
        page.SaveEntry("Newer", {sOutlet & "-2", "S1", "1"})
        ' Newest first, ctl02 is the older entry (B1, 4); cancelling returns 96 + 4 = 100 and
        ' drops it from the history, which lists only DMC_CANCEL = 'N'.
        page.Click("RptrDamageHistory$ctl02$ListingDelete")
        Assert.True(page.Says("Entry Canceled"))
        Assert.DoesNotContain("Older", page.Html)
        Assert.Contains("Newer", page.Html)
        Assert.Equal(100D, TestData.Stock(sOutlet, sOutlet & "-1", "B1"))
        Assert.Equal("Y", TestData.Scalar("SELECT DMC_CANCEL FROM DAMAGE WHERE OU_CODE = @p0 AND DM_NO = 1", sOutlet))
    End Sub

    <Fact>
    Public Sub NumbersTheEntriesOfEachOutletApart()
        Dim sOutlet = TestData.NewOutlet()
        Dim sOther = TestData.NewOutlet()
        ' GetDamageSlno takes MAX(DM_NO) within one OU_CODE, so this outlet goes on to 2 while the
        ' other, with no entries, starts at 1.
        DamagePage.SignedIn(sOutlet).SaveEntry("Rats", {sOutlet & "-1", "B1", "1"})
        Assert.Equal("2", DamagePage.SignedIn(sOutlet).Value("div_DamageId"))
        Assert.Equal("1", DamagePage.SignedIn(sOther).Value("div_DamageId"))
    End Sub

    <Fact>
    Public Sub StoresNothingWhenASaveFails()
        Dim sOutlet = TestData.NewOutlet()
        Dim page = DamagePage.SignedIn(sOutlet)
        page.AddItem(sOutlet & "-1", "B1", "4")
        page.AddItem(sOutlet & "-2", "S1", "2")
        ' Removing the listed Saline makes the save fail part-way; tran.Commit is never reached,
        ' so disposing the transaction rolls everything back: no DAMAGE row, and B1 stays 100.
        TestData.Scalar("DELETE FROM ITEM_STOCK WHERE IT_CODE = @p0; DELETE FROM ITEM WHERE IT_CODE = @p0", sOutlet & "-2")
        page.Click("SaveButton", Typed("txt_desc", "Rats"))
        Assert.True(page.Says("Error While Save"))
        Assert.Equal(0L, TestData.Scalar("SELECT COUNT(*) FROM DAMAGE WHERE OU_CODE = @p0", sOutlet))
        Assert.Equal(100D, TestData.Stock(sOutlet, sOutlet & "-1", "B1"))
    End Sub

    <Fact>
    Public Sub SavesAnApprovedDamageRequestOnce()
        Dim sOutlet = TestData.NewOutlet()
        ' Status A, amount 30 = 4 × 2.5 + 1 × 20.
        Dim iSlno = CInt(TestData.Scalar("INSERT INTO DAMAGE_REQUEST (OU_CODE, DRC_DESCRIPTION, DRN_AMOUNT, DRC_STATUS) VALUES (@p0, 'Broken', 30, 'A') RETURNING DRC_SLNO", sOutlet))
        TestData.Scalar("INSERT INTO DAMAGE_REQUEST_DETAIL VALUES (@p1, 1, @p0 || '-1', 'B1', 4, 10), (@p1, 2, @p0 || '-2', 'S1', 1, 20)", sOutlet, iSlno)
        ' The approval screen's link; the page loads the request's items and disables the
        ' description box.
        Dim sLink = "Store/Damage.aspx?slno=" & iSlno & "&Status=A&PageFrom=DamageApproval"
        Dim page = DamagePage.SignedIn(sOutlet, sLink)
        Assert.Equal({sOutlet & " Paracetamol:4", sOutlet & " Saline:1"}, page.ListRows())
        Assert.Equal("Broken", page.Value("txt_desc"))
        Assert.True(page.Box("txt_desc").Item4)
        Assert.Equal(30D, CDec(page.Value("txt_Totalamount")))

        ' The disabled description is not posted, yet the entry is stored as 'Broken', taken from
        ' the request.
        page.Click("SaveButton")
        Assert.True(page.Says("Data Saved"))
        Assert.Equal(2L, TestData.Scalar("SELECT COUNT(*) FROM DAMAGE_DETAIL D JOIN DAMAGE M ON M.DMC_SLNO = D.DMC_SLNO WHERE M.DRC_SLNO = @p0 AND M.DMC_DESCRIPTION = 'Broken'", iSlno))
        Assert.Equal(96D, TestData.Stock(sOutlet, sOutlet & "-1", "B1"))
        ' The save set DRC_STATUS to 'D', so reopening the same link with Status=A shows no items
        ' and no description.
        page.Send(sLink, Nothing)
        Assert.Empty(page.ListRows())
        Assert.Equal("", page.Value("txt_desc"))
    End Sub
End Class
