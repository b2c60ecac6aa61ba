' Handles the form's closing, resizing, activation and key events for a word-list screen that has
' up to five scenes and three groups of lists. On close, it copies the window bounds, list
' selections and menu and flag states into the KankyoSettei array, putting each scene in its own
' block of slots, and writes the whole array to the settings file under KihonFolder. Resize lays
' out one, two or three side-by-side panels of equal width and stacks the lists in each panel by
' the JisyoDan count. Activate switches to the scene in DfSeenNo when JoutaiFormChk has been
' raised, saving the current scene first. SeenNo is the state these handlers share.
Partial Public Class tangoetcForm


#Region " ファイナライザ "

    Private Sub tangoetcForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' When JuhukuChk is set, the handler returns at once, so the work file is left in place
        ' and no settings are written.
        If JuhukuChk Then
            Exit Sub
        End If

        Dim TgtFile As String = ""

        ' With HAYAIMONOGATI set, the hidden work file TangoNet.$$$ in DATADRIVE is removed. Dir
        ' is given the Hidden attribute so that a hidden file is matched, and it returns an empty
        ' string when no such file exists, which skips the delete.
        If HAYAIMONOGATI Then
            '作業ファイルを無いとする
            TgtFile = Dir(DATADRIVE & "\TangoNet.$$$", FileAttribute.Hidden)
            If TgtFile <> "" Then
                SetAttr(DATADRIVE & "\TangoNet.$$$", FileAttribute.Normal)
                Kill(DATADRIVE & "\TangoNet.$$$")
            End If
        End If

        ' Returning here means the settings array is not written back on close, but the work-file
        ' cleanup above has already run.
        If KanDelChk Then '環境ファイルの削除が選ばれていたら
            Exit Sub
        End If

        ' The window state is stored as an integer: 0 is Normal, 1 is Minimized and 2 is
        ' Maximized. The bounds tests below read it, so bounds are saved only while the window is
        ' neither minimized nor maximized.
        KankyoSettei(4) = CInt(Me.WindowState)
        '作業フォルダの保存
        KankyoSettei(10) = DATADRIVE

        ' The topmost menu item marks its on state with ★, and its text, not a Checked property,
        ' decides whether slot 15 gets 1 or 0.
        If 最前面MenuItem.Text = "★" Then
            KankyoSettei(15) = "1"
        Else
            KankyoSettei(15) = "0"
        End If

        ' Slot 16 records which scene was current at close.
        KankyoSettei(16) = CStr(SeenNo)

        ''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''　環境ファイル
        '''　画面ＮＯ１のみ
        If SeenNo = 1 Then

            ' Each scene from 1 to 5 owns a block of twenty slots starting at 20 × SeenNo: bounds
            ' at +0 to +3, ABCNo at +4, JisyoDan at +5 and the nine list selections at +10 to +18.
            ' For scene 3 the block starts at 60, so Left goes to 60 and SentakuNo3C to 78. A
            ' SeenNo outside 1 to 5 matches no branch and writes no scene slots.
            If Me.WindowState <> FormWindowState.Minimized Then
                If KankyoSettei(4) = "0" Then
                    KankyoSettei(20) = CStr(Me.Left)
                    KankyoSettei(21) = CStr(Me.Top)
                    KankyoSettei(22) = CStr(Me.Width)
                    KankyoSettei(23) = CStr(Me.Height)
                End If
            End If
            KankyoSettei(24) = CStr(ABCNo)
            KankyoSettei(25) = CStr(JisyoDan)

            KankyoSettei(30) = CStr(SentakuNo)
            KankyoSettei(31) = CStr(SentakuNoB)
            KankyoSettei(32) = CStr(SentakuNoC)
            KankyoSettei(33) = CStr(SentakuNo2)
            KankyoSettei(34) = CStr(SentakuNo2B)
            KankyoSettei(35) = CStr(SentakuNo2C)
            KankyoSettei(36) = CStr(SentakuNo3)
            KankyoSettei(37) = CStr(SentakuNo3B)
            KankyoSettei(38) = CStr(SentakuNo3C)

            ''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '''　環境ファイル
            '''　画面ＮＯ２のみ
        ElseIf SeenNo = 2 Then

            ' This is the same layout as scene 1, shifted up by twenty slots to 40 through 58.
            If Me.WindowState <> FormWindowState.Minimized Then
                If KankyoSettei(4) = "0" Then
                    KankyoSettei(40) = CStr(Me.Left)
                    KankyoSettei(41) = CStr(Me.Top)
                    KankyoSettei(42) = CStr(Me.Width)
                    KankyoSettei(43) = CStr(Me.Height)
                End If
            End If
            KankyoSettei(44) = CStr(ABCNo)
            KankyoSettei(45) = CStr(JisyoDan)

            KankyoSettei(50) = CStr(SentakuNo)
            KankyoSettei(51) = CStr(SentakuNoB)
            KankyoSettei(52) = CStr(SentakuNoC)
            KankyoSettei(53) = CStr(SentakuNo2)
            KankyoSettei(54) = CStr(SentakuNo2B)
            KankyoSettei(55) = CStr(SentakuNo2C)
            KankyoSettei(56) = CStr(SentakuNo3)
            KankyoSettei(57) = CStr(SentakuNo3B)
            KankyoSettei(58) = CStr(SentakuNo3C)

            ''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '''　環境ファイル
            '''　画面ＮＯ３
        ElseIf SeenNo = 3 Then

            If Me.WindowState <> FormWindowState.Minimized Then
                If KankyoSettei(4) = "0" Then
                    KankyoSettei(60) = CStr(Me.Left)
                    KankyoSettei(61) = CStr(Me.Top)
                    KankyoSettei(62) = CStr(Me.Width)
                    KankyoSettei(63) = CStr(Me.Height)
                End If
            End If
            KankyoSettei(64) = CStr(ABCNo)
            KankyoSettei(65) = CStr(JisyoDan)

            KankyoSettei(70) = CStr(SentakuNo)
            KankyoSettei(71) = CStr(SentakuNoB)
            KankyoSettei(72) = CStr(SentakuNoC)
            KankyoSettei(73) = CStr(SentakuNo2)
            KankyoSettei(74) = CStr(SentakuNo2B)
            KankyoSettei(75) = CStr(SentakuNo2C)
            KankyoSettei(76) = CStr(SentakuNo3)
            KankyoSettei(77) = CStr(SentakuNo3B)
            KankyoSettei(78) = CStr(SentakuNo3C)

            ''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '''　環境ファイル
            '''　画面ＮＯ４
        ElseIf SeenNo = 4 Then

            If Me.WindowState <> FormWindowState.Minimized Then
                If KankyoSettei(4) = "0" Then
                    KankyoSettei(80) = CStr(Me.Left)
                    KankyoSettei(81) = CStr(Me.Top)
                    KankyoSettei(82) = CStr(Me.Width)
                    KankyoSettei(83) = CStr(Me.Height)
                End If
            End If
            KankyoSettei(84) = CStr(ABCNo)
            KankyoSettei(85) = CStr(JisyoDan)

            KankyoSettei(90) = CStr(SentakuNo)
            KankyoSettei(91) = CStr(SentakuNoB)
            KankyoSettei(92) = CStr(SentakuNoC)
            KankyoSettei(93) = CStr(SentakuNo2)
            KankyoSettei(94) = CStr(SentakuNo2B)
            KankyoSettei(95) = CStr(SentakuNo2C)
            KankyoSettei(96) = CStr(SentakuNo3)
            KankyoSettei(97) = CStr(SentakuNo3B)
            KankyoSettei(98) = CStr(SentakuNo3C)

            ''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '''　環境ファイル
            '''　画面ＮＯ５
        ElseIf SeenNo = 5 Then

            ' Scene 5 ends at slot 118, the highest scene slot written.
            If Me.WindowState <> FormWindowState.Minimized Then
                If KankyoSettei(4) = "0" Then
                    KankyoSettei(100) = CStr(Me.Left)
                    KankyoSettei(101) = CStr(Me.Top)
                    KankyoSettei(102) = CStr(Me.Width)
                    KankyoSettei(103) = CStr(Me.Height)
                End If
            End If
            KankyoSettei(104) = CStr(ABCNo)
            KankyoSettei(105) = CStr(JisyoDan)

            KankyoSettei(110) = CStr(SentakuNo)
            KankyoSettei(111) = CStr(SentakuNoB)
            KankyoSettei(112) = CStr(SentakuNoC)
            KankyoSettei(113) = CStr(SentakuNo2)
            KankyoSettei(114) = CStr(SentakuNo2B)
            KankyoSettei(115) = CStr(SentakuNo2C)
            KankyoSettei(116) = CStr(SentakuNo3)
            KankyoSettei(117) = CStr(SentakuNo3B)
            KankyoSettei(118) = CStr(SentakuNo3C)

        End If

        ' Slot 4 is reset to 0 before the write, so the file records 0 there whatever the window
        ' state was, because the state only served the bounds tests above.
        KankyoSettei(4) = 0

        ' Slots 165 to 169 each hold "1" or "0". Slot 165 comes from the ● text of the
        ' selection-method menu item, and 166 to 169 come from UpDownChk, HaritukeUMUChk,
        ' MojiHaritukeChk and AppHenChk.
        If 選択方法MenuItem.Text = "●" Then
            KankyoSettei(165) = "1"
        Else
            KankyoSettei(165) = "0"
        End If

        If UpDownChk Then
            KankyoSettei(166) = "1"
        Else
            KankyoSettei(166) = "0"
        End If

        If HaritukeUMUChk Then
            KankyoSettei(167) = "1"
        Else
            KankyoSettei(167) = "0"
        End If

        If MojiHaritukeChk Then
            KankyoSettei(168) = "1"
        Else
            KankyoSettei(168) = "0"
        End If

        If AppHenChk Then
            KankyoSettei(169) = "1"
        Else
            KankyoSettei(169) = "0"
        End If

        '環境ファイル書き込み
        FileOpen(1, KihonFolder & "\ＴＡＮＧ環境設定.dat", OpenMode.Binary, OpenAccess.Write)
        ' The file was opened under the fixed number 1, which must not be in use elsewhere at this
        ' point or FileOpen fails. FilePut writes the whole KankyoSettei array in one call, and
        ' FileClose frees the number.
        FilePut(1, KankyoSettei)
        FileClose(1)

    End Sub
#End Region

#Region " リサイズ "
    ''' <summary>
    ''' Lays out the panels, lists and buttons from the form size. Minimum sizes are forced first,
    ''' and every list and button width below is derived from Panel1.Width, so each group branch
    ''' sizes Panel1 even when group A is not shown.
    ''' </summary>
    Private Sub tangoetcForm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Wkhit starts at 0 and stays 0 when JisyoDan is not 1, 2 or 3, which gives the lists zero
        ' height.
        Dim Wkhit As Single
        Dim Wkwid As Single = 0
        Dim Wkwid2 As Single = 0

        ' A minimized form is skipped, so no minimum size is forced on it and the layout is left
        ' as it was.
        If Me.WindowState = FormWindowState.Minimized Then
            Exit Sub
        End If

