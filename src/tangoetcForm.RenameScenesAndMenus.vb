' Lets the user rename the five scenes and switch several form options from the menu.
' Right-clicking one of the five scene items asks for a new name and stores it in three places:
' the menu text, the matching SeenName entry, and the "辞書名=" line of that scene's TangList file.
' After that, the handler refreshes the title bar and the five copy items from the scene menu
' texts. The rename path first needs the PassWord check and the HAYAIMONOGATI flag to pass. The
' other handlers flip shared flags (HaritukeUMUChk, MojiHaritukeChk, UpDownChk), restyle the
' panels and menu items to match, open the help form, or delegate to 設定変更一覧.
Imports System.IO      'Fileアクセス
Imports Microsoft.Win32 'レジストリアクセスの場合に必要
Imports System.Security.AccessControl
Imports TangoNet.My

Partial Public Class tangoetcForm

    ''' <summary>
    ''' One handler serves all five scene items, and each item's Tag picks the scene. A left click
    ''' does nothing. A right click renames the scene, rewrites its data file if it exists, and then
    ''' resyncs every control that shows scene names.
    ''' </summary>
    Private Sub シーン１MenuItem_MouseUp(ByVal sender As Object, _
                                 ByVal e As System.Windows.Forms.MouseEventArgs) Handles シーン１MenuItem.MouseUp, シーン２MenuItem.MouseUp, シーン３MenuItem.MouseUp, _
       シーン４MenuItem.MouseUp, シーン５MenuItem.MouseUp
        ' buf holds the lines of one TangList file, indexes 0 to 6100. j counts the lines read and
        ' becomes the upper bound of the write-back loop, and i indexes that loop.
        Dim i, j As Integer, buf(6100) As String
        Dim templatesFolder As String
        Dim Sinput As String

        ' j must start at 0 because the same counter serves as both the next read slot and the
        ' line count.
        i = 0 : j = 0
        '右クリックの場合
        Select Case e.Button
            ' A left click is left to other handlers. This Select acts only on the right button,
            ' and any other button falls through with no effect.
            Case MouseButtons.Left
                '左クリックの場合
            Case MouseButtons.Right
                '右クリックの場合

                If PassWord <> (PassS + PassY + PassM) Then
                    ' A right click stops here when PassWord is not the concatenation of PassS,
                    ' PassY and PassM. The form is still enabled and topmost at this point, so
                    ' nothing needs restoring.
                    MessageBox.Show("体験版なので制限しています。" & vbCr, "情報", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                ' Without the HAYAIMONOGATI flag the rename is refused. The check runs before the
                ' form is disabled, so the early exit leaves the form usable.
                If Not HAYAIMONOGATI Then
                    '優先権なし
                    MessageBox.Show("優先権が無いので編集できません。", "情報", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                ' Once both checks pass, the form is disabled and not topmost while the input box is
                ' open, and both are restored at the end of this branch.
                Me.TopMost = False
                Me.Enabled = False

                ' Tag is late-bound and compared with 1 to 5. A Tag outside that range renames
                ' nothing, but the title, copy-item and Enabled refresh after this Select still
                ' runs. Exit Select inside a case likewise leaves only this inner Select, so those
                ' restores are never skipped.
                Select Case sender.tag
                    Case 1
                        ' The box opens 100 pixels right of and below the form's corner, prefilled
                        ' with the current name, so pressing OK without edits writes the same name
                        ' back.
                        Sinput = InputBox("タイトルを変更します", "変更", シーン１MenuItem.Text, Me.Left + 100, Me.Top + 100)
                        ' InputBox returns an empty string both on Cancel and on a cleared field,
                        ' so either keeps the old name, and so does input of only spaces.
                        If Trim(Sinput) = "" Then Exit Select
                        シーン１MenuItem.Text = Trim(Sinput)
                        ' SeenName is zero-based while Tags start at 1, so scene 1 maps to
                        ' SeenName(0).
                        SeenName(0) = シーン１MenuItem.Text
                        ' The file is touched only if it exists. A missing TangList1.dat still
                        ' leaves the menu text and SeenName changed.
                        If Dir(DATADRIVE & _
                            "\" & "TangList1.dat", FileAttribute.Normal) <> "" Then
                            ' Every line of the file goes into buf in order. File number 1 is
                            ' closed after the read because it is reused for each later open.
                            FileOpen(1, DATADRIVE & "\" & "TangList1.dat", OpenMode.Input)
                            Do Until EOF(1)
                                buf(j) = LineInput(1)
                                j = j + 1
                            Loop
                            FileClose(1)
                            ' The second line, buf(1), is replaced with the name entry. Renaming
                            ' to "英語" makes that line "辞書名=英語", and all other lines are written
                            ' back unchanged.
                            buf(1) = "辞書名=" & SeenName(0)
                            ' The old file is deleted before the write, so the contents exist only
                            ' in buf until the write-back finishes.
                            Kill(DATADRIVE & "\" & "TangList1.dat")
                            ' When the user's Templates folder exists, the new file is built
                            ' there, copied over to DATADRIVE, and the temporary copy is deleted.
                            ' Otherwise it is written straight into DATADRIVE.
                            templatesFolder = Environment.GetFolderPath(Environment.SpecialFolder.Templates)
                            If IO.Directory.Exists(templatesFolder) Then
                                FileOpen(1, templatesFolder & "\" & "TangList1.dat", _
                                OpenMode.Output)
                                For i = 0 To j - 1
                                    PrintLine(1, buf(i))
                                Next
                                FileClose(1)
                                FileCopy(templatesFolder & "\" & "TangList1.dat", DATADRIVE & _
                                        "\" & "TangList1.dat")
                                Kill(templatesFolder & "\" & "TangList1.dat")
                            Else
                                FileOpen(1, DATADRIVE & "\" & "TangList1.dat", _
                                OpenMode.Output)
                                For i = 0 To j - 1
                                    PrintLine(1, buf(i))
                                Next
                                FileClose(1)
                            End If
                        End If
                    ' Same steps as scene 1, using TangList2.dat and SeenName(1).
                    Case 2
                        Sinput = InputBox("タイトルを変更します", "変更", シーン２MenuItem.Text, Me.Left + 100, Me.Top + 100)
                        If Trim(Sinput) = "" Then Exit Select
                        シーン２MenuItem.Text = Trim(Sinput)
                        SeenName(1) = シーン２MenuItem.Text
                        If Dir(DATADRIVE & _
                            "\" & "TangList2.dat", FileAttribute.Normal) <> "" Then
                            FileOpen(1, DATADRIVE & "\" & "TangList2.dat", OpenMode.Input)
                            Do Until EOF(1)
                                buf(j) = LineInput(1)
                                j = j + 1
                            Loop
                            FileClose(1)
                            buf(1) = "辞書名=" & SeenName(1)
                            Kill(DATADRIVE & "\" & "TangList2.dat")
                            templatesFolder = Environment.GetFolderPath(Environment.SpecialFolder.Templates)
                            If IO.Directory.Exists(templatesFolder) Then
                                FileOpen(1, templatesFolder & "\" & "TangList2.dat", _
                                OpenMode.Output)
                                For i = 0 To j - 1
                                    PrintLine(1, buf(i))
                                Next
                                FileClose(1)
                                FileCopy(templatesFolder & "\" & "TangList2.dat", DATADRIVE & _
                                        "\" & "TangList2.dat")
                                Kill(templatesFolder & "\" & "TangList2.dat")
                            Else
                                FileOpen(1, DATADRIVE & "\" & "TangList2.dat", _
                                OpenMode.Output)
                                For i = 0 To j - 1
                                    PrintLine(1, buf(i))
                                Next
                                FileClose(1)
                            End If
                        End If
                    ' Same steps as scene 1, using TangList3.dat and SeenName(2).
                    Case 3
                        Sinput = InputBox("タイトルを変更します", "変更", シーン３MenuItem.Text, Me.Left + 100, Me.Top + 100)
                        If Trim(Sinput) = "" Then Exit Select
                        シーン３MenuItem.Text = Trim(Sinput)
                        SeenName(2) = シーン３MenuItem.Text
                        If Dir(DATADRIVE & _
                            "\" & "TangList3.dat", FileAttribute.Normal) <> "" Then
                            FileOpen(1, DATADRIVE & "\" & "TangList3.dat", OpenMode.Input)
                            Do Until EOF(1)
                                buf(j) = LineInput(1)
                                j = j + 1
                            Loop
                            FileClose(1)
                            buf(1) = "辞書名=" & SeenName(2)
                            Kill(DATADRIVE & "\" & "TangList3.dat")
                            templatesFolder = Environment.GetFolderPath(Environment.SpecialFolder.Templates)
                            If IO.Directory.Exists(templatesFolder) Then
                                FileOpen(1, templatesFolder & "\" & "TangList3.dat", _
                                OpenMode.Output)
                                For i = 0 To j - 1
                                    PrintLine(1, buf(i))
                                Next
                                FileClose(1)
                                FileCopy(templatesFolder & "\" & "TangList3.dat", DATADRIVE & _
                                        "\" & "TangList3.dat")
                                Kill(templatesFolder & "\" & "TangList3.dat")
                            Else
                                FileOpen(1, DATADRIVE & "\" & "TangList3.dat", _
                                OpenMode.Output)
                                For i = 0 To j - 1
                                    PrintLine(1, buf(i))
                                Next
                                FileClose(1)
                            End If
                        End If
                    ' Same steps as scene 1, using TangList4.dat and SeenName(3).
                    Case 4
                        Sinput = InputBox("タイトルを変更します", "変更", シーン４MenuItem.Text, Me.Left + 100, Me.Top + 100)
                        If Trim(Sinput) = "" Then Exit Select
                        シーン４MenuItem.Text = Trim(Sinput)
                        SeenName(3) = シーン４MenuItem.Text
                        If Dir(DATADRIVE & _
                            "\" & "TangList4.dat", FileAttribute.Normal) <> "" Then
                            FileOpen(1, DATADRIVE & "\" & "TangList4.dat", OpenMode.Input)
                            Do Until EOF(1)
                                buf(j) = LineInput(1)
                                j = j + 1
                            Loop
                            FileClose(1)
                            buf(1) = "辞書名=" & SeenName(3)
                            Kill(DATADRIVE & "\" & "TangList4.dat")
                            templatesFolder = Environment.GetFolderPath(Environment.SpecialFolder.Templates)
                            If IO.Directory.Exists(templatesFolder) Then
                                FileOpen(1, templatesFolder & "\" & "TangList4.dat", _
                                OpenMode.Output)
                                For i = 0 To j - 1
                                    PrintLine(1, buf(i))
                                Next
                                FileClose(1)
                                FileCopy(templatesFolder & "\" & "TangList4.dat", DATADRIVE & _
                                        "\" & "TangList4.dat")
                                Kill(templatesFolder & "\" & "TangList4.dat")
                            Else
                                FileOpen(1, DATADRIVE & "\" & "TangList4.dat", _
                                OpenMode.Output)
                                For i = 0 To j - 1
                                    PrintLine(1, buf(i))
                                Next
                                FileClose(1)
                            End If
                        End If
                    ' Same steps as scene 1, using TangList5.dat and SeenName(4).
                    Case 5
                        Sinput = InputBox("タイトルを変更します", "変更", シーン５MenuItem.Text, Me.Left + 100, Me.Top + 100)
                        If Trim(Sinput) = "" Then Exit Select
                        シーン５MenuItem.Text = Trim(Sinput)
                        SeenName(4) = シーン５MenuItem.Text
                        If Dir(DATADRIVE & _
                            "\" & "TangList5.dat", FileAttribute.Normal) <> "" Then
                            FileOpen(1, DATADRIVE & "\" & "TangList5.dat", OpenMode.Input)
                            Do Until EOF(1)
                                buf(j) = LineInput(1)
                                j = j + 1
                            Loop
                            FileClose(1)
                            buf(1) = "辞書名=" & SeenName(4)
                            Kill(DATADRIVE & "\" & "TangList5.dat")
                            templatesFolder = Environment.GetFolderPath(Environment.SpecialFolder.Templates)
                            If IO.Directory.Exists(templatesFolder) Then
                                FileOpen(1, templatesFolder & "\" & "TangList5.dat", _
                                OpenMode.Output)
                                For i = 0 To j - 1
                                    PrintLine(1, buf(i))
                                Next
                                FileClose(1)
                                FileCopy(templatesFolder & "\" & "TangList5.dat", DATADRIVE & _
                                        "\" & "TangList5.dat")
                                Kill(templatesFolder & "\" & "TangList5.dat")
                            Else
                                FileOpen(1, DATADRIVE & "\" & "TangList5.dat", _
                                OpenMode.Output)
                                For i = 0 To j - 1
                                    PrintLine(1, buf(i))
                                Next
                                FileClose(1)
                            End If
                        End If
                End Select
                ' The title shows the active scene (SeenNo), not the one just renamed. With SeenNo
                ' = 3 and scene 3 renamed to "X" the title becomes "単語etcNet（X）", while renaming
                ' scene 2 leaves the visible name unchanged.
                If SeenNo = 1 Then Me.Text = "単語etcNet（" & シーン１MenuItem.Text & "）"
                If SeenNo = 2 Then Me.Text = "単語etcNet（" & シーン２MenuItem.Text & "）"
                If SeenNo = 3 Then Me.Text = "単語etcNet（" & シーン３MenuItem.Text & "）"
                If SeenNo = 4 Then Me.Text = "単語etcNet（" & シーン４MenuItem.Text & "）"
                If SeenNo = 5 Then Me.Text = "単語etcNet（" & シーン５MenuItem.Text & "）"
                シーン１複写MenuItem.Enabled = True : シーン２複写MenuItem.Enabled = True : シーン３複写MenuItem.Enabled = True
                シーン４複写MenuItem.Enabled = True : シーン５複写MenuItem.Enabled = True
                ' All five copy items are first enabled, and then only the active scene's item is
                ' disabled. A SeenNo outside 1 to 5 leaves all five enabled.
                If SeenNo = 1 Then
                    シーン１複写MenuItem.Enabled = False
                ElseIf SeenNo = 2 Then
                    シーン２複写MenuItem.Enabled = False
                ElseIf SeenNo = 3 Then
                    シーン３複写MenuItem.Enabled = False
                ElseIf SeenNo = 4 Then
                    シーン４複写MenuItem.Enabled = False
                ElseIf SeenNo = 5 Then
                    シーン５複写MenuItem.Enabled = False
                End If
                シーン１複写MenuItem.Text = シーン１MenuItem.Text : シーン２複写MenuItem.Text = シーン２MenuItem.Text : シーン３複写MenuItem.Text = シーン３MenuItem.Text
                シーン４複写MenuItem.Text = シーン４MenuItem.Text : シーン５複写MenuItem.Text = シーン５MenuItem.Text
                ' "★" in the always-on-top item marks that mode. TopMost was cleared after the
                ' checks and is restored only in that case.
                If Me.最前面MenuItem.Text = "★" Then
                    ' The form was made non-topmost before the input box, so topmost mode is
                    ' restored only when its marker is set.
                    Me.TopMost = True
                End If
                ' Re-enabling comes last so the form stays inert until every menu text and the
                ' title are consistent.
                Me.Enabled = True
        End Select
    End Sub
    ''' <summary>
    ''' Prepares the form while the help window is open: it is hidden from the taskbar, disabled,
    ''' and not topmost.
    ''' </summary>
    Private Sub ヘルプMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ヘルプMenuItem.Click
        Me.ShowInTaskbar = False
        Me.Enabled = False
        Me.TopMost = False
        ' Show is non-modal and returns at once, so this handler ends with the form still disabled
        ' and out of the taskbar.
        HelpForm.Show()
    End Sub


    ''' <summary>
    ''' Flips HaritukeUMUChk. True means text goes to the clipboard only, without pasting into the
    ''' application, and the UI is restyled to match each state.
    ''' </summary>
    Private Sub 貼付有無MenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 貼付有無MenuItem.Click
        ' In the False to True branch, the three panels lose their peach colour and go to the
        ' system Control colour as a visual cue for copy-only mode.
        If HaritukeUMUChk = False Then
            MessageBox.Show("文字列をクリップボードにコピーしますが、" & vbCr & "アプリには、貼付しません。", "情報", _
                             MessageBoxButtons.OK, MessageBoxIcon.Information)
            HaritukeUMUChk = True
            貼付有無MenuItem.ToolTipText = "クリップボード：コピー／アプリ貼付：無"
            Me.Panel1.BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
            Me.Panel2.BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
            Me.Panel3.BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
            貼付方法MenuItem.Enabled = False
            ' Paste-via-clipboard mode is also forced off and its item disabled, shown as "□",
            ' because the paste method has no effect when nothing is pasted.
            MojiHaritukeChk = False
            貼付方法MenuItem.Text = "□"
            貼付方法MenuItem.ForeColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.ControlText)
            貼付方法MenuItem.BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)

            貼付方法MenuItem.ToolTipText = "クリップボードを使用する貼付"
        Else
            ' In the True to False branch, paste is turned back on and the peach panel colour
            ' (255, 224, 192) returns.
            MessageBox.Show("文字列をクリップボードにコピーしますし、" & vbCr & "アプリにも、貼付します。", "情報", _
                             MessageBoxButtons.OK, MessageBoxIcon.Information)
            HaritukeUMUChk = False
            貼付有無MenuItem.ToolTipText = "クリップボード：コピー／アプリ貼付：有"
            ' The same RGB value is used for all three panels so they stay visually identical.
            Me.Panel1.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
            Me.Panel2.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
            Me.Panel3.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
            貼付方法MenuItem.Enabled = True
            アプリMenuItem.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Flips UpDownChk, which swaps the roles of two key pairs. When True, ↑↓ change the scene and
    ''' PageUp/PageDown change the form's row count. When False, the roles are reversed.
    ''' </summary>
    Private Sub 上下キーMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 上下キーMenuItem.Click
        If UpDownChk = False Then
            MessageBox.Show("↑↓キーに、シーン変更を割り当てます。" & vbCr & vbCr & _
                            "PageUp・Downキーが、" & vbCr & "フォームの段数変更になります。", "情報", _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The flag is set after the message box closes, so the new mapping applies from the
            ' next key press.
            UpDownChk = True
            上下キーMenuItem.ToolTipText = "↑↓キーに、シーン変更を割当"
        Else
            MessageBox.Show("↑↓キーに、フォームの段数変更を割り当てます。" & vbCr & vbCr & _
                        "PageUp・Downキーが、シーン変更になります。", "情報", _
                        MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Resetting to False restores the mapping in which ↑↓ change the form's row count.
            UpDownChk = False
            上下キーMenuItem.ToolTipText = "↑↓キーに、フォームの段数変更を割当"
        End If
    End Sub

    ''' <summary>
    ''' Only forwards the click to 設定変更一覧.
    ''' </summary>
    Private Sub 設定一覧MenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 設定一覧MenuItem.Click
        設定変更一覧()
    End Sub

End Class
