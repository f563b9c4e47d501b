' A small window offers to open the URL in txtUrl in Internet Explorer, Edge or Chrome, or to
' cancel. Each choice clears the text and closes the form. On load, the form restores its last
' screen position from an ini file and pulls it back inside the primary screen's working area. On
' closing, it saves the position to the same file. A three-second timer presses Cancel
' automatically.
Imports System.Windows.Forms
Imports System

Public Class frmSelBrowser

    Private Sub frmSelBrowser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim saveTop As Integer = 0
        Dim saveLeft As Integer = 0
        Dim sSaveTop As String
        Dim sSaveLeft As String

        ' *** 画面位置の読み込み ***
        Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
        ' The ini file sits one folder above the application's per-user data folder and is named
        ' after the product. Both keys default to empty.
        sSaveTop = GetIni(Me.ProductName, "SelBrowserTop", String.Empty, Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
        sSaveLeft = GetIni(Me.ProductName, "SelBrowserLeft", String.Empty, Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
        ' Both values must be numeric. Otherwise both stay 0, and the form keeps its designed
        ' starting position.
        If IsNumeric(sSaveTop) And IsNumeric(sSaveLeft) Then
            saveTop = CInt(sSaveTop)
            saveLeft = CInt(sSaveLeft)
        End If

        ' A zero or negative coordinate counts as no saved position. For example, a window saved
        ' at Left = -5 is ignored.
        If saveTop > 0 And saveLeft > 0 Then
            Me.Top = saveTop
            Me.Left = saveLeft
            ' The form is clamped into the working area. For example, with an area 1040 high, a
            ' form 300 high and a saved Top of 900, 900 + 300 exceeds 1040, so Top becomes 740.
            If Me.Top < area.Top Then
                Me.Top = area.Top
            ElseIf area.Top + area.Height < Me.Top + Me.Height Then
                Me.Top = area.Top + area.Height - Me.Height
            End If
            If Me.Left < area.Left Then
                Me.Left = area.Left
            ElseIf area.Left + area.Width < Me.Left + Me.Width Then
                Me.Left = area.Left + area.Width - Me.Width
            End If
        End If


        ' *** ３秒後にキャンセル ***
        Timer1.Interval = 3000
        ' When the timer ticks, the Cancel handler closes the form unless a button closed it
        ' first.
        Timer1.Enabled = True

        ' フォームをアクティブにする
        Me.Activate()

    End Sub

    Private Sub frmSelBrowser_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' *** 画面位置を保存します ***
        If Me.WindowState = FormWindowState.Normal Then
            PutIni(Me.ProductName, "SelBrowserTop", CStr(Me.Top), Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
            PutIni(Me.ProductName, "SelBrowserLeft", CStr(Me.Left), Application.LocalUserAppDataPath & "\..\" & Me.ProductName & ".ini")
        End If
    End Sub

    Private Sub cmdOpenByIE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOpenByIE.Click
        Dim p As New System.Diagnostics.Process

        p.StartInfo.FileName = "iexplore.exe" 'アプリケーション
        ' The URL text is passed unchanged as the browser's argument.
        p.StartInfo.Arguments = txtUrl.Text 'パラメーター（引数）
        p.StartInfo.Verb = "open" '動詞(runas：管理者、open：普通)
        p.StartInfo.WindowStyle = ProcessWindowStyle.Normal 'ウィンドウのスタイル
        p.Start() 'プロセス開始
        ' Dispose frees only this Process object, and the launched browser keeps running.
        p.Dispose()

        txtUrl.Clear()
        Me.Close()
    End Sub

    Private Sub cmdOpenByEdge_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOpenByEdge.Click
        Dim p As New System.Diagnostics.Process

        p.StartInfo.FileName = "msedge.exe"
        p.StartInfo.Arguments = txtUrl.Text
        p.StartInfo.Verb = "open"
        p.StartInfo.WindowStyle = ProcessWindowStyle.Normal
        p.Start()
        p.Dispose()

        txtUrl.Clear()
        Me.Close()
    End Sub

    Private Sub cmdOpenByChrome_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOpenByChrome.Click
        Dim p As New System.Diagnostics.Process

        p.StartInfo.FileName = "chrome.exe" 'アプリケーション
        p.StartInfo.Arguments = txtUrl.Text 'パラメーター（引数）
        p.StartInfo.Verb = "open" '動詞(runas：管理者、open：普通)
        p.StartInfo.WindowStyle = ProcessWindowStyle.Normal 'ウィンドウのスタイル
        p.Start() 'プロセス開始
        p.Dispose()

        txtUrl.Clear()
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        txtUrl.Clear()
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The tick reuses the Cancel logic, clearing the URL and closing the form.
        cmdCancel_Click(sender, e)
    End Sub
End Class
