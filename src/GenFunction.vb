Imports System.Web
Imports System.Web.UI
Imports System.IO
Imports System.Globalization

Public Class GenFunction

    Public Sub RunScript(ByVal page As Page, ByVal Script As String, ByVal addScriptTag As Boolean)
        If addScriptTag Then
            ' Wraps the script in a jQuery ready callback so that it runs after the DOM is loaded.
            Script = "$(document).ready(function() {   " + Script + "});"
        End If
        ' The key joins the time to the second with a random number, so two blocks registered in
        ' the same second usually get different keys.
        ScriptManager.RegisterClientScriptBlock(page, page.GetType(), Date.Now.ToString("yyyyMMddHHmmss") & CStr(Rnd(1500)), Script, True)
    End Sub

    Public Sub CheckSession()
        Dim context As HttpContext = HttpContext.Current
        If context.Session("HoCode") Is Nothing Then
            ' Sends any request without HoCode in the session to sign in, which the tests see as a
            ' 302 to /Login.aspx.
            context.Response.Redirect("~/Login.aspx")
        End If
    End Sub

    Public Function ConvertToDate(ByVal DateText As String, ByRef Result As Date, ByVal Format As String) As Boolean
        ' The text must match Format exactly under the invariant culture; on a mismatch the result
        ' is False.
        Return Date.TryParseExact(DateText, Format, CultureInfo.InvariantCulture, DateTimeStyles.None, Result)
    End Function

    ''' <summary>
    ''' Appends one line per call to App_Data/ErrorLog.txt and creates the folder if needed. The
    ''' exception text and both details are added after " | " only when they are not empty.
    ''' </summary>
    Public Sub AddToLogFile(ByVal Message As String, ByVal ex As Exception, ByVal Detail1 As String, ByVal Detail2 As String)
        Dim logFolder As String = Path.Combine(HttpRuntime.AppDomainAppPath, "App_Data")
        Directory.CreateDirectory(logFolder)
        Dim line As String = Date.Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & " " & Message
        For Each part As String In New String() {If(ex Is Nothing, "", ex.ToString()), Detail1, Detail2}
            If Not String.IsNullOrEmpty(part) Then line &= " | " & part
        Next
        File.AppendAllText(Path.Combine(logFolder, "ErrorLog.txt"), line & Environment.NewLine)
    End Sub

End Class
