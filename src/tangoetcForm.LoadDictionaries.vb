' Builds the word-list screen from the scene files TangList1.dat to TangList5.dat under DATADRIVE.
' 辞書読込 resets the shared TangMemo grid and reads the file chosen by SeenNo. It sorts that file's
' lines into up to thirty numbered groups and labels Button1 to Button30 with the group names.
' シーン読込 reads all five files and copies each file's name line into SeenName and the scene menu
' items. Both read whole files into a local ArrFile array through file number 1 and close it
' before the next open, so that number must be free whenever either one runs.
Partial Public Class tangoetcForm

    ''' <summary>
    ''' TangMemo row r holds the group numbered r+1: column 0 holds its header line and columns 1 to
    ''' 200 hold its data lines in file order. A row whose header does not appear in the file keeps
    ''' the placeholder in every column. Call this after SeenNo is set to a value from 1 to 5; any
    ''' other value reads nothing.
    ''' </summary>
    Friend Sub 辞書読込() '辞書リスト上書き表示
        Dim I, J, K, M As Integer
        ' Holds the raw lines of the chosen file at indexes 0 to 6100, so a file longer than 6101
        ' lines throws once the read loop passes the end.
        Dim ArrFile(6100) As String
        I = 0 '0
        J = 0 '0
        K = 0 '0
        M = 0 '0
        '白紙テーブル上書き
        For J = 0 To 29 '行数
            For K = 0 To 200 '文字数
                TangMemo(J, K) = "★★★★★★★★★★★★★★★★★★★★" '白紙（データ無し）
            Next K
        Next J

        ' From here J counts the lines read, and K tracks the current group (0 means none) for the
        ' parsing pass below.
        J = 0
        K = 0
        ' Only SeenNo values 1 to 5 select a file. For any other value, or when the file is
        ' missing, J stays 0, the parse loop never runs and every button gets placeholder text.
        If SeenNo = 1 Then
            If Dir$(DATADRIVE & "\TangList1.dat", FileAttribute.Normal) <> "" Then '辞書リスト読込み
                ' File number 1 is opened for sequential text input, and each LineInput call
                ' returns one line without its line break.
                FileOpen(1, DATADRIVE & "\TangList1.dat", OpenMode.Input) '辞書リスト読込み
                ' Reads to the end of the file; afterwards J equals the number of lines and
                ' ArrFile(0..J-1) holds them.
                Do Until EOF(1)
                    ArrFile(J) = LineInput(1) '辞書データリスト読込み
                    J = J + 1 '件数（次)
                Loop
                ' The file is closed before the next FileOpen on number 1, which シーン読込 also uses.
                FileClose(1) '辞書リストclose
            End If
        ElseIf SeenNo = 2 Then
            If Dir$(DATADRIVE & "\TangList2.dat", FileAttribute.Normal) <> "" Then '辞書リスト読込み
                FileOpen(1, DATADRIVE & "\TangList2.dat", OpenMode.Input) '辞書リスト読込み
                Do Until EOF(1)
                    ArrFile(J) = LineInput(1) '辞書データリスト読込み
                    J = J + 1 '件数（次)
                Loop
                FileClose(1) '辞書リストclose
            End If
        ElseIf SeenNo = 3 Then
            If Dir$(DATADRIVE & "\TangList3.dat", FileAttribute.Normal) <> "" Then '辞書リスト読込み
                FileOpen(1, DATADRIVE & "\TangList3.dat", OpenMode.Input) '辞書リスト読込み
                Do Until EOF(1)
                    ArrFile(J) = LineInput(1) '辞書データリスト読込み
                    J = J + 1 '件数（次)
                Loop
                FileClose(1) '辞書リストclose
            End If
        ElseIf SeenNo = 4 Then
            If Dir$(DATADRIVE & "\TangList4.dat", FileAttribute.Normal) <> "" Then '辞書リスト読込み
                FileOpen(1, DATADRIVE & "\TangList4.dat", OpenMode.Input) '辞書リスト読込み
                Do Until EOF(1)
                    ArrFile(J) = LineInput(1) '辞書データリスト読込み
                    J = J + 1 '件数（次)
                Loop
                FileClose(1) '辞書リストclose
            End If
        ElseIf SeenNo = 5 Then
            If Dir$(DATADRIVE & "\TangList5.dat", FileAttribute.Normal) <> "" Then '辞書リスト読込み
                FileOpen(1, DATADRIVE & "\TangList5.dat", OpenMode.Input) '辞書リスト読込み
                Do Until EOF(1)
                    ArrFile(J) = LineInput(1) '辞書データリスト読込み
                    J = J + 1 '件数（次)
                Loop
                FileClose(1) '辞書リストclose
            End If
        End If

        M = J
        For J = 1 To M - 1 '行数
            ' Lines containing 辞書名= are never stored.
            If InStr(ArrFile(J), "辞書名=") <= 0 Then '辞書ヘッダー行
                ' A 30-star line is dropped when it borders a group header, either as the last
                ' line right after a header or as any line just before or after one. A 30-star
                ' line elsewhere inside a group falls through and is stored as data. At J = M-1
                ' the ArrFile(J+1) test reads an unfilled slot, which holds no header text.
                If J = M - 1 And ArrFile(J) = "******************************" And InStr(ArrFile(J - 1), "グループ名=") > 0 Then
                ElseIf ArrFile(J) = "******************************" And (InStr(ArrFile(J - 1), "グループ名=") > 0 Or InStr(ArrFile(J + 1), "グループ名=") > 0) Then
                Else
                    ' The loop runs at most twice per line. A header met while a group is open
                    ' resets K to 0 and loops back, so the K = 0 branch can then recognise the new
                    ' header.
                    Do
                        ' With no group open, only a header numbered 01 to 30 is kept. Any other
                        ' line here, including data that comes before the first header, is
                        ' discarded.
                        If K = 0 Then '0
                            ' Each check stores the whole header line in column 0 of row n-1,
                            ' restarts the column count at 1, sets K = n + 9 and moves on to the
                            ' next line.
                            If InStr(ArrFile(J), "01グループ名=") > 0 Then
                                TangMemo(0, 0) = ArrFile(J)
                                I = 1
                                K = 10
                                Continue For
                            End If
                            If InStr(ArrFile(J), "02グループ名=") > 0 Then
                                TangMemo(1, 0) = ArrFile(J)
                                I = 1
                                K = 11
                                Continue For
                            End If
                            If InStr(ArrFile(J), "03グループ名=") > 0 Then
                                TangMemo(2, 0) = ArrFile(J)
                                I = 1
                                K = 12
                                Continue For
                            End If
                            If InStr(ArrFile(J), "04グループ名=") > 0 Then
                                TangMemo(3, 0) = ArrFile(J)
                                I = 1
                                K = 13
                                Continue For
                            End If
                            If InStr(ArrFile(J), "05グループ名=") > 0 Then
                                TangMemo(4, 0) = ArrFile(J)
                                I = 1
                                K = 14
                                Continue For
                            End If
                            If InStr(ArrFile(J), "06グループ名=") > 0 Then
                                TangMemo(5, 0) = ArrFile(J)
                                I = 1
                                K = 15
                                Continue For
                            End If
                            If InStr(ArrFile(J), "07グループ名=") > 0 Then
                                TangMemo(6, 0) = ArrFile(J)
                                I = 1
                                K = 16
                                Continue For
                            End If
                            If InStr(ArrFile(J), "08グループ名=") > 0 Then
                                TangMemo(7, 0) = ArrFile(J)
                                I = 1
                                K = 17
                                Continue For
                            End If
                            If InStr(ArrFile(J), "09グループ名=") > 0 Then
                                TangMemo(8, 0) = ArrFile(J)
                                I = 1
                                K = 18
                                Continue For
                            End If
                            If InStr(ArrFile(J), "10グループ名=") > 0 Then
                                TangMemo(9, 0) = ArrFile(J)
                                I = 1
                                K = 19
                                Continue For
                            End If
                            If InStr(ArrFile(J), "11グループ名=") > 0 Then
                                TangMemo(10, 0) = ArrFile(J)
                                I = 1
                                K = 20
                                Continue For
                            End If
                            If InStr(ArrFile(J), "12グループ名=") > 0 Then
                                TangMemo(11, 0) = ArrFile(J)
                                I = 1
                                K = 21
                                Continue For
                            End If
                            If InStr(ArrFile(J), "13グループ名=") > 0 Then
                                TangMemo(12, 0) = ArrFile(J)
                                I = 1
                                K = 22
                                Continue For
                            End If
                            If InStr(ArrFile(J), "14グループ名=") > 0 Then
                                TangMemo(13, 0) = ArrFile(J)
                                I = 1
                                K = 23
                                Continue For
                            End If
                            If InStr(ArrFile(J), "15グループ名=") > 0 Then
                                TangMemo(14, 0) = ArrFile(J)
                                I = 1
                                K = 24
                                Continue For
                            End If
                            If InStr(ArrFile(J), "16グループ名=") > 0 Then
                                TangMemo(15, 0) = ArrFile(J)
                                I = 1
                                K = 25
                                Continue For
                            End If
                            If InStr(ArrFile(J), "17グループ名=") > 0 Then
                                TangMemo(16, 0) = ArrFile(J)
                                I = 1
                                K = 26
                                Continue For
                            End If
                            If InStr(ArrFile(J), "18グループ名=") > 0 Then
                                TangMemo(17, 0) = ArrFile(J)
                                I = 1
                                K = 27
                                Continue For
                            End If
                            If InStr(ArrFile(J), "19グループ名=") > 0 Then
                                TangMemo(18, 0) = ArrFile(J)
                                I = 1
                                K = 28
                                Continue For
                            End If
                            If InStr(ArrFile(J), "20グループ名=") > 0 Then
                                TangMemo(19, 0) = ArrFile(J)
                                I = 1
                                K = 29
                                Continue For
                            End If
                            If InStr(ArrFile(J), "21グループ名=") > 0 Then
                                TangMemo(20, 0) = ArrFile(J)
                                I = 1
                                K = 30
                                Continue For
                            End If
                            If InStr(ArrFile(J), "22グループ名=") > 0 Then
                                TangMemo(21, 0) = ArrFile(J)
                                I = 1
                                K = 31
                                Continue For
                            End If
                            If InStr(ArrFile(J), "23グループ名=") > 0 Then
                                TangMemo(22, 0) = ArrFile(J)
                                I = 1
                                K = 32
                                Continue For
                            End If
                            If InStr(ArrFile(J), "24グループ名=") > 0 Then
                                TangMemo(23, 0) = ArrFile(J)
                                I = 1
                                K = 33
                                Continue For
                            End If
                            If InStr(ArrFile(J), "25グループ名=") > 0 Then
                                TangMemo(24, 0) = ArrFile(J)
                                I = 1
                                K = 34
                                Continue For
                            End If
                            If InStr(ArrFile(J), "26グループ名=") > 0 Then
                                TangMemo(25, 0) = ArrFile(J)
                                I = 1
                                K = 35
                                Continue For
                            End If
                            If InStr(ArrFile(J), "27グループ名=") > 0 Then
                                TangMemo(26, 0) = ArrFile(J)
                                I = 1
                                K = 36
                                Continue For
                            End If
                            If InStr(ArrFile(J), "28グループ名=") > 0 Then
                                TangMemo(27, 0) = ArrFile(J)
                                I = 1
                                K = 37
                                Continue For
                            End If
                            If InStr(ArrFile(J), "29グループ名=") > 0 Then
                                TangMemo(28, 0) = ArrFile(J)
                                I = 1
                                K = 38
                                Continue For
                            End If
                            If InStr(ArrFile(J), "30グループ名=") > 0 Then
                                TangMemo(29, 0) = ArrFile(J)
                                I = 1
                                K = 39
                                Continue For
                            End If
                            ' A line that reaches here with K = 0 and matched no numbered header
                            ' is dropped, for example a header numbered above 30 or a stray data
                            ' line.
                            Continue For
                        ElseIf InStr(ArrFile(J), "グループ名=") > 0 Then
                            ' A new header closes the current group, and the loop then re-tests
                            ' this same line with K = 0.
                            K = 0
                        Else
                            ' A data line inside an open group leaves the loop so it can be stored
                            ' below.
                            Exit Do
                        End If
                    Loop While 1
                    If I <> 201 Then
                        ' K - 10 recovers the row index from the group code.
                        TangMemo(K - 10, I) = ArrFile(J)
                        I = I + 1 '列数（次)
                    End If
                End If
            End If
        Next J

        ' A header such as 01グループ名= is eight characters long, so Mid from position 9 yields the
        ' text after the equals sign; for example, 01グループ名=Fruit gives Fruit. A row that was never
        ' filled still holds the 20-star placeholder, which passes this length test, so its button
        ' shows the last 12 stars.
        If Len(TangMemo(0, 0)) > 8 Then
            '辞書内容リスト表示
            Button1.Text = Mid(TangMemo(0, 0), 9)
        Else
            ' Reached when column 0 has eight characters or fewer, for example a header with
            ' nothing after the equals sign.
            Button1.Text = ""
        End If
        If Len(TangMemo(1, 0)) > 8 Then
            '辞書内容リスト表示
            Button2.Text = Mid(TangMemo(1, 0), 9)
        Else
            Button2.Text = ""
        End If
        If Len(TangMemo(2, 0)) > 8 Then
            '辞書内容リスト表示
            Button3.Text = Mid(TangMemo(2, 0), 9)
        Else
            Button3.Text = ""
        End If
        If Len(TangMemo(3, 0)) > 8 Then
            '辞書内容リスト表示
            Button4.Text = Mid(TangMemo(3, 0), 9)
        Else
            Button4.Text = ""
        End If
        If Len(TangMemo(4, 0)) > 8 Then
            '辞書内容リスト表示
            Button5.Text = Mid(TangMemo(4, 0), 9)
        Else
            Button5.Text = ""
        End If
        If Len(TangMemo(5, 0)) > 8 Then
            '辞書内容リスト表示
            Button6.Text = Mid(TangMemo(5, 0), 9)
        Else
            Button6.Text = ""
        End If
        If Len(TangMemo(6, 0)) > 8 Then
            '辞書内容リスト表示
            Button7.Text = Mid(TangMemo(6, 0), 9)
        Else
            Button7.Text = ""
        End If
        If Len(TangMemo(7, 0)) > 8 Then
            '辞書内容リスト表示
            Button8.Text = Mid(TangMemo(7, 0), 9)
        Else
            Button8.Text = ""
        End If
        If Len(TangMemo(8, 0)) > 8 Then
            '辞書内容リスト表示
            Button9.Text = Mid(TangMemo(8, 0), 9)
        Else
            Button9.Text = ""
        End If
        If Len(TangMemo(9, 0)) > 8 Then
            '辞書内容リスト表示
            Button10.Text = Mid(TangMemo(9, 0), 9)
        Else
            Button10.Text = ""
        End If
        If Len(TangMemo(10, 0)) > 8 Then
            '辞書内容リスト表示
            Button11.Text = Mid(TangMemo(10, 0), 9)
        Else
            Button11.Text = ""
        End If
        If Len(TangMemo(11, 0)) > 8 Then
            '辞書内容リスト表示
            Button12.Text = Mid(TangMemo(11, 0), 9)
        Else
            Button12.Text = ""
        End If
        If Len(TangMemo(12, 0)) > 8 Then
            '辞書内容リスト表示
            Button13.Text = Mid(TangMemo(12, 0), 9)
        Else
            Button13.Text = ""
        End If
        If Len(TangMemo(13, 0)) > 8 Then
            '辞書内容リスト表示
            Button14.Text = Mid(TangMemo(13, 0), 9)
        Else
            Button14.Text = ""
        End If
        If Len(TangMemo(14, 0)) > 8 Then
            '辞書内容リスト表示
            Button15.Text = Mid(TangMemo(14, 0), 9)
        Else
            Button15.Text = ""
        End If
        If Len(TangMemo(15, 0)) > 8 Then
            '辞書内容リスト表示
            Button16.Text = Mid(TangMemo(15, 0), 9)
        Else
            Button16.Text = ""
        End If
        If Len(TangMemo(16, 0)) > 8 Then
            '辞書内容リスト表示
            Button17.Text = Mid(TangMemo(16, 0), 9)
        Else
            Button17.Text = ""
        End If
        If Len(TangMemo(17, 0)) > 8 Then
            '辞書内容リスト表示
            Button18.Text = Mid(TangMemo(17, 0), 9)
        Else
            Button18.Text = ""
        End If
        If Len(TangMemo(18, 0)) > 8 Then
            '辞書内容リスト表示
            Button19.Text = Mid(TangMemo(18, 0), 9)
        Else
            Button19.Text = ""
        End If
        If Len(TangMemo(19, 0)) > 8 Then
            '辞書内容リスト表示
            Button20.Text = Mid(TangMemo(19, 0), 9)
        Else
            Button20.Text = ""
        End If
        If Len(TangMemo(20, 0)) > 8 Then
            '辞書内容リスト表示
            Button21.Text = Mid(TangMemo(20, 0), 9)
        Else
            Button21.Text = ""
        End If
        If Len(TangMemo(21, 0)) > 8 Then
            '辞書内容リスト表示
            Button22.Text = Mid(TangMemo(21, 0), 9)
        Else
            Button22.Text = ""
        End If
        If Len(TangMemo(22, 0)) > 8 Then
            '辞書内容リスト表示
            Button23.Text = Mid(TangMemo(22, 0), 9)
        Else
            Button23.Text = ""
        End If
        If Len(TangMemo(23, 0)) > 8 Then
            '辞書内容リスト表示
            Button24.Text = Mid(TangMemo(23, 0), 9)
        Else
            Button24.Text = ""
        End If
        If Len(TangMemo(24, 0)) > 8 Then
            '辞書内容リスト表示
            Button25.Text = Mid(TangMemo(24, 0), 9)
        Else
            Button25.Text = ""
        End If
        If Len(TangMemo(25, 0)) > 8 Then
            '辞書内容リスト表示
            Button26.Text = Mid(TangMemo(25, 0), 9)
        Else
            Button26.Text = ""
        End If
        If Len(TangMemo(26, 0)) > 8 Then
            '辞書内容リスト表示
            Button27.Text = Mid(TangMemo(26, 0), 9)
        Else
            Button27.Text = ""
        End If
        If Len(TangMemo(27, 0)) > 8 Then
            '辞書内容リスト表示
            Button28.Text = Mid(TangMemo(27, 0), 9)
        Else
            Button28.Text = ""
        End If
        If Len(TangMemo(28, 0)) > 8 Then
            '辞書内容リスト表示
            Button29.Text = Mid(TangMemo(28, 0), 9)
        Else
            Button29.Text = ""
        End If
        ' Button30 pairs with row 29, the group numbered 30, using the same row-to-button offset
        ' as every block above.
        If Len(TangMemo(29, 0)) > 8 Then
            '辞書内容リスト表示
            Button30.Text = Mid(TangMemo(29, 0), 9)
        Else
            Button30.Text = ""
        End If


    End Sub

    ''' <summary>
    ''' Fills SeenName(0..4) and the scene menu captions from all five files, whatever SeenNo holds.
    ''' A missing file leaves its SeenName entry and its menu text unchanged.
    ''' </summary>
    Private Sub シーン読込() 'シーン読込
        Dim I As Integer
        ' This array is reused for every file without being cleared, and it holds at most 6101
        ' lines.
        Dim ArrFile(6100) As String
        I = 0

        I = 0 '0
        ' Dir$ returns an empty string when the file does not exist, so the whole read is skipped.
        If Dir$(DATADRIVE & "\TangList1.dat", FileAttribute.Normal) <> "" Then '辞書リスト読込み
            FileOpen(1, DATADRIVE & "\TangList1.dat", OpenMode.Input) '辞書リスト読込み
            Do Until EOF(1)
                ArrFile(I) = LineInput(1) '辞書データリスト読込み
                I = I + 1 '件数（次)
            Loop
            FileClose(1) 'close
            ' Index 1 is the file's second line. Dropping its first four characters leaves the
            ' text after a four-character prefix such as 辞書名=, the same kind of line that 辞書読込
            ' never stores.
            SeenName(0) = Mid(ArrFile(1), 5)
            シーン１MenuItem.Text = SeenName(0)
        End If

        I = 0 '0
        ' Each file goes to a fixed slot: TangListN.dat fills SeenName(N - 1) and the matching シーン
        ' menu item.
        If Dir$(DATADRIVE & "\TangList2.dat", FileAttribute.Normal) <> "" Then '辞書リスト読込み
            FileOpen(1, DATADRIVE & "\TangList2.dat", OpenMode.Input) '辞書リスト読込み
            Do Until EOF(1)
                ArrFile(I) = LineInput(1) '辞書データリスト読込み
                I = I + 1 '件数（次)
            Loop
            FileClose(1) 'close
            SeenName(1) = Mid(ArrFile(1), 5)
            シーン２MenuItem.Text = SeenName(1)
        End If

        I = 0 '0
        If Dir$(DATADRIVE & "\TangList3.dat", FileAttribute.Normal) <> "" Then '辞書リスト読込み
            FileOpen(1, DATADRIVE & "\TangList3.dat", OpenMode.Input) '辞書リスト読込み
            Do Until EOF(1)
                ArrFile(I) = LineInput(1) '辞書データリスト読込み
                I = I + 1 '件数（次)
            Loop
            FileClose(1) 'close
            SeenName(2) = Mid(ArrFile(1), 5)
            シーン３MenuItem.Text = SeenName(2)
        End If

        I = 0 '0
        If Dir$(DATADRIVE & "\TangList4.dat", FileAttribute.Normal) <> "" Then '辞書リスト読込み
            FileOpen(1, DATADRIVE & "\TangList4.dat", OpenMode.Input) '辞書リスト読込み
            Do Until EOF(1)
                ArrFile(I) = LineInput(1) '辞書データリスト読込み
                I = I + 1 '件数（次)
            Loop
            FileClose(1) 'close
            SeenName(3) = Mid(ArrFile(1), 5)
            シーン４MenuItem.Text = SeenName(3)
        End If

        I = 0 '0
        If Dir$(DATADRIVE & "\TangList5.dat", FileAttribute.Normal) <> "" Then '辞書リスト読込み
            FileOpen(1, DATADRIVE & "\TangList5.dat", OpenMode.Input) '辞書リスト読込み
            Do Until EOF(1)
                ArrFile(I) = LineInput(1) '辞書データリスト読込み
                I = I + 1 '件数（次)
            Loop
            FileClose(1) 'close
            ' After the fifth file, the five copy menu items take the same captions as the scene
            ' items. They follow whatever names were loaded, or keep earlier captions where a file
            ' was missing.
            SeenName(4) = Mid(ArrFile(1), 5)
            シーン５MenuItem.Text = SeenName(4)
        End If

        シーン１複写MenuItem.Text = シーン１MenuItem.Text
        シーン２複写MenuItem.Text = シーン２MenuItem.Text
        シーン３複写MenuItem.Text = シーン３MenuItem.Text
        シーン４複写MenuItem.Text = シーン４MenuItem.Text
        シーン５複写MenuItem.Text = シーン５MenuItem.Text

    End Sub

End Class
