Option Explicit On

Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class store_damage_aspx
        Inherits Global.Store_Damage

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/Store/Damage.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies As String() = New String(1) {}
                dependencies(0) = "~/Store/Damage.aspx"
                dependencies(1) = "~/Store/Damage.aspx.vb"
                __fileDependencies = GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlTitle
            Dim ctrl As HtmlTitle = New HtmlTitle()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Damage"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../css/EMRPatientRecord.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../css/NSStyle.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../css/EMRStyle.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../CSS/jquery-DT-pagination.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlHead
            Dim ctrl As HtmlHead = New HtmlHead("head")
            Dim title As HtmlTitle = __BuildControl__control3()
            Dim link1, link2, link3, link4, link5 As HtmlLink
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(title)
            link1 = __BuildControl__control4()
            parser.AddParsedSubObject(link1)
            link2 = __BuildControl__control5()
            parser.AddParsedSubObject(link2)
            link3 = __BuildControl__control6()
            parser.AddParsedSubObject(link3)
            link4 = __BuildControl__control7()
            parser.AddParsedSubObject(link4)
            link5 = __BuildControl__control8()
            parser.AddParsedSubObject(link5)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 524, True))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDamageAspx_ScriptManager() As ScriptManager
            Dim ctrl As ScriptManager = New ScriptManager()
            DamageAspx_ScriptManager = ctrl
            ctrl.ID = "DamageAspx_ScriptManager"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdn_pageState() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hdn_pageState = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdn_pageState"
            ctrl.Value = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdn_outLetCode() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hdn_outLetCode = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdn_outLetCode"
            ctrl.Value = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdn_damageCode() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hdn_damageCode = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdn_damageCode"
            ctrl.Value = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdn_UserCode() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hdn_UserCode = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdn_UserCode"
            ctrl.Value = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhfDecimalCount() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hfDecimalCount = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hfDecimalCount"
            ctrl.Value = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldiv_DamageId() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            div_DamageId = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            ctrl.ID = "div_DamageId"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:60%;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldiv_outLetName() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            div_outLetName = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            ctrl.ID = "div_outLetName"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:60%;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldiv_systemDate() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            div_systemDate = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            ctrl.ID = "div_systemDate"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:60%;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldiv_UserName() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            div_UserName = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            ctrl.ID = "div_UserName"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:60%;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxt_Totalamount() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txt_Totalamount = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txt_Totalamount"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "decimalCount")
            ctrl.Value = "0.00"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right;width:60%; ")
            ctrl.Disabled = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxt_desc() As HtmlTextArea
            Dim ctrl As HtmlTextArea = New HtmlTextArea()
            txt_desc = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txt_desc"
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "40")
            CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "1")
            ctrl.Rows = 1
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%;height:20px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(524, 1804, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnItemId"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control12
            Return ctrl
        End Function

        Public Sub __DataBinding__control12(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("ItemSlno"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnDBSerialNo"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control13
            Return ctrl
        End Function

        Public Sub __DataBinding__control13(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("DbSerialNo"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnItemCancel"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control14
            Return ctrl
        End Function

        Public Sub __DataBinding__control14(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("ItemCancel"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnItemOrder"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control15
            Return ctrl
        End Function

        Public Sub __DataBinding__control15(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("ItemOrder"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnMedCode"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control16
            Return ctrl
        End Function

        Public Sub __DataBinding__control16(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("MedCode"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnMedName"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control17
            Return ctrl
        End Function

        Public Sub __DataBinding__control17(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("MedName"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnBatchCode"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control18
            Return ctrl
        End Function

        Public Sub __DataBinding__control18(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("BatchCode"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnExpDate"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control19
            Return ctrl
        End Function

        Public Sub __DataBinding__control19(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("ExpDate"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnBatchQty"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control20
            Return ctrl
        End Function

        Public Sub __DataBinding__control20(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("BatchQty"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnQty"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control21
            Return ctrl
        End Function

        Public Sub __DataBinding__control21(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("Qty"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnTypeCode"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control22
            Return ctrl
        End Function

        Public Sub __DataBinding__control22(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("TypeCode"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnType"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control23
            Return ctrl
        End Function

        Public Sub __DataBinding__control23(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("Type"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnRate"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control24
            Return ctrl
        End Function

        Public Sub __DataBinding__control24(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("Rate"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnAmount"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control25
            Return ctrl
        End Function

        Public Sub __DataBinding__control25(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("Amount"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(8, 7)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                            ")
            ctrl.SetStaticString(1, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td class=''style=""text-align: left"">" & vbCrLf & "                                            ")
            ctrl.SetStaticString(2, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td class='' style=""text-align: left"">" & vbCrLf & "                                            ")
            ctrl.SetStaticString(3, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td class='' style=""text-align: left"">" & vbCrLf & "                                            ")
            ctrl.SetStaticString(4, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td class='' style=""text-align: right"">" & vbCrLf & "                                            ")
            ctrl.SetStaticString(5, " <span style='color: Red;'>/  ")
            ctrl.SetStaticString(6, "  </span>" & vbCrLf & "                                        </td>" & vbCrLf & "                                        <td class='' style=""text-align: right"">" & vbCrLf & "                                            ")
            ctrl.SetStaticString(7, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td class='' style=""text-align: right"">" & vbCrLf & "                                           ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control26
            Return ctrl
        End Function

        Public Sub __DataBind__control26(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(Container.DataItem("Slno"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, Convert.ToString(Container.DataItem("MedName"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(2, Convert.ToString(Container.DataItem("BatchCode"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(3, Convert.ToString(Container.DataItem("ExpDate"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(4, Convert.ToString(Container.DataItem("Qty"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(5, Convert.ToString(Container.DataItem("BatchQty"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(6, Convert.ToString(Container.DataItem("Type"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As Label
            Dim ctrl As Label = New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblRateVal"
            ctrl.CssClass = "decimalCount"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control27
            Return ctrl
        End Function

        Public Sub __DataBinding__control27(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As Label = CType(sender, Label)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Text = Convert.ToString(Container.DataItem("Rate"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As Label
            Dim ctrl As Label = New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblRate"
            ctrl.CssClass = "decimalCount"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control28
            Return ctrl
        End Function

        Public Sub __DataBinding__control28(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As Label = CType(sender, Label)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Text = Convert.ToString(Container.DataItem("Amount"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As ImageButton
            Dim ctrl As ImageButton = New ImageButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ImageUrl = "../Img/Edit.png"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 2px")
            ctrl.CommandName = "EditRow"
            ctrl.CssClass = "NewButton listingBtn"
            ctrl.ID = "ListingEdit"
            ctrl.ToolTip = "Edit Item"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control29
            Return ctrl
        End Function

        Public Sub __DataBinding__control29(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As ImageButton = CType(sender, ImageButton)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.CommandArgument = Convert.ToString(Container.DataItem("ItemSlno"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As ImageButton
            Dim ctrl As ImageButton = New ImageButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ListingDelete"
            CType(ctrl, IAttributeAccessor).SetAttribute("title", "Clear")
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 0px; cursor: pointer;")
            ctrl.CssClass = "NewButton listingBtn"
            ctrl.ImageUrl = "../Img/Clear.png"
            ctrl.ToolTip = "Delete Row"
            ctrl.CommandName = "DeleteRow"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control30
            Return ctrl
        End Function

        Public Sub __DataBinding__control30(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As ImageButton = CType(sender, ImageButton)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.CommandArgument = Convert.ToString(Container.DataItem("ItemSlno"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal ctrl As Control)
            Dim hdnItemId, hdnQty, hdnTypeCode, hdnType, hdnRate, hdnAmount As HtmlInputHidden
            Dim itemLiteral As DataBoundLiteralControl
            Dim lblRateVal, lblRate As Label
            Dim listingEdit, listingDelete As ImageButton
            Dim hdnDBSerialNo, hdnItemCancel, hdnItemOrder, hdnMedCode, hdnMedName, hdnBatchCode, hdnExpDate, hdnBatchQty As HtmlInputHidden
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                <tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td class='' style=""text-align: left"">" & vbCrLf & "                                            "))
            hdnItemId = __BuildControl__control12()
            parser.AddParsedSubObject(hdnItemId)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            hdnDBSerialNo = __BuildControl__control13()
            parser.AddParsedSubObject(hdnDBSerialNo)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            hdnItemCancel = __BuildControl__control14()
            parser.AddParsedSubObject(hdnItemCancel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            hdnItemOrder = __BuildControl__control15()
            parser.AddParsedSubObject(hdnItemOrder)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            hdnMedCode = __BuildControl__control16()
            parser.AddParsedSubObject(hdnMedCode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            hdnMedName = __BuildControl__control17()
            parser.AddParsedSubObject(hdnMedName)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            hdnBatchCode = __BuildControl__control18()
            parser.AddParsedSubObject(hdnBatchCode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            hdnExpDate = __BuildControl__control19()
            parser.AddParsedSubObject(hdnExpDate)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            hdnBatchQty = __BuildControl__control20()
            parser.AddParsedSubObject(hdnBatchQty)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            hdnQty = __BuildControl__control21()
            parser.AddParsedSubObject(hdnQty)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            hdnTypeCode = __BuildControl__control22()
            parser.AddParsedSubObject(hdnTypeCode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            hdnType = __BuildControl__control23()
            parser.AddParsedSubObject(hdnType)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            hdnRate = __BuildControl__control24()
            parser.AddParsedSubObject(hdnRate)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            hdnAmount = __BuildControl__control25()
            parser.AddParsedSubObject(hdnAmount)
            itemLiteral = __BuildControl__control26()
            parser.AddParsedSubObject(itemLiteral)
            lblRateVal = __BuildControl__control27()
            parser.AddParsedSubObject(lblRateVal)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td class='' style=""text-align: right"">" & vbCrLf & "                                           "))
            lblRate = __BuildControl__control28()
            parser.AddParsedSubObject(lblRate)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td class=''>" & vbCrLf & "                                            "))
            listingEdit = __BuildControl__control29()
            parser.AddParsedSubObject(listingEdit)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td class=''>" & vbCrLf & "                                            "))
            listingDelete = __BuildControl__control30()
            parser.AddParsedSubObject(listingDelete)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                </tr>" & vbCrLf & "                            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control32() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidFootItemSlno"
            ctrl.Value = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control33() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidFooterDbSerialNo"
            ctrl.Value = "NIL"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control34() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidFooterItemCancel"
            ctrl.Value = "I"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control35() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "HidFooterItemOrder"
            ctrl.Value = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control36() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txt_MedList"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory clsDictList jumpFocusToNext")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "2")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control37() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnFooterMedCode"
            ctrl.Value = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control38() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txt_batchCode"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory clsBatchDictList jumpFocusToNext")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "3")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control39() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnFooterBatchCode"
            ctrl.Value = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control40() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txt_expDate"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%;")
            ctrl.Disabled = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control41() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txt_qty"
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event);")
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeyup", "CalcAmount();")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory jumpFocusToNext")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 25%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "4")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control42() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "span_batchQty"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: left; color: Red; width: 25%; border-style: hidden;")
            ctrl.Disabled = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control43() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnFooterBatchQty"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control44() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txt_type"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%;")
            ctrl.Disabled = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control45() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnFootertypeCode"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control46() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txt_rate"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "decimalCount")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%; text-align: right;")
            ctrl.Disabled = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control47() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txt_amount"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "decimalCount")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%; text-align: right;")
            ctrl.Disabled = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control48() As ImageButton
            Dim ctrl As ImageButton = New ImageButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ImageUrl = "../Img/OK.png"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 2px")
            ctrl.CommandName = "AddRow"
            ctrl.CssClass = "NewButton listingBtn"
            ctrl.ID = "StoreReqImagebtnAdd"
            ctrl.ToolTip = "Add Item"
            ctrl.TabIndex = 5
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control49() As ImageButton
            Dim ctrl As ImageButton = New ImageButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ImageUrl = "../Img/Clear.png"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 2px")
            ctrl.CommandName = "ClearTxt"
            ctrl.CssClass = "NewButton listingBtn"
            ctrl.ID = "StoreReqImagebtnClear"
            ctrl.ToolTip = "Clear"
            ctrl.TabIndex = 6
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control31(ByVal ctrl As Control)
            Dim footItemSlno As HtmlInputHidden
            Dim qty, batchQty As HtmlInputText
            Dim footerBatchQty As HtmlInputHidden
            Dim typeText As HtmlInputText
            Dim footerTypeCode As HtmlInputHidden
            Dim rate, amount As HtmlInputText
            Dim addButton, clearButton As ImageButton
            Dim footerDbSerialNo, footerItemCancel, footerItemOrder As HtmlInputHidden
            Dim medList As HtmlInputText
            Dim footerMedCode As HtmlInputHidden
            Dim batchCode As HtmlInputText
            Dim footerBatchCode As HtmlInputHidden
            Dim expDate As HtmlInputText
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                <tr>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
            footItemSlno = __BuildControl__control32()
            parser.AddParsedSubObject(footItemSlno)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            footerDbSerialNo = __BuildControl__control33()
            parser.AddParsedSubObject(footerDbSerialNo)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            footerItemCancel = __BuildControl__control34()
            parser.AddParsedSubObject(footerItemCancel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            footerItemOrder = __BuildControl__control35()
            parser.AddParsedSubObject(footerItemOrder)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""padding-right: 10px"">" & vbCrLf & "                                        "))
            medList = __BuildControl__control36()
            parser.AddParsedSubObject(medList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            footerMedCode = __BuildControl__control37()
            parser.AddParsedSubObject(footerMedCode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""padding-right: 10px"">" & vbCrLf & "                                        "))
            batchCode = __BuildControl__control38()
            parser.AddParsedSubObject(batchCode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            footerBatchCode = __BuildControl__control39()
            parser.AddParsedSubObject(footerBatchCode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""padding-right: 10px"">" & vbCrLf & "                                        "))
            expDate = __BuildControl__control40()
            parser.AddParsedSubObject(expDate)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""padding-right: 10px; text-align: right;"">" & vbCrLf & "                                        "))
            qty = __BuildControl__control41()
            parser.AddParsedSubObject(qty)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        /" & vbCrLf & "                                        "))
            batchQty = __BuildControl__control42()
            parser.AddParsedSubObject(batchQty)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            footerBatchQty = __BuildControl__control43()
            parser.AddParsedSubObject(footerBatchQty)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""padding-right: 10px"">" & vbCrLf & "                                        "))
            typeText = __BuildControl__control44()
            parser.AddParsedSubObject(typeText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            footerTypeCode = __BuildControl__control45()
            parser.AddParsedSubObject(footerTypeCode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""padding-right: 10px"">" & vbCrLf & "                                        "))
            rate = __BuildControl__control46()
            parser.AddParsedSubObject(rate)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""padding-right: 10px"">" & vbCrLf & "                                        "))
            amount = __BuildControl__control47()
            parser.AddParsedSubObject(amount)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class=''>" & vbCrLf & "                                        "))
            addButton = __BuildControl__control48()
            parser.AddParsedSubObject(addButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class=''>" & vbCrLf & "                                        "))
            clearButton = __BuildControl__control49()
            parser.AddParsedSubObject(clearButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                </table>" & vbCrLf & "                            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlRptr_DamageList() As Repeater
            Dim ctrl As Repeater = New Repeater()
            Rptr_DamageList = ctrl
            ctrl.TemplateControl = Me
            ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control10))
            ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control11))
            ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control31))
            ctrl.ID = "Rptr_DamageList"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control50(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2328, 1597, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control52() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(7, 6)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                <tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td class='' style=""text-align: left;"">" & vbCrLf & vbCrLf & "                                            ")
            ctrl.SetStaticString(1, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td class='' style=""text-align: Left;"">" & vbCrLf & "                                            ")
            ctrl.SetStaticString(2, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td class='' style=""text-align: left; "">" & vbCrLf & "                                            ")
            ctrl.SetStaticString(3, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td class='' style=""text-align: left; "">" & vbCrLf & "                                            ")
            ctrl.SetStaticString(4, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td class='' style=""text-align: right; "">" & vbCrLf & "                                            ")
            ctrl.SetStaticString(5, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td class='' style=""text-align: right;"">" & vbCrLf & "                                            ")
            ctrl.SetStaticString(6, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td class='' style=""text-align: right;"">" & vbCrLf & "                                          " & vbCrLf & "                                               ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control52
            Return ctrl
        End Function

        Public Sub __DataBind__control52(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(Container.DataItem("RowSlno"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, Convert.ToString(Container.DataItem("itc_desc"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(2, Convert.ToString(Container.DataItem("ITC_BATCHNO"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(3, Convert.ToString(Container.DataItem("ITD_EXPDATE"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(4, Convert.ToString(Container.DataItem("DAN_QTY"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(5, Convert.ToString(IIf(Container.DataItem("ITC_MRPTYPE") = "N", "NO", "YES"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control53() As Label
            Dim ctrl As Label = New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblitrate"
            ctrl.CssClass = "decimalCount"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control53
            Return ctrl
        End Function

        Public Sub __DataBinding__control53(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As Label = CType(sender, Label)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Text = Convert.ToString(Container.DataItem("ITN_PRATE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control54() As Label
            Dim ctrl As Label = New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblDANAMOUNT"
            ctrl.CssClass = "decimalCount"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control54
            Return ctrl
        End Function

        Public Sub __DataBinding__control54(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As Label = CType(sender, Label)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Text = Convert.ToString(Container.DataItem("DAN_AMOUNT"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control51(ByVal ctrl As Control)
            Dim itemLiteral As DataBoundLiteralControl = __BuildControl__control52()
            Dim lblitrate, lblDANAMOUNT As Label
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(itemLiteral)
            lblitrate = __BuildControl__control53()
            parser.AddParsedSubObject(lblitrate)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td class='' style=""text-align: right; "">" & vbCrLf & "                                         " & vbCrLf & "                                             "))
            lblDANAMOUNT = __BuildControl__control54()
            parser.AddParsedSubObject(lblDANAMOUNT)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & vbCrLf & "                                    </tr>" & vbCrLf & "                                </tr>" & vbCrLf & "                            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control55(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </table>" & vbCrLf & "                            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlRptr_DamageItemView() As Repeater
            Dim ctrl As Repeater = New Repeater()
            Rptr_DamageItemView = ctrl
            ctrl.TemplateControl = Me
            ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control50))
            ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control51))
            ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control55))
            ctrl.ID = "Rptr_DamageItemView"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control56(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3925, 1482, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control58() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(6, 5)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                <tr>" & vbCrLf & "                                    <td class='' style=""padding-left: 10px"">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(1, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class='' style=""padding-left: 10px"">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(2, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class='' style=""padding-left: 10px"">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(3, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class='' style=""padding-left: 10px"">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(4, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class='' style=""text-align: right; padding-right: 20px"">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(5, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class='' style=""width: 1px"">" & vbCrLf & "                                        ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control58
            Return ctrl
        End Function

        Public Sub __DataBind__control58(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(Container.DataItem("RowSlno"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, Convert.ToString(Container.DataItem("DM_NO"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(2, Convert.ToString(Container.DataItem("DMC_DESCRIPTION"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(3, Convert.ToString(Container.DataItem("DMD_DATE"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(4, Convert.ToString(Container.DataItem("DMN_AMOUNT"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control59() As ImageButton
            Dim ctrl As ImageButton = New ImageButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ImageUrl = "../img/Eye16.png"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 2px")
            ctrl.CommandName = "EditRow"
            ctrl.CssClass = "NewButton"
            ctrl.ID = "ListingEdit"
            ctrl.ToolTip = "View Request"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control59
            Return ctrl
        End Function

        Public Sub __DataBinding__control59(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As ImageButton = CType(sender, ImageButton)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.CommandArgument = Convert.ToString(Container.DataItem("DMC_SLNO"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control60() As ImageButton
            Dim ctrl As ImageButton = New ImageButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ListingDelete"
            CType(ctrl, IAttributeAccessor).SetAttribute("title", "Clear")
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 0px; cursor: pointer;")
            ctrl.CssClass = "NewButton"
            ctrl.ImageUrl = "../Img/Clear.png"
            ctrl.ToolTip = "Delete Request"
            ctrl.CommandName = "DeleteRow"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control60
            Return ctrl
        End Function

        Public Sub __DataBinding__control60(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As ImageButton = CType(sender, ImageButton)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.CommandArgument = Convert.ToString(Container.DataItem("DMC_SLNO"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control57(ByVal ctrl As Control)
            Dim itemLiteral As DataBoundLiteralControl = __BuildControl__control58()
            Dim listingEdit, listingDelete As ImageButton
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(itemLiteral)
            listingEdit = __BuildControl__control59()
            parser.AddParsedSubObject(listingEdit)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class='' style=""width: 1px"">" & vbCrLf & "                                        "))
            listingDelete = __BuildControl__control60()
            parser.AddParsedSubObject(listingDelete)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control61(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </table>" & vbCrLf & "                            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlRptrDamageHistory() As Repeater
            Dim ctrl As Repeater = New Repeater()
            RptrDamageHistory = ctrl
            ctrl.TemplateControl = Me
            ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control56))
            ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control57))
            ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control61))
            ctrl.ID = "RptrDamageHistory"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlviewList() As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            viewList = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            ctrl.ID = "viewList"
            ctrl.Value = "View Previous"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "padding: 5px; height: 30px; width: 100px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("onclick", "ChagePageView()")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSaveButton() As Button
            Dim ctrl As Button = New Button()
            SaveButton = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "SaveButton"
            ctrl.Text = "Save[Alt+S]"
            ctrl.AccessKey = "S"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 5px; height: 30px; width: 100px;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal ctrl As Control)
            Dim pageState As HtmlInputHidden
            Dim totalAmount As HtmlInputText
            Dim desc As HtmlTextArea
            Dim damageList, damageItemView, damageHistory As Repeater
            Dim viewListButton As HtmlInputButton
            Dim saveButtonCtrl As Button
            Dim outLetCode, damageCode, userCode, decimalCount As HtmlInputHidden
            Dim damageId, outLetName, systemDate, userName As HtmlInputText
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5407, 293, True))
            pageState = __BuildControlhdn_pageState()
            parser.AddParsedSubObject(pageState)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            outLetCode = __BuildControlhdn_outLetCode()
            parser.AddParsedSubObject(outLetCode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            damageCode = __BuildControlhdn_damageCode()
            parser.AddParsedSubObject(damageCode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            userCode = __BuildControlhdn_UserCode()
            parser.AddParsedSubObject(userCode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                           "))
            decimalCount = __BuildControlhfDecimalCount()
            parser.AddParsedSubObject(decimalCount)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5700, 548, True))
            damageId = __BuildControldiv_DamageId()
            parser.AddParsedSubObject(damageId)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6248, 291, True))
            outLetName = __BuildControldiv_outLetName()
            parser.AddParsedSubObject(outLetName)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                          " & vbCrLf & "                            </td>" & vbCrLf & "                             <td>" & vbCrLf & "    Date" & vbCrLf & "                            </td>" & vbCrLf & "                             <td>" & vbCrLf & "                                 " & vbCrLf & "                                        "))
            systemDate = __BuildControldiv_systemDate()
            parser.AddParsedSubObject(systemDate)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6539, 350, True))
            userName = __BuildControldiv_UserName()
            parser.AddParsedSubObject(userName)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6889, 277, True))
            totalAmount = __BuildControltxt_Totalamount()
            parser.AddParsedSubObject(totalAmount)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7166, 319, True))
            desc = __BuildControltxt_desc()
            parser.AddParsedSubObject(desc)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7485, 280, True))
            damageList = __BuildControlRptr_DamageList()
            parser.AddParsedSubObject(damageList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & vbCrLf & "                    <div id=""div_DamageItemHistDetails"" style=""display: none"">" & vbCrLf & "                        "))
            damageItemView = __BuildControlRptr_DamageItemView()
            parser.AddParsedSubObject(damageItemView)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                    </div>" & vbCrLf & "                    <div id=""div_damageHist"" style=""display: none"">" & vbCrLf & "                        "))
            damageHistory = __BuildControlRptrDamageHistory()
            parser.AddParsedSubObject(damageHistory)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7765, 381, True))
            viewListButton = __BuildControlviewList()
            parser.AddParsedSubObject(viewListButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                        "))
            saveButtonCtrl = __BuildControlSaveButton()
            parser.AddParsedSubObject(saveButtonCtrl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8146, 315, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlDamageAspx_UpdatePanel() As UpdatePanel
            Dim ctrl As UpdatePanel = New UpdatePanel()
            DamageAspx_UpdatePanel = ctrl
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control9))
            ctrl.ID = "DamageAspx_UpdatePanel"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim ctrl As HtmlForm = New HtmlForm()
            form1 = ctrl
            ctrl.ID = "form1"
            Dim scriptManagerCtrl As ScriptManager
            Dim updatePanelCtrl As UpdatePanel
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <div id=""divMessage"" class=""divNormalMessage"" style=""display: none"">" & vbCrLf & "            Processing.. Please Wait..." & vbCrLf & "        </div>" & vbCrLf & "        <div id=""divErrorMessage"">" & vbCrLf & "        </div>" & vbCrLf & "        "))
            scriptManagerCtrl = __BuildControlDamageAspx_ScriptManager()
            parser.AddParsedSubObject(scriptManagerCtrl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8461, 501, True))
            updatePanelCtrl = __BuildControlDamageAspx_UpdatePanel()
            parser.AddParsedSubObject(updatePanelCtrl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As store_damage_aspx)
            InitializeCulture()
            Dim head As HtmlHead
            Dim form As HtmlForm
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            head = __BuildControl__control2()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8962, 22039, True))
            form = __BuildControlform1()
            parser.AddParsedSubObject(form)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            AddWrappedFileDependencies(__fileDependencies)
            Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 401887443
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
