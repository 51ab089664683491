' Opening the page and changing its search type (the build/start issue).
Public Class PageTests

    <Fact>
    Public Sub OpensSignedInWithSearchBarAndEmptyTables()
        Using session As New PageSession()
            ' Options reads each option's text, not its value, in page order.
            Assert.Equal("Pending PO|PO|Indent Requisition|Quotation|Temporary GRN|GRN", session.Options("ddlSearchType"))
            Assert.Equal("Item Code|Item Name|Doc#", session.Options("ddlsearchWise"))
            Assert.Contains("id=""btnSearch"" value=""Search [Alt+R]""", session.Html)
            ' The chain of startup calls that RunScript registers on the first full load.
            Assert.Contains("set();SetDataTable();updateDates();changeCombo();", session.Html)
            For Each table As String In {"tblsupGRN", "tblpurGRN", "tblDetailGRN"}
                Assert.Matches("<table id=""" & table & """[^>]*>\s*<thead>\s*<tr>\s*<th>", session.Html)
                ' Rows drops rows holding <th>, so "" means each table shows its header and no
                ' data row.
                Assert.Equal("", session.Rows(table))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub SendsSignedOutRequestToSignIn()
        Using session As New PageSession(Nothing)
            ' The client follows no redirects, so CheckSession's Found answer and its Location are
            ' seen as sent.
            Assert.Equal(Net.HttpStatusCode.Found, session.Response.StatusCode)
            Assert.Equal("/Login.aspx", session.Response.Headers.Location.ToString())
        End Using
    End Sub

    <Fact>
    Public Sub RefillsSearchByWhenSearchTypeChanges()
        Using session As New PageSession()
            ' A full postback of the list, carrying every field of the current page; the search-by
            ' options are rebuilt for GRN and rebuilt again for Quotation.
            session.PostBack("ddlSearchType", "ddlSearchType", "GRN")
            Assert.Equal("Item Code|Item Name|GRN#|Invoice#|PO#", session.Options("ddlsearchWise"))
            session.PostBack("ddlSearchType", "ddlSearchType", "Quotation")
            Assert.Equal("Item Code|Item Name|Doc#", session.Options("ddlsearchWise"))
        End Using
    End Sub

    ' The UpdatePanel's own postback gets the page's scripts too (RunScript).
    <Fact>
    Public Sub RunsPageScriptsAfterPartialPostback()
        Using session As New PageSession()
            session.PostBack("ddlSearchType", True, "ddlSearchType", "GRN")
            ' With isPartial the answer is a pipe-delimited delta, and each RunScript call shows
            ' as its own scriptStartupBlock segment ending in a semicolon.
            Assert.Contains("|scriptStartupBlock|ScriptContentNoTags|set();SetDataTable();updateDates();changeCombo();", session.Html)
            Assert.Contains("|scriptStartupBlock|ScriptContentNoTags|changecombo2();", session.Html)
            Assert.Contains(">Invoice#</option>", session.Html)
        End Using
    End Sub
End Class
