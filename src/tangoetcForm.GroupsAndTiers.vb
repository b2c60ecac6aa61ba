' Keeps the form's layout in step with two fields: ABCNo picks which of Panel1, Panel2 and Panel3
' are shown and the matching group menu item, and JisyoDan picks how many list and button tiers
' are shown or enabled. Each of the two subs first clears its menu check marks, then sets the
' checked item and control states in a Select Case, then calls ボタン選択 and changes the form size.
' フォーム変更 reads HyojiChk to choose between fixed sizes and a one-pixel change, and clears HyojiChk
' at the end, so a fixed size is applied once each time the flag is set.
Partial Public Class tangoetcForm

    Private Sub フォーム変更()

        グループＡMenuItem.Checked = False
        グループＢMenuItem.Checked = False
        グループＣMenuItem.Checked = False
        グループＡＢMenuItem.Checked = False
        グループＡＣMenuItem.Checked = False
        グループＢＣMenuItem.Checked = False
        グループＡＢＣMenuItem.Checked = False

        ' Adding one turns ABCNo 0–6 into cases 1–7: three single panels, three pairs, then all
        ' three. For example, ABCNo 4 gives case 5, which shows Panel1 and Panel3. A value outside
        ' 0–6 matches no case, so every group menu item stays unchecked, the panels and size are
        ' unchanged, and HyojiChk is still cleared below.
        Select Case ABCNo + 1
            Case 1
                グループＡMenuItem.Checked = True
                Panel1.Visible = True
                Panel2.Visible = False
                Panel3.Visible = False
                ' With only one panel shown, Panel2 and Panel3 are moved to x = 0 so the visible
                ' one sits at the left edge. The pair and triple cases leave Left as it is.
                Panel2.Left = 0   '最初のパネルの位置
                Panel3.Left = 0
                If HyojiChk = True Then
                    ' The fixed sizes grow by 210 pixels per visible panel: 227 for one, 437 for
                    ' two and 647 for three, all with a height of 437.
                    Me.Width = 227
                    Me.Height = 437
                Else
                    ' In case 1 ABCNo is 0, so this branch runs. A width of exactly 227 becomes
                    ' 228, and any other width drops by one, for example 437 to 436. The width
                    ' therefore changes on every call, which raises the form's Resize event.
                    If ABCNo = 0 Or ABCNo = 1 Or ABCNo = 2 Then
                        If Width = 227 Then
                            Width = Width + 1
                        Else
                            Width = Width - 1
                        End If
                    ElseIf ABCNo = 3 Or ABCNo = 4 Or ABCNo = 5 Or ABCNo = 6 Then
                        Width = Width - 1
                    End If
                End If
            Case 2
                グループＢMenuItem.Checked = True
                Panel1.Visible = False
                Panel2.Visible = True
                Panel3.Visible = False
                Panel2.Left = 0   '最初のパネルの位置
                Panel3.Left = 0
                If HyojiChk = True Then
                    Me.Width = 227
                    Me.Height = 437
                Else
                    If ABCNo = 0 Or ABCNo = 1 Or ABCNo = 2 Then
                        If Width = 227 Then
                            Width = Width + 1
                        Else
                            Width = Width - 1
                        End If
                    ElseIf ABCNo = 3 Or ABCNo = 4 Or ABCNo = 5 Or ABCNo = 6 Then
                        Width = Width - 1
                    End If
                End If
            Case 3
                グループＣMenuItem.Checked = True
                Panel1.Visible = False
                Panel2.Visible = False
                Panel3.Visible = True
                Panel2.Left = 0   '最初のパネルの位置
                Panel3.Left = 0
                If HyojiChk = True Then
                    Me.Width = 227
                    Me.Height = 437
                Else
                    If ABCNo = 0 Or ABCNo = 1 Or ABCNo = 2 Then
                        If Width = 227 Then
                            Width = Width + 1
                        Else
                            Width = Width - 1
                        End If
                    ElseIf ABCNo = 3 Or ABCNo = 4 Or ABCNo = 5 Or ABCNo = 6 Then
                        Width = Width - 1
                    End If
                End If
            Case 4
                グループＡＢMenuItem.Checked = True
                Panel1.Visible = True
                Panel2.Visible = True
                Panel3.Visible = False
                If HyojiChk = True Then
                    Me.Width = 437
                    Me.Height = 437
                Else
                    ' A form narrower than two panels is widened to 437. Otherwise one pixel is
                    ' added, so the width changes even when the form is already wide enough. For
                    ' example, 500 becomes 501.
                    If Me.Width < 437 Then
                        Me.Width = 437
                    Else
                        Me.Width = Me.Width + 1
                    End If
                End If
            Case 5
                グループＡＣMenuItem.Checked = True
                Panel1.Visible = True
                Panel2.Visible = False
                Panel3.Visible = True
                If HyojiChk = True Then
                    Me.Width = 437
                    Me.Height = 437
                Else
                    If Me.Width < 437 Then
                        Me.Width = 437
                    Else
                        Me.Width = Me.Width + 1
                    End If
                End If
            Case 6
                グループＢＣMenuItem.Checked = True
                Panel1.Visible = False
                Panel2.Visible = True
                Panel3.Visible = True
                If HyojiChk = True Then
                    Me.Width = 437
                    Me.Height = 437
                Else
                    If Me.Width < 437 Then
                        Me.Width = 437
                    Else
                        Me.Width = Me.Width + 1
                    End If
                End If
            Case 7
                グループＡＢＣMenuItem.Checked = True
                Panel1.Visible = True
                Panel2.Visible = True
                Panel3.Visible = True
                If HyojiChk = True Then
                    Me.Width = 647
                    Me.Height = 437
                Else
                    ' This uses the same rule with the three-panel width. For example, 437 becomes
                    ' 647, while 700 becomes 701.
                    If Me.Width < 647 Then
                        Me.Width = 647
                    Else
                        Me.Width = Me.Width + 1
                    End If
                End If

        End Select
        ボタン選択()
        ' The flag is cleared only after sizing. A later call made without setting it again keeps
        ' the user's current size and changes it by only one pixel.
        HyojiChk = False
    End Sub
    Private Sub 辞書段数変更()
        辞書１段MenuItem.Checked = False
        辞書２段MenuItem.Checked = False
        辞書３段MenuItem.Checked = False
        ' JisyoDan 1 hides tiers 2 and 3, 2 shows only tier 2, and 3 shows both. In each of the
        ' three control sets (no suffix, B, C), the edit and select buttons are enabled exactly
        ' when their list is visible. Any other value leaves every tier menu item unchecked and
        ' these controls unchanged.
        Select Case JisyoDan
            Case 1
                辞書１段MenuItem.Checked = True
                ' No tier-1 list or button is set here, so those controls keep whatever state they
                ' already have.
                List複選択２.Visible = False
                List複選択２B.Visible = False
                List複選択２C.Visible = False
                List複選択３.Visible = False
                List複選択３B.Visible = False
                List複選択３C.Visible = False
                Button辞書編集2.Enabled = False
                Button辞書編集3.Enabled = False
                Button選択2.Enabled = False
                Button選択3.Enabled = False
                Button辞書編集2B.Enabled = False
                Button辞書編集3B.Enabled = False
                Button選択2B.Enabled = False
                Button選択3B.Enabled = False
                Button辞書編集2C.Enabled = False
                Button辞書編集3C.Enabled = False
                Button選択2C.Enabled = False
                Button選択3C.Enabled = False
            Case 2
                辞書２段MenuItem.Checked = True
                List複選択２.Visible = True
                List複選択２B.Visible = True
                List複選択２C.Visible = True
                List複選択３.Visible = False
                List複選択３B.Visible = False
                List複選択３C.Visible = False
                Button辞書編集2.Enabled = True
                Button辞書編集3.Enabled = False
                Button選択2.Enabled = True
                Button選択3.Enabled = False
                Button辞書編集2B.Enabled = True
                Button辞書編集3B.Enabled = False
                Button選択2B.Enabled = True
                Button選択3B.Enabled = False
                Button辞書編集2C.Enabled = True
                Button辞書編集3C.Enabled = False
                Button選択2C.Enabled = True
                Button選択3C.Enabled = False
            Case 3
                辞書３段MenuItem.Checked = True
                List複選択２.Visible = True
                List複選択２B.Visible = True
                List複選択２C.Visible = True
                List複選択３.Visible = True
                List複選択３B.Visible = True
                List複選択３C.Visible = True
                Button辞書編集2.Enabled = True
                Button辞書編集3.Enabled = True
                Button選択2.Enabled = True
                Button選択3.Enabled = True
                Button辞書編集2B.Enabled = True
                Button辞書編集3B.Enabled = True
                Button選択2B.Enabled = True
                Button選択3B.Enabled = True
                Button辞書編集2C.Enabled = True
                Button辞書編集3C.Enabled = True
                Button選択2C.Enabled = True
                Button選択3C.Enabled = True
        End Select
        ボタン選択()
        ' The height grows by one pixel on each call, so the size always changes. Repeated calls
        ' keep adding to the height and never restore it.
        Me.Height = Me.Height + 1
    End Sub
End Class
