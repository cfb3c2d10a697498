''' <summary>The page in headless Chromium, inside the RadWindow stand-in (/radwindow.html).</summary>
Public Class BrowserTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test gets its own browser, which Dispose
    ''' quits.
    ''' </summary>
    Private ReadOnly Driver As ChromeDriver
    ''' <summary>
    ''' Has both a user row and the role, so the page opens without redirecting.
    ''' </summary>
    Private ReadOnly Account As String = NewAccount(True, True)

    Public Sub New()
        ' The password holds characters that need HTML encoding; Store also resets SystemSettings.
        Store("p<a&ss")
        Dim options As New ChromeOptions With {.BinaryLocation = "/usr/bin/chromium"}
        options.AddArguments("--headless", "--no-sandbox", "--disable-gpu", "--disable-dev-shm-usage", "--disable-background-networking", "--no-first-run")
        Driver = New ChromeDriver(ChromeDriverService.CreateDefaultService("/usr/bin", "chromedriver"), options)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Driver.Quit()
    End Sub

    ''' <summary>Opens the host page at this window height and waits for the page to size its window.</summary>
    Private Function Open(ByVal height As Integer) As IWebElement
        ' The browser window size sets the viewport height that the page sizes and centres its
        ' window against.
        Driver.Manage().Window.Size = New Drawing.Size(1000, height)
        ' Credentials are put in the URL, so the browser signs in with Basic authentication as the
        ' account.
        Driver.Navigate().GoToUrl(BaseUrl.Replace("://", "://" & Account & ":" & Account & "@") & "/radwindow.html")
        Dim frame = Driver.FindElement(By.Id("radWindow"))
        ' The page sets an inline top only after it has sized the window, so this waits until the
        ' page has finished sizing.
        WaitFor(Function() frame.GetAttribute("style").Contains("top:"))
        Return frame
    End Function

    ''' <summary>
    ''' Polls every 100 ms and fails the test once 20 seconds have passed.
    ''' </summary>
    Private Shared Sub WaitFor(ByVal condition As Func(Of Boolean))
        Dim deadline = DateTime.Now.AddSeconds(20)
        Do Until condition()
            Assert.True(DateTime.Now < deadline, "timed out")
            Threading.Thread.Sleep(100)
        Loop
    End Sub

    Private Function Script(ByVal js As String) As Object
        Return Driver.ExecuteScript(js)
    End Function

    <Fact>
    Public Sub LoadSizesTheWindowToTheContentOrBrowserAndCentresIt()
        Dim frame = Open(900)
        Dim windowHeight = CLng(Script("return window.innerHeight"))
        Driver.SwitchTo().Frame(frame)
        Dim content = CLng(Script("return $('#innerPageContainer').outerHeight()"))
        Driver.SwitchTo().DefaultContent()
        ' The window is 55 pixels taller than the content; for example, content of 600 gives 655.
        Assert.Equal(content + 55, CLng(Script("return parseInt(document.getElementById('radWindow').style.height)")))
        ' Centred vertically: for example, a viewport of 900 and a frame of 655 gives a top of
        ' (900 - 655) \ 2 = 122.
        Assert.Equal((windowHeight - frame.Size.Height) \ 2, CLng(Script("return parseInt(document.getElementById('radWindow').style.top)")), 1)

        frame = Open(300)
        windowHeight = CLng(Script("return window.innerHeight"))
        ' Here the content no longer fits, so the height is capped at the viewport minus 20.
        Assert.True(content + 55 > windowHeight)
        Assert.Equal(windowHeight - 20, CLng(Script("return parseInt(document.getElementById('radWindow').style.height)")))
    End Sub

    <Fact>
    Public Sub PrintCallsWindowPrintAndAuditsThePrinting()
        Driver.SwitchTo().Frame(Open(900))
        ' Replaces print inside the frame so no dialog blocks the test, and records the call on
        ' the top window.
        Script("window.print = function () { window.top.printCalled = true; };")
        Driver.FindElement(By.Id("PrintButton")).Click()
        ' Two rows are expected: the viewing audit from loading and the printing audit from the
        ' post-back.
        WaitFor(Function() Audits(Account).Count = 2)
        Driver.SwitchTo().DefaultContent()

        Assert.Equal(True, Script("return window.printCalled"))
        Assert.EndsWith("printed the Emergency Access Password details.", Audits(Account)(1))
    End Sub

    <Fact>
    Public Sub CloseClosesTheWindowHandingItConfirmed()
        Dim frame = Open(900)
        Driver.SwitchTo().Frame(frame)
        Driver.FindElement(By.Id("CloseButton")).Click()
        Driver.SwitchTo().DefaultContent()

        ' Closing hides the frame, and the host page writes the argument it received into
        ' #closeArgument.
        WaitFor(Function() Not frame.Displayed)
        Assert.Equal("Confirmed", Driver.FindElement(By.Id("closeArgument")).Text)
    End Sub

End Class
