Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Partial Class Store_Damage
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Records damaged stock for the outlet held in Session("OutletCode"). On a first load the page
    ''' fills header fields and empty grids, or, when opened from damage approval with status "A",
    ''' fills the description, total and lines from the approved request. Between postbacks the item
    ''' lines exist only in the hidden inputs rendered by Rptr_DamageList. Each item command
    ''' rebuilds a DataTable from those inputs, applies the footer's add, edit, delete or clear
    ''' action, rebinds the repeater and recomputes the total from the rows not marked "C". Saving
    ''' checks the description and row count, then sends one DamageDto with its item lines to
    ''' DamageBLL and resets the page. The history repeater can open a past entry for viewing or
    ''' cancel it.
    ''' </summary>
    Private Sub ShowMessage(ByVal sMessage As String, Optional ByVal bAutoHide As Boolean = True)
        Dim strShowMessage As String
        ' An empty message clears and hides the banner, so ShowMessage("") resets it.
        If sMessage = "" Then
            strShowMessage = "$('#divMessage').html('').hide();"
        Else
            strShowMessage = "$('#divMessage').html('" & sMessage & "');$('#divMessage').show();"
            ' With bAutoHide set, the banner fades 4000 ms after it appears; passing False leaves
            ' it showing until the next message replaces it.
            If bAutoHide = True Then strShowMessage &= "$('#divMessage').delay(4000).fadeOut('slow');"
        End If
        ' RegisterClientScriptBlock drops a second block with the same type and key, so the key
        ' joins the current second with a Rnd value to let several messages in one request each
        ' get their own block.
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType, DateTime.Now.ToString("yyyyMMddHHmmss") + (CStr(Rnd(500))), strShowMessage, True)
    End Sub

    ''' <summary>
    ''' Queues two client functions from the page markup to run after the response loads. They are
    ''' called after the first normal load and after every save click, whether or not the save
    ''' passes validation.
    ''' </summary>
    Public Sub ClientSideJavaScriptExecute()
        Dim objGen As New GenFunction
        objGen.RunScript(Me, "BatchCodeReset();", False)
        objGen.RunScript(Me, "keyCodeEnterFocusNext();", False)
    End Sub

    ''' <summary>
    ''' Fills the header fields from the session and the business layer. It runs on first load and
    ''' again after a successful save, so each new entry gets a fresh number.
    ''' </summary>
    Public Sub LoadPageInitData()
        Dim objDamage As New DamageBLL
        Dim objStore As New GeneralStoreBLL
        Dim dtOutlets As New DataTable
        Dim sSlNo As String
        ' The serial number goes into both the shown field and hdn_damageCode, and SaveData later
        ' reads hdn_damageCode as DM_NO.
        sSlNo = objDamage.GetDamageSlno(Session("OutletCode").ToString())
        div_DamageId.Value = sSlNo
        hdn_damageCode.Value = sSlNo
        div_UserName.Value = DirectCast(Session("UserName"), String)
        ' The date shows as dd/MM/yyyy, for example 05/03/2024, but SaveData stamps DMD_DATE with
        ' Date.Now at save time instead of reading this field.
        div_systemDate.Value = New GenFunction().GetDateString(Date.Now.Date, "dd/MM/yyyy")
        hdn_outLetCode.Value = Session("OutletCode").ToString()
        dtOutlets = objStore.GetOutlets(Session("OutletCode").ToString())
        ' The outlet name comes from the first row returned, so an empty result throws at Rows(0).
        div_outLetName.Value = dtOutlets.Rows(0)("OUC_DESC").ToString
        hdn_UserCode.Value = Session("UserCode").ToString()
    End Sub

    ''' <summary>
    ''' Binds empty tables so that both entry grids render only their header and footer. The footer
    ''' must exist because every ItemCommand reads its inputs from the repeater's last control.
    ''' </summary>
    Public Sub InitializeRepeater()

        Dim dtValue As New DataTable
        Dim dtEntryValue As New DataTable
        Dim objDamage As New DamageBLL
        Dim objCriteria As New DamageDto
        dtValue.Columns.Add("slno")
        dtValue.Columns.Add("ItemSlno")
        dtValue.Columns.Add("DbSerialNo")
        dtValue.Columns.Add("ItemCancel")
        dtValue.Columns.Add("ItemOrder")
        dtValue.Columns.Add("MedCode")
        dtValue.Columns.Add("MedName")
        dtValue.Columns.Add("BatchCode")
        dtValue.Columns.Add("ExpDate")
        dtValue.Columns.Add("BatchQty")
        dtValue.Columns.Add("Qty")
        dtValue.Columns.Add("Type")
        dtValue.Columns.Add("Rate")
        dtValue.Columns.Add("Amount")
        Rptr_DamageList.DataSource = dtValue
        Rptr_DamageList.DataBind()
        ' DMC_SLNO is left unset, so the history query is filtered by outlet code only.
        objCriteria.OU_CODE = Session("OutletCode").ToString().Trim()
        RptrDamageHistory.DataSource = objDamage.GetDamageHistoryList(objCriteria)
        RptrDamageHistory.DataBind()
        ' This table stays empty until a history entry is opened with EditRow, which binds real
        ' lines into Rptr_DamageItemView.
        dtEntryValue.Columns.Add("RowSlno")
        dtEntryValue.Columns.Add("itc_desc")
        dtEntryValue.Columns.Add("ITC_BATCHNO")
        dtEntryValue.Columns.Add("ITD_EXPDATE")
        dtEntryValue.Columns.Add("DAN_QTY")
        dtEntryValue.Columns.Add("ITC_MRPTYPE")
        dtEntryValue.Columns.Add("ITN_PRATE")
        dtEntryValue.Columns.Add("DAN_AMOUNT")
        Rptr_DamageItemView.DataSource = dtEntryValue
        Rptr_DamageItemView.DataBind()
    End Sub

    ''' <summary>
    ''' The description is checked first, after trimming, and then the row count. Each failure shows
    ''' one auto-hiding message and returns False. Rows hidden because they are marked "C" still
    ''' count toward Items.Count.
    ''' </summary>
    Public Function validatePage() As Boolean
        If txt_desc.Value.Trim().Length = 0 Then
            ShowMessage("Description Is Empty")
            Return False
        ElseIf Rptr_DamageList.Items.Count <= 0 Then
            ShowMessage("No Items Enlisted")
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Builds the save request from the form and the rendered rows and returns the business layer's
    ''' result. Any exception is logged and turned into False, and the caller then shows "Error
    ''' While Save".
    ''' </summary>
    Public Function SaveData() As Boolean
        Dim objCriteria As New DamageDto
        Dim objBLL As New DamageBLL
        Try
            ' Single quotes are removed rather than escaped, so "Rat's bite" is stored as "Rats
            ' bite".
            objCriteria.DMC_DESCRIPTION = txt_desc.Value.Replace("'", "")
            objCriteria.OU_CODE = Session("OutletCode").ToString().Trim()
            objCriteria.DM_NO = hdn_damageCode.Value
            objCriteria.DMD_DATE = Date.Now
            ' CDbl of a blank or non-numeric total throws, which lands in the Catch and returns
            ' False.
            objCriteria.DMN_AMOUNT = CDbl(txt_Totalamount.Value.Trim())
            objCriteria.DMC_CANCEL = "N"
            objCriteria.US_CODE = Session("UserCode").ToString()
            objCriteria.MH_CODE = CStr(Session("HoCode"))
            Dim i As Integer
            For i = 0 To Rptr_DamageList.Items.Count - 1
                ' Rows marked "C" are skipped. Every other row becomes one DamageItemDto, with
                ' quantity and amount taken as trimmed strings from the hidden inputs.
                If CType(Rptr_DamageList.Items(i).FindControl("hdnItemCancel"), HtmlInputHidden).Value <> "C" Then
                    Dim Item As New DamageItemDto
                    Item.IT_CODE = CType(Rptr_DamageList.Items(i).FindControl("hdnMedCode"), HtmlInputHidden).Value.Trim()
                    Item.ITC_BATCHNO = CType(Rptr_DamageList.Items(i).FindControl("hdnBatchCode"), HtmlInputHidden).Value.Trim()
                    Item.DAN_QTY = CType(Rptr_DamageList.Items(i).FindControl("hdnQty"), HtmlInputHidden).Value.Trim()
                    Item.DAN_AMOUNT = CType(Rptr_DamageList.Items(i).FindControl("hdnAmount"), HtmlInputHidden).Value.Trim()
                    objCriteria.DamageItem.Add(Item)
                End If
            Next
            ' Trim of a missing query value gives an empty string, so the length test picks the
            ' branch. A non-blank slno, as on the approval path, is passed as the second argument;
            ' otherwise "" is passed.
            If Not IsNothing(Trim(Request("slno"))) And Len(Trim(Request("slno"))) > 0 Then
                Return objBLL.InsertDamageEntryForOutLet(objCriteria, Request("slno").Trim())
            Else
                Return objBLL.InsertDamageEntryForOutLet(objCriteria, "")
            End If
        Catch Ex As Exception
            Dim GFunc As New GenFunction
            ' The log line records the method name, the exception message and the raw request URL.
            GFunc.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & Ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, Ex, "", "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' CheckSession runs on every request. The rest of the setup runs only on the first GET,
    ''' because later state comes back through the posted hidden inputs.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim objGFunc = New GenFunction
        objGFunc.CheckSession()
        If (Not IsPostBack) Then
            Try
                Dim objHos As New HospitalDto
                Dim objBLL As New HospitalBLL
                Dim objCriteria As New Criteria
                ' Takes the first record that HospitalBLL returns for a blank Criteria and stores
                ' its decimal count in hfDecimalCount for the page's client code. An empty result
                ' throws here and is caught below.
                objHos = objBLL.Retrieve(objCriteria)(0)
                hfDecimalCount.Value = objHos.HospitalDecimal

                ' All three conditions must hold to use the approval path: slno is present, Status
                ' is "A" and PageFrom is "DamageApproval". Any other request gets a blank new
                ' entry.
                If Not IsNothing(Request("slno")) And Request("Status") = "A" And Request("PageFrom") = "DamageApproval" Then
                    Dim objCssd As New CssdBLL
                    ' On this path InitializeRepeater and ClientSideJavaScriptExecute are not
                    ' called, so the history grid is not bound. If no approved row is found, even
                    ' the header fields stay empty.
                    Dim dtApp As DataTable = objCssd.GetApprovedDamage("", Request("slno").Trim())
                    If Not IsNothing(dtApp) And dtApp.Rows.Count > 0 Then
                        LoadPageInitData()
                        ' The total and description come from the first approved row. The
                        ' description is then locked, so the user can only change the lines before
                        ' saving.
                        txt_Totalamount.Value = dtApp.Rows(0)("DRN_AMOUNT")
                        txt_desc.Value = dtApp.Rows(0)("DRC_DESCRIPTION")
                        txt_desc.Disabled = True
                        Dim dtReq As DataTable = objCssd.GetDamageRequestDetails(Request("slno").Trim(), Request("Status"))
                        If Not IsNothing(dtReq) And dtReq.Rows.Count > 0 Then
                            ' The request lines are bound directly as the entry grid's data. From
                            ' then on, ItemCommand and SaveData read them back through the same
                            ' hidden inputs as lines the user added.
                            Rptr_DamageList.DataSource = dtReq
                            Rptr_DamageList.DataBind()
                        End If
                    End If
                Else
                    LoadPageInitData()
                    InitializeRepeater()
                    ClientSideJavaScriptExecute()
                End If
            Catch ex As Exception
                ' Any failure during the first load is logged and reported through a generic
                ' client error, and whatever was filled before the failure stays on the page.
                objGFunc.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
                objGFunc.RunScript(Me, "ShowError('Error','Error While Loading');", False)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Handles every footer and row button of the entry grid. The grid keeps no server-side data,
    ''' so each command rebuilds a DataTable from the rendered hidden inputs. After the switch,
    ''' ResetRepeater is queued and the total is recomputed, unless a validation check exits early.
    ''' </summary>
    Protected Sub Rptr_DamageList_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.RepeaterCommandEventArgs) Handles Rptr_DamageList.ItemCommand
        Dim dtValues As New DataTable
        Dim dtRow As DataRow
        Dim slNo As Integer = 0
        Dim itemSlNo As Integer = 0
        Dim jsFunctions As New GenFunction
        dtValues.Columns.Add("slno")
        dtValues.Columns.Add("ItemSlno")
        dtValues.Columns.Add("DbSerialNo")
        dtValues.Columns.Add("ItemOrder")
        dtValues.Columns.Add("ItemCancel")
        dtValues.Columns.Add("MedCode")
        dtValues.Columns.Add("MedName")
        dtValues.Columns.Add("BatchCode")
        dtValues.Columns.Add("ExpDate")
        dtValues.Columns.Add("BatchQty")
        dtValues.Columns.Add("Qty")
        dtValues.Columns.Add("Type")
        dtValues.Columns.Add("TypeCode")
        dtValues.Columns.Add("Rate")
        dtValues.Columns.Add("Amount")
        Select Case e.CommandName
            Case "AddRow"
                ' The repeater's last child control is the footer template, and its first child
                ' holds the footer's named inputs.
                Dim footer As Web.UI.Control = Rptr_DamageList.Controls(Rptr_DamageList.Controls.Count - 1).Controls(0)
                ' Checks run in this order: medicine code, batch code, blank quantity, quantity
                ' above the batch quantity, then quantity zero or less. The first failure warns,
                ' focuses the field, queues ResetRepeater and exits without rebinding or
                ' recomputing the total.
                If CType(footer.FindControl("hdnFooterMedCode"), HtmlInputHidden).Value.Length() = 0 Then
                    jsFunctions.RunScript(Me, "ShowError('Warning','Medicine cannot be Blank ');", False)
                    CType(footer.FindControl("txt_MedList"), HtmlInputText).Focus()
                    jsFunctions.RunScript(Me, "ResetRepeater();", False)
                    Exit Sub
                Else
                    If CType(footer.FindControl("hdnFooterBatchCode"), HtmlInputHidden).Value.Length() = 0 Then
                        jsFunctions.RunScript(Me, "ShowError('Warning','Batch cannot be Blank');", False)
                        CType(footer.FindControl("txt_batchCode"), HtmlInputText).Focus()
                        jsFunctions.RunScript(Me, "ResetRepeater();", False)
                        Exit Sub
                    Else
                        If CType(footer.FindControl("txt_qty"), HtmlInputText).Value.Trim.Length() = 0 Then
                            jsFunctions.RunScript(Me, "ShowError('Warning','Qty cannot be Blank');", False)
                            CType(footer.FindControl("txt_qty"), HtmlInputText).Focus()
                            jsFunctions.RunScript(Me, "ResetRepeater();", False)
                            Exit Sub
                        Else
                            If Convert.ToDouble(CType(footer.FindControl("txt_qty"), HtmlInputText).Value.Trim) > Convert.ToDouble(CType(footer.FindControl("hdnFooterBatchQty"), HtmlInputHidden).Value.Trim) Then
                                jsFunctions.RunScript(Me, "ShowError('Warning','Qty Exceeded Batch Qty');", False)
                                CType(footer.FindControl("txt_qty"), HtmlInputText).Focus()
                                jsFunctions.RunScript(Me, "ResetRepeater();", False)
                                Exit Sub
                            Else
                                If Convert.ToDouble(CType(footer.FindControl("txt_qty"), HtmlInputText).Value.Trim) <= 0 Then
                                    jsFunctions.RunScript(Me, "ShowError('Warning','Qty Less Then Zero');", False)
                                    CType(footer.FindControl("txt_qty"), HtmlInputText).Focus()
                                    jsFunctions.RunScript(Me, "ResetRepeater();", False)
                                    Exit Sub
                                Else
                                    footer = Nothing
                                    Dim i As Integer
                                    With Rptr_DamageList
                                        dtValues.Clear()
                                        ' Copies every rendered row, cancelled ones included, and
                                        ' renumbers slno from 1. The stored ItemSlno values are
                                        ' kept unchanged.
                                        For i = 0 To Rptr_DamageList.Items.Count() - 1
                                            dtRow = dtValues.NewRow()
                                            slNo = slNo + 1
                                            dtRow("slno") = slNo
                                            dtRow("ItemSlno") = CType(.Items(i).FindControl("hdnItemId"), HtmlInputHidden).Value
                                            dtRow("DbSerialNo") = CType(.Items(i).FindControl("hdnDBSerialNo"), HtmlInputHidden).Value
                                            dtRow("ItemOrder") = CType(.Items(i).FindControl("hdnItemOrder"), HtmlInputHidden).Value
                                            dtRow("ItemCancel") = CType(.Items(i).FindControl("hdnItemCancel"), HtmlInputHidden).Value
                                            dtRow("MedCode") = CType(.Items(i).FindControl("hdnMedCode"), HtmlInputHidden).Value
                                            dtRow("MedName") = CType(.Items(i).FindControl("hdnMedName"), HtmlInputHidden).Value
                                            dtRow("BatchCode") = CType(.Items(i).FindControl("hdnBatchCode"), HtmlInputHidden).Value
                                            dtRow("ExpDate") = CType(.Items(i).FindControl("hdnExpDate"), HtmlInputHidden).Value
                                            dtRow("BatchQty") = CType(.Items(i).FindControl("hdnBatchQty"), HtmlInputHidden).Value
                                            dtRow("Qty") = CType(.Items(i).FindControl("hdnQty"), HtmlInputHidden).Value
                                            dtRow("TypeCode") = CType(.Items(i).FindControl("hdnTypeCode"), HtmlInputHidden).Value
                                            dtRow("Type") = CType(.Items(i).FindControl("hdnType"), HtmlInputHidden).Value
                                            dtRow("Rate") = CType(.Items(i).FindControl("hdnRate"), HtmlInputHidden).Value
                                            dtRow("Amount") = CType(.Items(i).FindControl("hdnAmount"), HtmlInputHidden).Value
                                            ' itemSlNo ends up holding the last copied row's
                                            ' ItemSlno, so a new line gets that value plus one.
                                            ' For example, if the last row has 5, the new line
                                            ' gets 6. An empty ItemSlno makes CInt throw.
                                            itemSlNo = CInt(dtRow("ItemSlno"))
                                            dtValues.Rows().Add(dtRow)
                                        Next
                                    End With
                                    Dim footer1 As Web.UI.Control = Rptr_DamageList.Controls(Rptr_DamageList.Controls.Count - 1).Controls(0)
                                    ' hidFootItemSlno is set only by EditRow. When it matches a
                                    ' copied row, that row object is reused and overwritten below,
                                    ' which turns AddRow into an update.
                                    If dtValues.Select("ItemSlno='" + CType(footer1.FindControl("hidFootItemSlno"), HtmlInputHidden).Value + "'").Count <> 0 Then
                                        dtRow = dtValues.Select("ItemSlno='" + CType(footer1.FindControl("hidFootItemSlno"), HtmlInputHidden).Value + "'").FirstOrDefault()
                                    Else
                                        ' Without an edit id, a new row is created only if no
                                        ' existing row has the same medicine code and batch code.
                                        ' Otherwise the user sees "Entry already added".
                                        If dtValues.Select("MedCode='" & CType(footer1.FindControl("hdnFooterMedCode"), HtmlInputHidden).Value & "' AND BatchCode='" & CType(footer1.FindControl("hdnFooterBatchCode"), HtmlInputHidden).Value & "'").Count = 0 Then
                                            dtRow = dtValues.NewRow()
                                            slNo = slNo + 1
                                            dtRow("SlNo") = slNo
                                            dtRow("ItemSlno") = (itemSlNo + 1)
                                        Else
                                            jsFunctions.RunScript(Me, "ShowError('Warning','Entry already added');", False)
                                            CType(footer1.FindControl("txt_MedList"), HtmlInputText).Focus()
                                            jsFunctions.RunScript(Me, "ResetRepeater();", False)
                                            Exit Sub
                                        End If
                                    End If
                                    ' The footer's values go into whichever row was picked above,
                                    ' either the reused row or the new one.
                                    dtRow("DbSerialNo") = CType(footer1.FindControl("hidFooterDbSerialNo"), HtmlInputHidden).Value
                                    dtRow("ItemCancel") = CType(footer1.FindControl("hidFooterItemCancel"), HtmlInputHidden).Value
                                    dtRow("ItemOrder") = CType(footer1.FindControl("HidFooterItemOrder"), HtmlInputHidden).Value
                                    dtRow("MedCode") = CType(footer1.FindControl("hdnFooterMedCode"), HtmlInputHidden).Value
                                    dtRow("MedName") = CType(footer1.FindControl("txt_MedList"), HtmlInputText).Value
                                    dtRow("BatchCode") = CType(footer1.FindControl("hdnFooterBatchCode"), HtmlInputHidden).Value
                                    dtRow("ExpDate") = CType(footer1.FindControl("txt_expDate"), HtmlInputText).Value
                                    dtRow("BatchQty") = CType(footer1.FindControl("hdnFooterBatchQty"), HtmlInputHidden).Value
                                    dtRow("Qty") = CType(footer1.FindControl("txt_qty"), HtmlInputText).Value
                                    dtRow("Type") = CType(footer1.FindControl("txt_type"), HtmlInputText).Value
                                    dtRow("TypeCode") = CType(footer1.FindControl("hdnFooterTypeCode"), HtmlInputHidden).Value
                                    dtRow("Rate") = CType(footer1.FindControl("txt_rate"), HtmlInputText).Value
                                    dtRow("Amount") = CType(footer1.FindControl("txt_amount"), HtmlInputText).Value
                                    ' A new row already passed this same test above, so it is
                                    ' added here. A row reused for an edit is already part of
                                    ' dtValues.
                                    If dtValues.Select("MedCode='" & CType(footer1.FindControl("hdnFooterMedCode"), HtmlInputHidden).Value & "' AND BatchCode='" & CType(footer1.FindControl("hdnFooterBatchCode"), HtmlInputHidden).Value & "'").Count = 0 Then
                                        dtValues.Rows().Add(dtRow)
                                    End If
                                    footer1 = Nothing
                                    dtValues.AcceptChanges()
                                    Rptr_DamageList.DataSource = dtValues
                                    Rptr_DamageList.DataBind()
                                    ' After DataBind a new footer is created, so it is looked up
                                    ' again to put the cursor back in the medicine box.
                                    Rptr_DamageList.Controls(Rptr_DamageList.Controls.Count - 1).Controls(0).FindControl("txt_MedList").Focus()
                                End If
                            End If
                        End If
                    End If
                End If
            ' Finds the row whose hdnItemId equals the command argument and copies its values into
            ' the footer, including its id in hidFootItemSlno. The grid is not rebound, and the
            ' next AddRow writes the footer back over that row.
            Case "EditRow"
                Dim i As Integer
                With Rptr_DamageList
                    dtValues.Clear()
                    For i = 0 To Rptr_DamageList.Items.Count - 1
                        If e.CommandArgument = CType(.Items(i).FindControl("hdnItemId"), HtmlInputHidden).Value Then
                            Dim footer As Web.UI.Control = Rptr_DamageList.Controls(Rptr_DamageList.Controls.Count - 1).Controls(0)
                            CType(footer.FindControl("hidFootItemSlno"), HtmlInputHidden).Value = CType(Rptr_DamageList.Items(i).FindControl("hdnItemId"), HtmlInputHidden).Value
                            CType(footer.FindControl("hidFooterDbSerialNo"), HtmlInputHidden).Value = CType(Rptr_DamageList.Items(i).FindControl("hdnDBSerialNo"), HtmlInputHidden).Value
                            CType(footer.FindControl("hidFooterItemCancel"), HtmlInputHidden).Value = CType(Rptr_DamageList.Items(i).FindControl("hdnItemCancel"), HtmlInputHidden).Value
                            CType(footer.FindControl("HidFooterItemOrder"), HtmlInputHidden).Value = CType(Rptr_DamageList.Items(i).FindControl("hdnItemOrder"), HtmlInputHidden).Value
                            CType(footer.FindControl("txt_MedList"), HtmlInputText).Value = CType(Rptr_DamageList.Items(i).FindControl("hdnMedName"), HtmlInputHidden).Value
                            CType(footer.FindControl("hdnFooterMedCode"), HtmlInputHidden).Value = CType(Rptr_DamageList.Items(i).FindControl("hdnMedCode"), HtmlInputHidden).Value
                            CType(footer.FindControl("txt_batchCode"), HtmlInputText).Value = CType(Rptr_DamageList.Items(i).FindControl("hdnBatchCode"), HtmlInputHidden).Value
                            CType(footer.FindControl("hdnFooterBatchCode"), HtmlInputHidden).Value = CType(Rptr_DamageList.Items(i).FindControl("hdnBatchCode"), HtmlInputHidden).Value
                            CType(footer.FindControl("txt_expDate"), HtmlInputText).Value = CType(Rptr_DamageList.Items(i).FindControl("hdnExpDate"), HtmlInputHidden).Value
                            CType(footer.FindControl("txt_qty"), HtmlInputText).Value = CType(Rptr_DamageList.Items(i).FindControl("hdnQty"), HtmlInputHidden).Value
                            CType(footer.FindControl("span_batchQty"), HtmlInputText).Value = CType(Rptr_DamageList.Items(i).FindControl("hdnBatchQty"), HtmlInputHidden).Value
                            CType(footer.FindControl("hdnFooterBatchQty"), HtmlInputHidden).Value = CType(Rptr_DamageList.Items(i).FindControl("hdnBatchQty"), HtmlInputHidden).Value
                            CType(footer.FindControl("txt_type"), HtmlInputText).Value = CType(Rptr_DamageList.Items(i).FindControl("hdnType"), HtmlInputHidden).Value
                            CType(footer.FindControl("hdnFootertypeCode"), HtmlInputHidden).Value = CType(Rptr_DamageList.Items(i).FindControl("hdnTypeCode"), HtmlInputHidden).Value
                            CType(footer.FindControl("txt_rate"), HtmlInputText).Value = CType(Rptr_DamageList.Items(i).FindControl("hdnRate"), HtmlInputHidden).Value
                            CType(footer.FindControl("txt_amount"), HtmlInputText).Value = CType(Rptr_DamageList.Items(i).FindControl("hdnAmount"), HtmlInputHidden).Value
                            footer = Nothing
                        End If
                    Next
                End With
            ' Rebuilds the table from every row except the one whose hdnItemId matches the command
            ' argument, then rebinds. The chosen line is therefore dropped from the grid rather
            ' than kept as a hidden "C" row.
            Case "DeleteRow"
                Dim i As Integer
                With Rptr_DamageList
                    dtValues.Clear()
                    For i = 0 To Rptr_DamageList.Items.Count - 1
                        ' Kept rows are renumbered by slno, but their ItemSlno values stay as they
                        ' were. After deleting id 2 from ids 1, 2 and 3, the rows are slno 1 and 2
                        ' with ids 1 and 3.
                        If e.CommandArgument <> CType(.Items(i).FindControl("hdnItemId"), HtmlInputHidden).Value Then
                            dtRow = dtValues.NewRow()
                            slNo = slNo + 1
                            dtRow("slno") = slNo
                            dtRow("ItemSlno") = CType(.Items(i).FindControl("hdnItemId"), HtmlInputHidden).Value
                            dtRow("DbSerialNo") = CType(.Items(i).FindControl("hdnDBSerialNo"), HtmlInputHidden).Value
                            dtRow("ItemOrder") = CType(.Items(i).FindControl("hdnItemOrder"), HtmlInputHidden).Value
                            dtRow("MedCode") = CType(.Items(i).FindControl("hdnMedCode"), HtmlInputHidden).Value
                            dtRow("MedName") = CType(.Items(i).FindControl("hdnMedName"), HtmlInputHidden).Value
                            dtRow("BatchCode") = CType(.Items(i).FindControl("hdnBatchCode"), HtmlInputHidden).Value
                            dtRow("ExpDate") = CType(.Items(i).FindControl("hdnExpDate"), HtmlInputHidden).Value
                            dtRow("BatchQty") = CType(.Items(i).FindControl("hdnBatchQty"), HtmlInputHidden).Value
                            dtRow("Qty") = CType(.Items(i).FindControl("hdnQty"), HtmlInputHidden).Value
                            dtRow("Type") = CType(.Items(i).FindControl("hdnType"), HtmlInputHidden).Value
                            dtRow("TypeCode") = CType(.Items(i).FindControl("hdnTypeCode"), HtmlInputHidden).Value
                            dtRow("Rate") = CType(.Items(i).FindControl("hdnRate"), HtmlInputHidden).Value
                            dtRow("Amount") = CType(.Items(i).FindControl("hdnAmount"), HtmlInputHidden).Value
                            If e.CommandArgument = CType(.Items(i).FindControl("hdnItemId"), HtmlInputHidden).Value Then
                                dtRow("ItemCancel") = "C"
                            Else
                                dtRow("ItemCancel") = CType(.Items(i).FindControl("hdnItemCancel"), HtmlInputHidden).Value
                            End If
                            itemSlNo = CInt(dtRow("ItemSlno"))
                            dtValues.Rows().Add(dtRow)
                        End If
                    Next
                End With
                dtValues.AcceptChanges()
                Rptr_DamageList.DataSource = dtValues
                Rptr_DamageList.DataBind()
            ' Puts the footer back to the values a new line starts with: an empty hidFootItemSlno,
            ' so the next AddRow adds a row, DbSerialNo "NIL", ItemCancel "I", and blanks
            ' everywhere else.
            Case "ClearTxt"
                Dim footer As Web.UI.Control = Rptr_DamageList.Controls(Rptr_DamageList.Controls.Count - 1).Controls(0)
                CType(footer.FindControl("hidFootItemSlno"), HtmlInputHidden).Value = ""
                CType(footer.FindControl("hidFooterDbSerialNo"), HtmlInputHidden).Value = "NIL"
                CType(footer.FindControl("hidFooterItemCancel"), HtmlInputHidden).Value = "I"
                CType(footer.FindControl("HidFooterItemOrder"), HtmlInputHidden).Value = ""
                CType(footer.FindControl("hdnFooterBatchCode"), HtmlInputHidden).Value = ""
                CType(footer.FindControl("txt_batchCode"), HtmlInputText).Value = ""
                CType(footer.FindControl("txt_MedList"), HtmlInputText).Value = ""
                CType(footer.FindControl("hdnFooterMedCode"), HtmlInputHidden).Value = ""
                CType(footer.FindControl("txt_expDate"), HtmlInputText).Value = ""
                CType(footer.FindControl("txt_qty"), HtmlInputText).Value = ""
                CType(footer.FindControl("span_batchQty"), HtmlInputText).Value = ""
                CType(footer.FindControl("hdnFooterBatchQty"), HtmlInputHidden).Value = ""
                CType(footer.FindControl("txt_type"), HtmlInputText).Value = ""
                CType(footer.FindControl("hdnFootertypeCode"), HtmlInputHidden).Value = ""
                CType(footer.FindControl("txt_rate"), HtmlInputText).Value = ""
                CType(footer.FindControl("txt_amount"), HtmlInputText).Value = ""
                footer = Nothing
        End Select
        Dim objGen As New GenFunction
        objGen.RunScript(Me, "ResetRepeater();", False)
        ' Sums hdnAmount over the rendered rows not marked "C". For example, amounts 120.5, 30 and
        ' a cancelled 50 give "150.5", because Double.ToString does not pad to two decimals. With
        ' no rows left, the total keeps its previous value.
        If (Rptr_DamageList.Items.Count() > 0) Then
            Dim totalAmount As Double = 0
            Dim i As Integer
            With Rptr_DamageList
                dtValues.Clear()
                For i = 0 To Rptr_DamageList.Items.Count - 1
                    If CType(.Items(i).FindControl("hdnItemCancel"), HtmlInputHidden).Value <> "C" Then
                        totalAmount = totalAmount + Convert.ToDouble(CType(.Items(i).FindControl("hdnAmount"), HtmlInputHidden).Value.Trim)
                    End If
                Next
            End With
            txt_Totalamount.Value = totalAmount.ToString()
        End If
    End Sub
    ''' <summary>
    ''' Rows marked "C" stay in Items and keep their hidden inputs, so SaveData and the total still
    ''' read them and skip them, but they are not shown. ResetRepeater is queued for every bound
    ''' item, including the header and footer.
    ''' </summary>
    Protected Sub Rptr_DamageList_ItemDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.RepeaterItemEventArgs) Handles Rptr_DamageList.ItemDataBound
        If e.Item.ItemType = ListItemType.Item Or e.Item.ItemType = ListItemType.AlternatingItem Then
            If CType(e.Item.FindControl("hdnItemCancel"), HtmlInputHidden).Value = "C" Then
                e.Item.Visible = False
            End If
        End If
        Dim objGen As New GenFunction
        objGen.RunScript(Me, "ResetRepeater();", False)
    End Sub
    ''' <summary>
    ''' On a successful save, the page gets a new serial number, the grids are emptied, the
    ''' description is cleared and the total shows "0.00". On a failed save, the entered lines stay
    ''' so the user can retry.
    ''' </summary>
    Protected Sub SaveButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        If validatePage() Then
            If SaveData() Then
                ShowMessage("Data Saved")
                LoadPageInitData()
                InitializeRepeater()
                txt_desc.Value = ""
                txt_Totalamount.Value = "0.00"
            Else
                ShowMessage("Error While Save")
            End If
        End If
        ClientSideJavaScriptExecute()
    End Sub

    ''' <summary>
    ''' Handles the history grid's buttons, and its DamageBLL calls are keyed by the row's serial
    ''' number and the session outlet.
    ''' </summary>
    Protected Sub RptrDamageHistory_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.RepeaterCommandEventArgs) Handles RptrDamageHistory.ItemCommand
        Dim objDamage As New DamageBLL
        Dim objCriteria As New DamageDto
        Dim dtValues As New DataTable
        Dim dtEntryValue As New DataTable
        Dim objGFunc = New GenFunction
        Select Case e.CommandName
            Case "EditRow"
                ' EditRow loads the chosen entry and shows its header from the first row and its
                ' lines in the read-only view grid. A client script swaps the visible panels, and
                ' the save button is hidden while the entry is shown.
                objCriteria.DMC_SLNO = e.CommandArgument.ToString()
                objCriteria.OU_CODE = Session("OutletCode").ToString()
                dtValues = objDamage.GetDamageHistoryList(objCriteria)
                ' Rows(0) throws if the history query returns nothing for this serial number.
                txt_desc.Value = dtValues.Rows(0)("DMC_DESCRIPTION")
                txt_Totalamount.Value = dtValues.Rows(0)("DMN_AMOUNT")
                dtEntryValue = objDamage.GetDamageEntryDetails(objCriteria)
                Rptr_DamageItemView.DataSource = dtEntryValue
                Rptr_DamageItemView.DataBind()
                objGFunc.RunScript(Me, " $('#div_DamageList').hide();$('#div_DamageItemHistDetails').show();$('#div_damageHist').hide();", False)
                SaveButton.Visible = False
            Case "DeleteRow"
                ' DeleteRow cancels the entry for the session user and outlet. On success,
                ' DMC_SLNO is cleared so the next query returns the outlet's whole history, which
                ' is then rebound.
                objCriteria.DMC_SLNO = e.CommandArgument.ToString()
                objCriteria.US_CODE = Session("UserCode").ToString()
                objCriteria.OU_CODE = Session("OutletCode").ToString()
                If objDamage.CancelDamageEntry(objCriteria) Then
                    objCriteria.DMC_SLNO = Nothing
                    dtValues = objDamage.GetDamageHistoryList(objCriteria)
                    RptrDamageHistory.DataSource = dtValues
                    ShowMessage("Entry Canceled")
                    RptrDamageHistory.DataBind()
                Else
                    ShowMessage("Error While Canceling")
                End If
        End Select
    End Sub
End Class
