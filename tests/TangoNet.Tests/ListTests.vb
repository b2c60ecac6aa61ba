''' <summary>
''' Covers what a right mouse-up does on Main's multi-select lists, with each case run on the form
''' through Gui.Run and the mouse event raised by Gui.MouseUp. With entries chosen in the first
''' list, their texts go to the clipboard joined by CrLf and the selection is cleared. With nothing
''' chosen, the first list grows over the hidden second row while keeping its top, and a second
''' right-click restores the height and shows row two again. A list the trial blocks leaves the
''' clipboard untouched and shows the trial notice, and the app-name paste method copies even when
''' no window matches and reports that once.
''' </summary>
Public Class ListTests
    Inherits ProgramTest

    <Fact>
    Public Sub RightClickCopiesTheChosenEntriesJoinedByCrLf()
        Gui.Run(Sub()
                    Main.List複選択１.SetSelected(0, True)
                    Main.List複選択１.SetSelected(1, True)
                    Gui.MouseUp(Main.List複選択１, MouseButtons.Right)
                    Assert.Equal("おはようございます。" & vbCrLf & "今日もよろしくお願いします。", Clipboard.GetText())
                    Assert.Equal(0, Main.List複選択１.SelectedItems.Count)
                End Sub)
    End Sub

    <Fact>
    Public Sub RightClickWithNothingChosenEnlargesTheFirstRowAndRestoresIt()
        Gui.Run(Sub()
                    Main.辞書２段MenuItem.PerformClick()
                    Dim Top = Main.List複選択１.Top, Height = Main.List複選択１.Height
                    Gui.MouseUp(Main.List複選択１, MouseButtons.Right)
                    Assert.False(Main.List複選択２.Visible)
                    Assert.Equal(Top, Main.List複選択１.Top)
                    Assert.True(Main.List複選択１.Bottom > Main.List複選択２.Top + Main.List複選択２.Height / 2)
                    Gui.MouseUp(Main.List複選択１, MouseButtons.Right)
                    Assert.True(Main.List複選択２.Visible)
                    Assert.Equal(Height, Main.List複選択１.Height)
                End Sub)
    End Sub

    <Fact>
    Public Sub TrialRefusesTheOtherListsAndCopiesNothing()
        Gui.Run(Sub()
                    Clipboard.SetText("前")
                    Gui.MouseUp(Main.List複選択１B, MouseButtons.Right)
                    Assert.Contains("情報:体験版なので制限しています。" & vbCr, Gui.Shown)
                    Assert.Equal("前", Clipboard.GetText())
                End Sub)
    End Sub

    <Fact>
    Public Sub AppNameMethodWithNoMatchingWindowStillCopiesAndSaysSo()
        Gui.Run(Sub()
                    Main.貼付有無MenuItem.PerformClick()
                    Main.アプリMenuItem.PerformClick()
                    Assert.Equal("◆", Main.アプリMenuItem.Text)
                    Gui.Shown.Clear()
                    Main.List複選択１.SetSelected(1, True)
                    Gui.MouseUp(Main.List複選択１, MouseButtons.Right)
                    Assert.Equal("今日もよろしくお願いします。", Clipboard.GetText())
                    Assert.Single(Gui.Shown, Function(m) m.StartsWith("情報:照合するアプリが見つかりません。"))
                End Sub)
    End Sub

End Class
