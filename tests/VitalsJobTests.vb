''' <summary>The page's server jobs, through the running site, on data each test writes.</summary>
Public Class VitalsJobTests

    ''' <summary>
    ''' The day/month/year text uses the invariant culture, so OpenPage passes a VisitDate the page
    ''' accepts on any machine; the test at 75 shows another format loses the grids.
    ''' </summary>
    Private Shared ReadOnly Today As String = Date.Today.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own client and its own
    ''' codes below, and Readings only sees the rows that test wrote.
    ''' </summary>
    Private ReadOnly _user As New Site
    Private ReadOnly _userCode As String = Site.NewCode("U")
    Private ReadOnly _pt As String = Site.NewCode("P")
    Private ReadOnly _visit As String = Site.NewCode("V")
    Private ReadOnly _doctor As String = Site.NewCode("D")

    ''' <summary>
    ''' ent_date is the database's now() less hoursAgo, so readings can be aged, and every zero
    ''' argument is stored as zero rather than NULL.
    ''' </summary>
    Private Sub AddReading(userCode As String, hoursAgo As Integer, temperature As Decimal, hr As Decimal, spo2 As Decimal)
        Site.Query("INSERT INTO vitals (pt_no, us_code, visit_no, ent_date, temperature, hr, spo2) VALUES (@p0, @p1, @p2, now() - make_interval(hours => @p3), @p4, @p5, @p6)",
                   _pt, userCode, _visit, hoursAgo, temperature, hr, spo2)
    End Sub

    ''' <summary>
    ''' Ordering by na_slno returns rows in insertion order, which the copy test relies on to expect
    ''' the older reading first.
    ''' </summary>
    Private Function Readings() As DataTable
        Return Site.Query("SELECT * FROM vitals WHERE pt_no = @p0 ORDER BY na_slno", _pt)
    End Function

    ''' <summary>
    ''' Signing in must come first; without a session the page redirects to sign-in, as the test at
    ''' 161 shows.
    ''' </summary>
    Private Function OpenPage() As String
        _user.SignIn(_userCode, _doctor)
        Return _user.Open(_pt, _visit, Today, _doctor)
    End Function

    ''' <summary>The rows of one grid's tbody.</summary>
    Private Shared Function GridRows(html As String, grid As Integer) As String()
        ' The lazy match takes the first tbody after the grid's id; if that grid is absent the
        ' group is empty and no rows come back.
        Dim body As String = Regex.Match(html, "id=""tblVitals" & grid & """.*?<tbody>(.*?)</tbody>", RegexOptions.Singleline).Groups(1).Value
        ' Only tr tags with attributes are counted, since the pattern needs a space after tr.
        Return Regex.Matches(body, "<tr .*?</tr>", RegexOptions.Singleline).Cast(Of Match).Select(Function(m) m.Value).ToArray()
    End Function

    <Fact>
    Public Sub ViewShowsTheReadingsNewestFirstInTheirGridsWithRangesUnitAlarmsAndEdit()
        ' The name is stored in lower case, and the grid is expected to show it title-cased after
        ' By.
        Site.Query("INSERT INTO users VALUES (@p0, 'ann nurse')", _userCode)
        ' Traced: 0h own temp 98.6 is grid 1 row 0 with edit; 1h OTHER temp 105 and hr 90 is grid
        ' 1 row 1 and grid 2's only row; 48h own spo2 97 is grid 3's only row; the six-day-old 99
        ' appears nowhere.
        AddReading(_userCode, 0, 98.6D, 0, 0)
        AddReading("OTHER", 1, 105, 90, 0)
        AddReading(_userCode, 48, 0, 0, 97)
        AddReading(_userCode, 24 * 6, 99, 0, 0)
        Dim html As String = OpenPage()

        Dim grid1 As String() = GridRows(html, 1)
        Assert.Equal(2, grid1.Length)
        Assert.Matches("tdTemp[^>]*>98.6<", grid1(0))
        Assert.Contains("By Ann Nurse", grid1(0))
        Assert.Contains("imgEdit", grid1(0))
        ' 105 lies outside the 97 to 99.5 range asserted below, so it is red, and it has no edit
        ' image because another user entered it.
        Assert.Matches("tdTemp[^>]*style=""color:red;"">105<", grid1(1))
        Assert.DoesNotContain("imgEdit", grid1(1))
        Dim grid2 As String() = GridRows(html, 2)
        Assert.Single(grid2)
        Assert.Matches("tdHR[^>]*>90<", grid2(0))
        Dim grid3 As String() = GridRows(html, 3)
        Assert.Single(grid3)
        Assert.Matches("tdSPO2[^>]*>97<", grid3(0))
        ' The 48-hour-old reading is the user's own yet still shows no edit image.
        Assert.DoesNotContain("imgEdit", grid3(0))

        ' The range and unit sit as data attributes on the first repeater item's box, with the
        ' unit markup HTML-encoded.
        Assert.Matches("id=""rptVitals1_ctl00_txtTemp""[^<]* data-min=""97"" data-max=""99.5"" data-unit=""&lt;sup>o&lt;/sup>F""", html)
        Assert.Matches("id=""rptVitals3_ctl00_txtComp15""[^<]* data-min=""95"" data-max=""100"" data-unit=""%""", html)
        Assert.Contains("lblTempUnit"">Temp <sup>o</sup>F</label>", html)
    End Sub

    <Fact>
    Public Sub AReadingWithNoTemperatureRecordedShowsABlankCellKeepsTheOtherGridsAndEditsOrCopiesToAnEmptyBox()
        ' A raw insert is used so temperature can be NULL, which the grid must show as an empty
        ' cell rather than 0.
        Site.Query("INSERT INTO vitals (pt_no, us_code, visit_no, ent_date, temperature, pulse, spo2) VALUES (@p0, @p1, @p2, now(), NULL, 72, 97)", _pt, _userCode, _visit)
        Dim html As String = OpenPage()

        Assert.Matches("tdTemp[^>]*></td>.*tdPulse[^>]*>72<", GridRows(html, 1).Single())
        Assert.Matches("tdSPO2[^>]*>97<", GridRows(html, 3).Single())
        Assert.Matches("id=""rptVitals3_ctl00_txtComp15""[^<]* data-min=""95""", html)
        ' Edit and copy must both leave the temperature box empty and fill pulse 72 and SpO2 97.
        For Each button As String In {"imgEdit", "ImgCopy"}
            _user.Click("rptVitals1$ctl01$" & button)
            Assert.Equal({"", "72", "97"}, {_user.Value("txtTemp"), _user.Value("txtPulse"), _user.Value("txtComp15")})
        Next
    End Sub

    <Fact>
    Public Sub AVisitDateThatIsNotDayMonthYearShowsThePageWithoutGrids()
        AddReading(_userCode, 0, 98.6D, 0, 0)
        _user.SignIn(_userCode, _doctor)
        ' An ISO date still renders the page and its Save button, but no grid table.
        Dim html As String = _user.Open(_pt, _visit, "2026-12-15", _doctor)
        Assert.DoesNotContain("tblVitals1", html)
        Assert.Contains("id=""btSave""", html)
    End Sub

    <Fact>
    Public Sub SaveStoresANewReadingWithTheUserVisitAndDate()
        OpenPage()
        Dim html As String = _user.Save(New Dictionary(Of String, String) From {
            {"txtTemp", "98.4"}, {"txtSbp", "120"}, {"txtDbp", "80"}, {"txtBMI", "22.86"}, {"txtComp8", "88"}, {"txtComp15", "98"}})

        Assert.Contains("ShowSuccess();NextPage();", html)
        Assert.DoesNotContain("btnRefershLabResults", html)
        Dim row As DataRow = Readings().Rows.Cast(Of DataRow).Single()
        ' txtComp8 lands in hr and txtComp15 in spo2; pulse, never sent, is stored as 0.
        Assert.Equal({98.4D, 120D, 80D, 22.86D, 88D, 98D, 0D}, {row("temperature"), row("sbp"), row("dbp"), row("bmi"), row("hr"), row("spo2"), row("pulse")})
        Assert.Equal({_userCode, _visit, _doctor, "O"}, {row("us_code"), row("visit_no"), row("do_code"), row("visit_status")})
        Assert.Equal(Date.Today, row("visit_date"))
        ' A five-minute window allows for clock difference between the test machine and the
        ' database.
        Assert.InRange(CDate(row("ent_date")), Date.Now.AddMinutes(-5), Date.Now.AddMinutes(5))
    End Sub

    <Fact>
    Public Sub SaveRefusesHalfABloodPressureAndAnAlertTheUserDeclined()
        OpenPage()
        ' Each half of a blood pressure alone is refused with a message naming the blank half.
        Assert.Contains("ShowError('Warning','DBP Value cannot be blank');", _user.Save(New Dictionary(Of String, String) From {{"txtSbp", "120"}}))
        Assert.Contains("ShowError('Warning','SBP Value cannot be blank');", _user.Save(New Dictionary(Of String, String) From {{"txtSbp", ""}, {"txtDbp", "80"}}))
        Assert.DoesNotContain("ShowSuccess();", _user.Save(New Dictionary(Of String, String) From {{"txtSbp", ""}, {"txtDbp", ""}, {"txtTemp", "110"}}, "Y"))
        Assert.Equal(0, Readings().Rows.Count)
    End Sub

    <Theory>
    <InlineData("rptVitals1")>
    <InlineData("rptVitals2")>
    <InlineData("rptVitals3")>
    Public Sub EditFillsTheBoxesAndTheNextSaveUpdatesThatReading(grid As String)
        ' One reading with temperature, hr and spo2 appears in all three grids, so each grid's
        ' edit image is exercised on it.
        AddReading(_userCode, 0, 98.2D, 80, 96)
        OpenPage()
        _user.Click(grid & "$ctl01$imgEdit")
        Assert.Equal({"98.2", "", "80", "96"}, {_user.Value("txtTemp"), _user.Value("txtPulse"), _user.Value("txtComp8"), _user.Value("txtComp15")})

        Assert.Contains("ShowSuccess();NextPage();", _user.Save(New Dictionary(Of String, String) From {{"txtTemp", "99.1"}}))
        Dim row As DataRow = Readings().Rows.Cast(Of DataRow).Single()
        ' The update keeps the same single row: hr and spo2 keep 80 and 96 while the empty pulse
        ' box is stored as 0.
        Assert.Equal({99.1D, 0D, 80D, 96D}, {row("temperature"), row("pulse"), row("hr"), row("spo2")})
    End Sub

    <Theory>
    <InlineData("rptVitals1")>
    <InlineData("rptVitals2")>
    <InlineData("rptVitals3")>
    Public Sub CopyFillsTheBoxesAndTheNextSaveAddsANewReading(grid As String)
        ' The reading belongs to another user and is 30 hours old, yet copy still fills the boxes;
        ' saving adds a row for the signed-in user and leaves the original untouched.
        AddReading("OTHER", 30, 98.2D, 80, 96)
        OpenPage()
        _user.Click(grid & "$ctl01$ImgCopy")
        Assert.Equal({"98.2", "", "80", "96"}, {_user.Value("txtTemp"), _user.Value("txtPulse"), _user.Value("txtComp8"), _user.Value("txtComp15")})

        Assert.Contains("ShowSuccess();NextPage();", _user.Save(New Dictionary(Of String, String) From {{"txtTemp", "99.1"}}))
        Dim rows As DataRow() = Readings().Rows.Cast(Of DataRow).ToArray()
        Assert.Equal({98.2D, 99.1D}, rows.Select(Function(r) r("temperature")))
        Assert.Equal({"OTHER", _userCode}, rows.Select(Function(r) r("us_code")))
        Assert.Equal({80D, 80D}, rows.Select(Function(r) r("hr")))
    End Sub

    <Fact>
    Public Sub SaveMarksResultsReadyReopensAVisitFlaggedForReconsultationAndRefreshesTheDoctorsPanel()
        ' A completed visit flagged for reconsultation plus a doctor setting of Y must yield the
        ' parent-panel refresh script, result-ready Y and status back to O.
        Site.Query("INSERT INTO op_visit (visit_no, pt_no, do_code, vsc_status, reconsult) VALUES (@p0, @p1, @p2, 'C', 'Y')", _visit, _pt, _doctor)
        Site.Query("INSERT INTO doctor_settings VALUES (@p0, 'Y')", _doctor)
        OpenPage()
        Dim html As String = _user.Save(New Dictionary(Of String, String) From {{"txtPulse", "70"}})

        Assert.Contains("window.parent.$('#btnRefershLabResults').click();", html)
        Dim visit As DataRow = Site.Query("SELECT * FROM op_visit WHERE visit_no = @p0", _visit).Rows(0)
        Assert.Equal({"Y", "O"}, {visit("rslt_ready"), visit("vsc_status")})
    End Sub

    <Fact>
    Public Sub ACompletedVisitNotFlaggedForReconsultationCarriesTheScriptThatDisablesTheBoxes()
        ' The double space must match the page's script text exactly.
        Const Disable As String = "$('input, select,  textarea').attr('disabled','disabled');"
        Site.Query("INSERT INTO op_visit (visit_no, pt_no, do_code, vsc_status, reconsult) VALUES (@p0, @p1, @p2, 'C', 'N')", _visit, _pt, _doctor)
        Assert.Contains(Disable, OpenPage())
        ' Only the reconsult flag changes, and reopening drops the disabling script.
        Site.Query("UPDATE op_visit SET reconsult = 'Y' WHERE visit_no = @p0", _visit)
        Assert.DoesNotContain(Disable, OpenPage())
    End Sub

    <Fact>
    Public Sub ARequestWithoutASessionGoesToTheSignInStandInAndComesBackSignedIn()
        Dim page As String = "/EMR/Vitals.aspx?PT_No=" & _pt & "&VisitNo=" & _visit & "&VisitDate=" & Today & "&VisitStatus=O&DoCode=" & _doctor
        ' The first response is a redirect whose Location carries the page as ReturnUrl.
        Dim signIn As Uri = _user.Get(page).Headers.Location
        Assert.StartsWith("/SignIn.aspx?ReturnUrl=", signIn.OriginalString)

        Dim back As HttpResponseMessage = _user.Get(signIn.OriginalString & "&UserCode=" & _userCode & "&DoCode=" & _doctor)
        ' The sign-in response redirects back to the page with the address escaped, so it is
        ' unescaped before comparing.
        Assert.Equal(page, Uri.UnescapeDataString(back.Headers.Location.OriginalString))
        Assert.Equal(Net.HttpStatusCode.OK, _user.Get(page).StatusCode)
        Assert.Contains("id=""btSave""", _user.Html)
    End Sub

    <Fact>
    Public Sub AnErrorOnSaveIsLoggedAndAnsweredWithShowError()
        _user.SignIn(_userCode, _doctor)
        ' 31/02 has day/month/year form but no such date exists, so the page opens and the later
        ' save fails.
        _user.Open(_pt, _visit, "31/02/2026", _doctor)
        Assert.Contains("ShowError('Error','Failed to Save Vitals.');", _user.Save(New Dictionary(Of String, String)))
        ' The log file name carries today's date, so the check reads the file written by this
        ' run's failed save.
        Dim log As String = IO.Path.Combine(Site.SrcFolder, "App_Data", "Logs", "Error_" & Date.Today.ToString("yyyyMMdd") & ".log")
        Assert.Contains("Method : btSave_Click , Exception: ", IO.File.ReadAllText(log))
        Assert.Contains(_pt, IO.File.ReadAllText(log))
        Assert.Equal(0, Readings().Rows.Count)
    End Sub

End Class
