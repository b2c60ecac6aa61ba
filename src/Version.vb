''' <summary>
''' バージョン情報: the program's name and TanVersion.
''' </summary>
Public Class Version

    Private Sub Version_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' TanVersion is appended as it stands; when it is unset, VB concatenation treats it as
        ' empty and only the prefix shows.
        Label1.Text = "単語etcNet　Version " & TanVersion
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Version_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Every close, including Button1's, runs this and calls tangoetcForm.画面復帰.
        tangoetcForm.画面復帰()
    End Sub
End Class
