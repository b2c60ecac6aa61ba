Imports TangoNet.My

''' <summary>
''' Each test starts from a fresh program via ProgramTest and works the main window only inside
''' Gui.Run, so that it runs on the UI thread.
''' </summary>
Public Class DialogTests
    Inherits ProgramTest

    <Fact>
    Public Sub SettingsListShowsTheStateAndClosingGivesTheWindowBack()
        Gui.Run(Sub()
                    Main.設定一覧MenuItem.PerformClick()
                    Dim List = MyProject.Forms.Joutai
                    Assert.True(List.Visible)
                    Assert.False(Main.Enabled)
                    ' These texts are the ones written for the ○ selection symbol and for the
                    ' no-paste state, which are the states a fresh start gives.
                    Assert.Equal("クリックによる複数選択", List.Label10.Text)
                    Assert.Equal("クリップボード：コピー／アプリ貼付：無", List.Label8.Text)
                    ' A fresh start leaves SeenNo at 1, so the combo shows the scene 1 name.
                    Assert.Equal("あいさつ", List.ComboBox1.Text)
                    ' Closing Joutai must enable the main window again and restore ShowInTaskbar,
                    ' which were both turned off when the list opened.
                    List.Button1.PerformClick()
                    Assert.True(Main.Enabled)
                    Assert.True(Main.ShowInTaskbar)
                End Sub)
    End Sub

    <Fact>
    Public Sub TrialRefusesASceneChosenInTheSettingsList()
        Gui.Run(Sub()
                    Main.設定一覧MenuItem.PerformClick()
                    ' Index 2 is the third scene. The trial refuses it, so SeenNo stays 1 and
                    ' Button1 keeps the scene 1 group name 朝.
                    MyProject.Forms.Joutai.ComboBox1.SelectedIndex = 2
                    MyProject.Forms.Joutai.Button1.PerformClick()
                    ' Gui records each message box as caption:text, and this text ends with vbCr.
                    Assert.Contains("情報:体験版なので制限しています。" & vbCr, Gui.Shown)
                    Assert.Equal(1, TangoNet.SeenNo)
                    Assert.False(TangoNet.JoutaiFormChk)
                    Assert.Equal("朝", Main.Button1.Text)
                End Sub)
    End Sub

    <Fact>
    Public Sub AppNamesListsTheDefaultApplications()
        Gui.Run(Sub()
                    Main.アプリ名一覧MenuItem.PerformClick()
                    ' A fresh start lists exactly these three names, in this order.
                    Assert.Equal({"Microsoft Word", "Microsoft Excel", "一太郎"}, MyProject.Forms.Harituke.ListBox1.Items.Cast(Of String))
                    MyProject.Forms.Harituke.Button1.PerformClick()
                    Assert.True(Main.Enabled)
                End Sub)
    End Sub

    <Fact>
    Public Sub VersionShowsTheProgramsVersion()
        Gui.Run(Sub()
                    Main.バージョン情報MenuItem.PerformClick()
                    ' The version is matched as a substring of the label.
                    Assert.Contains("1.06a", MyProject.Forms.Version.Label1.Text)
                    MyProject.Forms.Version.Button1.PerformClick()
                    Assert.True(Main.Enabled)
                End Sub)
    End Sub

    <Fact>
    Public Sub HelpOpensAndGivesTheWindowBack()
        Gui.Run(Sub()
                    Main.ヘルプMenuItem.PerformClick()
                    Assert.True(MyProject.Forms.HelpForm.Visible)
                    ' Help disables the main window while it is open, and its Button1 enables the
                    ' window again.
                    Assert.False(Main.Enabled)
                    MyProject.Forms.HelpForm.Button1.PerformClick()
                    Assert.True(Main.Enabled)
                End Sub)
    End Sub

End Class
