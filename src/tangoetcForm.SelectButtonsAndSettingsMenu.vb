' Handles the form's "select all / clear" buttons for six multi-select list boxes and the
' settings-menu commands for dictionary backup, restore, settings reset and lock-file removal.
' Each select handler serves three buttons, and the sender's Tag (1, 2 or 3) picks the list box it
' acts on. The folder, backup and restore commands first require PassWord to equal PassS, PassY
' and PassM joined together. Backup and restore work on the five files TangList1.dat to
' TangList5.dat in DATADRIVE, with KihonFolder as a second backup location. The reset and
' lock-removal commands set a flag and then close or lock the form so the user has to restart.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Runtime.InteropServices

Partial Public Class tangoetcForm


    ''' <summary>
    ''' Works as a toggle: if the chosen list has any selection it is cleared, otherwise every item
    ''' is selected. Tag is read through late binding (Option Strict Off), so a Tag of 1 stored as
    ''' text or as a number both match. A Tag other than 1 to 3 does nothing.
    ''' </summary>
    Private Sub Button選択B_Click(sender As Object, e As EventArgs) _
        Handles Button選択B.Click, Button選択3B.Click, Button選択2B.Click

        Dim Z As Integer = 0

        If sender.tag = 1 Then
            If List複選択１B.SelectedItems.Count > 0 Then
                List複選択１B.SelectedItems.Clear()
            Else
                ' Selecting item by item with SelectedIndex keeps earlier items selected only when
                ' the list box allows multiple selection. With four items and nothing selected, Z
                ' runs 0 to 3 and all four end up selected. For an empty list the range is 0 To
                ' -1, so the loop does not run.
                For Z = 0 To List複選択１B.Items.Count - 1
                    List複選択１B.SelectedIndex = Z
                Next
            End If
            ' Selecting down the list leaves the view scrolled to the last item, so the view is
            ' sent back to the first row.
            List複選択１B.TopIndex = 0
        ElseIf sender.tag = 2 Then
            If List複選択２B.SelectedItems.Count > 0 Then
                List複選択２B.SelectedItems.Clear()
            Else
                For Z = 0 To List複選択２B.Items.Count - 1
                    List複選択２B.SelectedIndex = Z
                Next
            End If
            List複選択２B.TopIndex = 0
        ElseIf sender.tag = 3 Then
            If List複選択３B.SelectedItems.Count > 0 Then
                List複選択３B.SelectedItems.Clear()
            Else
                For Z = 0 To List複選択３B.Items.Count - 1
                    List複選択３B.SelectedIndex = Z
                Next
            End If
            List複選択３B.TopIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Same toggle as the B handler, applied to the three C list boxes, with Tag 1, 2 or 3 choosing
    ''' the list.
    ''' </summary>
    Private Sub Button選択C_Click(sender As Object, e As EventArgs) _
        Handles Button選択C.Click, Button選択3C.Click, Button選択2C.Click

        Dim Z As Integer = 0

        If sender.tag = 1 Then
            If List複選択１C.SelectedItems.Count > 0 Then
                List複選択１C.SelectedItems.Clear()
            Else
                For Z = 0 To List複選択１C.Items.Count - 1
                    List複選択１C.SelectedIndex = Z
                Next
            End If
            List複選択１C.TopIndex = 0
        ElseIf sender.tag = 2 Then
            If List複選択２C.SelectedItems.Count > 0 Then
                List複選択２C.SelectedItems.Clear()
            Else
                For Z = 0 To List複選択２C.Items.Count - 1
                    List複選択２C.SelectedIndex = Z
                Next
            End If
            List複選択２C.TopIndex = 0
        ElseIf sender.tag = 3 Then
            If List複選択３C.SelectedItems.Count > 0 Then
                List複選択３C.SelectedItems.Clear()
            Else
                For Z = 0 To List複選択３C.Items.Count - 1
                    List複選択３C.SelectedIndex = Z
                Next
            End If
            List複選択３C.TopIndex = 0
        End If

    End Sub

    Private Sub 辞書フォルダ設定MenuItem_Click(sender As Object, e As EventArgs) Handles 辞書フォルダ設定MenuItem.Click

        ' Full-version gate. If the stored password differs from the three joined parts, only an
        ' information box is shown.
        If Not PassWord = PassS & PassY & PassM Then
            Dim Ans As Integer
            Ans = MessageBox.Show("体験版なので制限しています。" & vbCr, "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' Show does not wait for the Drive form to close. This form stays disabled and out of the
        ' taskbar after the handler returns, and nothing in this handler enables it again.
        Me.ShowInTaskbar = False
        Me.Enabled = False
        Me.TopMost = False
        Drive.Show()

    End Sub

#Region "辞書バックアップ、読込"

    ''' <summary>
    ''' Copies each of the five dictionary files to a BackTangList copy with the same number, in
    ''' DATADRIVE and also in KihonFolder. Each file is handled on its own, so a missing source only
    ''' shows a warning and the remaining files are still backed up.
    ''' </summary>
    Private Sub 辞書Ｂ保存MenuItem_Click_1(sender As Object, e As EventArgs) Handles 辞書Ｂ保存MenuItem.Click

        If Not PassWord = PassS & PassY & PassM Then
            Dim Ans3 As Integer
            Ans3 = MessageBox.Show("体験版なので制限しています。" & vbCr, "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim Ans As Integer

        Ans = MessageBox.Show("辞書をバックアップ保存します。" & vbCr _
                & "保存先は、現在辞書ファイルが存在するフォルダです。" & vbCr _
                & "保存名は、「BackTangList*.dat」" & vbCr _
                & "　　　　　　　*：1～5の数字が入る" & vbCr & vbCr _
                & "よろしいですか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                MessageBoxDefaultButton.Button2)

        ' vbNo equals DialogResult.No (7). No is also the default button, so pressing Enter
        ' cancels the backup.
        If Ans = vbNo Then Exit Sub

        ' Dir returns an empty string when no file matches, which is how a missing source is
        ' detected here.
        If Dir(DATADRIVE & "\TangList1.dat") = "" Then
            MessageBox.Show("TangList1.dat ファイルがありません。", "注意", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            ' The old backup is deleted first because File.Copy without the overwrite flag throws
            ' if the destination exists.
            If Dir(DATADRIVE & "\BackTangList1.dat") <> "" Then Kill(DATADRIVE & "\BackTangList1.dat")
            File.Copy(DATADRIVE & "\TangList1.dat", DATADRIVE & "\BackTangList1.dat")
            ' The second copy is skipped when both folders are the same string, which would
            ' otherwise copy the file onto the backup just made. The comparison is an exact string
            ' match, so two spellings of one folder count as different.
            If Not DATADRIVE = KihonFolder Then
                If Dir(KihonFolder & "\BackTangList1.dat") <> "" Then Kill(KihonFolder & "\BackTangList1.dat")
                File.Copy(DATADRIVE & "\TangList1.dat", KihonFolder & "\BackTangList1.dat")
            End If
        End If
        If Dir(DATADRIVE & "\TangList2.dat") = "" Then
            MessageBox.Show("TangList2.dat ファイルがありません。", "注意", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            If Dir(DATADRIVE & "\BackTangList2.dat") <> "" Then Kill(DATADRIVE & "\BackTangList2.dat")
            File.Copy(DATADRIVE & "\TangList2.dat", DATADRIVE & "\BackTangList2.dat")
            If Not DATADRIVE = KihonFolder Then
                If Dir(KihonFolder & "\BackTangList2.dat") <> "" Then Kill(KihonFolder & "\BackTangList2.dat")
                File.Copy(DATADRIVE & "\TangList2.dat", KihonFolder & "\BackTangList2.dat")
            End If
        End If
        If Dir(DATADRIVE & "\TangList3.dat") = "" Then
            MessageBox.Show("TangList3.dat ファイルがありません。", "注意", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            If Dir(DATADRIVE & "\BackTangList3.dat") <> "" Then Kill(DATADRIVE & "\BackTangList3.dat")
            File.Copy(DATADRIVE & "\TangList3.dat", DATADRIVE & "\BackTangList3.dat")
            If Not DATADRIVE = KihonFolder Then
                If Dir(KihonFolder & "\BackTangList3.dat") <> "" Then Kill(KihonFolder & "\BackTangList3.dat")
                File.Copy(DATADRIVE & "\TangList3.dat", KihonFolder & "\BackTangList3.dat")
            End If
        End If
        If Dir(DATADRIVE & "\TangList4.dat") = "" Then
            MessageBox.Show("TangList4.dat ファイルがありません。", "注意", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            If Dir(DATADRIVE & "\BackTangList4.dat") <> "" Then Kill(DATADRIVE & "\BackTangList4.dat")
            File.Copy(DATADRIVE & "\TangList4.dat", DATADRIVE & "\BackTangList4.dat")
            If Not DATADRIVE = KihonFolder Then
                If Dir(KihonFolder & "\BackTangList4.dat") <> "" Then Kill(KihonFolder & "\BackTangList4.dat")
                File.Copy(DATADRIVE & "\TangList4.dat", KihonFolder & "\BackTangList4.dat")
            End If
        End If
        If Dir(DATADRIVE & "\TangList5.dat") = "" Then
            MessageBox.Show("TangList5.dat ファイルがありません。", "注意", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            If Dir(DATADRIVE & "\BackTangList5.dat") <> "" Then Kill(DATADRIVE & "\BackTangList5.dat")
            File.Copy(DATADRIVE & "\TangList5.dat", DATADRIVE & "\BackTangList5.dat")
            If Not DATADRIVE = KihonFolder Then
                If Dir(KihonFolder & "\BackTangList5.dat") <> "" Then Kill(KihonFolder & "\BackTangList5.dat")
                File.Copy(DATADRIVE & "\TangList5.dat", KihonFolder & "\BackTangList5.dat")
            End If
        End If
        MessageBox.Show("バックアップが終了しました。", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Restores TangList1.dat to TangList5.dat from backups. For each number, the DATADRIVE backup
    ''' is used first. If it is missing, the KihonFolder backup is used when that folder differs
    ''' from DATADRIVE. If neither exists, only a message is shown and the current file is left as
    ''' it is.
    ''' </summary>
    Private Sub 辞書Ｂ読込MenuItem_Click_1(sender As Object, e As EventArgs) Handles 辞書Ｂ読込MenuItem.Click

        Dim Ans As Integer

        If Not PassWord = PassS & PassY & PassM Then
            Dim Ans3 As Integer
            Ans3 = MessageBox.Show("体験版なので制限しています。" & vbCr, "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Ans = MessageBox.Show("バックアップした辞書を読込ます。" & vbCr & vbCr _
            & "よろしいですか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
            MessageBoxDefaultButton.Button2)

        If Ans = vbNo Then Exit Sub

        ' Example: DATADRIVE has no BackTangList1.dat but KihonFolder does. The live TangList1.dat
        ' is deleted and replaced with the KihonFolder copy.
        If Dir(DATADRIVE & "\BackTangList1.dat") = "" Then
            If Not DATADRIVE = KihonFolder Then
                If Dir(KihonFolder & "\BackTangList1.dat") = "" Then
                    MessageBox.Show("BackTangList1.dat" & vbCr & "バックアップファイルはありません。", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    If Dir(DATADRIVE & "\TangList1.dat") <> "" Then Kill(DATADRIVE & "\TangList1.dat")
                    File.Copy(KihonFolder & "\BackTangList1.dat", DATADRIVE & "\TangList1.dat")
                End If
            Else
                MessageBox.Show("BackTangList1.dat" & vbCr & "バックアップファイルはありません。", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            ' The live file is removed before copying because File.Copy will not overwrite an
            ' existing file.
            If Dir(DATADRIVE & "\TangList1.dat") <> "" Then Kill(DATADRIVE & "\TangList1.dat")
            File.Copy(DATADRIVE & "\BackTangList1.dat", DATADRIVE & "\TangList1.dat")
        End If
        If Dir(DATADRIVE & "\BackTangList2.dat") = "" Then
            If Not DATADRIVE = KihonFolder Then
                If Dir(KihonFolder & "\BackTangList2.dat") = "" Then
                    MessageBox.Show("BackTangList2.dat" & vbCr & "バックアップファイルはありません。", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    If Dir(DATADRIVE & "\TangList2.dat") <> "" Then Kill(DATADRIVE & "\TangList2.dat")
                    File.Copy(KihonFolder & "\BackTangList2.dat", DATADRIVE & "\TangList2.dat")
                End If
            Else
                MessageBox.Show("BackTangList2.dat" & vbCr & "バックアップファイルはありません。", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            If Dir(DATADRIVE & "\TangList2.dat") <> "" Then Kill(DATADRIVE & "\TangList2.dat")
            File.Copy(DATADRIVE & "\BackTangList2.dat", DATADRIVE & "\TangList2.dat")
        End If
        If Dir(DATADRIVE & "\BackTangList3.dat") = "" Then
            If Not DATADRIVE = KihonFolder Then
                If Dir(KihonFolder & "\BackTangList3.dat") = "" Then
                    MessageBox.Show("BackTangList3.dat" & vbCr & "バックアップファイルはありません。", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    If Dir(DATADRIVE & "\TangList3.dat") <> "" Then Kill(DATADRIVE & "\TangList3.dat")

                    File.Copy(KihonFolder & "\BackTangList3.dat", DATADRIVE & "\TangList3.dat")
                End If
            Else
                MessageBox.Show("BackTangList3.dat" & vbCr & "バックアップファイルはありません。", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else

            If Dir(DATADRIVE & "\TangList3.dat") <> "" Then Kill(DATADRIVE & "\TangList3.dat")

            File.Copy(DATADRIVE & "\BackTangList3.dat", DATADRIVE & "\TangList3.dat")
        End If
        If Dir(DATADRIVE & "\BackTangList4.dat") = "" Then
            If Not DATADRIVE = KihonFolder Then
                If Dir(KihonFolder & "\BackTangList4.dat") = "" Then
                    MessageBox.Show("BackTangList4.dat" & vbCr & "バックアップファイルはありません。", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    If Dir(DATADRIVE & "\TangList4.dat") <> "" Then Kill(DATADRIVE & "\TangList4.dat")
                    File.Copy(KihonFolder & "\BackTangList4.dat", DATADRIVE & "\TangList4.dat")
                End If
            Else
                MessageBox.Show("BackTangList4.dat" & vbCr & "バックアップファイルはありません。", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            If Dir(DATADRIVE & "\TangList4.dat") <> "" Then Kill(DATADRIVE & "\TangList4.dat")
            File.Copy(DATADRIVE & "\BackTangList4.dat", DATADRIVE & "\TangList4.dat")
        End If

        If Dir(DATADRIVE & "\BackTangList5.dat") = "" Then
            If Not DATADRIVE = KihonFolder Then
                If Dir(KihonFolder & "\BackTangList5.dat") = "" Then
                    MessageBox.Show("BackTangList5.dat" & vbCr & "バックアップファイルはありません。", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    If Dir(DATADRIVE & "\TangList5.dat") <> "" Then Kill(DATADRIVE & "\TangList5.dat")
                    File.Copy(KihonFolder & "\BackTangList5.dat", DATADRIVE & "\TangList5.dat")
                End If
            Else
                MessageBox.Show("BackTangList5.dat" & vbCr & "バックアップファイルはありません。", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            If Dir(DATADRIVE & "\TangList5.dat") <> "" Then Kill(DATADRIVE & "\TangList5.dat")
            File.Copy(DATADRIVE & "\BackTangList5.dat", DATADRIVE & "\TangList5.dat")
        End If

        辞書読込()
        ' Runs after the preceding dictionary read and is reached however many of the five
        ' restores succeeded. The reload therefore reflects whatever files DATADRIVE now holds.
        LIST書込()
        MessageBox.Show("読込が終了しました。", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

#End Region

#Region "環境設定の取り消し"

    ''' <summary>
    ''' Resets settings by deleting the settings file in KihonFolder and then closing the form. The
    ''' user starts the program again to get default settings.
    ''' </summary>
    Private Sub 環境設定削除MenuItem_Click(sender As Object, e As EventArgs) Handles 環境設定削除MenuItem.Click

        Dim Ans As Integer

        Ans = MessageBox.Show("環境設定を削除して、デフォルトに戻します。" & vbCr & vbCr _
                & "よろしいですか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                MessageBoxDefaultButton.Button2)

        If Ans = vbNo Then Exit Sub

        ' Set before the file is deleted and before Close, so it is already True during the
        ' closing of the form.
        KanDelChk = True

        ' The file exists only once the settings were written at a close; without it there is
        ' nothing to delete.
        If Dir(KihonFolder & "\" & "ＴＡＮＧ環境設定.dat") <> "" Then
            Kill(KihonFolder & "\" & "ＴＡＮＧ環境設定.dat")
        End If

        MessageBox.Show("一端終了します。" & vbCr & vbCr & "単語etcNetを、再度起動して下さい。", "情報", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        ' Closing happens even if there was no settings file to delete.
        Me.Close()

    End Sub

#End Region

#Region "優先権の異常を回避"

    ''' <summary>
    ''' Removes the TangoNet.$$$ file in DATADRIVE after two confirmations; the second asks that
    ''' instances running on other PCs be closed first. The form is then locked so the user has to
    ''' restart.
    ''' </summary>
    Private Sub 異常回避MenuItem_Click(sender As Object, e As EventArgs) Handles 異常回避MenuItem.Click


        Dim Ans As Integer

        Ans = MessageBox.Show("優先権の異常により、" & vbCr & "辞書の変更が出来ない現象" & vbCr _
                & "を回避します。" & vbCr & vbCr & "よろしいですか？", "確認", MessageBoxButtons.YesNo, _
                MessageBoxIcon.Question, _
                MessageBoxDefaultButton.Button2)

        If Ans = vbNo Then Exit Sub

        Ans = MessageBox.Show("他のＰＣで起動している場合は、" & vbCr & "全て終了させて下さい。" & vbCr & vbCr _
            & "よろしいですか？", "確認", MessageBoxButtons.YesNo, _
                MessageBoxIcon.Question, _
                MessageBoxDefaultButton.Button2)
        If Ans = vbNo Then Exit Sub

        ' Resetting the attributes to Normal clears read-only and hidden flags, which would
        ' otherwise stop Kill from deleting the file.
        SetAttr(DATADRIVE & "\" & "TangoNet.$$$", FileAttribute.Normal)
        Kill(DATADRIVE & "\" & "TangoNet.$$$")

        ' Set straight after the file is deleted, in the same way the reset command sets its own
        ' flag.
        DATADRIVEHenkoChk = True

        ' Disabling both panels and the three top menus leaves restarting, as the following
        ' message asks, as the only way to go on.
        Me.Panel1.Enabled = False
        Me.Panel2.Enabled = False
        Me.設定MenuItem.Enabled = False
        Me.画面MenuItem.Enabled = False
        Me.その他MenuItem.Enabled = False

        MessageBox.Show("安全のため、単語etcを一端終了して、" & vbCr & "再度単語etcを起動して下さい。", "注意", _
               MessageBoxButtons.OK, MessageBoxIcon.Warning)

    End Sub
#End Region

End Class
