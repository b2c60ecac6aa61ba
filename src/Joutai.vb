''' <summary>
''' 設定内容一覧: the settings that 設定変更一覧 fills in, one a row; they are changed in the menus.
''' Another scene chosen in ComboBox1 is switched to when the list closes, as シーンMenuItem_Click
''' allows it: in trial it is refused.
''' </summary>
Public Class Joutai

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Joutai_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If ComboBox1.SelectedIndex >= 0 And ComboBox1.SelectedIndex + 1 <> DfSeenNo Then
            If PassWord <> PassS & PassY & PassM Then
                MessageBox.Show("体験版なので制限しています。" & vbCr, "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' tangoetcForm_Activated switches to this scene.
                DfSeenNo = ComboBox1.SelectedIndex + 1
                JoutaiFormChk = True
            End If
        End If
        tangoetcForm.画面復帰()
    End Sub
End Class
