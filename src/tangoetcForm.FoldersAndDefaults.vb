' Menu handlers and a defaults routine for the main form. The three folder-check items share one
' handler, which uses the clicked item's Tag to pick a notice and a starting folder, locks the
' menu and panels, and opens a file dialog for looking only, then unlocks them. Another handler
' disables this form and shows Harituke, and 終了 closes the form. 初期環境設定 writes default strings
' into Module1.KankyoSettei, a settings array shared through Module1, and reads
' Module1.KihonFolder while doing so.
Option Explicit On
Imports System.Windows.Forms.DialogResult

Partial Public Class tangoetcForm

    ''' <summary>
    ''' Tag is read late-bound from the Object sender and compared with 1, 2 and 3. With any other
    ''' Tag no notice is shown and the dialog keeps the directory, title and filter from its
    ''' previous use.
    ''' </summary>
    Private Sub フォルダ確認ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles フォルダ確認１ToolStripMenuItem.Click, フォルダ確認２ToolStripMenuItem.Click, フォルダ確認３ToolStripMenuItem.Click

        ' Holds the dialog result.
        Dim Res As DialogResult

        ' Each branch only tells the user that the folder's contents will be shown and that
        ' nothing else can be done there.
        If sender.tag = 1 Then
            System.Windows.Forms.MessageBox.Show(
                "単語etcNetの起動フォルダの内容を表示します。" & vbCr & vbCr & _
                "他のことはできません。", _
                "情報", _
                System.Windows.Forms.MessageBoxButtons.OK, _
                System.Windows.Forms.MessageBoxIcon.Information)         '//OK,情報アイコン
        ElseIf sender.tag = 2 Then
            System.Windows.Forms.MessageBox.Show(
                "デフォルトＤＡＴＡフォルダの内容を表示します。" & vbCr & vbCr & _
                "他のことはできません。", _
                "情報", _
                System.Windows.Forms.MessageBoxButtons.OK, _
                System.Windows.Forms.MessageBoxIcon.Information)         '//OK,情報アイコン
        ElseIf sender.tag = 3 Then
            System.Windows.Forms.MessageBox.Show(
                "現在のＤＡＴＡフォルダの内容を表示します。" & vbCr & vbCr & _
                "他のことはできません。", _
                "情報", _
                System.Windows.Forms.MessageBoxButtons.OK, _
                System.Windows.Forms.MessageBoxIcon.Information)         '//OK,情報アイコン
        End If

        ' The menu and all three panels stay disabled until the dialog has closed.
        Me.MenuStrip1.Enabled = False
        Panel1.Enabled = False
        Panel2.Enabled = False
        Panel3.Enabled = False


        ' One existing file at a time, names validated, and a default extension appended when one
        ' is missing.
        OpenFileDialog1.Multiselect = False
        OpenFileDialog1.AddExtension = True
        OpenFileDialog1.CheckFileExists = True
        OpenFileDialog1.ValidateNames = True

        ' Tag 1 starts in the application's startup folder, Tag 2 in Module1.KihonFolder and Tag 3
        ' in Module1.DATADRIVE. Each branch also sets a matching title and an all-files filter.
        If sender.tag = 1 Then
            OpenFileDialog1.InitialDirectory = Application.StartupPath
            OpenFileDialog1.Title = "単語etcNetフォルダ内確認"
            OpenFileDialog1.Filter = "単語etcNetフォルダ|*.*"
        ElseIf sender.tag = 2 Then
            OpenFileDialog1.InitialDirectory = Module1.KihonFolder
            OpenFileDialog1.Title = "ﾃﾞﾌｫﾙﾄDATAﾌｫﾙﾀﾞ内確認"
            OpenFileDialog1.Filter = "ﾃﾞﾌｫﾙﾄDATAﾌｫﾙﾀﾞ|*.*"
        ElseIf sender.tag = 3 Then
            OpenFileDialog1.InitialDirectory = Module1.DATADRIVE
            OpenFileDialog1.Title = "現在のDATAﾌｫﾙﾀﾞ内確認"
            OpenFileDialog1.Filter = "現在のDATAﾌｫﾙﾀﾞ|*.*"
        End If
        ' Clearing the name stops a file chosen in an earlier run from being preset.
        OpenFileDialog1.FileName = ""
        Res = OpenFileDialog1.ShowDialog()

        If Res = System.Windows.Forms.DialogResult.OK Then
        End If

        ' This runs whatever the dialog returned, so the controls come back after both OK and
        ' Cancel.
        Me.MenuStrip1.Enabled = True
        Panel1.Enabled = True
        Panel2.Enabled = True
        Panel3.Enabled = True

    End Sub


    ''' <summary>
    ''' Show is modeless, so this handler returns at once. The form stays disabled, hidden from the
    ''' taskbar and not topmost, and nothing in this handler turns those back.
    ''' </summary>
    Private Sub アプリ名一覧MenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles アプリ名一覧MenuItem.Click
        ShowInTaskbar = False
        Me.Enabled = False
        TopMost = False
        Harituke.Show()
    End Sub

    Private Sub 終了MenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了MenuItem.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Each value is stored as a string. Indices not written here, such as 11 to 14, 164 and 17 to
    ''' 19, keep whatever they held before. Index 10 copies KihonFolder at call time, so that field
    ''' must already be set.
    ''' </summary>
    Private Sub 初期環境設定()
        Module1.KankyoSettei(4) = "0"
        Module1.KankyoSettei(5) = "1"
        Module1.KankyoSettei(9) = "0"
        Module1.KankyoSettei(10) = Module1.KihonFolder

        Module1.KankyoSettei(15) = "0"
        Module1.KankyoSettei(16) = "1"

        ' Five blocks with a stride of 20 (starting at 20, 40, 60, 80 and 100) get the same
        ' defaults at offsets 0 to 5 and 10 to 18. For example, the block at 40 sets 40 to 45 and
        ' 50 to 58 to the same values that 20 to 25 and 30 to 38 get.
        Module1.KankyoSettei(20) = "0"
        Module1.KankyoSettei(21) = "0"
        Module1.KankyoSettei(22) = "227"
        Module1.KankyoSettei(23) = "437"
        Module1.KankyoSettei(24) = "0"
        Module1.KankyoSettei(25) = "1"
        Module1.KankyoSettei(30) = "1"
        Module1.KankyoSettei(31) = "11"
        Module1.KankyoSettei(32) = "21"
        Module1.KankyoSettei(33) = "1"
        Module1.KankyoSettei(34) = "11"
        Module1.KankyoSettei(35) = "21"
        Module1.KankyoSettei(36) = "1"
        Module1.KankyoSettei(37) = "11"
        Module1.KankyoSettei(38) = "21"

        Module1.KankyoSettei(40) = "0"
        Module1.KankyoSettei(41) = "0"
        Module1.KankyoSettei(42) = "227"
        Module1.KankyoSettei(43) = "437"
        Module1.KankyoSettei(44) = "0"
        Module1.KankyoSettei(45) = "1"
        Module1.KankyoSettei(50) = "1"
        Module1.KankyoSettei(51) = "11"
        Module1.KankyoSettei(52) = "21"
        Module1.KankyoSettei(53) = "1"
        Module1.KankyoSettei(54) = "11"
        Module1.KankyoSettei(55) = "21"
        Module1.KankyoSettei(56) = "1"
        Module1.KankyoSettei(57) = "11"
        Module1.KankyoSettei(58) = "21"

        Module1.KankyoSettei(60) = "0"
        Module1.KankyoSettei(61) = "0"
        Module1.KankyoSettei(62) = "227"
        Module1.KankyoSettei(63) = "437"
        Module1.KankyoSettei(64) = "0"
        Module1.KankyoSettei(65) = "1"
        Module1.KankyoSettei(70) = "1"
        Module1.KankyoSettei(71) = "11"
        Module1.KankyoSettei(72) = "21"
        Module1.KankyoSettei(73) = "1"
        Module1.KankyoSettei(74) = "11"
        Module1.KankyoSettei(75) = "21"
        Module1.KankyoSettei(76) = "1"
        Module1.KankyoSettei(77) = "11"
        Module1.KankyoSettei(78) = "21"

        Module1.KankyoSettei(80) = "0"
        Module1.KankyoSettei(81) = "0"
        Module1.KankyoSettei(82) = "227"
        Module1.KankyoSettei(83) = "437"
        Module1.KankyoSettei(84) = "0"
        Module1.KankyoSettei(85) = "1"
        Module1.KankyoSettei(90) = "1"
        Module1.KankyoSettei(91) = "11"
        Module1.KankyoSettei(92) = "21"
        Module1.KankyoSettei(93) = "1"
        Module1.KankyoSettei(94) = "11"
        Module1.KankyoSettei(95) = "21"
        Module1.KankyoSettei(96) = "1"
        Module1.KankyoSettei(97) = "11"
        Module1.KankyoSettei(98) = "21"


        Module1.KankyoSettei(100) = "0"
        Module1.KankyoSettei(101) = "0"
        Module1.KankyoSettei(102) = "227"
        Module1.KankyoSettei(103) = "437"
        Module1.KankyoSettei(104) = "0"
        Module1.KankyoSettei(105) = "1"
        Module1.KankyoSettei(110) = "1"
        Module1.KankyoSettei(111) = "11"
        Module1.KankyoSettei(112) = "21"
        Module1.KankyoSettei(113) = "1"
        Module1.KankyoSettei(114) = "11"
        Module1.KankyoSettei(115) = "21"
        Module1.KankyoSettei(116) = "1"
        Module1.KankyoSettei(117) = "11"
        Module1.KankyoSettei(118) = "21"

        ' This block covers 160 to 170, with 164 skipped.
        Module1.KankyoSettei(160) = "0"
        Module1.KankyoSettei(161) = "0"
        Module1.KankyoSettei(162) = "400"
        Module1.KankyoSettei(163) = "400"
        Module1.KankyoSettei(165) = "0"
        Module1.KankyoSettei(166) = "0"
        Module1.KankyoSettei(167) = "1"
        Module1.KankyoSettei(168) = "0"
        Module1.KankyoSettei(169) = "0"
        ' Indices 181 to 183 get three preset names and 184 to 190 are cleared to empty strings.
        Module1.KankyoSettei(170) = "0"
        Module1.KankyoSettei(171) = "単語etcNet"
        Module1.KankyoSettei(172) = "TF_FloatingLangBar_WndTitle"
        Module1.KankyoSettei(181) = "Microsoft Word"
        Module1.KankyoSettei(182) = "Microsoft Excel"
        Module1.KankyoSettei(183) = "一太郎"

        Module1.KankyoSettei(184) = ""
        Module1.KankyoSettei(185) = ""
        Module1.KankyoSettei(186) = ""
        Module1.KankyoSettei(187) = ""
        Module1.KankyoSettei(188) = ""
        Module1.KankyoSettei(189) = ""
        Module1.KankyoSettei(190) = ""
        Module1.KankyoSettei(191) = "1"
        Module1.KankyoSettei(192) = "1"

        ' Indices 193 to 200 all reset to "0".
        Module1.KankyoSettei(193) = "0"
        Module1.KankyoSettei(194) = "0"
        Module1.KankyoSettei(195) = "0"
        Module1.KankyoSettei(196) = "0"
        Module1.KankyoSettei(197) = "0"
        Module1.KankyoSettei(198) = "0"
        Module1.KankyoSettei(199) = "0"
        Module1.KankyoSettei(200) = "0"

    End Sub
End Class
