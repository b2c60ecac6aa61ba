' Saves the form's current window bounds and selection state into the shared KankyoSettei array,
' in a block chosen by SeenNo. It then clears the check marks on every scene, group and
' dictionary-row menu item. Whatever reads KankyoSettei later relies on this fixed index layout.
Partial Public Class tangoetcForm

#Region "ファイナライザ"

    ''' <summary>
    ''' Snapshots fifteen values for the active scene, then unchecks the scene, group and
    ''' dictionary-row menu items. When SeenNo is outside 1 to 5, nothing is stored, but the menu
    ''' items are still unchecked.
    ''' </summary>
    Private Sub シーン保持()

        ' Each scene owns a block of 20 indices starting at 20 × SeenNo. Offsets 0 to 5 hold Left,
        ' Top, Width, Height, ABCNo and JisyoDan, and offsets 10 to 18 hold the nine selection
        ' values. For example, SeenNo = 3 gives base 60, so Left goes to 60 and SentakuNo3C to 78.
        If SeenNo = 1 Then
            KankyoSettei(20) = Me.Left
            KankyoSettei(21) = Me.Top
            KankyoSettei(22) = Me.Width
            KankyoSettei(23) = Me.Height
            KankyoSettei(24) = ABCNo
            KankyoSettei(25) = JisyoDan
            ' The selection values start at base + 10, leaving offsets 6 to 9 of each block
            ' unwritten here.
            KankyoSettei(30) = SentakuNo
            KankyoSettei(31) = SentakuNoB
            KankyoSettei(32) = SentakuNoC
            KankyoSettei(33) = SentakuNo2
            KankyoSettei(34) = SentakuNo2B
            KankyoSettei(35) = SentakuNo2C
            KankyoSettei(36) = SentakuNo3
            KankyoSettei(37) = SentakuNo3B
            KankyoSettei(38) = SentakuNo3C

        ElseIf SeenNo = 2 Then
            ' Scene 2 uses the same layout shifted by 20, so Left is at 40 and SentakuNo is at 50.
            KankyoSettei(40) = Me.Left
            KankyoSettei(41) = Me.Top
            KankyoSettei(42) = Me.Width
            KankyoSettei(43) = Me.Height
            KankyoSettei(44) = ABCNo
            KankyoSettei(45) = JisyoDan
            KankyoSettei(50) = SentakuNo
            KankyoSettei(51) = SentakuNoB
            KankyoSettei(52) = SentakuNoC
            KankyoSettei(53) = SentakuNo2
            KankyoSettei(54) = SentakuNo2B
            KankyoSettei(55) = SentakuNo2C
            KankyoSettei(56) = SentakuNo3
            KankyoSettei(57) = SentakuNo3B
            KankyoSettei(58) = SentakuNo3C

        ElseIf SeenNo = 3 Then
            KankyoSettei(60) = Me.Left
            KankyoSettei(61) = Me.Top
            KankyoSettei(62) = Me.Width
            KankyoSettei(63) = Me.Height
            KankyoSettei(64) = ABCNo
            KankyoSettei(65) = JisyoDan
            KankyoSettei(70) = SentakuNo
            KankyoSettei(71) = SentakuNoB
            KankyoSettei(72) = SentakuNoC
            KankyoSettei(73) = SentakuNo2
            KankyoSettei(74) = SentakuNo2B
            KankyoSettei(75) = SentakuNo2C
            KankyoSettei(76) = SentakuNo3
            KankyoSettei(77) = SentakuNo3B
            KankyoSettei(78) = SentakuNo3C

        ElseIf SeenNo = 4 Then
            KankyoSettei(80) = Me.Left
            KankyoSettei(81) = Me.Top
            KankyoSettei(82) = Me.Width
            KankyoSettei(83) = Me.Height
            KankyoSettei(84) = ABCNo
            KankyoSettei(85) = JisyoDan
            KankyoSettei(90) = SentakuNo
            KankyoSettei(91) = SentakuNoB
            KankyoSettei(92) = SentakuNoC
            KankyoSettei(93) = SentakuNo2
            KankyoSettei(94) = SentakuNo2B
            KankyoSettei(95) = SentakuNo2C
            KankyoSettei(96) = SentakuNo3
            KankyoSettei(97) = SentakuNo3B
            KankyoSettei(98) = SentakuNo3C

        ElseIf SeenNo = 5 Then
            ' Scene 5 writes the highest indices, up to 118, so KankyoSettei needs at least 119
            ' elements.
            KankyoSettei(100) = Me.Left
            KankyoSettei(101) = Me.Top
            KankyoSettei(102) = Me.Width
            KankyoSettei(103) = Me.Height
            KankyoSettei(104) = ABCNo
            KankyoSettei(105) = JisyoDan
            KankyoSettei(110) = SentakuNo
            KankyoSettei(111) = SentakuNoB
            KankyoSettei(112) = SentakuNoC
            KankyoSettei(113) = SentakuNo2
            KankyoSettei(114) = SentakuNo2B
            KankyoSettei(115) = SentakuNo2C
            KankyoSettei(116) = SentakuNo3
            KankyoSettei(117) = SentakuNo3B
            ' SentakuNo3C lands at offset 18, which leaves offset 19 of every block unused.
            KankyoSettei(118) = SentakuNo3C
        End If


        シーン１MenuItem.Checked = False
        シーン２MenuItem.Checked = False
        シーン３MenuItem.Checked = False
        シーン４MenuItem.Checked = False
        シーン５MenuItem.Checked = False

        グループＡMenuItem.Checked = False
        グループＢMenuItem.Checked = False
        グループＣMenuItem.Checked = False
        グループＡＢMenuItem.Checked = False
        グループＡＣMenuItem.Checked = False
        グループＢＣMenuItem.Checked = False
        グループＡＢＣMenuItem.Checked = False
        辞書１段MenuItem.Checked = False
        辞書２段MenuItem.Checked = False
        辞書３段MenuItem.Checked = False

    End Sub

#End Region

End Class