#Region " ウィンドウサイズ制限 "
        リスト初期()

        ' With a single group shown, all three panels get the full width of Width - 17, and the
        ' minimum width is 227. Assigning Me.Width here raises Resize again, and that nested call
        ' runs the layout with the clamped width.
        If グループＡMenuItem.Checked Or グループＢMenuItem.Checked Or グループＣMenuItem.Checked Then
            If Me.Width < 227 Then
                Me.Width = 227
            End If
            'パネル１の幅
            Panel1.Width = Me.Width - 17
            Panel2.Width = Panel1.Width
            Panel3.Width = Panel1.Width
        ElseIf グループＡＢMenuItem.Checked Or グループＡＣMenuItem.Checked Or グループＢＣMenuItem.Checked Then
            If Me.Width < 437 Then
                Me.Width = 437
            End If
            'パネル１の幅
            Wkwid2 = (Int(((Me.Width - 17) * 10) / 2)) / 10
            ' Wkwid2 is half of Width - 17, cut to one decimal by the ×10, Int and ÷10 steps. At
            ' Width 437 it is 420 × 10 / 2 = 2100, giving 210.0; at 438 it is 2105, giving 210.5,
            ' which CInt rounds half to even as 210. The second panel of the pair starts at
            ' Wkwid2, and for BC, Panel2 moves to 0.
            If グループＡＢMenuItem.Checked Then
                Panel1.Width = CInt(Wkwid2)
                Panel2.Width = Panel1.Width
                Panel2.Left = CInt(Wkwid2)
            ElseIf グループＡＣMenuItem.Checked Then
                Panel1.Width = CInt(Wkwid2)
                Panel3.Width = Panel1.Width
                Panel3.Left = CInt(Wkwid2)
            ElseIf グループＢＣMenuItem.Checked Then
                Panel1.Width = CInt(Wkwid2)
                Panel2.Width = CInt(Wkwid2)
                Panel3.Width = Panel2.Width
                Panel2.Left = 0
                Panel3.Left = CInt(Wkwid2)
            End If
        ElseIf グループＡＢＣMenuItem.Checked Then
            ' Three groups need a width of at least 647. Wkwid2 is a third of Width - 17, so at
            ' 647 each panel is 630 / 3 = 210 wide, with Panel2 at 210 and Panel3 at 420.
            If Me.Width < 647 Then
                Me.Width = 647
            End If
            'パネル１の幅
            Wkwid2 = (Int(((Me.Width - 17) * 10) / 3)) / 10
            Panel1.Width = CInt(Wkwid2)
            Panel2.Width = Panel1.Width
            Panel3.Width = Panel1.Width
            Panel2.Left = CInt(Wkwid2)
            Panel3.Left = CInt(Wkwid2 * 2)
        End If
        'リストの幅
        List複選択１.Width = Panel1.Width - 10
        ' All nine lists share the width of List複選択１, which is Panel1.Width minus 10, so a 210
        ' panel gives lists 200 wide.
        List複選択１B.Width = List複選択１.Width
        List複選択１C.Width = List複選択１.Width

        List複選択２.Width = List複選択１.Width
        List複選択２B.Width = List複選択１.Width
        List複選択２C.Width = List複選択１.Width

        List複選択３.Width = List複選択１.Width
        List複選択３B.Width = List複選択１.Width
        List複選択３C.Width = List複選択１.Width

        '選択ボタン類の幅
        Wkwid = (Int(((Panel1.Width - 10) * 10) / 2)) / 10
        ' Wkwid is half of Panel1.Width - 10, to one decimal. Buttons 6 to 10, 16 to 20 and 26 to
        ' 30 form the right column at Wkwid + 5, so with a 210 panel Wkwid is 100, those buttons
        ' start at 105 and all thirty buttons are 100 wide. Left positions of the other buttons
        ' are not set here.
        Button6.Left = CInt(Wkwid + 5)
        Button7.Left = CInt(Wkwid + 5)
        Button8.Left = CInt(Wkwid + 5)
        Button9.Left = CInt(Wkwid + 5)
        Button10.Left = CInt(Wkwid + 5)

        Button16.Left = CInt(Wkwid + 5)
        Button17.Left = CInt(Wkwid + 5)
        Button18.Left = CInt(Wkwid + 5)
        Button19.Left = CInt(Wkwid + 5)
        Button20.Left = CInt(Wkwid + 5)

        Button26.Left = CInt(Wkwid + 5)
        Button27.Left = CInt(Wkwid + 5)
        Button28.Left = CInt(Wkwid + 5)
        Button29.Left = CInt(Wkwid + 5)
        Button30.Left = CInt(Wkwid + 5)

        Button1.Width = CInt(Wkwid)
        Button2.Width = CInt(Wkwid)
        Button3.Width = CInt(Wkwid)
        Button4.Width = CInt(Wkwid)
        Button5.Width = CInt(Wkwid)
        Button6.Width = CInt(Wkwid)
        Button7.Width = CInt(Wkwid)
        Button8.Width = CInt(Wkwid)
        Button9.Width = CInt(Wkwid)
        Button10.Width = CInt(Wkwid)
        Button11.Width = CInt(Wkwid)
        Button12.Width = CInt(Wkwid)
        Button13.Width = CInt(Wkwid)
        Button14.Width = CInt(Wkwid)
        Button15.Width = CInt(Wkwid)
        Button16.Width = CInt(Wkwid)
        Button17.Width = CInt(Wkwid)
        Button18.Width = CInt(Wkwid)
        Button19.Width = CInt(Wkwid)
        Button20.Width = CInt(Wkwid)
        Button21.Width = CInt(Wkwid)
        Button22.Width = CInt(Wkwid)
        Button23.Width = CInt(Wkwid)
        Button24.Width = CInt(Wkwid)
        Button25.Width = CInt(Wkwid)
        Button26.Width = CInt(Wkwid)
        Button27.Width = CInt(Wkwid)
        Button28.Width = CInt(Wkwid)
        Button29.Width = CInt(Wkwid)
        Button30.Width = CInt(Wkwid)


        '選択関連ボタンの幅
        Wkwid = (Int(((Panel1.Width - 10) * 10) / 6)) / 10
        ' Wkwid is reused as a sixth of Panel1.Width - 10 for six buttons in a row starting at 5,
        ' the same for the plain, B and C sets. With a 210 panel, 200 × 10 / 6 = 333.3 gives Int
        ' 333 and so 33.3, making each button 33 wide with lefts of 5, 38, 72, 105, 138 and about
        ' 172.
        Button辞書編集.Left = 5
        Button辞書編集2.Left = CInt(Wkwid + 5)
        Button辞書編集3.Left = CInt(Wkwid * 2 + 5)
        Button選択.Left = CInt(Wkwid * 3 + 5)
        Button選択2.Left = CInt(Wkwid * 4 + 5)
        Button選択3.Left = CInt(Wkwid * 5 + 5)

        Button辞書編集.Width = CInt(Wkwid)
        Button辞書編集2.Width = CInt(Wkwid)
        Button辞書編集3.Width = CInt(Wkwid)
        Button選択.Width = CInt(Wkwid)
        Button選択2.Width = CInt(Wkwid)
        Button選択3.Width = CInt(Wkwid)

        Button辞書編集B.Left = 5
        Button辞書編集2B.Left = CInt(Wkwid + 5)
        Button辞書編集3B.Left = CInt(Wkwid * 2 + 5)
        Button選択B.Left = CInt(Wkwid * 3 + 5)
        Button選択2B.Left = CInt(Wkwid * 4 + 5)
        Button選択3B.Left = CInt(Wkwid * 5 + 5)

        Button辞書編集B.Width = CInt(Wkwid)
        Button辞書編集2B.Width = CInt(Wkwid)
        Button辞書編集3B.Width = CInt(Wkwid)
        Button選択B.Width = CInt(Wkwid)
        Button選択2B.Width = CInt(Wkwid)
        Button選択3B.Width = CInt(Wkwid)

        Button辞書編集C.Left = 5
        Button辞書編集2C.Left = CInt(Wkwid + 5)
        Button辞書編集3C.Left = CInt(Wkwid * 2 + 5)
        Button選択C.Left = CInt(Wkwid * 3 + 5)
        Button選択2C.Left = CInt(Wkwid * 4 + 5)
        Button選択3C.Left = CInt(Wkwid * 5 + 5)

        Button辞書編集C.Width = CInt(Wkwid)
        Button辞書編集2C.Width = CInt(Wkwid)
        Button辞書編集3C.Width = CInt(Wkwid)
        Button選択C.Width = CInt(Wkwid)
        Button選択2C.Width = CInt(Wkwid)
        Button選択3C.Width = CInt(Wkwid)
