Imports System.Drawing
Imports TangoNet.My

Public Class MenuTests
    Inherits ProgramTest

    ''' <summary>
    ''' This is the trial refusal text, counted below to prove that each blocked menu entry refused
    ''' exactly once.
    ''' </summary>
    Private Const Notice = "情報:体験版なので制限しています。" & vbCr

    <Fact>
    Public Sub SceneSizeIsCopiedFromAnotherScenesSlots()
        Gui.Run(Sub()
                    Main.Width = 300
                    Main.Height = 500
                    ' The size comes from the values stored for scene 2, so the 300 by 500 set
                    ' just before is replaced by 227 by 437.
                    Main.シーン２複写MenuItem.PerformClick()
                    Assert.Equal(227, Main.Width)
                    Assert.Equal(437, Main.Height)
                End Sub)
    End Sub

    <Fact>
    Public Sub SettingsMenuTogglesPositionPasteAndArrowKeys()
        Gui.Run(Sub()
                    Main.シーン毎２MenuItem.PerformClick()
                    ' Per-scene position 2 is stored as the string "2" in slot 5 of KankyoSettei,
                    ' and the scene 1 item is unchecked.
                    Assert.Equal("2", TangoNet.KankyoSettei(5))
                    Assert.False(Main.シーン毎１MenuItem.Checked)

                    ' The first click turns pasting off: HaritukeUMUChk becomes False, Panel1 is
                    ' tinted and the paste-method item is enabled; the second click reverses all
                    ' three.
                    Main.貼付有無MenuItem.PerformClick()
                    Assert.False(TangoNet.HaritukeUMUChk)
                    Assert.Equal(Color.FromArgb(255, 224, 192), Main.Panel1.BackColor)
                    Assert.True(Main.貼付方法MenuItem.Enabled)
                    Main.貼付有無MenuItem.PerformClick()
                    Assert.True(TangoNet.HaritukeUMUChk)
                    Assert.Equal(Color.FromKnownColor(KnownColor.Control), Main.Panel1.BackColor)
                    Assert.False(Main.貼付方法MenuItem.Enabled)

                    ' Turning the arrow-key option on also changes its tooltip to describe scene
                    ' changes.
                    Main.上下キーMenuItem.PerformClick()
                    Assert.True(TangoNet.UpDownChk)
                    Assert.Equal("↑↓キーに、シーン変更を割当", Main.上下キーMenuItem.ToolTipText)
                End Sub)
    End Sub

    <Fact>
    Public Sub DeletingTheSettingsClosesWithoutWritingThemAgain()
        Gui.Run(Sub() Main.環境設定削除MenuItem.PerformClick())
        ' Deleting the settings closes the program after telling the user to restart, and no
        ' settings file is left behind.
        Assert.Contains("情報:一端終了します。" & vbCr & vbCr & "単語etcNetを、再度起動して下さい。", Gui.Shown)
        Assert.False(File.Exists(Gui.Folder & "/ＴＡＮＧ環境設定.dat"))
        ' After an ordinary start and quit the file exists again, so the deletion only stops the
        ' write for the closing it triggers itself.
        Gui.Start()
        Gui.Quit()
        Gui.Start()
        Assert.True(File.Exists(Gui.Folder & "/ＴＡＮＧ環境設定.dat"))
        Gui.Run(Sub()
                    Main.環境設定削除MenuItem.PerformClick()
                    Assert.False(Main.Visible)
                End Sub)
        Assert.False(File.Exists(Gui.Folder & "/ＴＡＮＧ環境設定.dat"))
    End Sub

    <Fact>
    Public Sub RecoveryRemovesTheMarkerAndDisablesTheWindow()
        ' The marker exists while the program runs, and recovery removes it at once rather than at
        ' exit.
        Assert.True(File.Exists(Gui.Folder & "/TangoNet.$$$"))
        Gui.Run(Sub()
                    Main.異常回避MenuItem.PerformClick()
                    Assert.False(Main.Panel1.Enabled)
                    Assert.False(Main.設定MenuItem.Enabled)
                End Sub)
        Assert.False(File.Exists(Gui.Folder & "/TangoNet.$$$"))
    End Sub

    <Fact>
    Public Sub FolderCheckOpensTheDefaultDataFolderAndGivesTheWindowBack()
        Gui.Run(Sub()
                    Main.フォルダ確認２ToolStripMenuItem.PerformClick()
                    ' The dialog is opened at KihonFolder under this title, and afterwards the
                    ' menu and Panel1 are enabled again.
                    Assert.Contains("ﾃﾞﾌｫﾙﾄDATAﾌｫﾙﾀﾞ内確認", Gui.Shown)
                    Assert.Equal(TangoNet.KihonFolder, Main.OpenFileDialog1.InitialDirectory)
                    Assert.True(Main.MenuStrip1.Enabled)
                    Assert.True(Main.Panel1.Enabled)
                End Sub)
    End Sub

    <Fact>
    Public Sub TrialRefusesScenesFolderAndBackup()
        Gui.Run(Sub()
                    Main.シーン２MenuItem.PerformClick()
                    Main.辞書フォルダ設定MenuItem.PerformClick()
                    Main.辞書Ｂ保存MenuItem.PerformClick()
                    Main.辞書Ｂ読込MenuItem.PerformClick()
                    ' The four blocked entries give four notices, the scene number stays 1, the
                    ' window stays enabled and the Drive form never opens.
                    Assert.Equal(4, Gui.Shown.Where(Function(m) m = Notice).Count())
                    Assert.Equal(1, TangoNet.SeenNo)
                    Assert.True(Main.Enabled)
                    Assert.False(MyProject.Forms.Drive.Visible)
                End Sub)
        ' The refused backup entry must not leave any Back* file.
        Assert.Empty(Directory.GetFiles(Gui.Folder, "Back*"))
    End Sub

    <Fact>
    Public Sub GroupLayoutsShowTheirPanelsAtTheirWidths()
        Dim Panels = {({True, False, False}), ({False, True, False}), ({False, False, True}), ({True, True, False}), ({True, False, True}), ({False, True, True}), ({True, True, True})}
        ' Each visible panel adds 210 to the width: 227 for one panel, 227 + 210 = 437 for two and
        ' 437 + 210 = 647 for three, with InRange allowing up to 2 more.
        Dim Widths = {227, 227, 227, 437, 437, 437, 647}
        Gui.Run(Sub()
                    Dim Items = {Main.グループＡMenuItem, Main.グループＢMenuItem, Main.グループＣMenuItem, Main.グループＡＢMenuItem, Main.グループＡＣMenuItem, Main.グループＢＣMenuItem, Main.グループＡＢＣMenuItem}
                    For i = 0 To 6
                        Items(i).PerformClick()
                        Assert.Equal(Panels(i), {Main.Panel1.Visible, Main.Panel2.Visible, Main.Panel3.Visible})
                        Assert.InRange(Main.Width, Widths(i), Widths(i) + 2)
                        ' ABCNo follows the layout's position in Items, from 0 for A to 6 for ABC,
                        ' and exactly one layout item is checked each time.
                        Assert.Equal(i, TangoNet.ABCNo)
                        Assert.Single(Items, Function(Item) Item.Checked)
                    Next
                End Sub)
    End Sub

    <Fact>
    Public Sub RowsShowTheirListsAndEnableTheirButtons()
        Gui.Run(Sub()
                    Main.辞書３段MenuItem.PerformClick()
                    Assert.True(Main.List複選択３.Visible)
                    Assert.True(Main.Button辞書編集3.Enabled And Main.Button選択3C.Enabled)
                    Main.辞書２段MenuItem.PerformClick()
                    Assert.True(Main.List複選択２.Visible)
                    Assert.False(Main.List複選択３.Visible)
                    Assert.True(Main.Button選択2.Enabled)
                    ' Moving from three rows to two hides row three and disables every button for
                    ' row three, including those in the B panel.
                    Assert.False(Main.Button選択3.Enabled Or Main.Button辞書編集3B.Enabled)
                    Main.辞書１段MenuItem.PerformClick()
                    Assert.False(Main.List複選択２.Visible)
                    Assert.False(Main.Button辞書編集2C.Enabled)
                End Sub)
    End Sub

    <Fact>
    Public Sub GlyphTogglesSurviveARestart()
        Gui.Run(Sub()
                    ' Pasting is turned off first, and only then is the paste-method item enabled,
                    ' so that its click takes effect.
                    Main.貼付有無MenuItem.PerformClick()
                    Main.貼付方法MenuItem.PerformClick()
                    Main.選択方法MenuItem.PerformClick()
                    Main.最前面MenuItem.PerformClick()
                    Main.アプリMenuItem.PerformClick()
                    Assert.Equal(SelectionMode.MultiExtended, Main.List複選択１.SelectionMode)
                    Assert.True(Main.TopMost)
                End Sub)
        Gui.Quit()
        Gui.Start()
        Gui.Run(Sub()
                    ' After the restart each toggled item shows its filled glyph, and the flags
                    ' come back True from the saved settings.
                    Assert.Equal({"■", "●", "★", "◆"}, {Main.貼付方法MenuItem.Text, Main.選択方法MenuItem.Text, Main.最前面MenuItem.Text, Main.アプリMenuItem.Text})
                    Assert.True(TangoNet.MojiHaritukeChk And TangoNet.AppHenChk)
                    ' The selection mode saved from list 1 is applied to the other lists as well,
                    ' such as List複選択３C.
                    Assert.Equal(SelectionMode.MultiExtended, Main.List複選択３C.SelectionMode)
                    Assert.True(Main.TopMost)
                End Sub)
    End Sub

    <Fact>
    Public Sub SelectButtonsSelectAllOrClear()
        Gui.Run(Sub()
                    Main.グループＡＢMenuItem.PerformClick()
                    Main.Button2.PerformClick()
                    MyProject.Forms.JishoHaichi.Button4.PerformClick()
                    Main.Button選択.PerformClick()
                    Main.Button選択B.PerformClick()
                    ' Each select button selects all of its own list: 2 entries in list 1 and 3 in
                    ' list 1B, and a second click on Button選択B clears 1B.
                    Assert.Equal(2, Main.List複選択１.SelectedItems.Count)
                    Assert.Equal(3, Main.List複選択１B.SelectedItems.Count)
                    Main.Button選択B.PerformClick()
                    Assert.Empty(Main.List複選択１B.SelectedItems)
                End Sub)
    End Sub

End Class
