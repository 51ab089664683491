Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web
Imports System.IO
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core

''' <summary>
''' Search page for pharmacy store documents with three linked result levels. The first level lists
''' the documents found for the chosen search type, the second lists the items of one selected
''' document, and the third lists detail rows. BtnSearchTemp_ServerClick fills all three levels from
''' the first matching row. btnsalesdisp and btnpurdisp refill the lower levels when the user picks
''' another row. The levels are tied together through hidden fields that travel with every postback:
''' hdnslno, hdnitcode, hdnpdctype, hdnpdcdocno, hdnpdcdoctype and hdnclick.
''' </summary>
Public Class PharmacyStore_CommonGRNSearch
    Inherits System.Web.UI.Page

    Protected WithEvents ScriptManager1 As Global.System.Web.UI.ScriptManager
    Protected WithEvents updateProgress1 As Global.System.Web.UI.UpdateProgress
    ''' <summary>
    ''' Serial number of the document currently shown at the second level. A search writes the first
    ''' row's number here, and btnsalesdisp and btnpurdisp read it back as the document to expand.
    ''' </summary>
    Protected WithEvents hdnslno As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdnwisevalue As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    ''' <summary>
    ''' Text the page posts back so it can be written into txtsearch again through client script
    ''' after every search or row pick.
    ''' </summary>
    Protected WithEvents hidsearchtxt As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidsupname As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    ''' <summary>
    ''' Never written by this class. btnpurdisp reads whatever value the page posts here as the
    ''' document number for the third-level query, and uses hdnsupname1 for its heading.
    ''' </summary>
    Protected WithEvents hdndocno As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdntypewisevlue As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    ''' <summary>
    ''' hdnpdctype, hdnpdcdocno and hdnpdcdoctype are filled from the first item row of a GRN at the
    ''' second level. fillpurdetaildata then passes them unchanged into
    ''' GetPurchaseDetailsforCommonSearch.
    ''' </summary>
    Protected WithEvents hdnpdctype As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    ''' <summary>
    ''' Item code of the selected second-level row, forwarded to the third-level query. It is
    ''' overwritten from the first item row only while hdnclick is "0".
    ''' </summary>
    Protected WithEvents hdnitcode As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdnitdetilcode As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdnpdcdocno As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdnpdcdoctype As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    ''' <summary>
    ''' Selection mode flag. It is "0" after a search or a first-level pick, so the first item of
    ''' the document becomes the selected item. It is "1" after a second-level pick (btnpurdisp), so
    ''' the item code posted by the page is kept.
    ''' </summary>
    Protected WithEvents hdnclick As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    ''' <summary>
    ''' Supplier name for the third-level heading when btnpurdisp runs. It is read but never
    ''' assigned by the server code.
    ''' </summary>
    Protected WithEvents hdnsupname1 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents ddlSearchType As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents ddlsearchWise As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents btnhidtype As Global.System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents btnsalesdisp As Global.System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents btnpurdisp As Global.System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents txthidSearchType As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents txtsearch As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtItemSearch As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtItemcode As Global.System.Web.UI.HtmlControls.HtmlInputText
    ''' <summary>
    ''' Identifier of the item picked from the item list. Searches by item code or item name
    ''' (search-wise "0" and "1") are refused while it is empty, and it is passed as ItemID to every
    ''' fetch.
    ''' </summary>
    Protected WithEvents hidItemSearch As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents txtDateFrom As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtDateTo As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents BtnSearchTemp As Global.System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents imgClear As Global.System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents btnClearTemp As Global.System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents divHead As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents rptIndentReq As Global.System.Web.UI.WebControls.Repeater
    Protected WithEvents divPending As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents divHeadIssueDetails As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents rptIssueDetail As Global.System.Web.UI.WebControls.Repeater
    Protected WithEvents divIndentReq As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents divHeadSupplier As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents rptQuotation As Global.System.Web.UI.WebControls.Repeater
    Protected WithEvents divSupQuotation As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents divQuotation As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents rptsupPO As Global.System.Web.UI.WebControls.Repeater
    Protected WithEvents divPO As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents rptsupTempGRN As Global.System.Web.UI.WebControls.Repeater
    Protected WithEvents divTempGRN As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents rptsupGRN As Global.System.Web.UI.WebControls.Repeater
    Protected WithEvents divGRN As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents divsuppler As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents divpurchase1 As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents rptpurPO As Global.System.Web.UI.WebControls.Repeater
    Protected WithEvents divpurPO As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents rptpurTempGRN As Global.System.Web.UI.WebControls.Repeater
    Protected WithEvents divpurTempGRN As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents rptpurGRN As Global.System.Web.UI.WebControls.Repeater
    Protected WithEvents divpurGRN As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents RptQuotationItems As Global.System.Web.UI.WebControls.Repeater
    Protected WithEvents Quotationitems As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents purchasedetails As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents divdetailpurchase As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents rptpurindetail As Global.System.Web.UI.WebControls.Repeater
    Protected WithEvents divdetailPO As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents rptdetailTGRN As Global.System.Web.UI.WebControls.Repeater
    Protected WithEvents divdetailTGRN As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents rptDetailGRN As Global.System.Web.UI.WebControls.Repeater
    Protected WithEvents divdetailGRN As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents rptDetailquotation As Global.System.Web.UI.WebControls.Repeater
    Protected WithEvents divDetailQuotation As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents divpurindetail As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents UpdatePanel As Global.System.Web.UI.UpdatePanel
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm

    ''' <summary>
    ''' Page-level helper used for all RunScript calls. ASP.NET builds a new page instance per
    ''' request, so it lives for one request only.
    ''' </summary>
    Dim objGenFun As New GenFunction

    Public NoDecimal As Integer

#Region "PageLoad"
    ''' <summary>
    ''' Runs on every request before the button and dropdown handlers, because ASP.NET raises
    ''' postback control events after Load. The visibility set here is therefore the baseline that
    ''' each handler switches from: supplier and GRN panels on; PO, temporary GRN, indent and
    ''' quotation panels off.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Dim objGen As New GenFunction
            objGen.CheckSession()
            objGen.RunScript(Me, "set();" & "SetDataTable();" & "updateDates();" & "changeCombo();", True)


            divPO.Visible = False
            divsuppler.Visible = True
            divTempGRN.Visible = False
            divdetailGRN.Visible = True
            divGRN.Visible = True
            divpurGRN.Visible = True
            divpurPO.Visible = False
            divpurTempGRN.Visible = False
            divdetailPO.Visible = False
            divdetailTGRN.Visible = False
            divHead.Visible = False
            divIndentReq.Visible = False
            divQuotation.Visible = False
            divDetailQuotation.Visible = False
            Quotationitems.Visible = False
            divsuppler.Visible = True
            divHeadSupplier.Visible = True
            divpurchase1.Visible = True
            divdetailpurchase.Visible = True
            ' Only the first request builds the search-wise options and the empty grids. On
            ' postbacks fillcombo runs only from a btnhidtype click or a ddlSearchType change.
            If Not Page.IsPostBack Then
                Try
                    fillcombo()


                Catch ex As Exception
                    ' A failure while filling the combo is logged here, so the outer block still
                    ' finishes and NoDecimal is still reset.
                    objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
                End Try
            End If
            NoDecimal = 0

        Catch ex As Exception
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub
#End Region

