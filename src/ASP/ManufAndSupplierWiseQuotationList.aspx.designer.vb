Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class pharmacystore_manufandsupplierwisequotationlist_aspx
    Inherits Global.PharmacyStore_ManufAndSupplierWiseQuotationList
    Implements System.Web.SessionState.IRequiresSessionState

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/PharmacyStore/ManufAndSupplierWiseQuotationList.aspx"
        If (__initialized = False) Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(7) As String
            dependencies(0) = "~/PharmacyStore/ManufAndSupplierWiseQuotationList.aspx"
            dependencies(1) = "~/PharmacyStore/PharmacyStore.master"
            dependencies(2) = "~/PharmacyStore/PharmacyStore.master.vb"
            dependencies(3) = "~/UIComponents/Alerts.ascx"
            dependencies(4) = "~/UIComponents/Alerts.ascx.vb"
            dependencies(5) = "~/UIComponents/ToolBar.ascx"
            dependencies(6) = "~/UIComponents/ToolBar.ascx.vb"
            dependencies(7) = "~/PharmacyStore/ManufAndSupplierWiseQuotationList.aspx.vb"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        Me.Server.ScriptTimeout = 30000000
    End Sub

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent1))
    End Sub

    Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        Me.WriteUTF8ResourceString(__w, 0, 6126, True)
        __w.Write(Date.Today.ToString("dd MMM yyyy"))
        __w.Write("');" & vbCrLf & vbCrLf & "            $('#txtSelectedDate').val('")
        __w.Write(Date.Today.ToString("dd/MM/yyyy"))
        Me.WriteUTF8ResourceString(__w, 6126, 18919, True)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div style=""top:30px;"" class=""divNormalMessage"">" & vbCrLf & "                Processing.. Please Wait...</div>" & vbCrLf & "        "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlUpdateProgress1() As UpdateProgress
        Dim __ctrl As UpdateProgress = New UpdateProgress()
        Me.UpdateProgress1 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control2))
        __ctrl.ID = "UpdateProgress1"
        __ctrl.AssociatedUpdatePanelID = "UpdatePanel2"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnCounterChange() As HtmlInputText
        Dim __ctrl As HtmlInputText = New HtmlInputText()
        Me.btnCounterChange = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "btnCounterChange"
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidPoSlno() As HtmlInputHidden
        Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidPoSlno = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidPoSlno"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlSpan1() As HtmlGenericControl
        Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("span")
        Me.Span1 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "Span1"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "UserName")
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "cursor: default; margin-left: 10px;" & vbCrLf & "                    padding-right: 25px;")
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New LiteralControl("From"))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtFrmDate() As HtmlInputText
        Dim __ctrl As HtmlInputText = New HtmlInputText()
        Me.txtFrmDate = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, IAttributeAccessor).SetAttribute("onclick", "javascript: NewCal('DoctorContentPlaceHolder_txtFrmDate', 'ddmmyyyy')")
        CType(__ctrl, IAttributeAccessor).SetAttribute("readonly", "")
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 70px;")
        __ctrl.ID = "txtFrmDate"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlSpan2() As HtmlGenericControl
        Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("span")
        Me.Span2 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "Span2"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "UserName")
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "cursor: default; margin-left: 10px;" & vbCrLf & "                    padding-right: 25px;")
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New LiteralControl("To"))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtToDate() As HtmlInputText
        Dim __ctrl As HtmlInputText = New HtmlInputText()
        Me.txtToDate = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, IAttributeAccessor).SetAttribute("onclick", "javascript: NewCal('DoctorContentPlaceHolder_txtToDate', 'ddmmyyyy')")
        CType(__ctrl, IAttributeAccessor).SetAttribute("readonly", "")
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 70px;")
        __ctrl.ID = "txtToDate"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnShow() As HtmlInputButton
        Dim __ctrl As HtmlInputButton = New HtmlInputButton()
        Me.btnShow = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "btnShow"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        CType(__ctrl, IAttributeAccessor).SetAttribute("accesskey", "H")
        CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "3")
        CType(__ctrl, IAttributeAccessor).SetAttribute("title", "Click to view list")
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 85px;margin-left:6px;height: 26px;")
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
        __ctrl.Value = "Show [Alt+H]"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtQutationId() As HtmlInputText
        Dim __ctrl As HtmlInputText = New HtmlInputText()
        Me.txtQutationId = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "Enter")
        __ctrl.ID = "txtQutationId"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(25045, 2052, True))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As DataBoundLiteralControl
        Dim __ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(14, 13)
        __ctrl.TemplateControl = Me
        __ctrl.SetStaticString(0, vbCrLf & "                                        <tr>" & vbCrLf & "                                            <td style=""width: 3%"">" & vbCrLf & "                                                ")
        __ctrl.SetStaticString(1, vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""width: 10%;"">" & vbCrLf & "                                                ")
        __ctrl.SetStaticString(2, vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""width: 10%;"">" & vbCrLf & "                                                ")
        __ctrl.SetStaticString(3, vbCrLf & "                                            </td>" & vbCrLf & "                                            <td ")
        __ctrl.SetStaticString(4, vbCrLf & "                                                title='")
        __ctrl.SetStaticString(5, "'>" & vbCrLf & "                                                ")
        __ctrl.SetStaticString(6, vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""width: 15%;"" title='")
        __ctrl.SetStaticString(7, "'>" & vbCrLf & "                                                ")
        __ctrl.SetStaticString(8, vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""width: 10%;"">" & vbCrLf & "                                                ")
        __ctrl.SetStaticString(9, vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""width: 10%; text-align: right; padding-right: 10px;"">" & vbCrLf & "                                                ")
        __ctrl.SetStaticString(10, vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""width: 10%; text-align: center;"">" & vbCrLf & "                                                <div ")
        __ctrl.SetStaticString(11, "=""""" & vbCrLf & "                                                    class=""LGShadow ExpiredStatus"">" & vbCrLf & "                                                    EX" & vbCrLf & "                                                </div>" & vbCrLf & "                                                <div ")
        __ctrl.SetStaticString(12, "=""""" & vbCrLf & "                                                    class=""LGShadow CanceledStatus"">" & vbCrLf & "                                                    CL" & vbCrLf & "                                                </div>" & vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""width: 5%;"">" & vbCrLf & "                                                <img style=""width: 16px; margin-top: 1px; padding: 2px;"" src=""../img/Edit.png""" & vbCrLf & "                                                    class=""NewButton EditButton"" title=""Click to edit Quotation"" data-qslno='")
        __ctrl.SetStaticString(13, "' />" & vbCrLf & "                                            </td>" & vbCrLf & "                                        </tr>" & vbCrLf & "                                    ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control6
        Return __ctrl
    End Function

    Public Sub __DataBind__control6(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Container = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(Container.ItemIndex + 1, Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(1, Convert.ToString(Container.DataItem("QU_NO"), Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(2, Convert.ToString(New GenFunction().GetDateString(CDate(Container.DataItem("QUD_DATE")), "dd/MM/yyyy"), Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(3, Convert.ToString(IIf(IsDBNull(Container.DataItem("SUC_NAME")), "style='width: 20%;color: #037EEA;'", "style='width: 20%;'"), Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(4, Convert.ToString(IIf(IsDBNull(Container.DataItem("SUC_NAME")), Container.DataItem("MFC_DESC"), Container.DataItem("SUC_NAME")), Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(5, Convert.ToString(IIf(IsDBNull(Container.DataItem("SUC_NAME")), Me.TrimString(Container.DataItem("MFC_DESC")), Me.TrimString(Container.DataItem("SUC_NAME"))), Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(6, Convert.ToString(Container.DataItem("QUC_DESC"), Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(7, Convert.ToString(Me.TrimString(Container.DataItem("QUC_DESC")), Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(8, Convert.ToString(Me.DateCheck(Container.DataItem("QUD_EXPIRY")), Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(9, Convert.ToString(Me.RoundAmount(Container.DataItem("QUN_AMOUNT")), Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(10, Convert.ToString(IIf(Container.DataItem("Expiry") = "Y", "", "style='display:none;'"), Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(11, Convert.ToString(IIf(Container.DataItem("QUC_CANCEL") = "Y", "", "style='display:none;'"), Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(12, Convert.ToString(Container.DataItem("QUC_slno"), Globalization.CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control5(ByVal __ctrl As Control)
        Dim __literal As DataBoundLiteralControl = Me.__BuildControl__control6()
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(__literal)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control7(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </tbody> </table>" & vbCrLf & "                                    "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlrptQuotation() As Repeater
        Dim __ctrl As Repeater = New Repeater()
        Me.rptQuotation = __ctrl
        __ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control4))
        __ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control5))
        __ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control7))
        __ctrl.ID = "rptQuotation"
        __ctrl.Visible = True
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivRpt() As HtmlGenericControl
        Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.divRpt = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "divRpt"
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "max-height: 400px; min-height: 440px; width: auto; box-sizing: border-box; display: flex;")
        Dim __repeater As Repeater
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        __repeater = Me.__BuildControlrptQuotation()
        __parser.AddParsedSubObject(__repeater)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDivCanceled() As HtmlGenericControl
        Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.DivCanceled = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "SummaryCount Canceled")
        __ctrl.ID = "DivCanceled"
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        0"))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlradCanceled() As RadioButton
        Dim __ctrl As RadioButton = New RadioButton()
        Me.radCanceled = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.GroupName = "Summery"
        __ctrl.ID = "radCanceled"
        CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDivExpired() As HtmlGenericControl
        Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.DivExpired = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "SummaryCount Expired")
        __ctrl.ID = "DivExpired"
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        0"))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlradExpired() As RadioButton
        Dim __ctrl As RadioButton = New RadioButton()
        Me.radExpired = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.GroupName = "Summery"
        __ctrl.ID = "radExpired"
        CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivtotal() As HtmlGenericControl
        Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.divtotal = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "SummaryCount Total")
        __ctrl.ID = "divtotal"
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        0"))
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlradTotal() As RadioButton
        Dim __ctrl As RadioButton = New RadioButton()
        Me.radTotal = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.GroupName = "Summery"
        __ctrl.ID = "radTotal"
        __ctrl.Checked = True
        CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnNew() As HtmlInputButton
        Dim __ctrl As HtmlInputButton = New HtmlInputButton()
        Me.btnNew = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "margin-right: 16px; height: 28px; margin-top: 1px;")
        __ctrl.ID = "btnNew"
        CType(__ctrl, IAttributeAccessor).SetAttribute("title", "Click to add new list")
        CType(__ctrl, IAttributeAccessor).SetAttribute("accesskey", "N")
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        __ctrl.Value = "Add New [Alt+N]"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control3(ByVal __ctrl As Control)
        Dim counterChange As HtmlInputText
        Dim canceledCount As HtmlGenericControl
        Dim canceledRadio As RadioButton
        Dim expiredCount As HtmlGenericControl
        Dim expiredRadio As RadioButton
        Dim totalCount As HtmlGenericControl
        Dim totalRadio As RadioButton
        Dim newButton As HtmlInputButton
        Dim poSlno As HtmlInputHidden
        Dim fromLabel As HtmlGenericControl
        Dim fromDate As HtmlInputText
        Dim toLabel As HtmlGenericControl
        Dim toDate As HtmlInputText
        Dim showButton As HtmlInputButton
        Dim quotationId As HtmlInputText
        Dim repeaterDiv As HtmlGenericControl
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        counterChange = Me.__BuildControlbtnCounterChange()
        __parser.AddParsedSubObject(counterChange)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        poSlno = Me.__BuildControlhidPoSlno()
        __parser.AddParsedSubObject(poSlno)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div id=""DivSerach""  style=""position: absolute;margin-left: 274px;margin-top: -37px;width: auto;"">" & vbCrLf & "                "))
        fromLabel = Me.__BuildControlSpan1()
        __parser.AddParsedSubObject(fromLabel)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        fromDate = Me.__BuildControltxtFrmDate()
        __parser.AddParsedSubObject(fromDate)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        toLabel = Me.__BuildControlSpan2()
        __parser.AddParsedSubObject(toLabel)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        toDate = Me.__BuildControltxtToDate()
        __parser.AddParsedSubObject(toDate)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        showButton = Me.__BuildControlbtnShow()
        __parser.AddParsedSubObject(showButton)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(27097, 616, True))
        quotationId = Me.__BuildControltxtQutationId()
        __parser.AddParsedSubObject(quotationId)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(27713, 288, True))
        repeaterDiv = Me.__BuildControldivRpt()
        __parser.AddParsedSubObject(repeaterDiv)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(28001, 1026, True))
        canceledCount = Me.__BuildControlDivCanceled()
        __parser.AddParsedSubObject(canceledCount)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div class='SummaryNote Canceled'>" & vbCrLf & "                        Cancelled</div>" & vbCrLf & "                    "))
        canceledRadio = Me.__BuildControlradCanceled()
        __parser.AddParsedSubObject(canceledRadio)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "                <div class='SummaryMain'>" & vbCrLf & "                    "))
        expiredCount = Me.__BuildControlDivExpired()
        __parser.AddParsedSubObject(expiredCount)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div class='SummaryNote Expired'>" & vbCrLf & "                        Expired</div>" & vbCrLf & "                    "))
        expiredRadio = Me.__BuildControlradExpired()
        __parser.AddParsedSubObject(expiredRadio)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "                <div id=""DivTot"" class='SummaryMain'>" & vbCrLf & "                    "))
        totalCount = Me.__BuildControldivtotal()
        __parser.AddParsedSubObject(totalCount)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div class='SummaryNote Total'>" & vbCrLf & "                        <b class='DocName'>Total Requests</b></div>" & vbCrLf & "                    "))
        totalRadio = Me.__BuildControlradTotal()
        __parser.AddParsedSubObject(totalRadio)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(29027, 738, True))
        newButton = Me.__BuildControlbtnNew()
        __parser.AddParsedSubObject(newButton)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                </div>         " & vbCrLf & "        "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlUpdatePanel2() As UpdatePanel
        Dim __ctrl As UpdatePanel = New UpdatePanel()
        Me.UpdatePanel2 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control3))
        __ctrl.ID = "UpdatePanel2"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim progress As UpdateProgress
        Dim panel As UpdatePanel
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "     " & vbCrLf & "    <div id=""divLoadStatus"" class=""divLoadStatus"" style=""display: none;"">" & vbCrLf & "        Refreshing....</div>" & vbCrLf & "    "))
        progress = Me.__BuildControlUpdateProgress1()
        __parser.AddParsedSubObject(progress)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        panel = Me.__BuildControlUpdatePanel2()
        __parser.AddParsedSubObject(panel)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As pharmacystore_manufandsupplierwisequotationlist_aspx)
        __ctrl.Title = ""
        __ctrl.EnableEventValidation = False
        __ctrl.MasterPageFile = "~/PharmacyStore/PharmacyStore.master"
        Me.InitializeCulture()
        Me.AddContentTemplate("Masterhead", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Me.AddContentTemplate("DoctorContentPlaceHolder", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
        Me.Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -800743454
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
