Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports System.Web
Imports Npgsql

' A browser's session with the Common Transaction Search page as the host (run.sh) serves it:
' signs in through the stand-in, then posts the page's form back as its controls do.
Public Class PageSession
    Implements IDisposable

    Public Const Site As String = "http://127.0.0.1:8480"
    Public Const PagePath As String = "/PharmacyStore/CommonGRNSearch.aspx"
    Private Shared ReadOnly Folder As String = AppDomain.CurrentDomain.BaseDirectory
    Private Shared ReadOnly LogFile As String = Path.Combine(Folder, "..", "..", "src", "App_Data", "error.log")
    Private Shared ReadOnly Seeded As New Lazy(Of Boolean)(AddressOf Seed)
    Private ReadOnly client As New HttpClient(New HttpClientHandler() With {.CookieContainer = New CookieContainer(), .AllowAutoRedirect = False})

    Public Property Html As String
    Public Property Response As HttpResponseMessage

    ' Signs in as a user of the store counter (Nothing: stays signed out) and opens the page.
    Public Sub New(Optional ByVal counter As String = "TC1")
        Assert.True(Seeded.Value)
        If counter IsNot Nothing Then Send("/Login.aspx", New Dictionary(Of String, String) From {{"user", "tester"}, {"counter", counter}, {"hocode", "H1"}})
        Send(PagePath, Nothing)
    End Sub

    ' Loads the tests' data into the (new) database of run.sh test.
    Private Shared Function Seed() As Boolean
        Using connection As New NpgsqlConnection("Host=127.0.0.1;Port=5480;Database=pharmacystore;Username=pharmacystore")
            connection.Open()
            Using command As New NpgsqlCommand(File.ReadAllText(Path.Combine(Folder, "..", "TestData.sql")), connection)
                command.ExecuteNonQuery()
            End Using
        End Using
        Return True
    End Function

    Public Function Send(ByVal address As String, ByVal fields As Dictionary(Of String, String), Optional ByVal isPartial As Boolean = False) As String
        Dim request As New HttpRequestMessage(If(fields Is Nothing, HttpMethod.Get, HttpMethod.Post), Site & address)
        If fields IsNot Nothing Then request.Content = New FormUrlEncodedContent(fields)
        If isPartial Then request.Headers.Add("X-MicrosoftAjax", "Delta=true")
        Response = client.SendAsync(request).Result
        Html = Response.Content.ReadAsStringAsync().Result
        Return Html
    End Function

    ' Posts the form back for the control target, with the fields changed (name, value, ...), as
    ' a full postback or, isPartial, as the UpdatePanel's.
    Public Function PostBack(ByVal target As String, ByVal ParamArray changes() As String) As String
        Return PostBack(target, False, changes)
    End Function

    Public Function PostBack(ByVal target As String, ByVal isPartial As Boolean, ByVal ParamArray changes() As String) As String
        Dim fields As New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(Html, "<input [^>]*>")
            Dim name As Match = Regex.Match(input.Value, "name=""(\w+)""")
            If name.Success And Not input.Value.Contains("type=""button""") Then
                fields(name.Groups(1).Value) = HttpUtility.HtmlDecode(Regex.Match(input.Value, "value=""([^""]*)""").Groups(1).Value)
            End If
        Next
        For Each list As Match In Regex.Matches(Html, "<select name=""(\w+)"".*?<option selected=""selected"" value=""([^""]*)""", RegexOptions.Singleline)
            fields(list.Groups(1).Value) = list.Groups(2).Value
        Next
        For index As Integer = 0 To changes.Length - 1 Step 2
            fields(changes(index)) = changes(index + 1)
        Next
        fields("__EVENTTARGET") = target
        If isPartial Then
            fields("ScriptManager1") = "UpdatePanel|" & target
            fields("__ASYNCPOST") = "true"
        End If
        Return Send(PagePath, fields, isPartial)
    End Function

    ' Searches: the search type, the search by, then the search's fields.
    Public Function Search(ByVal searchType As String, ByVal searchWise As String, ByVal ParamArray fields() As String) As String
        PostBack("ddlSearchType", "ddlSearchType", searchType)
        PostBack("ddlsearchWise", "ddlsearchWise", searchWise)
        Return PostBack("BtnSearchTemp", fields)
    End Function

    ' The rows of a table shown (by its id), each as its cells' text joined by "|".
    Public Function Rows(ByVal table As String) As String
        Dim found As Match = Regex.Match(Html, "<table id=""" & table & """.*?</table>", RegexOptions.Singleline)
        Return String.Join(vbLf, From row As Match In Regex.Matches(found.Value, "<tr[^>]*>(.*?)</tr>", RegexOptions.Singleline)
                                 Where Not row.Value.Contains("<th>")
                                 Select String.Join("|", From cell As Match In Regex.Matches(row.Groups(1).Value, "<td[^>]*>(.*?)</td>", RegexOptions.Singleline)
                                                         Select Regex.Replace(Regex.Replace(cell.Groups(1).Value, "<[^>]*>", ""), "\s+", " ").Trim()))
    End Function

    ' The values of a list's options.
    Public Function Options(ByVal list As String) As String
        Dim found As Match = Regex.Match(Html, "<select name=""" & list & """.*?</select>", RegexOptions.Singleline)
        Return String.Join("|", From item As Match In Regex.Matches(found.Value, "<option[^>]*>([^<]*)</option>") Select item.Groups(1).Value)
    End Function

    ' The warning that the page shows (ShowError), or "".
    Public Function Warning() As String
        Return Regex.Match(Html, "ShowError\('Warning','([^']*)'\)").Groups(1).Value
    End Function

    ' Every test ends with nothing logged by AddToLogFile.
    Public Sub Dispose() Implements IDisposable.Dispose
        client.Dispose()
        Assert.False(File.Exists(LogFile), "logged: " & If(File.Exists(LogFile), File.ReadAllText(LogFile), ""))
    End Sub
End Class
