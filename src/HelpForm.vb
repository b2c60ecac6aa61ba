''' <summary>
''' ヘルプ: a short help text on using the program.
''' </summary>
Public Class HelpForm

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub HelpForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        tangoetcForm.画面復帰()
    End Sub
End Class
