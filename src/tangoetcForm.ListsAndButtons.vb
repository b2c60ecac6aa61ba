' Serves the form's multi-selection list boxes and its dictionary edit and select buttons. A right
' click on a list with items selected joins their text, puts it on the clipboard and calls 貼付 or
' 貼付２. A right click with nothing selected instead toggles an enlarged layout: the other lists in
' the column are hidden, the clicked list is stretched over them, and its old Top and Height are
' saved in a FromT/FromH pair so the next empty right click can restore them. The edit buttons
' copy one TangMemo row into Nyuryoku's text boxes, disable this form and show Nyuryoku. The
' select buttons toggle between clearing and selecting every item of one A list.
Partial Public Class tangoetcForm

    ''' <summary>
    ''' Text of the last right-click selection, items joined by CRLF. It is reset to empty at the
    ''' start of every MouseUp, so it only carries data from the joining loop to the clipboard call
    ''' in the same handler.
    ''' </summary>
    Private Copype As String
    ''' <summary>
    ''' The same selected items joined by "★★★" instead of line breaks. It is built alongside Copype
    ''' and follows the same rule for the last item.
    ''' </summary>
    Private Copype2 As String
    ''' <summary>
    ''' Each flag is True while its list is enlarged, and the next empty right click restores that
    ''' list. Retu1 belongs to the A lists, Retu2 to the B lists and Retu3 to the C lists.
    ''' </summary>
    Private Retu1HyojiChk As Boolean
    Private Retu2HyojiChk As Boolean
    Private Retu3HyojiChk As Boolean
    ''' <summary>
    ''' Top and Height of List複選択３ saved just before it is enlarged. They are written back when
    ''' Retu1HyojiChk is cleared again.
    ''' </summary>
    Private FromH1 As Integer
    Private FromT1 As Integer
    ''' <summary>
    ''' Saved Top and Height for the B column. Both the List複選択２B handler and the List複選択３B handler
    ''' write this one pair, and both are guarded by the same Retu2HyojiChk flag.
    ''' </summary>
    Private FromH2 As Integer
    Private FromT2 As Integer
    ''' <summary>
    ''' Saved Top and Height for the C column. Both the List複選択２C handler and the List複選択３C handler
    ''' share this pair under Retu3HyojiChk.
    ''' </summary>
    Private FromH3 As Integer
    Private FromT3 As Integer

    ''' <summary>
    ''' Right click copies the selection and pastes it, or, with no selection, enlarges or restores
    ''' this list within the B column. Left clicks and other buttons only leave Copype and Copype2
    ''' empty.
    ''' </summary>
    Private Sub List複選択２B_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles List複選択２B.MouseUp
        Dim i As Integer

        Copype = ""
        Copype2 = ""
        Select Case e.Button
            Case MouseButtons.Left
                Exit Select
            Case MouseButtons.Right
                ' Any right-click action needs PassWord to equal PassS, PassY and PassM joined
                ' together. Otherwise a message is shown and the selection is cleared, so nothing
                ' is left highlighted from the blocked attempt.
                If PassWord <> PassS & PassY & PassM Then
                    MessageBox.Show("体験版なので制限しています。" & vbCr, "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    List複選択２B.SelectedItems.Clear()
                    Exit Select
                End If
                If List複選択２B.SelectedItems.Count > 0 Then
                    For i = 0 To List複選択２B.SelectedItems.Count - 1
                        ' When HyojiChk is False, the last item gets no trailing separator; when
                        ' it is True, every item gets one. For items "a" and "b", False gives "a"
                        ' CRLF "b", and True gives "a" CRLF "b" CRLF.
                        If Not HyojiChk Then
                            If i = List複選択２B.SelectedItems.Count - 1 Then
                                Copype = Copype & List複選択２B.SelectedItems(i).ToString
                                Copype2 = Copype2 & List複選択２B.SelectedItems(i).ToString
                            Else
                                Copype = Copype & List複選択２B.SelectedItems(i).ToString & vbCrLf
                                Copype2 = Copype2 & List複選択２B.SelectedItems(i).ToString & "★★★"
                            End If
                        Else
                            Copype = Copype & List複選択２B.SelectedItems(i).ToString & vbCrLf
                            Copype2 = Copype2 & List複選択２B.SelectedItems(i).ToString & "★★★"
                        End If
                    Next i
                    ' Scrolls the list back to its first row after the selection has been read.
                    List複選択２B.TopIndex = 0
                Else
                    ' With JisyoDan = 1 there are no other lists in the column to cover, so an
                    ' empty right click only shows a message.
                    If JisyoDan = 1 Then
                        MessageBox.Show("選択行がありません。", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ElseIf Retu2HyojiChk = False Then
                        Retu2HyojiChk = True
                        ' With two lists, 1B is hidden and 2B moves up to 1B's top while its
                        ' bottom edge stays where it was. For 1B.Top = 10, 2B.Top = 110 and
                        ' 2B.Height = 90, 2B becomes Top 10 and Height 110 + 90 - 10 = 190.
                        If JisyoDan = 2 Then
                            List複選択１B.Visible = False
                            FromH2 = List複選択２B.Height
                            FromT2 = List複選択２B.Top
                            List複選択２B.Top = List複選択１B.Top
                            List複選択２B.Height = FromT2 + FromH2 - List複選択１B.Top
                        ElseIf JisyoDan = 3 Then
                            List複選択１B.Visible = False
                            List複選択３B.Visible = False
                            FromH2 = List複選択２B.Height
                            FromT2 = List複選択２B.Top
                            List複選択２B.Top = List複選択１B.Top
                            List複選択２B.Height = List複選択３B.Top + List複選択３B.Height - List複選択１B.Top
                        End If
                    Else
                        ' Second empty right click: shows the hidden lists again and puts back the
                        ' Top and Height saved in FromT2 and FromH2.
                        Retu2HyojiChk = False
                        If JisyoDan = 2 Then
                            List複選択１B.Visible = True
                            List複選択２B.Top = FromT2
                            List複選択２B.Height = FromH2
                        ElseIf JisyoDan = 3 Then
                            List複選択１B.Visible = True
                            List複選択３B.Visible = True
                            List複選択２B.Top = FromT2
                            List複選択２B.Height = FromH2
                        End If
                    End If
                    List複選択２B.TopIndex = 0
                    ' Leaves the handler before the clipboard and paste steps, since there is no
                    ' selected text to paste.
                    Exit Select
                End If
                ' TopMost is dropped so another window can come to the front for the paste.
                ' HyojiChk is reset before the branch below, so the branch is decided by AppHenChk
                ' alone: 貼付２ runs only when AppHenChk is True.
                TopMost = False
                HyojiChk = False
                ' Passing True asks the clipboard to keep the text even after this application
                ' exits.
                System.Windows.Forms.Clipboard.SetDataObject(Copype, True)
                List複選択２B.SelectedItems.Clear()
                ' Lets pending window messages, such as the repaint for the cleared selection, be
                ' processed before the paste routine runs.
                Application.DoEvents()
                If AppHenChk = False And HyojiChk = False Then
                    貼付()
                Else
                    貼付２()
                End If
                Exit Select
            Case Else
                Exit Select
        End Select
    End Sub

    ''' <summary>
    ''' Gives the list focus as soon as the mouse pointer moves over it, without needing a click.
    ''' </summary>
    Private Sub List複選択２C_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles List複選択２C.MouseEnter
        List複選択２C.Select()
    End Sub

    ''' <summary>
    ''' Same flow as the List複選択２B handler, applied to the C column. It uses Retu3HyojiChk, FromT3
    ''' and FromH3 for the enlarge and restore toggle.
    ''' </summary>
    Private Sub List複選択２C_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles List複選択２C.MouseUp
        Dim i As Integer

        Copype = ""
        Copype2 = ""
        Select Case e.Button
            Case MouseButtons.Left
                Exit Select
            Case MouseButtons.Right
                ' Trial restriction: the right-click action runs only when PassWord matches PassS,
                ' PassY and PassM joined together.
                If PassWord <> PassS & PassY & PassM Then
                    MessageBox.Show("体験版なので制限しています。" & vbCr, "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    List複選択２C.SelectedItems.Clear()
                    Exit Select
                End If
                If List複選択２C.SelectedItems.Count > 0 Then
                    For i = 0 To List複選択２C.SelectedItems.Count - 1
                        ' Builds the same joined text as in the 2B handler: the last item gets a
                        ' trailing separator only when HyojiChk is True.
                        If Not HyojiChk Then
                            If i = List複選択２C.SelectedItems.Count - 1 Then
                                Copype = Copype & List複選択２C.SelectedItems(i).ToString
                                Copype2 = Copype2 & List複選択２C.SelectedItems(i).ToString
                            Else
                                Copype = Copype & List複選択２C.SelectedItems(i).ToString & vbCrLf
                                Copype2 = Copype2 & List複選択２C.SelectedItems(i).ToString & "★★★"
                            End If
                        Else
                            Copype = Copype & List複選択２C.SelectedItems(i).ToString & vbCrLf
                            Copype2 = Copype2 & List複選択２C.SelectedItems(i).ToString & "★★★"
                        End If
                    Next i
                    List複選択２C.TopIndex = 0
                Else
                    If JisyoDan = 1 Then
                        MessageBox.Show("選択行がありません。", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ElseIf Retu3HyojiChk = False Then
                        Retu3HyojiChk = True
                        ' Hides 1C and stretches 2C from 1C's top to 2C's own former bottom edge,
                        ' FromT3 + FromH3.
                        If JisyoDan = 2 Then
                            List複選択１C.Visible = False
                            FromH3 = List複選択２C.Height
                            FromT3 = List複選択２C.Top
                            List複選択２C.Top = List複選択１C.Top
                            List複選択２C.Height = FromT3 + FromH3 - List複選択１C.Top
                        ElseIf JisyoDan = 3 Then
                            List複選択１C.Visible = False
                            List複選択３C.Visible = False
                            FromH3 = List複選択２C.Height
                            FromT3 = List複選択２C.Top
                            List複選択２C.Top = List複選択１C.Top
                            List複選択２C.Height = List複選択３C.Top + List複選択３C.Height - List複選択１C.Top
                        End If
                    Else
                        ' Restores the saved geometry of 2C and shows the lists that were hidden.
                        Retu3HyojiChk = False
                        If JisyoDan = 2 Then
                            List複選択１C.Visible = True
                            List複選択２C.Top = FromT3
                            List複選択２C.Height = FromH3
                        ElseIf JisyoDan = 3 Then
                            List複選択１C.Visible = True
                            List複選択３C.Visible = True
                            List複選択２C.Top = FromT3
                            List複選択２C.Height = FromH3
                        End If
                    End If
                    List複選択２C.TopIndex = 0
                    Exit Select
                End If
                TopMost = False
                HyojiChk = False
                System.Windows.Forms.Clipboard.SetDataObject(Copype, True)
                List複選択２C.SelectedItems.Clear()
                Application.DoEvents()
                ' HyojiChk was just set to False, so only AppHenChk decides which paste routine
                ' runs.
                If AppHenChk = False And HyojiChk = False Then
                    貼付()
                Else
                    貼付２()
                End If
                Exit Select
            Case Else
                Exit Select
        End Select
    End Sub

    ''' <summary>
    ''' Gives the list focus when the mouse pointer enters it.
    ''' </summary>
    Private Sub List複選択３_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles List複選択３.MouseEnter
        List複選択３.Select()
    End Sub

    ''' <summary>
    ''' Right-click handler for the bottom list of the A column, tracked by Retu1HyojiChk and the
    ''' FromT1/FromH1 pair.
    ''' </summary>
    Private Sub List複選択３_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles List複選択３.MouseUp
        Dim i As Integer

        Copype = ""
        Copype2 = ""
        Select Case e.Button
            Case MouseButtons.Left
                Exit Select
            Case MouseButtons.Right
                ' Unlike the other lists, the trial block here applies only when SentakuNo > 1 as
                ' well. With SentakuNo at 1 or below, copying from this list is allowed even when
                ' the password does not match.
                If PassWord <> PassS & PassY & PassM And SentakuNo > 1 Then
                    MessageBox.Show("体験版なので制限しています。" & vbCr, "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    List複選択３.SelectedItems.Clear()
                    Exit Select
                End If
                If List複選択３.SelectedItems.Count > 0 Then
                    For i = 0 To List複選択３.SelectedItems.Count - 1
                        ' When HyojiChk is False the last item has no trailing CRLF or "★★★"; when
                        ' it is True every item gets one.
                        If Not HyojiChk Then
                            If i = List複選択３.SelectedItems.Count - 1 Then
                                Copype = Copype & List複選択３.SelectedItems(i).ToString
                                Copype2 = Copype2 & List複選択３.SelectedItems(i).ToString
                            Else
                                Copype = Copype & List複選択３.SelectedItems(i).ToString & vbCrLf
                                Copype2 = Copype2 & List複選択３.SelectedItems(i).ToString & "★★★"
                            End If
                        Else
                            Copype = Copype & List複選択３.SelectedItems(i).ToString & vbCrLf
                            Copype2 = Copype2 & List複選択３.SelectedItems(i).ToString & "★★★"
                        End If
                    Next i
                    List複選択３.TopIndex = 0
                Else
                    If JisyoDan = 1 Then
                        MessageBox.Show("選択行がありません。", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ElseIf Retu1HyojiChk = False Then
                        Retu1HyojiChk = True
                        ' With JisyoDan = 2 the layout is left as it is; only Retu1HyojiChk
                        ' changes.
                        If JisyoDan = 2 Then
                        ElseIf JisyoDan = 3 Then
                            List複選択１.Visible = False
                            List複選択２.Visible = False
                            ' List複選択３ is the lowest list, so its bottom edge is kept. Its top
                            ' moves up to List複選択１.Top, and its height grows by the difference
                            ' between the two tops.
                            FromH1 = List複選択３.Height
                            FromT1 = List複選択３.Top
                            List複選択３.Top = List複選択１.Top
                            List複選択３.Height = FromT1 + FromH1 - List複選択１.Top
                        End If
                    Else
                        Retu1HyojiChk = False
                        If JisyoDan = 2 Then
                        ElseIf JisyoDan = 3 Then
                            ' Shows the two upper lists again and puts back List複選択３'s saved Top
                            ' and Height.
                            List複選択１.Visible = True
                            List複選択２.Visible = True
                            List複選択３.Top = FromT1
                            List複選択３.Height = FromH1
                        End If
                    End If
                    List複選択３.TopIndex = 0
                    Exit Select
                End If
                TopMost = False
                HyojiChk = False
                System.Windows.Forms.Clipboard.SetDataObject(Copype, True)
                List複選択３.SelectedItems.Clear()
                Application.DoEvents()
                ' HyojiChk is False at this point, so 貼付２ is called only when AppHenChk is True.
                If AppHenChk = False And HyojiChk = False Then
                    貼付()
                Else
                    貼付２()
                End If
                Exit Select
            Case Else
                Exit Select
        End Select
    End Sub

    ''' <summary>
    ''' Gives the list focus when the mouse pointer enters it.
    ''' </summary>
    Private Sub List複選択３B_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles List複選択３B.MouseEnter
        List複選択３B.Select()
    End Sub

    ''' <summary>
    ''' Right-click handler for the bottom list of the B column. It shares Retu2HyojiChk and
    ''' FromT2/FromH2 with the List複選択２B handler.
    ''' </summary>
    Private Sub List複選択３B_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles List複選択３B.MouseUp
        Dim i As Integer

        Copype = ""
        Copype2 = ""
        Select Case e.Button
            Case MouseButtons.Left
                Exit Select
            Case MouseButtons.Right
                If PassWord <> PassS & PassY & PassM Then
                    MessageBox.Show("体験版なので制限しています。" & vbCr, "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    List複選択３B.SelectedItems.Clear()
                    Exit Select
                End If
                If List複選択３B.SelectedItems.Count > 0 Then
                    For i = 0 To List複選択３B.SelectedItems.Count - 1
                        ' Each item is joined into both strings; the last item gets a trailing
                        ' separator only when HyojiChk is True.
                        If Not HyojiChk Then
                            If i = List複選択３B.SelectedItems.Count - 1 Then
                                Copype = Copype & List複選択３B.SelectedItems(i).ToString
                                Copype2 = Copype2 & List複選択３B.SelectedItems(i).ToString
                            Else
                                Copype = Copype & List複選択３B.SelectedItems(i).ToString & vbCrLf
                                Copype2 = Copype2 & List複選択３B.SelectedItems(i).ToString & "★★★"
                            End If
                        Else
                            Copype = Copype & List複選択３B.SelectedItems(i).ToString & vbCrLf
                            Copype2 = Copype2 & List複選択３B.SelectedItems(i).ToString & "★★★"
                        End If
                    Next i
                    List複選択３B.TopIndex = 0
                Else
                    If JisyoDan = 1 Then
                        MessageBox.Show("選択行がありません。", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ElseIf Retu2HyojiChk = False Then
                        Retu2HyojiChk = True
                        ' With JisyoDan = 2 the layout is left as it is; only Retu2HyojiChk flips.
                        If JisyoDan = 2 Then
                        ElseIf JisyoDan = 3 Then
                            List複選択１B.Visible = False
                            List複選択２B.Visible = False
                            ' Saves 3B's geometry, then stretches 3B upward to 1B's top while
                            ' keeping its own bottom edge.
                            FromH2 = List複選択３B.Height
                            FromT2 = List複選択３B.Top
                            List複選択３B.Top = List複選択１B.Top
                            List複選択３B.Height = FromT2 + FromH2 - List複選択１B.Top
                        End If
                    Else
                        Retu2HyojiChk = False
                        If JisyoDan = 2 Then
                        ElseIf JisyoDan = 3 Then
                            ' Shows the hidden upper lists again and restores 3B from FromT2 and
                            ' FromH2.
                            List複選択１B.Visible = True
                            List複選択２B.Visible = True
                            List複選択３B.Top = FromT2
                            List複選択３B.Height = FromH2
                        End If
                    End If
                    List複選択３B.TopIndex = 0
                    Exit Select
                End If
                TopMost = False
                HyojiChk = False
                ' The clipboard keeps the text after the application exits. The selection is then
                ' cleared before the paste routine runs.
                System.Windows.Forms.Clipboard.SetDataObject(Copype, True)
                List複選択３B.SelectedItems.Clear()
                Application.DoEvents()
                If AppHenChk = False And HyojiChk = False Then
                    貼付()
                Else
                    貼付２()
                End If
                Exit Select
            Case Else
                Exit Select
        End Select
    End Sub

    Private Sub List複選択３C_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles List複選択３C.MouseEnter
        List複選択３C.Select()
    End Sub

    ''' <summary>
    ''' Right-click handler for the bottom list of the C column. It shares Retu3HyojiChk and
    ''' FromT3/FromH3 with the List複選択２C handler.
    ''' </summary>
    Private Sub List複選択３C_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles List複選択３C.MouseUp
        Dim i As Integer

        Copype = ""
        Copype2 = ""
        Select Case e.Button
            Case MouseButtons.Left
                Exit Select
            Case MouseButtons.Right
                If PassWord <> PassS & PassY & PassM Then
                    MessageBox.Show("体験版なので制限しています。" & vbCr, "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    List複選択３C.SelectedItems.Clear()
                    Exit Select
                End If
                If List複選択３C.SelectedItems.Count > 0 Then
                    For i = 0 To List複選択３C.SelectedItems.Count - 1
                        ' Joins the selected items with CRLF and with "★★★"; a trailing separator
                        ' after the last item appears only when HyojiChk is True.
                        If Not HyojiChk Then
                            If i = List複選択３C.SelectedItems.Count - 1 Then
                                Copype = Copype & List複選択３C.SelectedItems(i).ToString
                                Copype2 = Copype2 & List複選択３C.SelectedItems(i).ToString
                            Else
                                Copype = Copype & List複選択３C.SelectedItems(i).ToString & vbCrLf
                                Copype2 = Copype2 & List複選択３C.SelectedItems(i).ToString & "★★★"
                            End If
                        Else
                            Copype = Copype & List複選択３C.SelectedItems(i).ToString & vbCrLf
                            Copype2 = Copype2 & List複選択３C.SelectedItems(i).ToString & "★★★"
                        End If
                    Next i
                    List複選択３C.TopIndex = 0
                Else
                    If JisyoDan = 1 Then
                        MessageBox.Show("選択行がありません。", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ElseIf Retu3HyojiChk = False Then
                        Retu3HyojiChk = True
                        ' With JisyoDan = 2 no control moves; only Retu3HyojiChk flips.
                        If JisyoDan = 2 Then
                        ElseIf JisyoDan = 3 Then
                            List複選択１C.Visible = False
                            List複選択２C.Visible = False
                            ' Saves 3C's geometry, hides the two upper lists and stretches 3C from
                            ' 1C's top down to its own old bottom edge.
                            FromH3 = List複選択３C.Height
                            FromT3 = List複選択３C.Top
                            List複選択３C.Top = List複選択１C.Top
                            List複選択３C.Height = FromT3 + FromH3 - List複選択１C.Top
                        End If
                    Else
                        Retu3HyojiChk = False
                        If JisyoDan = 2 Then
                        ElseIf JisyoDan = 3 Then
                            ' Shows the upper lists again and puts back 3C's saved Top and Height.
                            List複選択１C.Visible = True
                            List複選択２C.Visible = True
                            List複選択３C.Top = FromT3
                            List複選択３C.Height = FromH3
                        End If
                    End If
                    List複選択３C.TopIndex = 0
                    Exit Select
                End If
                TopMost = False
                HyojiChk = False
                System.Windows.Forms.Clipboard.SetDataObject(Copype, True)
                List複選択３C.SelectedItems.Clear()
                Application.DoEvents()
                ' Because HyojiChk was reset just above, the choice between 貼付 and 貼付２ depends
                ' only on AppHenChk.
                If AppHenChk = False And HyojiChk = False Then
                    貼付()
                Else
                    貼付２()
                End If
                Exit Select
            Case Else
                Exit Select
        End Select
    End Sub

    ''' <summary>
    ''' One handler serves three buttons and tells them apart by their Tag. It loads the chosen
    ''' TangMemo row into Nyuryoku and hands control over to that form.
    ''' </summary>
    Private Sub Button辞書編集_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button辞書編集.Click, Button辞書編集3.Click, Button辞書編集2.Click
        Dim SentakuNo1 As Integer
        Dim GyoNo As Integer

        SentakuNo1 = 0
        GyoNo = 0
        ' Editing is blocked in the trial state and when HAYAIMONOGATI is False. Either check
        ' exits before any text box is touched.
        If PassWord <> PassS & PassY & PassM Then
            MessageBox.Show("体験版なので制限しています。" & vbCr, "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If Not HAYAIMONOGATI Then
            MessageBox.Show("優先権が無いので編集できません。", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Nyuryoku.TextBox2.Text = ""
        ' sender is typed as Object, so .tag is read through late binding. A Tag of 1, 2 or 3
        ' picks SentakuNo, SentakuNo2 or SentakuNo3, minus one, as the row index. Any other Tag
        ' leaves the index at 0.
        If sender.tag = 1 Then
            SentakuNo1 = SentakuNo - 1
        ElseIf sender.tag = 2 Then
            SentakuNo1 = SentakuNo2 - 1
        ElseIf sender.tag = 3 Then
            SentakuNo1 = SentakuNo3 - 1
        End If
        ' Stores the chosen row index in JisyoSentakuNo, so it is still known after this handler
        ' returns.
        JisyoSentakuNo = SentakuNo1
        ' Column 0 holds a string whose text after the first eight characters goes into TextBox1.
        ' An entry of exactly eight characters clears the box, and Mid also gives an empty string
        ' for shorter entries.
        If Len(TangMemo(SentakuNo1, 0)) = 8 Then
            Nyuryoku.TextBox1.Text = ""
        Else
            Nyuryoku.TextBox1.Text = Mid(TangMemo(SentakuNo1, 0), 9)
        End If
        ' Columns 1 to 200 are joined with CRLF until the "★" row sentinel is reached. For columns
        ' "x", "y" followed by the sentinel, TextBox2 gets "x" CRLF "y", with no line break after
        ' the last line.
        For GyoNo = 1 To 200
            If TangMemo(SentakuNo1, GyoNo) = "★★★★★★★★★★★★★★★★★★★★" Then
                Exit For
            Else
                ' Column 200 is the last one read, so it is appended without a line break and
                ' column 201 is never looked at.
                If GyoNo = 200 Then
                    Nyuryoku.TextBox2.Text += TangMemo(SentakuNo1, GyoNo)
                Else
                    If TangMemo(SentakuNo1, GyoNo + 1) = "★★★★★★★★★★★★★★★★★★★★" Then
                        Nyuryoku.TextBox2.Text += TangMemo(SentakuNo1, GyoNo)
                    Else
                        Nyuryoku.TextBox2.Text += TangMemo(SentakuNo1, GyoNo) & vbCrLf
                    End If
                End If
            End If
        Next GyoNo
        ' This form is disabled and hidden from the taskbar, so only Nyuryoku takes input. Show is
        ' not modal, so this handler returns straight away.
        ShowInTaskbar = False
        Me.Enabled = False
        TopMost = False
        Nyuryoku.Show()
    End Sub

    ''' <summary>
    ''' Same steps as Button辞書編集_Click, but the Tag picks SentakuNoB, SentakuNo2B or SentakuNo3B to
    ''' find the TangMemo row.
    ''' </summary>
    Private Sub Button辞書編集B_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button辞書編集B.Click, Button辞書編集3B.Click, Button辞書編集2B.Click
        Dim SentakuNo1 As Integer
        Dim GyoNo As Integer

        SentakuNo1 = 0
        GyoNo = 0
        If PassWord <> PassS & PassY & PassM Then
            MessageBox.Show("体験版なので制限しています。" & vbCr, "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If Not HAYAIMONOGATI Then
            MessageBox.Show("優先権が無いので編集できません。", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Nyuryoku.TextBox2.Text = ""
        ' A Tag outside 1 to 3 leaves SentakuNo1 at 0, so TangMemo row 0 is loaded.
        If sender.tag = 1 Then
            SentakuNo1 = SentakuNoB - 1
        ElseIf sender.tag = 2 Then
            SentakuNo1 = SentakuNo2B - 1
        ElseIf sender.tag = 3 Then
            SentakuNo1 = SentakuNo3B - 1
        End If
        JisyoSentakuNo = SentakuNo1
        ' The first eight characters of column 0 are skipped for TextBox1; an entry of exactly
        ' that length clears the box.
        If Len(TangMemo(SentakuNo1, 0)) = 8 Then
            Nyuryoku.TextBox1.Text = ""
        Else
            Nyuryoku.TextBox1.Text = Mid(TangMemo(SentakuNo1, 0), 9)
        End If
        ' Lines are appended until the sentinel is found or column 200 is reached. A CRLF is added
        ' only when the next column is not the sentinel.
        For GyoNo = 1 To 200
            If TangMemo(SentakuNo1, GyoNo) = "★★★★★★★★★★★★★★★★★★★★" Then
                Exit For
            Else
                If GyoNo = 200 Then
                    Nyuryoku.TextBox2.Text += TangMemo(SentakuNo1, GyoNo)
                Else
                    If TangMemo(SentakuNo1, GyoNo + 1) = "★★★★★★★★★★★★★★★★★★★★" Then
                        Nyuryoku.TextBox2.Text += TangMemo(SentakuNo1, GyoNo)
                    Else
                        Nyuryoku.TextBox2.Text += TangMemo(SentakuNo1, GyoNo) & vbCrLf
                    End If
                End If
            End If
        Next GyoNo
        ' Disables this form and shows Nyuryoku without waiting for it to close.
        ShowInTaskbar = False
        Me.Enabled = False
        TopMost = False
        Nyuryoku.Show()
    End Sub

    ''' <summary>
    ''' Same steps as Button辞書編集_Click, with the row chosen from SentakuNoC, SentakuNo2C or
    ''' SentakuNo3C.
    ''' </summary>
    Private Sub Button辞書編集C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button辞書編集C.Click, Button辞書編集3C.Click, Button辞書編集2C.Click
        Dim SentakuNo1 As Integer
        Dim GyoNo As Integer

        SentakuNo1 = 0
        GyoNo = 0
        If PassWord <> PassS & PassY & PassM Then
            MessageBox.Show("体験版なので制限しています。" & vbCr, "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If Not HAYAIMONOGATI Then
            MessageBox.Show("優先権が無いので編集できません。", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Nyuryoku.TextBox2.Text = ""
        ' The selection numbers count from 1, so one is subtracted to get the TangMemo row index.
        If sender.tag = 1 Then
            SentakuNo1 = SentakuNoC - 1
        ElseIf sender.tag = 2 Then
            SentakuNo1 = SentakuNo2C - 1
        ElseIf sender.tag = 3 Then
            SentakuNo1 = SentakuNo3C - 1
        End If
        JisyoSentakuNo = SentakuNo1
        ' An entry of exactly eight characters in column 0 gives an empty TextBox1; otherwise the
        ' text from the ninth character on is shown.
        If Len(TangMemo(SentakuNo1, 0)) = 8 Then
            Nyuryoku.TextBox1.Text = ""
        Else
            Nyuryoku.TextBox1.Text = Mid(TangMemo(SentakuNo1, 0), 9)
        End If
        ' Joins columns 1 to 200 with CRLF up to the sentinel, leaving no line break after the
        ' final line.
        For GyoNo = 1 To 200
            If TangMemo(SentakuNo1, GyoNo) = "★★★★★★★★★★★★★★★★★★★★" Then
                Exit For
            Else
                If GyoNo = 200 Then
                    Nyuryoku.TextBox2.Text += TangMemo(SentakuNo1, GyoNo)
                Else
                    If TangMemo(SentakuNo1, GyoNo + 1) = "★★★★★★★★★★★★★★★★★★★★" Then
                        Nyuryoku.TextBox2.Text += TangMemo(SentakuNo1, GyoNo)
                    Else
                        Nyuryoku.TextBox2.Text += TangMemo(SentakuNo1, GyoNo) & vbCrLf
                    End If
                End If
            End If
        Next GyoNo
        ' Hands input over to Nyuryoku by disabling this form; Show returns at once.
        ShowInTaskbar = False
        Me.Enabled = False
        TopMost = False
        Nyuryoku.Show()
    End Sub

    ''' <summary>
    ''' Toggles the selection of the A-column list chosen by the sender's Tag: if anything is
    ''' selected the selection is cleared, otherwise every item is selected. Only the three A lists
    ''' are handled here.
    ''' </summary>
    Private Sub Button選択_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button選択.Click, Button選択3.Click, Button選択2.Click
        Dim i As Integer

        i = 0
        If sender.tag = 1 Then
            If List複選択１.SelectedItems.Count > 0 Then
                List複選択１.SelectedItems.Clear()
            Else
                ' Selects the items one by one by assigning each index to SelectedIndex. For an
                ' empty list the loop does not run.
                For i = 0 To List複選択１.Items.Count - 1
                    List複選択１.SelectedIndex = i
                Next i
            End If
            ' Scrolls back to the first row, whichever way the toggle went.
            List複選択１.TopIndex = 0
        ElseIf sender.tag = 2 Then
            If List複選択２.SelectedItems.Count > 0 Then
                List複選択２.SelectedItems.Clear()
            Else
                For i = 0 To List複選択２.Items.Count - 1
                    List複選択２.SelectedIndex = i
                Next i
            End If
            List複選択２.TopIndex = 0
        ElseIf sender.tag = 3 Then
            If List複選択３.SelectedItems.Count > 0 Then
                List複選択３.SelectedItems.Clear()
            Else
                For i = 0 To List複選択３.Items.Count - 1
                    List複選択３.SelectedIndex = i
                Next i
            End If
            List複選択３.TopIndex = 0
        End If
    End Sub

End Class