#Region "FillCombo "
    ''' <summary>
    ''' Empties the first-, second- and third-level grids, then rebuilds ddlsearchWise for the
    ''' current search type. The option codes drive validation in BtnSearchTemp_ServerClick: "0"
    ''' (item code) and "1" (item name) need a picked item and valid dates, and "2" needs a document
    ''' number. "3" (invoice) and "4" (PO) exist only for GRN. Switching from GRN to PO, for
    ''' example, shrinks the list from five options to three.
    ''' </summary>
    Private Sub fillcombo()
        Try
            FillRepeaterSup()
            FillRepeaterPur()
            FillRepeaterPurindetl()
            ' Two-column table used only as the dropdown's data source, with the code as value and
            ' the description as text.
            Dim SearchWise As New DataTable
            Dim drow As DataRow

            SearchWise.Columns.Add(New DataColumn("TypewiseCode"))
            SearchWise.Columns.Add(New DataColumn("TypewiseDesc"))

            ' Exact match: only "GRN" gets the invoice and PO options. "TmpGRN", "PO" and every
            ' other type fall to the shorter list.
            If ddlSearchType.SelectedValue = "GRN" Then
                drow = SearchWise.NewRow()
                drow("TypewiseCode") = "0"
                drow("TypewiseDesc") = "Item Code"
                SearchWise.Rows.Add(drow)
                drow = SearchWise.NewRow()
                drow("TypewiseCode") = "1"
                drow("TypewiseDesc") = "Item Name"
                SearchWise.Rows.Add(drow)

                drow = SearchWise.NewRow()
                drow("TypewiseCode") = "2"
                drow("TypewiseDesc") = "GRN#"
                SearchWise.Rows.Add(drow)
                drow = SearchWise.NewRow()
                drow("TypewiseCode") = "3"
                drow("TypewiseDesc") = "Invoice#"
                SearchWise.Rows.Add(drow)
                drow = SearchWise.NewRow()
                drow("TypewiseCode") = "4"
                drow("TypewiseDesc") = "PO#"
                SearchWise.Rows.Add(drow)

            Else


                ' Codes "0" and "1" stay at indexes 0 and 1 in both lists.
                ' ddlsearchWise_SelectedIndexChanged relies on this when it tests SelectedIndex
                ' instead of the value.
                drow = SearchWise.NewRow()
                drow("TypewiseCode") = "0"
                drow("TypewiseDesc") = "Item Code"
                SearchWise.Rows.Add(drow)
                drow = SearchWise.NewRow()
                drow("TypewiseCode") = "1"
                drow("TypewiseDesc") = "Item Name"
                SearchWise.Rows.Add(drow)

                drow = SearchWise.NewRow()
                drow("TypewiseCode") = "2"
                drow("TypewiseDesc") = "Doc#"
                SearchWise.Rows.Add(drow)

            End If

            ' DataColumn.ToString returns the column name, so these lines bind the text to
            ' TypewiseDesc and the value to TypewiseCode.
            ddlsearchWise.DataTextField = SearchWise.Columns("TypewiseDesc").ToString()
            ddlsearchWise.DataValueField = SearchWise.Columns("TypewiseCode").ToString()
            ddlsearchWise.DataSource = SearchWise
            ddlsearchWise.DataBind()
            ' Copies the selection the dropdown reports after rebinding into a hidden field, so
            ' client script can see the current search-wise code.
            hdnwisevalue.Value = ddlsearchWise.SelectedValue

            ' Headings go back to their generic text. fillsupdetaildata and fillpurdetaildata
            ' later add the supplier name in brackets.
            divpurchase1.InnerHtml = "Purchases"

            divdetailpurchase.InnerHtml = "Details of purchases"
            objGenFun.RunScript(Me, "changecombo2();", False)


        Catch ex As Exception
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Resets the third-level grids. All three are unbound first, then rptDetailGRN is bound to a
    ''' table that has column names but zero rows, so it renders without data rows. Returns True
    ''' when done. On an exception the error is logged and the function falls through, returning the
    ''' Boolean default False.
    ''' </summary>
    Private Function FillRepeaterPurindetl() As Boolean
        Try

            rptDetailGRN.DataSource = Nothing
            rptDetailGRN.DataBind()
            rptdetailTGRN.DataSource = Nothing
            rptdetailTGRN.DataBind()
            rptpurindetail.DataSource = Nothing
            rptpurindetail.DataBind()

            Dim dt As DataTable
            dt = New DataTable
            dt.Columns.Add("Type")
            dt.Columns.Add("Doc#")
            dt.Columns.Add("Doc Date")
            dt.Columns.Add("Item")
            dt.Columns.Add("Batch#")
            dt.Columns.Add("Expiry Date")
            dt.Columns.Add("Qty")
            dt.Columns.Add("Free qty")
            dt.Columns.Add("Rate")
            ' Only the GRN detail repeater gets the empty layout; the PO and temporary GRN detail
            ' repeaters stay unbound.
            rptDetailGRN.DataSource = dt
            rptDetailGRN.DataBind()

            Return True
        Catch ex As Exception
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Function

#Region "Fill repeater for Pending Req,Issue detail,Supplier details"
    ''' <summary>
    ''' Same reset for the first-level grids: the PO, temporary GRN and GRN repeaters are unbound,
    ''' and rptsupGRN gets a zero-row table. Called from fillcombo and whenever a first-level search
    ''' returns nothing.
    ''' </summary>
    Private Function FillRepeaterSup() As Boolean
        Try

            rptsupGRN.DataSource = Nothing
            rptsupGRN.DataBind()
            rptsupTempGRN.DataSource = Nothing
            rptsupTempGRN.DataBind()
            rptsupPO.DataSource = Nothing
            rptsupPO.DataBind()
            Dim dt As DataTable

            dt = New DataTable
            dt.Columns.Add("PO#")
            dt.Columns.Add("PO Date")
            dt.Columns.Add("Supplier")
            dt.Columns.Add("Tax a/c")
            dt.Columns.Add("PO Expiry Date")
            dt.Columns.Add("Amount")
            dt.Columns.Add("Close")
            rptsupGRN.DataSource = dt
            rptsupGRN.DataBind()

            Return True
        Catch ex As Exception
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Function

    ''' <summary>
    ''' Same reset for the second-level grids, leaving rptpurGRN bound to a zero-row table. Called
    ''' from fillcombo and when a document has no item rows.
    ''' </summary>
    Private Function FillRepeaterPur() As Boolean
        Try

            rptpurGRN.DataSource = Nothing
            rptpurGRN.DataBind()
            rptpurTempGRN.DataSource = Nothing
            rptpurTempGRN.DataBind()
            rptpurPO.DataSource = Nothing
            rptpurPO.DataBind()
            Dim dt As DataTable

            dt = New DataTable
            dt.Columns.Add("Sl#")
            dt.Columns.Add("Item")
            dt.Columns.Add("Unit")
            dt.Columns.Add("Tax a/c")
            dt.Columns.Add("Rate")
            dt.Columns.Add("Ordered")
            dt.Columns.Add("Pending")
            rptpurGRN.DataSource = dt
            rptpurGRN.DataBind()

            Return True
        Catch ex As Exception
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Function
#End Region

