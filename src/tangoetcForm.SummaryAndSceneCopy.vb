' Gathers several main-form routines: a read-only summary of the current settings shown on the
' Joutai form, a purchase mail template placed on the clipboard, in-place conversion of the PassS,
' PassY and PassM fields into plain strings, copying a saved scene's frame size onto the form, and
' re-showing the hidden multi-select lists. The summary takes its state from menu item captions
' and shared flags, not from separate settings fields. The pass-field routines overwrite those
' fields, so the order they run in decides what each one receives.
Partial Public Class tangoetcForm

    ''' <summary>
    ''' Copies each setting into Joutai's check boxes and labels, then disables this form and shows
    ''' Joutai on top of it.
    ''' </summary>
    Private Sub 設定変更一覧()

        ' Cleared first so that, when pasting is off, these two labels stay blank and only turn
        ' grey.
        Joutai.Label9.Text = ""
        Joutai.Label12.Text = ""

        ' The menu caption itself is the flag: "○" means click-to-add multi-select, any other
        ' caption means shift-key multi-select.
        Joutai.CheckBox3.Text = 選択方法MenuItem.Text
        If Joutai.CheckBox3.Text = "○" Then
            Joutai.Label10.Text = "クリックによる複数選択"
            Joutai.CheckBox3.BackColor = Color.FromKnownColor(KnownColor.Control)
        Else
            Joutai.Label10.Text = "シフトキーを押さえて複数選択"
            Joutai.CheckBox3.BackColor = Color.Aqua
            Joutai.CheckBox3.Checked = True
        End If

        Joutai.CheckBox4.Text = 最前面MenuItem.Text
        If Joutai.CheckBox4.Text = "☆" Then
            Joutai.CheckBox4.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
            Joutai.CheckBox4.BackColor = Color.FromKnownColor(KnownColor.Control)
            Joutai.Label11.Text = "フォームを通常表示"
        Else
            Joutai.CheckBox4.Checked = True
            Joutai.CheckBox4.ForeColor = Color.Red
            Joutai.CheckBox4.BackColor = Color.White
            Joutai.Label11.Text = "フォームを常に最前面表示"
        End If

        ' DfSeenNo keeps the scene number in effect when the summary opens; a SeenNo outside 1–5
        ' adds all five names but leaves the combo text unchanged.
        DfSeenNo = SeenNo
        Joutai.ComboBox1.Items.Clear()
        Joutai.ComboBox1.Items.Add(シーン１MenuItem.Text)
        Joutai.ComboBox1.Items.Add(シーン２MenuItem.Text)
        Joutai.ComboBox1.Items.Add(シーン３MenuItem.Text)
        Joutai.ComboBox1.Items.Add(シーン４MenuItem.Text)
        Joutai.ComboBox1.Items.Add(シーン５MenuItem.Text)
        If SeenNo = 1 Then Joutai.ComboBox1.Text = シーン１MenuItem.Text
        If SeenNo = 2 Then Joutai.ComboBox1.Text = シーン２MenuItem.Text
        If SeenNo = 3 Then Joutai.ComboBox1.Text = シーン３MenuItem.Text
        If SeenNo = 4 Then Joutai.ComboBox1.Text = シーン４MenuItem.Text
        If SeenNo = 5 Then Joutai.ComboBox1.Text = シーン５MenuItem.Text

        ' When HaritukeUMUChk is set, the paste-method and target-app controls are disabled and
        ' their labels greyed, and only the CheckBox5 caption is copied over.
        If HaritukeUMUChk Then
            Joutai.Label8.Text = "クリップボード：コピー／アプリ貼付：無"
            Joutai.CheckBox2.Enabled = False
            Joutai.Label9.BackColor = Color.LightGray
            Joutai.CheckBox5.Enabled = False
            Joutai.Label12.BackColor = Color.LightGray
            Joutai.CheckBox5.Text = アプリMenuItem.Text
        Else
            Joutai.CheckBox1.Checked = True
            Joutai.CheckBox1.BackColor = Color.Aqua
            Joutai.Label8.Text = "クリップボード：コピー／アプリ貼付：有"
            Joutai.CheckBox2.Text = 貼付方法MenuItem.Text
            ' "□" marks clipboard pasting; any other caption marks sending the characters straight
            ' to the application.
            If Joutai.CheckBox2.Text = "□" Then
                Joutai.CheckBox2.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
                Joutai.CheckBox2.BackColor = Color.FromKnownColor(KnownColor.Control)
                Joutai.Label9.Text = "クリップボードを使用する貼付"
            Else
                Joutai.CheckBox2.Checked = True
                Joutai.CheckBox2.ForeColor = Color.Red
                Joutai.CheckBox2.BackColor = Color.White
                Joutai.Label9.Text = "直接文字をアプリに送る貼付"
            End If

            Joutai.CheckBox5.Text = アプリMenuItem.Text
            ' "◇" pastes into the application that follows this one; any other caption chooses the
            ' paste method by matching the application name.
            If Joutai.CheckBox5.Text = "◇" Then
                Joutai.CheckBox5.BackColor = Color.FromKnownColor(KnownColor.Control)
                Joutai.Label12.Text = "単語etcの次のアプリに貼付"
            Else
                Joutai.CheckBox5.Checked = True
                Joutai.CheckBox5.BackColor = Color.Aqua
                Joutai.Label12.Text = "貼付方法はアプリ名を照合"
            End If
        End If
        ' UpDownChk swaps the roles of the arrow keys and PageUp/PageDown between changing the
        ' form's row count and changing scene.
        If UpDownChk = False Then
            Joutai.Label1.Text = "フォーム段数変更／PageU・D：シーン変更"
            Joutai.CheckBox6.Checked = False
        Else
            Joutai.Label1.Text = "シーン変更／PageU・D：フォーム段数変更"
            Joutai.CheckBox6.Checked = True
        End If
        ' The main form leaves the taskbar, stops taking input and drops topmost, so it cannot
        ' cover or be used while Joutai is shown.
        ShowInTaskbar = False
        Me.Enabled = False
        Me.TopMost = False
        Joutai.Show()
    End Sub
    ''' <summary>
    ''' Builds a fixed purchase-mail template, places it on the clipboard and tells the user to
    ''' paste it into a mail program.
    ''' </summary>
    Private Sub メール要領MenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles メール要領MenuItem.Click
        Dim Yoryou(10) As String
        Dim SendStr = ""
        Yoryou(0) = "////////////////////////////////////////////////////////////////"
        Yoryou(1) = "1. ソフトウェア名　　：　「単語etcNet」"
        Yoryou(2) = "2. 振り込んだ日　　　：      年  月  日"
        Yoryou(3) = "3. 振り込み人名　　　：　"
        Yoryou(4) = "4. 振り込み金額　　　：　2,200円(消費税10%含む)"
        Yoryou(5) = "5. 登録者名　　　　　：　"
        Yoryou(6) = "6. メールアドレス　　：　"
        Yoryou(7) = "////////////////////////////////////////////////////////////////"
        Yoryou(8) = "消費税が変更された場合は、再計算が必要です。"
        ' Only slots 0–8 are joined, each followed by CRLF, so the text is nine lines and the
        ' spare array slots are ignored.
        For Cnt As Integer = 0 To 8
            SendStr = SendStr & Yoryou(Cnt) & vbCrLf
        Next
        ' Passing True keeps the text on the clipboard after the program exits.
        Clipboard.SetDataObject(SendStr, True)
        MessageBox.Show("購入時のメール送信要領を、" & vbCr & _
         "クリップボードに作成しました。" & vbCr & vbCr & _
         "使用するメーラーを開いて、" & vbCr & _
         "右クリック「貼付」で、送信要領が" & vbCr & _
         "書かれます。", "情報", _
         MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Rewrites each pass field by reading it as two-digit decimal character codes, so "6566"
    ''' becomes "AB"; an odd length leaves a final one-digit code, and non-digit pairs fail the
    ''' conversion to a number.
    ''' </summary>
    Private Sub Pswhenkan()
        Dim BunktuBuf As String

        BunktuBuf = PassS
        Dim Len1 = Len(BunktuBuf)
        PassS = ""
        Dim Seike1 As Int32
        For Seike1 = 1 To Len1 Step 2
            PassS = PassS & ChrW(Mid(BunktuBuf, Seike1, 2))
        Next

        BunktuBuf = PassY
        Len1 = Len(BunktuBuf)
        PassY = ""
        For Seike1 = 1 To Len1 Step 2
            PassY = PassY & ChrW(Mid(BunktuBuf, Seike1, 2))
        Next

        BunktuBuf = PassM
        Len1 = Len(BunktuBuf)
        PassM = ""
        For Seike1 = 1 To Len1 Step 2
            PassM = PassM & ChrW(Mid(BunktuBuf, Seike1, 2))
        Next
    End Sub
    ''' <summary>
    ''' Replaces PassS with the UTF-8 text of its Base64 form, which throws FormatException if PassS
    ''' is not valid Base64, and sets Reg1Moji by decoding a fixed constant the same way.
    ''' </summary>
    Private Sub MojiA()
        Dim Bytes1 As Byte()
        Dim Pass As String = PassS
        Bytes1 = Convert.FromBase64String(Pass)
        PassS = System.Text.Encoding.UTF8.GetString(Bytes1)

        Pass = "VGFuZ29OZXQ="
        Bytes1 = Convert.FromBase64String(Pass)
        Reg1Moji = System.Text.Encoding.UTF8.GetString(Bytes1)
    End Sub
    ''' <summary>
    ''' Same steps as MojiA, applied to PassY and Reg2Moji.
    ''' </summary>
    Private Sub MojiB()
        Dim Bytes1 As Byte()
        Dim Pass As String = PassY
        Bytes1 = Convert.FromBase64String(Pass)
        PassY = System.Text.Encoding.UTF8.GetString(Bytes1)

        Pass = "VXNlcg=="
        Bytes1 = Convert.FromBase64String(Pass)
        Reg2Moji = System.Text.Encoding.UTF8.GetString(Bytes1)
    End Sub
    ''' <summary>
    ''' Same steps as MojiA, applied to PassM and Reg3Moji.
    ''' </summary>
    Private Sub MojiC()
        Dim Bytes1 As Byte()
        Dim Pass As String = PassM
        Bytes1 = Convert.FromBase64String(Pass)
        PassM = System.Text.Encoding.UTF8.GetString(Bytes1)

        Pass = "UGFzc1dvcmQ="
        Bytes1 = Convert.FromBase64String(Pass)
        Reg3Moji = System.Text.Encoding.UTF8.GetString(Bytes1)
    End Sub

    ''' <summary>
    ''' Shared by the five copy menu items; each item's Tag (1–5) names the source scene whose saved
    ''' width and height are applied to this form after the user confirms.
    ''' </summary>
    Private Sub シーン複写MenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles シーン１複写MenuItem.Click, シーン２複写MenuItem.Click, シーン３複写MenuItem.Click, シーン４複写MenuItem.Click, シーン５複写MenuItem.Click

        Dim FukushaMoto As String = ""
        ' Tag is compared through late binding, so a Tag outside 1–5 leaves the name empty and,
        ' after a Yes, changes nothing.
        If sender.tag = 1 Then
            FukushaMoto = シーン１MenuItem.Text
        End If
        If sender.tag = 2 Then
            FukushaMoto = シーン２MenuItem.Text
        End If
        If sender.tag = 3 Then
            FukushaMoto = シーン３MenuItem.Text
        End If
        If sender.tag = 4 Then
            FukushaMoto = シーン４MenuItem.Text
        End If
        If sender.tag = 5 Then
            FukushaMoto = シーン５MenuItem.Text
        End If

        If MessageBox.Show("表示される枠の巾・高さを" & vbCr & _
         "「" & FukushaMoto & "」の枠から複写します。" & vbCr & vbCr & _
         "よろしいですか？", "確認", _
         MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
         MessageBoxDefaultButton.Button1) = DialogResult.No Then
            Return
        End If
        ' Scene n keeps its width at KankyoSettei(2 + 20n) and its height at the next slot, so tag
        ' 3 reads 62 and 63; CInt throws if a stored value is not numeric.
        If sender.tag = 1 Then
            Me.Width = CInt(KankyoSettei(22))
            Me.Height = CInt(KankyoSettei(23))
        ElseIf sender.tag = 2 Then
            Me.Width = CInt(KankyoSettei(42))
            Me.Height = CInt(KankyoSettei(43))
        ElseIf sender.tag = 3 Then
            Me.Width = CInt(KankyoSettei(62))
            Me.Height = CInt(KankyoSettei(63))
        ElseIf sender.tag = 4 Then
            Me.Width = CInt(KankyoSettei(82))
            Me.Height = CInt(KankyoSettei(83))
        ElseIf sender.tag = 5 Then
            Me.Width = CInt(KankyoSettei(102))
            Me.Height = CInt(KankyoSettei(103))
        End If
    End Sub
    ''' <summary>
    ''' For a dictionary of two or three rows, shows the multi-select lists of each column whose
    ''' flag is set and clears that flag, so a repeat call does nothing until the flag is set again;
    ''' any other JisyoDan leaves everything as it is.
    ''' </summary>
    Private Sub リスト初期()

        If JisyoDan = 2 Then
            If Retu1HyojiChk Then
                Retu1HyojiChk = False
                List複選択１.Visible = True
                List複選択２.Visible = True
            End If
            If Retu2HyojiChk Then
                Retu2HyojiChk = False
                List複選択１B.Visible = True
                List複選択２B.Visible = True
            End If
            If Retu3HyojiChk Then
                Retu3HyojiChk = False
                List複選択１C.Visible = True
                List複選択２C.Visible = True
            End If
        ElseIf JisyoDan = 3 Then
            If Retu1HyojiChk Then
                Retu1HyojiChk = False
                List複選択１.Visible = True
                List複選択２.Visible = True
                List複選択３.Visible = True
            End If
            If Retu2HyojiChk Then
                Retu2HyojiChk = False
                List複選択１B.Visible = True
                List複選択２B.Visible = True
                List複選択３B.Visible = True
            End If
            If Retu3HyojiChk Then
                Retu3HyojiChk = False
                List複選択１C.Visible = True
                List複選択２C.Visible = True
                List複選択３C.Visible = True
            End If
        End If

    End Sub
End Class
