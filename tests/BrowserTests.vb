''' <summary>
''' The page's client script in headless Chromium: Select All, Show (a partial postback), digits only
''' and Save with Alt+S.
''' </summary>
Public Class BrowserTests
    Implements IDisposable
    ''' <summary>
    ''' xUnit creates a new instance for each test. Each test therefore gets fresh data and its own
    ''' browser, which Dispose quits.
    ''' </summary>
    Private ReadOnly _driver As ChromeDriver

    Public Sub New()
        ' The data is reseeded before the browser starts, so the page shows only the seeded rows.
        TestData.Reset()
        Dim options As New ChromeOptions With {.BinaryLocation = "/usr/bin/chromium"}
        ' These flags let Chromium run without a display or sandbox and without background network
        ' traffic.
        options.AddArguments("--headless", "--no-sandbox", "--disable-gpu", "--disable-background-networking", "--disable-component-update", "--disable-sync", "--no-first-run")
        _driver = New ChromeDriver(ChromeDriverService.CreateDefaultService("/usr/bin", "chromedriver"), options)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _driver.Quit()
        TestData.Remove()
    End Sub

    <Fact>
    Public Sub SelectAll_Show_DigitsOnly_AltS_SavesTheLevels()
        Dim wait As New WebDriverWait(_driver, TimeSpan.FromSeconds(30))
        _driver.Navigate().GoToUrl(PageClient.Site & "/SignIn.axd?StoreCounter=" & TestData.StoreCounter)
        _driver.FindElement(By.CssSelector(".SelAll input")).Click()
        ' Select All checks every category box in the browser itself, before anything is posted.
        Assert.All(_driver.FindElements(By.CssSelector(".chkboxClass input")), Sub(box) Assert.True(box.Selected))

        _driver.FindElement(By.Id("btnShow")).Click()
        ' Show is a partial postback, so the page does not reload. FirstOrDefault returns Nothing
        ' until the row with hidden item code 9001 appears, and Until keeps polling until then.
        Dim row As IWebElement = wait.Until(Function(d) d.FindElements(By.XPath("//tr[.//input[contains(@id, 'hdnItemcode') and @value='9001']]")).FirstOrDefault())
        Dim boxes As IWebElement() = row.FindElements(By.CssSelector("input[type=text]")).ToArray()
        boxes(0).Clear()
        ' The box keeps only the digit, because the page's script drops the typed letter.
        boxes(0).SendKeys("a5")
        Assert.Equal("5", boxes(0).GetAttribute("value"))
        ' The other four boxes are max stock, reorder min, reorder medium and reorder max. The
        ' values 60, 10, 20 and 30 keep every level rule with min stock 5.
        For Each level In boxes.Skip(1).Zip({"60", "10", "20", "30"}, Function(box, value) New With {box, value})
            level.box.Clear()
            level.box.SendKeys(level.value)
        Next
        ' Alt+S saves without clicking the button.
        Call New Actions(_driver).KeyDown(Keys.Alt).SendKeys("s").KeyUp(Keys.Alt).Perform()

        wait.Until(Function(d) d.FindElement(By.Id("divErrorMessage")).Text.Contains("Data saved successfully"))
        Assert.Equal("5,60,10,20,30", TestData.Levels(9001))
    End Sub
End Class
