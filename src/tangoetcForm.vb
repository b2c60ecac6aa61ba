' Prepares the main form on load: it stops if another process with the same name is running, reads
' the environment settings from a folder under My Documents, checks the data folder and makes sure
' it holds five dictionary files, then calls the routines that read dictionaries and scenes and
' fill the lists. Most values set here are shared fields used by routines called later, so the
' steps run in a fixed order: settings first, then the data folder check, then the dictionary
' files before 辞書読込. A hidden marker file in the data folder records the host and start time of
' the running copy and decides HAYAIMONOGATI.
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class tangoetcForm

	''' <summary>
	''' Set to False near the end of Load.
	''' </summary>
	Dim KanDelChk As Boolean
	''' <summary>
	''' Becomes True only when Load finds another process with this name, just before the form
	''' closes.
	''' </summary>
	Dim JuhukuChk As Boolean
	''' <summary>
	''' Reset to False on every load.
	''' </summary>
	Dim FormWideChk As Boolean

    Private Sub tangoetcForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ProName As String 'プロセス名
        Dim Procs() As Process 'プロセス

		Dim WorkFileName As String

		Dim WORKint As Integer
		Dim Kaisu As Integer
        Dim KidoDT As DateTime
        Dim WorkFileLines() As String

		ProName = Process.GetCurrentProcess.ProcessName
		Procs = Process.GetProcessesByName(ProName)
		' From here on, a runtime error does not stop Load; execution continues with the next
		' statement, so a failed copy or file read is passed over silently.
		On Error Resume Next
		JuhukuChk = False

		' The current process is counted too, so a length of 2 or more means another copy is
		' already running.
		If Procs.Length > 1 Then
			JuhukuChk = True
			MessageBox.Show("単語etcNetを" & vbCr & "複数起動することは出来ません。", "注意", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
			Me.Close()
			Exit Sub
		End If

		TanVersion = "1.06a"
		Me.KeyPreview = True
		DATADRIVEHenkoChk = False
		HyojiChk = False
		AppHenChk = False
		UpDownChk = False
		FormWideChk = False
		MojiHaritukeChk = False
		HaritukeUMUChk = True
		JisyoHenChk = True
		' All nine selection lists are stacked at the same point, (5, 122).
		Me.List複選択１.Left = 5
		Me.List複選択１.Top = 122
		Me.List複選択１B.Left = 5
		Me.List複選択１B.Top = 122
		Me.List複選択１C.Left = 5
		Me.List複選択１C.Top = 122
		Me.List複選択２.Left = 5
		Me.List複選択２.Top = 122
		Me.List複選択２B.Left = 5
		Me.List複選択２B.Top = 122
		Me.List複選択２C.Left = 5
		Me.List複選択２C.Top = 122
		Me.List複選択３.Left = 5
		Me.List複選択３.Top = 122
		Me.List複選択３B.Left = 5
		Me.List複選択３B.Top = 122
		Me.List複選択３C.Left = 5
		Me.List複選択３C.Top = 122

		KihonFolder = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\単語etcNet"
		If System.IO.Directory.Exists(KihonFolder) = False Then
			System.IO.Directory.CreateDirectory(KihonFolder)
		End If

		' When no settings file exists, 初期環境設定 runs instead of the binary read, and 環境設定読込 follows
		' in both cases.
		If Dir(KihonFolder & "\ＴＡＮＧ環境設定.dat") = "" Then
			Call 初期環境設定()
		Else
			FileOpen(1, KihonFolder & "\ＴＡＮＧ環境設定.dat", OpenMode.Binary, OpenAccess.Read)
			FileGet(1, KankyoSettei)
			FileClose(1)
		End If

		Call 環境設定読込()

		' A data folder that cannot be reached, such as a disconnected network drive, falls back
		' to the base folder.
		If System.IO.Directory.Exists(DATADRIVE) = False Then
			MessageBox.Show("設定されていた辞書フォルダが、見つかりません。" & vbCr & "ネットワークドライブの場合、そのドライブに接続されていません。" & vbCr & vbCr & "デフォルトのフォルダに変更します。", "注意", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
			DATADRIVE = KihonFolder
		End If

		' If any one of the five files is missing, each one is checked in turn. A default file is
		' copied only when its target is missing, and an existing target is never overwritten. If
		' a default file is missing from the startup folder, the form closes even when the target
		' file already exists.
		If Dir(DATADRIVE & "\TangList1.dat") = "" Or Dir(DATADRIVE & "\TangList2.dat") = "" Or Dir(DATADRIVE & "\TangList3.dat") = "" Or Dir(DATADRIVE & "\TangList4.dat") = "" Or Dir(DATADRIVE & "\TangList5.dat") = "" Then
			If Dir(Application.StartupPath & "\DfTangList1.dat") <> "" Then
				If Dir(DATADRIVE & "\TangList1.dat") = "" Then
					System.IO.File.Copy(Application.StartupPath & "\DfTangList1.dat", DATADRIVE & "\TangList1.dat")
				End If
			Else
				MessageBox.Show("元の辞書ファイル（DfTangList1.dat）が、見当たりません。" & vbCr & vbCr & "終了します。", "辞書読込エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Me.Close()
				Exit Sub
			End If
			If Dir(Application.StartupPath & "\DfTangList2.dat") <> "" Then
				If Dir(DATADRIVE & "\TangList2.dat") = "" Then
					System.IO.File.Copy(Application.StartupPath & "\DfTangList2.dat", DATADRIVE & "\TangList2.dat")
				End If
			Else
				MessageBox.Show("元の辞書ファイル（DfTangList2.dat）が、見当たりません。" & vbCr & vbCr & "終了します。", "辞書読込エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Me.Close()
				Exit Sub
			End If
			If Dir(Application.StartupPath & "\DfTangList3.dat") <> "" Then
				If Dir(DATADRIVE & "\TangList3.dat") = "" Then
					System.IO.File.Copy(Application.StartupPath & "\DfTangList3.dat", DATADRIVE & "\TangList3.dat")
				End If
			Else
				MessageBox.Show("元の辞書ファイル（DfTangList3.dat）が、見当たりません。" & vbCr & vbCr & "終了します。", "辞書読込エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Me.Close()
				Exit Sub
			End If
			If Dir(Application.StartupPath & "\DfTangList4.dat") <> "" Then
				If Dir(DATADRIVE & "\TangList4.dat") = "" Then
					System.IO.File.Copy(Application.StartupPath & "\DfTangList4.dat", DATADRIVE & "\TangList4.dat")
				End If
			Else
				MessageBox.Show("元の辞書ファイル（DfTangList4.dat）が、見当たりません。" & vbCr & vbCr & "終了します。", "辞書読込エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Me.Close()
				Exit Sub
			End If
			If Dir(Application.StartupPath & "\DfTangList5.dat") <> "" Then
				If Dir(DATADRIVE & "\TangList5.dat") = "" Then
					System.IO.File.Copy(Application.StartupPath & "\DfTangList5.dat", DATADRIVE & "\TangList5.dat")
				End If
			Else
				MessageBox.Show("元の辞書ファイル（DfTangList5.dat）が、見当たりません。" & vbCr & vbCr & "終了します。", "辞書読込エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Me.Close()
				Exit Sub
			End If
		End If

		Call 辞書読込()

		Call シーン読込()
		Call ボタン選択()

		' JisyoDan limits which dictionary levels can be used. With 1, the edit and select buttons
		' for levels 2 and 3 are disabled in all three sets (plain, B, C). With 2, only the level
		' 3 buttons are disabled. With 3, all stay enabled.
		If JisyoDan = 1 Then
			Me.Button辞書編集2.Enabled = False
			Me.Button辞書編集3.Enabled = False
			Me.Button選択2.Enabled = False
			Me.Button選択3.Enabled = False
			Me.Button辞書編集2B.Enabled = False
			Me.Button辞書編集3B.Enabled = False
			Me.Button選択2B.Enabled = False
			Me.Button選択3B.Enabled = False
			Me.Button辞書編集2C.Enabled = False
			Me.Button辞書編集3C.Enabled = False
			Me.Button選択2C.Enabled = False
			Me.Button選択3C.Enabled = False
		ElseIf JisyoDan = 2 Then
			Me.Button辞書編集3.Enabled = False
			Me.Button選択3.Enabled = False
			Me.Button辞書編集3B.Enabled = False
			Me.Button選択3B.Enabled = False
			Me.Button辞書編集3C.Enabled = False
			Me.Button選択3C.Enabled = False
		ElseIf JisyoDan = 3 Then
		End If

		Call LIST書込()
		Call MojiA()
		Call MojiB()
		Call MojiC()

		' The registry value is compared, after Pswhenkan runs, with PassS, PassY and PassM joined
		' together. A match hides the mail instructions menu item. Otherwise the trial notice is
		' shown.
		PassWord = GetSetting(Reg1Moji, Reg2Moji, Reg3Moji, "")
		Call Pswhenkan()
		If PassWord = PassS & PassY & PassM Then
			Me.メール要領MenuItem.Visible = False
		Else
			MessageBox.Show("体験版です。" & vbCr & "各種制限があります。", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
		End If

		KanDelChk = False
		Hostname = System.Net.Dns.GetHostName()

		KidoDT = System.DateTime.Now
		KIdoDate = KidoDT.ToLongDateString
		KidoTime = KidoDT.ToLongTimeString

		' The Hidden attribute must be passed so that Dir can find the hidden marker file.
		WorkFileName = Dir(DATADRIVE & "\TangoNet.$$$", FileAttribute.Hidden)

		HAYAIMONOGATI = False
		' With no marker file, this copy writes one with its host name and start time and sets
		' HAYAIMONOGATI to True.
		If WorkFileName = "" Then
			HAYAIMONOGATI = True
			FileOpen(1, DATADRIVE & "\TangoNet.$$$", OpenMode.Output)
			PrintLine(1, Hostname)
			PrintLine(1, KidoTime)
			FileClose(1)
			SetAttr(DATADRIVE & "\TangoNet.$$$", FileAttribute.Hidden)
		Else
			ReDim WorkFileLines(2)
			' The file is made Normal while it is read and set back to Hidden afterward.
			SetAttr(DATADRIVE & "\TangoNet.$$$", FileAttribute.Normal)
			FileOpen(1, DATADRIVE & "\TangoNet.$$$", OpenMode.Input)
			WorkFileLines(0) = LineInput(1)
			WorkFileLines(1) = LineInput(1)
			FileClose(1)
			SetAttr(DATADRIVE & "\TangoNet.$$$", FileAttribute.Hidden)
			KanriPCname = WorkFileLines(0)
			' If the same host wrote the marker, HAYAIMONOGATI becomes True. When the stored time
			' differs, the file is rewritten with the current time. If another host wrote it, the
			' flag becomes False, and KanriPCname keeps that host's name.
			If Hostname = WorkFileLines(0) And KidoTime = WorkFileLines(1) Then
				HAYAIMONOGATI = True
			ElseIf Hostname = WorkFileLines(0) Then
				HAYAIMONOGATI = True
				SetAttr(DATADRIVE & "\TangoNet.$$$", FileAttribute.Normal)
				Kill(DATADRIVE & "\TangoNet.$$$")
				FileOpen(1, DATADRIVE & "\TangoNet.$$$", OpenMode.Output)
				PrintLine(1, Hostname)
				PrintLine(1, KidoTime)
				FileClose(1)
				SetAttr(DATADRIVE & "\TangoNet.$$$", FileAttribute.Hidden)
			Else
				HAYAIMONOGATI = False
			End If
		End If

		' The title shows the current scene's menu text. The copy menu item for the current scene
		' is disabled, because copying a scene onto itself is not offered.
		If SeenNo = 1 Then
			Me.Text = "単語etcNet（" & シーン１MenuItem.Text & "）"
		End If
		If SeenNo = 2 Then
			Me.Text = "単語etcNet（" & シーン２MenuItem.Text & "）"
		End If
		If SeenNo = 3 Then
			Me.Text = "単語etcNet（" & シーン３MenuItem.Text & "）"
		End If
		If SeenNo = 4 Then
			Me.Text = "単語etcNet（" & シーン４MenuItem.Text & "）"
		End If
		If SeenNo = 5 Then
			Me.Text = "単語etcNet（" & シーン５MenuItem.Text & "）"
		End If
		シーン１複写MenuItem.Enabled = True
		シーン２複写MenuItem.Enabled = True
		シーン３複写MenuItem.Enabled = True
		シーン４複写MenuItem.Enabled = True
		シーン５複写MenuItem.Enabled = True
		If SeenNo = 1 Then
			シーン１複写MenuItem.Enabled = False
		End If
		If SeenNo = 2 Then
			シーン２複写MenuItem.Enabled = False
		End If
		If SeenNo = 3 Then
			シーン３複写MenuItem.Enabled = False
		End If
		If SeenNo = 4 Then
			シーン４複写MenuItem.Enabled = False
		End If
		If SeenNo = 5 Then
			シーン５複写MenuItem.Enabled = False
		End If

		' Clears all 201 memo slots, indexes 0 through 200.
		For WORKint = 0 To 200
			WorkTangMemo(WORKint) = ""
		Next

		' The display-scaling notice is shown while the counter is below 3. For example, a stored
		' 0 becomes 1, and the message says 2 more showings remain. Choosing Cancel stores 5,
		' which stops the notice for good.
		If Val(KankyoSettei(9)) < 3 Then
			Kaisu = Val(KankyoSettei(9))
			Kaisu = Kaisu + 1
			KankyoSettei(9) = Kaisu

			Dim KekkaDia As System.Windows.Forms.DialogResult
			KekkaDia = MessageBox.Show("Windowsの「デスクトップのカスタマイズ」で、" & vbCr & _
									   "文字表示を大きくされている場合、" & vbCr & _
									   "操作途中ですべて表示できないフォームが" & vbCr & _
									   "現れます。" & vbCr & vbCr & _
									   "操作に困る場合は、カスタマイズを、" & vbCr & _
									   "規定（100%）に戻して下さい。" & vbCr & vbCr & _
									   "あと " & (3 - Kaisu) & " 回表示します。" & vbCr & vbCr & _
									   "表示しなくてよい場合は、「キャンセル」" & vbCr & _
									   "して下さい。", _
									   "注意", _
									   MessageBoxButtons.OKCancel, _
									   MessageBoxIcon.Exclamation, _
									   MessageBoxDefaultButton.Button1)
			If KekkaDia <> System.Windows.Forms.DialogResult.OK Then
				KankyoSettei(9) = 5
			End If

		End If

		' Hides this folder-check menu item when the data folder is the default base folder.
		If KihonFolder = DATADRIVE Then
			フォルダ確認３ToolStripMenuItem.Visible = False
		End If

	End Sub
End Class
