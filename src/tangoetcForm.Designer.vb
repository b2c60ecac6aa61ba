<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tangoetcForm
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(tangoetcForm))
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.設定MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.シーン１MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.シーン２MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.シーン３MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.シーン４MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.シーン５MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.シーン毎MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.シーン毎１MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.シーン毎２MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.シーン大きさ複写MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.シーン１複写MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.シーン２複写MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.シーン３複写MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.シーン４複写MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.シーン５複写MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.貼付有無MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.上下キーMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.辞書フォルダ設定MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.辞書バックアップMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.辞書Ｂ保存MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.辞書Ｂ読込MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.環境設定削除MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.異常回避MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.アプリ名一覧MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.フォルダ確認ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.フォルダ確認１ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.フォルダ確認２ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.フォルダ確認３ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.設定一覧MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.画面MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.グループＡMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.グループＢMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.グループＣMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.グループＡＢMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.グループＡＣMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.グループＢＣMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.グループＡＢＣMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.辞書１段MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.辞書２段MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.辞書３段MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.貼付方法MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.選択方法MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.最前面MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.アプリMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.その他MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ヘルプMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.管理権MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.メール要領MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.免責ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.バージョン情報MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.終了MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button辞書編集 = New System.Windows.Forms.Button()
        Me.Button辞書編集B = New System.Windows.Forms.Button()
        Me.Button選択 = New System.Windows.Forms.Button()
        Me.Button選択B = New System.Windows.Forms.Button()
        Me.Button選択C = New System.Windows.Forms.Button()
        Me.Button辞書編集C = New System.Windows.Forms.Button()
        Me.Button辞書編集2 = New System.Windows.Forms.Button()
        Me.Button辞書編集3 = New System.Windows.Forms.Button()
        Me.Button選択2 = New System.Windows.Forms.Button()
        Me.Button選択3 = New System.Windows.Forms.Button()
        Me.Button辞書編集2B = New System.Windows.Forms.Button()
        Me.Button辞書編集3B = New System.Windows.Forms.Button()
        Me.Button選択2B = New System.Windows.Forms.Button()
        Me.Button選択3B = New System.Windows.Forms.Button()
        Me.Button辞書編集2C = New System.Windows.Forms.Button()
        Me.Button辞書編集3C = New System.Windows.Forms.Button()
        Me.Button選択2C = New System.Windows.Forms.Button()
        Me.Button選択3C = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.List複選択３ = New System.Windows.Forms.ListBox()
        Me.List複選択２ = New System.Windows.Forms.ListBox()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.List複選択１ = New System.Windows.Forms.ListBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.List複選択３B = New System.Windows.Forms.ListBox()
        Me.List複選択２B = New System.Windows.Forms.ListBox()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.List複選択１B = New System.Windows.Forms.ListBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.List複選択３C = New System.Windows.Forms.ListBox()
        Me.List複選択２C = New System.Windows.Forms.ListBox()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.List複選択１C = New System.Windows.Forms.ListBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 12
        Me.ListBox1.Location = New System.Drawing.Point(10, 29)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(181, 40)
        Me.ListBox1.TabIndex = 1
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.設定MenuItem, Me.設定一覧MenuItem, Me.画面MenuItem, Me.貼付方法MenuItem, Me.選択方法MenuItem, Me.最前面MenuItem, Me.アプリMenuItem, Me.その他MenuItem, Me.終了MenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.ShowItemToolTips = True
        Me.MenuStrip1.Size = New System.Drawing.Size(856, 26)
        Me.MenuStrip1.TabIndex = 5
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        '設定MenuItem
        '
        Me.設定MenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.シーン１MenuItem, Me.シーン２MenuItem, Me.シーン３MenuItem, Me.シーン４MenuItem, Me.シーン５MenuItem, Me.ToolStripSeparator10, Me.シーン毎MenuItem, Me.シーン大きさ複写MenuItem, Me.ToolStripSeparator7, Me.貼付有無MenuItem, Me.上下キーMenuItem, Me.ToolStripSeparator5, Me.辞書フォルダ設定MenuItem, Me.辞書バックアップMenuItem, Me.ToolStripSeparator1, Me.環境設定削除MenuItem, Me.ToolStripSeparator3, Me.異常回避MenuItem, Me.ToolStripSeparator6, Me.アプリ名一覧MenuItem, Me.ToolStripSeparator8, Me.フォルダ確認ToolStripMenuItem})
        Me.設定MenuItem.Name = "設定MenuItem"
        Me.設定MenuItem.Size = New System.Drawing.Size(32, 22)
        Me.設定MenuItem.Text = "設"
        Me.設定MenuItem.ToolTipText = "環境を設定"
        '
        'シーン１MenuItem
        '
        Me.シーン１MenuItem.Name = "シーン１MenuItem"
        Me.シーン１MenuItem.Size = New System.Drawing.Size(223, 22)
        Me.シーン１MenuItem.Tag = "1"
        Me.シーン１MenuItem.Text = "シーン１"
        '
        'シーン２MenuItem
        '
        Me.シーン２MenuItem.Name = "シーン２MenuItem"
        Me.シーン２MenuItem.Size = New System.Drawing.Size(223, 22)
        Me.シーン２MenuItem.Tag = "2"
        Me.シーン２MenuItem.Text = "シーン２"
        '
        'シーン３MenuItem
        '
        Me.シーン３MenuItem.Name = "シーン３MenuItem"
        Me.シーン３MenuItem.Size = New System.Drawing.Size(223, 22)
        Me.シーン３MenuItem.Tag = "3"
        Me.シーン３MenuItem.Text = "シーン３"
        '
        'シーン４MenuItem
        '
        Me.シーン４MenuItem.Name = "シーン４MenuItem"
        Me.シーン４MenuItem.Size = New System.Drawing.Size(223, 22)
        Me.シーン４MenuItem.Tag = "4"
        Me.シーン４MenuItem.Text = "シーン４"
        '
        'シーン５MenuItem
        '
        Me.シーン５MenuItem.Name = "シーン５MenuItem"
        Me.シーン５MenuItem.Size = New System.Drawing.Size(223, 22)
        Me.シーン５MenuItem.Tag = "5"
        Me.シーン５MenuItem.Text = "シーン５"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(220, 6)
        '
        'シーン毎MenuItem
        '
        Me.シーン毎MenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.シーン毎１MenuItem, Me.シーン毎２MenuItem})
        Me.シーン毎MenuItem.Name = "シーン毎MenuItem"
        Me.シーン毎MenuItem.Size = New System.Drawing.Size(223, 22)
        Me.シーン毎MenuItem.Text = "シーン毎に表示される位置"
        '
        'シーン毎１MenuItem
        '
        Me.シーン毎１MenuItem.Name = "シーン毎１MenuItem"
        Me.シーン毎１MenuItem.Size = New System.Drawing.Size(136, 22)
        Me.シーン毎１MenuItem.Tag = "1"
        Me.シーン毎１MenuItem.Text = "常に同じ"
        '
        'シーン毎２MenuItem
        '
        Me.シーン毎２MenuItem.Name = "シーン毎２MenuItem"
        Me.シーン毎２MenuItem.Size = New System.Drawing.Size(136, 22)
        Me.シーン毎２MenuItem.Tag = "2"
        Me.シーン毎２MenuItem.Text = "シ－ン毎別"
        '
        'シーン大きさ複写MenuItem
        '
        Me.シーン大きさ複写MenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.シーン１複写MenuItem, Me.シーン２複写MenuItem, Me.シーン３複写MenuItem, Me.シーン４複写MenuItem, Me.シーン５複写MenuItem})
        Me.シーン大きさ複写MenuItem.Name = "シーン大きさ複写MenuItem"
        Me.シーン大きさ複写MenuItem.Size = New System.Drawing.Size(223, 22)
        Me.シーン大きさ複写MenuItem.Text = "シーン枠の大きさ複写"
        '
        'シーン１複写MenuItem
        '
        Me.シーン１複写MenuItem.Name = "シーン１複写MenuItem"
        Me.シーン１複写MenuItem.Size = New System.Drawing.Size(172, 22)
        Me.シーン１複写MenuItem.Tag = "1"
        Me.シーン１複写MenuItem.Text = "シーン１から複写"
        '
        'シーン２複写MenuItem
        '
        Me.シーン２複写MenuItem.Name = "シーン２複写MenuItem"
        Me.シーン２複写MenuItem.Size = New System.Drawing.Size(172, 22)
        Me.シーン２複写MenuItem.Tag = "2"
        Me.シーン２複写MenuItem.Text = "シーン２から複写"
        '
        'シーン３複写MenuItem
        '
        Me.シーン３複写MenuItem.Name = "シーン３複写MenuItem"
        Me.シーン３複写MenuItem.Size = New System.Drawing.Size(172, 22)
        Me.シーン３複写MenuItem.Tag = "3"
        Me.シーン３複写MenuItem.Text = "シーン３から複写"
        '
        'シーン４複写MenuItem
        '
        Me.シーン４複写MenuItem.Name = "シーン４複写MenuItem"
        Me.シーン４複写MenuItem.Size = New System.Drawing.Size(172, 22)
        Me.シーン４複写MenuItem.Tag = "4"
        Me.シーン４複写MenuItem.Text = "シーン４から複写"
        '
        'シーン５複写MenuItem
        '
        Me.シーン５複写MenuItem.Name = "シーン５複写MenuItem"
        Me.シーン５複写MenuItem.Size = New System.Drawing.Size(172, 22)
        Me.シーン５複写MenuItem.Tag = "5"
        Me.シーン５複写MenuItem.Text = "シーン５から複写"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(220, 6)
        '
        '貼付有無MenuItem
        '
        Me.貼付有無MenuItem.Name = "貼付有無MenuItem"
        Me.貼付有無MenuItem.Size = New System.Drawing.Size(223, 22)
        Me.貼付有無MenuItem.Text = "文字貼付の有無設定"
        '
        '上下キーMenuItem
        '
        Me.上下キーMenuItem.Name = "上下キーMenuItem"
        Me.上下キーMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.上下キーMenuItem.Text = "↑↓キー設定"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(220, 6)
        '
        '辞書フォルダ設定MenuItem
        '
        Me.辞書フォルダ設定MenuItem.Name = "辞書フォルダ設定MenuItem"
        Me.辞書フォルダ設定MenuItem.Size = New System.Drawing.Size(223, 22)
        Me.辞書フォルダ設定MenuItem.Text = "辞書フォルダ設定"
        '
        '辞書バックアップMenuItem
        '
        Me.辞書バックアップMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.辞書Ｂ保存MenuItem, Me.辞書Ｂ読込MenuItem})
        Me.辞書バックアップMenuItem.Name = "辞書バックアップMenuItem"
        Me.辞書バックアップMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.辞書バックアップMenuItem.Text = "辞書バックアップ"
        '
        '辞書Ｂ保存MenuItem
        '
        Me.辞書Ｂ保存MenuItem.Name = "辞書Ｂ保存MenuItem"
        Me.辞書Ｂ保存MenuItem.Size = New System.Drawing.Size(100, 22)
        Me.辞書Ｂ保存MenuItem.Text = "保存"
        '
        '辞書Ｂ読込MenuItem
        '
        Me.辞書Ｂ読込MenuItem.Name = "辞書Ｂ読込MenuItem"
        Me.辞書Ｂ読込MenuItem.Size = New System.Drawing.Size(100, 22)
        Me.辞書Ｂ読込MenuItem.Text = "読込"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(220, 6)
        '
        '環境設定削除MenuItem
        '
        Me.環境設定削除MenuItem.Name = "環境設定削除MenuItem"
        Me.環境設定削除MenuItem.Size = New System.Drawing.Size(223, 22)
        Me.環境設定削除MenuItem.Text = "環境設定削除"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(220, 6)
        '
        '異常回避MenuItem
        '
        Me.異常回避MenuItem.Name = "異常回避MenuItem"
        Me.異常回避MenuItem.Size = New System.Drawing.Size(223, 22)
        Me.異常回避MenuItem.Text = "異常回避"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(220, 6)
        '
        'アプリ名一覧MenuItem
        '
        Me.アプリ名一覧MenuItem.Name = "アプリ名一覧MenuItem"
        Me.アプリ名一覧MenuItem.Size = New System.Drawing.Size(223, 22)
        Me.アプリ名一覧MenuItem.Text = "アプリ名確認"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(220, 6)
        '
        'フォルダ確認ToolStripMenuItem
        '
        Me.フォルダ確認ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.フォルダ確認１ToolStripMenuItem, Me.フォルダ確認２ToolStripMenuItem, Me.フォルダ確認３ToolStripMenuItem})
        Me.フォルダ確認ToolStripMenuItem.Name = "フォルダ確認ToolStripMenuItem"
        Me.フォルダ確認ToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.フォルダ確認ToolStripMenuItem.Text = "単語etcNetフォルダ内確認"
        '
        'フォルダ確認１ToolStripMenuItem
        '
        Me.フォルダ確認１ToolStripMenuItem.Name = "フォルダ確認１ToolStripMenuItem"
        Me.フォルダ確認１ToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.フォルダ確認１ToolStripMenuItem.Tag = "1"
        Me.フォルダ確認１ToolStripMenuItem.Text = "本体フォルダ"
        '
        'フォルダ確認２ToolStripMenuItem
        '
        Me.フォルダ確認２ToolStripMenuItem.Name = "フォルダ確認２ToolStripMenuItem"
        Me.フォルダ確認２ToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.フォルダ確認２ToolStripMenuItem.Tag = "2"
        Me.フォルダ確認２ToolStripMenuItem.Text = "デフォルトDATAフォルダ"
        '
        'フォルダ確認３ToolStripMenuItem
        '
        Me.フォルダ確認３ToolStripMenuItem.Name = "フォルダ確認３ToolStripMenuItem"
        Me.フォルダ確認３ToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.フォルダ確認３ToolStripMenuItem.Tag = "3"
        Me.フォルダ確認３ToolStripMenuItem.Text = "現在のDATAフォルダ"
        '
        '設定一覧MenuItem
        '
        Me.設定一覧MenuItem.Name = "設定一覧MenuItem"
        Me.設定一覧MenuItem.Size = New System.Drawing.Size(32, 22)
        Me.設定一覧MenuItem.Text = "覧"
        Me.設定一覧MenuItem.ToolTipText = "設定内容一覧を表示"
        '
        '画面MenuItem
        '
        Me.画面MenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.グループＡMenuItem, Me.グループＢMenuItem, Me.グループＣMenuItem, Me.グループＡＢMenuItem, Me.グループＡＣMenuItem, Me.グループＢＣMenuItem, Me.グループＡＢＣMenuItem, Me.ToolStripSeparator4, Me.辞書１段MenuItem, Me.辞書２段MenuItem, Me.辞書３段MenuItem})
        Me.画面MenuItem.Name = "画面MenuItem"
        Me.画面MenuItem.Size = New System.Drawing.Size(27, 22)
        Me.画面MenuItem.Text = "F"
        Me.画面MenuItem.ToolTipText = "フォーム表示内容の選択"
        '
        'グループＡMenuItem
        '
        Me.グループＡMenuItem.Name = "グループＡMenuItem"
        Me.グループＡMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.グループＡMenuItem.Tag = "1"
        Me.グループＡMenuItem.Text = "グループＡ"
        '
        'グループＢMenuItem
        '
        Me.グループＢMenuItem.Name = "グループＢMenuItem"
        Me.グループＢMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.グループＢMenuItem.Tag = "2"
        Me.グループＢMenuItem.Text = "グループＢ"
        '
        'グループＣMenuItem
        '
        Me.グループＣMenuItem.Name = "グループＣMenuItem"
        Me.グループＣMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.グループＣMenuItem.Tag = "3"
        Me.グループＣMenuItem.Text = "グループＣ"
        '
        'グループＡＢMenuItem
        '
        Me.グループＡＢMenuItem.Name = "グループＡＢMenuItem"
        Me.グループＡＢMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.グループＡＢMenuItem.Tag = "4"
        Me.グループＡＢMenuItem.Text = "グループＡ＋Ｂ"
        '
        'グループＡＣMenuItem
        '
        Me.グループＡＣMenuItem.Name = "グループＡＣMenuItem"
        Me.グループＡＣMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.グループＡＣMenuItem.Tag = "5"
        Me.グループＡＣMenuItem.Text = "グループＡ＋Ｃ"
        '
        'グループＢＣMenuItem
        '
        Me.グループＢＣMenuItem.Name = "グループＢＣMenuItem"
        Me.グループＢＣMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.グループＢＣMenuItem.Tag = "6"
        Me.グループＢＣMenuItem.Text = "グループＢ＋Ｃ"
        '
        'グループＡＢＣMenuItem
        '
        Me.グループＡＢＣMenuItem.Name = "グループＡＢＣMenuItem"
        Me.グループＡＢＣMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.グループＡＢＣMenuItem.Tag = "7"
        Me.グループＡＢＣMenuItem.Text = "グループＡ＋Ｂ＋Ｃ"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(181, 6)
        '
        '辞書１段MenuItem
        '
        Me.辞書１段MenuItem.Name = "辞書１段MenuItem"
        Me.辞書１段MenuItem.Size = New System.Drawing.Size(184, 22)
        Me.辞書１段MenuItem.Tag = "1"
        Me.辞書１段MenuItem.Text = "辞書１段"
        '
        '辞書２段MenuItem
        '
        Me.辞書２段MenuItem.Name = "辞書２段MenuItem"
        Me.辞書２段MenuItem.Size = New System.Drawing.Size(184, 22)
        Me.辞書２段MenuItem.Tag = "2"
        Me.辞書２段MenuItem.Text = "辞書２段"
        '
        '辞書３段MenuItem
        '
        Me.辞書３段MenuItem.Name = "辞書３段MenuItem"
        Me.辞書３段MenuItem.Size = New System.Drawing.Size(184, 22)
        Me.辞書３段MenuItem.Tag = "3"
        Me.辞書３段MenuItem.Text = "辞書３段"
        '
        '貼付方法MenuItem
        '
        Me.貼付方法MenuItem.Name = "貼付方法MenuItem"
        Me.貼付方法MenuItem.Size = New System.Drawing.Size(32, 22)
        Me.貼付方法MenuItem.Text = "□"
        '
        '選択方法MenuItem
        '
        Me.選択方法MenuItem.Name = "選択方法MenuItem"
        Me.選択方法MenuItem.Size = New System.Drawing.Size(32, 22)
        Me.選択方法MenuItem.Text = "○"
        '
        '最前面MenuItem
        '
        Me.最前面MenuItem.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.最前面MenuItem.Name = "最前面MenuItem"
        Me.最前面MenuItem.Size = New System.Drawing.Size(32, 22)
        Me.最前面MenuItem.Text = "☆"
        Me.最前面MenuItem.ToolTipText = "画面切替"
        '
        'アプリMenuItem
        '
        Me.アプリMenuItem.Name = "アプリMenuItem"
        Me.アプリMenuItem.Size = New System.Drawing.Size(32, 22)
        Me.アプリMenuItem.Text = "◇"
        '
        'その他MenuItem
        '
        Me.その他MenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ヘルプMenuItem, Me.管理権MenuItem, Me.メール要領MenuItem, Me.ToolStripSeparator2, Me.免責ToolStripMenuItem, Me.ToolStripSeparator9, Me.バージョン情報MenuItem})
        Me.その他MenuItem.Name = "その他MenuItem"
        Me.その他MenuItem.Size = New System.Drawing.Size(46, 22)
        Me.その他MenuItem.Text = "Help"
        Me.その他MenuItem.ToolTipText = "ヘルプを表示"
        '
        'ヘルプMenuItem
        '
        Me.ヘルプMenuItem.Name = "ヘルプMenuItem"
        Me.ヘルプMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.ヘルプMenuItem.Text = "ヘルプ"
        '
        '管理権MenuItem
        '
        Me.管理権MenuItem.Name = "管理権MenuItem"
        Me.管理権MenuItem.Size = New System.Drawing.Size(208, 22)
        Me.管理権MenuItem.Text = "優先権について"
        '
        'メール要領MenuItem
        '
        Me.メール要領MenuItem.Name = "メール要領MenuItem"
        Me.メール要領MenuItem.Size = New System.Drawing.Size(208, 22)
        Me.メール要領MenuItem.Text = "購入時メール送信要領"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(205, 6)
        '
        '免責ToolStripMenuItem
        '
        Me.免責ToolStripMenuItem.Name = "免責ToolStripMenuItem"
        Me.免責ToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.免責ToolStripMenuItem.Text = "プログラム使用上の免責"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(205, 6)
        '
        'バージョン情報MenuItem
        '
        Me.バージョン情報MenuItem.Name = "バージョン情報MenuItem"
        Me.バージョン情報MenuItem.Size = New System.Drawing.Size(208, 22)
        Me.バージョン情報MenuItem.Text = "バージョン情報"
        '
        '終了MenuItem
        '
        Me.終了MenuItem.Name = "終了MenuItem"
        Me.終了MenuItem.Size = New System.Drawing.Size(44, 22)
        Me.終了MenuItem.Text = "終了"
        Me.終了MenuItem.ToolTipText = "終了します"
        '
        'Button辞書編集
        '
        Me.Button辞書編集.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button辞書編集.Location = New System.Drawing.Point(5, 100)
        Me.Button辞書編集.Name = "Button辞書編集"
        Me.Button辞書編集.Size = New System.Drawing.Size(33, 20)
        Me.Button辞書編集.TabIndex = 23
        Me.Button辞書編集.Tag = "1"
        Me.Button辞書編集.Text = "辞1"
        Me.ToolTip1.SetToolTip(Me.Button辞書編集, "１段目辞書の編集")
        Me.Button辞書編集.UseVisualStyleBackColor = False
        '
        'Button辞書編集B
        '
        Me.Button辞書編集B.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button辞書編集B.Location = New System.Drawing.Point(5, 100)
        Me.Button辞書編集B.Name = "Button辞書編集B"
        Me.Button辞書編集B.Size = New System.Drawing.Size(33, 20)
        Me.Button辞書編集B.TabIndex = 23
        Me.Button辞書編集B.Tag = "1"
        Me.Button辞書編集B.Text = "辞1"
        Me.ToolTip1.SetToolTip(Me.Button辞書編集B, "１段目辞書の編集")
        Me.Button辞書編集B.UseVisualStyleBackColor = False
        '
        'Button選択
        '
        Me.Button選択.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button選択.Location = New System.Drawing.Point(105, 100)
        Me.Button選択.Name = "Button選択"
        Me.Button選択.Size = New System.Drawing.Size(33, 20)
        Me.Button選択.TabIndex = 26
        Me.Button選択.Tag = "1"
        Me.Button選択.Text = "選1"
        Me.ToolTip1.SetToolTip(Me.Button選択, "１段目選択クリアするか全部選択")
        Me.Button選択.UseVisualStyleBackColor = False
        '
        'Button選択B
        '
        Me.Button選択B.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button選択B.Location = New System.Drawing.Point(105, 100)
        Me.Button選択B.Name = "Button選択B"
        Me.Button選択B.Size = New System.Drawing.Size(33, 20)
        Me.Button選択B.TabIndex = 27
        Me.Button選択B.Tag = "1"
        Me.Button選択B.Text = "選1"
        Me.ToolTip1.SetToolTip(Me.Button選択B, "１段目選択クリアするか全部選択")
        Me.Button選択B.UseVisualStyleBackColor = False
        '
        'Button選択C
        '
        Me.Button選択C.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button選択C.Location = New System.Drawing.Point(105, 100)
        Me.Button選択C.Name = "Button選択C"
        Me.Button選択C.Size = New System.Drawing.Size(33, 20)
        Me.Button選択C.TabIndex = 31
        Me.Button選択C.Tag = "1"
        Me.Button選択C.Text = "選1"
        Me.ToolTip1.SetToolTip(Me.Button選択C, "１段目選択クリアするか全部選択")
        Me.Button選択C.UseVisualStyleBackColor = False
        '
        'Button辞書編集C
        '
        Me.Button辞書編集C.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button辞書編集C.Location = New System.Drawing.Point(5, 100)
        Me.Button辞書編集C.Name = "Button辞書編集C"
        Me.Button辞書編集C.Size = New System.Drawing.Size(33, 20)
        Me.Button辞書編集C.TabIndex = 29
        Me.Button辞書編集C.Tag = "1"
        Me.Button辞書編集C.Text = "辞1"
        Me.ToolTip1.SetToolTip(Me.Button辞書編集C, "１段目辞書の編集")
        Me.Button辞書編集C.UseVisualStyleBackColor = False
        '
        'Button辞書編集2
        '
        Me.Button辞書編集2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Button辞書編集2.Location = New System.Drawing.Point(38, 100)
        Me.Button辞書編集2.Name = "Button辞書編集2"
        Me.Button辞書編集2.Size = New System.Drawing.Size(33, 20)
        Me.Button辞書編集2.TabIndex = 40
        Me.Button辞書編集2.Tag = "2"
        Me.Button辞書編集2.Text = "辞2"
        Me.ToolTip1.SetToolTip(Me.Button辞書編集2, "２段目辞書の編集")
        Me.Button辞書編集2.UseVisualStyleBackColor = False
        '
        'Button辞書編集3
        '
        Me.Button辞書編集3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Button辞書編集3.Location = New System.Drawing.Point(71, 100)
        Me.Button辞書編集3.Name = "Button辞書編集3"
        Me.Button辞書編集3.Size = New System.Drawing.Size(33, 20)
        Me.Button辞書編集3.TabIndex = 41
        Me.Button辞書編集3.Tag = "3"
        Me.Button辞書編集3.Text = "辞3"
        Me.ToolTip1.SetToolTip(Me.Button辞書編集3, "３段目辞書の編集")
        Me.Button辞書編集3.UseVisualStyleBackColor = False
        '
        'Button選択2
        '
        Me.Button選択2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Button選択2.Location = New System.Drawing.Point(138, 100)
        Me.Button選択2.Name = "Button選択2"
        Me.Button選択2.Size = New System.Drawing.Size(33, 20)
        Me.Button選択2.TabIndex = 42
        Me.Button選択2.Tag = "2"
        Me.Button選択2.Text = "選2"
        Me.ToolTip1.SetToolTip(Me.Button選択2, "２段目選択クリアするか全部選択")
        Me.Button選択2.UseVisualStyleBackColor = False
        '
        'Button選択3
        '
        Me.Button選択3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Button選択3.Location = New System.Drawing.Point(171, 100)
        Me.Button選択3.Name = "Button選択3"
        Me.Button選択3.Size = New System.Drawing.Size(33, 20)
        Me.Button選択3.TabIndex = 43
        Me.Button選択3.Tag = "3"
        Me.Button選択3.Text = "選3"
        Me.ToolTip1.SetToolTip(Me.Button選択3, "３段目選択クリアするか全部選択")
        Me.Button選択3.UseVisualStyleBackColor = False
        '
        'Button辞書編集2B
        '
        Me.Button辞書編集2B.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Button辞書編集2B.Location = New System.Drawing.Point(38, 100)
        Me.Button辞書編集2B.Name = "Button辞書編集2B"
        Me.Button辞書編集2B.Size = New System.Drawing.Size(33, 20)
        Me.Button辞書編集2B.TabIndex = 41
        Me.Button辞書編集2B.Tag = "2"
        Me.Button辞書編集2B.Text = "辞2"
        Me.ToolTip1.SetToolTip(Me.Button辞書編集2B, "２段目辞書の編集")
        Me.Button辞書編集2B.UseVisualStyleBackColor = False
        '
        'Button辞書編集3B
        '
        Me.Button辞書編集3B.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Button辞書編集3B.Location = New System.Drawing.Point(71, 100)
        Me.Button辞書編集3B.Name = "Button辞書編集3B"
        Me.Button辞書編集3B.Size = New System.Drawing.Size(33, 20)
        Me.Button辞書編集3B.TabIndex = 42
        Me.Button辞書編集3B.Tag = "3"
        Me.Button辞書編集3B.Text = "辞3"
        Me.ToolTip1.SetToolTip(Me.Button辞書編集3B, "３段目辞書の編集")
        Me.Button辞書編集3B.UseVisualStyleBackColor = False
        '
        'Button選択2B
        '
        Me.Button選択2B.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Button選択2B.Location = New System.Drawing.Point(138, 100)
        Me.Button選択2B.Name = "Button選択2B"
        Me.Button選択2B.Size = New System.Drawing.Size(33, 20)
        Me.Button選択2B.TabIndex = 43
        Me.Button選択2B.Tag = "2"
        Me.Button選択2B.Text = "選2"
        Me.ToolTip1.SetToolTip(Me.Button選択2B, "２段目選択クリアするか全部選択")
        Me.Button選択2B.UseVisualStyleBackColor = False
        '
        'Button選択3B
        '
        Me.Button選択3B.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Button選択3B.Location = New System.Drawing.Point(171, 100)
        Me.Button選択3B.Name = "Button選択3B"
        Me.Button選択3B.Size = New System.Drawing.Size(33, 20)
        Me.Button選択3B.TabIndex = 44
        Me.Button選択3B.Tag = "3"
        Me.Button選択3B.Text = "選3"
        Me.ToolTip1.SetToolTip(Me.Button選択3B, "３段目選択クリアするか全部選択")
        Me.Button選択3B.UseVisualStyleBackColor = False
        '
        'Button辞書編集2C
        '
        Me.Button辞書編集2C.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Button辞書編集2C.Location = New System.Drawing.Point(38, 100)
        Me.Button辞書編集2C.Name = "Button辞書編集2C"
        Me.Button辞書編集2C.Size = New System.Drawing.Size(33, 20)
        Me.Button辞書編集2C.TabIndex = 44
        Me.Button辞書編集2C.Tag = "2"
        Me.Button辞書編集2C.Text = "辞2"
        Me.ToolTip1.SetToolTip(Me.Button辞書編集2C, "２段目辞書の編集")
        Me.Button辞書編集2C.UseVisualStyleBackColor = False
        '
        'Button辞書編集3C
        '
        Me.Button辞書編集3C.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Button辞書編集3C.Location = New System.Drawing.Point(71, 100)
        Me.Button辞書編集3C.Name = "Button辞書編集3C"
        Me.Button辞書編集3C.Size = New System.Drawing.Size(33, 20)
        Me.Button辞書編集3C.TabIndex = 45
        Me.Button辞書編集3C.Tag = "3"
        Me.Button辞書編集3C.Text = "辞3"
        Me.ToolTip1.SetToolTip(Me.Button辞書編集3C, "３段目辞書の編集")
        Me.Button辞書編集3C.UseVisualStyleBackColor = False
        '
        'Button選択2C
        '
        Me.Button選択2C.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Button選択2C.Location = New System.Drawing.Point(138, 100)
        Me.Button選択2C.Name = "Button選択2C"
        Me.Button選択2C.Size = New System.Drawing.Size(33, 20)
        Me.Button選択2C.TabIndex = 46
        Me.Button選択2C.Tag = "2"
        Me.Button選択2C.Text = "選2"
        Me.ToolTip1.SetToolTip(Me.Button選択2C, "２段目選択クリアするか全部選択")
        Me.Button選択2C.UseVisualStyleBackColor = False
        '
        'Button選択3C
        '
        Me.Button選択3C.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Button選択3C.Location = New System.Drawing.Point(171, 100)
        Me.Button選択3C.Name = "Button選択3C"
        Me.Button選択3C.Size = New System.Drawing.Size(33, 20)
        Me.Button選択3C.TabIndex = 47
        Me.Button選択3C.Tag = "3"
        Me.Button選択3C.Text = "選3"
        Me.ToolTip1.SetToolTip(Me.Button選択3C, "３段目選択クリアするか全部選択")
        Me.Button選択3C.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.Button選択3)
        Me.Panel1.Controls.Add(Me.Button選択2)
        Me.Panel1.Controls.Add(Me.Button辞書編集3)
        Me.Panel1.Controls.Add(Me.Button辞書編集2)
        Me.Panel1.Controls.Add(Me.List複選択３)
        Me.Panel1.Controls.Add(Me.List複選択２)
        Me.Panel1.Controls.Add(Me.Button10)
        Me.Panel1.Controls.Add(Me.Button9)
        Me.Panel1.Controls.Add(Me.Button8)
        Me.Panel1.Controls.Add(Me.Button7)
        Me.Panel1.Controls.Add(Me.Button6)
        Me.Panel1.Controls.Add(Me.Button5)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Button選択)
        Me.Panel1.Controls.Add(Me.Button辞書編集)
        Me.Panel1.Controls.Add(Me.List複選択１)
        Me.Panel1.Location = New System.Drawing.Point(0, 29)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(210, 370)
        Me.Panel1.TabIndex = 28
        '
        'List複選択３
        '
        Me.List複選択３.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.List複選択３.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.List複選択３.FormattingEnabled = True
        Me.List複選択３.HorizontalScrollbar = True
        Me.List複選択３.ItemHeight = 12
        Me.List複選択３.Location = New System.Drawing.Point(5, 192)
        Me.List複選択３.Name = "List複選択３"
        Me.List複選択３.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.List複選択３.Size = New System.Drawing.Size(200, 244)
        Me.List複選択３.TabIndex = 39
        Me.List複選択３.Visible = False
        '
        'List複選択２
        '
        Me.List複選択２.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.List複選択２.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.List複選択２.FormattingEnabled = True
        Me.List複選択２.HorizontalScrollbar = True
        Me.List複選択２.ItemHeight = 12
        Me.List複選択２.Location = New System.Drawing.Point(5, 151)
        Me.List複選択２.Name = "List複選択２"
        Me.List複選択２.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.List複選択２.Size = New System.Drawing.Size(200, 244)
        Me.List複選択２.TabIndex = 38
        Me.List複選択２.Visible = False
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(105, 80)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(100, 20)
        Me.Button10.TabIndex = 37
        Me.Button10.Tag = "10"
        Me.Button10.Text = "Button10"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(105, 60)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(100, 20)
        Me.Button9.TabIndex = 36
        Me.Button9.Tag = "9"
        Me.Button9.Text = "Button9"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(105, 40)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(100, 20)
        Me.Button8.TabIndex = 35
        Me.Button8.Tag = "8"
        Me.Button8.Text = "Button8"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(105, 20)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(100, 20)
        Me.Button7.TabIndex = 34
        Me.Button7.Tag = "7"
        Me.Button7.Text = "Button7"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Transparent
        Me.Button6.Location = New System.Drawing.Point(105, 0)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(100, 20)
        Me.Button6.TabIndex = 33
        Me.Button6.Tag = "6"
        Me.Button6.Text = "Button6"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(5, 80)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(100, 20)
        Me.Button5.TabIndex = 32
        Me.Button5.Tag = "5"
        Me.Button5.Text = "Button5"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(5, 60)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(100, 20)
        Me.Button4.TabIndex = 31
        Me.Button4.Tag = "4"
        Me.Button4.Text = "Button4"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(5, 40)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(100, 20)
        Me.Button3.TabIndex = 30
        Me.Button3.Tag = "3"
        Me.Button3.Text = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(5, 20)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 20)
        Me.Button2.TabIndex = 29
        Me.Button2.Tag = "2"
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.Location = New System.Drawing.Point(5, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 20)
        Me.Button1.TabIndex = 28
        Me.Button1.Tag = "1"
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'List複選択１
        '
        Me.List複選択１.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.List複選択１.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.List複選択１.FormattingEnabled = True
        Me.List複選択１.HorizontalScrollbar = True
        Me.List複選択１.ItemHeight = 12
        Me.List複選択１.Location = New System.Drawing.Point(5, 122)
        Me.List複選択１.Name = "List複選択１"
        Me.List複選択１.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.List複選択１.Size = New System.Drawing.Size(200, 244)
        Me.List複選択１.TabIndex = 25
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.Controls.Add(Me.Button選択3B)
        Me.Panel2.Controls.Add(Me.Button選択2B)
        Me.Panel2.Controls.Add(Me.Button辞書編集3B)
        Me.Panel2.Controls.Add(Me.Button辞書編集2B)
        Me.Panel2.Controls.Add(Me.List複選択３B)
        Me.Panel2.Controls.Add(Me.List複選択２B)
        Me.Panel2.Controls.Add(Me.Button20)
        Me.Panel2.Controls.Add(Me.Button19)
        Me.Panel2.Controls.Add(Me.Button18)
        Me.Panel2.Controls.Add(Me.Button17)
        Me.Panel2.Controls.Add(Me.Button16)
        Me.Panel2.Controls.Add(Me.Button15)
        Me.Panel2.Controls.Add(Me.Button14)
        Me.Panel2.Controls.Add(Me.Button13)
        Me.Panel2.Controls.Add(Me.Button12)
        Me.Panel2.Controls.Add(Me.Button11)
        Me.Panel2.Controls.Add(Me.Button選択B)
        Me.Panel2.Controls.Add(Me.Button辞書編集B)
        Me.Panel2.Controls.Add(Me.List複選択１B)
        Me.Panel2.Location = New System.Drawing.Point(210, 29)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(210, 370)
        Me.Panel2.TabIndex = 29
        Me.Panel2.Visible = False
        '
        'List複選択３B
        '
        Me.List複選択３B.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.List複選択３B.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.List複選択３B.FormattingEnabled = True
        Me.List複選択３B.HorizontalScrollbar = True
        Me.List複選択３B.ItemHeight = 12
        Me.List複選択３B.Location = New System.Drawing.Point(5, 183)
        Me.List複選択３B.Name = "List複選択３B"
        Me.List複選択３B.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.List複選択３B.Size = New System.Drawing.Size(200, 244)
        Me.List複選択３B.TabIndex = 40
        Me.List複選択３B.Visible = False
        '
        'List複選択２B
        '
        Me.List複選択２B.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.List複選択２B.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.List複選択２B.FormattingEnabled = True
        Me.List複選択２B.HorizontalScrollbar = True
        Me.List複選択２B.ItemHeight = 12
        Me.List複選択２B.Location = New System.Drawing.Point(5, 162)
        Me.List複選択２B.Name = "List複選択２B"
        Me.List複選択２B.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.List複選択２B.Size = New System.Drawing.Size(200, 244)
        Me.List複選択２B.TabIndex = 39
        Me.List複選択２B.Visible = False
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(105, 80)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(100, 20)
        Me.Button20.TabIndex = 38
        Me.Button20.Tag = "20"
        Me.Button20.Text = "Button20"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(105, 60)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(100, 20)
        Me.Button19.TabIndex = 37
        Me.Button19.Tag = "19"
        Me.Button19.Text = "Button19"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(105, 40)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(100, 20)
        Me.Button18.TabIndex = 36
        Me.Button18.Tag = "18"
        Me.Button18.Text = "Button18"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(105, 20)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(100, 20)
        Me.Button17.TabIndex = 35
        Me.Button17.Tag = "17"
        Me.Button17.Text = "Button17"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(105, 0)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(100, 20)
        Me.Button16.TabIndex = 34
        Me.Button16.Tag = "16"
        Me.Button16.Text = "Button16"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(5, 80)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(100, 20)
        Me.Button15.TabIndex = 33
        Me.Button15.Tag = "15"
        Me.Button15.Text = "Button15"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(5, 60)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(100, 20)
        Me.Button14.TabIndex = 32
        Me.Button14.Tag = "14"
        Me.Button14.Text = "Button14"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(5, 40)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(100, 20)
        Me.Button13.TabIndex = 31
        Me.Button13.Tag = "13"
        Me.Button13.Text = "Button13"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(5, 20)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(100, 20)
        Me.Button12.TabIndex = 30
        Me.Button12.Tag = "12"
        Me.Button12.Text = "Button12"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(5, 0)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(100, 20)
        Me.Button11.TabIndex = 29
        Me.Button11.Tag = "11"
        Me.Button11.Text = "Button11"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'List複選択１B
        '
        Me.List複選択１B.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.List複選択１B.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.List複選択１B.FormattingEnabled = True
        Me.List複選択１B.HorizontalScrollbar = True
        Me.List複選択１B.ItemHeight = 12
        Me.List複選択１B.Location = New System.Drawing.Point(5, 122)
        Me.List複選択１B.Name = "List複選択１B"
        Me.List複選択１B.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.List複選択１B.Size = New System.Drawing.Size(200, 244)
        Me.List複選択１B.TabIndex = 25
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Button選択3C)
        Me.Panel3.Controls.Add(Me.Button選択2C)
        Me.Panel3.Controls.Add(Me.Button辞書編集3C)
        Me.Panel3.Controls.Add(Me.Button辞書編集2C)
        Me.Panel3.Controls.Add(Me.List複選択３C)
        Me.Panel3.Controls.Add(Me.List複選択２C)
        Me.Panel3.Controls.Add(Me.Button30)
        Me.Panel3.Controls.Add(Me.Button29)
        Me.Panel3.Controls.Add(Me.Button28)
        Me.Panel3.Controls.Add(Me.Button27)
        Me.Panel3.Controls.Add(Me.Button26)
        Me.Panel3.Controls.Add(Me.Button25)
        Me.Panel3.Controls.Add(Me.Button24)
        Me.Panel3.Controls.Add(Me.Button23)
        Me.Panel3.Controls.Add(Me.Button22)
        Me.Panel3.Controls.Add(Me.Button21)
        Me.Panel3.Controls.Add(Me.Button選択C)
        Me.Panel3.Controls.Add(Me.Button辞書編集C)
        Me.Panel3.Controls.Add(Me.List複選択１C)
        Me.Panel3.Location = New System.Drawing.Point(420, 29)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(210, 370)
        Me.Panel3.TabIndex = 30
        '
        'List複選択３C
        '
        Me.List複選択３C.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.List複選択３C.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.List複選択３C.FormattingEnabled = True
        Me.List複選択３C.HorizontalScrollbar = True
        Me.List複選択３C.ItemHeight = 12
        Me.List複選択３C.Location = New System.Drawing.Point(5, 162)
        Me.List複選択３C.Name = "List複選択３C"
        Me.List複選択３C.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.List複選択３C.Size = New System.Drawing.Size(200, 244)
        Me.List複選択３C.TabIndex = 43
        Me.List複選択３C.Visible = False
        '
        'List複選択２C
        '
        Me.List複選択２C.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.List複選択２C.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.List複選択２C.FormattingEnabled = True
        Me.List複選択２C.HorizontalScrollbar = True
        Me.List複選択２C.ItemHeight = 12
        Me.List複選択２C.Location = New System.Drawing.Point(5, 142)
        Me.List複選択２C.Name = "List複選択２C"
        Me.List複選択２C.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.List複選択２C.Size = New System.Drawing.Size(200, 244)
        Me.List複選択２C.TabIndex = 42
        Me.List複選択２C.Visible = False
        '
        'Button30
        '
        Me.Button30.Location = New System.Drawing.Point(105, 80)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(100, 20)
        Me.Button30.TabIndex = 41
        Me.Button30.Tag = "30"
        Me.Button30.Text = "Button30"
        Me.Button30.UseVisualStyleBackColor = True
        '
        'Button29
        '
        Me.Button29.Location = New System.Drawing.Point(105, 60)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(100, 20)
        Me.Button29.TabIndex = 40
        Me.Button29.Tag = "29"
        Me.Button29.Text = "Button29"
        Me.Button29.UseVisualStyleBackColor = True
        '
        'Button28
        '
        Me.Button28.Location = New System.Drawing.Point(105, 40)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(100, 20)
        Me.Button28.TabIndex = 39
        Me.Button28.Tag = "28"
        Me.Button28.Text = "Button28"
        Me.Button28.UseVisualStyleBackColor = True
        '
        'Button27
        '
        Me.Button27.Location = New System.Drawing.Point(105, 20)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(100, 20)
        Me.Button27.TabIndex = 38
        Me.Button27.Tag = "27"
        Me.Button27.Text = "Button27"
        Me.Button27.UseVisualStyleBackColor = True
        '
        'Button26
        '
        Me.Button26.Location = New System.Drawing.Point(105, 0)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(100, 20)
        Me.Button26.TabIndex = 37
        Me.Button26.Tag = "26"
        Me.Button26.Text = "Button26"
        Me.Button26.UseVisualStyleBackColor = True
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(5, 80)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(100, 20)
        Me.Button25.TabIndex = 36
        Me.Button25.Tag = "25"
        Me.Button25.Text = "Button25"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Button24
        '
        Me.Button24.Location = New System.Drawing.Point(5, 60)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(100, 20)
        Me.Button24.TabIndex = 35
        Me.Button24.Tag = "24"
        Me.Button24.Text = "Button24"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(5, 40)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(100, 20)
        Me.Button23.TabIndex = 34
        Me.Button23.Tag = "23"
        Me.Button23.Text = "Button23"
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(5, 20)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(100, 20)
        Me.Button22.TabIndex = 33
        Me.Button22.Tag = "22"
        Me.Button22.Text = "Button22"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(5, 0)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(100, 20)
        Me.Button21.TabIndex = 32
        Me.Button21.Tag = "21"
        Me.Button21.Text = "Button21"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'List複選択１C
        '
        Me.List複選択１C.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.List複選択１C.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.List複選択１C.FormattingEnabled = True
        Me.List複選択１C.HorizontalScrollbar = True
        Me.List複選択１C.ItemHeight = 12
        Me.List複選択１C.Location = New System.Drawing.Point(5, 122)
        Me.List複選択１C.Name = "List複選択１C"
        Me.List複選択１C.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.List複選択１C.Size = New System.Drawing.Size(200, 244)
        Me.List複選択１C.TabIndex = 30
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'tangoetcForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(856, 399)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.ListBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "tangoetcForm"
        Me.Text = "単語etcNet"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents List複選択１ As System.Windows.Forms.ListBox
    Friend WithEvents Button辞書編集 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents List複選択１B As System.Windows.Forms.ListBox
    Friend WithEvents Button辞書編集B As System.Windows.Forms.Button
    Friend WithEvents 設定MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 辞書フォルダ設定MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 辞書バックアップMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 辞書Ｂ保存MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 辞書Ｂ読込MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 画面MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents その他MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ヘルプMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents バージョン情報MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 終了MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 環境設定削除MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Button選択 As System.Windows.Forms.Button
    Friend WithEvents Button選択B As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Button選択C As System.Windows.Forms.Button
    Friend WithEvents List複選択１C As System.Windows.Forms.ListBox
    Friend WithEvents Button辞書編集C As System.Windows.Forms.Button
    Friend WithEvents グループＡMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents グループＢMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents グループＣMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents グループＡＢMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents グループＡＣMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents グループＢＣMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents グループＡＢＣMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 管理権MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 異常回避MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 辞書１段MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 辞書２段MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 辞書３段MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents List複選択３ As System.Windows.Forms.ListBox
    Friend WithEvents List複選択２ As System.Windows.Forms.ListBox
    Friend WithEvents List複選択３B As System.Windows.Forms.ListBox
    Friend WithEvents List複選択２B As System.Windows.Forms.ListBox
    Friend WithEvents List複選択３C As System.Windows.Forms.ListBox
    Friend WithEvents List複選択２C As System.Windows.Forms.ListBox
    Friend WithEvents 最前面MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button選択3 As System.Windows.Forms.Button
    Friend WithEvents Button選択2 As System.Windows.Forms.Button
    Friend WithEvents Button辞書編集3 As System.Windows.Forms.Button
    Friend WithEvents Button辞書編集2 As System.Windows.Forms.Button
    Friend WithEvents Button選択3B As System.Windows.Forms.Button
    Friend WithEvents Button選択2B As System.Windows.Forms.Button
    Friend WithEvents Button辞書編集3B As System.Windows.Forms.Button
    Friend WithEvents Button辞書編集2B As System.Windows.Forms.Button
    Friend WithEvents Button選択3C As System.Windows.Forms.Button
    Friend WithEvents Button選択2C As System.Windows.Forms.Button
    Friend WithEvents Button辞書編集3C As System.Windows.Forms.Button
    Friend WithEvents Button辞書編集2C As System.Windows.Forms.Button
    Friend WithEvents シーン１MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents シーン２MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents シーン３MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents アプリMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents アプリ名一覧MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 選択方法MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 上下キーMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 貼付方法MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 貼付有無MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents シーン４MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents シーン５MenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents 設定一覧MenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents メール要領MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator


    Friend WithEvents フォルダ確認ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents フォルダ確認１ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents フォルダ確認２ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents フォルダ確認３ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents シーン毎MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents シーン毎１MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents シーン毎２MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 免責ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents シーン大きさ複写MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents シーン１複写MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents シーン２複写MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents シーン３複写MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents シーン４複写MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents シーン５複写MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
End Class
