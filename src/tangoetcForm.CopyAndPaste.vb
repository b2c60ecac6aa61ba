Imports System.Text.RegularExpressions

Partial Public Class tangoetcForm

    Private Sub List複選択_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles List複選択１.MouseEnter, List複選択１B.MouseEnter, List複選択１C.MouseEnter, List複選択２.MouseEnter, List複選択２B.MouseEnter
        sender.Select()
    End Sub

    ''' <summary>
    ''' The rule of List複選択２B_MouseUp for List複選択１, １B, １C and ２: a right click copies the chosen
    ''' entries and hands them on, or with nothing chosen enlarges or restores the list within its
    ''' column. List複選択１ is refused in trial only when SentakuNo is above 1.
    ''' </summary>
    Private Sub List複選択_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles List複選択１.MouseUp, List複選択１B.MouseUp, List複選択１C.MouseUp, List複選択２.MouseUp
        Dim Lst As ListBox = sender
        Dim i As Integer

        Copype = ""
        Copype2 = ""
        If e.Button <> MouseButtons.Right Then
            Exit Sub
        End If
        If PassWord <> PassS & PassY & PassM And (Lst IsNot List複選択１ Or SentakuNo > 1) Then
            MessageBox.Show("体験版なので制限しています。" & vbCr, "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Lst.SelectedItems.Clear()
            Exit Sub
        End If
        If Lst.SelectedItems.Count = 0 Then
            If JisyoDan = 1 Then
                MessageBox.Show("選択行がありません。", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf Lst Is List複選択１B Then
                リスト拡大(Lst, List複選択１B, List複選択２B, List複選択３B, Retu2HyojiChk, FromT2, FromH2)
            ElseIf Lst Is List複選択１C Then
                リスト拡大(Lst, List複選択１C, List複選択２C, List複選択３C, Retu3HyojiChk, FromT3, FromH3)
            Else
                リスト拡大(Lst, List複選択１, List複選択２, List複選択３, Retu1HyojiChk, FromT1, FromH1)
            End If
            Lst.TopIndex = 0
            Exit Sub
        End If
        ' The last entry gets a separator only while HyojiChk is True.
        For i = 0 To Lst.SelectedItems.Count - 1
            Copype = Copype & Lst.SelectedItems(i).ToString
            Copype2 = Copype2 & Lst.SelectedItems(i).ToString
            If HyojiChk Or i < Lst.SelectedItems.Count - 1 Then
                Copype = Copype & vbCrLf
                Copype2 = Copype2 & "★★★"
            End If
        Next i
        Lst.TopIndex = 0
        TopMost = False
        HyojiChk = False
        System.Windows.Forms.Clipboard.SetDataObject(Copype, True)
        Lst.SelectedItems.Clear()
        Application.DoEvents()
        If AppHenChk = False And HyojiChk = False Then
            貼付()
        Else
            貼付２()
        End If
    End Sub

    ''' <summary>
    ''' Enlarges Lst over the other rows shown in its column (Ue, Naka, Shita from the top), or
    ''' restores it. The list takes the column's top row and reaches the bottom of its last shown row;
    ''' a first-row list keeps its Top and grows down.
    ''' </summary>
    Private Sub リスト拡大(ByVal Lst As ListBox, ByVal Ue As ListBox, ByVal Naka As ListBox, ByVal Shita As ListBox, ByRef Chk As Boolean, ByRef FromT As Integer, ByRef FromH As Integer)
        Dim Dan() As ListBox = {Ue, Naka, Shita}
        Dim i As Integer

        Chk = Not Chk
        If Chk Then
            FromT = Lst.Top
            FromH = Lst.Height
            Lst.Height = Dan(JisyoDan - 1).Top + Dan(JisyoDan - 1).Height - Ue.Top
            Lst.Top = Ue.Top
        Else
            If Lst IsNot Ue Then
                Lst.Top = FromT
            End If
            Lst.Height = FromH
        End If
        For i = 0 To JisyoDan - 1
            If Dan(i) IsNot Lst Then
                Dan(i).Visible = Not Chk
            End If
        Next
    End Sub

    ''' <summary>
    ''' 単語etcの次のアプリ: Alt+Tab activates the application used before this one; unless
    ''' HaritukeUMUChk (copy only) is set, the copied entries are pasted there.
    ''' </summary>
    Private Sub 貼付()
        SendKeys.SendWait("%{TAB}")
        If Not HaritukeUMUChk Then
            文字送り(MojiHaritukeChk)
        End If
    End Sub

    ''' <summary>
    ''' アプリ名を照合: activates the first application whose title matches KensakuMoji(1)–(10); unless
    ''' HaritukeUMUChk is set, pastes there, typing directly when MojiHarituke of that entry is 1.
    ''' </summary>
    Private Sub 貼付２()
        Dim No As Integer

        For No = 1 To 10
            If KensakuMoji(No) <> "★★★★★★★★★★★★★★★★★★★★" Then
                Try
                    AppActivate(KensakuMoji(No))
                Catch ex As ArgumentException
                    Continue For
                End Try
                If Not HaritukeUMUChk Then
                    文字送り(MojiHarituke(No) = 1)
                End If
                Exit Sub
            End If
        Next
        MessageBox.Show("照合するアプリが見つかりません。" & vbCr & "「アプリ名確認」で確認して下さい。", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Chokusetsu (■) types the entries of Copype2 one after another with Enter between them;
    ''' otherwise Ctrl+V pastes the clipboard.
    ''' </summary>
    Private Sub 文字送り(ByVal Chokusetsu As Boolean)
        If Chokusetsu Then
            SendKeys.SendWait(Replace(Regex.Replace(Copype2, "[+^%~(){}\[\]]", "{$0}"), "★★★", "{ENTER}"))
        Else
            SendKeys.SendWait("^v")
        End If
    End Sub

End Class
