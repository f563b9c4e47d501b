' The start: a copied URL opens the browser choice for it.
Public Class StartTests
    ''' <summary>
    ''' xUnit makes a new instance for each test, so this list holds only events raised while that
    ''' test runs.
    ''' </summary>
    Private ReadOnly raised As New List(Of String)

    ''' <summary>
    ''' Runs once for the class: StartWatching records the clipboard text already there, so only
    ''' later copies raise ClipboardChanged.
    ''' </summary>
    Shared Sub New()
        Program.StartWatching()
    End Sub

    Public Sub New()
        AddHandler Program.ClipboardChanged, Sub(sender, ev) raised.Add(ev.Text)
    End Sub

    Private Shared Function OpenSelBrowsers() As List(Of frmSelBrowser)
        Return Application.OpenForms.OfType(Of frmSelBrowser)().ToList()
    End Function

    <Fact>
    Public Sub CopyingAUrlShowsTheBrowserChoiceHoldingIt()
        Dim url As String = "https://example.test/" & Guid.NewGuid().ToString()
        Clipboard.SetText(url)

        Assert.True(PumpUntil(Function() OpenSelBrowsers().Any(Function(f) f.txtUrl.Text = url), 3))
        ' Exactly one event is expected, because a poll raises only when the text differs from the
        ' last one seen.
        Assert.Equal({url}, raised)
        OpenSelBrowsers().ForEach(Sub(f) f.Close())
    End Sub

    <Fact>
    Public Sub CopyingPlainTextOpensNothing()
        Dim text As String = "plain " & Guid.NewGuid().ToString()
        Clipboard.SetText(text)

        ' Waiting for the event proves a poll has run before the test checks that no window
        ' opened.
        Assert.True(PumpUntil(Function() raised.Count > 0, 3))
        Assert.Equal({text}, raised)
        Assert.Empty(OpenSelBrowsers())
    End Sub
End Class
