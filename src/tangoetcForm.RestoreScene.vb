' Restores the form's saved layout for one of five scenes from the string array KankyoSettei.
' SeenNo picks a block of twenty entries starting at index 20 × SeenNo. Within a block, offset 5
' holds how many dictionary rows to show and offset 4 holds which of the A/B/C panel combinations
' to show. Offsets 2 and 3 hold width and height, offsets 0 and 1 hold left and top, and offsets
' 10–18 feed the nine Sentaku selection fields. Each branch also ticks the matching scene,
' row-count and group menu items. Last, the width is nudged by one pixel in alternating
' directions, so every call leaves the form at a different size than the branch set.
Partial Public Class tangoetcForm

    ''' <summary>
    ''' Takes no arguments and reads SeenNo, KankyoSettei and FormWideChk from the class. It writes
    ''' JisyoDan, ABCNo, the nine Sentaku fields, menu check states, control visibility, panel
    ''' positions and the form's bounds. Every value goes through Val, so a numeric prefix is parsed
    ''' and non-numeric text becomes 0. A cleared JisyoDan or ABCNo then matches no branch below and
    ''' leaves that part of the layout unchanged.
    ''' </summary>
    Private Sub シーン復元()

        ' The five cases are identical except for the block of indices they read: scene n reads
        ' KankyoSettei(20n) through KankyoSettei(20n + 18). A change made to one case must be made
        ' to all five to keep scenes consistent. For any SeenNo outside 1–5 no case runs, nothing
        ' is restored, and only the width nudge at the end takes effect.
        Select Case SeenNo

            ' Scene 1 reads indices 20–38: 20/21 position, 22 width, 23 height, 24 group
            ' combination, 25 row count, 30–38 selections.
            Case 1

                シーン１MenuItem.Checked = True

                ' Row count 1, 2 or 3 decides how many tiers of the three parallel list columns
                ' (plain, B and C) are visible. The first tier's lists are never hidden here, so
                ' they stay shown in every mode.
                JisyoDan = Val(KankyoSettei(25))
                ' Any value other than 1, 2 or 3 matches no branch, so the menu check and the
                ' visibility of the second and third tiers stay as they were before the call.
                If JisyoDan = 1 Then
                    辞書１段MenuItem.Checked = True
                    ' One row: both the second and third tiers are hidden across all three
                    ' columns.
                    List複選択２.Visible = False
                    List複選択２B.Visible = False
                    List複選択２C.Visible = False
                    List複選択３.Visible = False
                    List複選択３B.Visible = False
                    List複選択３C.Visible = False
                ElseIf JisyoDan = 2 Then
                    辞書２段MenuItem.Checked = True
                    ' Two rows: second tier shown in all three columns, third tier hidden. The
                    ' hides matter because a previous scene may have left the third tier visible.
                    List複選択２.Visible = True
                    List複選択２B.Visible = True
                    List複選択２C.Visible = True
                    List複選択３.Visible = False
                    List複選択３B.Visible = False
                    List複選択３C.Visible = False
                ElseIf JisyoDan = 3 Then
                    辞書３段MenuItem.Checked = True
                    ' Three rows: both extra tiers shown in every column.
                    List複選択２.Visible = True
                    List複選択２B.Visible = True
                    List複選択２C.Visible = True
                    List複選択３.Visible = True
                    List複選択３B.Visible = True
                    List複選択３C.Visible = True
                End If

                ' ABCNo encodes which of Panel1/2/3 are visible: 0–2 is a single panel (A, B or
                ' C), 3–5 is a pair (AB, AC, BC), and 6 is all three. Values outside 0–6 leave
                ' panels, width and menu checks untouched.
                ABCNo = Val(KankyoSettei(24))
                ' The width floor grows with the number of visible panels: 227 for one, 437 for
                ' two, 647 for three. Each step adds 210, the same spacing used for the panel Left
                ' offsets. A saved width larger than the floor is kept as is.
                If ABCNo = 0 Then
                    グループＡMenuItem.Checked = True
                    Panel1.Visible = True
                    Panel2.Visible = False
                    Panel3.Visible = False
                    ' Example: saved width "150" gives 150 < 227, so the form becomes 227 wide.
                    ' Saved "300" passes the check and is used unchanged.
                    If Val(KankyoSettei(22)) < 227 Then
                        Me.Width = 227
                    Else
                        Me.Width = Val(KankyoSettei(22))
                    End If
                    ' With one panel showing, both movable panels go back to Left 0, so whichever
                    ' one is visible sits at the left edge. Panel1's Left is never changed in this
                    ' method.
                    Panel2.Left = 0
                    Panel3.Left = 0
                ElseIf ABCNo = 1 Then
                    グループＢMenuItem.Checked = True
                    Panel1.Visible = False
                    Panel2.Visible = True
                    Panel3.Visible = False
                    If Val(KankyoSettei(22)) < 227 Then
                        Me.Width = 227
                    Else
                        Me.Width = Val(KankyoSettei(22))
                    End If
                    Panel2.Left = 0
                    Panel3.Left = 0
                ElseIf ABCNo = 2 Then
                    グループＣMenuItem.Checked = True
                    Panel1.Visible = False
                    Panel2.Visible = False
                    Panel3.Visible = True
                    If Val(KankyoSettei(22)) < 227 Then
                        Me.Width = 227
                    Else
                        Me.Width = Val(KankyoSettei(22))
                    End If
                    Panel2.Left = 0
                    Panel3.Left = 0
                ElseIf ABCNo = 3 Then
                    グループＡＢMenuItem.Checked = True
                    Panel1.Visible = True
                    Panel2.Visible = True
                    Panel3.Visible = False
                    ' Two panels need room for a second 210-wide slot, so the floor rises to 437.
                    If Val(KankyoSettei(22)) < 437 Then
                        Me.Width = 437
                    Else
                        Me.Width = Val(KankyoSettei(22))
                    End If
                    ' A then B: B is shifted one slot right to 210. Panel3 is hidden but is still
                    ' reset to 0 so it starts from the left edge the next time it appears.
                    Panel2.Left = 210
                    Panel3.Left = 0
                ElseIf ABCNo = 4 Then
                    グループＡＣMenuItem.Checked = True
                    Panel1.Visible = True
                    Panel2.Visible = False
                    Panel3.Visible = True
                    If Val(KankyoSettei(22)) < 437 Then
                        Me.Width = 437
                    Else
                        Me.Width = Val(KankyoSettei(22))
                    End If
                    Panel2.Left = 0
                    ' A then C: C takes the second slot at 210 and the hidden Panel2 is reset to
                    ' 0.
                    Panel3.Left = 210
                ElseIf ABCNo = 5 Then
                    グループＢＣMenuItem.Checked = True
                    Panel1.Visible = False
                    Panel2.Visible = True
                    Panel3.Visible = True
                    If Val(KankyoSettei(22)) < 437 Then
                        Me.Width = 437
                    Else
                        Me.Width = Val(KankyoSettei(22))
                    End If
                    Panel2.Left = 0
                    Panel3.Left = 210
                ElseIf ABCNo = 6 Then
                    グループＡＢＣMenuItem.Checked = True
                    Panel1.Visible = True
                    Panel2.Visible = True
                    Panel3.Visible = True
                    ' All three panels need three slots, so the floor is 647. Example: saved "500"
                    ' gives 500 < 647, so the width becomes 647.
                    If Val(KankyoSettei(22)) < 647 Then
                        Me.Width = 647
                    Else
                        Me.Width = Val(KankyoSettei(22))
                    End If
                    ' B sits in the second slot at 210 and C in the third at 420, to the right of
                    ' A.
                    Panel2.Left = 210
                    Panel3.Left = 420
                End If

                ' The nine selection fields are restored in three groups of three (plain, B, C),
                ' one group per row tier. They are assigned whether or not that tier is currently
                ' visible.
                SentakuNo = Val(KankyoSettei(30))
                SentakuNoB = Val(KankyoSettei(31))
                SentakuNoC = Val(KankyoSettei(32))

                ' Second-tier selections, indices 33–35 for scene 1.
                SentakuNo2 = Val(KankyoSettei(33))
                SentakuNo2B = Val(KankyoSettei(34))
                SentakuNo2C = Val(KankyoSettei(35))

                ' Third-tier selections, indices 36–38 for scene 1.
                SentakuNo3 = Val(KankyoSettei(36))
                SentakuNo3B = Val(KankyoSettei(37))
                SentakuNo3C = Val(KankyoSettei(38))

                ' Position is restored only when the global setting at index 5 is exactly the
                ' string "2". Any other value, including "02" or " 2", leaves the window where it
                ' currently is. Index 5 sits outside every scene block, so it is shared by all
                ' scenes.
                If KankyoSettei(5) = "2" Then
                    Me.Left = Val(KankyoSettei(20))
                    Me.Top = Val(KankyoSettei(21))
                End If

                ' Height has no floor, unlike width. Whatever Val yields is assigned directly,
                ' including 0 for non-numeric text.
                Me.Height = Val(KankyoSettei(23))

            ' Scene 2 reads indices 40–58 with the same layout as scene 1, shifted by 20: 45 rows,
            ' 44 group, 42 width, 43 height, 40/41 position, 50–58 selections.
            Case 2

                シーン２MenuItem.Checked = True
                ' Same row-count handling as scene 1, read from index 45.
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

                ' Same panel-combination table as scene 1, read from index 44, with the width
                ' taken from index 42.
                ABCNo = Val(KankyoSettei(44))
                If ABCNo = 0 Then
                    グループＡMenuItem.Checked = True
                    Panel1.Visible = True
                    Panel2.Visible = False
                    Panel3.Visible = False
                    ' Example for scene 2 with ABCNo 0 and saved width "227": 227 is not less than
                    ' 227, so the else branch assigns 227 from the saved value.
                    If Val(KankyoSettei(42)) < 227 Then
                        Me.Width = 227
                    Else
                        Me.Width = Val(KankyoSettei(42))
                    End If
                    Panel2.Left = 0
                    Panel3.Left = 0
                ElseIf ABCNo = 1 Then
                    グループＢMenuItem.Checked = True
                    Panel1.Visible = False
                    Panel2.Visible = True
                    Panel3.Visible = False
                    If Val(KankyoSettei(42)) < 227 Then
                        Me.Width = 227
                    Else
                        Me.Width = Val(KankyoSettei(42))
                    End If
                    Panel2.Left = 0
                    Panel3.Left = 0
                ElseIf ABCNo = 2 Then
                    グループＣMenuItem.Checked = True
                    Panel1.Visible = False
                    Panel2.Visible = False
                    Panel3.Visible = True
                    If Val(KankyoSettei(42)) < 227 Then
                        Me.Width = 227
                    Else
                        Me.Width = Val(KankyoSettei(42))
                    End If
                    Panel2.Left = 0
                    Panel3.Left = 0
                ElseIf ABCNo = 3 Then
                    グループＡＢMenuItem.Checked = True
                    Panel1.Visible = True
                    Panel2.Visible = True
                    Panel3.Visible = False
                    If Val(KankyoSettei(42)) < 437 Then
                        Me.Width = 437
                    Else
                        Me.Width = Val(KankyoSettei(42))
                    End If
                    Panel2.Left = 210
                    Panel3.Left = 0
                ElseIf ABCNo = 4 Then
                    グループＡＣMenuItem.Checked = True
                    Panel1.Visible = True
                    Panel2.Visible = False
                    Panel3.Visible = True
                    If Val(KankyoSettei(42)) < 437 Then
                        Me.Width = 437
                    Else
                        Me.Width = Val(KankyoSettei(42))
                    End If
                    Panel2.Left = 0
                    Panel3.Left = 210
                ElseIf ABCNo = 5 Then
                    グループＢＣMenuItem.Checked = True
                    Panel1.Visible = False
                    Panel2.Visible = True
                    Panel3.Visible = True
                    If Val(KankyoSettei(42)) < 437 Then
                        Me.Width = 437
                    Else
                        Me.Width = Val(KankyoSettei(42))
                    End If
                    Panel2.Left = 0
                    Panel3.Left = 210
                ElseIf ABCNo = 6 Then
                    グループＡＢＣMenuItem.Checked = True
                    Panel1.Visible = True
                    Panel2.Visible = True
                    Panel3.Visible = True
                    If Val(KankyoSettei(42)) < 647 Then
                        Me.Width = 647
                    Else
                        Me.Width = Val(KankyoSettei(42))
                    End If
                    Panel2.Left = 210
                    Panel3.Left = 420
                End If

                ' Scene 2 selections come from indices 50–58, again grouped as three tiers of
                ' plain, B and C.
                SentakuNo = Val(KankyoSettei(50))
                SentakuNoB = Val(KankyoSettei(51))
                SentakuNoC = Val(KankyoSettei(52))

                SentakuNo2 = Val(KankyoSettei(53))
                SentakuNo2B = Val(KankyoSettei(54))
                SentakuNo2C = Val(KankyoSettei(55))

                SentakuNo3 = Val(KankyoSettei(56))
                SentakuNo3B = Val(KankyoSettei(57))
                SentakuNo3C = Val(KankyoSettei(58))

                ' Scene 2's position, indices 40 and 41, is still gated by the shared flag at
                ' index 5.
                If KankyoSettei(5) = "2" Then
                    Me.Left = Val(KankyoSettei(40))
                    Me.Top = Val(KankyoSettei(41))
                End If

                ' Scene 2 height from index 43, assigned without any lower bound.
                Me.Height = Val(KankyoSettei(43))

            ' Scene 3 reads indices 60–78: 65 rows, 64 group, 62 width, 63 height, 60/61 position,
            ' 70–78 selections.
            Case 3

                シーン３MenuItem.Checked = True
                ' Row count for scene 3 from index 65; values outside 1–3 change nothing.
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

                ' Group combination for scene 3 from index 64, using the width at index 62 and the
                ' same 227/437/647 floors.
                ABCNo = Val(KankyoSettei(64))
                If ABCNo = 0 Then
                    グループＡMenuItem.Checked = True
                    Panel1.Visible = True
                    Panel2.Visible = False
                    Panel3.Visible = False
                    If Val(KankyoSettei(62)) < 227 Then
                        Me.Width = 227
                    Else
                        Me.Width = Val(KankyoSettei(62))
                    End If
                    Panel2.Left = 0
                    Panel3.Left = 0
                ElseIf ABCNo = 1 Then
                    グループＢMenuItem.Checked = True
                    Panel1.Visible = False
                    Panel2.Visible = True
                    Panel3.Visible = False
                    If Val(KankyoSettei(62)) < 227 Then
                        Me.Width = 227
                    Else
                        Me.Width = Val(KankyoSettei(62))
                    End If
                    Panel2.Left = 0
                    Panel3.Left = 0
                ElseIf ABCNo = 2 Then
                    グループＣMenuItem.Checked = True
                    Panel1.Visible = False
                    Panel2.Visible = False
                    Panel3.Visible = True
                    If Val(KankyoSettei(62)) < 227 Then
                        Me.Width = 227
                    Else
                        Me.Width = Val(KankyoSettei(62))
                    End If
                    Panel2.Left = 0
                    Panel3.Left = 0
                ElseIf ABCNo = 3 Then
                    グループＡＢMenuItem.Checked = True
                    Panel1.Visible = True
                    Panel2.Visible = True
                    Panel3.Visible = False
                    ' Example: ABCNo 3 with saved width "437" skips the floor branch and uses 437;
                    ' Panel2 moves to 210.
                    If Val(KankyoSettei(62)) < 437 Then
                        Me.Width = 437
                    Else
                        Me.Width = Val(KankyoSettei(62))
                    End If
                    Panel2.Left = 210
                    Panel3.Left = 0
                ElseIf ABCNo = 4 Then
                    グループＡＣMenuItem.Checked = True
                    Panel1.Visible = True
                    Panel2.Visible = False
                    Panel3.Visible = True
                    If Val(KankyoSettei(62)) < 437 Then
                        Me.Width = 437
                    Else
                        Me.Width = Val(KankyoSettei(62))
                    End If
                    Panel2.Left = 0
                    Panel3.Left = 210
                ElseIf ABCNo = 5 Then
                    グループＢＣMenuItem.Checked = True
                    Panel1.Visible = False
                    Panel2.Visible = True
                    Panel3.Visible = True
                    If Val(KankyoSettei(62)) < 437 Then
                        Me.Width = 437
                    Else
                        Me.Width = Val(KankyoSettei(62))
                    End If
                    Panel2.Left = 0
                    Panel3.Left = 210
                ElseIf ABCNo = 6 Then
                    グループＡＢＣMenuItem.Checked = True
                    Panel1.Visible = True
                    Panel2.Visible = True
                    Panel3.Visible = True
                    If Val(KankyoSettei(62)) < 647 Then
                        Me.Width = 647
                    Else
                        Me.Width = Val(KankyoSettei(62))
                    End If
                    Panel2.Left = 210
                    Panel3.Left = 420
                End If

                ' Scene 3 selections, indices 70–78.
                SentakuNo = Val(KankyoSettei(70))
                SentakuNoB = Val(KankyoSettei(71))
                SentakuNoC = Val(KankyoSettei(72))

                SentakuNo2 = Val(KankyoSettei(73))
                SentakuNo2B = Val(KankyoSettei(74))
                SentakuNo2C = Val(KankyoSettei(75))

                SentakuNo3 = Val(KankyoSettei(76))
                SentakuNo3B = Val(KankyoSettei(77))
                SentakuNo3C = Val(KankyoSettei(78))

                ' Scene 3 position from indices 60/61 when the shared flag is "2".
                If KankyoSettei(5) = "2" Then
                    Me.Left = Val(KankyoSettei(60))
                    Me.Top = Val(KankyoSettei(61))
                End If

                ' Scene 3 height from index 63.
                Me.Height = Val(KankyoSettei(63))

            ' Scene 4 reads indices 80–98: 85 rows, 84 group, 82 width, 83 height, 80/81 position,
            ' 90–98 selections.
            Case 4

                シーン４MenuItem.Checked = True
                ' Row count for scene 4 from index 85.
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

                ' Group combination for scene 4 from index 84, with the width at index 82.
                ABCNo = Val(KankyoSettei(84))
                If ABCNo = 0 Then
                    グループＡMenuItem.Checked = True
                    Panel1.Visible = True
                    Panel2.Visible = False
                    Panel3.Visible = False
                    If Val(KankyoSettei(82)) < 227 Then
                        Me.Width = 227
                    Else
                        Me.Width = Val(KankyoSettei(82))
                    End If
                    Panel2.Left = 0
                    Panel3.Left = 0
                ElseIf ABCNo = 1 Then
                    グループＢMenuItem.Checked = True
                    Panel1.Visible = False
                    Panel2.Visible = True
                    Panel3.Visible = False
                    If Val(KankyoSettei(82)) < 227 Then
                        Me.Width = 227
                    Else
                        Me.Width = Val(KankyoSettei(82))
                    End If
                    Panel2.Left = 0
                    Panel3.Left = 0
                ElseIf ABCNo = 2 Then
                    グループＣMenuItem.Checked = True
                    Panel1.Visible = False
                    Panel2.Visible = False
                    Panel3.Visible = True
                    If Val(KankyoSettei(82)) < 227 Then
                        Me.Width = 227
                    Else
                        Me.Width = Val(KankyoSettei(82))
                    End If
                    Panel2.Left = 0
                    Panel3.Left = 0
                ElseIf ABCNo = 3 Then
                    グループＡＢMenuItem.Checked = True
                    Panel1.Visible = True
                    Panel2.Visible = True
                    Panel3.Visible = False
                    If Val(KankyoSettei(82)) < 437 Then
                        Me.Width = 437
                    Else
                        Me.Width = Val(KankyoSettei(82))
                    End If
                    Panel2.Left = 210
                    Panel3.Left = 0
                ElseIf ABCNo = 4 Then
                    グループＡＣMenuItem.Checked = True
                    Panel1.Visible = True
                    Panel2.Visible = False
                    Panel3.Visible = True
                    If Val(KankyoSettei(82)) < 437 Then
                        Me.Width = 437
                    Else
                        Me.Width = Val(KankyoSettei(82))
                    End If
                    Panel2.Left = 0
                    Panel3.Left = 210
                ElseIf ABCNo = 5 Then
                    グループＢＣMenuItem.Checked = True
                    Panel1.Visible = False
                    Panel2.Visible = True
                    Panel3.Visible = True
                    If Val(KankyoSettei(82)) < 437 Then
                        Me.Width = 437
                    Else
                        Me.Width = Val(KankyoSettei(82))
                    End If
                    Panel2.Left = 0
                    Panel3.Left = 210
                ElseIf ABCNo = 6 Then
                    グループＡＢＣMenuItem.Checked = True
                    Panel1.Visible = True
                    Panel2.Visible = True
                    Panel3.Visible = True
                    If Val(KankyoSettei(82)) < 647 Then
                        Me.Width = 647
                    Else
                        Me.Width = Val(KankyoSettei(82))
                    End If
                    Panel2.Left = 210
                    Panel3.Left = 420
                End If

                ' Scene 4 selections, indices 90–98.
                SentakuNo = Val(KankyoSettei(90))
                SentakuNoB = Val(KankyoSettei(91))
                SentakuNoC = Val(KankyoSettei(92))

                SentakuNo2 = Val(KankyoSettei(93))
                SentakuNo2B = Val(KankyoSettei(94))
                SentakuNo2C = Val(KankyoSettei(95))

                SentakuNo3 = Val(KankyoSettei(96))
                SentakuNo3B = Val(KankyoSettei(97))
                SentakuNo3C = Val(KankyoSettei(98))

                ' Scene 4 position from indices 80/81, gated by the shared flag.
                If KankyoSettei(5) = "2" Then
                    Me.Left = Val(KankyoSettei(80))
                    Me.Top = Val(KankyoSettei(81))
                End If

                ' Scene 4 height from index 83.
                Me.Height = Val(KankyoSettei(83))

            ' Scene 5 reads indices 100–118: 105 rows, 104 group, 102 width, 103 height, 100/101
            ' position, 110–118 selections. KankyoSettei must therefore reach index 118, or this
            ' case fails when indexing.
            Case 5

                シーン５MenuItem.Checked = True
                ' Row count for scene 5 from index 105.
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

                ' Group combination for scene 5 from index 104, with the width at index 102.
                ABCNo = Val(KankyoSettei(104))
                If ABCNo = 0 Then
                    グループＡMenuItem.Checked = True
                    Panel1.Visible = True
                    Panel2.Visible = False
                    Panel3.Visible = False
                    If Val(KankyoSettei(102)) < 227 Then
                        Me.Width = 227
                    Else
                        Me.Width = Val(KankyoSettei(102))
                    End If
                    Panel2.Left = 0
                    Panel3.Left = 0
                ElseIf ABCNo = 1 Then
                    グループＢMenuItem.Checked = True
                    Panel1.Visible = False
                    Panel2.Visible = True
                    Panel3.Visible = False
                    If Val(KankyoSettei(102)) < 227 Then
                        Me.Width = 227
                    Else
                        Me.Width = Val(KankyoSettei(102))
                    End If
                    Panel2.Left = 0
                    Panel3.Left = 0
                ElseIf ABCNo = 2 Then
                    グループＣMenuItem.Checked = True
                    Panel1.Visible = False
                    Panel2.Visible = False
                    Panel3.Visible = True
                    If Val(KankyoSettei(102)) < 227 Then
                        Me.Width = 227
                    Else
                        Me.Width = Val(KankyoSettei(102))
                    End If
                    Panel2.Left = 0
                    Panel3.Left = 0
                ElseIf ABCNo = 3 Then
                    グループＡＢMenuItem.Checked = True
                    Panel1.Visible = True
                    Panel2.Visible = True
                    Panel3.Visible = False
                    If Val(KankyoSettei(102)) < 437 Then
                        Me.Width = 437
                    Else
                        Me.Width = Val(KankyoSettei(102))
                    End If
                    Panel2.Left = 210
                    Panel3.Left = 0
                ElseIf ABCNo = 4 Then
                    グループＡＣMenuItem.Checked = True
                    Panel1.Visible = True
                    Panel2.Visible = False
                    Panel3.Visible = True
                    If Val(KankyoSettei(102)) < 437 Then
                        Me.Width = 437
                    Else
                        Me.Width = Val(KankyoSettei(102))
                    End If
                    Panel2.Left = 0
                    Panel3.Left = 210
                ElseIf ABCNo = 5 Then
                    グループＢＣMenuItem.Checked = True
                    Panel1.Visible = False
                    Panel2.Visible = True
                    Panel3.Visible = True
                    If Val(KankyoSettei(102)) < 437 Then
                        Me.Width = 437
                    Else
                        Me.Width = Val(KankyoSettei(102))
                    End If
                    Panel2.Left = 0
                    Panel3.Left = 210
                ElseIf ABCNo = 6 Then
                    グループＡＢＣMenuItem.Checked = True
                    Panel1.Visible = True
                    Panel2.Visible = True
                    Panel3.Visible = True
                    If Val(KankyoSettei(102)) < 647 Then
                        Me.Width = 647
                    Else
                        Me.Width = Val(KankyoSettei(102))
                    End If
                    Panel2.Left = 210
                    Panel3.Left = 420
                End If

                ' Scene 5 selections, indices 110–118.
                SentakuNo = Val(KankyoSettei(110))
                SentakuNoB = Val(KankyoSettei(111))
                SentakuNoC = Val(KankyoSettei(112))

                SentakuNo2 = Val(KankyoSettei(113))
                SentakuNo2B = Val(KankyoSettei(114))
                SentakuNo2C = Val(KankyoSettei(115))

                SentakuNo3 = Val(KankyoSettei(116))
                SentakuNo3B = Val(KankyoSettei(117))
                SentakuNo3C = Val(KankyoSettei(118))

                ' Scene 5 position from indices 100/101, gated by the shared flag.
                If KankyoSettei(5) = "2" Then
                    Me.Left = Val(KankyoSettei(100))
                    Me.Top = Val(KankyoSettei(101))
                End If

                ' Scene 5 height from index 103.
                Me.Height = Val(KankyoSettei(103))

        End Select

        ' Runs for every SeenNo, including values no case matched. FormWideChk flips on each call,
        ' so the width alternates between one pixel wider and one pixel narrower than the value
        ' just set. Since the width always differs from the value assigned above, the form's
        ' size-change handling runs even when the restored width equals the current one. Example:
        ' restored width 437 becomes 438 on one call; the next restore of 437 becomes 436.
        If FormWideChk = False Then
            FormWideChk = True
            ' The widened value is what stays on the form, so a width saved afterwards can differ
            ' by one from the value that was restored.
            Me.Width = Me.Width + 1
        Else
            ' Clearing the flag here makes the next call widen again. Two consecutive calls with
            ' the same saved width therefore end at values two pixels apart, not at the same
            ' width.
            FormWideChk = False
            Me.Width = Me.Width - 1
        End If

    End Sub

End Class