#End Region

        ' The minimum height is 310. Panel1 then gets Height - 67, and Panel2 and Panel3 copy it.
        If Me.Height < 310 Then
            Me.Height = 310
        End If

        Panel1.Height = Me.Height - 67
        'パネル２，３
        If JisyoDan = 1 Then Wkhit = Panel1.Height - 126
        ' Each list gets (Panel1.Height - 126) divided by JisyoDan, cut to one decimal. At Height
        ' 310, Panel1 is 243 and 117 remains: one row gives 117, two give 58.5, which CInt rounds
        ' to 58, and three give 39.
        If JisyoDan = 2 Then Wkhit = ((Int(((Panel1.Height - 126) * 10) / 2)) / 10)
        If JisyoDan = 3 Then Wkhit = ((Int(((Panel1.Height - 126) * 10) / 3)) / 10)

        Panel2.Height = Panel1.Height
        Panel3.Height = Panel1.Height

        'リスト１，２，３
        List複選択１.Height = CInt(Wkhit)
        List複選択２.Height = CInt(Wkhit)
        List複選択３.Height = CInt(Wkhit)

        List複選択１B.Height = List複選択１.Height
        List複選択１C.Height = List複選択１.Height
        List複選択２B.Height = List複選択２.Height
        List複選択２C.Height = List複選択２.Height
        List複選択３B.Height = List複選択３.Height
        List複選択３C.Height = List複選択３.Height

        ' Lists 2 and 3 are stacked directly under list 1 by adding top and height, and their B
        ' and C copies take the same tops, while list 1 and its copies keep their existing top.
        List複選択２.Top = List複選択１.Top + List複選択１.Height
        List複選択３.Top = List複選択２.Top + List複選択２.Height

        List複選択２B.Top = List複選択２.Top
        List複選択２C.Top = List複選択２.Top
        List複選択３B.Top = List複選択３.Top
        List複選択３C.Top = List複選択３.Top

    End Sub
#End Region

#Region " Activate "
    '最小化からの復帰をキャッチ
    Private Sub tangoetcForm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' JoutaiFormChk is cleared first, so the switch runs once per raising of the flag and not
        ' on every activation. When DfSeenNo differs from SeenNo, シーン保持 is called before SeenNo
        ' changes and シーン復元 after it, followed by 辞書読込, LIST書込 and ボタン選択 in that order.
        If JoutaiFormChk Then
            JoutaiFormChk = False
            If SeenNo = DfSeenNo Then
                Exit Sub
            End If
            シーン保持()
            SeenNo = DfSeenNo

            シーン復元()

            辞書読込()
            LIST書込()
            ボタン選択()
        End If
    End Sub
#End Region

#Region " キーが押されたときの動作 "
    Private Sub tangoetcForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Up

            Case Keys.Left

            Case Keys.Right

            Case Keys.PageDown

            Case Keys.PageUp

            Case Keys.Home

            Case Keys.Return

            Case Keys.Escape

            Case Keys.Space

            Case Keys.ShiftKey
                ' Only the Shift key has an action in this handler: it sets HyojiChk to True, and
                ' this handler never sets it back to False.
                HyojiChk = True

        End Select
    End Sub

#End Region


End Class
