' The forms, their timers and the start's clipboard timer belong to the thread that makes them, so
' every test runs on one thread and drives the message loop itself.
<Assembly: CollectionBehavior(DisableTestParallelization:=True, MaxParallelThreads:=1)>

Module Ui
    ' The file frmSelBrowser keeps its position in, and the one the browser stand-ins write to.
    Public ReadOnly IniPath As String = Application.LocalUserAppDataPath & "\..\FUBAKO.ini"
    Public Const BrowserLog As String = "/tmp/fubako-browsers.log"

    ''' <summary>
    ''' Runs the message loop until done holds or the seconds pass; returns done.
    ''' </summary>
    Public Function PumpUntil(ByVal done As Func(Of Boolean), ByVal seconds As Double) As Boolean
        Dim deadline As Date = Date.Now.AddSeconds(seconds)
        Do Until done() OrElse Date.Now > deadline
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return done()
    End Function

    ''' <summary>
    ''' Shows a frmSelBrowser for the URL as the start does.
    ''' </summary>
    Public Function ShowSelBrowser(ByVal url As String) As frmSelBrowser
        Dim frm As New frmSelBrowser
        frm.txtUrl.Text = url
        frm.Show()
        Return frm
    End Function
End Module
