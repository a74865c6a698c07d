Imports System.Net.Http
Imports Xunit

' Each test keeps to its own dates, so that runs against the same database don't meet.
Public Class CallSheduleStorageTests

    ''' <summary>
    ''' Each call uses a fresh signed-in page, so only the stored schedule for the date and
    ''' department D1 can show.
    ''' </summary>
    Private Shared Function Show(ByVal SheduleDate As String) As SitePage
        Dim page As New SitePage("H1")
        page.Post("btShow", "txtDate", SheduleDate, "hidDepartment", "D1")
        Return page
    End Function

    ''' <summary>
    ''' Doctors come in triples of name, code and priority. Triple i becomes row i \ 3, so the
    ''' triple that starts at index 3 sets row 1's priority.
    ''' </summary>
    Private Shared Function Save(ByVal SheduleDate As String, ByVal RepeatDays As String, ByVal ParamArray Doctors() As String) As SitePage
        Dim page As New SitePage("H1")
        page.Fields("txtRepeatdays") = RepeatDays
        For i As Integer = 0 To Doctors.Length - 1 Step 3
            page.AddDoctor(Doctors(i), Doctors(i + 1))
            page.Fields(page.RowField(i \ 3, "txtPriority")) = Doctors(i + 2)
        Next
        page.Post("btSave", "txtDate", SheduleDate, "hidDepartment", "D1")
        Return page
    End Function

    <Fact>
    Public Sub SavedScheduleShowsForEachRepeatedDay()
        ' Repeat days "1" stores the list for 10 and 11 January (dd/MM). The priorities 2 and 1
        ' put Beena Thomas first when the day is shown.
        Dim page = Save("10/01/2031", "1", "Anil Kumar", "DR1", "2", "Beena Thomas", "DR2", "1")
        Assert.Contains("ShowSuccess('Call schedules saved')", page.Html)
        For Each sheduleDate In {"10/01/2031", "11/01/2031"}
            Dim shown = Show(sheduleDate)
            Assert.Equal({"Beena Thomas:DR2:1", "Anil Kumar:DR1:2"}, shown.Rows())
            ' hidEdit is "Y" on a day with saved rows and "N" on a day without them, such as the
            ' 12th.
            Assert.Equal("Y", shown.Fields("hidEdit"))
        Next
        Dim after = Show("12/01/2031")
        Assert.Empty(after.Rows())
        Assert.Equal("N", after.Fields("hidEdit"))
    End Sub

    <Fact>
    Public Sub SavingAgainReplacesAndAnEmptyListClears()
        Save("10/02/2031", "0", "Anil Kumar", "DR1", "1", "Beena Thomas", "DR2", "2")
        ' The second save replaces the whole day's list instead of adding to it.
        Save("10/02/2031", "0", "Deepa Menon", "DR4", "1")
        Assert.Equal({"Deepa Menon:DR4:1"}, Show("10/02/2031").Rows())

        Dim page = Show("10/02/2031")
        page.DeleteRow(0)
        ' Date and department come from the fields of the shown page, so saving the emptied list
        ' clears that day.
        page.Post("btSave", "txtRepeatdays", "0")
        Assert.Contains("ShowSuccess('Call schedules saved')", page.Html)
        Assert.Empty(Show("10/02/2031").Rows())
    End Sub

    <Fact>
    Public Sub SaveChecksAndRanks()
        Dim page As New SitePage("H1")
        page.Post("btSave", "txtRepeatdays", "0")
        Assert.Contains("ShowError('Warning','Select the department')", page.Html)
        page.Post("btSave", "txtRepeatdays", "0", "hidDepartment", "D1")
        Assert.Contains("ShowError('Warning','Select Doctors from the list')", page.Html)

        page = Save("10/03/2031", "0", "Anil Kumar", "DR1", "")
        ' A blank priority refuses the whole save, and nothing is stored.
        Assert.Contains("ShowError('Warning','Priority Cannot be Blank')", page.Html)
        Assert.Empty(Show("10/03/2031").Rows())

        ' A priority of 0 is stored as the row's position, 2, after the priority-1 row.
        Save("11/03/2031", "0", "Anil Kumar", "DR1", "1", "Beena Thomas", "DR2", "0")
        Assert.Equal({"Anil Kumar:DR1:1", "Beena Thomas:DR2:2"}, Show("11/03/2031").Rows())

        ' Non-numeric repeat days give no success message and store nothing.
        page = Save("12/03/2031", "1a", "Anil Kumar", "DR1", "1")
        Assert.DoesNotContain("ShowSuccess('Call schedules saved')", page.Html)
        Assert.Empty(Show("12/03/2031").Rows())
    End Sub

    <Fact>
    Public Sub LookupGivesTheHospitalsDepartmentsAndDoctors()
        Dim client As New HttpClient()
        ' Calls the handler directly. "CARD" finds Cardiology. "AR" finds Anil Kumar and Charles
        ' Mathew by name order, and Charles has no contact, so he gets "".
        Dim lookup = Function(query As String) client.GetStringAsync(SitePage.Site & "NS/CallSheduleLookup.ashx?" & query).Result
        Assert.Equal("[{""id"":""D1"",""name"":""Cardiology""}]", lookup("kind=department&HoCode=H1&text=CARD"))
        Assert.Equal("[{""code"":""DR1"",""name"":""Anil Kumar"",""contact"":""9847000001""}," &
                     "{""code"":""DR3"",""name"":""Charles Mathew"",""contact"":""""}]", lookup("kind=doctor&HoCode=H1&text=AR"))
    End Sub

End Class
