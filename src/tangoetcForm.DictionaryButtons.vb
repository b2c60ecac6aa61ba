Partial Public Class tangoetcForm

    ''' <summary>
    ''' A button whose dictionary is on show, coloured by ボタン選択, enlarges or restores its list;
    ''' any other opens JishoHaichi, at the pointer, to place its dictionary in a list.
    ''' </summary>
    Private Sub 辞書ボタン_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
            Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, _
            Button8.Click, Button9.Click, Button10.Click, Button11.Click, Button12.Click, Button13.Click, _
            Button14.Click, Button15.Click, Button16.Click, Button17.Click, Button18.Click, Button19.Click, _
            Button20.Click, Button21.Click, Button22.Click, Button23.Click, Button24.Click, _
            Button25.Click, Button26.Click, Button27.Click, Button28.Click, Button29.Click, _
            Button30.Click
        Dim Iro As Color = sender.BackColor

        ButtonNo = sender.tag
        If Iro = Color.FromArgb(230, 255, 255) Or Iro = Color.FromArgb(255, 240, 240) Or Iro = Color.FromArgb(255, 255, 220) Then
            ボタンとリストの関係()
            Exit Sub
        End If
        JisyoSentakuNo = sender.tag - 1
        FormZahyoX = Cursor.Position.X
        FormZahyoY = Cursor.Position.Y
        ShowInTaskbar = False
        Me.Enabled = False
        TopMost = False
        JishoHaichi.Show()
    End Sub

    ''' <summary>
    ''' Writes TangMemo back to TangList{SeenNo}.dat in the form 辞書読込 reads: the file's first line
    ''' as it was, the scene's name, then each dictionary that is not the ★ placeholder under a
    ''' header rebuilt from its row, followed by its entries up to the ★ row.
    ''' </summary>
    Friend Sub 辞書保存()
        Dim FileName As String = DATADRIVE & "\TangList" & SeenNo & ".dat"
        Dim Midasi As String
        Dim J, K As Integer

        FileOpen(1, FileName, OpenMode.Input)
        Midasi = LineInput(1)
        FileClose(1)
        FileOpen(1, FileName, OpenMode.Output)
        PrintLine(1, Midasi)
        PrintLine(1, "辞書名=" & SeenName(SeenNo - 1))
        For J = 0 To 29
            If TangMemo(J, 0) <> "★★★★★★★★★★★★★★★★★★★★" Then
                PrintLine(1, Format(J + 1, "00") & "グループ名=" & Mid(TangMemo(J, 0), 9))
                For K = 1 To 200
                    If TangMemo(J, K) = "★★★★★★★★★★★★★★★★★★★★" Then
                        Exit For
                    End If
                    PrintLine(1, TangMemo(J, K))
                Next
            End If
        Next
        FileClose(1)
    End Sub

End Class
