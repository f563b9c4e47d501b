<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelBrowser
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナに必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナに必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.cmdOpenByIE = New System.Windows.Forms.Button()
        Me.cmdOpenByChrome = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.txtUrl = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdOpenByEdge = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'cmdOpenByIE
        '
        Me.cmdOpenByIE.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdOpenByIE.Image = Global.FUBAKO.My.Resources.Resources.ie11
        Me.cmdOpenByIE.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdOpenByIE.Location = New System.Drawing.Point(12, 132)
        Me.cmdOpenByIE.Name = "cmdOpenByIE"
        Me.cmdOpenByIE.Size = New System.Drawing.Size(90, 75)
        Me.cmdOpenByIE.TabIndex = 2
        Me.cmdOpenByIE.Text = "&IE11で開く"
        Me.cmdOpenByIE.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdOpenByIE.UseVisualStyleBackColor = True
        '
        'cmdOpenByChrome
        '
        Me.cmdOpenByChrome.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdOpenByChrome.Image = Global.FUBAKO.My.Resources.Resources.chrome
        Me.cmdOpenByChrome.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdOpenByChrome.Location = New System.Drawing.Point(204, 132)
        Me.cmdOpenByChrome.Name = "cmdOpenByChrome"
        Me.cmdOpenByChrome.Size = New System.Drawing.Size(90, 75)
        Me.cmdOpenByChrome.TabIndex = 4
        Me.cmdOpenByChrome.Text = "&Chromeで開く"
        Me.cmdOpenByChrome.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdOpenByChrome.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(540, 180)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(181, 27)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Text = "キャンセル [Esc]"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'txtUrl
        '
        Me.txtUrl.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtUrl.Location = New System.Drawing.Point(12, 27)
        Me.txtUrl.Multiline = True
        Me.txtUrl.Name = "txtUrl"
        Me.txtUrl.Size = New System.Drawing.Size(709, 99)
        Me.txtUrl.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "&URL"
        '
        'cmdOpenByEdge
        '
        Me.cmdOpenByEdge.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdOpenByEdge.Image = Global.FUBAKO.My.Resources.Resources.edge
        Me.cmdOpenByEdge.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdOpenByEdge.Location = New System.Drawing.Point(108, 132)
        Me.cmdOpenByEdge.Name = "cmdOpenByEdge"
        Me.cmdOpenByEdge.Size = New System.Drawing.Size(90, 75)
        Me.cmdOpenByEdge.TabIndex = 3
        Me.cmdOpenByEdge.Text = "&Edgeで開く"
        Me.cmdOpenByEdge.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdOpenByEdge.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        '
        'frmSelBrowser
        '
        Me.AcceptButton = Me.cmdOpenByIE
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(733, 221)
        Me.Controls.Add(Me.cmdOpenByEdge)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtUrl)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOpenByChrome)
        Me.Controls.Add(Me.cmdOpenByIE)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelBrowser"
        Me.Text = "ブラウザを選択"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdOpenByIE As System.Windows.Forms.Button
    Friend WithEvents cmdOpenByChrome As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents txtUrl As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdOpenByEdge As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
