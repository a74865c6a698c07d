Imports System.Net
Imports System.Net.Http
Imports Xunit

Public Class EmergencyCallSheduleTests

    ''' <summary>
    ''' Formats the date the way the page shows its default date, dd/MM/yyyy.
    ''' </summary>
    Private Shared Function Today() As String
        Return Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
    End Function

    <Fact>
    Public Sub PageOpensForSignedInUserAndSendsOthersToSignIn()
        ' A freshly opened page shows today's date, is not in edit mode and lists no doctors.
        Dim page As New SitePage("H1")
        Assert.Equal(Today(), page.Fields("txtDate"))
        Assert.Equal("N", page.Fields("hidEdit"))
        Assert.Empty(page.Rows())

        ' Without automatic redirects the 302 stays visible. With no cookies the client has no
        ' session.
        Dim anonymous As New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False})
        Dim response = anonymous.GetAsync(SitePage.PageUrl).Result
        Assert.Equal(HttpStatusCode.Found, response.StatusCode)
        Assert.EndsWith("/Login.aspx", response.Headers.Location.ToString())
    End Sub

    <Fact>
    Public Sub AddDoctorGoesLastAndKeepsTypedPriorities()
        Dim page As New SitePage("H1")
        page.Fields("txtRepeatdays") = "0"
        ' Each new doctor gets its position as priority. The 5 typed into the first row survives
        ' the later add, and Deepa gets 3. After each add the doctor name and code fields are
        ' emptied.
        page.AddDoctor("Anil Kumar", "DR1")
        page.AddDoctor("Beena Thomas", "DR2")
        page.Fields(page.RowField(0, "txtPriority")) = "5"
        page.AddDoctor("Deepa Menon", "DR4")
        Assert.Equal({"Anil Kumar:DR1:5", "Beena Thomas:DR2:2", "Deepa Menon:DR4:3"}, page.Rows())
        Assert.Equal("", page.Fields("txtDoctorName"))
        Assert.Equal("", page.Fields("hidDoctorCode"))
    End Sub

    <Fact>
    Public Sub AddDoctorChecksInOrder()
        Dim page As New SitePage("H1")
        ' The checks run in this order: no name, a name with no code, then no repeat days. None of
        ' them adds a row.
        page.AddDoctor("", "")
        Assert.Contains("ShowError('Warning','Enter Doctor Name.')", page.Html)
        page.AddDoctor("Anil", "")
        Assert.Contains("ShowError('Warning','Invalid Doctor Name.')", page.Html)
        page.AddDoctor("Anil Kumar", "DR1")
        Assert.Contains("ShowError('Warning','Enter Repeated Days ')", page.Html)
        Assert.Empty(page.Rows())

        page.Fields("txtRepeatdays") = "1"
        page.AddDoctor("Anil Kumar", "DR1")
        page.Fields(page.RowField(0, "txtPriority")) = "7"
        ' A second add of the same code is refused, and the typed priority 7 is kept.
        page.AddDoctor("Anil Kumar", "DR1")
        Assert.Contains("ShowError('Warning','This Doctor Already Added.')", page.Html)
        Assert.Equal({"Anil Kumar:DR1:7"}, page.Rows())
    End Sub

    <Fact>
    Public Sub DeleteRowRenumbersPriorities()
        Dim page As New SitePage("H1")
        page.Fields("txtRepeatdays") = "0"
        page.AddDoctor("Anil Kumar", "DR1")
        page.AddDoctor("Beena Thomas", "DR2")
        page.AddDoctor("Deepa Menon", "DR4")
        ' Removing the middle row renumbers the rest, so Deepa Menon goes from 3 to 2.
        page.DeleteRow(1)
        Assert.Equal({"Anil Kumar:DR1:1", "Deepa Menon:DR4:2"}, page.Rows())
    End Sub

    <Fact>
    Public Sub ClearEmptiesListAndDoctor()
        Dim page As New SitePage("H1")
        page.Fields("txtRepeatdays") = "0"
        page.AddDoctor("Anil Kumar", "DR1")
        ' Cancel empties the list and the doctor fields even when it is posted with a doctor typed
        ' in.
        page.Post("btnCancel", "txtDoctorName", "Beena", "hidDoctorCode", "DR2")
        Assert.Empty(page.Rows())
        Assert.Equal("", page.Fields("txtDoctorName"))
        Assert.Equal("", page.Fields("hidDoctorCode"))
    End Sub

End Class