#Region "Seach Click"

    ''' <summary>
    ''' Main search handler. It validates the criteria and fetches the first-level rows for the
    ''' selected search type. It binds them to the matching repeater, takes the first row as the
    ''' selected document, and fills the lower levels from it. Finally it writes the typed search
    ''' text back into the inputs through client script.
    ''' </summary>
    Protected Sub BtnSearchTemp_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSearchTemp.ServerClick
        Dim SearchType As String
        SearchType = ddlSearchType.SelectedValue.Trim()
        Dim SearchWise As String
        SearchWise = ddlsearchWise.SelectedValue.Trim()
        Dim objPharmacy As New PharmacyStoreBLL
        Dim dt As New DataTable
        ' Nothing converts to DateTime.MinValue. For search-wise "2", "3" and "4" the dates are
        ' never parsed, so both stay at MinValue, pass the From/To check, and reach the fetch
        ' methods as MinValue.
        Dim dateFrom As DateTime = Nothing
        Dim dateTo As DateTime = Nothing
        Dim sltextfirst As String = ""
        Dim supname As String = ""
        Dim counter As String = ""
        Dim ItemID As String = ""
        Dim ItemDesc As String = ""
        Dim ItemCode As String = ""
        Dim SearchText As String = ""
        Dim SearchitemText As String = ""

        Dim objPendingRequestBLL As New PendingRequestBLL

        Try
            ' Resetting the flag to "0" lets fillsupdetaildata record the first item of the new
            ' document as the selected item.
            hdnclick.Value = "0"
            objGenFun.RunScript(Me, "$('#hdnclick').val('0')", True)
            ItemDesc = txtItemSearch.Value.Trim()
            ItemCode = txtItemcode.Value.Trim()
            SearchitemText = hidsearchtxt.Value
            ' Dates are parsed day first ("dd/MM/yyyy"), and only for item-based searches. An
            ' unparsable value stops the search with a warning before anything is fetched.
            If ddlsearchWise.SelectedValue = "0" Or ddlsearchWise.SelectedValue = "1" Then
                If Not objGenFun.ConvertToDate(txtDateFrom.Value.Trim(), dateFrom, "dd/MM/yyyy") Then
                    objGenFun.RunScript(Me, "ShowError('Warning','Invalid From Date');", True)
                    Return
                End If
                If Not objGenFun.ConvertToDate(txtDateTo.Value.Trim(), dateTo, "dd/MM/yyyy") Then
                    objGenFun.RunScript(Me, "ShowError('Warning','Invalid To Date');", True)
                    Return
                End If
            End If
            ' From must not be later than To. Equal dates pass, so a single-day range is allowed.
            If dateFrom > dateTo Then
                objGenFun.RunScript(Me, "ShowError('Warning','Not a valid date search, From date greater than To date');", True)
                Return
            End If
            ' Each required-field check below is tied to one search-wise code, so at most one of
            ' them can fire, and each returns before any fetch.
            If SearchWise = "2" And txtsearch.Value = "" Then 'doc#
                objGenFun.RunScript(Me, "ShowError('Warning','Please enter a valid Doc#..');", True)
                Return
            End If
            ' Item searches test the hidden item id, not the typed text. Text typed without
            ' picking an entry from the list leaves hidItemSearch empty, so the search is refused.
            If SearchWise = "1" And hidItemSearch.Value = "" Then
                objGenFun.RunScript(Me, "ShowError('Warning','Please select a valid item from the list');", True)
                Return
            End If
            If SearchWise = "0" And hidItemSearch.Value = "" Then
                objGenFun.RunScript(Me, "ShowError('Warning','Please select a valid Item code from the list');", True)
                Return
            End If
            If txtsearch.Value = "" And SearchWise = "3" Then 'invoice#
                objGenFun.RunScript(Me, "ShowError('Warning','Please enter a valid Invoice#..');", True)
                Return
            End If
            If SearchWise = "4" And txtsearch.Value = "" Then 'Po#
                objGenFun.RunScript(Me, "ShowError('Warning','Please enter a valid PO#..');", True)
                Return
            End If

            ' The store counter in session scopes every fetch. ItemID and SearchText are read from
            ' the controls only after validation has passed.
            counter = Session("StoreCounter")
            ItemID = hidItemSearch.Value
            ItemCode = txtItemcode.Value
            SearchText = txtsearch.Value
            objGenFun.RunScript(Me, "SetDataTable();", True)
            ' Indent requests filter by document number through a SQL fragment handed to
            ' PendingRequestFetch. Single quotes are doubled, so input AB'1 becomes SR_NO='AB''1'.
            ' Without search-wise "2" the fragment stays empty, and only the dates and the item
            ' apply.
            If SearchType = "IndReq" Then
                Dim STRSRNO As String
                STRSRNO = ""
                If SearchWise = "2" And (txtsearch.Value <> "") Then
                    STRSRNO = " AND STRMEDMAST.SR_NO='" & txtsearch.Value.Trim.Replace("'", "''") & "'"
                End If

                dt = objPendingRequestBLL.PendingRequestFetch(Session("StoreCounter"), dateFrom, dateTo, STRSRNO, ItemID)

            ElseIf SearchType = "Quotation" Then
                ' Quotations pass the trimmed search text whatever the search-wise code is.
                dt = objPharmacy.GetQutationList(Session("StoreCounter"), dateFrom, dateTo, txtsearch.Value.Trim(), ItemID)

            Else
                ' GRN, TmpGRN, PO and PendPO share one query, told apart by SearchType and
                ' SearchWise.
                dt = objPharmacy.GetSupplierDetailsforCommonSearch(counter, SearchType, SearchWise, ItemID, SearchText, dateFrom, dateTo)
            End If

            ' When rows come back, one first-level panel is made visible for the search type. PO
            ' and PendPO share the PO panel and repeater.
            If dt.Rows.Count > 0 Then
                If SearchType = "PO" Or SearchType = "PendPO" Then
                    divGRN.Visible = False
                    divTempGRN.Visible = False
                    divPO.Visible = True
                    divHead.Visible = False
                    divIndentReq.Visible = False
                    divQuotation.Visible = False
                    divsuppler.Visible = True
                    rptsupPO.DataSource = dt
                    rptsupPO.DataBind()
                ElseIf SearchType = "TmpGRN" Then
                    divGRN.Visible = False
                    divTempGRN.Visible = True
                    divPO.Visible = False
                    divHead.Visible = False
                    divIndentReq.Visible = False
                    divQuotation.Visible = False
                    divsuppler.Visible = True
                    rptsupTempGRN.DataSource = dt
                    rptsupTempGRN.DataBind()
                ElseIf SearchType = "GRN" Then
                    divGRN.Visible = True
                    divTempGRN.Visible = False
                    divPO.Visible = False
                    divHead.Visible = False
                    divIndentReq.Visible = False
                    divQuotation.Visible = False
                    divsuppler.Visible = True
                    rptsupGRN.DataSource = dt
                    rptsupGRN.DataBind()
                ElseIf SearchType = "IndReq" Then
                    rptIndentReq.DataSource = dt
                    rptIndentReq.DataBind()
                    divHead.Visible = True
                    divIndentReq.Visible = True
                    divGRN.Visible = False
                    divTempGRN.Visible = False
                    divPO.Visible = False
                    divsuppler.Visible = True
                    divQuotation.Visible = False
                ElseIf SearchType = "Quotation" Then
                    rptQuotation.DataSource = dt
                    rptQuotation.DataBind()
                    divGRN.Visible = False
                    divTempGRN.Visible = False
                    divPO.Visible = False
                    divHead.Visible = False
                    divIndentReq.Visible = False
                    divQuotation.Visible = True
                    divsuppler.Visible = False

                End If
                ' The second and third levels follow from row 0 of the result. Indent requests are
                ' expanded here directly. Quotations and purchase documents go through
                ' fillsupdetaildata and fillpurdetaildata.
                If SearchType = "IndReq" Then
                    ' Indent requests show only the issue detail, so every supplier and purchase
                    ' panel is hidden.
                    divHeadSupplier.Visible = False
                    divsuppler.Visible = False
                    divpurchase1.Visible = False
                    purchasedetails.Visible = False
                    divdetailpurchase.Visible = False
                    divpurindetail.Visible = False
                    divpurGRN.Visible = False
                    Quotationitems.Visible = False
                    Dim drSTR As DataTable
                    ' Looks up the request by the first row's SR_NO. The lookup's OU_CODE and
                    ' SRC_SLNO then feed the approval lookup and the batch query. If any of these
                    ' tables has no rows, Rows(0) throws and the outer handler logs it, leaving
                    ' the panels as set so far.
                    drSTR = objPharmacy.getstorereqno(dt.Rows(0).Item("SR_NO").ToString(), Session("StoreCounter").ToString().Trim, "")
                    Dim approve As String
                    approve = objPharmacy.getreqapprv(drSTR.Rows(0).Item("OU_CODE").ToString(), Session("StoreCounter"))
                    Dim DTINITM As DataTable
                    Dim TempITMQOH As DataTable
                    DTINITM = objPharmacy.GetRequestItemsBatches(drSTR.Rows(0).Item("SRC_SLNO").ToString(), Session("StoreCounter").ToString().Trim, approve, drSTR.Rows(0).Item("OU_CODE").ToString(), "", "")
                    ' DataView.ToTable(True, columns) keeps one row per distinct combination of
                    ' these fourteen columns, so batch rows of one item collapse into a single
                    ' item row. For example, two batches of an item whose fourteen values agree
                    ' give one row. If any listed value differs, both rows remain.
                    Dim DISTINCTITNCODEITM() As String = New String() {"ITC_DESC", "ITN_QOH", "PQOH", "SRN_QTY", "ISS_QTY", "IT_CODE", "SRN_SUPQTY", "BALQTY", "ITN_STRIP", "ITN_PACK", "ITC_ALIAS", "SRC_UOMTYPE", "SRN_UOMQTY", "MCC_BATCHRQD"}
                    Dim dv As DataView = New DataView(DTINITM)
                    TempITMQOH = dv.ToTable(True, DISTINCTITNCODEITM)

                    ' The first request becomes the selected one, and its number is kept in
                    ' hdnslno for btnsalesdisp.
                    sltextfirst = dt.Rows(0).Item("SR_NO").ToString()
                    hdnslno.Value = sltextfirst.Trim()

                    rptIssueDetail.DataSource = TempITMQOH
                    rptIssueDetail.DataBind()
                ElseIf SearchType = "Quotation" Then
                    ' Quotations take their serial from QUC_slno, purchase documents from
                    ' PUC_SLNO. The supplier name is turned to proper case for the headings, e.g.
                    ' "SUPPLIER ONE" becomes "Supplier One".
                    divsuppler.Visible = False
                    sltextfirst = dt.Rows(0).Item("QUC_slno").ToString()
                    hdnslno.Value = sltextfirst.Trim()
                    Quotationitems.Visible = True
                    supname = StrConv(dt.Rows(0).Item("SUC_NAME").ToString(), VbStrConv.ProperCase)
                    ' Order matters here. fillsupdetaildata stores the first item's code, and for
                    ' GRNs the PDC values, in hidden fields. fillpurdetaildata then reads those
                    ' fields as its query parameters. fillpurdetaildata also calls
                    ' fillsuppllierdata, which reruns the first-level query and rebinds that grid.
                    fillsupdetaildata(sltextfirst, SearchType, supname)
                    fillpurdetaildata(sltextfirst, SearchType, supname)
                Else

                    ' Purchase documents switch every supplier and purchase panel back on, undoing
                    ' what an earlier indent search hid.
                    divHeadSupplier.Visible = True
                    divsuppler.Visible = True
                    divpurchase1.Visible = True
                    purchasedetails.Visible = True
                    divdetailpurchase.Visible = True
                    divpurindetail.Visible = True
                    divpurGRN.Visible = True
                    Quotationitems.Visible = False
                    sltextfirst = dt.Rows(0).Item("PUC_SLNO").ToString()
                    hdnslno.Value = sltextfirst.Trim()
                    supname = StrConv(dt.Rows(0).Item("SUC_NAME").ToString(), VbStrConv.ProperCase)
                    fillsupdetaildata(sltextfirst, SearchType, supname)
                    fillpurdetaildata(sltextfirst, SearchType, supname)
                End If

            Else
                ' No rows: a warning is shown and the first-level grids are reset to empty. The
                ' lower grids keep the baseline set by Page_Load.
                objGenFun.RunScript(Me, "ShowError('Warning','No data available')", False)

                rptsupPO.DataSource = Nothing
                rptsupPO.DataBind()
                FillRepeaterSup()

            End If
            ' JavaScriptStringEncode escapes quotes and backslashes, so the restored text can sit
            ' inside the single-quoted script literal.
            If SearchitemText <> "" Then
                objGenFun.RunScript(Me, "$('#txtsearch').val('" & HttpUtility.JavaScriptStringEncode(SearchitemText) & "')", True)
            End If

            If ItemDesc.Trim <> "" Then
                objGenFun.RunScript(Me, "$('#txtItemSearch').val('" & HttpUtility.JavaScriptStringEncode(ItemDesc) & "')", True)
            End If

            If ItemCode.Trim <> "" Then
                objGenFun.RunScript(Me, "$('#txtItemcode').val('" & HttpUtility.JavaScriptStringEncode(ItemCode) & "')", True)
            End If
            ' hdnslno is also set through script, so the browser copy matches the value just
            ' assigned on the server.
            If sltextfirst.Trim <> "" Then
                objGenFun.RunScript(Me, "$('#hdnslno').val('" & sltextfirst.Trim & "')", True)
            End If


        Catch ex As Exception
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
        ' Reached after a search and after a logged exception. A validation Return leaves the Sub
        ' before this line, so the highlight scripts do not run in that case.
        objGenFun.RunScript(Me, "highlighttd();highlighttdPur();highlighttdDet();", True)
    End Sub

