Imports System.Configuration
Imports Cylaza.Mediware.CAS.Domain
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core
    ' The pharmacy store's documents (purchase orders, temporary GRNs, GRNs, quotations, store
    ' requests), items and parameters, read from the database that the connection string
    ' PharmacyStore names (App_Data/schema.sql).
    Public Class PharmacyStoreBLL

        ' A document's items with its supplier, unit and tax.
        Private Const LineColumns As String = "s.suc_name, l.it_code, i.itc_desc, i.unc_alias, t.txc_status, t.txc_desc, i.tx_code"
        Private Const LineTables As String = " JOIN purchase p ON p.puc_slno = l.puc_slno JOIN supplier s ON s.suc_code = p.suc_code" &
            " JOIN item i ON i.it_code = l.it_code LEFT JOIN tax t ON t.tx_code = i.tx_code WHERE l.puc_slno::text = @p0"

        ' Runs a query whose values are the parameters @p0, @p1, ... and returns its rows.
        Friend Shared Function GetTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
            Dim table As New DataTable()
            Using connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("PharmacyStore").ConnectionString)
                Using adapter As New NpgsqlDataAdapter(sql, connection)
                    For index As Integer = 0 To values.Length - 1
                        adapter.SelectCommand.Parameters.AddWithValue("p" & index, values(index))
                    Next
                    adapter.Fill(table)
                End Using
            End Using
            Return table
        End Function

        ' The counter's purchase orders (searchType PO; PendPO: those not closed with a quantity
        ' still to receive), temporary GRNs (TmpGRN) or GRNs (GRN), found by searchWise: 0 and 1
        ' the item itemId, dated dateFrom..dateTo; 2 the document's number; for GRN 3 the invoice
        ' number and 4 the number of a purchase order it receives.
        Public Function GetSupplierDetailsforCommonSearch(ByVal counter As String, ByVal searchType As String, ByVal searchWise As String, ByVal itemId As String, ByVal searchText As String, ByVal dateFrom As DateTime, ByVal dateTo As DateTime) As DataTable
            Dim sql As String = "SELECT p.puc_slno, s.suc_name, p.po_no, to_char(p.pod_date, 'DD/MM/YYYY') AS pod_date, to_char(p.pod_validupto, 'DD/MM/YYYY') AS pod_validupto," &
                " (SELECT sum(l.pdn_qty * l.pdn_rate + l.pdn_taxamt - l.pdn_disamt) FROM purchase_line l WHERE l.puc_slno = p.puc_slno) AS pon_amount," &
                " p.poc_close, p.grc_cancel, p.puc_billno, to_char(p.pud_billdate, 'DD/MM/YYYY') AS pud_billdate, p.grc_status AS grnstatus" &
                " FROM purchase p JOIN supplier s ON s.suc_code = p.suc_code WHERE p.stc_code = @p0 AND p.puc_type = @p1"
            If searchType = "PendPO" Then
                sql &= " AND p.poc_close = 'N' AND EXISTS (SELECT 1 FROM purchase_line_pending l WHERE l.puc_slno = p.puc_slno AND l.pendqty > 0)"
            End If
            Select Case searchWise
                Case "0", "1"
                    sql &= " AND EXISTS (SELECT 1 FROM purchase_line l WHERE l.puc_slno = p.puc_slno AND l.it_code = @p2)"
                Case "2"
                    sql &= " AND p.po_no = @p3"
                Case "3"
                    sql &= " AND p.puc_billno = @p3"
                Case "4"
                    sql &= " AND EXISTS (SELECT 1 FROM purchase_line l WHERE l.puc_slno = p.puc_slno AND l.pdc_doctype = 'PO' AND l.pdc_docno = @p3)"
            End Select
            If dateFrom <> DateTime.MinValue Then sql &= " AND p.pod_date BETWEEN @p4 AND @p5"
            Return GetTable(sql & " ORDER BY p.pod_date, p.po_no", counter, If(searchType = "PendPO", "PO", searchType), itemId, searchText, dateFrom, dateTo)
        End Function

        ' The item lines of a document (slno): for purchase orders and temporary GRNs what is
        ' ordered and still pending, for GRNs the documents they receive, for quotations the
        ' quantities quoted.
        Public Function GetSupplierInDetailsforCommonSearch(ByVal slno As String, ByVal searchType As String) As DataTable
            Select Case searchType
                Case "PO", "PendPO", "TmpGRN"
                    Return GetTable("SELECT l.puc_slno AS poc_slno, " & LineColumns & ", l.pdn_rate, i.itc_purtype, l.pdn_qty, i.itc_fretype, l.pdn_free, l.pendqty, l.pendfree" &
                        " FROM purchase_line_pending l" & LineTables & " ORDER BY l.pdn_slno", slno)
                Case "GRN"
                    Return GetTable("SELECT DISTINCT l.puc_slno AS poc_slno, " & LineColumns & ", l.pdc_type, l.pdc_docno, l.pdc_doctype, to_char(l.pdd_docdt, 'DD/MM/YYYY') AS pdd_docdt" &
                        " FROM purchase_line l" & LineTables & " ORDER BY i.itc_desc, l.pdc_docno", slno)
                Case "Quotation"
                    Return GetTable("SELECT l.quc_slno, l.it_code, i.itc_desc, i.mfc_desc, i.mcc_alias, l.qtytype, l.qun_qty, l.freetype, l.qun_freeqty" &
                        " FROM quotation_line l JOIN item i ON i.it_code = l.it_code WHERE l.quc_slno::text = @p0 ORDER BY l.qun_slno", slno)
            End Select
            Return New DataTable()
        End Function

        ' The details of an item (itcode) of a document (slno): for a purchase order its receipts,
        ' for temporary GRNs and GRNs its batches, for a quotation its prices.
        Public Function GetPurchaseDetailsforCommonSearch(ByVal slno As String, ByVal searchType As String, ByVal pdctype As String, ByVal itcode As String, ByVal pdcdocno As String, ByVal pdcdoctype As String) As DataTable
            Select Case searchType
                Case "PO", "PendPO"
                    Return GetTable("SELECT g.puc_type AS type, g.po_no AS pu_no, g.pod_date AS pdd_docdt, i.itc_desc, l.itc_batchno, to_char(l.itd_expdate, 'DD/MM/YYYY') AS itd_expdate, l.pdn_qty, l.pdn_free, l.pdn_rate" &
                        " FROM purchase p JOIN purchase_line l ON l.pdc_doctype = p.puc_type AND l.pdc_docno = p.po_no" &
                        " JOIN purchase g ON g.puc_slno = l.puc_slno AND g.stc_code = p.stc_code AND g.grc_cancel = 'N' JOIN item i ON i.it_code = l.it_code" &
                        " WHERE p.puc_slno::text = @p0 AND l.it_code = @p1 ORDER BY g.pod_date, l.pdn_slno", slno, itcode)
                Case "TmpGRN", "GRN"
                    Return GetTable("SELECT p.puc_type AS type, p.po_no AS pu_no, p.pod_date AS pdd_docdt, i.itc_desc, l.itc_batchno, to_char(l.itd_expdate, 'DD/MM/YYYY') AS itd_expdate," &
                        " l.pdn_barcode, l.pdn_qty, l.pdn_free, l.pdn_rate, l.pdn_taxamt, l.pdn_disamt, l.itn_mrp, l.pdn_qty * l.pdn_rate + l.pdn_taxamt - l.pdn_disamt AS value" &
                        " FROM purchase_line l JOIN purchase p ON p.puc_slno = l.puc_slno JOIN item i ON i.it_code = l.it_code" &
                        " WHERE l.puc_slno::text = @p0 AND l.it_code = @p1 ORDER BY l.pdn_slno", slno, itcode)
                Case "Quotation"
                    Return GetTable("SELECT i.itc_desc, l.qun_rate, l.qun_mrp, t.txc_desc, l.qun_taxamt, l.qun_disper, l.qun_qty * l.qun_rate * l.qun_disper / 100 AS discamount" &
                        " FROM quotation_line l JOIN item i ON i.it_code = l.it_code LEFT JOIN tax t ON t.tx_code = l.tx_code" &
                        " WHERE l.quc_slno::text = @p0 AND l.it_code = @p1 ORDER BY l.qun_slno", slno, itcode)
            End Select
            Return New DataTable()
        End Function

        ' The counter's quotations: the one numbered docNo, those holding the item itemId, and
        ' those dated dateFrom..dateTo, as far as each is given.
        Public Function GetQutationList(ByVal counter As String, ByVal dateFrom As DateTime, ByVal dateTo As DateTime, ByVal docNo As String, ByVal itemId As String) As DataTable
            Dim sql As String = "SELECT q.quc_slno, s.suc_name, q.qu_no, q.qud_date, q.qud_expiry," &
                " (SELECT sum(l.qun_qty * l.qun_rate * (1 - l.qun_disper / 100) + l.qun_taxamt) FROM quotation_line l WHERE l.quc_slno = q.quc_slno) AS qun_amount" &
                " FROM quotation q JOIN supplier s ON s.suc_code = q.suc_code WHERE q.stc_code = @p0"
            If docNo <> "" Then sql &= " AND q.qu_no = @p1"
            If itemId <> "" Then sql &= " AND EXISTS (SELECT 1 FROM quotation_line l WHERE l.quc_slno = q.quc_slno AND l.it_code = @p2)"
            If dateFrom <> DateTime.MinValue Then sql &= " AND q.qud_date BETWEEN @p3 AND @p4"
            Return GetTable(sql & " ORDER BY q.qud_date, q.qu_no", counter, docNo, itemId, dateFrom, dateTo)
        End Function

        ' The counter's request numbered srNo: its unit (OU_CODE) and key (SRC_SLNO).
        Public Function getstorereqno(ByVal srNo As String, ByVal counter As String, ByVal typ As String) As DataTable
            Return GetTable("SELECT ou_code, src_slno FROM store_request WHERE sr_no = @p0 AND stc_code = @p1", srNo, counter)
        End Function

        ' Whether the requests of the unit are issued as approved ("Y") or as requested ("N").
        Public Function getreqapprv(ByVal ouCode As String, ByVal counter As String) As String
            Dim table As DataTable = GetTable("SELECT ouc_apprv FROM org_unit WHERE ou_code = @p0", ouCode)
            Return If(table.Rows.Count = 0, "N", table.Rows(0)(0).ToString())
        End Function

        ' The item lines of a request (srcSlno), with the stock of the counter (ITN_QOH) and of the
        ' requesting unit (PQOH), and the quantity still to issue (BALQTY).
        Public Function GetRequestItemsBatches(ByVal srcSlno As String, ByVal counter As String, ByVal approve As String, ByVal ouCode As String, ByVal itcode As String, ByVal batchNo As String) As DataTable
            Return GetTable("SELECT i.itc_desc, (SELECT coalesce(sum(s.itn_qoh), 0) FROM stock s WHERE s.ou_code = @p1 AND s.it_code = l.it_code) AS itn_qoh," &
                " (SELECT coalesce(sum(s.itn_qoh), 0) FROM stock s WHERE s.ou_code = @p3 AND s.it_code = l.it_code) AS pqoh," &
                " l.srn_qty, l.iss_qty, l.it_code, l.srn_supqty, CASE WHEN @p2 = 'Y' THEN l.srn_supqty ELSE l.srn_qty END - l.iss_qty AS balqty," &
                " i.itn_strip, i.itn_pack, i.itc_alias, l.src_uomtype, l.srn_uomqty, i.mcc_batchrqd" &
                " FROM store_request_line l JOIN item i ON i.it_code = l.it_code WHERE l.src_slno::text = @p0 ORDER BY l.srn_slno", srcSlno, counter, approve, ouCode)
        End Function

        ' The counter's items whose name (or, byCode, code) starts with word: IT_CODE and a label
        ' holding code and name.
        Public Function GetItemsforCommonSearch(ByVal word As String, ByVal counter As String, ByVal byCode As Boolean) As DataTable
            Return GetTable("SELECT i.it_code, " & If(byCode, "i.it_code || ' - ' || i.itc_desc", "i.itc_desc || ' - ' || i.it_code") & " AS label FROM item i" &
                " WHERE upper(" & If(byCode, "i.it_code", "i.itc_desc") & ") LIKE @p0 || '%' AND EXISTS (SELECT 1 FROM stock s WHERE s.ou_code = @p1 AND s.it_code = i.it_code) ORDER BY 2", word, counter)
        End Function

        ' Decimals of the hospital's amounts.
        Public Function GetHospitalParam() As Integer
            Return CInt(GetTable("SELECT hon_amountdecimal FROM hospital ORDER BY ho_code LIMIT 1").Rows(0)(0))
        End Function

        ' The hospital's inventory settings: HON_DECIMAL, the decimals of quantities.
        Public Function GetInventorySettingsForHospital() As DataTable
            Return GetTable("SELECT hon_decimal FROM hospital ORDER BY ho_code LIMIT 1")
        End Function

        ' The parameters of the hospital hoCode's stores.
        Public Function LoadCommonParameters(ByVal counter As String, ByVal hoCode As String) As StoreParameterDto
            Dim table As DataTable = GetTable("SELECT hon_inventorydecimal FROM hospital WHERE ho_code = @p0", hoCode)
            Return New StoreParameterDto() With {.HON_INVENTORYDECIMAL = CInt(table.Rows(0)(0))}
        End Function
    End Class
End Namespace
