''' <summary>The page's client side, in headless Chromium (Debian's chromium and chromedriver).</summary>
Public Class BrowserTests
    Implements IDisposable

    ''' <summary>
    ''' The invariant culture keeps the slashes in dd/MM/yyyy whatever the machine's culture.
    ''' </summary>
    Private Shared ReadOnly Today As String = Date.Today.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
    Private ReadOnly _driver As ChromeDriver
    Private ReadOnly _wait As WebDriverWait
    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own user and patient codes,
    ''' and rows saved by one test never show in another's grid or count.
    ''' </summary>
    Private ReadOnly _userCode As String = Site.NewCode("U")
    Private ReadOnly _pt As String = Site.NewCode("P")

    Public Sub New()
        Dim options As New ChromeOptions With {.BinaryLocation = "/usr/bin/chromium"}
        options.AddArguments("--headless", "--no-sandbox", "--disable-gpu", "--disable-quic", "--no-first-run", "--disable-background-networking", "--disable-component-update", "--disable-sync")
        _driver = New ChromeDriver(ChromeDriverService.CreateDefaultService("/usr/bin", "chromedriver"), options)
        _wait = New WebDriverWait(_driver, TimeSpan.FromSeconds(10))
        ' A wait that reads an element while a postback replaces the page tries again.
        _wait.IgnoreExceptionTypes(GetType(StaleElementReferenceException))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _driver.Quit()
    End Sub

    Private Sub OpenPage(Optional entryFrom As String = "")
        ' EntryFrom is escaped so its slashes stay one value; the whole page URL is escaped again
        ' as ReturnUrl, so its & separators stay inside that parameter.
        Dim page As String = "/EMR/Vitals.aspx?PT_No=" & _pt & "&VisitNo=V1&VisitDate=" & Today & "&VisitStatus=O&DoCode=D1&EntryFrom=" & Uri.EscapeDataString(entryFrom)
        _driver.Navigate().GoToUrl(Site.BaseUrl & "/SignIn.aspx?UserCode=" & _userCode & "&DoCode=D1&ReturnUrl=" & Uri.EscapeDataString(page))
        _wait.Until(Function(d) d.FindElements(By.Id("btSave")).Count > 0)
    End Sub

    Private Function Box(id As String) As IWebElement
        ' Grid boxes carry prefixes such as rptVitals1_ctl00_, so matching the end of the id finds
        ' a box in any grid.
        Return _driver.FindElement(By.CssSelector("input[id$='_" & id & "']"))
    End Function

    Private Function Message() As String
        ' Returns Nothing while divMessage is hidden, which keeps Until polling until the text
        ' shows.
        Return _wait.Until(Function(d) If(d.FindElement(By.Id("divMessage")).Displayed, d.FindElement(By.Id("divMessage")).Text, Nothing))
    End Function

    <Fact>
    Public Sub TheEntryBoxesTakeOnlyNumbers()
        OpenPage()
        Box("txtPulse").SendKeys("7a2.")
        Box("txtTemp").SendKeys("98.6.x1")
        ' Pulse drops letters and the point, "7a2." becoming 72, while temperature keeps only its
        ' first point, "98.6.x1" becoming 98.61.
        Assert.Equal({"72", "98.61"}, {Box("txtPulse").GetAttribute("value"), Box("txtTemp").GetAttribute("value")})
    End Sub

    <Fact>
    Public Sub WeightAndHeightFillBmiAndBsa()
        OpenPage()
        Box("txtWeight").SendKeys("70")
        Box("txtHeight").SendKeys("175")
        ' BMI is 70 / 1.75² = 22.857, shown as 22.86.
        Assert.Equal({"22.86", "1.84"}, {Box("txtBMI").GetAttribute("value"), Box("txtBSA").GetAttribute("value")})
    End Sub

    <Fact>
    Public Sub AValueOutsideItsRangeIsMarkedAndSaveAsksToConfirmIt()
        OpenPage()
        Box("txtTemp").SendKeys("110" & Keys.Tab)
        Assert.Contains("outofrange", Box("txtTemp").GetAttribute("class"))
        ' Tab leaves the box so its range check runs.
        Assert.Contains("97 - 99.5 oF", Message())

        _driver.FindElement(By.Id("btSave")).Click()
        Dim confirm As IAlert = _wait.Until(Function(d) d.SwitchTo().Alert())
        Assert.Contains("outside their normal range", confirm.Text)
        confirm.Dismiss()
        Assert.Equal("Y", _driver.FindElement(By.Id("hisAlert")).GetAttribute("value"))
        ' Waits for any asynchronous postback to end before checking that nothing was stored.
        _wait.Until(Function(d) CBool(CType(d, IJavaScriptExecutor).ExecuteScript("return !Sys.WebForms.PageRequestManager.getInstance().get_isInAsyncPostBack()")))
        Assert.Equal(0, Site.Query("SELECT * FROM vitals WHERE pt_no = @p0", _pt).Rows.Count)
    End Sub

    <Fact>
    Public Sub AReadingSavesShowsSuccessAndAppearsInTheGrid()
        OpenPage()
        Box("txtPulse").SendKeys("72")
        _driver.FindElement(By.Id("btSave")).Click()
        Assert.Equal("Vitals saved.", Message())
        Assert.Equal("72", _wait.Until(Function(d) d.FindElement(By.CssSelector("td[id$='_tdPulse_0']"))).Text)
    End Sub

    <Fact>
    Public Sub AfterASaveNextPageGoesBackToTheEntryPageWithThePatientAndDoctor()
        OpenPage("/EMR/Vitals.aspx")
        Box("txtPulse").SendKeys("72")
        _driver.FindElement(By.Id("btSave")).Click()
        ' Once saved, the browser goes to the EntryFrom page with only PT_No and DoCode.
        _wait.Until(Function(d) d.Url.EndsWith("/EMR/Vitals.aspx?PT_No=" & _pt & "&DoCode=D1"))
    End Sub

    <Fact>
    Public Sub EditAndCopyCanBeClicked()
        Site.Query("INSERT INTO vitals (pt_no, us_code, ent_date, temperature) VALUES (@p0, @p1, now(), 98.2)", _pt, _userCode)
        OpenPage()
        ' Loads the button's src into a new Image and reports its natural width, or 0 if loading
        ' fails, so 16 shows that the icon is served.
        Dim imageWidth As String = "var done = arguments[arguments.length - 1], image = new Image(); image.onload = function () { done(image.naturalWidth); };" &
                                   " image.onerror = function () { done(0); }; image.src = document.querySelector('input[id$=""_' + arguments[0] + '_0""]').src;"
        Assert.Equal(16L, CType(_driver, IJavaScriptExecutor).ExecuteAsyncScript(imageWidth, "imgEdit"))
        Assert.Equal(16L, CType(_driver, IJavaScriptExecutor).ExecuteAsyncScript(imageWidth, "ImgCopy"))

        _driver.FindElement(By.CssSelector("input[id$='_ImgCopy_0']")).Click()
        _wait.Until(Function(d) Box("txtTemp").GetAttribute("value") = "98.2")
        ' Copy fills the boxes but leaves hidMode empty; Edit then sets it to Edit.
        Assert.Equal("", _driver.FindElement(By.Id("hidMode")).GetAttribute("value"))
        _driver.FindElement(By.CssSelector("input[id$='_imgEdit_0']")).Click()
        _wait.Until(Function(d) d.FindElement(By.Id("hidMode")).GetAttribute("value") = "Edit")
        Assert.Equal("98.2", Box("txtTemp").GetAttribute("value"))
    End Sub

End Class
