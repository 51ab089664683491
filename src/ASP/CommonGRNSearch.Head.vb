Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class pharmacystore_commongrnsearch_aspx
    Inherits Global.PharmacyStore_CommonGRNSearch
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared by every instance of the page class. A constructor that finds it False loads
    ''' __stringResource and __fileDependencies; later instances reuse those shared values.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Sets the page's app-relative path. On first construction it also reads the string resource
    ''' that the template and render methods slice by offset, and registers the .aspx file as a
    ''' dependency.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/PharmacyStore/CommonGRNSearch.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            __fileDependencies = Me.GetWrappedFileDependencies(New String() {"~/PharmacyStore/CommonGRNSearch.aspx"})
            ' The flag is set only after both loads, so if either call throws, it stays False and
            ' the next constructor tries again.
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' Returning False turns off automatic wiring of handlers by name, such as Page_Load, so page
    ''' events run only through handlers attached explicitly.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As HtmlTitle
        Dim built As New HtmlTitle()
        Dim parser As IParserAccessor = built
        parser.AddParsedSubObject(New LiteralControl("Common Transaction Search"))
        Return built
    End Function

    ''' <summary>
    ''' Stylesheet link. The page sits at ~/PharmacyStore, so the relative href ../CSS resolves to
    ''' ~/CSS in the browser; rel and type are set as plain attributes.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As HtmlLink
        Dim built As New HtmlLink() With {.Href = "../CSS/EMRStyle.css"}
        CType(built, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(built, IAttributeAccessor).SetAttribute("type", "text/css")
        Return built
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As HtmlLink
        Dim built As New HtmlLink() With {.Href = "../CSS/EMRPatientRecord.css"}
        CType(built, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(built, IAttributeAccessor).SetAttribute("type", "text/css")
        Return built
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As HtmlLink
        ' jQuery UI theme stylesheet, linked the same way as the other stylesheets.
        Dim built As New HtmlLink() With {.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"}
        CType(built, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(built, IAttributeAccessor).SetAttribute("type", "text/css")
        Return built
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As HtmlLink
        Dim built As New HtmlLink() With {.Href = "../CSS/jquery-DT-pagination.css"}
        CType(built, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(built, IAttributeAccessor).SetAttribute("type", "text/css")
        Return built
    End Function

    ''' <summary>
    ''' Builds the head with the title and four stylesheet links, in that order, then replaces its
    ''' normal rendering with __Render__control2.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As HtmlHead
        Dim built As New HtmlHead("head")
        Dim parser As IParserAccessor = built
        parser.AddParsedSubObject(Me.__BuildControl__control3())
        parser.AddParsedSubObject(Me.__BuildControl__control4())
        parser.AddParsedSubObject(Me.__BuildControl__control5())
        parser.AddParsedSubObject(Me.__BuildControl__control6())
        parser.AddParsedSubObject(Me.__BuildControl__control7())
        ' With this render delegate set, the head's children reach the output only through
        ' __Render__control2.
        built.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__Render__control2))
        Return built
    End Function

    ''' <summary>
    ''' Writes each head child after a newline and indent, then script text from four
    ''' string-resource slices with values spliced between them: today's date twice and
    ''' Session("StoreCounter") twice. The slices cover 0-726, 728-3191, 3193-3437 and 3439-4940,
    ''' each starting one character past the end of the one before, so offsets and lengths must
    ''' change together.
    ''' </summary>
    Private Sub __Render__control2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        For Each child As Control In parameterContainer.Controls
            __w.Write(vbCrLf & "        ")
            child.RenderControl(__w)
        Next
        Me.WriteUTF8ResourceString(__w, 0, 727, True)
        ' Using dd/MM/yyyy with InvariantCulture keeps the slash literal whatever the server
        ' culture. DateTime.Now is the server's local time, so the dates written here are the
        ' server's, not the browser's.
        __w.Write(System.DateTime.Now.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture))
        ' This literal closes the quoted script string holding the first date and opens the one
        ' passed to $('#txtDateTo').val, so the next date lands inside that string.
        __w.Write("');" & vbCrLf & "            $('#txtDateTo').val('")
        __w.Write(System.DateTime.Now.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture))
        Me.WriteUTF8ResourceString(__w, 728, 2464, True)
        ' The session value is written through HtmlTextWriter.Write(Object), which writes its
        ' ToString text and writes nothing when the key is absent.
        __w.Write(Session("StoreCounter"))
        Me.WriteUTF8ResourceString(__w, 3193, 245, True)
        __w.Write(Session("StoreCounter"))
        Me.WriteUTF8ResourceString(__w, 3439, 1502, True)
    End Sub

    ''' <summary>
    ''' Creates the ScriptManager and keeps it in the ScriptManager1 field.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlScriptManager1() As ScriptManager
        ScriptManager1 = New ScriptManager() With {.ID = "ScriptManager1"}
        Return ScriptManager1
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""divLoadStatus"" style=""top: 40px"">" & vbCrLf & "                    Working...Please Wait..." & vbCrLf & "                </div>" & vbCrLf & "           "))
    End Sub

    ''' <summary>
    ''' UpdateProgress whose template is built by __BuildControl__control8 when instantiated and
    ''' shows the Working...Please Wait... block.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlupdateProgress1() As UpdateProgress
        updateProgress1 = New UpdateProgress() With {.ID = "updateProgress1"}
        updateProgress1.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control8))
        Return updateProgress1
    End Function

    ''' <summary>
    ''' Each hidden-field builder assigns the page field before returning, so the field and the
    ''' rendered input are the same object.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnslno() As HtmlInputHidden
        hdnslno = New HtmlInputHidden() With {.ID = "hdnslno"}
        Return hdnslno
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnwisevalue() As HtmlInputHidden
        hdnwisevalue = New HtmlInputHidden() With {.ID = "hdnwisevalue"}
        Return hdnwisevalue
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidsearchtxt() As HtmlInputHidden
        hidsearchtxt = New HtmlInputHidden() With {.ID = "hidsearchtxt"}
        Return hidsearchtxt
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidsupname() As HtmlInputHidden
        hidsupname = New HtmlInputHidden() With {.ID = "hidsupname"}
        Return hidsupname
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdndocno() As HtmlInputHidden
        hdndocno = New HtmlInputHidden() With {.ID = "hdndocno"}
        Return hdndocno
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdntypewisevlue() As HtmlInputHidden
        ' Unlike the other hidden fields, hdntypewisevlue starts with the value 0 instead of
        ' empty.
        hdntypewisevlue = New HtmlInputHidden() With {.ID = "hdntypewisevlue", .Value = "0"}
        Return hdntypewisevlue
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnpdctype() As HtmlInputHidden
        hdnpdctype = New HtmlInputHidden() With {.ID = "hdnpdctype"}
        Return hdnpdctype
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnitcode() As HtmlInputHidden
        hdnitcode = New HtmlInputHidden() With {.ID = "hdnitcode"}
        Return hdnitcode
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnitdetilcode() As HtmlInputHidden
        hdnitdetilcode = New HtmlInputHidden() With {.ID = "hdnitdetilcode"}
        Return hdnitdetilcode
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnpdcdocno() As HtmlInputHidden
        hdnpdcdocno = New HtmlInputHidden() With {.ID = "hdnpdcdocno"}
        Return hdnpdcdocno
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnpdcdoctype() As HtmlInputHidden
        hdnpdcdoctype = New HtmlInputHidden() With {.ID = "hdnpdcdoctype"}
        Return hdnpdcdoctype
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnclick() As HtmlInputHidden
        hdnclick = New HtmlInputHidden() With {.ID = "hdnclick"}
        Return hdnclick
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnsupname1() As HtmlInputHidden
        hdnsupname1 = New HtmlInputHidden() With {.ID = "hdnsupname1"}
        Return hdnsupname1
    End Function

    ''' <summary>
    ''' The search-type list posts back on change. A ListItem made from one string uses it as both
    ''' text and value, so PO, Quotation and GRN post their display text, while the other three post
    ''' short codes such as PendPO.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlddlSearchType() As DropDownList
        Dim built As New DropDownList() With {.AutoPostBack = True, .EnableViewState = True, .TabIndex = 1}
        ddlSearchType = built
        CType(built, IAttributeAccessor).SetAttribute("Style", "width: 10%;")
        built.Items.Add(New ListItem("Pending PO", "PendPO"))
        built.Items.Add(New ListItem("PO"))
        built.Items.Add(New ListItem("Indent Requisition", "IndReq"))
        built.Items.Add(New ListItem("Quotation"))
        built.Items.Add(New ListItem("Temporary GRN", "TmpGRN"))
        built.Items.Add(New ListItem("GRN"))
        built.ID = "ddlSearchType"
        Return built
    End Function

    ''' <summary>
    ''' This list posts back on change but starts with no items, so it offers nothing to choose
    ''' until items are added.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlddlsearchWise() As DropDownList
        Dim built As New DropDownList() With {.TabIndex = 2, .AutoPostBack = True}
        ddlsearchWise = built
        CType(built, IAttributeAccessor).SetAttribute("Style", "width: 10%;")
        built.ID = "ddlsearchWise"
        Return built
    End Function

    ''' <summary>
    ''' btnhidtype, btnsalesdisp and btnpurdisp are in the page but hidden by display: none.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnhidtype() As HtmlInputButton
        Dim built As New HtmlInputButton("button")
        btnhidtype = built
        built.ID = "btnhidtype"
        CType(built, IAttributeAccessor).SetAttribute("style", "display: none; width: 10%;")
        CType(built, IAttributeAccessor).SetAttribute("tabindex", "3")
        Return built
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnsalesdisp() As HtmlInputButton
        Dim built As New HtmlInputButton("button")
        btnsalesdisp = built
        built.ID = "btnsalesdisp"
        CType(built, IAttributeAccessor).SetAttribute("style", "display: none; width: 10%;")
        Return built
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnpurdisp() As HtmlInputButton
        Dim built As New HtmlInputButton("button")
        btnpurdisp = built
        built.ID = "btnpurdisp"
        CType(built, IAttributeAccessor).SetAttribute("style", "display: none; width: 10%;")
        Return built
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxthidSearchType() As HtmlInputHidden
        txthidSearchType = New HtmlInputHidden() With {.ID = "txthidSearchType"}
        Return txthidSearchType
    End Function

    ''' <summary>
    ''' Search box with browser autocomplete off; on blur it calls the client function GetNumber
    ''' with this input and 6.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtsearch() As HtmlInputText
        Dim built As New HtmlInputText("text")
        txtsearch = built
        built.ID = "txtsearch"
        CType(built, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(built, IAttributeAccessor).SetAttribute("class", "Mandatory")
        CType(built, IAttributeAccessor).SetAttribute("style", "width: 10%;")
        CType(built, IAttributeAccessor).SetAttribute("onblur", "GetNumber(this,6);")
        Return built
    End Function

    ''' <summary>
    ''' The item name and item code boxes start hidden by display: none.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtItemSearch() As HtmlInputText
        Dim built As New HtmlInputText("text")
        txtItemSearch = built
        built.ID = "txtItemSearch"
        CType(built, IAttributeAccessor).SetAttribute("class", "Mandatory")
        CType(built, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(built, IAttributeAccessor).SetAttribute("style", "width: 10%; display: none;")
        CType(built, IAttributeAccessor).SetAttribute("placeholder", "Select Item")
        Return built
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtItemcode() As HtmlInputText
        Dim built As New HtmlInputText("text")
        txtItemcode = built
        built.ID = "txtItemcode"
        CType(built, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(built, IAttributeAccessor).SetAttribute("class", "Mandatory")
        CType(built, IAttributeAccessor).SetAttribute("style", "width: 10%; display: none;")
        CType(built, IAttributeAccessor).SetAttribute("placeholder", "Select Code")
        CType(built, IAttributeAccessor).SetAttribute("tabindex", "4")
        Return built
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidItemSearch() As HtmlInputHidden
        hidItemSearch = New HtmlInputHidden() With {.ID = "hidItemSearch"}
        Return hidItemSearch
    End Function

    ''' <summary>
    ''' The date-range boxes start hidden; txtDateTo gets its value from the script that
    ''' __Render__control2 writes.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtDateFrom() As HtmlInputText
        Dim built As New HtmlInputText("text")
        txtDateFrom = built
        built.ID = "txtDateFrom"
        CType(built, IAttributeAccessor).SetAttribute("style", "width: 15%; display: none")
        CType(built, IAttributeAccessor).SetAttribute("placeholder", "Date From")
        CType(built, IAttributeAccessor).SetAttribute("tabindex", "5")
        Return built
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtDateTo() As HtmlInputText
        Dim built As New HtmlInputText("text")
        txtDateTo = built
        built.ID = "txtDateTo"
        CType(built, IAttributeAccessor).SetAttribute("style", "width: 15%; display: none")
        CType(built, IAttributeAccessor).SetAttribute("placeholder", "Date To")
        CType(built, IAttributeAccessor).SetAttribute("tabindex", "6")
        Return built
    End Function

    ''' <summary>
    ''' Hidden button that can be reached through its access key r.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlBtnSearchTemp() As HtmlInputButton
        Dim built As New HtmlInputButton("button")
        BtnSearchTemp = built
        built.ID = "BtnSearchTemp"
        CType(built, IAttributeAccessor).SetAttribute("style", "display: none;")
        CType(built, IAttributeAccessor).SetAttribute("accesskey", "r")
        Return built
    End Function

    ''' <summary>
    ''' The visible Clear button and the hidden btnClearTemp share tab index 8 and use access keys C
    ''' and c.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlimgClear() As HtmlInputButton
        Dim built As New HtmlInputButton("button")
        imgClear = built
        built.ID = "imgClear"
        built.Value = "Clear [Alt+C]"
        CType(built, IAttributeAccessor).SetAttribute("class", "NewButton")
        CType(built, IAttributeAccessor).SetAttribute("tabindex", "8")
        CType(built, IAttributeAccessor).SetAttribute("accesskey", "C")
        Return built
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnClearTemp() As HtmlInputButton
        Dim built As New HtmlInputButton("button")
        btnClearTemp = built
        built.ID = "btnClearTemp"
        CType(built, IAttributeAccessor).SetAttribute("style", "display: none;")
        CType(built, IAttributeAccessor).SetAttribute("accesskey", "c")
        CType(built, IAttributeAccessor).SetAttribute("tabindex", "8")
        Return built
    End Function

    ''' <summary>
    ''' Heading div whose text starts as Pending Requests.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldivHead() As HtmlGenericControl
        Dim built As New HtmlGenericControl("div")
        divHead = built
        built.ID = "divHead"
        CType(built, IAttributeAccessor).SetAttribute("class", "SubText")
        Dim parser As IParserAccessor = built
        parser.AddParsedSubObject(New LiteralControl("Pending Requests"))
        Return built
    End Function

    ''' <summary>
    ''' Template taken from resource offset 4942 with length 708, covering 4942 to 5649. It begins
    ''' one character past the head script's last slice, which ends at 4940.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control17(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4942, 708, True))
    End Sub
End Class
End Namespace
