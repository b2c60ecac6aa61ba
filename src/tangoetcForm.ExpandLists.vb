' Lets one of thirty buttons stretch a single list box over the whole stack of lists in its
' column, and puts it back when the same list is chosen again. ボタンとリストの関係 reads ButtonNo, that
' button's BackColor and the SentakuNo fields, then jumps to one of nine labelled blocks. The
' colour picks the list to expand (１, ２ or ３), and the SentakuNo match picks the column
' (unsuffixed, B or C). Each block relies on JisyoDan, the number of lists stacked in the column
' (2 or 3). A column's saved geometry (FromT1/FromH1, FromT2/FromH2, FromT3/FromH3) and its toggle
' flag (Retu1HyojiChk, Retu2HyojiChk, Retu3HyojiChk) persist between calls, so a later call can
' undo what an earlier one expanded. Every block ends by scrolling the list it worked on back to
' its first item.
Partial Public Class tangoetcForm

    ''' <summary>
    ''' Takes no arguments and works only on form state: ButtonNo names the button being handled,
    ''' and the block it jumps to decides which list to toggle. The jump table below has one branch
    ''' per button, three colour tests per button and three SentakuNo tests per colour. Control
    ''' leaves through one of the Exit Sub statements or through End Sub after the last block, so
    ''' exactly one labelled block runs per call.
    ''' </summary>
    Private Sub ボタンとリストの関係()

        ' Only the branch for the current ButtonNo runs. Within it, the colour tests are tried in
        ' a fixed order: light cyan, then light pink, then light yellow. A jump leaves the chain
        ' as soon as one SentakuNo test matches.
        If ButtonNo = 1 Then
            ' This colour selects list １ of a column. SentakuNo, SentakuNoB and SentakuNoC are
            ' compared in that order, so if more than one holds this button's number the earlier
            ' column wins. For example, with SentakuNo = 4 and SentakuNoB = 1, button 1 goes to
            ' Retu2 (the B column).
            If Button1.BackColor = Color.FromArgb(230, 255, 255) Then
                If SentakuNo = 1 Then GoTo Retu1
                If SentakuNoB = 1 Then GoTo Retu2
                If SentakuNoC = 1 Then GoTo Retu3
                ' Fallback when no SentakuNo field holds 1: the unsuffixed column's list １ is
                ' toggled anyway.
                GoTo Retu1
            End If
            ' This colour selects list ２ and uses the SentakuNo2 family of fields. If none of them
            ' matches, the fallback goes to Retu1, which toggles list １ of the unsuffixed column
            ' rather than any list ２.
            If Button1.BackColor = Color.FromArgb(255, 240, 240) Then
                If SentakuNo2 = 1 Then GoTo Retu1a
                If SentakuNo2B = 1 Then GoTo Retu2a
                If SentakuNo2C = 1 Then GoTo Retu3a
                GoTo Retu1
            End If
            ' This set has no default jump. Unmatched cases, an unrecognized BackColor, and a
            ' ButtonNo outside 1 to 30 all drop out of the If chain and reach the Retu1 label
            ' directly, so nothing may be placed between the End If and Retu1.
            If Button1.BackColor = Color.FromArgb(255, 255, 220) Then
                ' This colour selects list ３, and its jumps lead to the b blocks. Those blocks
                ' change the layout only when JisyoDan is 3.
                If SentakuNo3 = 1 Then GoTo Retu1b
                If SentakuNo3B = 1 Then GoTo Retu2b
                If SentakuNo3C = 1 Then GoTo Retu3b
            End If

        ElseIf ButtonNo = 2 Then
            ' Buttons 2 to 30 repeat Button1's tests, each with its own control and its own
            ' number. A change to the dispatch rules has to be made in every branch to keep the
            ' buttons behaving alike.
            If Button2.BackColor = Color.FromArgb(230, 255, 255) Then
                If SentakuNo = 2 Then GoTo Retu1
                If SentakuNoB = 2 Then GoTo Retu2
                If SentakuNoC = 2 Then GoTo Retu3
                GoTo Retu1
            End If
            If Button2.BackColor = Color.FromArgb(255, 240, 240) Then
                If SentakuNo2 = 2 Then GoTo Retu1a
                If SentakuNo2B = 2 Then GoTo Retu2a
                If SentakuNo2C = 2 Then GoTo Retu3a
                GoTo Retu1
            End If
            If Button2.BackColor = Color.FromArgb(255, 255, 220) Then
                If SentakuNo3 = 2 Then GoTo Retu1b
                If SentakuNo3B = 2 Then GoTo Retu2b
                If SentakuNo3C = 2 Then GoTo Retu3b
            End If

        ElseIf ButtonNo = 3 Then
            If Button3.BackColor = Color.FromArgb(230, 255, 255) Then
                If SentakuNo = 3 Then GoTo Retu1
                If SentakuNoB = 3 Then GoTo Retu2
                If SentakuNoC = 3 Then GoTo Retu3
                GoTo Retu1
            End If
            If Button3.BackColor = Color.FromArgb(255, 240, 240) Then
                If SentakuNo2 = 3 Then GoTo Retu1a
                If SentakuNo2B = 3 Then GoTo Retu2a
                If SentakuNo2C = 3 Then GoTo Retu3a
                GoTo Retu1
            End If
            If Button3.BackColor = Color.FromArgb(255, 255, 220) Then
                If SentakuNo3 = 3 Then GoTo Retu1b
                If SentakuNo3B = 3 Then GoTo Retu2b
                If SentakuNo3C = 3 Then GoTo Retu3b
            End If

        ElseIf ButtonNo = 4 Then
            If Button4.BackColor = Color.FromArgb(230, 255, 255) Then
                If SentakuNo = 4 Then GoTo Retu1
                If SentakuNoB = 4 Then GoTo Retu2
                If SentakuNoC = 4 Then GoTo Retu3
                GoTo Retu1
            End If
            If Button4.BackColor = Color.FromArgb(255, 240, 240) Then
                If SentakuNo2 = 4 Then GoTo Retu1a
                If SentakuNo2B = 4 Then GoTo Retu2a
                If SentakuNo2C = 4 Then GoTo Retu3a
                GoTo Retu1
            End If
            If Button4.BackColor = Color.FromArgb(255, 255, 220) Then
                If SentakuNo3 = 4 Then GoTo Retu1b
                If SentakuNo3B = 4 Then GoTo Retu2b
                If SentakuNo3C = 4 Then GoTo Retu3b
            End If

        ElseIf ButtonNo = 5 Then
            If Button5.BackColor = Color.FromArgb(230, 255, 255) Then
                If SentakuNo = 5 Then GoTo Retu1
                If SentakuNoB = 5 Then GoTo Retu2
                If SentakuNoC = 5 Then GoTo Retu3
                GoTo Retu1
            End If
            If Button5.BackColor = Color.FromArgb(255, 240, 240) Then
                If SentakuNo2 = 5 Then GoTo Retu1a
                If SentakuNo2B = 5 Then GoTo Retu2a
                If SentakuNo2C = 5 Then GoTo Retu3a
                GoTo Retu1
            End If
            If Button5.BackColor = Color.FromArgb(255, 255, 220) Then
                If SentakuNo3 = 5 Then GoTo Retu1b
                If SentakuNo3B = 5 Then GoTo Retu2b
                If SentakuNo3C = 5 Then GoTo Retu3b
            End If

        ElseIf ButtonNo = 6 Then
            If Button6.BackColor = Color.FromArgb(230, 255, 255) Then
                If SentakuNo = 6 Then GoTo Retu1
                If SentakuNoB = 6 Then GoTo Retu2
                If SentakuNoC = 6 Then GoTo Retu3
                GoTo Retu1
            End If
            If Button6.BackColor = Color.FromArgb(255, 240, 240) Then
                If SentakuNo2 = 6 Then GoTo Retu1a
                If SentakuNo2B = 6 Then GoTo Retu2a
                If SentakuNo2C = 6 Then GoTo Retu3a
                GoTo Retu1
            End If
            If Button6.BackColor = Color.FromArgb(255, 255, 220) Then
                If SentakuNo3 = 6 Then GoTo Retu1b
                If SentakuNo3B = 6 Then GoTo Retu2b
                If SentakuNo3C = 6 Then GoTo Retu3b
            End If

        ElseIf ButtonNo = 7 Then
            If Button7.BackColor = Color.FromArgb(230, 255, 255) Then
                If SentakuNo = 7 Then GoTo Retu1
                If SentakuNoB = 7 Then GoTo Retu2
                If SentakuNoC = 7 Then GoTo Retu3
                GoTo Retu1
            End If
            If Button7.BackColor = Color.FromArgb(255, 240, 240) Then
                If SentakuNo2 = 7 Then GoTo Retu1a
                If SentakuNo2B = 7 Then GoTo Retu2a
                If SentakuNo2C = 7 Then GoTo Retu3a
                GoTo Retu1
            End If
            If Button7.BackColor = Color.FromArgb(255, 255, 220) Then
                If SentakuNo3 = 7 Then GoTo Retu1b
                If SentakuNo3B = 7 Then GoTo Retu2b
                If SentakuNo3C = 7 Then GoTo Retu3b
            End If

        ElseIf ButtonNo = 8 Then
            If Button8.BackColor = Color.FromArgb(230, 255, 255) Then
                If SentakuNo = 8 Then GoTo Retu1
                If SentakuNoB = 8 Then GoTo Retu2
                If SentakuNoC = 8 Then GoTo Retu3
                GoTo Retu1
            End If
            If Button8.BackColor = Color.FromArgb(255, 240, 240) Then
                If SentakuNo2 = 8 Then GoTo Retu1a
                If SentakuNo2B = 8 Then GoTo Retu2a
                If SentakuNo2C = 8 Then GoTo Retu3a
                GoTo Retu1
            End If
            If Button8.BackColor = Color.FromArgb(255, 255, 220) Then
                If SentakuNo3 = 8 Then GoTo Retu1b
                If SentakuNo3B = 8 Then GoTo Retu2b
                If SentakuNo3C = 8 Then GoTo Retu3b
            End If

        ElseIf ButtonNo = 9 Then
            If Button9.BackColor = Color.FromArgb(230, 255, 255) Then
                If SentakuNo = 9 Then GoTo Retu1
                If SentakuNoB = 9 Then GoTo Retu2
                If SentakuNoC = 9 Then GoTo Retu3
                GoTo Retu1
            End If
            If Button9.BackColor = Color.FromArgb(255, 240, 240) Then
                If SentakuNo2 = 9 Then GoTo Retu1a
                If SentakuNo2B = 9 Then GoTo Retu2a
                If SentakuNo2C = 9 Then GoTo Retu3a
                GoTo Retu1
            End If
            If Button9.BackColor = Color.FromArgb(255, 255, 220) Then
                If SentakuNo3 = 9 Then GoTo Retu1b
                If SentakuNo3B = 9 Then GoTo Retu2b
                If SentakuNo3C = 9 Then GoTo Retu3b
            End If

        ElseIf ButtonNo = 10 Then
            If Button10.BackColor = Color.FromArgb(230, 255, 255) Then
                If SentakuNo = 10 Then GoTo Retu1
                If SentakuNoB = 10 Then GoTo Retu2
                If SentakuNoC = 10 Then GoTo Retu3
                GoTo Retu1
            End If
            If Button10.BackColor = Color.FromArgb(255, 240, 240) Then
                If SentakuNo2 = 10 Then GoTo Retu1a
                If SentakuNo2B = 10 Then GoTo Retu2a
                If SentakuNo2C = 10 Then GoTo Retu3a
                GoTo Retu1
            End If
            If Button10.BackColor = Color.FromArgb(255, 255, 220) Then
                If SentakuNo3 = 10 Then GoTo Retu1b
                If SentakuNo3B = 10 Then GoTo Retu2b
                If SentakuNo3C = 10 Then GoTo Retu3b
            End If

        ElseIf ButtonNo = 11 Then
            If Button11.BackColor = Color.FromArgb(230, 255, 255) Then
                If SentakuNo = 11 Then GoTo Retu1
                If SentakuNoB = 11 Then GoTo Retu2
                If SentakuNoC = 11 Then GoTo Retu3
                GoTo Retu1
            End If
            If Button11.BackColor = Color.FromArgb(255, 240, 240) Then
                If SentakuNo2 = 11 Then GoTo Retu1a
                If SentakuNo2B = 11 Then GoTo Retu2a
                If SentakuNo2C = 11 Then GoTo Retu3a
                GoTo Retu1
            End If
            If Button11.BackColor = Color.FromArgb(255, 255, 220) Then
                If SentakuNo3 = 11 Then GoTo Retu1b
                If SentakuNo3B = 11 Then GoTo Retu2b
                If SentakuNo3C = 11 Then GoTo Retu3b
            End If

        ElseIf ButtonNo = 12 Then
            If Button12.BackColor = Color.FromArgb(230, 255, 255) Then
                If SentakuNo = 12 Then GoTo Retu1
                If SentakuNoB = 12 Then GoTo Retu2
                If SentakuNoC = 12 Then GoTo Retu3
                GoTo Retu1
            End If
            If Button12.BackColor = Color.FromArgb(255, 240, 240) Then
                If SentakuNo2 = 12 Then GoTo Retu1a
                If SentakuNo2B = 12 Then GoTo Retu2a
                If SentakuNo2C = 12 Then GoTo Retu3a
                GoTo Retu1
            End If
            If Button12.BackColor = Color.FromArgb(255, 255, 220) Then
                If SentakuNo3 = 12 Then GoTo Retu1b
                If SentakuNo3B = 12 Then GoTo Retu2b
                If SentakuNo3C = 12 Then GoTo Retu3b
            End If

        ElseIf ButtonNo = 13 Then
            If Button13.BackColor = Color.FromArgb(230, 255, 255) Then
                If SentakuNo = 13 Then GoTo Retu1
                If SentakuNoB = 13 Then GoTo Retu2
                If SentakuNoC = 13 Then GoTo Retu3
                GoTo Retu1
            End If
            If Button13.BackColor = Color.FromArgb(255, 240, 240) Then
                If SentakuNo2 = 13 Then GoTo Retu1a
                If SentakuNo2B = 13 Then GoTo Retu2a
                If SentakuNo2C = 13 Then GoTo Retu3a
                GoTo Retu1
            End If
            If Button13.BackColor = Color.FromArgb(255, 255, 220) Then
                If SentakuNo3 = 13 Then GoTo Retu1b
                If SentakuNo3B = 13 Then GoTo Retu2b
                If SentakuNo3C = 13 Then GoTo Retu3b
            End If

        ElseIf ButtonNo = 14 Then
            If Button14.BackColor = Color.FromArgb(230, 255, 255) Then
                If SentakuNo = 14 Then GoTo Retu1
                If SentakuNoB = 14 Then GoTo Retu2
                If SentakuNoC = 14 Then GoTo Retu3
                GoTo Retu1
            End If
            If Button14.BackColor = Color.FromArgb(255, 240, 240) Then
                If SentakuNo2 = 14 Then GoTo Retu1a
                If SentakuNo2B = 14 Then GoTo Retu2a
                If SentakuNo2C = 14 Then GoTo Retu3a
                GoTo Retu1
            End If
            If Button14.BackColor = Color.FromArgb(255, 255, 220) Then
                If SentakuNo3 = 14 Then GoTo Retu1b
                If SentakuNo3B = 14 Then GoTo Retu2b
                If SentakuNo3C = 14 Then GoTo Retu3b
            End If

        ElseIf ButtonNo = 15 Then
            If Button15.BackColor = Color.FromArgb(230, 255, 255) Then
                If SentakuNo = 15 Then GoTo Retu1
                If SentakuNoB = 15 Then GoTo Retu2
                If SentakuNoC = 15 Then GoTo Retu3
                GoTo Retu1
            End If
            If Button15.BackColor = Color.FromArgb(255, 240, 240) Then
                If SentakuNo2 = 15 Then GoTo Retu1a
                If SentakuNo2B = 15 Then GoTo Retu2a
                If SentakuNo2C = 15 Then GoTo Retu3a
                GoTo Retu1
            End If
            If Button15.BackColor = Color.FromArgb(255, 255, 220) Then
                If SentakuNo3 = 15 Then GoTo Retu1b
                If SentakuNo3B = 15 Then GoTo Retu2b
                If SentakuNo3C = 15 Then GoTo Retu3b
            End If

        ElseIf ButtonNo = 16 Then
            ' The number compared against the SentakuNo fields is always the same as ButtonNo in
            ' its branch. For example, Button16 is matched only by a field holding 16.
            If Button16.BackColor = Color.FromArgb(230, 255, 255) Then
                If SentakuNo = 16 Then GoTo Retu1
                If SentakuNoB = 16 Then GoTo Retu2
                If SentakuNoC = 16 Then GoTo Retu3
                GoTo Retu1
            End If
            If Button16.BackColor = Color.FromArgb(255, 240, 240) Then
                If SentakuNo2 = 16 Then GoTo Retu1a
                If SentakuNo2B = 16 Then GoTo Retu2a
                If SentakuNo2C = 16 Then GoTo Retu3a
                GoTo Retu1
            End If
            If Button16.BackColor = Color.FromArgb(255, 255, 220) Then
                If SentakuNo3 = 16 Then GoTo Retu1b
                If SentakuNo3B = 16 Then GoTo Retu2b
                If SentakuNo3C = 16 Then GoTo Retu3b
            End If

        ElseIf ButtonNo = 17 Then
            If Button17.BackColor = Color.FromArgb(230, 255, 255) Then
                If SentakuNo = 17 Then GoTo Retu1
                If SentakuNoB = 17 Then GoTo Retu2
                If SentakuNoC = 17 Then GoTo Retu3
                GoTo Retu1
            End If
            If Button17.BackColor = Color.FromArgb(255, 240, 240) Then
                If SentakuNo2 = 17 Then GoTo Retu1a
                If SentakuNo2B = 17 Then GoTo Retu2a
                If SentakuNo2C = 17 Then GoTo Retu3a
                GoTo Retu1
            End If
            If Button17.BackColor = Color.FromArgb(255, 255, 220) Then
                If SentakuNo3 = 17 Then GoTo Retu1b
                If SentakuNo3B = 17 Then GoTo Retu2b
                If SentakuNo3C = 17 Then GoTo Retu3b
            End If

        ElseIf ButtonNo = 18 Then
            If Button18.BackColor = Color.FromArgb(230, 255, 255) Then
                If SentakuNo = 18 Then GoTo Retu1
                If SentakuNoB = 18 Then GoTo Retu2
                If SentakuNoC = 18 Then GoTo Retu3
                GoTo Retu1
            End If
            If Button18.BackColor = Color.FromArgb(255, 240, 240) Then
                If SentakuNo2 = 18 Then GoTo Retu1a
                If SentakuNo2B = 18 Then GoTo Retu2a
                If SentakuNo2C = 18 Then GoTo Retu3a
                GoTo Retu1
            End If
            If Button18.BackColor = Color.FromArgb(255, 255, 220) Then
                If SentakuNo3 = 18 Then GoTo Retu1b
                If SentakuNo3B = 18 Then GoTo Retu2b
                If SentakuNo3C = 18 Then GoTo Retu3b
            End If

        ElseIf ButtonNo = 19 Then
            If Button19.BackColor = Color.FromArgb(230, 255, 255) Then
                If SentakuNo = 19 Then GoTo Retu1
                If SentakuNoB = 19 Then GoTo Retu2
                If SentakuNoC = 19 Then GoTo Retu3
                GoTo Retu1
            End If
            If Button19.BackColor = Color.FromArgb(255, 240, 240) Then
                If SentakuNo2 = 19 Then GoTo Retu1a
                If SentakuNo2B = 19 Then GoTo Retu2a
                If SentakuNo2C = 19 Then GoTo Retu3a
                GoTo Retu1
            End If
            If Button19.BackColor = Color.FromArgb(255, 255, 220) Then
                If SentakuNo3 = 19 Then GoTo Retu1b
                If SentakuNo3B = 19 Then GoTo Retu2b
                If SentakuNo3C = 19 Then GoTo Retu3b
            End If

        ElseIf ButtonNo = 20 Then
            If Button20.BackColor = Color.FromArgb(230, 255, 255) Then
                If SentakuNo = 20 Then GoTo Retu1
                If SentakuNoB = 20 Then GoTo Retu2
                If SentakuNoC = 20 Then GoTo Retu3
                GoTo Retu1
            End If
            If Button20.BackColor = Color.FromArgb(255, 240, 240) Then
                If SentakuNo2 = 20 Then GoTo Retu1a
                If SentakuNo2B = 20 Then GoTo Retu2a
                If SentakuNo2C = 20 Then GoTo Retu3a
                GoTo Retu1
            End If
            If Button20.BackColor = Color.FromArgb(255, 255, 220) Then
                If SentakuNo3 = 20 Then GoTo Retu1b
                If SentakuNo3B = 20 Then GoTo Retu2b
                If SentakuNo3C = 20 Then GoTo Retu3b
            End If

        ElseIf ButtonNo = 21 Then
            If Button21.BackColor = Color.FromArgb(230, 255, 255) Then
                If SentakuNo = 21 Then GoTo Retu1
                If SentakuNoB = 21 Then GoTo Retu2
                If SentakuNoC = 21 Then GoTo Retu3
                GoTo Retu1
            End If
            If Button21.BackColor = Color.FromArgb(255, 240, 240) Then
                If SentakuNo2 = 21 Then GoTo Retu1a
                If SentakuNo2B = 21 Then GoTo Retu2a
                If SentakuNo2C = 21 Then GoTo Retu3a
                GoTo Retu1
            End If
            If Button21.BackColor = Color.FromArgb(255, 255, 220) Then
                If SentakuNo3 = 21 Then GoTo Retu1b
                If SentakuNo3B = 21 Then GoTo Retu2b
                If SentakuNo3C = 21 Then GoTo Retu3b
            End If

        ElseIf ButtonNo = 22 Then
            If Button22.BackColor = Color.FromArgb(230, 255, 255) Then
                If SentakuNo = 22 Then GoTo Retu1
                If SentakuNoB = 22 Then GoTo Retu2
                If SentakuNoC = 22 Then GoTo Retu3
                GoTo Retu1
            End If
            If Button22.BackColor = Color.FromArgb(255, 240, 240) Then
                If SentakuNo2 = 22 Then GoTo Retu1a
                If SentakuNo2B = 22 Then GoTo Retu2a
                If SentakuNo2C = 22 Then GoTo Retu3a
                GoTo Retu1
            End If
            If Button22.BackColor = Color.FromArgb(255, 255, 220) Then
                If SentakuNo3 = 22 Then GoTo Retu1b
                If SentakuNo3B = 22 Then GoTo Retu2b
                If SentakuNo3C = 22 Then GoTo Retu3b
            End If

        ElseIf ButtonNo = 23 Then
            If Button23.BackColor = Color.FromArgb(230, 255, 255) Then
                If SentakuNo = 23 Then GoTo Retu1
                If SentakuNoB = 23 Then GoTo Retu2
                If SentakuNoC = 23 Then GoTo Retu3
                GoTo Retu1
            End If
            If Button23.BackColor = Color.FromArgb(255, 240, 240) Then
                If SentakuNo2 = 23 Then GoTo Retu1a
                If SentakuNo2B = 23 Then GoTo Retu2a
                If SentakuNo2C = 23 Then GoTo Retu3a
                GoTo Retu1
            End If
            If Button23.BackColor = Color.FromArgb(255, 255, 220) Then
                If SentakuNo3 = 23 Then GoTo Retu1b
                If SentakuNo3B = 23 Then GoTo Retu2b
                If SentakuNo3C = 23 Then GoTo Retu3b
            End If

        ElseIf ButtonNo = 24 Then
            If Button24.BackColor = Color.FromArgb(230, 255, 255) Then
                If SentakuNo = 24 Then GoTo Retu1
                If SentakuNoB = 24 Then GoTo Retu2
                If SentakuNoC = 24 Then GoTo Retu3
                GoTo Retu1
            End If
            If Button24.BackColor = Color.FromArgb(255, 240, 240) Then
                If SentakuNo2 = 24 Then GoTo Retu1a
                If SentakuNo2B = 24 Then GoTo Retu2a
                If SentakuNo2C = 24 Then GoTo Retu3a
                GoTo Retu1
            End If
            If Button24.BackColor = Color.FromArgb(255, 255, 220) Then
                If SentakuNo3 = 24 Then GoTo Retu1b
                If SentakuNo3B = 24 Then GoTo Retu2b
                If SentakuNo3C = 24 Then GoTo Retu3b
            End If

        ElseIf ButtonNo = 25 Then
            If Button25.BackColor = Color.FromArgb(230, 255, 255) Then
                If SentakuNo = 25 Then GoTo Retu1
                If SentakuNoB = 25 Then GoTo Retu2
                If SentakuNoC = 25 Then GoTo Retu3
                GoTo Retu1
            End If
            If Button25.BackColor = Color.FromArgb(255, 240, 240) Then
                If SentakuNo2 = 25 Then GoTo Retu1a
                If SentakuNo2B = 25 Then GoTo Retu2a
                If SentakuNo2C = 25 Then GoTo Retu3a
                GoTo Retu1
            End If
            If Button25.BackColor = Color.FromArgb(255, 255, 220) Then
                If SentakuNo3 = 25 Then GoTo Retu1b
                If SentakuNo3B = 25 Then GoTo Retu2b
                If SentakuNo3C = 25 Then GoTo Retu3b
            End If

        ElseIf ButtonNo = 26 Then
            If Button26.BackColor = Color.FromArgb(230, 255, 255) Then
                If SentakuNo = 26 Then GoTo Retu1
                If SentakuNoB = 26 Then GoTo Retu2
                If SentakuNoC = 26 Then GoTo Retu3
                GoTo Retu1
            End If
            If Button26.BackColor = Color.FromArgb(255, 240, 240) Then
                If SentakuNo2 = 26 Then GoTo Retu1a
                If SentakuNo2B = 26 Then GoTo Retu2a
                If SentakuNo2C = 26 Then GoTo Retu3a
                GoTo Retu1
            End If
            If Button26.BackColor = Color.FromArgb(255, 255, 220) Then
                If SentakuNo3 = 26 Then GoTo Retu1b
                If SentakuNo3B = 26 Then GoTo Retu2b
                If SentakuNo3C = 26 Then GoTo Retu3b
            End If

        ElseIf ButtonNo = 27 Then
            If Button27.BackColor = Color.FromArgb(230, 255, 255) Then
                If SentakuNo = 27 Then GoTo Retu1
                If SentakuNoB = 27 Then GoTo Retu2
                If SentakuNoC = 27 Then GoTo Retu3
                GoTo Retu1
            End If
            If Button27.BackColor = Color.FromArgb(255, 240, 240) Then
                If SentakuNo2 = 27 Then GoTo Retu1a
                If SentakuNo2B = 27 Then GoTo Retu2a
                If SentakuNo2C = 27 Then GoTo Retu3a
                GoTo Retu1
            End If
            If Button27.BackColor = Color.FromArgb(255, 255, 220) Then
                If SentakuNo3 = 27 Then GoTo Retu1b
                If SentakuNo3B = 27 Then GoTo Retu2b
                If SentakuNo3C = 27 Then GoTo Retu3b
            End If

        ElseIf ButtonNo = 28 Then
            If Button28.BackColor = Color.FromArgb(230, 255, 255) Then
                If SentakuNo = 28 Then GoTo Retu1
                If SentakuNoB = 28 Then GoTo Retu2
                If SentakuNoC = 28 Then GoTo Retu3
                GoTo Retu1
            End If
            If Button28.BackColor = Color.FromArgb(255, 240, 240) Then
                If SentakuNo2 = 28 Then GoTo Retu1a
                If SentakuNo2B = 28 Then GoTo Retu2a
                If SentakuNo2C = 28 Then GoTo Retu3a
                GoTo Retu1
            End If
            If Button28.BackColor = Color.FromArgb(255, 255, 220) Then
                If SentakuNo3 = 28 Then GoTo Retu1b
                If SentakuNo3B = 28 Then GoTo Retu2b
                If SentakuNo3C = 28 Then GoTo Retu3b
            End If

        ElseIf ButtonNo = 29 Then
            If Button29.BackColor = Color.FromArgb(230, 255, 255) Then
                If SentakuNo = 29 Then GoTo Retu1
                If SentakuNoB = 29 Then GoTo Retu2
                If SentakuNoC = 29 Then GoTo Retu3
                GoTo Retu1
            End If
            If Button29.BackColor = Color.FromArgb(255, 240, 240) Then
                If SentakuNo2 = 29 Then GoTo Retu1a
                If SentakuNo2B = 29 Then GoTo Retu2a
                If SentakuNo2C = 29 Then GoTo Retu3a
                GoTo Retu1
            End If
            If Button29.BackColor = Color.FromArgb(255, 255, 220) Then
                If SentakuNo3 = 29 Then GoTo Retu1b
                If SentakuNo3B = 29 Then GoTo Retu2b
                If SentakuNo3C = 29 Then GoTo Retu3b
            End If

        ElseIf ButtonNo = 30 Then
            If Button30.BackColor = Color.FromArgb(230, 255, 255) Then
                If SentakuNo = 30 Then GoTo Retu1
                If SentakuNoB = 30 Then GoTo Retu2
                If SentakuNoC = 30 Then GoTo Retu3
                GoTo Retu1
            End If
            If Button30.BackColor = Color.FromArgb(255, 240, 240) Then
                If SentakuNo2 = 30 Then GoTo Retu1a
                If SentakuNo2B = 30 Then GoTo Retu2a
                If SentakuNo2C = 30 Then GoTo Retu3a
                GoTo Retu1
            End If
            If Button30.BackColor = Color.FromArgb(255, 255, 220) Then
                If SentakuNo3 = 30 Then GoTo Retu1b
                If SentakuNo3B = 30 Then GoTo Retu2b
                If SentakuNo3C = 30 Then GoTo Retu3b
            End If

        End If

' Toggles list １ of the unsuffixed column between its own height and the full height of the stack.
' All three lists of this column share FromT1, FromH1 and Retu1HyojiChk. So the first If undoes
' any expansion of list ２ or ３ and clears the flag, and the second If then expands list １. If list
' １ itself is expanded, the second If collapses it instead.
Retu1:

        ' Two lists are stacked. When JisyoDan is neither 2 nor 3, nothing below changes and only
        ' the scroll reset at Retu1_2 runs.
        If JisyoDan = 2 Then
            ' List ２ hidden means list １ is already expanded. Nothing is repaired here, and the
            ' flag (True) makes the next If collapse list １.
            If List複選択２.Visible = False Then
            ElseIf List複選択１.Visible = False Then
                ' List １ hidden means Retu1a moved list ２ up. Its original Top and Height are
                ' still in FromT1/FromH1, so they must be put back before FromH1 is overwritten
                ' below.
                List複選択２.Top = FromT1
                List複選択２.Height = FromH1
                List複選択１.Visible = True
                Retu1HyojiChk = False
            End If

            ' False means list １ is at its normal size, so this call expands it. True means it is
            ' expanded, so this call restores it.
            If Retu1HyojiChk = False Then
                Retu1HyojiChk = True
                List複選択２.Visible = False
                ' The normal height must be saved before it changes, because the restore branch
                ' reads it back from FromH1.
                FromH1 = List複選択１.Height
                ' Stretches list １ to the bottom edge of list ２. For example, list １ at Top 10
                ' with Height 100 and list ２ at Top 120 with Height 100 gives 120 + 100 - 10 =
                ' 210, so list １ now ends at 220.
                List複選択１.Height = List複選択２.Top + List複選択２.Height - List複選択１.Top
            Else
                Retu1HyojiChk = False
                List複選択２.Visible = True
                ' Only the height is restored, because expanding list １ never moves its Top.
                List複選択１.Height = FromH1
            End If

        ElseIf JisyoDan = 3 Then
            ' Three lists are stacked. Which pair is hidden shows which list is expanded: ２ and ３
            ' hidden means list １, １ and ３ hidden means list ２, and １ and ２ hidden means list ３.
            If List複選択２.Visible = False And List複選択３.Visible = False Then
            ElseIf List複選択１.Visible = False And List複選択３.Visible = False Then
                ' List ２ was moved up by Retu1a; its saved Top and Height are put back and the
                ' other two lists reappear.
                List複選択２.Top = FromT1
                List複選択２.Height = FromH1
                List複選択１.Visible = True
                List複選択３.Visible = True
                Retu1HyojiChk = False
            ElseIf List複選択１.Visible = False And List複選択２.Visible = False Then
                ' List ３ was moved up by Retu1b and is restored the same way from FromT1/FromH1.
                List複選択３.Top = FromT1
                List複選択３.Height = FromH1
                List複選択１.Visible = True
                List複選択２.Visible = True
                Retu1HyojiChk = False
            End If

            If Retu1HyojiChk = False Then
                Retu1HyojiChk = True
                List複選択２.Visible = False
                List複選択３.Visible = False
                FromH1 = List複選択１.Height
                ' With three lists, list １ reaches the bottom of list ３. For example, Top 10 and
                ' list ３ at Top 230 with Height 100 gives 230 + 100 - 10 = 320.
                List複選択１.Height = List複選択３.Top + List複選択３.Height - List複選択１.Top
            Else
                Retu1HyojiChk = False
                List複選択２.Visible = True
                List複選択３.Visible = True
                List複選択１.Height = FromH1
            End If

        End If

Retu1_2:
        ' Scrolls list １ back to its first item after its size changed, whichever way the toggle
        ' went.
        List複選択１.TopIndex = 0

        ' The labelled blocks sit one after another, so without this exit control would fall into
        ' Retu1a and toggle list ２ as well.
        Exit Sub


' Toggles list ２ of the unsuffixed column by moving its Top up to list １'s Top and stretching it
' down. Because both its Top and Height change, both are saved in FromT1 and FromH1. The first If
' again undoes an expansion of another list in the column before the toggle runs.
Retu1a:

        If JisyoDan = 2 Then
            ' List ２ hidden means Retu1 expanded list １. That path only changed list １'s height,
            ' so restoring FromH1 and showing list ２ is enough.
            If List複選択２.Visible = False Then
                List複選択１.Height = FromH1
                List複選択２.Visible = True
                Retu1HyojiChk = False
            ElseIf List複選択１.Visible = False Then
            End If

            If Retu1HyojiChk = False Then
                Retu1HyojiChk = True
                List複選択１.Visible = False
                ' Height and Top are read from list ２ before its Top is overwritten, because the
                ' height formula below needs the original Top.
                FromH1 = List複選択２.Height
                FromT1 = List複選択２.Top
                List複選択２.Top = List複選択１.Top
                ' For example, list ２ at Top 120 with Height 100 and list １ at Top 10 gives FromT1
                ' = 120 and FromH1 = 100. The list moves to Top 10 with Height 120 + 100 - 10 =
                ' 210, and the restore branch puts back 120 and 100.
                List複選択２.Height = FromT1 + FromH1 - List複選択１.Top
            Else
                Retu1HyojiChk = False
                List複選択１.Visible = True
                List複選択２.Top = FromT1
                List複選択２.Height = FromH1
            End If


        ElseIf JisyoDan = 3 Then
            ' Lists ２ and ３ hidden means list １ is expanded. It only needs its height back before
            ' both other lists are shown again.
            If List複選択２.Visible = False And List複選択３.Visible = False Then
                List複選択１.Height = FromH1
                List複選択２.Visible = True
                List複選択３.Visible = True
                Retu1HyojiChk = False
            ElseIf List複選択１.Visible = False And List複選択３.Visible = False Then
            ElseIf List複選択１.Visible = False And List複選択２.Visible = False Then
                ' List ３ was moved up by Retu1b; its Top and Height come back from FromT1/FromH1.
                List複選択３.Top = FromT1
                List複選択３.Height = FromH1
                List複選択１.Visible = True
                List複選択２.Visible = True
                Retu1HyojiChk = False
            End If

            If Retu1HyojiChk = False Then
                Retu1HyojiChk = True
                List複選択１.Visible = False
                List複選択３.Visible = False
                FromH1 = List複選択２.Height
                FromT1 = List複選択２.Top
                List複選択２.Top = List複選択１.Top
                ' Here the bottom edge comes from list ３, which has not moved. For example, list ３
                ' at Top 230 with Height 100 and list １ at Top 10 gives 230 + 100 - 10 = 320.
                List複選択２.Height = List複選択３.Top + List複選択３.Height - List複選択１.Top
            Else
                Retu1HyojiChk = False
                List複選択１.Visible = True
                List複選択３.Visible = True
                List複選択２.Top = FromT1
                List複選択２.Height = FromH1
            End If

        End If

Retu1_3:
        ' Scrolls list ２ back to its first item after its position or size changed.
        List複選択２.TopIndex = 0

        ' Stops control from running into Retu1b.
        Exit Sub


' Toggles list ３ of the unsuffixed column over the whole stack. When JisyoDan is 2 there is no
' list ３ in the stack, so no layout changes and only the scroll reset below runs.
Retu1b:
        If JisyoDan = 2 Then
        ElseIf JisyoDan = 3 Then
            ' List １ is expanded and needs only its height back; both other lists are then shown.
            If List複選択２.Visible = False And List複選択３.Visible = False Then
                List複選択１.Height = FromH1
                List複選択２.Visible = True
                List複選択３.Visible = True
                Retu1HyojiChk = False
            ElseIf List複選択１.Visible = False And List複選択３.Visible = False Then
                ' List ２ was moved up by Retu1a; its Top and Height come back from FromT1/FromH1.
                List複選択２.Top = FromT1
                List複選択２.Height = FromH1
                List複選択１.Visible = True
                List複選択３.Visible = True
                Retu1HyojiChk = False
            ElseIf List複選択１.Visible = False And List複選択２.Visible = False Then
            End If

            If Retu1HyojiChk = False Then
                Retu1HyojiChk = True
                List複選択１.Visible = False
                List複選択２.Visible = False
                ' List ３'s height and Top are saved before its Top is overwritten.
                FromH1 = List複選択３.Height
                FromT1 = List複選択３.Top
                List複選択３.Top = List複選択１.Top
                ' For example, list ３ at Top 230 with Height 100 and list １ at Top 10 gives FromT1
                ' = 230 and FromH1 = 100. The list moves to Top 10 with Height 230 + 100 - 10 =
                ' 320, which keeps its old bottom edge at 330.
                List複選択３.Height = FromT1 + FromH1 - List複選択１.Top
            Else
                Retu1HyojiChk = False
                List複選択１.Visible = True
                List複選択２.Visible = True
                List複選択３.Top = FromT1
                List複選択３.Height = FromH1
            End If

        End If
Retu1_4:
        ' Scrolls list ３ back to its first item.
        List複選択３.TopIndex = 0

        ' Stops control from running into the B column blocks.
        Exit Sub


' Same toggle as Retu1 for the B column. It uses FromT2/FromH2 and Retu2HyojiChk so the B column
' expands and restores independently of the other columns.
Retu2:
        ' Two B lists are stacked. The steps mirror Retu1, with the B controls and the B column's
        ' own saved values.
        If JisyoDan = 2 Then
            If List複選択２B.Visible = False Then
            ElseIf List複選択１B.Visible = False Then
                ' List ２B was moved up by Retu2a and is put back from FromT2/FromH2 before FromH2
                ' is reused.
                List複選択２B.Top = FromT2
                List複選択２B.Height = FromH2
                List複選択１B.Visible = True
                Retu2HyojiChk = False
            End If

            If Retu2HyojiChk = False Then
                Retu2HyojiChk = True
                List複選択２B.Visible = False
                FromH2 = List複選択１B.Height
                ' Stretches list １B to the bottom of list ２B. For example, Top 10 and list ２B at
                ' Top 120 with Height 100 gives a height of 210.
                List複選択１B.Height = List複選択２B.Top + List複選択２B.Height - List複選択１B.Top
            Else
                Retu2HyojiChk = False
                List複選択２B.Visible = True
                List複選択１B.Height = FromH2
            End If

        ElseIf JisyoDan = 3 Then
            ' The hidden pair identifies the expanded B list, as in Retu1.
            If List複選択２B.Visible = False And List複選択３B.Visible = False Then
            ElseIf List複選択１B.Visible = False And List複選択３B.Visible = False Then
                List複選択２B.Top = FromT2
                List複選択２B.Height = FromH2
                List複選択１B.Visible = True
                List複選択３B.Visible = True
                Retu2HyojiChk = False
            ElseIf List複選択１B.Visible = False And List複選択２B.Visible = False Then
                ' List ３B was moved up by Retu2b and is restored from FromT2/FromH2.
                List複選択３B.Top = FromT2
                List複選択３B.Height = FromH2
                List複選択１B.Visible = True
                List複選択２B.Visible = True
                Retu2HyojiChk = False
            End If

            If Retu2HyojiChk = False Then
                Retu2HyojiChk = True
                List複選択２B.Visible = False
                List複選択３B.Visible = False
                FromH2 = List複選択１B.Height
                ' List １B reaches the bottom of list ３B, whose Top and Height are unchanged here.
                List複選択１B.Height = List複選択３B.Top + List複選択３B.Height - List複選択１B.Top
            Else
                Retu2HyojiChk = False
                List複選択２B.Visible = True
                List複選択３B.Visible = True
                List複選択１B.Height = FromH2
            End If

        End If

' Scrolls list １B back to its first item.
Retu2_2:
        List複選択１B.TopIndex = 0

        ' Stops control from running into Retu2a.
        Exit Sub


' Moves List複選択２B up into list １B's place. Like Retu1a, the Top must be saved before it is
' overwritten.
Retu2a:

        ' Two B lists: if list １B is expanded, its height comes back from FromH2 before list ２B
        ' takes over the column.
        If JisyoDan = 2 Then
            If List複選択２B.Visible = False Then
                List複選択１B.Height = FromH2
                List複選択２B.Visible = True
                Retu2HyojiChk = False
            ElseIf List複選択１B.Visible = False Then
            End If

            If Retu2HyojiChk = False Then
                Retu2HyojiChk = True
                List複選択１B.Visible = False
                ' Height and Top are saved before the Top is overwritten on the next lines.
                FromH2 = List複選択２B.Height
                FromT2 = List複選択２B.Top
                List複選択２B.Top = List複選択１B.Top
                ' For example, list ２B at Top 120 with Height 100 and list １B at Top 10 gives Top
                ' 10 and Height 210.
                List複選択２B.Height = FromT2 + FromH2 - List複選択１B.Top
            Else
                Retu2HyojiChk = False
                List複選択１B.Visible = True
                List複選択２B.Top = FromT2
                List複選択２B.Height = FromH2
            End If

        ElseIf JisyoDan = 3 Then
            ' Three B lists: list １B's expansion is undone by restoring only its height.
            If List複選択２B.Visible = False And List複選択３B.Visible = False Then
                List複選択１B.Height = FromH2
                List複選択２B.Visible = True
                List複選択３B.Visible = True
                Retu2HyojiChk = False
            ElseIf List複選択１B.Visible = False And List複選択３B.Visible = False Then
            ElseIf List複選択１B.Visible = False And List複選択２B.Visible = False Then
                ' List ３B was moved up by Retu2b and is restored from FromT2/FromH2.
                List複選択３B.Top = FromT2
                List複選択３B.Height = FromH2
                List複選択１B.Visible = True
                List複選択２B.Visible = True
                Retu2HyojiChk = False
            End If


            If Retu2HyojiChk = False Then
                Retu2HyojiChk = True
                List複選択１B.Visible = False
                List複選択３B.Visible = False
                FromH2 = List複選択２B.Height
                FromT2 = List複選択２B.Top
                List複選択２B.Top = List複選択１B.Top
                ' The new bottom edge is list ３B's bottom, so list ２B covers all three slots.
                List複選択２B.Height = List複選択３B.Top + List複選択３B.Height - List複選択１B.Top
            Else
                Retu2HyojiChk = False
                List複選択１B.Visible = True
                List複選択３B.Visible = True
                List複選択２B.Top = FromT2
                List複選択２B.Height = FromH2
            End If

        End If

Retu2_3:
        ' Scrolls list ２B back to its first item.
        List複選択２B.TopIndex = 0

        ' Stops control from running into Retu2b.
        Exit Sub


' Toggles list ３B over the B column. When JisyoDan is 2 there is no list ３B in the stack, so only
' the scroll reset runs.
Retu2b:
        If JisyoDan = 2 Then
        ElseIf JisyoDan = 3 Then
            If List複選択２B.Visible = False And List複選択３B.Visible = False Then
                List複選択１B.Height = FromH2
                List複選択２B.Visible = True
                List複選択３B.Visible = True
                Retu2HyojiChk = False
            ElseIf List複選択１B.Visible = False And List複選択３B.Visible = False Then
                ' List ２B was moved up by Retu2a and is restored before list ３B is moved.
                List複選択２B.Top = FromT2
                List複選択２B.Height = FromH2
                List複選択１B.Visible = True
                List複選択３B.Visible = True
                Retu2HyojiChk = False
            ElseIf List複選択１B.Visible = False And List複選択２B.Visible = False Then
            End If

            If Retu2HyojiChk = False Then
                Retu2HyojiChk = True
                List複選択１B.Visible = False
                List複選択２B.Visible = False
                ' List ３B's height and Top are saved before its Top is overwritten.
                FromH2 = List複選択３B.Height
                FromT2 = List複選択３B.Top
                List複選択３B.Top = List複選択１B.Top
                ' For example, list ３B at Top 230 with Height 100 and list １B at Top 10 gives Top
                ' 10 and Height 320.
                List複選択３B.Height = FromT2 + FromH2 - List複選択１B.Top
            Else
                Retu2HyojiChk = False
                List複選択１B.Visible = True
                List複選択２B.Visible = True
                List複選択３B.Top = FromT2
                List複選択３B.Height = FromH2
            End If

        End If
Retu2_4:
        ' Scrolls list ３B back to its first item.
        List複選択３B.TopIndex = 0

        ' Stops control from running into the C column blocks.
        Exit Sub


' Same toggle as Retu1 for the C column, with its own FromT3/FromH3 and Retu3HyojiChk.
Retu3:
        ' Two C lists are stacked. The steps mirror Retu1, using the C controls with FromT3/FromH3
        ' and Retu3HyojiChk.
        If JisyoDan = 2 Then
            If List複選択２C.Visible = False Then
            ElseIf List複選択１C.Visible = False Then
                ' List ２C was moved up by Retu3a and is restored before the toggle.
                List複選択２C.Top = FromT3
                List複選択２C.Height = FromH3
                List複選択１C.Visible = True
                Retu3HyojiChk = False
            End If

            If Retu3HyojiChk = False Then
                Retu3HyojiChk = True
                List複選択２C.Visible = False
                FromH3 = List複選択１C.Height
                ' Stretches list １C down to the bottom edge of list ２C; only list １C's height
                ' changes, so FromT3 is not needed.
                List複選択１C.Height = List複選択２C.Top + List複選択２C.Height - List複選択１C.Top
            Else
                Retu3HyojiChk = False
                List複選択２C.Visible = True
                List複選択１C.Height = FromH3
            End If

        ElseIf JisyoDan = 3 Then
            ' The hidden pair identifies which C list is currently expanded.
            If List複選択２C.Visible = False And List複選択３C.Visible = False Then
            ElseIf List複選択１C.Visible = False And List複選択３C.Visible = False Then
                List複選択２C.Top = FromT3
                List複選択２C.Height = FromH3
                List複選択１C.Visible = True
                List複選択３C.Visible = True
                Retu3HyojiChk = False
            ElseIf List複選択１C.Visible = False And List複選択２C.Visible = False Then
                ' List ３C was moved up by Retu3b and is restored from FromT3/FromH3.
                List複選択３C.Top = FromT3
                List複選択３C.Height = FromH3
                List複選択１C.Visible = True
                List複選択２C.Visible = True
                Retu3HyojiChk = False
            End If

            If Retu3HyojiChk = False Then
                Retu3HyojiChk = True
                List複選択２C.Visible = False
                List複選択３C.Visible = False
                FromH3 = List複選択１C.Height
                ' List １C reaches the bottom of list ３C.
                List複選択１C.Height = List複選択３C.Top + List複選択３C.Height - List複選択１C.Top
            Else
                Retu3HyojiChk = False
                List複選択２C.Visible = True
                List複選択３C.Visible = True
                List複選択１C.Height = FromH3
            End If

        End If

Retu3_2:
        ' Scrolls list １C back to its first item.
        List複選択１C.TopIndex = 0

        ' Stops control from running into Retu3a.
        Exit Sub


' Toggles list ２C by moving it up to list １C's Top, saving both its Top and Height in
' FromT3/FromH3.
Retu3a:

        If JisyoDan = 2 Then
            ' List １C is expanded; restoring its height from FromH3 and showing list ２C undoes
            ' that.
            If List複選択２C.Visible = False Then
                List複選択１C.Height = FromH3
                List複選択２C.Visible = True
                Retu3HyojiChk = False
            ElseIf List複選択１C.Visible = False Then
            End If

            If Retu3HyojiChk = False Then
                Retu3HyojiChk = True
                List複選択１C.Visible = False
                FromH3 = List複選択２C.Height
                ' The Top is saved here, before the next line overwrites it.
                FromT3 = List複選択２C.Top
                List複選択２C.Top = List複選択１C.Top
                ' For example, list ２C at Top 120 with Height 100 and list １C at Top 10 gives Top
                ' 10 and Height 210.
                List複選択２C.Height = FromT3 + FromH3 - List複選択１C.Top
            Else
                Retu3HyojiChk = False
                List複選択１C.Visible = True
                List複選択２C.Top = FromT3
                List複選択２C.Height = FromH3
            End If


        ElseIf JisyoDan = 3 Then
            If List複選択２C.Visible = False And List複選択３C.Visible = False Then
                List複選択１C.Height = FromH3
                List複選択２C.Visible = True
                List複選択３C.Visible = True
                Retu3HyojiChk = False
            ElseIf List複選択１C.Visible = False And List複選択３C.Visible = False Then
            ElseIf List複選択１C.Visible = False And List複選択２C.Visible = False Then
                ' List ３C was moved up by Retu3b and goes back to its saved place first.
                List複選択３C.Top = FromT3
                List複選択３C.Height = FromH3
                List複選択１C.Visible = True
                List複選択２C.Visible = True
                Retu3HyojiChk = False
            End If

            If Retu3HyojiChk = False Then
                Retu3HyojiChk = True
                List複選択１C.Visible = False
                List複選択３C.Visible = False
                FromH3 = List複選択２C.Height
                FromT3 = List複選択２C.Top
                List複選択２C.Top = List複選択１C.Top
                ' The new bottom edge is list ３C's bottom, which has not moved.
                List複選択２C.Height = List複選択３C.Top + List複選択３C.Height - List複選択１C.Top
            Else
                Retu3HyojiChk = False
                List複選択１C.Visible = True
                List複選択３C.Visible = True
                List複選択２C.Top = FromT3
                List複選択２C.Height = FromH3
            End If

        End If

Retu3_3:
        ' Scrolls list ２C back to its first item.
        List複選択２C.TopIndex = 0

        ' Stops control from running into Retu3b.
        Exit Sub


' Toggles list ３C over the C column. When JisyoDan is 2 there is no list ３C in the stack, so only
' the scroll reset runs.
Retu3b:
        If JisyoDan = 2 Then
        ElseIf JisyoDan = 3 Then
            If List複選択２C.Visible = False And List複選択３C.Visible = False Then
                List複選択１C.Height = FromH3
                List複選択２C.Visible = True
                List複選択３C.Visible = True
                Retu3HyojiChk = False
            ElseIf List複選択１C.Visible = False And List複選択３C.Visible = False Then
                ' List ２C was moved up by Retu3a and is restored before list ３C moves.
                List複選択２C.Top = FromT3
                List複選択２C.Height = FromH3
                List複選択１C.Visible = True
                List複選択３C.Visible = True
                Retu3HyojiChk = False
            ElseIf List複選択１C.Visible = False And List複選択２C.Visible = False Then
            End If

            If Retu3HyojiChk = False Then
                Retu3HyojiChk = True
                List複選択１C.Visible = False
                List複選択２C.Visible = False
                ' List ３C's height and Top are saved before its Top is overwritten.
                FromH3 = List複選択３C.Height
                FromT3 = List複選択３C.Top
                List複選択３C.Top = List複選択１C.Top
                ' For example, list ３C at Top 230 with Height 100 and list １C at Top 10 gives Top
                ' 10 and Height 320.
                List複選択３C.Height = FromT3 + FromH3 - List複選択１C.Top
            Else
                Retu3HyojiChk = False
                List複選択１C.Visible = True
                List複選択２C.Visible = True
                List複選択３C.Top = FromT3
                List複選択３C.Height = FromH3
            End If
        End If
Retu3_4:
        ' Scrolls list ３C back to its first item. This is the last block, so no Exit Sub is needed
        ' before End Sub.
        List複選択３C.TopIndex = 0

    End Sub

End Class
