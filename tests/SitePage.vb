Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions

' The schedule page as a browser holds it: its form fields, posted back with an event target as the
' page's buttons do. One cookie container per page keeps the session.
Public Class SitePage
    ''' <summary>
    ''' The tests expect the site to be running at this address.
    ''' </summary>
    Public Const Site As String = "http://127.0.0.1:8080/"
    Public Const PageUrl As String = Site & "NS/EmergencyCallShedule.aspx"

    Public ReadOnly Client As HttpClient
    Public Html As String
    Public Fields As New Dictionary(Of String, String)

    Public Sub New(ByVal HoCode As String)
        ' The cookie container keeps the session cookie set during sign-in for every later request
        ' on this page.
        Client = New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()})
        ' Signing in with HoCode redirects to the schedule page, so Html and Fields start as that
        ' page.
        Load(Client.GetAsync(Site & "Login.aspx?HoCode=" & HoCode).Result)
    End Sub

    Private Sub Load(ByVal response As HttpResponseMessage)
        Html = response.Content.ReadAsStringAsync().Result
        ' Fields are rebuilt from each response. They include hidden inputs such as view state, so
        ' the next post returns them.
        Fields.Clear()
        For Each input As Match In Regex.Matches(Html, "<input[^>]*>")
            ' Attributes are read only in the name="value" form, and their values are
            ' HTML-decoded.
            Dim attributes = Regex.Matches(input.Value, "(\w+)=""([^""]*)""").ToDictionary(Function(m) m.Groups(1).Value, Function(m) WebUtility.HtmlDecode(m.Groups(2).Value))
            ' Only named text and hidden inputs are kept; other input types never reach a post.
            If attributes.ContainsKey("name") AndAlso (attributes("type") = "text" OrElse attributes("type") = "hidden") Then
                Fields(attributes("name")) = If(attributes.ContainsKey("value"), attributes("value"), "")
            End If
        Next
    End Sub

    Public Sub Post(ByVal EventTarget As String, ByVal ParamArray Values() As String)
        ' Works on a copy, so Fields change only when the response is loaded.
        Dim form As New Dictionary(Of String, String)(Fields)
        ' __EVENTTARGET tells the page which control raised the postback.
        form("__EVENTTARGET") = EventTarget
        For i As Integer = 0 To Values.Length - 1 Step 2
            ' Values are name/value pairs that override the copied fields, for example "txtDate",
            ' "10/01/2031".
            form(Values(i)) = Values(i + 1)
        Next
        Load(Client.PostAsync(PageUrl, New FormUrlEncodedContent(form)).Result)
    End Sub

    Public Sub AddDoctor(ByVal Name As String, ByVal Code As String)
        Post("btnAddDoctor", "txtDoctorName", Name, "hidDoctorCode", Code)
    End Sub

    ' A row's delete ImageButton posts the point clicked and no event target.
    Public Sub DeleteRow(ByVal Row As Integer)
        ' The row's delete button shares its name prefix with the row's rptDoctorCode field, so
        ' swapping the suffix gives the button's name.
        Dim button As String = RowField(Row, "rptDoctorCode").Replace("rptDoctorCode", "imgDelete")
        ' The .x and .y fields are what mark the image button as clicked.
        Post("", button & ".x", "5", button & ".y", "5")
    End Sub

    ' The listed rows as "name:code:priority", in order.
    Public Function Rows() As List(Of String)
        ' The names come from the row labels in the HTML, and the codes and priorities come from
        ' the form fields. The i-th item of each list forms row i.
        Dim names = Regex.Matches(Html, "_lblDOCNAME[^>]*>([^<]*)<").Select(Function(m) m.Groups(1).Value).ToList()
        Dim codes = Fields.Where(Function(f) f.Key.EndsWith("$rptDoctorCode")).Select(Function(f) f.Value).ToList()
        Dim priorities = Fields.Where(Function(f) f.Key.EndsWith("$txtPriority")).Select(Function(f) f.Value).ToList()
        Return names.Select(Function(n, i) n & ":" & codes(i) & ":" & priorities(i)).ToList()
    End Function

    Public Function RowField(ByVal Row As Integer, ByVal Name As String) As String
        ' Returns the Row-th field name ending in "$" plus Name. For example, RowField(1,
        ' "txtPriority") is the second row's priority box. It throws if there are fewer rows.
        Return Fields.Keys.Where(Function(k) k.EndsWith("$" & Name)).ElementAt(Row)
    End Function
End Class
