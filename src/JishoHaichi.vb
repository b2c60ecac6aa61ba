''' <summary>
''' Lets the user choose which of nine list slots on tangoetcForm receives the entries of the
''' currently chosen dictionary, then closes itself. On load it moves to the shared coordinates. It
''' then disables, and clears the fill of, the buttons ruled out by the group menu item checked on
''' tangoetcForm and by JisyoDan. A button click copies rows of TangMemo for JisyoSentakuNo into the
''' matching list, stores a selection number, calls ボタン選択 and closes. Closing always hands the
''' enabled state and focus back to tangoetcForm.
''' </summary>
Public Class JishoHaichi

	Private Sub JishoHaichi_Load(sender As Object, e As EventArgs) Handles MyBase.Load

		' Position is read from the shared FormZahyoX and FormZahyoY only here, and this class
		' never writes them back.
		Me.Top = FormZahyoY
		Me.Left = FormZahyoX

		' Buttons 1–3, 4–6 and 7–9 act as three blocks, one per letter in the menu item names, and
		' blocks whose letter is absent are switched off. For two- and three-letter items,
		' JisyoDan 1, 2 or 3 keeps that many leading buttons of each included block. For example,
		' with the AC item checked and JisyoDan = 2, Buttons 1, 2, 7 and 8 stay enabled. Only the
		' first checked item in this chain is honoured.
		If tangoetcForm.グループＡMenuItem.Checked = True Then
			' With JisyoDan = 2 only Buttons 1 and 2 remain, and with 3 all of Buttons 1 to 3
			' remain.
			If JisyoDan = 2 Then
				Button3.Enabled = False
				Button4.Enabled = False
				Button5.Enabled = False
				Button6.Enabled = False
				Button7.Enabled = False
				Button8.Enabled = False
				Button9.Enabled = False
				' Color.FromName("Transparent") yields the known Transparent colour, so a disabled
				' button shows no fill of its own.
				Button3.BackColor = Color.FromName("Transparent")
				Button4.BackColor = Color.FromName("Transparent")
				Button5.BackColor = Color.FromName("Transparent")
				Button6.BackColor = Color.FromName("Transparent")
				Button7.BackColor = Color.FromName("Transparent")
				Button8.BackColor = Color.FromName("Transparent")
				Button9.BackColor = Color.FromName("Transparent")
			ElseIf JisyoDan = 3 Then
				Button4.Enabled = False
				Button5.Enabled = False
				Button6.Enabled = False
				Button7.Enabled = False
				Button8.Enabled = False
				Button9.Enabled = False
				Button4.BackColor = Color.FromName("Transparent")
				Button5.BackColor = Color.FromName("Transparent")
				Button6.BackColor = Color.FromName("Transparent")
				Button7.BackColor = Color.FromName("Transparent")
				Button8.BackColor = Color.FromName("Transparent")
				Button9.BackColor = Color.FromName("Transparent")
			End If


		ElseIf tangoetcForm.グループＢMenuItem.Checked = True Then
			' With JisyoDan = 2 only Buttons 4 and 5 remain.
			If JisyoDan = 2 Then
				Button1.Enabled = False
				Button2.Enabled = False
				Button3.Enabled = False
				Button6.Enabled = False
				Button7.Enabled = False
				Button8.Enabled = False
				Button9.Enabled = False
				Button1.BackColor = Color.FromName("Transparent")
				Button2.BackColor = Color.FromName("Transparent")
				Button3.BackColor = Color.FromName("Transparent")
				Button6.BackColor = Color.FromName("Transparent")
				Button7.BackColor = Color.FromName("Transparent")
				Button8.BackColor = Color.FromName("Transparent")
				Button9.BackColor = Color.FromName("Transparent")
			Else
				Button1.Enabled = False
				Button2.Enabled = False
				Button3.Enabled = False
				Button7.Enabled = False
				Button8.Enabled = False
				Button9.Enabled = False
				Button1.BackColor = Color.FromName("Transparent")
				Button2.BackColor = Color.FromName("Transparent")
				Button3.BackColor = Color.FromName("Transparent")
				Button7.BackColor = Color.FromName("Transparent")
				Button8.BackColor = Color.FromName("Transparent")
				Button9.BackColor = Color.FromName("Transparent")
			End If

		ElseIf tangoetcForm.グループＣMenuItem.Checked = True Then
			' With JisyoDan = 2 only Buttons 7 and 8 remain.
			If JisyoDan = 2 Then
				Button1.Enabled = False
				Button2.Enabled = False
				Button3.Enabled = False
				Button4.Enabled = False
				Button5.Enabled = False
				Button6.Enabled = False
				Button9.Enabled = False
				Button1.BackColor = Color.FromName("Transparent")
				Button2.BackColor = Color.FromName("Transparent")
				Button3.BackColor = Color.FromName("Transparent")
				Button4.BackColor = Color.FromName("Transparent")
				Button5.BackColor = Color.FromName("Transparent")
				Button6.BackColor = Color.FromName("Transparent")
				Button9.BackColor = Color.FromName("Transparent")
			Else
				' Any JisyoDan other than 2 leaves Buttons 7 to 9 usable.
				Button1.Enabled = False
				Button2.Enabled = False
				Button3.Enabled = False
				Button4.Enabled = False
				Button5.Enabled = False
				Button6.Enabled = False
				Button1.BackColor = Color.FromName("Transparent")
				Button2.BackColor = Color.FromName("Transparent")
				Button3.BackColor = Color.FromName("Transparent")
				Button4.BackColor = Color.FromName("Transparent")
				Button5.BackColor = Color.FromName("Transparent")
				Button6.BackColor = Color.FromName("Transparent")
			End If

		ElseIf tangoetcForm.グループＡＢMenuItem.Checked = True Then
			' JisyoDan = 1 keeps only the first button of the A and B blocks, Buttons 1 and 4.
			If JisyoDan = 1 Then
				Button2.Enabled = False
				Button3.Enabled = False
				Button5.Enabled = False
				Button6.Enabled = False
				Button7.Enabled = False
				Button8.Enabled = False
				Button9.Enabled = False
				Button2.BackColor = Color.FromName("Transparent")
				Button3.BackColor = Color.FromName("Transparent")
				Button5.BackColor = Color.FromName("Transparent")
				Button6.BackColor = Color.FromName("Transparent")
				Button7.BackColor = Color.FromName("Transparent")
				Button8.BackColor = Color.FromName("Transparent")
				Button9.BackColor = Color.FromName("Transparent")
			ElseIf JisyoDan = 2 Then
				Button3.Enabled = False
				Button6.Enabled = False
				Button7.Enabled = False
				Button8.Enabled = False
				Button9.Enabled = False
				Button3.BackColor = Color.FromName("Transparent")
				Button6.BackColor = Color.FromName("Transparent")
				Button7.BackColor = Color.FromName("Transparent")
				Button8.BackColor = Color.FromName("Transparent")
				Button9.BackColor = Color.FromName("Transparent")
			ElseIf JisyoDan = 3 Then
				' JisyoDan = 3 keeps Buttons 1 to 6 and removes only the C block.
				Button7.Enabled = False
				Button8.Enabled = False
				Button9.Enabled = False
				Button7.BackColor = Color.FromName("Transparent")
				Button8.BackColor = Color.FromName("Transparent")
				Button9.BackColor = Color.FromName("Transparent")
			End If

		ElseIf tangoetcForm.グループＡＣMenuItem.Checked = True Then
			' JisyoDan 1, 2 and 3 keep Buttons 1 and 7; Buttons 1, 2, 7 and 8; and Buttons 1 to 3
			' and 7 to 9 respectively.
			If JisyoDan = 1 Then
				Button2.Enabled = False
				Button3.Enabled = False
				Button4.Enabled = False
				Button5.Enabled = False
				Button6.Enabled = False
				Button8.Enabled = False
				Button9.Enabled = False
				Button2.BackColor = Color.FromName("Transparent")
				Button3.BackColor = Color.FromName("Transparent")
				Button4.BackColor = Color.FromName("Transparent")
				Button5.BackColor = Color.FromName("Transparent")
				Button6.BackColor = Color.FromName("Transparent")
				Button8.BackColor = Color.FromName("Transparent")
				Button9.BackColor = Color.FromName("Transparent")
			ElseIf JisyoDan = 2 Then
				Button3.Enabled = False
				Button4.Enabled = False
				Button5.Enabled = False
				Button6.Enabled = False
				Button9.Enabled = False
				Button3.BackColor = Color.FromName("Transparent")
				Button4.BackColor = Color.FromName("Transparent")
				Button5.BackColor = Color.FromName("Transparent")
				Button6.BackColor = Color.FromName("Transparent")
				Button9.BackColor = Color.FromName("Transparent")
			ElseIf JisyoDan = 3 Then
				Button4.Enabled = False
				Button5.Enabled = False
				Button6.Enabled = False
				Button4.BackColor = Color.FromName("Transparent")
				Button5.BackColor = Color.FromName("Transparent")
				Button6.BackColor = Color.FromName("Transparent")
			End If

		ElseIf tangoetcForm.グループＢＣMenuItem.Checked = True Then
			' JisyoDan 1, 2 and 3 keep Buttons 4 and 7; Buttons 4, 5, 7 and 8; and Buttons 4 to 9
			' respectively.
			If JisyoDan = 1 Then
				Button1.Enabled = False
				Button2.Enabled = False
				Button3.Enabled = False
				Button5.Enabled = False
				Button6.Enabled = False
				Button8.Enabled = False
				Button9.Enabled = False
				Button1.BackColor = Color.FromName("Transparent")
				Button2.BackColor = Color.FromName("Transparent")
				Button3.BackColor = Color.FromName("Transparent")
				Button5.BackColor = Color.FromName("Transparent")
				Button6.BackColor = Color.FromName("Transparent")
				Button8.BackColor = Color.FromName("Transparent")
				Button9.BackColor = Color.FromName("Transparent")
			ElseIf JisyoDan = 2 Then
				Button1.Enabled = False
				Button2.Enabled = False
				Button3.Enabled = False
				Button6.Enabled = False
				Button9.Enabled = False
				Button1.BackColor = Color.FromName("Transparent")
				Button2.BackColor = Color.FromName("Transparent")
				Button3.BackColor = Color.FromName("Transparent")
				Button6.BackColor = Color.FromName("Transparent")
				Button9.BackColor = Color.FromName("Transparent")
			ElseIf JisyoDan = 3 Then
				Button1.Enabled = False
				Button2.Enabled = False
				Button3.Enabled = False
				Button1.BackColor = Color.FromName("Transparent")
				Button2.BackColor = Color.FromName("Transparent")
				Button3.BackColor = Color.FromName("Transparent")
			End If

		ElseIf tangoetcForm.グループＡＢＣMenuItem.Checked = True Then
			' JisyoDan = 1 keeps Buttons 1, 4 and 7, the first of each block.
			If JisyoDan = 1 Then
				Button2.Enabled = False
				Button3.Enabled = False
				Button5.Enabled = False
				Button6.Enabled = False
				Button8.Enabled = False
				Button9.Enabled = False
				Button2.BackColor = Color.FromName("Transparent")
				Button3.BackColor = Color.FromName("Transparent")
				Button5.BackColor = Color.FromName("Transparent")
				Button6.BackColor = Color.FromName("Transparent")
				Button8.BackColor = Color.FromName("Transparent")
				Button9.BackColor = Color.FromName("Transparent")
			ElseIf JisyoDan = 2 Then
				' JisyoDan = 2 removes only the third button of each block, and the empty branch
				' for 3 leaves all nine enabled.
				Button3.Enabled = False
				Button6.Enabled = False
				Button9.Enabled = False
				Button3.BackColor = Color.FromName("Transparent")
				Button6.BackColor = Color.FromName("Transparent")
				Button9.BackColor = Color.FromName("Transparent")
			ElseIf JisyoDan = 3 Then

			End If

		End If

	End Sub

	Private Sub JishoHaichi_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

		' Runs on every close, whether from a slot button or the window's own close box, making
		' tangoetcForm enabled, shown in the taskbar and active again.
		tangoetcForm.ShowInTaskbar = True
		tangoetcForm.Enabled = True
		tangoetcForm.Activate()
		' TopMost is set only when that menu item's text is "★", and otherwise it is left as it
		' is.
		If tangoetcForm.最前面MenuItem.Text = "★" Then
			tangoetcForm.TopMost = True
		End If

	End Sub

	''' <summary>
	''' One handler serves all nine buttons, and the sender's Tag value, not the button itself,
	''' picks the target list and selection variable.
	''' </summary>
	Private Sub 辞書配置_Click(sender As Object, e As EventArgs) Handles Button9.Click, Button8.Click, Button7.Click, Button6.Click, Button5.Click, Button4.Click, Button3.Click, Button2.Click, Button1.Click
        ' 辞書No is taken from JisyoSentakuNo in each case, so the TangMemo row read and the stored
        ' selection number come from the same value.
        Dim 辞書No As Integer
        Dim i2 As Integer

		' sender is typed Object, so .tag is resolved by late binding before being compared with
		' the integer cases. A Tag outside 1 to 9 changes no list but still runs ボタン選択 and closes
		' the form.
		Select Case sender.tag
			Case 1
                ' Clearing first makes the list hold only the new dictionary's entries instead of
                ' appending to earlier ones.
                tangoetcForm.List複選択１.Items.Clear()
                辞書No = JisyoSentakuNo
                ' The stored number is one more than the row index, so JisyoSentakuNo = 4 reads
                ' TangMemo(4, …) and sets SentakuNo to 5.
                SentakuNo = 辞書No + 1
                ' At most 200 entries are copied, starting at column 1, and column 0 is never
                ' read.
                For i2 = 1 To 200
                    ' A cell equal to the star-row marker ends the dictionary and is not added. If
                    ' column 1 already holds it, the list stays empty; with no marker, all 200
                    ' cells are added.
                    If TangMemo(辞書No, i2) = "★★★★★★★★★★★★★★★★★★★★" Then
                        Exit For
                    Else
                        tangoetcForm.List複選択１.Items.Add(TangMemo(辞書No, i2))
                    End If
                Next
			' Same steps as tag 1, but targeting the second unsuffixed list and SentakuNo2.
			Case 2
				tangoetcForm.List複選択２.Items.Clear()
                辞書No = JisyoSentakuNo
                SentakuNo2 = 辞書No + 1
                For i2 = 1 To 200
                    If TangMemo(辞書No, i2) = "★★★★★★★★★★★★★★★★★★★★" Then
                        Exit For
                    Else
                        tangoetcForm.List複選択２.Items.Add(TangMemo(辞書No, i2))
                    End If
                Next
			' Same steps targeting the third unsuffixed list and SentakuNo3.
			Case 3
				tangoetcForm.List複選択３.Items.Clear()
                辞書No = JisyoSentakuNo
                SentakuNo3 = 辞書No + 1
                For i2 = 1 To 200
                    If TangMemo(辞書No, i2) = "★★★★★★★★★★★★★★★★★★★★" Then
                        Exit For
                    Else
                        tangoetcForm.List複選択３.Items.Add(TangMemo(辞書No, i2))
                    End If
                Next
			' Tags 4 to 6 fill the B-suffixed lists and set the matching B-suffixed selection
			' numbers, using the same row-copy loop.
			Case 4
                tangoetcForm.List複選択１B.Items.Clear()
                辞書No = JisyoSentakuNo
                SentakuNoB = 辞書No + 1
                For i2 = 1 To 200
                    If TangMemo(辞書No, i2) = "★★★★★★★★★★★★★★★★★★★★" Then
                        Exit For
                    Else
                        tangoetcForm.List複選択１B.Items.Add(TangMemo(辞書No, i2))
                    End If
                Next
            Case 5
                tangoetcForm.List複選択２B.Items.Clear()
                辞書No = JisyoSentakuNo
                SentakuNo2B = 辞書No + 1
                For i2 = 1 To 200
                    If TangMemo(辞書No, i2) = "★★★★★★★★★★★★★★★★★★★★" Then
                        Exit For
                    Else
                        tangoetcForm.List複選択２B.Items.Add(TangMemo(辞書No, i2))
                    End If
                Next
			Case 6
                tangoetcForm.List複選択３B.Items.Clear()
                辞書No = JisyoSentakuNo
                SentakuNo3B = 辞書No + 1
                For i2 = 1 To 200
                    If TangMemo(辞書No, i2) = "★★★★★★★★★★★★★★★★★★★★" Then
                        Exit For
                    Else
                        tangoetcForm.List複選択３B.Items.Add(TangMemo(辞書No, i2))
                    End If
                Next
			' Tags 7 to 9 fill the C-suffixed lists and set the C-suffixed selection numbers in
			' the same way.
			Case 7
                tangoetcForm.List複選択１C.Items.Clear()
                辞書No = JisyoSentakuNo
                SentakuNoC = 辞書No + 1
                For i2 = 1 To 200
                    If TangMemo(辞書No, i2) = "★★★★★★★★★★★★★★★★★★★★" Then
                        Exit For
                    Else
                        tangoetcForm.List複選択１C.Items.Add(TangMemo(辞書No, i2))
                    End If
                Next
            ' Second C list, with SentakuNo2C again one more than the row index.
            Case 8
                tangoetcForm.List複選択２C.Items.Clear()
                辞書No = JisyoSentakuNo
                SentakuNo2C = 辞書No + 1
                For i2 = 1 To 200
                    If TangMemo(辞書No, i2) = "★★★★★★★★★★★★★★★★★★★★" Then
                        Exit For
                    Else
                        tangoetcForm.List複選択２C.Items.Add(TangMemo(辞書No, i2))
                    End If
                Next
			' Third C list and SentakuNo3C, ending the nine cases.
			Case 9
                tangoetcForm.List複選択３C.Items.Clear()
                辞書No = JisyoSentakuNo
                SentakuNo3C = 辞書No + 1
                For i2 = 1 To 200
                    If TangMemo(辞書No, i2) = "★★★★★★★★★★★★★★★★★★★★" Then
                        Exit For
                    Else
                        tangoetcForm.List複選択３C.Items.Add(TangMemo(辞書No, i2))
                    End If
                Next
        End Select

        ' ボタン選択 is called after the target list and its selection number are updated, so it sees
        ' the new values, and it runs for every tag.
        Call ボタン選択()

        ' Closing raises the FormClosing handler above, which returns control to tangoetcForm.
        Me.Close()

    End Sub

End Class
