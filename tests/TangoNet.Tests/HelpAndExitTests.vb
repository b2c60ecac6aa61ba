Imports TangoNet.My

''' <summary>
''' Checks the help and exit menu entries, the single-instance refusal and the data-folder chooser
''' by clicking the real menu items on a running Main form and then inspecting the messages
''' collected in Gui.Shown and the files in Gui.Folder.
''' </summary>
Public Class HelpAndExitTests
    Inherits ProgramTest

    <Fact>
    Public Sub PriorityNamesThisPcOrTheHolderOfTheMarker()
        Gui.Run(Sub() Main.管理権MenuItem.PerformClick())
        ' On a plain start this PC holds priority, so the message gives the local host name, two
        ' bare CRs and the holder mark.
        Assert.Contains("情報:PC Name :  " & Net.Dns.GetHostName() & vbCr & vbCr & "★優先権有★", Gui.Shown)
        Gui.Quit()
        ' The marker is written between Quit and Start so that the next start finds it, and the
        ' message then names the PC given on the marker's first line as the holder.
        File.WriteAllLines(Gui.Folder & "/TangoNet.$$$", {"別のPC", "9:00:00"})
        Gui.Start()
        Gui.Run(Sub() Main.管理権MenuItem.PerformClick())
        Assert.Contains("情報:PC Name :  " & Net.Dns.GetHostName() & vbCr & vbCr & "☆優先権は　別のPC　が保有しています☆", Gui.Shown)
    End Sub

    <Fact>
    Public Sub MailTemplateAndDisclaimer()
        Gui.Run(Sub()
                    Main.メール要領MenuItem.PerformClick()
                    ' Splitting with StringSplitOptions.None keeps empty entries, so a template
                    ' ending in CrLf gives ten parts, the last one empty.
                    Dim Lines = Clipboard.GetText().Split({vbCrLf}, StringSplitOptions.None)
                    Assert.Equal(10, Lines.Length)
                    Assert.Equal("1. ソフトウェア名　　：　「単語etcNet」", Lines(1))
                    Assert.Equal("", Lines(9))
                    Main.免責ToolStripMenuItem.PerformClick()
                End Sub)
        ' Assert.Single requires exactly one recorded message with the disclaimer prefix, so the
        ' second click must not show it twice.
        Assert.Single(Gui.Shown, Function(m) m.StartsWith("プログラム使用上の免責:このプログラムを使って"))
    End Sub

    <Fact>
    Public Sub ExitClosesAndSaves()
        Gui.Run(Sub()
                    Main.終了MenuItem.PerformClick()
                    Assert.False(Main.Visible)
                End Sub)
        ' A normal exit writes the settings file and removes the marker, while the
        ' settings-deletion path in MenuTests removes both.
        Assert.True(File.Exists(Gui.Folder & "/ＴＡＮＧ環境設定.dat"))
        Assert.False(File.Exists(Gui.Folder & "/TangoNet.$$$"))
    End Sub

    <Fact>
    Public Sub ASecondCopyIsRefused()
        Gui.Quit()
        ' Copying /bin/sleep under this process's own name and running it for 30 seconds means a
        ' second process with the same name exists while the fresh start runs.
        Dim Twin = Path.Combine(Path.GetTempPath(), Process.GetCurrentProcess().ProcessName)
        File.Copy("/bin/sleep", Twin, True)
        Using Other = Process.Start(Twin, "30")
            Try
                Gui.Start(Fresh:=True)
                Assert.Contains("注意:単語etcNetを" & vbCr & "複数起動することは出来ません。", Gui.Shown)
                Gui.Run(Sub() Assert.False(Main.Visible))
                ' A refused start hides the window and writes neither the settings file nor the
                ' marker.
                Assert.False(File.Exists(Gui.Folder & "/ＴＡＮＧ環境設定.dat"))
                Assert.False(File.Exists(Gui.Folder & "/TangoNet.$$$"))
            Finally
                ' Other is killed in Finally so that the sleeping copy never outlives a failed
                ' assertion.
                Other.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub DriveCopiesTheDictionariesIntoTheChosenFolder()
        ' A new folder with a random name starts empty, so there are no older or newer files to
        ' confirm and every dictionary is copied without a question.
        Dim Chosen = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Gui.Run(Sub()
                    MyProject.Forms.Drive.Show()
                    MyProject.Forms.Drive.DirListBox1.Path = Chosen
                    Assert.Empty(MyProject.Forms.Drive.FileListBox1.Items)
                    MyProject.Forms.Drive.Button1.PerformClick()
                    ' The choice is kept in two places: DATADRIVE and slot 10 of KankyoSettei.
                    Assert.Equal(Chosen, TangoNet.DATADRIVE)
                    Assert.Equal(Chosen, TangoNet.KankyoSettei(10))
                    Assert.False(MyProject.Forms.Drive.Visible)
                    Assert.False(Main.Panel1.Enabled)
                End Sub)
        ' All five dictionaries must match their sources byte for byte.
        Assert.All({1, 2, 3, 4, 5}, Sub(n) Assert.Equal(File.ReadAllBytes(Gui.Folder & "/TangList" & n & ".dat"), File.ReadAllBytes(Chosen & "/TangList" & n & ".dat")))
        Assert.False(File.Exists(Gui.Folder & "/TangoNet.$$$"))
    End Sub

    <Fact>
    Public Sub DriveNamesTheNewerAndOlderFilesAndDeletesNoneWithoutASource()
        Dim Chosen = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Dim Files = Function(Folder As String) {1, 2, 3, 4, 5}.Select(Function(n) File.ReadAllBytes(Folder & "/TangList" & n & ".dat")).ToList()
        For Each n In {1, 2, 3, 4, 5}
            ' Sources are dated 2010, and targets with odd n get 2020 while those with even n get
            ' 2005; for example, TangList3 in the target is newer and TangList2 is older.
            File.SetLastWriteTime(Gui.Folder & "/TangList" & n & ".dat", New DateTime(2010, 1, 1))
            File.WriteAllText(Chosen & "/TangList" & n & ".dat", "先")
            File.SetLastWriteTime(Chosen & "/TangList" & n & ".dat", New DateTime(If(n Mod 2 = 1, 2020, 2005), 1, 1))
        Next
        ' With source file 3 deleted, the chooser still asks about it, but it must leave the
        ' target copy alone.
        File.Delete(Gui.Folder & "/TangList3.dat")
        Dim Choose = Sub(Folder As String)
                         Gui.Run(Sub()
                                     MyProject.Forms.Drive.Show()
                                     MyProject.Forms.Drive.DirListBox1.Path = Folder
                                     MyProject.Forms.Drive.Button1.PerformClick()
                                 End Sub)
                     End Sub
        Choose(Chosen)
        ' There is one confirmation per file: n=1, 3 and 5 say 新しい, and n=2 and 4 say 古い.
        Assert.All({1, 2, 3, 4, 5}, Sub(n) Assert.Contains("確認:変更されたフォルダには、" & vbCr & "日付の" & If(n Mod 2 = 1, "新しい", "古い") & "辞書ファイル(TangList" & n & ".dat)があります。" & vbCr & vbCr & "ファイルをコピーしますか？", Gui.Shown))
        ' Target file 3 still holds the single character written above because it had no source to
        ' copy from.
        Assert.Equal("先", File.ReadAllText(Chosen & "/TangList3.dat"))
        Dim Before = Files(Chosen)
        ' Choosing the folder that DATADRIVE names at this point must leave every file in Chosen
        ' as it was.
        Choose(TangoNet.DATADRIVE)
        Assert.Equal(Before, Files(Chosen))
    End Sub

End Class
