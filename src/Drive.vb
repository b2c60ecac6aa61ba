' Lets the user pick a data folder with linked drive, directory and file lists, then switches the
' program's data folder to it. On confirmation the shared DATADRIVE and KankyoSettei(10) change
' first. Then, for each of TangList1.dat to TangList5.dat, the old folder's copy may replace the
' new folder's copy after a prompt. The shared flag DATADRIVEHenkoChk, set on confirmation, makes
' the closing handler lock the main form's panels and menus, and a message asks the user to
' restart. The drive list must be set before the directory list, because a drive change resets the
' directory path.
Option Explicit On
Imports System.Data.OleDb  'オブジェクト
Imports System.IO  'ストリームライター
Public Class Drive
    ''' <summary>
    ''' Places the form 10 pixels right of and below tangoetcForm. Its 327 width equals the minimum
    ''' kept by Drive_Resize, and its 437 height is above that handler's 300 minimum.
    ''' </summary>
    Private Sub Drive_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = tangoetcForm.Top + 10
        Me.Left = tangoetcForm.Left + 10
        Me.Width = 327
        Me.Height = 437
        ' Splits DATADRIVE into its first two characters and the rest, so "C:\Data" gives drive
        ' "C:" and path "\Data". The drive goes first, because setting it runs
        ' DriveListBox1_SelectedIndexChanged, which overwrites DirListBox1.Path; the next line
        ' then sets the real path.
        DriveListBox1.Drive = Strings.Left(DATADRIVE, 2)
        DirListBox1.Path = Mid(DATADRIVE, 3)
    End Sub

    ''' <summary>
    ''' Runs on every close, from either button or the window frame. It re-enables the main form and
    ''' brings it forward.
    ''' </summary>
    Private Sub Drive_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        tangoetcForm.ShowInTaskbar = True
        tangoetcForm.Enabled = True
        ' DATADRIVEHenkoChk is set only by Button1_Click after a folder change. It leaves the main
        ' form usable only for closing, which matches the restart message shown there.
        If DATADRIVEHenkoChk = True Then
            tangoetcForm.Panel1.Enabled = False
            tangoetcForm.Panel2.Enabled = False
            tangoetcForm.設定MenuItem.Enabled = False
            tangoetcForm.画面MenuItem.Enabled = False
            tangoetcForm.その他MenuItem.Enabled = False
        End If
        tangoetcForm.Activate()
        ' TopMost is restored only when the menu item's text is the star mark; otherwise the main
        ' form keeps its current TopMost value.
        If tangoetcForm.最前面MenuItem.Text = "★" Then
            tangoetcForm.TopMost = True
        End If
    End Sub

    ''' <summary>
    ''' Enforces a minimum size of 327 by 300 whatever the user drags. Each setter raises Resize
    ''' again, but the second pass finds the limits met and stops.
    ''' </summary>
    Private Sub Drive_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        If Me.Width < 327 Then
            Me.Width = 327  '最小幅制限
        End If
        If Me.Height < 300 Then
            Me.Height = 300  '最小高さ制限
        End If
    End Sub

    ''' <summary>
    ''' Commits the folder chosen in DirListBox1. It then runs the same check-and-copy sequence for
    ''' five dictionary files in a fixed order, joined by the labels ERR1 to ERR5, and finally
    ''' cleans up, sets flags and closes the form.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Keeps the old folder before DATADRIVE is overwritten below; every source path for the
        ' copies comes from this value.
        Dim conDATADRIVE As String = DATADRIVE
        Dim ans As DialogResult
        ' Nothing has changed yet. The default button is No, so pressing Enter cancels.
        ans = MessageBox.Show(DirListBox1.Path & vbCr & vbCr & "上記フォルダに設定します。" & vbCr & _
"よろしいですか？" & vbCr, _
            "確認", MessageBoxButtons.YesNo, _
            MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If ans = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' The new folder is stored before any copy is attempted, so declining every copy prompt
        ' still switches the folder.
        DATADRIVE = DirListBox1.Path
        KankyoSettei(10) = DirListBox1.Path

        ' Dir returns an empty string when the file is absent from the new folder, which leads to
        ' the information message instead of the date comparison.
        If Dir(DATADRIVE & "\" & "TangList1.dat") <> "" Then
            ' Creation times are compared, not modification times. Equal times take this branch; a
            ' later time in the new folder takes the next branch; anything else takes the Else.
            If System.IO.File.GetCreationTime(conDATADRIVE & "\TangList1.dat") = System.IO.File.GetCreationTime(DATADRIVE & "\TangList1.dat") Then
                ' The default is No, because the new folder's file is at least as new as the old
                ' one.
                ans = MessageBox.Show("変更されたフォルダには、" & vbCr & _
                "同じ日付の辞書ファイル(TangList1.dat)があります。" & vbCr & _
                "ファイルをコピーしますか？", "確認", MessageBoxButtons.YesNo, _
                    MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If ans <> Windows.Forms.DialogResult.Yes Then
                    GoTo ERR1
                End If
            ElseIf System.IO.File.GetCreationTime(conDATADRIVE & "\TangList1.dat") < System.IO.File.GetCreationTime(DATADRIVE & "\TangList1.dat") Then
                ans = MessageBox.Show("変更されたフォルダには、" & vbCr & _
                "日付の新しい辞書ファイル(TangList1.dat)があります。" & vbCr & vbCr & _
                "ファイルをコピーしますか？", "確認", MessageBoxButtons.YesNo, _
                    MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If ans <> Windows.Forms.DialogResult.Yes Then
                    GoTo ERR1
                End If
            Else
                ' The default here is Yes, because the old folder's file is the newer one. For
                ' example, an old file created at 10:00 and a new one created at 09:00 are neither
                ' equal nor older-than, so they land here.
                ans = MessageBox.Show("変更されたフォルダには、" & vbCr & _
                "日付の古い辞書ファイル(TangList1.dat)があります。" & vbCr & vbCr & _
                "ファイルをコピーしますか？", "確認", MessageBoxButtons.YesNo, _
                    MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                If ans <> Windows.Forms.DialogResult.Yes Then
                    GoTo ERR1
                End If
            End If
        Else
            ' When the new folder lacks the file, there is no choice: the copy follows.
            ans = MessageBox.Show("変更されたフォルダには、" & vbCr & _
                "辞書ファイル(TangList1.dat)がありません。" & vbCr & vbCr & _
                "コピーします。", _
"情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' Only a file of another folder is copied, so the target is kept when the current folder
        ' lacks the file or is the new folder itself. The old file is deleted first because
        ' File.Copy without the overwrite flag throws when the target exists.
        If Dir(conDATADRIVE & "\" & "TangList1.dat") = "" Or StrComp(conDATADRIVE, DATADRIVE, CompareMethod.Text) = 0 Then GoTo ERR1
        If Dir(DATADRIVE & "\" & "TangList1.dat") <> "" Then
            Kill(DATADRIVE & "\" & "TangList1.dat")
        End If
        System.IO.File.Copy(conDATADRIVE & "\" & "TangList1.dat", DATADRIVE & "\" & "TangList1.dat")
' This label is reached in two ways: by falling through after the copy, or by GoTo when the user
' declines or there is nothing to copy. Either way only this file is skipped and the next file is
' checked. The same holds for ERR2 to ERR5.
ERR1:
        ' The sequence repeats for TangList2.dat, with ERR2 as the skip target: compare creation
        ' times, prompt, then copy from conDATADRIVE unless skipped.
        If Dir(DATADRIVE & "\" & "TangList2.dat") <> "" Then
            If System.IO.File.GetCreationTime(conDATADRIVE & "\TangList2.dat") = System.IO.File.GetCreationTime(DATADRIVE & "\TangList2.dat") Then
                ans = MessageBox.Show("変更されたフォルダには、" & vbCr & _
                "同じ日付の辞書ファイル(TangList2.dat)があります。" & vbCr & _
                "ファイルをコピーしますか？", "確認", MessageBoxButtons.YesNo, _
                    MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If ans <> Windows.Forms.DialogResult.Yes Then
                    GoTo ERR2
                End If
            ElseIf System.IO.File.GetCreationTime(conDATADRIVE & "\TangList2.dat") < System.IO.File.GetCreationTime(DATADRIVE & "\TangList2.dat") Then
                ans = MessageBox.Show("変更されたフォルダには、" & vbCr & _
                "日付の新しい辞書ファイル(TangList2.dat)があります。" & vbCr & vbCr & _
                "ファイルをコピーしますか？", "確認", MessageBoxButtons.YesNo, _
                    MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If ans <> Windows.Forms.DialogResult.Yes Then
                    GoTo ERR2
                End If
            Else
                ans = MessageBox.Show("変更されたフォルダには、" & vbCr & _
                "日付の古い辞書ファイル(TangList2.dat)があります。" & vbCr & vbCr & _
                "ファイルをコピーしますか？", "確認", MessageBoxButtons.YesNo, _
                    MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                If ans <> Windows.Forms.DialogResult.Yes Then
                    GoTo ERR2
                End If
            End If
        Else
            ans = MessageBox.Show("変更されたフォルダには、" & vbCr & _
                "辞書ファイル(TangList2.dat)がありません。" & vbCr & vbCr & _
                "コピーします。", _
"情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If Dir(conDATADRIVE & "\" & "TangList2.dat") = "" Or StrComp(conDATADRIVE, DATADRIVE, CompareMethod.Text) = 0 Then GoTo ERR2
        If Dir(DATADRIVE & "\" & "TangList2.dat") <> "" Then
            Kill(DATADRIVE & "\" & "TangList2.dat")
        End If
        System.IO.File.Copy(conDATADRIVE & "\" & "TangList2.dat", DATADRIVE & "\" & "TangList2.dat")
ERR2:
        ' The same sequence for TangList3.dat; a decline jumps to ERR3.
        If Dir(DATADRIVE & "\" & "TangList3.dat") <> "" Then
            If System.IO.File.GetCreationTime(conDATADRIVE & "\TangList3.dat") = System.IO.File.GetCreationTime(DATADRIVE & "\TangList3.dat") Then
                ans = MessageBox.Show("変更されたフォルダには、" & vbCr & _
                "同じ日付の辞書ファイル(TangList3.dat)があります。" & vbCr & _
                "ファイルをコピーしますか？", "確認", MessageBoxButtons.YesNo, _
                    MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If ans <> Windows.Forms.DialogResult.Yes Then
                    GoTo ERR3
                End If
            ElseIf System.IO.File.GetCreationTime(conDATADRIVE & "\TangList3.dat") < System.IO.File.GetCreationTime(DATADRIVE & "\TangList3.dat") Then
                ans = MessageBox.Show("変更されたフォルダには、" & vbCr & _
                "日付の新しい辞書ファイル(TangList3.dat)があります。" & vbCr & vbCr & _
                "ファイルをコピーしますか？", "確認", MessageBoxButtons.YesNo, _
                    MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If ans <> Windows.Forms.DialogResult.Yes Then
                    GoTo ERR3
                End If
            Else
                ans = MessageBox.Show("変更されたフォルダには、" & vbCr & _
                "日付の古い辞書ファイル(TangList3.dat)があります。" & vbCr & vbCr & _
                "ファイルをコピーしますか？", "確認", MessageBoxButtons.YesNo, _
                    MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                If ans <> Windows.Forms.DialogResult.Yes Then
                    GoTo ERR3
                End If
            End If
        Else
            ans = MessageBox.Show("変更されたフォルダには、" & vbCr & _
                "辞書ファイル(TangList3.dat)がありません。" & vbCr & vbCr & _
                "コピーします。", _
"情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If Dir(conDATADRIVE & "\" & "TangList3.dat") = "" Or StrComp(conDATADRIVE, DATADRIVE, CompareMethod.Text) = 0 Then GoTo ERR3
        If Dir(DATADRIVE & "\" & "TangList3.dat") <> "" Then
            Kill(DATADRIVE & "\" & "TangList3.dat")
        End If
        System.IO.File.Copy(conDATADRIVE & "\" & "TangList3.dat", DATADRIVE & "\" & "TangList3.dat")
ERR3:
        ' The same sequence for TangList4.dat; a decline jumps to ERR4.
        If Dir(DATADRIVE & "\" & "TangList4.dat") <> "" Then
            If System.IO.File.GetCreationTime(conDATADRIVE & "\TangList4.dat") = System.IO.File.GetCreationTime(DATADRIVE & "\TangList4.dat") Then
                ans = MessageBox.Show("変更されたフォルダには、" & vbCr & _
                "同じ日付の辞書ファイル(TangList4.dat)があります。" & vbCr & _
                "ファイルをコピーしますか？", "確認", MessageBoxButtons.YesNo, _
                    MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If ans <> Windows.Forms.DialogResult.Yes Then
                    GoTo ERR4
                End If
            ElseIf System.IO.File.GetCreationTime(conDATADRIVE & "\TangList4.dat") < System.IO.File.GetCreationTime(DATADRIVE & "\TangList4.dat") Then
                ans = MessageBox.Show("変更されたフォルダには、" & vbCr & _
                "日付の新しい辞書ファイル(TangList4.dat)があります。" & vbCr & vbCr & _
                "ファイルをコピーしますか？", "確認", MessageBoxButtons.YesNo, _
                    MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If ans <> Windows.Forms.DialogResult.Yes Then
                    GoTo ERR4
                End If
            Else
                ans = MessageBox.Show("変更されたフォルダには、" & vbCr & _
                "日付の古い辞書ファイル(TangList4.dat)があります。" & vbCr & vbCr & _
                "ファイルをコピーしますか？", "確認", MessageBoxButtons.YesNo, _
                    MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                If ans <> Windows.Forms.DialogResult.Yes Then
                    GoTo ERR4
                End If
            End If
        Else
            ans = MessageBox.Show("変更されたフォルダには、" & vbCr & _
                "辞書ファイル(TangList4.dat)がありません。" & vbCr & vbCr & _
                "コピーします。", _
"情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If Dir(conDATADRIVE & "\" & "TangList4.dat") = "" Or StrComp(conDATADRIVE, DATADRIVE, CompareMethod.Text) = 0 Then GoTo ERR4
        If Dir(DATADRIVE & "\" & "TangList4.dat") <> "" Then
            Kill(DATADRIVE & "\" & "TangList4.dat")
        End If
        System.IO.File.Copy(conDATADRIVE & "\" & "TangList4.dat", DATADRIVE & "\" & "TangList4.dat")
ERR4:
        ' The same sequence for TangList5.dat, the last dictionary file; a decline jumps to ERR5.
        If Dir(DATADRIVE & "\" & "TangList5.dat") <> "" Then
            If System.IO.File.GetCreationTime(conDATADRIVE & "\TangList5.dat") = System.IO.File.GetCreationTime(DATADRIVE & "\TangList5.dat") Then
                ans = MessageBox.Show("変更されたフォルダには、" & vbCr & _
                "同じ日付の辞書ファイル(TangList5.dat)があります。" & vbCr & _
                "ファイルをコピーしますか？", "確認", MessageBoxButtons.YesNo, _
                    MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If ans <> Windows.Forms.DialogResult.Yes Then
                    GoTo ERR5
                End If
            ElseIf System.IO.File.GetCreationTime(conDATADRIVE & "\TangList5.dat") < System.IO.File.GetCreationTime(DATADRIVE & "\TangList5.dat") Then
                ans = MessageBox.Show("変更されたフォルダには、" & vbCr & _
                "日付の新しい辞書ファイル(TangList5.dat)があります。" & vbCr & vbCr & _
                "ファイルをコピーしますか？", "確認", MessageBoxButtons.YesNo, _
                    MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If ans <> Windows.Forms.DialogResult.Yes Then
                    GoTo ERR5
                End If
            Else
                ans = MessageBox.Show("変更されたフォルダには、" & vbCr & _
                "日付の古い辞書ファイル(TangList5.dat)があります。" & vbCr & vbCr & _
                "ファイルをコピーしますか？", "確認", MessageBoxButtons.YesNo, _
                    MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                If ans <> Windows.Forms.DialogResult.Yes Then
                    GoTo ERR5
                End If
            End If
        Else
            ans = MessageBox.Show("変更されたフォルダには、" & vbCr & _
                "辞書ファイル(TangList5.dat)がありません。" & vbCr & vbCr & _
                "コピーします。", _
"情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If Dir(conDATADRIVE & "\" & "TangList5.dat") = "" Or StrComp(conDATADRIVE, DATADRIVE, CompareMethod.Text) = 0 Then GoTo ERR5
        If Dir(DATADRIVE & "\" & "TangList5.dat") <> "" Then
            Kill(DATADRIVE & "\" & "TangList5.dat")
        End If
        System.IO.File.Copy(conDATADRIVE & "\" & "TangList5.dat", DATADRIVE & "\" & "TangList5.dat")
ERR5:
        ' When HAYAIMONOGATI is set, TangoNet.$$$ is removed from the old folder, not the new one.
        If HAYAIMONOGATI = True Then
            ' Dir with FileAttribute.Hidden also matches files without that attribute, so the file
            ' is found whether or not it is hidden.
            Dim ATTRCHK As String = Dir(conDATADRIVE & "\TangoNet.$$$", FileAttribute.Hidden)
            If ATTRCHK <> "" Then
                ' The attribute is reset to Normal before Kill deletes the file.
                SetAttr(conDATADRIVE & "\TangoNet.$$$", FileAttribute.Normal)
                Kill(conDATADRIVE & "\TangoNet.$$$")
            End If
        End If
        ' Must be set before Me.Close below, because Drive_FormClosing reads this flag while the
        ' form closes.
        DATADRIVEHenkoChk = True
        ' The menu item is shown only when the new folder differs from KihonFolder. The plain =
        ' comparison here differs from the StrComp text comparison used above.
        If KihonFolder = DATADRIVE Then
            tangoetcForm.フォルダ確認３ToolStripMenuItem.Visible = False
        Else
            tangoetcForm.フォルダ確認３ToolStripMenuItem.Visible = True
        End If
        MessageBox.Show("安全のため、単語etcを一端終了して、" & vbCr & _
        "再度単語etcを起動して下さい。", "注意", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ' Closing runs Drive_FormClosing, which applies the lock for the flag set just above.
        Me.Close()
    End Sub

    '戻る
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Leaves every setting unchanged; the closing handler still restores the main form.
        Me.Close()
    End Sub

    'デフォルト　フォルダ
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Only moves the selection to KihonFolder. Nothing is saved until Button1 is pressed. As
        ' in Drive_Load, the drive is set before the path so that the drive handler does not
        ' overwrite the path.
        DriveListBox1.Drive = Strings.Left(KihonFolder, 2)
        DirListBox1.Path = Mid(KihonFolder, 3)
    End Sub

    Private Sub DirListBox1_Change(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DirListBox1.Change
        ' Keeps the file list showing the contents of the selected directory, so the user can see
        ' which .dat files are there before confirming.
        FileListBox1.Path = DirListBox1.Path
    End Sub
    Private Sub DriveListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DriveListBox1.SelectedIndexChanged
        ' Passes the selected drive to the directory list. This raises its Change event, which in
        ' turn refreshes FileListBox1.
        DirListBox1.Path = DriveListBox1.Drive
    End Sub
End Class
