''' <summary>
''' The entry editor that the 辞書編集 buttons fill and show: TextBox1 holds the name of dictionary
''' JisyoSentakuNo and TextBox2 its entries, one a line. OK saves them; キャンセル changes nothing.
''' </summary>
Public Class Nyuryoku

    ''' <summary>
    ''' The name goes behind the header's first eight characters, the lines into entries 1 to 200
    ''' with the ★ row after the last; then the scene's file is written and read back.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Gyo() As String = TextBox2.Lines
        Dim i As Integer

        TangMemo(JisyoSentakuNo, 0) = Strings.Left(TangMemo(JisyoSentakuNo, 0), 8) & TextBox1.Text
        For i = 1 To 200
            If i <= Gyo.Length Then
                TangMemo(JisyoSentakuNo, i) = Gyo(i - 1)
            Else
                TangMemo(JisyoSentakuNo, i) = "★★★★★★★★★★★★★★★★★★★★"
            End If
        Next
        tangoetcForm.辞書保存()
        tangoetcForm.辞書読込()
        tangoetcForm.LIST書込()
        ボタン選択()
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Nyuryoku_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        tangoetcForm.画面復帰()
    End Sub
End Class
