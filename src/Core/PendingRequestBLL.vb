Namespace Cylaza.Mediware.CAS.Core
    ' Store requests (indents) of the hospital's units to a store counter.
    Public Class PendingRequestBLL

        ' The counter's requests that are not fully issued: those holding the item (when one is
        ' given), dated dateFrom..dateTo (when set), and matching the condition, which is SQL on the
        ' request header STRMEDMAST appended as it stands.
        Public Function PendingRequestFetch(ByVal counter As String, ByVal dateFrom As DateTime, ByVal dateTo As DateTime, ByVal condition As String, ByVal itemId As String) As DataTable
            Dim sql As String = "SELECT STRMEDMAST.sr_no, STRMEDMAST.src_slno, STRMEDMAST.typ, STRMEDMAST.srd_date, u.ouc_desc, STRMEDMAST.src_request, STRMEDMAST.secdate" &
                " FROM store_request STRMEDMAST JOIN org_unit u ON u.ou_code = STRMEDMAST.ou_code" &
                " WHERE STRMEDMAST.stc_code = @p0 AND EXISTS (SELECT 1 FROM store_request_line l WHERE l.src_slno = STRMEDMAST.src_slno" &
                " AND l.iss_qty < CASE WHEN u.ouc_apprv = 'Y' THEN l.srn_supqty ELSE l.srn_qty END)"
            If itemId <> "" Then sql &= " AND EXISTS (SELECT 1 FROM store_request_line l WHERE l.src_slno = STRMEDMAST.src_slno AND l.it_code = @p1)"
            If dateFrom <> DateTime.MinValue Then sql &= " AND STRMEDMAST.srd_date BETWEEN @p2 AND @p3"
            Return PharmacyStoreBLL.GetTable(sql & condition & " ORDER BY STRMEDMAST.srd_date, STRMEDMAST.sr_no", counter, itemId, dateFrom, dateTo)
        End Function
    End Class
End Namespace