#End Region

#Region "Supplier/Purchase Detail fill"
    ''' <summary>
    ''' Reruns the first-level search from the current control values and rebinds the first-level
    ''' grid and its panel, without touching hdnslno or the lower levels. It is called at the end of
    ''' fillpurdetaildata and by btnsalesdisp, so the first-level list is rebuilt whenever the lower
    ''' levels change. It shows no warning for a missing document number or item, and no message
    ''' when nothing is found.
    ''' </summary>
    Private Sub fillsuppllierdata()
        Dim dt As New DataTable
        Dim SearchType As String = ""
        Dim SearchWise As String = ""
        Dim counter As String = ""
        Dim ItemID As String = ""
        Dim ItemDesc As String = ""
        Dim ItemCode As String = ""
        Dim SearchText As String = ""
        Dim objPharmacy As New PharmacyStoreBLL
        Dim dateFrom As DateTime = Nothing
        Dim dateTo As DateTime = Nothing
        Dim SearchitemText As String = ""
        dt = New DataTable
        counter = Session("StoreCounter")
        ItemID = hidItemSearch.Value
        SearchText = txtsearch.Value
        ItemDesc = txtItemSearch.Value.Trim()
        SearchitemText = hidsearchtxt.Value
        SearchType = ddlSearchType.SelectedValue.Trim()
        SearchWise = ddlsearchWise.SelectedValue.Trim()
        ' Same day-first parsing as the search handler. An invalid date returns with a warning
        ' before the list is rebuilt.
        If ddlsearchWise.SelectedValue = "0" Or ddlsearchWise.SelectedValue = "1" Then
            If Not objGenFun.ConvertToDate(txtDateFrom.Value.Trim(), dateFrom, "dd/MM/yyyy") Then
                objGenFun.RunScript(Me, "ShowError('Warning','Invalid From Date');", True)
                Return
            End If
            If Not objGenFun.ConvertToDate(txtDateTo.Value.Trim(), dateTo, "dd/MM/yyyy") Then
                objGenFun.RunScript(Me, "ShowError('Warning','Invalid To Date');", True)
                Return
            End If
        End If

        Dim objPendingRequestBLL As New PendingRequestBLL
        Try
            ' Same choice of fetch method as BtnSearchTemp_ServerClick, with the same quote
            ' doubling of the document number for indent requests.
            If SearchType = "IndReq" Then
                Dim STRSRNO As String
                STRSRNO = ""
                If SearchWise = "2" And (txtsearch.Value <> "") Then
                    STRSRNO = " AND STRMEDMAST.SR_NO='" & txtsearch.Value.Trim.Replace("'", "''") & "'"
                End If

                dt = objPendingRequestBLL.PendingRequestFetch(Session("StoreCounter"), dateFrom, dateTo, STRSRNO, ItemID)

            ElseIf SearchType = "Quotation" Then
                dt = objPharmacy.GetQutationList(Session("StoreCounter"), dateFrom, dateTo, txtsearch.Value.Trim(), ItemID)

            Else
                dt = objPharmacy.GetSupplierDetailsforCommonSearch(counter, SearchType, SearchWise, ItemID, SearchText, dateFrom, dateTo)
            End If

            ' Only the first-level panels and repeater are switched; the panels of the other
            ' levels keep whatever the caller left.
            If dt.Rows.Count > 0 Then
                If SearchType = "PO" Or SearchType = "PendPO" Then
                    divGRN.Visible = False
                    divTempGRN.Visible = False
                    divPO.Visible = True
                    divHead.Visible = False
                    divIndentReq.Visible = False
                    rptsupPO.DataSource = dt
                    rptsupPO.DataBind()
                    divQuotation.Visible = False
                    divsuppler.Visible = True
                ElseIf SearchType = "TmpGRN" Then
                    divGRN.Visible = False
                    divTempGRN.Visible = True
                    divPO.Visible = False
                    divHead.Visible = False
                    divIndentReq.Visible = False
                    rptsupTempGRN.DataSource = dt
                    rptsupTempGRN.DataBind()
                    divQuotation.Visible = False
                    divsuppler.Visible = True
                ElseIf SearchType = "GRN" Then
                    divGRN.Visible = True
                    divTempGRN.Visible = False
                    divPO.Visible = False
                    divHead.Visible = False
                    divIndentReq.Visible = False
                    rptsupGRN.DataSource = dt
                    rptsupGRN.DataBind()
                    divQuotation.Visible = False
                    divsuppler.Visible = True
                ElseIf SearchType = "IndReq" Then
                    rptIndentReq.DataSource = dt
                    rptIndentReq.DataBind()
                    divHead.Visible = True
                    divIndentReq.Visible = True
                    divGRN.Visible = False
                    divTempGRN.Visible = False
                    divPO.Visible = False
                    divsuppler.Visible = False
                    divQuotation.Visible = False

                ElseIf SearchType = "Quotation" Then
                    rptQuotation.DataSource = dt
                    rptQuotation.DataBind()
                    divGRN.Visible = False
                    divTempGRN.Visible = False
                    divPO.Visible = False
                    divHead.Visible = False
                    divIndentReq.Visible = False
                    divQuotation.Visible = True
                    divsuppler.Visible = False

                End If

            Else
                ' With no rows the first-level grids are reset quietly.
                rptsupPO.DataSource = Nothing
                rptsupPO.DataBind()
                FillRepeaterSup()
            End If
            If SearchitemText <> "" Then
                objGenFun.RunScript(Me, "$('#txtsearch').val('" & HttpUtility.JavaScriptStringEncode(SearchitemText) & "')", True)
            End If
            If ItemDesc.Trim <> "" Then
                objGenFun.RunScript(Me, "$('#txtItemSearch').val('" & HttpUtility.JavaScriptStringEncode(ItemDesc) & "')", True)
            End If

        Catch ex As Exception
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the second level with the item rows of document slno for the given type. It binds the
    ''' matching repeater and shows its panel, keeps the first row's PDC fields for GRNs, and names
    ''' the supplier in the heading. While hdnclick is "0", the first row's IT_CODE becomes the
    ''' selected item. Captured values are also pushed to the browser through script, and
    ''' fillpurdetaildata must run after this method when it should use them.
    ''' </summary>
    Private Sub fillsupdetaildata(Optional ByVal slno As String = "", Optional ByVal Type As String = "", Optional ByVal supliername As String = "")

        Dim dt As New DataTable
        Dim objPharmacy As New PharmacyStoreBLL
        Dim itcode As String = ""
        Dim pdcdocno As String = ""
        Dim pdcdoctype As String = ""
        Dim pdctype As String = ""
        Dim DTINITM As DataTable
        Dim TempITMQOH As DataTable
        Dim approve As String
        Dim drSTR As DataTable

        Try
            ' One query serves every type; Type only picks which repeater receives the rows.
            dt = objPharmacy.GetSupplierInDetailsforCommonSearch(slno, Type)
            If dt.Rows.Count > 0 Then
                ' PO and PendPO share the PO item repeater.
                If Type = "PO" Or Type = "PendPO" Then
                    divpurPO.Visible = True
                    divpurTempGRN.Visible = False
                    divpurGRN.Visible = False
                    Quotationitems.Visible = False
                    rptpurPO.DataSource = dt
                    rptpurPO.DataBind()

                ElseIf Type = "TmpGRN" Then
                    divpurPO.Visible = False
                    divpurTempGRN.Visible = True
                    divpurGRN.Visible = False
                    Quotationitems.Visible = False
                    rptpurTempGRN.DataSource = dt
                    rptpurTempGRN.DataBind()
                ElseIf Type = "GRN" Then
                    divpurPO.Visible = False
                    divpurTempGRN.Visible = False
                    divpurGRN.Visible = True
                    Quotationitems.Visible = False
                    rptpurGRN.DataSource = dt
                    rptpurGRN.DataBind()
                    ' Each PDC field is copied only when non-blank. A blank value leaves the
                    ' hidden field with the value posted from the previous request.
                    If Len(Trim(dt.Rows(0).Item("PDC_TYPE").ToString())) > 0 Then
                        pdctype = dt.Rows(0).Item("PDC_TYPE").ToString()
                        hdnpdctype.Value = pdctype.Trim()
                    End If

                    If Len(Trim(dt.Rows(0).Item("PDC_DOCNO").ToString())) > 0 Then
                        pdcdocno = dt.Rows(0).Item("PDC_DOCNO").ToString()
                        hdnpdcdocno.Value = pdcdocno.Trim()
                    End If
                    If Len(Trim(dt.Rows(0).Item("PDC_DOCTYPE").ToString())) > 0 Then
                        pdcdoctype = dt.Rows(0).Item("PDC_DOCTYPE").ToString()
                        hdnpdcdoctype.Value = pdcdoctype
                    End If
                ElseIf Type = "Quotation" Then
                    ' Quotation items use their own repeater and panel, and the three purchase
                    ' item panels are hidden.
                    divpurPO.Visible = False
                    divpurTempGRN.Visible = False
                    divpurGRN.Visible = False
                    Quotationitems.Visible = True
                    RptQuotationItems.DataSource = dt
                    RptQuotationItems.DataBind()

                ElseIf Type = "IndReq" Then

                    ' Indent request branch. It looks up the request by slno and binds the same
                    ' distinct item projection as the search handler. hdnslno becomes the SRC_SLNO
                    ' from the lookup rather than the number passed in.
                    drSTR = objPharmacy.getstorereqno(slno, Session("StoreCounter").ToString().Trim, "")
                    approve = objPharmacy.getreqapprv(drSTR.Rows(0).Item("OU_CODE").ToString(), Session("StoreCounter"))

                    DTINITM = objPharmacy.GetRequestItemsBatches(drSTR.Rows(0).Item("SRC_SLNO").ToString(), Session("StoreCounter").ToString().Trim, approve, drSTR.Rows(0).Item("OU_CODE").ToString(), "", "")
                    Dim DISTINCTITNCODEITM() As String = New String() {"ITC_DESC", "ITN_QOH", "PQOH", "SRN_QTY", "ISS_QTY", "IT_CODE", "SRN_SUPQTY", "BALQTY", "ITN_STRIP", "ITN_PACK", "ITC_ALIAS", "SRC_UOMTYPE", "SRN_UOMQTY", "MCC_BATCHRQD"}
                    Dim dv As DataView = New DataView(DTINITM)
                    TempITMQOH = dv.ToTable(True, DISTINCTITNCODEITM)
                    slno = drSTR.Rows(0).Item("SRC_SLNO").ToString()
                    hdnslno.Value = slno.Trim()
                    rptIssueDetail.DataSource = TempITMQOH
                    rptIssueDetail.DataBind()

                End If
                ' HtmlEncode keeps characters in the supplier name from being read as markup
                ' inside the heading.
                divpurchase1.InnerHtml = "Purchases of supplier(" & HttpUtility.HtmlEncode(supliername) & ")"
                ' Only a search or a first-level pick ("0") overwrites hdnitcode. After a
                ' second-level pick ("1") the posted item code stays, so fillpurdetaildata details
                ' the row the user chose.
                If CDbl(hdnclick.Value) = 0 Then
                    If Len(Trim(dt.Rows(0).Item("IT_CODE").ToString())) > 0 Then
                        itcode = dt.Rows(0).Item("IT_CODE").ToString()
                        hdnitcode.Value = itcode.Trim()
                    End If

                End If

            Else
                ' No item rows: the second-level grids are reset to the empty layout.
                rptpurPO.DataSource = Nothing
                rptpurPO.DataBind()
                FillRepeaterPur()
            End If
            ' Non-empty captured values are written to the browser's hidden inputs as well, so
            ' later postbacks carry them back.
            If pdctype.Trim <> "" Then
                objGenFun.RunScript(Me, "$('#hdnpdctype').val('" & pdctype & "')", True)
            End If

            If itcode.Trim <> "" Then
                objGenFun.RunScript(Me, "$('#hdnitcode').val('" & itcode & "')", True)
            End If
            If pdcdocno.Trim <> "" Then
                objGenFun.RunScript(Me, "$('#hdnpdcdocno').val('" & pdcdocno & "')", True)
            End If
            If pdcdoctype.Trim <> "" Then

                objGenFun.RunScript(Me, "$('#hdnpdcdoctype').val('" & pdcdoctype & "')", True)
            End If

        Catch ex As Exception
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the third level for document slno. The item code and PDC values come from the hidden
    ''' fields. On the search and first-level paths, fillsupdetaildata must therefore have run
    ''' first; on btnpurdisp they are the values the page posted. After binding it always calls
    ''' fillsuppllierdata to rebuild the first level. If the fetch throws, the exception is logged
    ''' and that call is skipped.
    ''' </summary>
    Private Sub fillpurdetaildata(Optional ByVal slno As String = "", Optional ByVal Type As String = "", Optional ByVal supliername As String = "")

        Dim objPharmacy As New PharmacyStoreBLL

        Dim pdctype As String = ""
        Dim itcode As String = ""
        Dim pdcdocno As String = ""
        Dim pdcdoctype As String = ""
        Dim dt As New DataTable
        Try
            pdctype = hdnpdctype.Value
            itcode = hdnitcode.Value
            pdcdocno = hdnpdcdocno.Value
            pdcdoctype = hdnpdcdoctype.Value
            dt = objPharmacy.GetPurchaseDetailsforCommonSearch(slno, Type, pdctype, itcode, pdcdocno, pdcdoctype)

            If dt.Rows.Count > 0 Then
                If Type = "PO" Or Type = "PendPO" Then
                    divDetailQuotation.Visible = False
                    divdetailPO.Visible = True
                    divdetailGRN.Visible = False
                    divdetailTGRN.Visible = False
                    divHead.Visible = False
                    divIndentReq.Visible = False
                    rptpurindetail.DataSource = dt
                    rptpurindetail.DataBind()
                ElseIf Type = "TmpGRN" Then
                    divDetailQuotation.Visible = False
                    divdetailPO.Visible = False
                    divdetailGRN.Visible = False
                    divdetailTGRN.Visible = True
                    divHead.Visible = False
                    divIndentReq.Visible = False
                    rptdetailTGRN.DataSource = dt
                    rptdetailTGRN.DataBind()
                ElseIf Type = "GRN" Then
                    divDetailQuotation.Visible = False
                    divdetailPO.Visible = False
                    divdetailGRN.Visible = True
                    divdetailTGRN.Visible = False
                    divHead.Visible = False
                    divIndentReq.Visible = False
                    rptDetailGRN.DataSource = dt
                    rptDetailGRN.DataBind()
                    ' Only the GRN branch rewrites the third-level heading with the supplier name.
                    divdetailpurchase.InnerHtml = "Details of Purchases(" & HttpUtility.HtmlEncode(supliername) & ")"
                ElseIf Type = "Quotation" Then
                    divDetailQuotation.Visible = True
                    divdetailPO.Visible = False
                    divdetailGRN.Visible = False
                    divdetailTGRN.Visible = False
                    divHead.Visible = False
                    divIndentReq.Visible = False
                    rptDetailquotation.DataSource = dt
                    rptDetailquotation.DataBind()
                End If
            Else
                ' No detail rows: the detail grids are reset, and rptDetailGRN is left with the
                ' empty column layout.
                rptpurindetail.DataSource = Nothing
                rptpurindetail.DataBind()
                FillRepeaterPurindetl()
            End If
            ' Rebuilds the first-level list even when no detail rows were found.
            fillsuppllierdata()
        Catch ex As Exception
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

#End Region

#Region "Btn Referesh Dropdwon List"
    ''' <summary>
    ''' Posted by a hidden button. It rebuilds the search-wise options for the current search type
    ''' and empties every grid.
    ''' </summary>
    Protected Sub btnhidtype_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnhidtype.ServerClick
        fillcombo()
    End Sub

#End Region

#Region "DDL SearchWise SelectedIndexchange"
    ''' <summary>
    ''' Moves focus to the input that matches the new search mode and clears the item id and the
    ''' search texts. This stops an item picked under the previous mode from satisfying the checks
    ''' of the new one. txtItemcode is left as posted.
    ''' </summary>
    Protected Sub ddlsearchWise_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddlsearchWise.SelectedIndexChanged


        ' SelectedIndex 0 and 1 are the item code and item name options in both lists built by
        ' fillcombo.
        If ddlsearchWise.SelectedIndex = 0 Then
            objGenFun.RunScript(Me, "$('#txtItemcode').focus();", True)
        ElseIf ddlsearchWise.SelectedIndex = 1 Then
            objGenFun.RunScript(Me, "$('#txtItemSearch').focus();", True)
        End If

        ' Registered for every selection, after the item-specific focus script.
        objGenFun.RunScript(Me, "$('#txtsearch').focus();", True)
        hidItemSearch.Value = ""
        txtsearch.Value = ""
        txtItemSearch.Value = ""
    End Sub
