''' <summary>The page built and served: its form with the three grids, the entry boxes and Save.</summary>
Public Class PageTests

    <Fact>
    Public Sub RendersTheFormWithTheThreeGridsTheEntryBoxesAndSave()
        ' Signs in first so the session holds the user code before the page is requested; SignIn
        ' asserts the redirect.
        Dim user As New Site
        user.SignIn(Site.NewCode("U"), "D1")
        Dim html As String = user.Open(Site.NewCode("P"), "V1", Date.Today.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture), "D1")

        Assert.Contains("<form method=""post""", html)
        For Each heading As String In {"lblTempUnit", "Pulse /min", "BSA", "Head-neck C cm", "SpO2 %", "EWS"}
            Assert.Contains(heading, html)
        Next
        ' Each id joins a repeater, its ctl00 item and a box, checking two boxes in each of the
        ' three grids.
        For Each box As String In {"rptVitals1_ctl00_txtTemp", "rptVitals1_ctl00_txtBSA", "rptVitals2_ctl00_txtComp8", "rptVitals2_ctl00_txtComp14", "rptVitals3_ctl00_txtComp15", "rptVitals3_ctl00_txtComp19"}
            Assert.Contains("id=""" & box & """", html)
        Next
        Assert.Contains("id=""btSave""", html)
        ' The page must be rendered to its closing tag.
        Assert.EndsWith("</html>", html.TrimEnd())
    End Sub

End Class
