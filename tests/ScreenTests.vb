Imports System.IO
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.Support.UI

' What the page shows a person, in headless Chromium: what its scripts and stylesheet make of the answers.
Public Class ScreenTests

    ''' <summary>
    ''' Drives headless Chromium against the running site. It signs in through the form, switches to
    ''' Process Remittance, and checks what the page's scripts show for a missing file and for a
    ''' stored upload.
    ''' </summary>
    Public Sub ProcessRemittanceShowsItsMessagesAndDetailsInTheBrowser()
        Dim options As New ChromeOptions() With {.BinaryLocation = "/usr/bin/chromium"}
        options.AddArguments("--headless", "--no-sandbox", "--disable-gpu", "--disable-quic", "--no-first-run", "--disable-background-networking", "--disable-component-update", "--disable-sync")
        Using driver As New ChromeDriver(ChromeDriverService.CreateDefaultService("/usr/bin", "chromedriver"), options)
            Dim wait As New WebDriverWait(driver, TimeSpan.FromSeconds(15))
            ' Postbacks replace the page, so elements are looked up by id on each use, and a stale
            ' one met during a wait is tried again.
            wait.IgnoreExceptionTypes(GetType(StaleElementReferenceException))
            Dim element = Function(id As String) driver.FindElement(By.Id(id))
            driver.Navigate().GoToUrl(Browser.Site & Browser.PageUrl)
            element("UserCode").SendKeys("admin")
            element("HoCode").SendKeys("H01")
            element("SignIn").Click()
            wait.Until(Function(d) element("rdbmanageprocess").Displayed)
            element("rdbmanageprocess").Click()
            wait.Until(Function(d) element("divUpload").Displayed)
            Check(Not element("DgRemitaDetail").Displayed, "no remittance's details before one is processed")

            ' wait.Message is what a timed-out wait reports, naming the step that failed.
            wait.Message = "Process with no file shows its message in the message box"
            element("CmdProcess").Click()
            ' The message box shows the server's message after "Warning: ", and the box must also
            ' be visible.
            wait.Until(Function(d) element("MsgToUserText").Text = "Warning: Please select XML file" AndAlso element("div_userMsg").Displayed)

            ' The file input takes a local path, so the advice is first written to a temporary
            ' file.
            Dim upload As String = Path.Combine(Path.GetTempPath(), "screen-remittance.xml")
            File.WriteAllText(upload, SampleAdvice("INS001", "10/12/2026 10:30"))
            element("FileUpload").SendKeys(upload)
            wait.Message = "the upload is stored"
            element("CmdProcess").Click()
            wait.Until(Function(d) element("MsgToUserText").Text = "Warning: Data updated successfully.")
            Check(element("DgRemitaDetail").Displayed, "the processed remittance's details show")
            ' The last DgDetail row's text is its cells separated by spaces, with empty cells
            ' adding nothing.
            Same("Total 200.00 150.00 50.00", driver.FindElements(By.CssSelector("#DgDetail tr")).Last().Text.Trim(), "the Total row")
        End Using
    End Sub

End Class
