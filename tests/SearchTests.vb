' The searches, row picks and refusals of the page (the data-layer issue), on TestData.sql.
Public Class SearchTests

    ' Each type found by its number: the documents (first row), their first one's lines and the
    ' first line's details, and only counter TC1's (TC2 has a PO 000101 too).
    <Theory>
    <InlineData("PendPO", "2", "000101", "tblsupPO", "|000101|02/11/2026|Acme Pharma|31/12/2026|472.50||", "tblpurPO", "1|Paracetamol 500|TAB|GST 5%|2.50|Box 100.00|Box 10.00|Box 40.00|Box 5.00", "tblpurindetail", "GRN|000201|10/11/2026|Paracetamol 500|B1|31/12/2027|60.00|5.00|2.50")>
    <InlineData("PO", "2", "000102", "tblsupPO", "|000102|03/11/2026|Zenith Traders||30.00||", "tblpurPO", "1|Cetirizine 10|TAB|GST 5%|1.00|Box 30.00|Box 0.00|Box 0.00|Box 0.00", "tblpurindetail", "GRN|000202|11/11/2026|Cetirizine 10|C1|31/05/2027|30.00|0.00|1.00")>
    <InlineData("TmpGRN", "2", "000301", "tblsupTempGRN", "|000301|12/11/2026|Acme Pharma||50.00||", "tblpurTempGRN", "1|Amoxicillin 250|CAP|GST 5%|10.00|Box 5.00|0|Box 5|Box 0.00", "tbldetailTGRN", "TmpGRN|000301|12/11/2026|Amoxicillin 250|B9|31/01/2027|5.00|0.00|10.00")>
    <InlineData("GRN", "2", "000201", "tblsupGRN", "|000201|10/11/2026|Acme Pharma|INV-9|09/11/2026|157.50|", "tblpurGRN", "1|PO|000101|02/11/2026|Paracetamol 500|TAB|GST 5%", "tblDetailGRN", "B1|31/12/2027||60.00|5.00|2.50|7.50|0.00|4.00|157.50")>
    <InlineData("GRN", "3", "INV-10", "tblsupGRN", "|000202|11/11/2026|Zenith Traders|INV-10|11/11/2026|30.00|", "tblpurGRN", "1|PO|000102|03/11/2026|Cetirizine 10|TAB|GST 5%", "tblDetailGRN", "C1|31/05/2027||30.00|0.00|1.00|0.00|0.00|2.00|30.00")>
    <InlineData("GRN", "4", "000103", "tblsupGRN", "|000203|13/11/2026|Acme Pharma|INV-11|13/11/2026|10.00|", "tblpurGRN", "1|PO|000103|04/11/2026|Paracetamol 500|TAB|GST 5%", "tblDetailGRN", "B2|30/06/2028||4.00|0.00|2.50|0.00|0.00|4.00|10.00")>
    <InlineData("Quotation", "2", "000401", "tblQuotation", "|000401|05/11/2026|Acme Pharma|05/12/2026|21.38|", "tblQuotationItems", "1|PARACETAMOL 500|Cipla|PCM|Box|10.000|Box|1", "tblDetailquotation", "1|PARACETAMOL 500|2.25|4.5000|GST 5%|1.125|10.000|2.250")>
    <InlineData("IndReq", "2", "000501", "tblIndentReq", "|000501|06/11/2026|Ward One|Nurse Joy|08/11/2026|", "tblIssueDetail", "|PCM|PARACETAMOL 500|150|5|Box|2|20", "tblpurindetail", "")>
    Public Sub FindsEachTypeByNumber(ByVal searchType As String, ByVal searchWise As String, ByVal number As String, ByVal documents As String, ByVal document As String, ByVal lines As String, ByVal line As String, ByVal details As String, ByVal detail As String)
        Using session As New PageSession()
            ' Search posts three times, so each step sees the list that the step before rebuilt;
            ' the number goes into both txtsearch and hidsearchtxt. In GRN, search by 3 matches
            ' invoice INV-10 and search by 4 the PO 000103, each giving the GRN behind it.
            session.Search(searchType, searchWise, "txtsearch", number, "hidsearchtxt", number)
            ' Rows joins cells with "|", so the leading empty field is a first cell without text.
            Assert.Equal(document, session.Rows(documents))
            ' Only the first line is compared, as a document can hold several.
            Assert.Equal(line, session.Rows(lines).Split(CChar(vbLf))(0))
            ' An indent request fills tblIssueDetail and leaves tblpurindetail empty, hence "".
            Assert.Equal(detail, session.Rows(details))
            Assert.Equal("", session.Warning())
        End Using
    End Sub

    ' Each type found by an item (0 code, 1 name) within the dates: its documents' numbers.
    <Theory>
    <InlineData("PendPO", "0", "P001", "tblsupPO", "000101")>
    <InlineData("PO", "1", "P001", "tblsupPO", "000101 000103")>
    <InlineData("TmpGRN", "0", "A002", "tblsupTempGRN", "000301")>
    <InlineData("GRN", "1", "P001", "tblsupGRN", "000201 000203")>
    <InlineData("Quotation", "0", "P001", "tblQuotation", "000401")>
    <InlineData("IndReq", "1", "P001", "tblIndentReq", "000501")>
    Public Sub FindsEachTypeByItemWithinDates(ByVal searchType As String, ByVal searchWise As String, ByVal item As String, ByVal documents As String, ByVal numbers As String)
        Using session As New PageSession()
            ' Dates are day/month/year, and the item is given by its code in hidItemSearch even
            ' for a name search (1).
            session.Search(searchType, searchWise, "hidItemSearch", item, "txtDateFrom", "01/11/2026", "txtDateTo", "30/11/2026")
            ' Field 1 of each row is the number: P001 by name finds POs 000101 and 000103, while
            ' pending POs by code keep only 000101.
            Assert.Equal(numbers, String.Join(" ", From row In session.Rows(documents).Split(CChar(vbLf)) Select row.Split("|"c)(1)))
            ' The latest document these cases find is GRN 000203 of 13/11/2026, so a range
            ' starting 14/11 finds nothing.
            session.Search(searchType, searchWise, "hidItemSearch", item, "txtDateFrom", "14/11/2026", "txtDateTo", "30/11/2026")
            Assert.Equal("No data available", session.Warning())
        End Using
    End Sub

    <Fact>
    Public Sub PickingADocumentAndALineShowsTheirLinesAndDetails()
        Using session As New PageSession()
            session.Search("PO", "0", "hidItemSearch", "P001", "txtDateFrom", "01/11/2026", "txtDateTo", "30/11/2026")
            ' hdnslno picks PO 000103 as "103"; the postback carries over the fields of the
            ' searched page.
            session.PostBack("btnsalesdisp", "hdnslno", "103", "hidsupname", "Acme Pharma")
            Assert.Equal("1|Paracetamol 500|TAB|GST 5%|2.50|Box 10.00|Box 0.00|Box 6.00|Box 0.00", session.Rows("tblpurPO"))
            ' The PO's one receipt: GRN 000203, batch B2, 4.00 received.
            Assert.Equal("GRN|000203|13/11/2026|Paracetamol 500|B2|30/06/2028|4.00|0.00|2.50", session.Rows("tblpurindetail"))
            session.PostBack("btnsalesdisp", "hdnslno", "101", "hidsupname", "Acme Pharma")
            ' Back on PO 101, picking its item A002 lists the temporary GRN 000301 for that item.
            session.PostBack("btnpurdisp", "hdndocno", "101", "hdnsupname1", "Acme Pharma", "hdnitcode", "A002")
            Assert.Equal("TmpGRN|000301|12/11/2026|Amoxicillin 250|B9|31/01/2027|5.00|0.00|10.00", session.Rows("tblpurindetail"))
            ' The heading names the supplier that was posted with the pick.
            Assert.Contains("Purchases of supplier(Acme Pharma)", session.Html)
        End Using
    End Sub

    <Fact>
    Public Sub PickingARequestShowsItsIssueDetails()
        Using session As New PageSession()
            session.Search("IndReq", "2", "txtsearch", "000501")
            ' Here hdnslno takes the full number 000501, and the issue lines match those found by
            ' number.
            session.PostBack("btnsalesdisp", "hdnslno", "000501")
            Assert.Equal("|PCM|PARACETAMOL 500|150|5|Box|2|20", session.Rows("tblIssueDetail"))
        End Using
    End Sub

    ' A PO fully received (000102) or closed (000103) is not pending; nor is a fully issued request.
    <Theory>
    <InlineData("PendPO", "000102")>
    <InlineData("PendPO", "000103")>
    <InlineData("IndReq", "000502")>
    Public Sub LeavesOutWhatIsNoLongerPending(ByVal searchType As String, ByVal number As String)
        Using session As New PageSession()
            ' Search by 2 is the document number, and the dropped PO or request gives the same
            ' warning as an unknown number.
            session.Search(searchType, "2", "txtsearch", number)
            Assert.Equal("No data available", session.Warning())
        End Using
    End Sub

    ''' <summary>
    ''' The Doc# and item cases blank the field that their search by needs; the date case puts From
    ''' 30/11 after To 01/11; 999999 is a well-formed number with no document.
    ''' </summary>
    <Theory>
    <InlineData("2", "Please enter a valid Doc#..", "txtsearch", "")>
    <InlineData("1", "Please select a valid item from the list", "hidItemSearch", "")>
    <InlineData("0", "Not a valid date search, From date greater than To date", "txtDateFrom", "30/11/2026")>
    <InlineData("2", "No data available", "txtsearch", "999999")>
    Public Sub RefusesASearchWithAWarning(ByVal searchWise As String, ByVal warning As String, ByVal field As String, ByVal value As String)
        Using session As New PageSession()
            ' Every case searches PO with a valid item and dates, then sets one field last, which
            ' replaces any earlier value of that name because PostBack assigns the pairs in order.
            session.Search("PO", searchWise, "hidItemSearch", "P001", "txtDateFrom", "01/11/2026", "txtDateTo", "01/11/2026", field, value)
            Assert.Equal(warning, session.Warning())
            ' No row carries data-slno, so a refused search renders no document.
            Assert.DoesNotContain("data-slno=", session.Html)
        End Using
    End Sub
End Class
