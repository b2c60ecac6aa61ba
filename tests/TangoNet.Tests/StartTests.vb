Imports System.Drawing

Public Class StartTests
    Inherits ProgramTest

    <Fact>
    Public Sub FreshStartCopiesTheDefaultDictionariesAndShowsThem()
        Gui.Run(Sub()
                    ' A fresh start copies the five default dictionaries into Gui.Folder and shows
                    ' the trial notice.
                    Assert.All({1, 2, 3, 4, 5}, Sub(n) Assert.True(File.Exists(Gui.Folder & "/TangList" & n & ".dat")))
                    Assert.Contains("情報:体験版です。" & vbCr & "各種制限があります。", Gui.Shown)
                    Assert.Equal({"あいさつ", "ビジネス", "日付", "住所", "記号"},
                                 {Main.シーン１MenuItem.Text, Main.シーン２MenuItem.Text, Main.シーン３MenuItem.Text, Main.シーン４MenuItem.Text, Main.シーン５MenuItem.Text})
                    Assert.Equal({"朝", "お礼", "別れ"}, {Main.Button1.Text, Main.Button2.Text, Main.Button3.Text})
                    ' The scene names, the button labels and the first list's entries come from
                    ' the default dictionaries.
                    Assert.Equal({"おはようございます。", "今日もよろしくお願いします。"}, Main.List複選択１.Items.Cast(Of String))
                    ' Only the first button is tinted, and the others keep the default control
                    ' color.
                    Assert.Equal(Color.FromArgb(230, 255, 255), Main.Button1.BackColor)
                    Assert.Equal(Color.FromKnownColor(KnownColor.Control), Main.Button2.BackColor)
                End Sub)
    End Sub

    <Fact>
    Public Sub SettingsWrittenOnClosingAreReadAtTheNextStart()
        ' The ABC layout chosen before quitting is written at closing, so after the restart it is
        ' checked again, Panel3 shows and the width is 647.
        Gui.Run(Sub() Main.グループＡＢＣMenuItem.PerformClick())
        Gui.Quit()
        Assert.True(File.Exists(Gui.Folder & "/ＴＡＮＧ環境設定.dat"))

        Gui.Start()
        Gui.Run(Sub()
                    Assert.True(Main.グループＡＢＣMenuItem.Checked)
                    Assert.True(Main.Panel3.Visible)
                    Assert.Equal(647, Main.Width)
                    ' After the restart, KensakuMoji(3) holds its default text and DATADRIVE ends
                    ' with the program's own folder name.
                    Assert.Equal("一太郎", TangoNet.KensakuMoji(3))
                    Assert.EndsWith("単語etcNet", TangoNet.DATADRIVE)
                End Sub)
    End Sub

End Class
