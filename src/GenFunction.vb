Imports System.Configuration
Imports System.Globalization
Imports System.IO
Imports System.Web
Imports System.Web.Hosting
Imports System.Web.UI

' Functions shared by the pharmacy store's pages.
Public Class GenFunction

    ' Sends a request without a signed-in user to the sign-in page.
    Public Sub CheckSession()
        If HttpContext.Current.Session("UserID") Is Nothing Then
            HttpContext.Current.Response.Redirect("~/Login.aspx", False)
            HttpContext.Current.ApplicationInstance.CompleteRequest()
        End If
    End Sub

    ' Runs a script once the page is loaded, after a partial (UpdatePanel) postback too. With
    ' isUnique False a script that is already registered for this response is not added again.
    ' The host may join the scripts into one block, so each is ended with a semicolon.
    Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal isUnique As Boolean)
        ScriptManager.RegisterStartupScript(page, GetType(Page), If(isUnique, Guid.NewGuid().ToString(), script), script & ";", True)
    End Sub

    ' Appends a message and its exception to the log file that the setting LogFile names.
    Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal userId As String, ByVal source As String)
        File.AppendAllText(HostingEnvironment.MapPath(ConfigurationManager.AppSettings("LogFile")),
                           DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & " " & userId & " " & source & " " & message & vbCrLf & ex.ToString() & vbCrLf)
    End Sub

    ' Reads a date written in the given format; False when the text is not such a date.
    Public Function ConvertToDate(ByVal text As String, ByRef value As DateTime, ByVal format As String) As Boolean
        Return DateTime.TryParseExact(text, format, CultureInfo.InvariantCulture, DateTimeStyles.None, value)
    End Function

    ' Writes a date in the given format; an empty value gives "".
    Public Function GetDateString(ByVal value As Object, ByVal format As String) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return CDate(value).ToString(format, CultureInfo.InvariantCulture)
    End Function
End Class
