' Restores the form's saved state from the string array KankyoSettei: the active scene, how many
' list rows are shown, which of the three panels appear, window bounds and state, topmost mode,
' list selection mode, arrow-key and paste options, and the search and paste tables. The scene
' number at index 16 picks one of five blocks of twenty entries, so each scene keeps its own
' layout, bounds and selection indexes. The entries at indexes 4 to 15 and 165 to 200 are shared
' by every scene. Numbers are read with Val, so text that is not a number becomes 0 instead of
' raising an error. KankyoSettei must be filled before this runs, and the results are left in
' fields such as UpDownChk, HaritukeUMUChk, MojiHaritukeChk, AppHenChk, KensakuMoji and
' MojiHarituke rather than returned.
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class tangoetcForm

    '環境設定読込
    Private Sub 環境設定読込()
        ' Any runtime error below, such as an index past the end of KankyoSettei, jumps to Err00.
        ' Settings applied before the error stay in effect because nothing is rolled back.
        On Error GoTo Err00
        ' Only scenes 1 through 5 have a block. If SeenNo is 0 or any other value, every scene
        ' block is skipped and the layout, bounds and Sentaku indexes stay as they were.
        SeenNo = Val(KankyoSettei(16))
        ' Each scene block starts at 20 times the scene number. Offsets 0 to 3 hold left, top,
        ' width and height, offset 4 the panel group, offset 5 the row count, and offsets 10 to 18
        ' the nine selection indexes. For scene 1 that is 20 to 23, then 24, 25 and 30 to 38.
        If SeenNo = 1 Then
            シーン１MenuItem.Checked = True
            ' JisyoDan is the number of list rows shown. The first row's lists are not touched
            ' here. Row 2 shows for 2 or 3, and row 3 shows only for 3. A value outside 1 to 3
            ' changes no visibility and checks no menu item.
            JisyoDan = Val(KankyoSettei(25))
            ' Only the matching menu item is set to checked. No other item is cleared here, so
            ' this relies on the other row-count items starting unchecked.
            If JisyoDan = 1 Then
                辞書１段MenuItem.Checked = True
                List複選択２.Visible = False
                List複選択２B.Visible = False
                List複選択２C.Visible = False
                List複選択３.Visible = False
                List複選択３B.Visible = False
                List複選択３C.Visible = False
            ElseIf JisyoDan = 2 Then
                辞書２段MenuItem.Checked = True
                ' The three lists of a row share one visibility value, so a row is always shown or
                ' hidden as a whole.
                List複選択２.Visible = True
                List複選択２B.Visible = True
                List複選択２C.Visible = True
                List複選択３.Visible = False
                List複選択３B.Visible = False
                List複選択３C.Visible = False
            ElseIf JisyoDan = 3 Then
                辞書３段MenuItem.Checked = True
                List複選択２.Visible = True
                List複選択２B.Visible = True
                List複選択２C.Visible = True
                List複選択３.Visible = True
                List複選択３B.Visible = True
                List複選択３C.Visible = True
            End If
            ' ABCNo picks which of Panel1, Panel2 and Panel3 are visible. Values 0 to 2 show a
            ' single panel, 3 to 5 show a pair, and 6 shows all three. Values outside 0 to 6
            ' change no panel.
            ABCNo = Val(KankyoSettei(24))
            If ABCNo = 0 Then
                グループＡMenuItem.Checked = True
                Panel1.Visible = True
                Panel2.Visible = False
                Panel3.Visible = False
                ' Form width grows by 210 for each visible panel: 227 for one, 437 for two, 647
                ' for three. The saved width applied at the end of the scene block replaces this
                ' value.
                Me.Width = 227
                ' Panel1's Left is never changed in this file. Only Panel2 and Panel3 are moved,
                ' and a panel that is hidden or shown alone is placed at 0.
                Panel2.Left = 0
                Panel3.Left = 0
            ElseIf ABCNo = 1 Then
                グループＢMenuItem.Checked = True
                Panel1.Visible = False
                Panel2.Visible = True
                Panel3.Visible = False
                Me.Width = 227
                Panel2.Left = 0
                Panel3.Left = 0
            ElseIf ABCNo = 2 Then
                グループＣMenuItem.Checked = True
                Panel1.Visible = False
                Panel2.Visible = False
                Panel3.Visible = True
                Me.Width = 227
                Panel2.Left = 0
                Panel3.Left = 0
            ElseIf ABCNo = 3 Then
                グループＡＢMenuItem.Checked = True
                Panel1.Visible = True
                Panel2.Visible = True
                Panel3.Visible = False
                ' For the A and B pair, Panel2 takes the second slot at 210 and the hidden Panel3
                ' is placed at 0.
                Me.Width = 437
                Panel2.Left = 210
                Panel3.Left = 0
            ElseIf ABCNo = 4 Then
                グループＡＣMenuItem.Checked = True
                Panel1.Visible = True
                Panel2.Visible = False
                Panel3.Visible = True
                Me.Width = 437
                ' For the A and C pair, Panel3 takes the second slot at 210 instead, and the
                ' hidden Panel2 goes to 0.
                Panel2.Left = 0
                Panel3.Left = 210
            ElseIf ABCNo = 5 Then
                グループＢＣMenuItem.Checked = True
                Panel1.Visible = False
                Panel2.Visible = True
                Panel3.Visible = True
                Me.Width = 437
                ' For B and C without Panel1, Panel2 is placed at 0 and Panel3 at 210, the same
                ' spacing as the other pairs.
                Panel2.Left = 0
                Panel3.Left = 210
            ElseIf ABCNo = 6 Then
                グループＡＢＣMenuItem.Checked = True
                Panel1.Visible = True
                Panel2.Visible = True
                Panel3.Visible = True
                ' All three panels use the same step of 210: Panel2 at 210 and Panel3 at 420, with
                ' the form 647 wide.
                Me.Width = 647
                Panel2.Left = 210
                Panel3.Left = 420
            End If
            ' The nine selection indexes come from offsets 10 to 18 of the block, named to match
            ' the nine lists. An empty entry becomes 0 through Val.
            SentakuNo = Val(KankyoSettei(30))
            SentakuNoB = Val(KankyoSettei(31))
            SentakuNoC = Val(KankyoSettei(32))
            SentakuNo2 = Val(KankyoSettei(33))
            SentakuNo2B = Val(KankyoSettei(34))
            SentakuNo2C = Val(KankyoSettei(35))
            SentakuNo3 = Val(KankyoSettei(36))
            SentakuNo3B = Val(KankyoSettei(37))
            SentakuNo3C = Val(KankyoSettei(38))
            ' The saved bounds are applied last in the block, so they override the width chosen
            ' for the panel group. An empty or non-numeric entry is passed on as 0.
            Me.Left = Val(KankyoSettei(20))
            Me.Top = Val(KankyoSettei(21))
            Me.Width = Val(KankyoSettei(22))
            Me.Height = Val(KankyoSettei(23))
        ElseIf SeenNo = 2 Then
            シーン２MenuItem.Checked = True
            ' Scene 2 uses the block at 40: row count at 45, group at 44, selection indexes at 50
            ' to 58, and bounds at 40 to 43. The branches match scene 1.
            JisyoDan = Val(KankyoSettei(45))
            If JisyoDan = 1 Then
                辞書１段MenuItem.Checked = True
                List複選択２.Visible = False
                List複選択２B.Visible = False
                List複選択２C.Visible = False
                List複選択３.Visible = False
                List複選択３B.Visible = False
                List複選択３C.Visible = False
            ElseIf JisyoDan = 2 Then
                辞書２段MenuItem.Checked = True
                List複選択２.Visible = True
                List複選択２B.Visible = True
                List複選択２C.Visible = True
                List複選択３.Visible = False
                List複選択３B.Visible = False
                List複選択３C.Visible = False
            ElseIf JisyoDan = 3 Then
                辞書３段MenuItem.Checked = True
                List複選択２.Visible = True
                List複選択２B.Visible = True
                List複選択２C.Visible = True
                List複選択３.Visible = True
                List複選択３B.Visible = True
                List複選択３C.Visible = True
            End If
            ABCNo = Val(KankyoSettei(44))
            If ABCNo = 0 Then
                グループＡMenuItem.Checked = True
                Panel1.Visible = True
                Panel2.Visible = False
                Panel3.Visible = False
                Me.Width = 227
                Panel2.Left = 0
                Panel3.Left = 0
            ElseIf ABCNo = 1 Then
                グループＢMenuItem.Checked = True
                Panel1.Visible = False
                Panel2.Visible = True
                Panel3.Visible = False
                Me.Width = 227
                Panel2.Left = 0
                Panel3.Left = 0
            ElseIf ABCNo = 2 Then
                グループＣMenuItem.Checked = True
                Panel1.Visible = False
                Panel2.Visible = False
                Panel3.Visible = True
                Me.Width = 227
                Panel2.Left = 0
                Panel3.Left = 0
            ElseIf ABCNo = 3 Then
                グループＡＢMenuItem.Checked = True
                Panel1.Visible = True
                Panel2.Visible = True
                Panel3.Visible = False
                Me.Width = 437
                Panel2.Left = 210
                Panel3.Left = 0
            ElseIf ABCNo = 4 Then
                グループＡＣMenuItem.Checked = True
                Panel1.Visible = True
                Panel2.Visible = False
                Panel3.Visible = True
                Me.Width = 437
                Panel2.Left = 0
                Panel3.Left = 210
            ElseIf ABCNo = 5 Then
                グループＢＣMenuItem.Checked = True
                Panel1.Visible = False
                Panel2.Visible = True
                Panel3.Visible = True
                Me.Width = 437
                Panel2.Left = 0
                Panel3.Left = 210
            ElseIf ABCNo = 6 Then
                グループＡＢＣMenuItem.Checked = True
                Panel1.Visible = True
                Panel2.Visible = True
                Panel3.Visible = True
                Me.Width = 647
                Panel2.Left = 210
                Panel3.Left = 420
            End If
            ' The scene 2 selection indexes are at 40 + 10 through 40 + 18.
            SentakuNo = Val(KankyoSettei(50))
            SentakuNoB = Val(KankyoSettei(51))
            SentakuNoC = Val(KankyoSettei(52))
            SentakuNo2 = Val(KankyoSettei(53))
            SentakuNo2B = Val(KankyoSettei(54))
            SentakuNo2C = Val(KankyoSettei(55))
            SentakuNo3 = Val(KankyoSettei(56))
            SentakuNo3B = Val(KankyoSettei(57))
            SentakuNo3C = Val(KankyoSettei(58))
            Me.Left = Val(KankyoSettei(40))
            Me.Top = Val(KankyoSettei(41))
            Me.Width = Val(KankyoSettei(42))
            Me.Height = Val(KankyoSettei(43))
        ElseIf SeenNo = 3 Then
            シーン３MenuItem.Checked = True
            ' Scene 3 uses the block at 60. Tracing the rule gives row count 60 + 5 = 65, group
            ' 64, selection indexes 70 to 78, and bounds 60 to 63.
            JisyoDan = Val(KankyoSettei(65))
            If JisyoDan = 1 Then
                辞書１段MenuItem.Checked = True
                List複選択２.Visible = False
                List複選択２B.Visible = False
                List複選択２C.Visible = False
                List複選択３.Visible = False
                List複選択３B.Visible = False
                List複選択３C.Visible = False
            ElseIf JisyoDan = 2 Then
                辞書２段MenuItem.Checked = True
                List複選択２.Visible = True
                List複選択２B.Visible = True
                List複選択２C.Visible = True
                List複選択３.Visible = False
                List複選択３B.Visible = False
                List複選択３C.Visible = False
            ElseIf JisyoDan = 3 Then
                辞書３段MenuItem.Checked = True
                List複選択２.Visible = True
                List複選択２B.Visible = True
                List複選択２C.Visible = True
                List複選択３.Visible = True
                List複選択３B.Visible = True
                List複選択３C.Visible = True
            End If
            ABCNo = Val(KankyoSettei(64))
            If ABCNo = 0 Then
                グループＡMenuItem.Checked = True
                Panel1.Visible = True
                Panel2.Visible = False
                Panel3.Visible = False
                Me.Width = 227
                Panel2.Left = 0
                Panel3.Left = 0
            ElseIf ABCNo = 1 Then
                グループＢMenuItem.Checked = True
                Panel1.Visible = False
                Panel2.Visible = True
                Panel3.Visible = False
                Me.Width = 227
                Panel2.Left = 0
                Panel3.Left = 0
            ElseIf ABCNo = 2 Then
                グループＣMenuItem.Checked = True
                Panel1.Visible = False
                Panel2.Visible = False
                Panel3.Visible = True
                Me.Width = 227
                Panel2.Left = 0
                Panel3.Left = 0
            ElseIf ABCNo = 3 Then
                グループＡＢMenuItem.Checked = True
                Panel1.Visible = True
                Panel2.Visible = True
                Panel3.Visible = False
                Me.Width = 437
                Panel2.Left = 210
                Panel3.Left = 0
            ElseIf ABCNo = 4 Then
                グループＡＣMenuItem.Checked = True
                Panel1.Visible = True
                Panel2.Visible = False
                Panel3.Visible = True
                Me.Width = 437
                Panel2.Left = 0
                Panel3.Left = 210
            ElseIf ABCNo = 5 Then
                グループＢＣMenuItem.Checked = True
                Panel1.Visible = False
                Panel2.Visible = True
                Panel3.Visible = True
                Me.Width = 437
                Panel2.Left = 0
                Panel3.Left = 210
            ElseIf ABCNo = 6 Then
                グループＡＢＣMenuItem.Checked = True
                Panel1.Visible = True
                Panel2.Visible = True
                Panel3.Visible = True
                Me.Width = 647
                Panel2.Left = 210
                Panel3.Left = 420
            End If
            ' The same nine selection fields are overwritten here, so only the active scene's
            ' values survive in them.
            SentakuNo = Val(KankyoSettei(70))
            SentakuNoB = Val(KankyoSettei(71))
            SentakuNoC = Val(KankyoSettei(72))
            SentakuNo2 = Val(KankyoSettei(73))
            SentakuNo2B = Val(KankyoSettei(74))
            SentakuNo2C = Val(KankyoSettei(75))
            SentakuNo3 = Val(KankyoSettei(76))
            SentakuNo3B = Val(KankyoSettei(77))
            SentakuNo3C = Val(KankyoSettei(78))
            Me.Left = Val(KankyoSettei(60))
            Me.Top = Val(KankyoSettei(61))
            Me.Width = Val(KankyoSettei(62))
            Me.Height = Val(KankyoSettei(63))
        ElseIf SeenNo = 4 Then
            シーン４MenuItem.Checked = True
            ' Scene 4 uses the block at 80: row count at 85, group at 84, selections at 90 to 98,
            ' and bounds at 80 to 83.
            JisyoDan = Val(KankyoSettei(85))
            If JisyoDan = 1 Then
                辞書１段MenuItem.Checked = True
                List複選択２.Visible = False
                List複選択２B.Visible = False
                List複選択２C.Visible = False
                List複選択３.Visible = False
                List複選択３B.Visible = False
                List複選択３C.Visible = False
            ElseIf JisyoDan = 2 Then
                辞書２段MenuItem.Checked = True
                List複選択２.Visible = True
                List複選択２B.Visible = True
                List複選択２C.Visible = True
                List複選択３.Visible = False
                List複選択３B.Visible = False
                List複選択３C.Visible = False
            ElseIf JisyoDan = 3 Then
                辞書３段MenuItem.Checked = True
                List複選択２.Visible = True
                List複選択２B.Visible = True
                List複選択２C.Visible = True
                List複選択３.Visible = True
                List複選択３B.Visible = True
                List複選択３C.Visible = True
            End If
            ABCNo = Val(KankyoSettei(84))
            If ABCNo = 0 Then
                グループＡMenuItem.Checked = True
                Panel1.Visible = True
                Panel2.Visible = False
                Panel3.Visible = False
                Me.Width = 227
                Panel2.Left = 0
                Panel3.Left = 0
            ElseIf ABCNo = 1 Then
                グループＢMenuItem.Checked = True
                Panel1.Visible = False
                Panel2.Visible = True
                Panel3.Visible = False
                Me.Width = 227
                Panel2.Left = 0
                Panel3.Left = 0
            ElseIf ABCNo = 2 Then
                グループＣMenuItem.Checked = True
                Panel1.Visible = False
                Panel2.Visible = False
                Panel3.Visible = True
                Me.Width = 227
                Panel2.Left = 0
                Panel3.Left = 0
            ElseIf ABCNo = 3 Then
                グループＡＢMenuItem.Checked = True
                Panel1.Visible = True
                Panel2.Visible = True
                Panel3.Visible = False
                Me.Width = 437
                Panel2.Left = 210
                Panel3.Left = 0
            ElseIf ABCNo = 4 Then
                グループＡＣMenuItem.Checked = True
                Panel1.Visible = True
                Panel2.Visible = False
                Panel3.Visible = True
                Me.Width = 437
                Panel2.Left = 0
                Panel3.Left = 210
            ElseIf ABCNo = 5 Then
                グループＢＣMenuItem.Checked = True
                Panel1.Visible = False
                Panel2.Visible = True
                Panel3.Visible = True
                Me.Width = 437
                Panel2.Left = 0
                Panel3.Left = 210
            ElseIf ABCNo = 6 Then
                グループＡＢＣMenuItem.Checked = True
                Panel1.Visible = True
                Panel2.Visible = True
                Panel3.Visible = True
                Me.Width = 647
                Panel2.Left = 210
                Panel3.Left = 420
            End If
            SentakuNo = Val(KankyoSettei(90))
            SentakuNoB = Val(KankyoSettei(91))
            SentakuNoC = Val(KankyoSettei(92))
            SentakuNo2 = Val(KankyoSettei(93))
            SentakuNo2B = Val(KankyoSettei(94))
            SentakuNo2C = Val(KankyoSettei(95))
            SentakuNo3 = Val(KankyoSettei(96))
            SentakuNo3B = Val(KankyoSettei(97))
            SentakuNo3C = Val(KankyoSettei(98))
            Me.Left = Val(KankyoSettei(80))
            Me.Top = Val(KankyoSettei(81))
            Me.Width = Val(KankyoSettei(82))
            Me.Height = Val(KankyoSettei(83))
        ElseIf SeenNo = 5 Then
            シーン５MenuItem.Checked = True
            ' Scene 5 uses the block at 100, the highest one: row count at 105, group at 104,
            ' selections at 110 to 118, and bounds at 100 to 103.
            JisyoDan = Val(KankyoSettei(105))
            If JisyoDan = 1 Then
                辞書１段MenuItem.Checked = True
                List複選択２.Visible = False
                List複選択２B.Visible = False
                List複選択２C.Visible = False
                List複選択３.Visible = False
                List複選択３B.Visible = False
                List複選択３C.Visible = False
            ElseIf JisyoDan = 2 Then
                辞書２段MenuItem.Checked = True
                List複選択２.Visible = True
                List複選択２B.Visible = True
                List複選択２C.Visible = True
                List複選択３.Visible = False
                List複選択３B.Visible = False
                List複選択３C.Visible = False
            ElseIf JisyoDan = 3 Then
                辞書３段MenuItem.Checked = True
                List複選択２.Visible = True
                List複選択２B.Visible = True
                List複選択２C.Visible = True
                List複選択３.Visible = True
                List複選択３B.Visible = True
                List複選択３C.Visible = True
            End If
            ABCNo = Val(KankyoSettei(104))
            If ABCNo = 0 Then
                グループＡMenuItem.Checked = True
                Panel1.Visible = True
                Panel2.Visible = False
                Panel3.Visible = False
                Me.Width = 227
                Panel2.Left = 0
                Panel3.Left = 0
            ElseIf ABCNo = 1 Then
                グループＢMenuItem.Checked = True
                Panel1.Visible = False
                Panel2.Visible = True
                Panel3.Visible = False
                Me.Width = 227
                Panel2.Left = 0
                Panel3.Left = 0
            ElseIf ABCNo = 2 Then
                グループＣMenuItem.Checked = True
                Panel1.Visible = False
                Panel2.Visible = False
                Panel3.Visible = True
                Me.Width = 227
                Panel2.Left = 0
                Panel3.Left = 0
            ElseIf ABCNo = 3 Then
                グループＡＢMenuItem.Checked = True
                Panel1.Visible = True
                Panel2.Visible = True
                Panel3.Visible = False
                Me.Width = 437
                Panel2.Left = 210
                Panel3.Left = 0
            ElseIf ABCNo = 4 Then
                グループＡＣMenuItem.Checked = True
                Panel1.Visible = True
                Panel2.Visible = False
                Panel3.Visible = True
                Me.Width = 437
                Panel2.Left = 0
                Panel3.Left = 210
            ElseIf ABCNo = 5 Then
                グループＢＣMenuItem.Checked = True
                Panel1.Visible = False
                Panel2.Visible = True
                Panel3.Visible = True
                Me.Width = 437
                Panel2.Left = 0
                Panel3.Left = 210
            ElseIf ABCNo = 6 Then
                グループＡＢＣMenuItem.Checked = True
                Panel1.Visible = True
                Panel2.Visible = True
                Panel3.Visible = True
                Me.Width = 647
                Panel2.Left = 210
                Panel3.Left = 420
            End If
            SentakuNo = Val(KankyoSettei(110))
            SentakuNoB = Val(KankyoSettei(111))
            SentakuNoC = Val(KankyoSettei(112))
            SentakuNo2 = Val(KankyoSettei(113))
            SentakuNo2B = Val(KankyoSettei(114))
            SentakuNo2C = Val(KankyoSettei(115))
            SentakuNo3 = Val(KankyoSettei(116))
            SentakuNo3B = Val(KankyoSettei(117))
            SentakuNo3C = Val(KankyoSettei(118))
            Me.Left = Val(KankyoSettei(100))
            Me.Top = Val(KankyoSettei(101))
            Me.Width = Val(KankyoSettei(102))
            Me.Height = Val(KankyoSettei(103))
        End If

        '最大化・通常
        If KankyoSettei(4) = "0" Then
            ' Index 4 is compared as text. "0" and "1" both give a normal window, "2" maximizes,
            ' and any other text leaves WindowState unchanged.
            Me.WindowState = FormWindowState.Normal
        ElseIf KankyoSettei(4) = "1" Then
            Me.WindowState = FormWindowState.Normal
        ElseIf KankyoSettei(4) = "2" Then
            Me.WindowState = FormWindowState.Maximized
        End If

        'シーン毎
        If KankyoSettei(5) = "2" Then
            シーン毎１MenuItem.Checked = False
            シーン毎２MenuItem.Checked = True
        Else
            ' Any value other than "2", including an empty one, is written back as "1" into
            ' KankyoSettei itself. After this point the array holds only "1" or "2" at index 5.
            KankyoSettei(5) = "1"
            シーン毎１MenuItem.Checked = True
            シーン毎２MenuItem.Checked = False
        End If

        'データDRIVE
        DATADRIVE = KankyoSettei(10)

        '最前面
        If KankyoSettei(15) = "1" Then
            最前面MenuItem.Text = "★"
            最前面MenuItem.ForeColor = Color.Red
            最前面MenuItem.BackColor = Color.White
            最前面MenuItem.ToolTipText = "フォームを常に最前面表示"
            ' Only the exact text "1" at index 15 keeps the form above other windows, shown by a
            ' red filled star. Any other text clears TopMost and shows a hollow star.
            Me.TopMost = True
        Else
            最前面MenuItem.Text = "☆"
            最前面MenuItem.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
            最前面MenuItem.BackColor = Color.FromKnownColor(KnownColor.Control)
            最前面MenuItem.ToolTipText = "フォームを通常表示"
            Me.TopMost = False
        End If

        ' Index 165 sets the selection mode of all nine lists together. A value of 0 (also empty
        ' or non-numeric) gives MultiSimple, where each click toggles an item. Any other number
        ' gives MultiExtended, where Shift and Ctrl extend the selection.
        If Val(KankyoSettei(165)) = 0 Then
            '選択方法
            選択方法MenuItem.Text = "○"
            選択方法MenuItem.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
            選択方法MenuItem.BackColor = Color.FromKnownColor(KnownColor.Control)
            選択方法MenuItem.ToolTipText = "クリックによる複数選択"
            Me.List複選択１.SelectionMode = SelectionMode.MultiSimple
            Me.List複選択１B.SelectionMode = SelectionMode.MultiSimple
            Me.List複選択１C.SelectionMode = SelectionMode.MultiSimple
            Me.List複選択２.SelectionMode = SelectionMode.MultiSimple
            Me.List複選択２B.SelectionMode = SelectionMode.MultiSimple
            Me.List複選択２C.SelectionMode = SelectionMode.MultiSimple
            Me.List複選択３.SelectionMode = SelectionMode.MultiSimple
            Me.List複選択３B.SelectionMode = SelectionMode.MultiSimple
            Me.List複選択３C.SelectionMode = SelectionMode.MultiSimple
        Else
            '選択方法
            選択方法MenuItem.Text = "●"
            選択方法MenuItem.BackColor = Color.Aqua
            選択方法MenuItem.ToolTipText = "シフトキーを押さえて複数選択"
            Me.List複選択１.SelectionMode = SelectionMode.MultiExtended
            Me.List複選択１B.SelectionMode = SelectionMode.MultiExtended
            Me.List複選択１C.SelectionMode = SelectionMode.MultiExtended
            Me.List複選択２.SelectionMode = SelectionMode.MultiExtended
            Me.List複選択２B.SelectionMode = SelectionMode.MultiExtended
            Me.List複選択２C.SelectionMode = SelectionMode.MultiExtended
            Me.List複選択３.SelectionMode = SelectionMode.MultiExtended
            Me.List複選択３B.SelectionMode = SelectionMode.MultiExtended
            Me.List複選択３C.SelectionMode = SelectionMode.MultiExtended
        End If

        ' Index 166 set to 0 leaves UpDownChk False, and any other number makes it True. The
        ' tooltips show this switches the arrow keys between changing the row count and changing
        ' the scene.
        If Val(KankyoSettei(166)) = 0 Then
            UpDownChk = False
            上下キーMenuItem.ToolTipText = "↑↓キーに、フォームの段数変更を割当"
        Else
            UpDownChk = True
            上下キーMenuItem.ToolTipText = "↑↓キーに、シーン変更を割当"
        End If

        ' Only exactly 1 at index 167 takes this branch. It sets HaritukeUMUChk, disables the
        ' paste method and app menus, and clears both paste flags. The tooltip then reports app
        ' paste as off.
        If Val(KankyoSettei(167)) = 1 Then
            HaritukeUMUChk = True
            貼付方法MenuItem.Enabled = False
            MojiHaritukeChk = False
            貼付有無MenuItem.ToolTipText = "クリップボード：コピー／アプリ貼付：無"
            アプリMenuItem.Enabled = False
            ' The block at index 169 further down assigns AppHenChk in both of its branches, so
            ' the value set here is replaced.
            AppHenChk = False
        Else
            HaritukeUMUChk = False
            貼付有無MenuItem.ToolTipText = "クリップボード：コピー／アプリ貼付：有"

            ' The panel background is set to RGB 255, 224, 192 only in this branch. When index 167
            ' is 1, the panel colors are left as they were.
            Panel1.BackColor = Color.FromArgb(255, 224, 192)
            Panel2.BackColor = Color.FromArgb(255, 224, 192)
            Panel3.BackColor = Color.FromArgb(255, 224, 192)

            ' Only exactly 1 at index 168 selects sending characters straight to the app (red
            ' filled square). Any other value uses the clipboard (hollow square).
            If Val(KankyoSettei(168)) = 1 Then
                MojiHaritukeChk = True
            Else
                MojiHaritukeChk = False
            End If
            If MojiHaritukeChk = True Then
                貼付方法MenuItem.Text = "■"
                貼付方法MenuItem.ForeColor = Color.Red
                貼付方法MenuItem.BackColor = Color.White
                貼付方法MenuItem.ToolTipText = "直接文字をアプリに送る貼付"
            Else
                貼付方法MenuItem.Text = "□"
                貼付方法MenuItem.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
                貼付方法MenuItem.BackColor = Color.FromKnownColor(KnownColor.Control)
                貼付方法MenuItem.ToolTipText = "クリップボードを使用する貼付"
            End If
        End If

        ' Index 169 is read whatever index 167 held. A value of 1 sets AppHenChk with a filled
        ' diamond on an aqua background, and anything else clears it.
        If Val(KankyoSettei(169)) = 1 Then
            AppHenChk = True
            アプリMenuItem.Text = "◆"
            アプリMenuItem.BackColor = Color.Aqua
        Else
            AppHenChk = False
            アプリMenuItem.Text = "◇"
            アプリMenuItem.BackColor = Color.FromKnownColor(KnownColor.Control)
        End If
        ' The app menu tooltip depends on both flags, giving four texts. With HaritukeUMUChk True
        ' they describe searching, otherwise pasting. AppHenChk then chooses between matching by
        ' app name and using the app after this one.
        If HaritukeUMUChk = True Then
            If AppHenChk = True Then
                アプリMenuItem.ToolTipText = "検索方法はアプリ名を照合"
            Else
                アプリMenuItem.ToolTipText = "単語etcの次のアプリを検索"
            End If
        Else
            If AppHenChk = True Then
                アプリMenuItem.ToolTipText = "貼付方法はアプリ名を照合"
            Else
                アプリMenuItem.ToolTipText = "単語etcの次のアプリに貼付"
            End If
        End If

        ' KensakuMojiNo picks which of the five texts at indexes 171 to 175 becomes
        ' KensakuMoji(0): value n reads index 171 + n, so 2 reads 173. Values outside 0 to 4 leave
        ' KensakuMoji(0) unchanged.
        KensakuMojiNo = Val(KankyoSettei(170))
        If KensakuMojiNo = 0 Then
            KensakuMoji(0) = KankyoSettei(171)
        End If
        If KensakuMojiNo = 1 Then
            KensakuMoji(0) = KankyoSettei(172)
        End If
        If KensakuMojiNo = 2 Then
            KensakuMoji(0) = KankyoSettei(173)
        End If
        If KensakuMojiNo = 3 Then
            KensakuMoji(0) = KankyoSettei(174)
        End If
        If KensakuMojiNo = 4 Then
            KensakuMoji(0) = KankyoSettei(175)
        End If
        ' Slots 1 to 10 of KensakuMoji come from indexes 181 to 190, with slot n read from 180 +
        ' n. An empty entry is replaced by a fixed run of ★ characters, so no slot is left as an
        ' empty string.
        If KankyoSettei(181) = "" Then
            KensakuMoji(1) = "★★★★★★★★★★★★★★★★★★★★"
        Else
            KensakuMoji(1) = KankyoSettei(181)
        End If
        If KankyoSettei(182) = "" Then
            KensakuMoji(2) = "★★★★★★★★★★★★★★★★★★★★"
        Else
            KensakuMoji(2) = KankyoSettei(182)
        End If
        If KankyoSettei(183) = "" Then
            KensakuMoji(3) = "★★★★★★★★★★★★★★★★★★★★"
        Else
            KensakuMoji(3) = KankyoSettei(183)
        End If
        If KankyoSettei(184) = "" Then
            KensakuMoji(4) = "★★★★★★★★★★★★★★★★★★★★"
        Else
            KensakuMoji(4) = KankyoSettei(184)
        End If
        If KankyoSettei(185) = "" Then
            KensakuMoji(5) = "★★★★★★★★★★★★★★★★★★★★"
        Else
            KensakuMoji(5) = KankyoSettei(185)
        End If
        If KankyoSettei(186) = "" Then
            KensakuMoji(6) = "★★★★★★★★★★★★★★★★★★★★"
        Else
            KensakuMoji(6) = KankyoSettei(186)
        End If
        If KankyoSettei(187) = "" Then
            KensakuMoji(7) = "★★★★★★★★★★★★★★★★★★★★"
        Else
            KensakuMoji(7) = KankyoSettei(187)
        End If
        If KankyoSettei(188) = "" Then
            KensakuMoji(8) = "★★★★★★★★★★★★★★★★★★★★"
        Else
            KensakuMoji(8) = KankyoSettei(188)
        End If
        If KankyoSettei(189) = "" Then
            KensakuMoji(9) = "★★★★★★★★★★★★★★★★★★★★"
        Else
            KensakuMoji(9) = KankyoSettei(189)
        End If
        ' Slot 10 is the last text slot, filled from index 190. It pairs by number with
        ' MojiHarituke(10), which is read from 200.
        If KankyoSettei(190) = "" Then
            KensakuMoji(10) = "★★★★★★★★★★★★★★★★★★★★"
        Else
            KensakuMoji(10) = KankyoSettei(190)
        End If

        ' MojiHarituke slot n is read from index 190 + n. Val turns empty or non-numeric entries
        ' into 0, and unlike the text slots there is no placeholder.
        MojiHarituke(1) = Val(KankyoSettei(191))
        MojiHarituke(2) = Val(KankyoSettei(192))
        MojiHarituke(3) = Val(KankyoSettei(193))
        MojiHarituke(4) = Val(KankyoSettei(194))
        MojiHarituke(5) = Val(KankyoSettei(195))
        MojiHarituke(6) = Val(KankyoSettei(196))
        MojiHarituke(7) = Val(KankyoSettei(197))
        MojiHarituke(8) = Val(KankyoSettei(198))
        MojiHarituke(9) = Val(KankyoSettei(199))
        MojiHarituke(10) = Val(KankyoSettei(200))

        ' Exit Sub keeps a successful run from falling into the error handler below and showing
        ' its message.
        Exit Sub
' This label is reached only through On Error. There is no Resume, so the sub ends after the
' message with whatever settings were applied before the failure.
Err00:
        ' The message tells the user to delete the stored settings with 環境設定削除 under 設定 and start
        ' with defaults. OK is the only button, so the result is not checked.
        MessageBox.Show("環境設定の読込に不具合が生じました。" & vbCr & vbCr & _
                        "環境設定の内容を削除し、デフォルトの状態で起動するように" & vbCr & _
                        "しましょう。" & vbCr & vbCr & _
                        "「設定」の「環境設定削除」より操作可能", "環境設定読込", _
                         System.Windows.Forms.MessageBoxButtons.OK, _
                         System.Windows.Forms.MessageBoxIcon.Exclamation)
    End Sub

End Class
