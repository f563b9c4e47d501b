''' <summary>
''' The start: runs with no main window, watches the clipboard and, when a URL is copied, shows
''' the browser choice for it.
''' </summary>
Module Program

    ''' <summary>
    ''' Raised when the clipboard's text changes.
    ''' </summary>
    Public Event ClipboardChanged As ClipboardEventHandler

    ' Windows' clipboard-listener messages don't exist under Mono, so the clipboard is polled.
    Private WithEvents tmrClipboard As New Timer With {.Interval = 200}
    Private lastText As String

    Public Sub Main()
        StartWatching()
        Application.Run()
    End Sub

    ''' <summary>
    ''' Starts watching; the text already on the clipboard opens nothing.
    ''' </summary>
    Friend Sub StartWatching()
        AddHandler ClipboardChanged, AddressOf ShowSelBrowser
        lastText = Clipboard.GetText()
        tmrClipboard.Start()
    End Sub

    Private Sub tmrClipboard_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrClipboard.Tick
        Dim text As String = Clipboard.GetText()
        If text <> lastText Then
            lastText = text
            RaiseEvent ClipboardChanged(Nothing, New ClipboardEventArgs(text))
        End If
    End Sub

    Private Sub ShowSelBrowser(ByVal sender As Object, ByVal ev As ClipboardEventArgs)
        If ev.Text.StartsWith("http://") Or ev.Text.StartsWith("https://") Then
            Dim frm As New frmSelBrowser
            frm.txtUrl.Text = ev.Text
            frm.Show()
        End If
    End Sub
End Module