#End Region

#Region "DDL SearchType SelectedIndexchange"
    ''' <summary>
    ''' A new search type rebuilds the search-wise list, since GRN offers five options and the other
    ''' types three. fillcombo also resets all grids, so results of the previous type disappear.
    ''' </summary>
    Protected Sub ddlSearchType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddlSearchType.SelectedIndexChanged
        objGenFun.RunScript(Me, "$('#ddlsearchWise').focus();", True)
        divIndentReq.Visible = False
        divsuppler.Visible = True
        purchasedetails.Visible = True
        divpurindetail.Visible = True
        fillcombo()
    End Sub
#End Region

    ''' <summary>
    ''' Handles a pick in the first-level list: hdnslno and hidsupname carry the chosen document and
    ''' supplier. hdnclick goes back to "0", so the first item of that document becomes the selected
    ''' item.
    ''' </summary>
    Protected Sub btnsalesdisp_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnsalesdisp.ServerClick
        Try
            hdnclick.Value = "0"
            objGenFun.RunScript(Me, "$('#hdnclick').val('0')", True)
            Dim SearchType As String
            SearchType = ddlSearchType.SelectedValue.Trim()

            ' Indent requests have no supplier or purchase detail, so only the issue detail is
            ' rebuilt.
            If SearchType = "IndReq" Then
                fillIndentdetaildata(hdnslno.Value.Trim(), SearchType.Trim(), hidsupname.Value)
            Else
                ' Same order as in the search handler. fillpurdetaildata also calls
                ' fillsuppllierdata, so for non-indent types the first-level query runs twice in
                ' this handler: once there and once below.
                fillsupdetaildata(hdnslno.Value.Trim(), SearchType.Trim(), hidsupname.Value)
                fillpurdetaildata(hdnslno.Value.Trim(), SearchType.Trim(), hidsupname.Value)

            End If
            Dim ItemDesc As String = ""
            Dim SearchitemText As String = ""
            ItemDesc = txtItemSearch.Value.Trim()
            SearchitemText = hidsearchtxt.Value
            If SearchitemText <> "" Then
                objGenFun.RunScript(Me, "$('#txtsearch').val('" & HttpUtility.JavaScriptStringEncode(SearchitemText) & "')", True)
            End If

            If ItemDesc.Trim <> "" Then
                objGenFun.RunScript(Me, "$('#txtItemSearch').val('" & HttpUtility.JavaScriptStringEncode(ItemDesc) & "')", True)
            End If

            ' Rebuilds the first-level list with the current criteria after the lower levels have
            ' been refilled.
            fillsuppllierdata()


        Catch ex As Exception
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
        objGenFun.RunScript(Me, "highlighttd();highlighttdPur();highlighttdDet();", True)
    End Sub

    ''' <summary>
    ''' Handles a pick in the second-level list. hdnclick is set to "1" first, so fillsupdetaildata
    ''' keeps the posted hdnitcode instead of taking the first item again.
    ''' </summary>
    Protected Sub btnpurdisp_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnpurdisp.ServerClick
        hdnclick.Value = "1"
        objGenFun.RunScript(Me, "$('#hdnclick').val('1')", True)

        Try
            Dim SearchType As String
            SearchType = ddlSearchType.SelectedValue.Trim()
            ' The third level is filled first, from hdndocno and hdnsupname1 as posted by the
            ' page. The second level is then rebound for the document still held in hdnslno, under
            ' its own supplier name.
            fillpurdetaildata(hdndocno.Value.Trim, SearchType.Trim(), hdnsupname1.Value)
            fillsupdetaildata(hdnslno.Value.Trim(), SearchType.Trim(), hidsupname.Value)

        Catch ex As Exception
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
        objGenFun.RunScript(Me, "highlighttd();highlighttdPur();highlighttdDet();", True)
    End Sub

    ''' <summary>
    ''' Formats a bound date as day/month/year text. DBNull becomes an empty string instead of
    ''' reaching the date formatter.
    ''' </summary>
    Protected Function DateCheck(ByVal Data As Object) As String
        If IsDBNull(Data) Then
            DateCheck = ""
        Else
            Dim objGen As New GenFunction
            DateCheck = objGen.GetDateString(Data, "dd/MM/yyyy")
        End If
    End Function

    ''' <summary>
    ''' Formats an amount with the decimal count returned by GetHospitalParam; the initial 2 is
    ''' always replaced. Input must convert with CDbl, so DBNull or non-numeric text throws.
    ''' Grouping follows the default setting, e.g. 1234.5 with 2 decimals shows as 1,234.50 under a
    ''' culture that groups with commas. Each call performs its own parameter lookup.
    ''' </summary>
    Protected Function RoundAmount(ByVal Input As Object) As String
        Dim ObjStore As New PharmacyStoreBLL
        Dim HONDecimal As Integer = 2
        HONDecimal = ObjStore.GetHospitalParam()
        RoundAmount = FormatNumber(CDbl(Input), HONDecimal)
    End Function


    ''' <summary>
    ''' Formats a quantity with HON_DECIMAL decimals from the first row of the inventory settings,
    ''' or 2 when that value is blank; DBNull is shown as zero. Digit grouping is off, so 1234.567
    ''' with HON_DECIMAL 2 gives 1234.57. The settings table must have at least one row, and each
    ''' call queries it again.
    ''' </summary>
    Protected Function FormatQty(ByVal Val As Object) As String
        Dim objStore As New PharmacyStoreBLL
        Dim dt As DataTable
        dt = objStore.GetInventorySettingsForHospital()
        If dt.Rows(0).Item("HON_DECIMAL").ToString().Trim().Length > 0 Then
            If IsDBNull(Val) Then
                FormatQty = FormatNumber(0, CInt(dt.Rows(0).Item("HON_DECIMAL")), TriState.UseDefault, TriState.UseDefault, False)
            Else
                FormatQty = FormatNumber(CDbl(Val), CInt(dt.Rows(0).Item("HON_DECIMAL")), TriState.UseDefault, TriState.UseDefault, False)
            End If
        Else
            If IsDBNull(Val) Then
                FormatQty = FormatNumber(0, 2, TriState.UseDefault, TriState.UseDefault, False)
            Else
                FormatQty = FormatNumber(CDbl(Val), 2, TriState.UseDefault, TriState.UseDefault, False)
            End If
        End If
    End Function

    ''' <summary>
    ''' Formats a rate with the HON_INVENTORYDECIMAL decimals loaded for the session's store counter
    ''' and HoCode. DBNull becomes zero, and there is no digit grouping, e.g. 12.5 with 3 decimals
    ''' gives 12.500. The parameters are loaded again on every call.
    ''' </summary>
    Protected Function formatRate(ByVal Val As Object) As String
        Dim StoreParameters As StoreParameterDto
        Dim ObjSales As New PharmacyStoreBLL()
        StoreParameters = ObjSales.LoadCommonParameters(Session("StoreCounter"), Session("HoCode"))
        If IsDBNull(Val) Then
            formatRate = FormatNumber(0, Convert.ToInt32(StoreParameters.HON_INVENTORYDECIMAL), TriState.UseDefault, TriState.UseDefault, False)
        Else
            formatRate = FormatNumber(CDbl(Val), Convert.ToInt32(StoreParameters.HON_INVENTORYDECIMAL), TriState.UseDefault, TriState.UseDefault, False)
        End If
    End Function

