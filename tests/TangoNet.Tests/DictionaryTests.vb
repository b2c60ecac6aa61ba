Imports System.Drawing
Imports TangoNet.My

Public Class DictionaryTests
    Inherits ProgramTest

    ''' <summary>
    ''' Twenty ★ characters. This is the value expected in TangMemo(0, 3) after the edit is saved,
    ''' and the test never writes it itself.
    ''' </summary>
    Private Shared ReadOnly Placeholder As String = New String("★"c, 20)

    ''' <summary>
    ''' The file is read again on each call, so every assertion sees what the program last wrote to
    ''' disk.
    ''' </summary>
    Private Shared Function Scene1() As String()
        Return File.ReadAllLines(Gui.Folder & "/TangList1.dat")
    End Function

    <Fact>
    Public Sub UncolouredButtonOpensJishoHaichiWhoseUpperAPlacesItsDictionary()
        Gui.Run(Sub()
                    ' On a fresh start Button2 is uncoloured, so the click opens JishoHaichi and
                    ' disables the main window. Placing the dictionary then loads Button2's group
                    ' into the upper list, colours Button2, and returns Button1 to the Control
                    ' colour.
                    Main.Button2.PerformClick()
                    Assert.False(Main.Enabled)
                    MyProject.Forms.JishoHaichi.Button1.PerformClick()
                    Assert.Equal({"ありがとうございます。", "お世話になっております。", "助かりました。"}, Main.List複選択１.Items.Cast(Of String))
                    Assert.Equal(Color.FromArgb(230, 255, 255), Main.Button2.BackColor)
                    Assert.Equal(Color.FromKnownColor(KnownColor.Control), Main.Button1.BackColor)
                    Assert.True(Main.Enabled)
                End Sub)
    End Sub

    <Fact>
    Public Sub ColouredButtonEnlargesItsList()
        Gui.Run(Sub()
                    ' The two-row layout is chosen first. A click on the already coloured Button1
                    ' then hides the second list and stretches the first over it.
                    Main.辞書２段MenuItem.PerformClick()
                    Main.Button1.PerformClick()
                    Assert.False(Main.List複選択２.Visible)
                    Assert.True(Main.List複選択１.Bottom > Main.List複選択２.Top)
                End Sub)
    End Sub

    <Fact>
    Public Sub RightClickMoveOntoAnEmptyButtonSavesAndReloads()
        Gui.Run(Sub()
                    ' A right click marks Button1's group, and a right click on the empty Button4
                    ' completes the move. No answer is queued, so Gui clicks the question box's
                    ' first button.
                    Gui.MouseUp(Main.Button1, MouseButtons.Right)
                    Gui.MouseUp(Main.Button4, MouseButtons.Right)
                    Assert.Contains("情報:辞書の移動が、完了しました。", Gui.Shown)
                    ' The header is renumbered from 01 to 04 with its line after it. The old
                    ' header is gone and the line appears once, so nothing was copied.
                    Assert.Equal({"04グループ名=朝", "おはようございます。"}, Scene1().SkipWhile(Function(Line) Line <> "04グループ名=朝").Take(2))
                    Assert.DoesNotContain("01グループ名=朝", Scene1())
                    Assert.Equal(1, Scene1().Where(Function(Line) Line = "おはようございます。").Count())
                    Assert.Equal("朝", Main.Button4.Text)
                    Assert.Empty(Main.List複選択１.Items)
                    Assert.True(Main.List複選択１.Enabled)
                End Sub)
    End Sub

    <Fact>
    Public Sub RightClickCopyKeepsTheSource()
        ' Answering No turns the move into a copy, so the 01 and 05 headers both exist and the
        ' line appears twice.
        Gui.Answers.Enqueue(DialogResult.No)
        Gui.Run(Sub()
                    Gui.MouseUp(Main.Button1, MouseButtons.Right)
                    Gui.MouseUp(Main.Button5, MouseButtons.Right)
                    Assert.Contains("01グループ名=朝", Scene1())
                    Assert.Contains("05グループ名=朝", Scene1())
                    Assert.Equal(2, Scene1().Count(Function(Line) Line = "おはようございます。"))
                End Sub)
    End Sub

    <Fact>
    Public Sub LeftClickCancelsAPendingMove()
        Dim Before = Scene1()
        Gui.Run(Sub()
                    Gui.MouseUp(Main.Button1, MouseButtons.Right)
                    Assert.False(Main.List複選択１.Enabled)
                    ' A left click cancels the pending move, shows a notice, and enables list 1
                    ' again, leaving JisyoHenChk true.
                    Gui.MouseUp(Main.Button5, MouseButtons.Left)
                    Assert.Contains("情報:辞書の移動または複写操作が、回避されました。", Gui.Shown)
                    Assert.True(Main.List複選択１.Enabled)
                    Assert.True(TangoNet.JisyoHenChk)
                    ' With no source pending, this right click must change nothing, which the file
                    ' comparison after Run checks.
                    Gui.MouseUp(Main.Button5, MouseButtons.Right)
                End Sub)
        Assert.Equal(Before, Scene1())
    End Sub

    <Fact>
    Public Sub NyuryokuOkSavesTheEditedDictionary()
        Gui.Run(Sub()
                    ' Slot 0 is the first group, so OK writes TextBox1 as the 01 header and the
                    ' lines of TextBox2 after it. Skip(2) passes over the file's first two lines.
                    TangoNet.JisyoSentakuNo = 0
                    MyProject.Forms.Nyuryoku.TextBox1.Text = "朝の挨拶"
                    MyProject.Forms.Nyuryoku.TextBox2.Text = "おはよう" & vbCrLf & "早起き"
                    MyProject.Forms.Nyuryoku.Show()
                    MyProject.Forms.Nyuryoku.Button1.PerformClick()
                    Assert.Equal({"01グループ名=朝の挨拶", "おはよう", "早起き", "02グループ名=お礼"}, Scene1().Skip(2).Take(4))
                    Assert.Equal("朝の挨拶", Main.Button1.Text)
                    Assert.Equal({"おはよう", "早起き"}, Main.List複選択１.Items.Cast(Of String))
                    Assert.Equal(Placeholder, TangoNet.TangMemo(0, 3))
                End Sub)
    End Sub

    <Fact>
    Public Sub TrialRefusesEditingAndRenamingAndLeavesTheWindowUsable()
        Dim Before = Scene1()
        Gui.Run(Sub()
                    ' TopMost is switched on first, so the test can check that it survives both
                    ' refusals. Editing and renaming each give the trial notice once, Nyuryoku
                    ' never opens, and the file stays unchanged.
                    Main.最前面MenuItem.PerformClick()
                    Main.Button辞書編集.PerformClick()
                    Gui.MouseUp(Main.シーン１MenuItem, MouseButtons.Right)
                    Assert.Equal(2, Gui.Shown.Where(Function(m) m = "情報:体験版なので制限しています。" & vbCr).Count())
                    Assert.True(Main.Enabled)
                    Assert.True(Main.TopMost)
                    Assert.False(MyProject.Forms.Nyuryoku.Visible)
                End Sub)
        Assert.Equal(Before, Scene1())
    End Sub

End Class
