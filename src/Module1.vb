''' <summary>
''' The state that the forms share: settings, the loaded dictionaries and the current layout.
''' </summary>
Module Module1

    ''' <summary>
    ''' The settings file ＴＡＮＧ環境設定.dat, read and written whole by FileGet/FilePut.
    ''' </summary>
    Public KankyoSettei(200) As String
    Public DATADRIVE As String
    Public KihonFolder As String

    ''' <summary>
    ''' 30 dictionaries of the current scene: column 0 the "NNグループ名=" header, 1–200 the entries.
    ''' </summary>
    Public TangMemo(29, 200) As String
    Public WorkTangMemo(200) As String
    Public SeenName(4) As String
    Public KensakuMoji(10) As String
    Public MojiHarituke(10) As Integer

    Public SeenNo As Integer
    Public DfSeenNo As Integer
    Public ABCNo As Integer
    Public JisyoDan As Integer
    ''' <summary>
    ''' The dictionary (1–30) shown in each of the nine lists: ３ rows of the A, B and C columns.
    ''' </summary>
    Public SentakuNo, SentakuNoB, SentakuNoC As Integer
    Public SentakuNo2, SentakuNo2B, SentakuNo2C As Integer
    Public SentakuNo3, SentakuNo3B, SentakuNo3C As Integer
    Public ButtonNo As Integer
    Public JisyoSentakuNo As Integer
    Public KensakuMojiNo As Integer
    Public FormZahyoX As Integer
    Public FormZahyoY As Integer

    Public HyojiChk As Boolean
    Public AppHenChk As Boolean
    Public UpDownChk As Boolean
    Public HaritukeUMUChk As Boolean
    Public MojiHaritukeChk As Boolean
    Public HAYAIMONOGATI As Boolean
    Public DATADRIVEHenkoChk As Boolean
    Public JisyoHenChk As Boolean
    Public JoutaiFormChk As Boolean

    Public PassWord As String
    ''' <summary>
    ''' The licence key is not part of this source: "MDA=" stands in for each part, and it decodes
    ''' to a NUL character that no stored setting holds.
    ''' </summary>
    Public PassS As String = "MDA="
    Public PassY As String = "MDA="
    Public PassM As String = "MDA="
    Public Reg1Moji As String
    Public Reg2Moji As String
    Public Reg3Moji As String
    Public Hostname As String
    Public KanriPCname As String
    Public KidoTime As String
    Public KIdoDate As String
    Public TanVersion As String

    ''' <summary>
    ''' Colours Button1–Button30 by the list that shows their dictionary: the first row
    ''' (230,255,255), the second (255,240,240) while two or three rows show, the third
    ''' (255,255,220) while three show, and the default colour for the rest.
    ''' </summary>
    Public Sub ボタン選択()
        Dim No As Integer
        Dim Btn As Button

        For No = 1 To 30
            Btn = tangoetcForm.Controls.Find("Button" & No, True)(0)
            If No = SentakuNo Or No = SentakuNoB Or No = SentakuNoC Then
                Btn.BackColor = Color.FromArgb(230, 255, 255)
            ElseIf JisyoDan >= 2 And (No = SentakuNo2 Or No = SentakuNo2B Or No = SentakuNo2C) Then
                Btn.BackColor = Color.FromArgb(255, 240, 240)
            ElseIf JisyoDan = 3 And (No = SentakuNo3 Or No = SentakuNo3B Or No = SentakuNo3C) Then
                Btn.BackColor = Color.FromArgb(255, 255, 220)
            Else
                Btn.BackColor = Color.FromKnownColor(KnownColor.Control)
            End If
        Next
    End Sub

End Module
