' Handlers for the main form's slot buttons and its option menus. The centre of the file is a
' two-step move or copy of a dictionary slot between buttons. JisyoIdo and CopyIdoChk carry the
' pending operation from one right-click to the next, and most of the form's other inputs are
' disabled until it ends. The other handlers each flip one flag or setting, and some also change a
' menu item's look. Several of them keep their on/off state in the menu item's own Text glyph and
' compare it on each click. The scene handler also reloads the dictionaries, the lists and the
' button selection for the chosen scene.
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports VB = Microsoft.VisualBasic
Imports System

Partial Public Class tangoetcForm

    '移動または複写操作
    Dim JisyoIdo(2) As Integer
    ''' <summary>
    ''' CopyIdoChk is True when the user answered Yes (move) and False for No (copy). It is read
    ''' only while JisyoIdo(1) is non-zero. JisyoIdo uses only indexes 1 and 2; index 0 is never
    ''' touched.
    ''' </summary>
    Dim CopyIdoChk As Boolean

#Region "　辞書位置移動"

    ''' <summary>
    ''' Runs one step of the move/copy exchange for each mouse release on the 30 slot buttons. In
    ''' the idle state (both JisyoIdo entries 0), a right-click chooses the source. With a source
    ''' chosen, a right-click on another button chooses the destination and carries out the change.
    ''' A left-click at any time drops the pending operation. Each button's Tag is used as a 1-based
    ''' slot number, so Tag n addresses row n-1 of TangMemo.
    ''' </summary>
    Private Sub 辞書移動_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
            Button1.MouseUp, Button2.MouseUp, Button3.MouseUp, Button4.MouseUp, Button5.MouseUp, Button6.MouseUp, Button7.MouseUp, _
            Button8.MouseUp, Button9.MouseUp, Button10.MouseUp, Button11.MouseUp, Button12.MouseUp, Button13.MouseUp, _
            Button14.MouseUp, Button15.MouseUp, Button16.MouseUp, Button17.MouseUp, Button18.MouseUp, Button19.MouseUp, _
            Button20.MouseUp, Button21.MouseUp, Button22.MouseUp, Button23.MouseUp, Button24.MouseUp, _
            Button25.MouseUp, Button26.MouseUp, Button27.MouseUp, Button28.MouseUp, Button29.MouseUp, _
            Button30.MouseUp

        ' Scratch buffer that mirrors one TangMemo row. Index 0 holds the destination's old column
        ' 0 and indexes 1 to 200 hold the swap temporaries.
        Dim TangMemo1(200) As String
        Dim i As Integer

        Select Case e.Button
            Case Windows.Forms.MouseButtons.Left
                ' JisyoIdo(1) is the source Tag and JisyoIdo(2) the destination Tag, with 0
                ' meaning not chosen. A left-click while a source is chosen cancels the operation,
                ' re-enables the controls disabled on the first right-click and sets JisyoHenChk
                ' back to True.
                If JisyoIdo(1) > 0 Then
                    MessageBox.Show("辞書の移動または複写操作が、回避されました。", "情報", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Information)

                    Button選択.Enabled = True
                    Button選択B.Enabled = True
                    Button選択C.Enabled = True
                    Button辞書編集.Enabled = True
                    Button辞書編集B.Enabled = True
                    Button辞書編集C.Enabled = True
                    List複選択１.Enabled = True
                    List複選択１B.Enabled = True
                    List複選択１C.Enabled = True
                    設定MenuItem.Enabled = True
                    画面MenuItem.Enabled = True
                    最前面MenuItem.Enabled = True
                    その他MenuItem.Enabled = True
                    JisyoHenChk = True

                End If


                ' Both markers are zeroed on every left-click, even when nothing was pending, so a
                ' left-click always returns the handler to the idle state.
                JisyoIdo(1) = 0
                JisyoIdo(2) = 0

            Case Windows.Forms.MouseButtons.Right
                ' First right-click of an operation. It asks whether to move (Yes), copy (No) or
                ' do nothing (Cancel), showing the clicked slot's column 0 text at the top of the
                ' prompt.
                If JisyoIdo(1) = 0 And JisyoIdo(2) = 0 Then
                    Select Case MessageBox.Show(TangMemo(CInt(sender.tag - 1), 0) & vbCr & _
                                    "辞書の表示位置を移動または複写します。" & vbCr & vbCr & _
                                    "移動　　　：はい" & vbCr & _
                                    "複写　　　：いいえ" & vbCr & _
                                    "何もしない：キャンセル", _
                                    "確認", MessageBoxButtons.YesNoCancel, _
                                    MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

                        Case Windows.Forms.DialogResult.Yes
                            CopyIdoChk = True
                            JisyoIdo(1) = sender.tag

                            MessageBox.Show("移動する先のボタンを、右クリックします。" & vbCr & vbCr & _
                                 "その場所に、辞書が登録されている場合は、" & vbCr & _
                                 "入替わります。" & vbCr & vbCr & "移動を止める場合は、別のボタンを左クリックします。", "情報", _
                                 MessageBoxButtons.OK, MessageBoxIcon.Information)

                        Case Windows.Forms.DialogResult.No
                            CopyIdoChk = False
                            JisyoIdo(1) = sender.tag

                            MessageBox.Show("複写する先のボタンを、右クリックします。" & vbCr & vbCr & _
                                 "その場所に、辞書が登録されている場合は、" & vbCr & _
                                 "上書きされ、今までの内容は無くなります。" & vbCr & vbCr & "複写を止める場合は、別のボタンを左クリックします。", "情報", _
                                 MessageBoxButtons.OK, MessageBoxIcon.Information)


                        Case Else

                            ' Cancel leaves before anything is disabled or recorded, so no
                            ' operation is pending afterwards.
                            Exit Sub

                    End Select

                    ' The selection, edit and list controls and four menus are disabled while an
                    ' operation is pending. The slot buttons stay enabled because the next
                    ' right-click or cancelling left-click must reach them.
                    Button選択.Enabled = False
                    Button選択B.Enabled = False
                    Button選択C.Enabled = False
                    Button辞書編集.Enabled = False
                    Button辞書編集B.Enabled = False
                    Button辞書編集C.Enabled = False
                    List複選択１.Enabled = False
                    List複選択１B.Enabled = False
                    List複選択１C.Enabled = False
                    設定MenuItem.Enabled = False
                    画面MenuItem.Enabled = False
                    最前面MenuItem.Enabled = False
                    その他MenuItem.Enabled = False
                    ' Cleared while an operation is pending. Every end of the operation, the
                    ' left-click cancel included, sets it back to True.
                    JisyoHenChk = False

                ElseIf JisyoIdo(1) > 0 And JisyoIdo(2) = 0 Then

                    ' Picking the source again as the destination is refused. The source stays
                    ' chosen, so the user can still right-click a different button.
                    If JisyoIdo(1) = sender.tag Then

                        MessageBox.Show("同じ場所は選択できません。" & vbCr, "情報", _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)

                        Exit Sub

                    End If

                    If CopyIdoChk = True Then

                        ' Confirmation before a move. The default button is No, so pressing Enter
                        ' takes no action and keeps the source chosen.
                        Select Case MessageBox.Show(TangMemo(CInt(sender.tag - 1), 0) & vbCr & _
                                       "この場所に移動します。" & vbCr & vbCr & _
                                       "よろしいですか？" & vbCr & vbCr & _
                                       "それとも、この操作をキャンセルしますか？" & vbCr, _
                                       "確認", MessageBoxButtons.YesNoCancel, _
                                       MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

                            Case Windows.Forms.DialogResult.Yes
                                JisyoIdo(2) = sender.tag

                            Case Windows.Forms.DialogResult.No

                                ' No keeps JisyoIdo(1) and the disabled controls as they are, so
                                ' another destination can be right-clicked.
                                Exit Sub

                            Case Else

                                ' Cancel abandons the whole operation and restores the same
                                ' controls and JisyoHenChk as a left-click cancel does.
                                JisyoIdo(1) = 0
                                JisyoIdo(2) = 0


                                Button選択.Enabled = True
                                Button選択B.Enabled = True
                                Button選択C.Enabled = True
                                Button辞書編集.Enabled = True
                                Button辞書編集B.Enabled = True
                                Button辞書編集C.Enabled = True
                                List複選択１.Enabled = True
                                List複選択１B.Enabled = True
                                List複選択１C.Enabled = True
                                設定MenuItem.Enabled = True
                                画面MenuItem.Enabled = True
                                最前面MenuItem.Enabled = True
                                その他MenuItem.Enabled = True
                                JisyoHenChk = True

                                Exit Sub

                        End Select

                        ' The destination's old column 0 is saved before it is overwritten because
                        ' the source needs it a few lines later. Example: source "11111111Verbs"
                        ' and destination "22222222Nouns" end as "11111111Nouns" and
                        ' "22222222Verbs".
                        TangMemo1(0) = TangMemo(JisyoIdo(2) - 1, 0)

                        ' Only the text from the 9th character on moves between slots; each slot
                        ' keeps its own first 8 characters. When the source has exactly 8
                        ' characters, the destination is cut back to its own 8-character prefix.
                        If VB.Len(TangMemo(JisyoIdo(1) - 1, 0)) = 8 Then

                            ' Left$ is qualified with the VB alias because, inside a Form, a bare
                            ' Left would resolve to the form's Left position property.
                            TangMemo(JisyoIdo(2) - 1, 0) = VB.Left$(TangMemo(JisyoIdo(2) - 1, 0), 8)

                        Else

                            TangMemo(JisyoIdo(2) - 1, 0) = VB.Left$(TangMemo(JisyoIdo(2) - 1, 0), 8) & _
                                                      Mid$(TangMemo(JisyoIdo(1) - 1, 0), 9)

                        End If


                        ' The source receives the text that the destination held before the swap,
                        ' taken from the saved copy, after its own 8-character prefix.
                        If VB.Len(TangMemo1(0)) = 8 Then

                            TangMemo(JisyoIdo(1) - 1, 0) = VB.Left$(TangMemo(JisyoIdo(1) - 1, 0), 8)

                        Else

                            TangMemo(JisyoIdo(1) - 1, 0) = VB.Left$(TangMemo(JisyoIdo(1) - 1, 0), 8) & _
                                                      Mid$(TangMemo1(0), 9)

                        End If

                        ' Columns 1 to 200 are exchanged whole, with no prefix rule, using
                        ' TangMemo1 as the temporary for each cell.
                        For i = 1 To 200
                            TangMemo1(i) = TangMemo(JisyoIdo(2) - 1, i)

                            TangMemo(JisyoIdo(2) - 1, i) = TangMemo(JisyoIdo(1) - 1, i)
                            TangMemo(JisyoIdo(1) - 1, i) = TangMemo1(i)
                        Next i

                    ElseIf CopyIdoChk = False Then

                        ' Confirmation before a copy, with the overwrite warning. Unlike the move
                        ' prompt, the default button is Yes.
                        Select Case MessageBox.Show(TangMemo(CInt(sender.tag - 1), 0) & vbCr & _
                       "この場所に複写します。" & vbCr & vbCr & _
                       "ここに、辞書が登録されている場合は、" & vbCr & _
                       "上書きされ、今までの内容は無くなります。" & vbCr & vbCr & _
                       "よろしいですか？" & vbCr & _
                       "それとも、この操作をキャンセルしますか？" & vbCr, _
                       "確認", MessageBoxButtons.YesNoCancel, _
                       MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

                            Case Windows.Forms.DialogResult.Yes
                                JisyoIdo(2) = sender.tag

                            Case Windows.Forms.DialogResult.No

                                Exit Sub

                            Case Else

                                JisyoIdo(1) = 0
                                JisyoIdo(2) = 0


                                Button選択.Enabled = True
                                Button選択B.Enabled = True
                                Button選択C.Enabled = True
                                Button辞書編集.Enabled = True
                                Button辞書編集B.Enabled = True
                                Button辞書編集C.Enabled = True
                                List複選択１.Enabled = True
                                List複選択１B.Enabled = True
                                List複選択１C.Enabled = True
                                設定MenuItem.Enabled = True
                                画面MenuItem.Enabled = True
                                最前面MenuItem.Enabled = True
                                その他MenuItem.Enabled = True
                                JisyoHenChk = True

                                Exit Sub

                        End Select

                        ' Same 8-character prefix rule as the move, but one-way. The destination's
                        ' old text after character 8 is discarded and the source row is left
                        ' unchanged.
                        If VB.Len(TangMemo(JisyoIdo(1) - 1, 0)) = 8 Then

                            TangMemo(JisyoIdo(2) - 1, 0) = VB.Left$(TangMemo(JisyoIdo(2) - 1, 0), 8)

                        Else

                            TangMemo(JisyoIdo(2) - 1, 0) = VB.Left$(TangMemo(JisyoIdo(2) - 1, 0), 8) & _
                                                      Mid$(TangMemo(JisyoIdo(1) - 1, 0), 9)

                        End If

                        ' Overwrites all 200 destination columns with the source's values; nothing
                        ' from the destination is kept.
                        For i = 1 To 200

                            TangMemo(JisyoIdo(2) - 1, i) = TangMemo(JisyoIdo(1) - 1, i)

                        Next i

                    End If

                    辞書保存()
                    辞書読込()
                    ' These three routines run only after a move or copy has actually changed
                    ' TangMemo, and in this order: 辞書保存, then 辞書読込, then LIST書込.
                    LIST書込()


                    ' CopyIdoChk still holds the choice made on the first right-click, so it
                    ' selects the matching completion message.
                    If CopyIdoChk = True Then
                        MessageBox.Show("辞書の移動が、完了しました。", "情報", _
                             MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show("辞書の複写が、完了しました。", "情報", _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If


                    ' A completed operation ends like a cancel: markers back to 0, the controls
                    ' re-enabled and JisyoHenChk set to True.
                    JisyoIdo(1) = 0
                    JisyoIdo(2) = 0

                    Button選択.Enabled = True
                    Button選択B.Enabled = True
                    Button選択C.Enabled = True
                    Button辞書編集.Enabled = True
                    Button辞書編集B.Enabled = True
                    Button辞書編集C.Enabled = True
                    List複選択１.Enabled = True
                    List複選択１B.Enabled = True
                    List複選択１C.Enabled = True
                    設定MenuItem.Enabled = True
                    画面MenuItem.Enabled = True
                    最前面MenuItem.Enabled = True
                    その他MenuItem.Enabled = True
                    JisyoHenChk = True


                End If

        End Select

    End Sub
#End Region

#Region "　バージョン情報"

    ''' <summary>
    ''' The form is removed from the taskbar, disabled and taken out of TopMost before Version is
    ''' shown, so Version is not left behind this form.
    ''' </summary>
    Private Sub バージョン情報MenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles バージョン情報MenuItem.Click
        ShowInTaskbar = False 'タスクバーに表示しない
        Me.Enabled = False
        TopMost = False
        Version.Show()
    End Sub
#End Region

#Region "　免責条項"

    ''' <summary>
    ''' Only shows the fixed disclaimer text; it changes no state.
    ''' </summary>
    Private Sub 免責ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 免責ToolStripMenuItem.Click
        '免責
        MessageBox.Show("このプログラムを使って生じた金銭的なトラブルまでは" & vbCr & _
                        "関知しませんのでご了承下さい。" & vbCr & vbCr & _
                        "このプログラムをインストール等した際に、Ｗｉｎｄｏｗｓ" & vbCr & _
                        "自体が動かなくなったり、その他のプログラムが動かなく" & vbCr & _
                        "なっても、当方には責任はありませんので、" & vbCr & _
                        "各自で修復して下さい。" & vbCr & vbCr & _
                        "当方の責任は、プログラム上のバグの修正のみ" & vbCr & _
                        "とさせていただきます。", "プログラム使用上の免責", _
                        MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
#End Region

#Region "　グループ"

    Private Sub グループフォーム_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles グループＡMenuItem.Click, _
    グループＢMenuItem.Click, グループＣMenuItem.Click, グループＡＢMenuItem.Click, グループＡＣMenuItem.Click, グループＢＣMenuItem.Click, _
    グループＡＢＣMenuItem.Click

        ' All seven group items share this handler, and each item's Tag, minus 1, becomes ABCNo
        ' before フォーム変更 runs.
        ABCNo = sender.tag - 1
        フォーム変更()
    End Sub
#End Region

#Region "　管理権"
    Private Sub 管理権MenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 管理権MenuItem.Click
        ' HAYAIMONOGATI selects the message. When set, this PC (Hostname) is reported as holding
        ' the priority; otherwise KanriPCname is named as the holder.
        If HAYAIMONOGATI Then
            MessageBox.Show("PC Name :  " & Hostname & vbCr & vbCr & "★優先権有★", "情報", _
                       MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("PC Name :  " & Hostname & vbCr & vbCr & "☆優先権は" & _
                            "　" & KanriPCname & "　が保有しています☆", "情報", _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
#End Region

#Region "　辞書段数"
    Private Sub 辞書段数MenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 辞書１段MenuItem.Click,
                                                                                                        辞書２段MenuItem.Click,
                                                                                                        辞書３段MenuItem.Click

        ' The clicked item's Tag is stored directly as JisyoDan for 辞書段数変更 to apply; one, two and
        ' three rows share this handler.
        JisyoDan = sender.tag
        辞書段数変更()

    End Sub
#End Region


#Region "　貼付方法"
    Private Sub 貼付方法MenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 貼付方法MenuItem.Click
        ' The menu item's Text is itself the toggle state: "□" switches to direct sending and "■"
        ' back to the clipboard. Changing the Text elsewhere would invert the toggle.
        If 貼付方法MenuItem.Text = "□" Then
            MessageBox.Show("直接文字をアプリに送る" & vbCr & "貼付方法に変更します。", "情報", _
                        MessageBoxButtons.OK, MessageBoxIcon.Information)

            貼付方法MenuItem.Text = "■"
            貼付方法MenuItem.ForeColor = Drawing.Color.Red
            貼付方法MenuItem.BackColor = Drawing.Color.White
            貼付方法MenuItem.ToolTipText = "直接文字をアプリに送る貼付"
            ' True means text is sent straight to the target application; the Else branch sets
            ' False for clipboard pasting.
            MojiHaritukeChk = True
        Else
            MessageBox.Show("クリップボードを使用する" & vbCr & "貼付方法に変更します。", "情報", _
                       MessageBoxButtons.OK, MessageBoxIcon.Information)

            貼付方法MenuItem.Text = "□"
            貼付方法MenuItem.ForeColor = Drawing.Color.FromKnownColor(System.Drawing.KnownColor.ControlText)
            貼付方法MenuItem.BackColor = Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
            貼付方法MenuItem.ToolTipText = "クリップボードを使用する貼付"
            MojiHaritukeChk = False
        End If

    End Sub
#End Region

#Region "　選択方法"
    Private Sub 選択方法MenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 選択方法MenuItem.Click
        ' Selections in all nine lists are cleared first, so no selection made under the old mode
        ' carries over into the new one.
        List複選択１.SelectedItems.Clear()
        List複選択１B.SelectedItems.Clear()
        List複選択１C.SelectedItems.Clear()
        List複選択２.SelectedItems.Clear()
        List複選択２B.SelectedItems.Clear()
        List複選択２C.SelectedItems.Clear()
        List複選択３.SelectedItems.Clear()
        List複選択３B.SelectedItems.Clear()
        List複選択３C.SelectedItems.Clear()

        If 選択方法MenuItem.Text = "○" Then
            MessageBox.Show("辞書選択をシフトキーを押さえて" & vbCr & _
                            "複数選択に変更します。", "情報", _
                       MessageBoxButtons.OK, MessageBoxIcon.Information)

            選択方法MenuItem.Text = "●"
            選択方法MenuItem.BackColor = Drawing.Color.Aqua
            選択方法MenuItem.ToolTipText = "シフトキーを押さえて複数選択"
            ' "●" state: MultiExtended, so several items are chosen with Shift (or Ctrl) and
            ' click.
            List複選択１.SelectionMode = SelectionMode.MultiExtended
            List複選択１B.SelectionMode = SelectionMode.MultiExtended
            List複選択１C.SelectionMode = SelectionMode.MultiExtended
            List複選択２.SelectionMode = SelectionMode.MultiExtended
            List複選択２B.SelectionMode = SelectionMode.MultiExtended
            List複選択２C.SelectionMode = SelectionMode.MultiExtended
            List複選択３.SelectionMode = SelectionMode.MultiExtended
            List複選択３B.SelectionMode = SelectionMode.MultiExtended
            List複選択３C.SelectionMode = SelectionMode.MultiExtended

        Else
            MessageBox.Show("辞書選択をクリックによる" & vbCr & _
                            "複数選択に変更します。", "情報", _
                       MessageBoxButtons.OK, MessageBoxIcon.Information)

            選択方法MenuItem.Text = "○"
            選択方法MenuItem.ForeColor = Drawing.Color.FromKnownColor(System.Drawing.KnownColor.ControlText)
            選択方法MenuItem.BackColor = Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
            選択方法MenuItem.ToolTipText = "クリックによる複数選択"
            ' "○" state: MultiSimple, so each click toggles one item without modifier keys.
            List複選択１.SelectionMode = SelectionMode.MultiSimple
            List複選択１B.SelectionMode = SelectionMode.MultiSimple
            List複選択１C.SelectionMode = SelectionMode.MultiSimple
            List複選択２.SelectionMode = SelectionMode.MultiSimple
            List複選択２B.SelectionMode = SelectionMode.MultiSimple
            List複選択２C.SelectionMode = SelectionMode.MultiSimple
            List複選択３.SelectionMode = SelectionMode.MultiSimple
            List複選択３B.SelectionMode = SelectionMode.MultiSimple
            List複選択３C.SelectionMode = SelectionMode.MultiSimple

        End If

    End Sub

#End Region

#Region "　最前面"
    Private Sub 最前面MenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 最前面MenuItem.Click
        ' Toggles TopMost based on whether the item shows "☆" or "★". This item is disabled while
        ' a slot move or copy is pending.
        If 最前面MenuItem.Text = "☆" Then
            MessageBox.Show("フォームを常に最前面表示に変更します。", "情報", _
                        MessageBoxButtons.OK, MessageBoxIcon.Information)

            最前面MenuItem.Text = "★"
            最前面MenuItem.ForeColor = Drawing.Color.Red
            最前面MenuItem.BackColor = Drawing.Color.White
            最前面MenuItem.ToolTipText = "フォームを常に最前面表示"

            TopMost = True
        Else
            MessageBox.Show("フォームを通常表示に変更します。", "情報", _
                       MessageBoxButtons.OK, MessageBoxIcon.Information)

            最前面MenuItem.Text = "☆"
            最前面MenuItem.ForeColor = Drawing.Color.FromKnownColor(System.Drawing.KnownColor.ControlText)
            最前面MenuItem.BackColor = Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
            最前面MenuItem.ToolTipText = "フォームを通常表示"

            TopMost = False
        End If
    End Sub
#End Region

#Region "　対象アプリ"
    Private Sub アプリMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles アプリMenuItem.Click
        ' HaritukeUMUChk changes only the wording of the message and tooltip. Both branches flip
        ' AppHenChk and the item's glyph the same way: True ("◆") matches by application name, and
        ' False ("◇") uses the application after this one.
        If HaritukeUMUChk = True Then
            If AppHenChk = False Then
                MessageBox.Show("対象アプリをアクティブにする方法を、" & vbCr & _
                                "アプリ名を照合する方法に変更します。", "情報", _
                           MessageBoxButtons.OK, MessageBoxIcon.Information)

                アプリMenuItem.Text = "◆"
                アプリMenuItem.BackColor = Drawing.Color.Aqua
                アプリMenuItem.ToolTipText = "検索方法はアプリ名を照合"
                AppHenChk = True
            Else
                MessageBox.Show("対象アプリをアクティブにする方法を、" & vbCr & _
                                "単語etcの次のアプリに変更します。", "情報", _
                           MessageBoxButtons.OK, MessageBoxIcon.Information)

                アプリMenuItem.Text = "◇"
                アプリMenuItem.BackColor = Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
                アプリMenuItem.ToolTipText = "単語etcの次のアプリを検索"
                AppHenChk = False
            End If
        Else
            If AppHenChk = False Then
                MessageBox.Show("文字を貼り付ける方法を、" & vbCr & _
                                "アプリ名を照合する方法に変更します。", "情報", _
                           MessageBoxButtons.OK, MessageBoxIcon.Information)

                アプリMenuItem.Text = "◆"
                アプリMenuItem.BackColor = Drawing.Color.Aqua
                アプリMenuItem.ToolTipText = "貼付方法はアプリ名を照合"
                AppHenChk = True
            Else
                MessageBox.Show("文字を貼り付ける方法を、" & vbCr & _
                                "単語etcの次のアプリに変更します。", "情報", _
                           MessageBoxButtons.OK, MessageBoxIcon.Information)

                アプリMenuItem.Text = "◇"
                アプリMenuItem.BackColor = Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
                アプリMenuItem.ToolTipText = "単語etcの次のアプリに貼付"
                AppHenChk = False
            End If
        End If
    End Sub
#End Region

#Region "　フォーム位置"
    Private Sub シーン毎位置MenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles シーン毎１MenuItem.Click,
                                                                                                                シーン毎２MenuItem.Click
        ' Exactly one of the two items ends up checked. A Tag other than 1 or 2 changes nothing.
        If sender.tag = 1 Then

            シーン毎１MenuItem.Checked = True
            シーン毎２MenuItem.Checked = False

            ' The choice is stored as the text "1" or "2" in KankyoSettei(5), not as a number.
            KankyoSettei(5) = "1"

        ElseIf sender.tag = 2 Then

            シーン毎１MenuItem.Checked = False
            シーン毎２MenuItem.Checked = True

            KankyoSettei(5) = "2"

        End If

    End Sub
#End Region

#Region "　シーン位置"
    Private Sub シーンMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles シーン１MenuItem.Click,
                                                                                                      シーン２MenuItem.Click,
                                                                                                      シーン３MenuItem.Click,
                                                                                                      シーン４MenuItem.Click,
                                                                                                      シーン５MenuItem.Click

        ' When PassWord differs from PassS, PassY and PassM joined in that order, the scene change
        ' is refused, and SeenNo and the displayed dictionaries stay as they were.
        If PassWord <> PassS & PassY & PassM Then

            MessageBox.Show("体験版なので制限しています。" & vbCr, "情報", _
                 MessageBoxButtons.OK, MessageBoxIcon.Information)

            Exit Sub

        End If

        シーン保持()
        ' シーン保持 runs while SeenNo still holds the old scene and シーン復元 runs with the new one, so
        ' the two calls must stay on either side of this assignment.
        SeenNo = sender.tag
        シーン復元()
        辞書段数変更()

        辞書読込()
        ' After the scene is restored, the rows are reapplied, then the dictionaries are read and
        ' the lists written, and finally the button selection is redone for the new SeenNo.
        LIST書込()
        ボタン選択()

        ' The window title becomes the fixed prefix followed by the chosen scene item's Text in
        ' brackets.
        If SeenNo = 1 Then Me.Text = "単語etcNet（" & シーン１MenuItem.Text & "）"
        If SeenNo = 2 Then Me.Text = "単語etcNet（" & シーン２MenuItem.Text & "）"
        If SeenNo = 3 Then Me.Text = "単語etcNet（" & シーン３MenuItem.Text & "）"
        If SeenNo = 4 Then Me.Text = "単語etcNet（" & シーン４MenuItem.Text & "）"
        If SeenNo = 5 Then Me.Text = "単語etcNet（" & シーン５MenuItem.Text & "）"

        シーン１複写MenuItem.Enabled = True
        シーン２複写MenuItem.Enabled = True
        シーン３複写MenuItem.Enabled = True
        シーン４複写MenuItem.Enabled = True
        シーン５複写MenuItem.Enabled = True

        ' Every scene-copy item is enabled first, and then only the current scene's item is
        ' disabled. A SeenNo outside 1 to 5 leaves all five enabled.
        If SeenNo = 1 Then シーン１複写MenuItem.Enabled = False
        If SeenNo = 2 Then シーン２複写MenuItem.Enabled = False
        If SeenNo = 3 Then シーン３複写MenuItem.Enabled = False
        If SeenNo = 4 Then シーン４複写MenuItem.Enabled = False
        If SeenNo = 5 Then シーン５複写MenuItem.Enabled = False

    End Sub
#End Region


End Class
