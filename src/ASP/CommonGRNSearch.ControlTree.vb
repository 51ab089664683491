Option Strict On
Option Explicit On

Namespace ASP
Partial Public Class pharmacystore_commongrnsearch_aspx
    Inherits Global.PharmacyStore_CommonGRNSearch

    ''' <summary>
    ''' Shared, so every instance of this page reads the same object. FrameworkInitialize hands it
    ''' to SetStringResourcePointer, and each later CreateResourceBasedLiteralControl call reads a
    ''' slice of that resource by offset and length.
    ''' </summary>
    Private Shared __stringResource As Object

    ''' <summary>
    ''' Also shared by all instances. FrameworkInitialize passes it to AddWrappedFileDependencies
    ''' only after the control tree is built, which registers the files this page depends on.
    ''' </summary>
    Private Shared __fileDependencies As Object

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this method and every builder marked the
    ''' same way. The repeater built here gets three templates, and nothing inside them exists until
    ''' the repeater instantiates them. The header and footer are instantiated once each, and the
    ''' item template once per data row when the repeater is data bound. An empty data source
    ''' therefore renders only the header and footer.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlrptDetailquotation() As Global.System.Web.UI.WebControls.Repeater
        Dim repeater As Global.System.Web.UI.WebControls.Repeater = New Global.System.Web.UI.WebControls.Repeater()
        ' Storing the instance in the page's rptDetailquotation member lets page code bind data to
        ' it by that name. The templates and ID are then set on the same object, so the member and
        ' the tree share one instance.
        rptDetailquotation = repeater
        repeater.HeaderTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control73))
        ' Each CompiledTemplateBuilder wraps a method delegate. The method runs every time the
        ' template is instantiated and receives the container control it must fill.
        repeater.ItemTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control74))
        repeater.FooterTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control76))
        ' The ID set here is the name under which the control is found and rendered. Every other
        ' builder in this class follows the same create, store, configure, return pattern.
        repeater.ID = "rptDetailquotation"
        Return repeater
    End Function

    ''' <summary>
    ''' Wraps the quotation repeater in a div whose ID is divDetailQuotation. Unlike divpurindetail,
    ''' it sets no style attribute and no TemplateControl.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControldivDetailQuotation() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim div As Global.System.Web.UI.HtmlControls.HtmlGenericControl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
        divDetailQuotation = div
        div.ID = "divDetailQuotation"
        Dim parser As Global.System.Web.UI.IParserAccessor = div
        ' Children render in the order they are added, so these whitespace literals reproduce the
        ' markup's line breaks and indentation around the repeater.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Dim quotationRepeater As Global.System.Web.UI.WebControls.Repeater = Me.__BuildControlrptDetailquotation()
        parser.AddParsedSubObject(quotationRepeater)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Return div
    End Function

    ''' <summary>
    ''' Builds the fixed-height detail container. Each child builder creates its div and stores it
    ''' in its page member before the div is added here. So once this returns, the PO, TGRN, GRN and
    ''' quotation detail divs all exist and are reachable by name.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControldivpurindetail() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim div As Global.System.Web.UI.HtmlControls.HtmlGenericControl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
        divpurindetail = div
        div.TemplateControl = Me
        div.ID = "divpurindetail"
        ' IAttributeAccessor writes the raw style attribute. With a height of 100px and overflow
        ' hidden, child content taller than 100 pixels is clipped rather than scrolled.
        CType(div, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "height: 100px; overflow: hidden; border: solid 1px #E0DCDC; margin-top: 2px;")
        Dim parser As Global.System.Web.UI.IParserAccessor = div
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                        "))
        ' Reordering these four add calls changes the order in which the detail divs appear inside
        ' the container, because render order follows insertion order.
        Dim poDiv As Global.System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControldivdetailPO()
        parser.AddParsedSubObject(poDiv)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Dim tgrnDiv As Global.System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControldivdetailTGRN()
        parser.AddParsedSubObject(tgrnDiv)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Dim grnDiv As Global.System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControldivdetailGRN()
        parser.AddParsedSubObject(grnDiv)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Dim quotationDiv As Global.System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControldivDetailQuotation()
        parser.AddParsedSubObject(quotationDiv)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Return div
    End Function

    ''' <summary>
    ''' Fills the update panel's content template. The framework calls this with the template
    ''' container as __ctrl, so every control here becomes a child of that container rather than of
    ''' the page directly. Each builder call both creates a control and assigns its page member, so
    ''' page code can reach these controls by name once the template has been instantiated.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control9(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        ' CreateResourceBasedLiteralControl emits a block of static markup held in the page's
        ' string resource. It takes an offset, a length and a flag marking the text as ASCII only.
        ' This works only because FrameworkInitialize set the resource pointer before the tree was
        ' built.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(61987, 434, True))
        Dim searchTypeList As Global.System.Web.UI.WebControls.DropDownList = Me.__BuildControlddlSearchType()
        parser.AddParsedSubObject(searchTypeList)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                                    "))
        Dim searchWiseList As Global.System.Web.UI.WebControls.DropDownList = Me.__BuildControlddlsearchWise()
        parser.AddParsedSubObject(searchWiseList)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                    "))
        Dim hidTypeButton As Global.System.Web.UI.HtmlControls.HtmlInputButton = Me.__BuildControlbtnhidtype()
        parser.AddParsedSubObject(hidTypeButton)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                    "))
        Dim salesDispButton As Global.System.Web.UI.HtmlControls.HtmlInputButton = Me.__BuildControlbtnsalesdisp()
        parser.AddParsedSubObject(salesDispButton)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                    "))
        Dim purDispButton As Global.System.Web.UI.HtmlControls.HtmlInputButton = Me.__BuildControlbtnpurdisp()
        parser.AddParsedSubObject(purDispButton)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                    "))
        Dim hidSearchTypeField As Global.System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControltxthidSearchType()
        parser.AddParsedSubObject(hidSearchTypeField)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                    "))
        Dim searchText As Global.System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControltxtsearch()
        parser.AddParsedSubObject(searchText)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                    "))
        Dim itemSearchText As Global.System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControltxtItemSearch()
        parser.AddParsedSubObject(itemSearchText)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                    "))
        Dim itemCodeText As Global.System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControltxtItemcode()
        parser.AddParsedSubObject(itemCodeText)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                    "))
        Dim itemSearchHidden As Global.System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhidItemSearch()
        parser.AddParsedSubObject(itemSearchHidden)
        ' The From and To labels are plain HTML inside a literal, not server controls, so server
        ' code cannot reference them. Client script can still find them by the ids lblFromDate and
        ' lblToDate.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                    <label for=""txtDateFrom"" style=""display: none"" id=""lblFromDate"">From:</label>" & vbCrLf & "                                    "))
        Dim dateFromText As Global.System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControltxtDateFrom()
        parser.AddParsedSubObject(dateFromText)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                    <label for=""txtDateTo"" id=""lblToDate"" style=""display: none"">To:</label>" & vbCrLf & "                                    "))
        Dim dateToText As Global.System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControltxtDateTo()
        parser.AddParsedSubObject(dateToText)
        ' btnSearch is likewise literal HTML with no server-side member. Only the buttons created
        ' through builders, such as BtnSearchTemp, imgClear and btnClearTemp, exist as server
        ' controls.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                    <input type=""button"" id=""btnSearch"" value=""Search [Alt+R]"" class=""NewButton"" tabindex=""7"" />" & vbCrLf & "                                    " & vbCrLf & vbCrLf & "                                    " & vbCrLf & "                                    "))
        Dim searchTempButton As Global.System.Web.UI.HtmlControls.HtmlInputButton = Me.__BuildControlBtnSearchTemp()
        parser.AddParsedSubObject(searchTempButton)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                    "))
        Dim clearButton As Global.System.Web.UI.HtmlControls.HtmlInputButton = Me.__BuildControlimgClear()
        parser.AddParsedSubObject(clearButton)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                    " & vbCrLf & "                                    " & vbCrLf & "                                    "))
        Dim clearTempButton As Global.System.Web.UI.HtmlControls.HtmlInputButton = Me.__BuildControlbtnClearTemp()
        parser.AddParsedSubObject(clearTempButton)
        ' A second static block from the string resource, placed between the clear-temp button and
        ' the divHead section.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(62421, 424, True))
        Dim headDiv As Global.System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControldivHead()
        parser.AddParsedSubObject(headDiv)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    "))
        ' The result sections follow in a fixed order: head, indent request, supplier head,
        ' quotation, supplier, purchase, purchase details, detail purchase, and finally
        ' divpurindetail.
        Dim indentReqDiv As Global.System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControldivIndentReq()
        parser.AddParsedSubObject(indentReqDiv)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf & vbCrLf & "                    "))
        Dim headSupplierDiv As Global.System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControldivHeadSupplier()
        parser.AddParsedSubObject(headSupplierDiv)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                     "))
        Dim quotationDiv As Global.System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControldivQuotation()
        parser.AddParsedSubObject(quotationDiv)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim supplierDiv As Global.System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControldivsuppler()
        parser.AddParsedSubObject(supplierDiv)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf & vbCrLf & "                    "))
        Dim purchaseDiv As Global.System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControldivpurchase1()
        parser.AddParsedSubObject(purchaseDiv)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim purchaseDetailsDiv As Global.System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControlpurchasedetails()
        parser.AddParsedSubObject(purchaseDetailsDiv)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim detailPurchaseDiv As Global.System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControldivdetailpurchase()
        parser.AddParsedSubObject(detailPurchaseDiv)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim purInDetailDiv As Global.System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControldivpurindetail()
        parser.AddParsedSubObject(purInDetailDiv)
        ' Closing static markup from the string resource, emitted after the last detail container.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(62845, 676, True))
    End Sub

    ''' <summary>
    ''' The panel's content is built through a template delegate that points at
    ''' __BuildControl__control9. So the search controls and result divs are created when the panel
    ''' instantiates its template, not here. During an asynchronous postback, only this panel's
    ''' contents are rendered again.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlUpdatePanel() As Global.System.Web.UI.UpdatePanel
        Dim panel As Global.System.Web.UI.UpdatePanel = New Global.System.Web.UI.UpdatePanel()
        UpdatePanel = panel
        panel.ContentTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control9))
        panel.ID = "UpdatePanel"
        Return panel
    End Function

    ''' <summary>
    ''' Builds the server form. The ScriptManager is added before the UpdateProgress and UpdatePanel
    ''' because those ASP.NET AJAX controls need a ScriptManager on the page ahead of them in the
    ''' tree. Moving it after them breaks partial rendering.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlform1() As Global.System.Web.UI.HtmlControls.HtmlForm
        Dim form As Global.System.Web.UI.HtmlControls.HtmlForm = New Global.System.Web.UI.HtmlControls.HtmlForm()
        form1 = form
        form.ID = "form1"
        Dim parser As Global.System.Web.UI.IParserAccessor = form
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(63521, 364, True))
        Dim scriptManager As Global.System.Web.UI.ScriptManager = Me.__BuildControlScriptManager1()
        parser.AddParsedSubObject(scriptManager)
        ' div1 and divMessage are static HTML literals with no server members. div1 starts hidden,
        ' and its text reads Refreshing....
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "        <div id=""div1"" class=""divLoadStatus"" style=""display: none; top: 40px"">" & vbCrLf & "            Refreshing...." & vbCrLf & "        </div>" & vbCrLf & "        "))
        Dim progress As Global.System.Web.UI.UpdateProgress = Me.__BuildControlupdateProgress1()
        parser.AddParsedSubObject(progress)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "     " & vbCrLf & "            <div id=""divMessage"" class=""divNormalMessage"" style=""display: none""></div>" & vbCrLf & "            "))
        ' The hidden fields sit inside the form but outside the UpdatePanel. Their values post
        ' back with every request, full or partial. However, changes server code makes to them are
        ' not sent to the browser by a partial postback that refreshes only the panel.
        Dim slnoHidden As Global.System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhdnslno()
        parser.AddParsedSubObject(slnoHidden)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "            "))
        Dim wiseValueHidden As Global.System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhdnwisevalue()
        parser.AddParsedSubObject(wiseValueHidden)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "            "))
        Dim searchTextHidden As Global.System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhidsearchtxt()
        parser.AddParsedSubObject(searchTextHidden)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "            "))
        Dim supNameHidden As Global.System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhidsupname()
        parser.AddParsedSubObject(supNameHidden)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "            "))
        Dim docNoHidden As Global.System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhdndocno()
        parser.AddParsedSubObject(docNoHidden)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "            "))
        Dim typeWiseHidden As Global.System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhdntypewisevlue()
        parser.AddParsedSubObject(typeWiseHidden)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "            "))
        Dim pdcTypeHidden As Global.System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhdnpdctype()
        parser.AddParsedSubObject(pdcTypeHidden)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "            "))
        Dim itCodeHidden As Global.System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhdnitcode()
        parser.AddParsedSubObject(itCodeHidden)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "            "))
        Dim itDetailCodeHidden As Global.System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhdnitdetilcode()
        parser.AddParsedSubObject(itDetailCodeHidden)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "            "))
        Dim pdcDocNoHidden As Global.System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhdnpdcdocno()
        parser.AddParsedSubObject(pdcDocNoHidden)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "            "))
        Dim pdcDocTypeHidden As Global.System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhdnpdcdoctype()
        parser.AddParsedSubObject(pdcDocTypeHidden)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "            "))
        Dim clickHidden As Global.System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhdnclick()
        parser.AddParsedSubObject(clickHidden)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "            "))
        Dim supName1Hidden As Global.System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControlhdnsupname1()
        parser.AddParsedSubObject(supName1Hidden)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "            "))
        ' The panel is added after all hidden fields, so in the rendered form every hidden input
        ' precedes the search area and result divs.
        Dim panel As Global.System.Web.UI.UpdatePanel = Me.__BuildControlUpdatePanel()
        parser.AddParsedSubObject(panel)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "       " & vbCrLf & "    "))
        Return form
    End Function

    ''' <summary>
    ''' Builds the whole page tree: the doctype and opening html literal, the head, then a body that
    ''' wraps the form. InitializeCulture runs first so culture settings are in place before any
    ''' child control is created. __ctrl is this page itself, passed in by FrameworkInitialize.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As pharmacystore_commongrnsearch_aspx)
        Me.InitializeCulture()
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
        Dim head As Global.System.Web.UI.HtmlControls.HtmlHead = Me.__BuildControl__control2()
        parser.AddParsedSubObject(head)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
        Dim form As Global.System.Web.UI.HtmlControls.HtmlForm = Me.__BuildControlform1()
        parser.AddParsedSubObject(form)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub

    ''' <summary>
    ''' The order of steps is required. Base initialization runs first, then the string resource
    ''' pointer is set so resource-based literals can be read, then the control tree is built, then
    ''' file dependencies are registered. ValidateInput turns on request validation, so posted form
    ''' values, query strings and cookies are checked for markup-like content when first read, and
    ''' an exception is thrown if any is found.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
        Me.Request.ValidateInput()
    End Sub

    ''' <summary>
    ''' Returns a fixed constant. The framework uses this hash to identify the page type when
    ''' handling view state, so the value must stay the same between rendering a page and processing
    ''' its postback.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Function GetTypeHashCode() As Integer
        Return 823892155
    End Function

    ''' <summary>
    ''' Adds no behaviour of its own. The whole request lifecycle, including the call to
    ''' FrameworkInitialize and the tree build, runs inside the base implementation.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
