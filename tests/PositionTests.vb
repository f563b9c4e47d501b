' The window's position, kept in an INI file through GetIni and PutIni.
Public Class PositionTests

    ''' <summary>
    ''' Both values are written as strings under section FUBAKO in IniPath, the file frmSelBrowser
    ''' keeps its position in, so a test can also store text that is not a number.
    ''' </summary>
    Private Shared Sub SavePosition(ByVal top As String, ByVal left As String)
        PutIni("FUBAKO", "SelBrowserTop", top, IniPath)
        PutIni("FUBAKO", "SelBrowserLeft", left, IniPath)
    End Sub

    <Fact>
    Public Sub PutIniThenGetIniGivesTheValueAndAMissingKeyTheDefault()
        ' A new GUID-named file in the temp folder holds no keys from earlier runs, so Missing
        ' really is absent and GetIni must fall back to the default.
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".ini")

        PutIni("Section", "Key", "value", path)

        Assert.Equal("value", GetIni("Section", "Key", "default", path))
        Assert.Equal("default", GetIni("Section", "Missing", "default", path))
    End Sub

    <Fact>
    Public Sub AWindowClosedAtAPositionOpensThereAgain()
        ' The test expects closing the first window to store 123,145 and the next window to open
        ' there.
        Dim frm As frmSelBrowser = ShowSelBrowser("http://example.test/")
        frm.Location = New Point(123, 145)
        frm.Close()

        frm = ShowSelBrowser("http://example.test/")

        Assert.Equal(New Point(123, 145), frm.Location)
        frm.Close()
    End Sub

    <Fact>
    Public Sub APositionPastTheWorkingAreaIsPulledBackInside()
        Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
        ' Top gets Bottom+100 and left gets Right+100, so both lie past the working area; with an
        ' area ending at 1920,1040 and a 300x120 window, the expected location is 1620,920.
        SavePosition(CStr(area.Bottom + 100), CStr(area.Right + 100))

        Dim frm As frmSelBrowser = ShowSelBrowser("http://example.test/")

        Assert.Equal(New Point(area.Right - frm.Width, area.Bottom - frm.Height), frm.Location)
        frm.Close()
    End Sub

    <Theory>
    <InlineData("top")>
    <InlineData("0")>
    Public Sub ANonNumericOrZeroValueKeepsTheDefaultPosition(ByVal top As String)
        ' "top" is not a number and "0" is zero; in both cases the stored left of 345 must not be
        ' applied either.
        SavePosition(top, "345")

        Dim frm As frmSelBrowser = ShowSelBrowser("http://example.test/")

        Assert.NotEqual(345, frm.Left)
        frm.Close()
    End Sub
End Class
