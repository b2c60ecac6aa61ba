<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HelpForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(7, 7)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(400, 300)
        Me.TextBox1.Text = "【単語etcNetの使い方】" & vbCrLf & vbCrLf & _
            "■リスト" & vbCrLf & _
            "　使う語句をクリックして選び（複数可）、リストを右クリックすると、" & vbCrLf & _
            "　クリップボードにコピーし、対象のアプリに貼り付けます。" & vbCrLf & _
            "　何も選ばずに右クリックすると、リストを拡大／元に戻します。" & vbCrLf & _
            "　「選」ボタンで、全部選択／選択クリアします。" & vbCrLf & vbCrLf & _
            "■辞書ボタン" & vbCrLf & _
            "　クリックすると、その辞書を表示するリストを選べます。" & vbCrLf & _
            "　表示中の辞書のボタンは、リストを拡大／元に戻します。" & vbCrLf & _
            "　右クリックで、辞書の位置を移動または複写します。" & vbCrLf & _
            "　「辞」ボタンで、表示中の辞書を編集します。" & vbCrLf & vbCrLf & _
            "■メニュー" & vbCrLf & _
            "　設：シーンの切替、貼付の有無、辞書フォルダ、バックアップなど" & vbCrLf & _
            "　覧：設定内容の一覧" & vbCrLf & _
            "　F ：表示するグループと辞書の段数" & vbCrLf & _
            "　□：貼付方法　○：選択方法　☆：最前面表示　◇：対象アプリ" & vbCrLf & _
            "　シーン名は、右クリックで変更できます。"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(274, 314)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(133, 20)
        Me.Button1.Text = "閉じる"
        '
        'HelpForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(414, 342)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TextBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "HelpForm"
        Me.Text = "ヘルプ"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