#Region "Fill Indent Request Issue detail"
    ''' <summary>
    ''' Rebuilds the issue detail of indent request slno without any supplier or purchase data;
    ''' btnsalesdisp uses it when the search type is IndReq. The request row, its approval value and
    ''' its item batches are looked up in turn. Batches are collapsed to one row per item by the
    ''' same fourteen-column projection, and every supplier and purchase panel is hidden.
    ''' </summary>
    Private Sub fillIndentdetaildata(Optional ByVal slno As String = "", Optional ByVal Type As String = "", Optional ByVal supliername As String = "")
        Dim dt As New DataTable
        Dim objPharmacy As New PharmacyStoreBLL
        Dim itcode As String = ""
        Dim pdcdocno As String = ""
        Dim pdcdoctype As String = ""
        Dim pdctype As String = ""
        Dim DTINITM As DataTable
        Dim TempITMQOH As DataTable
        Dim approve As String
        Dim drSTR As DataTable
        Try
            ' Each lookup uses Rows(0) of the previous result. An unknown slno therefore makes
            ' Rows(0) throw, and the handler below logs it before any grid or panel has changed.
            drSTR = objPharmacy.getstorereqno(slno, Session("StoreCounter").ToString().Trim, "")
            approve = objPharmacy.getreqapprv(drSTR.Rows(0).Item("OU_CODE").ToString(), Session("StoreCounter"))

            DTINITM = objPharmacy.GetRequestItemsBatches(drSTR.Rows(0).Item("SRC_SLNO").ToString(), Session("StoreCounter").ToString().Trim, approve, drSTR.Rows(0).Item("OU_CODE").ToString(), "", "")
            Dim DISTINCTITNCODEITM() As String = New String() {"ITC_DESC", "ITN_QOH", "PQOH", "SRN_QTY", "ISS_QTY", "IT_CODE", "SRN_SUPQTY", "BALQTY", "ITN_STRIP", "ITN_PACK", "ITC_ALIAS", "SRC_UOMTYPE", "SRN_UOMQTY", "MCC_BATCHRQD"}
            Dim dv As DataView = New DataView(DTINITM)
            TempITMQOH = dv.ToTable(True, DISTINCTITNCODEITM)
            ' hdnslno keeps the number passed in, unlike fillsupdetaildata, which stores the
            ' lookup's SRC_SLNO.
            hdnslno.Value = slno.Trim()
            rptIssueDetail.DataSource = TempITMQOH
            rptIssueDetail.DataBind()

            divHeadSupplier.Visible = False
            divsuppler.Visible = False
            divpurchase1.Visible = False
            purchasedetails.Visible = False
            divdetailpurchase.Visible = False
            divpurindetail.Visible = False
            divpurGRN.Visible = False
            Quotationitems.Visible = False

            ' With hdnclick at "0", the first distinct item becomes the selected item. An empty
            ' batch result makes Rows(0) throw here, and the exception is logged after the grid
            ' and panels have already been updated.
            If CDbl(hdnclick.Value) = 0 Then
                If Len(Trim(TempITMQOH.Rows(0).Item("IT_CODE").ToString())) > 0 Then
                    itcode = TempITMQOH.Rows(0).Item("IT_CODE").ToString()
                    hdnitcode.Value = itcode.Trim()
                End If
            End If

            If pdctype.Trim <> "" Then
                objGenFun.RunScript(Me, "$('#hdnpdctype').val('" & pdctype & "')", True)
            End If

            If itcode.Trim <> "" Then
                objGenFun.RunScript(Me, "$('#hdnitcode').val('" & itcode & "')", True)
            End If
            If pdcdocno.Trim <> "" Then
                objGenFun.RunScript(Me, "$('#hdnpdcdocno').val('" & pdcdocno & "')", True)
            End If
            If pdcdoctype.Trim <> "" Then

                objGenFun.RunScript(Me, "$('#hdnpdcdoctype').val('" & pdcdoctype & "')", True)
            End If

        Catch ex As Exception
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
#End Region
End Class
