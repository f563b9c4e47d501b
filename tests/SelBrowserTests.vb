' The browser choice: each button opens the URL in its browser; Cancel and the timeout open none.
Public Class SelBrowserTests

    ''' <summary>
    ''' Only an exact whole line "browser url" counts, and the check stays false until the log file
    ''' exists.
    ''' </summary>
    Private Shared Function Logged(ByVal line As String) As Boolean
        Return File.Exists(BrowserLog) AndAlso Array.IndexOf(File.ReadAllLines(BrowserLog), line) >= 0
    End Function

    <Theory>
    <InlineData("cmdOpenByIE", "iexplore.exe")>
    <InlineData("cmdOpenByEdge", "msedge.exe")>
    <InlineData("cmdOpenByChrome", "chrome.exe")>
    Public Sub AButtonOpensTheUrlInItsBrowserThenCloses(ByVal button As String, ByVal browser As String)
        ' The GUID makes each URL unique, so a log line left by an earlier run cannot satisfy the
        ' check.
        Dim url As String = "http://example.test/" & Guid.NewGuid().ToString()
        Dim frm As frmSelBrowser = ShowSelBrowser(url)

        ' Each button is found by its name among the form's own controls, so it must sit directly
        ' on the form.
        CType(frm.Controls(button), Button).PerformClick()

        ' The log line may appear only after the click has been handled, so the message loop is
        ' pumped for up to five seconds.
        Assert.True(PumpUntil(Function() Logged(browser & " " & url), 5))
        Assert.Equal("", frm.txtUrl.Text)
        Assert.True(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub CancelClosesWithoutOpeningABrowser()
        Dim url As String = "http://example.test/" & Guid.NewGuid().ToString()
        Dim frm As frmSelBrowser = ShowSelBrowser(url)

        frm.cmdCancel.PerformClick()

        Assert.True(frm.IsDisposed)
        Assert.Equal("", frm.txtUrl.Text)
        ' This pumps a full second and passes only if no log line with this URL ever appears.
        Assert.False(PumpUntil(Function() File.Exists(BrowserLog) AndAlso File.ReadAllText(BrowserLog).Contains(url), 1))
    End Sub

    <Fact>
    Public Sub LeftAloneTheWindowClosesAfterThreeSeconds()
        Dim watch As Stopwatch = Stopwatch.StartNew()
        Dim frm As frmSelBrowser = ShowSelBrowser("http://example.test/")

        Assert.True(PumpUntil(Function() frm.IsDisposed, 6))
        ' The window of 2.5 to 4.5 seconds allows for the 10 ms pump steps around a three-second
        ' timeout.
        Assert.InRange(watch.Elapsed.TotalSeconds, 2.5, 4.5)
    End Sub
End Class
