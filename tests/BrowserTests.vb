Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.Support.UI
Imports Xunit

' The page in headless Chromium (Debian's chromium and chromium-driver), as a user works it.
Public Class BrowserTests
    ''' <summary>
    ''' Both orders are dated today, so they fall inside the page's default range of today to today
    ''' and the test has no dates to type.
    ''' </summary>
    <Fact>
    Public Sub TickOneSupplierAndPrint_ListsItsOrdersOnly()
        Site.Seed("('S1','ACME PHARMA LTD'),('S3','BETA DRUGS')",
                  "('S1','" & DateTime.Today.ToString("yyyy-MM-dd") & "','A1','PARACETAMOL 500MG TAB','PO-1')," &
                  "('S3','" & DateTime.Today.ToString("yyyy-MM-dd") & "','B2','AMOXICILLIN SYRUP','PO-2')")
        Dim options As New ChromeOptions With {.BinaryLocation = "/usr/bin/chromium"}
        options.AddArguments("--headless", "--no-sandbox", "--disable-gpu", "--disable-background-networking",
                             "--disable-component-update", "--disable-sync", "--no-first-run")
        ' The driver process is started from /usr/bin/chromedriver, and Chromium runs headless
        ' with no sandbox, GPU or background traffic.
        Using driver As New ChromeDriver(ChromeDriverService.CreateDefaultService("/usr/bin", "chromedriver"), options)
            Dim wait As New WebDriverWait(driver, TimeSpan.FromSeconds(20))
            ' With no session the page redirects to the sign-in form, whose submit sends the
            ' browser back to the page.
            driver.Navigate().GoToUrl(Site.BaseUrl & Site.PagePath)
            driver.FindElement(By.Name("txtUserName")).SendKeys("tester")
            driver.FindElement(By.CssSelector("input[type=submit]")).Click()

            ' S1's checkbox appears only once the page has loaded after sign-in, so the test waits
            ' for it before clicking.
            wait.Until(Function(d) d.FindElements(By.CssSelector("#PDCTable td[data-SUcode=S1] input")).Count = 1)
            driver.FindElement(By.CssSelector("#PDCTable td[data-SUcode=S1] input")).Click()
            driver.FindElement(By.Id("btnShow")).Click()

            ' The view panel appears only after printing; only S1 was ticked, so S3's order must
            ' be absent and the names must come back in proper case.
            wait.Until(Function(d) d.FindElements(By.Id("divview")).Count = 1)
            Dim view = driver.FindElement(By.Id("divview")).Text
            Assert.Contains("Paracetamol 500Mg Tab", view)
            Assert.DoesNotContain("Amoxicillin Syrup", view)
        End Using
    End Sub
End Class
