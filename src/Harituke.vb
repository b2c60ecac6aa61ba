''' <summary>
''' アプリ名確認: the application names that 貼付２ matches, KensakuMoji(1)–(10) without the ★ entries.
''' </summary>
Public Class Harituke

    ''' <summary>
    ''' Fills ListBox1 once at load with each KensakuMoji entry from 1 to 10 that is not the ★
    ''' placeholder, in index order, so unused slots never show; index 0 is not read.
    ''' </summary>
    Private Sub Harituke_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim No As Integer

        For No = 1 To 10
            If KensakuMoji(No) <> "★★★★★★★★★★★★★★★★★★★★" Then
                ListBox1.Items.Add(KensakuMoji(No))
            End If
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Harituke_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Every close, including Button1's, passes through here and calls tangoetcForm.画面復帰.
        tangoetcForm.画面復帰()
    End Sub
End Class
