' The item look-up of the page's autocomplete (the client-side issue).
Public Class LookupTests

    <Theory>
    <InlineData("GetItemNameforCommonSearch", "PARA", "{""d"":[""P001#PARACETAMOL 500 - P001""]}")>
    <InlineData("GetItemCodeforCommonSearch", "A0", "{""d"":[""A002#A002 - AMOXICILLIN 250""]}")>
    <InlineData("GetItemNameforCommonSearch", "CETI", "{""d"":[]}")>
    Public Sub AnswersTheCountersItemsByNameOrCode(ByVal reqType As String, ByVal word As String, ByVal answer As String)
        Using session As New PageSession()
            ' The empty field set, not Nothing, makes Send post, and the handler reads only the
            ' query string. A name search labels an item name first, a code search code first, and
            ' no match gives {"d":[]}.
            session.Send("/PharmacyStore/PharmacyStoreAjaxRequest.aspx?ReqType=" & reqType & "&Word=" & word & "&stcode=TC1", New Dictionary(Of String, String))
            Assert.Equal(answer, session.Html)
        End Using
    End Sub
End Class
