Partial Public Class tangoetcForm

    Private Loaded As Boolean

    ''' <summary>
    ''' Load runs once, at the start. Mono raises it again whenever the window is recreated, as a
    ''' change of ShowInTaskbar does each time a dialog opens or closes.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        If Loaded Then
            Exit Sub
        End If
        Loaded = True
        ' ListBox1 lies under Panel1 and nothing uses it; Mono raises it above the panels when the window is recreated.
        ListBox1.Visible = False
        MyBase.OnLoad(e)
    End Sub

    ''' <summary>
    ''' Fills the nine lists from TangMemo, each from the dictionary its SentakuNo… value names.
    ''' </summary>
    Friend Sub LIST書込()
        LIST行書込(List複選択１, SentakuNo)
        LIST行書込(List複選択１B, SentakuNoB)
        LIST行書込(List複選択１C, SentakuNoC)
        LIST行書込(List複選択２, SentakuNo2)
        LIST行書込(List複選択２B, SentakuNo2B)
        LIST行書込(List複選択２C, SentakuNo2C)
        LIST行書込(List複選択３, SentakuNo3)
        LIST行書込(List複選択３B, SentakuNo3B)
        LIST行書込(List複選択３C, SentakuNo3C)
    End Sub

    ''' <summary>
    ''' Entries 1 to 200 of dictionary No, up to the row of twenty ★, as 辞書配置_Click fills one list.
    ''' </summary>
    Private Sub LIST行書込(ByVal Lst As ListBox, ByVal No As Integer)
        Dim i As Integer

        Lst.Items.Clear()
        For i = 1 To 200
            If TangMemo(No - 1, i) = "★★★★★★★★★★★★★★★★★★★★" Then
                Exit For
            End If
            Lst.Items.Add(TangMemo(No - 1, i))
        Next
    End Sub

    ''' <summary>
    ''' Gives this form back when a dialog closes, as Drive_FormClosing does.
    ''' </summary>
    Friend Sub 画面復帰()
        ShowInTaskbar = True
        Enabled = True
        Activate()
        If 最前面MenuItem.Text = "★" Then
            TopMost = True
        End If
    End Sub

End Class
