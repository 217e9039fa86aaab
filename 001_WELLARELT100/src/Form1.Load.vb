' Initialises Form1 at start-up. It builds the control arrays and the list-view columns, then
' restores settings from SetFile1 (lines of the form "[key]:value"). If SetFile1 is missing it
' falls back to the line-ordered SetFile0, and if neither exists it runs the first-time Form0
' dialog. After that it loads reservations from Cache2, shows the form, and either loads the guide
' cache or downloads a new one depending on AutoDL and the cache's age. Finally it applies the
' saved day and genre filters, fills the guide with Bangumi_GO when channels exist, and starts
' Timer1. The order matters: the control arrays must exist before parsing, and the channel names
' must be added to the combos before the saved channel selections can select them.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

#Region "設定情報作成"

        'DataGridView用
        Ch_Set = New System.Windows.Forms.ComboBox() {Ch_set_1, Ch_set_2, Ch_set_3, Ch_set_4, Ch_set_5, Ch_set_6, Ch_set_7, Ch_set_8, Ch_set_9, Ch_set_10, Ch_set_11, Ch_set_12, BS_set_1, BS_set_2, BS_set_3, BS_set_4, BS_set_5, BS_set_6, BS_set_7, BS_set_8, BS_set_9, BS_set_10, BS_set_11, BS_set_12}
        ' Ch_Set and Ch_No are parallel 24-entry arrays: indexes 0–11 are the terrestrial slots
        ' and 12–23 the BS slots. BangumiList_Click relies on this split to work out the channel
        ' number.
        Ch_No = New System.Windows.Forms.Label() {Ch_No_1, Ch_No_2, Ch_No_3, Ch_No_4, Ch_No_5, Ch_No_6, Ch_No_7, Ch_No_8, Ch_No_9, Ch_No_10, Ch_No_11, Ch_No_12, BS_No_1, BS_No_2, BS_No_3, BS_No_4, BS_No_5, BS_No_6, BS_No_7, BS_No_8, BS_No_9, BS_No_10, BS_No_11, BS_No_12}
        ' Index order 0, 1, 2 matches the "[iPEG操作0..2" setting keys and the watasi index used in
        ' iEPG_Go.
        iEPG_Mode = New System.Windows.Forms.DataGridView() {DGrid_tei, DGrid_hyo, DGrid_kou}
        ' Places the window 500 px left of the right edge and 650 px above the bottom of the
        ' working area.
        Me.SetDesktopLocation(System.Windows.Forms.Screen.GetWorkingArea(Me).Width - 500, System.Windows.Forms.Screen.GetWorkingArea(Me).Height - 650)

        '=============================================================================
        Dim Init_cnt As Integer
        Dim i As Byte
        Dim Bunkatu As Byte

        NotifyIcon1.Icon = My.Resources.off_00
        NotifyIcon1.Visible = True

        ChNo = 1
        TabControl1.TabPages(2).Text = "" '#6

        'ファイルないとき用
        If Directory.Exists(DefDir) = False Then
            Directory.CreateDirectory(DefDir)
        End If
        'リスト初期化
        BangumiList.Clear()                            '列をクリア
        ' Zero-width columns hold data that is not shown. The final column index map is 0 地/BS, 1
        ' station, 2 year, 3 start date, 4 start, 5 end year, 6 end date, 7 end, 8 title, 9
        ' description; Bangumi_GO and BangumiList_Click index by these positions.
        BangumiList.View = View.Details                'View を Detail に
        BangumiList.Columns.Add("", 31)             '列を追加
        BangumiList.Columns.Add("局", 62)
        BangumiList.Columns.Add("", 0)
        BangumiList.Columns.Add("日付", 49)
        BangumiList.Columns.Add("開始", 43)
        BangumiList.Columns.Add("", 0)    '開始時間(ソート用)
        BangumiList.Columns.Add("", 0)  '終了時間(ソート用)
        BangumiList.Columns.Add("終了", 43)
        BangumiList.Columns.Add("番組名", 180)
        BangumiList.Columns.Add("説明", 800)
        'リスト初期化
        YoyakuList.Clear()                            '列をクリア
        YoyakuList.View = View.Details                'View を Detail に
        ' YoyakuList uses the same positions for year (2), date (3) and title (8), which iEPG_Go
        ' reads.
        YoyakuList.Columns.Add("", 30)             '列を追加
        YoyakuList.Columns.Add("ch", 28)
        YoyakuList.Columns.Add("", 0)
        YoyakuList.Columns.Add("日付", 48)
        YoyakuList.Columns.Add("開始", 42)
        YoyakuList.Columns.Add("", 0)
        YoyakuList.Columns.Add("", 0)
        YoyakuList.Columns.Add("終了", 42)
        YoyakuList.Columns.Add("番組名", 170)
        YoyakuList.Columns.Add("", 0)
        YoyakuList.Columns.Add("ワード", 56)
        ' Sorts on the hidden column 9.
        YoyakuList.ListViewItemSorter = New ListViewItemComparer(9) '列番号を指定する

        'タブ
        TabControl1.SelectTab(1)
        '新しい設定ファイル用=================================================================
        CheckedListBox1.Items.Clear()
        ' Defaults for a fresh start, which any settings file below overwrites.
        Ken_set1.SelectedIndex = 18
        Ken_set2.SelectedIndex = 0
        DL_Time.SelectedIndex = 0
        Kisyu.SelectedIndex = 0
        For Init_cnt = 0 To 23
            Ch_Set(Init_cnt).SelectedIndex = 0
        Next
        '=====================================================================================
        'キャッシュ作成用
        Dim nowDATE As Date = Date.Now
        Dim ssplit() As String
        ' The day filter offers "全て" plus the next seven days as two-digit day numbers. Because
        ' only the day is kept, a month boundary gives an order like 30, 31, 01. Bangumi_GO
        ' compares these against text taken from each raw record.
        Combo_Hi.Items.Add("全て")
        Combo_Hi.Items.Add(nowDATE.AddDays(0).Day.ToString("00"))
        Combo_Hi.Items.Add(nowDATE.AddDays(1).Day.ToString("00"))
        Combo_Hi.Items.Add(nowDATE.AddDays(2).Day.ToString("00"))
        Combo_Hi.Items.Add(nowDATE.AddDays(3).Day.ToString("00"))
        Combo_Hi.Items.Add(nowDATE.AddDays(4).Day.ToString("00"))
        Combo_Hi.Items.Add(nowDATE.AddDays(5).Day.ToString("00"))
        Combo_Hi.Items.Add(nowDATE.AddDays(6).Day.ToString("00"))
        tosi.Text = nowDATE.Year()
        Dim sLine As String
        Dim sHi As String = "全て"
        Dim sJan As String = "全て（3行表示）"
        'キャッシュ起動
        '新しい設定ファイル
        If File.Exists(SetFile1) = True Then
            Ken_set1.Enabled = False                                        '実況地域
            Ken_set2.Enabled = False                                        '中継地域
            For Init_cnt = 0 To 23
                Ch_Set(Init_cnt).Enabled = False                            'チャンネル設定
            Next
            Dim sr As StreamReader = New StreamReader(SetFile1, System.Text.Encoding.GetEncoding(65001)) 'UTF-8
            Do While sr.Peek() > -1
                sLine = sr.ReadLine()
                ' The key is the text before the first "]:", so "[音]:True" gives key "[音" and
                ' value "True". Only the text between the first and second "]:" is used as the
                ' value.
                Select Case Split(sLine, "]:")(0)
                    Case "[機種"
                        Kisyu.Text = Split(sLine, "]:")(1)
                    Case "[外部入力名"
                        GaibuMei.Text = Split(sLine, "]:")(1)
                    Case "[フィルター.日"
                        sHi = Split(sLine, "]:")(1)
                    Case "[フィルター.ジャンル"
                        sJan = Split(sLine, "]:")(1)
                    Case "[ffmpegパス"
                        TextBox4.Text = Split(sLine, "]:")(1)
                    Case "[録画保存フォルダ"
                        TextBox3.Text = Split(sLine, "]:")(1)
                    Case "[USBリモコン.波"
                        Toguru.SelectedIndex = CDbl(Split(sLine, "]:")(1)) * 1
                    Case "[音"
                        ' Checkbox values are stored as Boolean text and converted implicitly on
                        ' assignment.
                        Oto.Checked = Split(sLine, "]:")(1)
                    Case "[説明も対象"
                        CheckBox2.Checked = Split(sLine, "]:")(1)
                    Case "[キー操作"
                        iepg_auto.Checked = Split(sLine, "]:")(1)
                    Case "[自動ＤＬ"
                        AutoDL.Checked = Split(sLine, "]:")(1)
                    Case "[USB赤外線リモコン使用"
                        CheckBox1.Checked = Split(sLine, "]:")(1)
                    Case "[トグル式"
                        CheckBox3.Checked = Split(sLine, "]:")(1)
                    Case "[ffmpeg録画"
                        CheckBox4.Checked = Split(sLine, "]:")(1)
                    Case "[キー操作秒1"
                        NumericUpDown1.Value = CDbl(Split(sLine, "]:")(1)) * 1
                    Case "[キー操作秒2"
                        NumericUpDown2.Value = CDbl(Split(sLine, "]:")(1)) * 1
                    Case "[キー操作秒3"
                        NumericUpDown3.Value = CDbl(Split(sLine, "]:")(1)) * 1
                    Case "[制御早める秒"
                        TimeUD.Value = CDbl(Split(sLine, "]:")(1)) * 1
                    Case "[ＯＦＦスルー分"
                        NumericUpDown4.Value = CDbl(Split(sLine, "]:")(1)) * 1
                    Case "[地域1"
                        Ken_set1.SelectedItem = Split(sLine, "]:")(1)
                    Case "[地域2"
                        Ken_set2.SelectedItem = Split(sLine, "]:")(1)
                    Case "[ＤＬ日数"
                        DL_Time.SelectedItem = Split(sLine, "]:")(1)
                    ' Comma-separated channel names. Empty and "-" entries are skipped, and each
                    ' remaining name is added to CheckedListBox1 and to all 24 slot combos.
                    ' Bunkatu keeps the full field count, skipped entries included, for the
                    ' "[自動ワード局" case. This line must come before the slot selections and the marks
                    ' in the file.
                    Case "[チャンネル"
                        sLine = Split(sLine, "]:")(1)
                        ssplit = Split(sLine, ",")
                        Bunkatu = Split(sLine, ",").Length
                        For i = 0 To Bunkatu - 1
                            If ssplit(i) <> "" And ssplit(i) <> "-" Then
                                CheckedListBox1.Items.Add(ssplit(i))

                                For Init_cnt = 0 To 23
                                    Ch_Set(Init_cnt).Items.Add(ssplit(i))
                                Next
                            End If
                        Next
                    Case "[チャンネル設定0"
                        Ch_Set(0).SelectedItem = Split(sLine, "]:")(1)
                    Case "[チャンネル設定1"
                        Ch_Set(1).SelectedItem = Split(sLine, "]:")(1)
                    Case "[チャンネル設定2"
                        Ch_Set(2).SelectedItem = Split(sLine, "]:")(1)
                    Case "[チャンネル設定3"
                        Ch_Set(3).SelectedItem = Split(sLine, "]:")(1)
                    Case "[チャンネル設定4"
                        Ch_Set(4).SelectedItem = Split(sLine, "]:")(1)
                    Case "[チャンネル設定5"
                        Ch_Set(5).SelectedItem = Split(sLine, "]:")(1)
                    Case "[チャンネル設定6"
                        Ch_Set(6).SelectedItem = Split(sLine, "]:")(1)
                    Case "[チャンネル設定7"
                        Ch_Set(7).SelectedItem = Split(sLine, "]:")(1)
                    Case "[チャンネル設定8"
                        Ch_Set(8).SelectedItem = Split(sLine, "]:")(1)
                    Case "[チャンネル設定9"
                        Ch_Set(9).SelectedItem = Split(sLine, "]:")(1)
                    Case "[チャンネル設定10"
                        Ch_Set(10).SelectedItem = Split(sLine, "]:")(1)
                    Case "[チャンネル設定11"
                        Ch_Set(11).SelectedItem = Split(sLine, "]:")(1)
                    Case "[チャンネル設定12"
                        Ch_Set(12).SelectedItem = Split(sLine, "]:")(1)
                    Case "[チャンネル設定13"
                        Ch_Set(13).SelectedItem = Split(sLine, "]:")(1)
                    Case "[チャンネル設定14"
                        Ch_Set(14).SelectedItem = Split(sLine, "]:")(1)
                    Case "[チャンネル設定15"
                        Ch_Set(15).SelectedItem = Split(sLine, "]:")(1)
                    Case "[チャンネル設定16"
                        Ch_Set(16).SelectedItem = Split(sLine, "]:")(1)
                    Case "[チャンネル設定17"
                        Ch_Set(17).SelectedItem = Split(sLine, "]:")(1)
                    Case "[チャンネル設定18"
                        Ch_Set(18).SelectedItem = Split(sLine, "]:")(1)
                    Case "[チャンネル設定19"
                        Ch_Set(19).SelectedItem = Split(sLine, "]:")(1)
                    Case "[チャンネル設定20"
                        Ch_Set(20).SelectedItem = Split(sLine, "]:")(1)
                    Case "[チャンネル設定21"
                        Ch_Set(21).SelectedItem = Split(sLine, "]:")(1)
                    Case "[チャンネル設定22"
                        Ch_Set(22).SelectedItem = Split(sLine, "]:")(1)
                    Case "[チャンネル設定23"
                        Ch_Set(23).SelectedItem = Split(sLine, "]:")(1)
                    Case "[自動ワード局"
                        sLine = Split(sLine, "]:")(1)
                        ' Reads Bunkatu - 1 marks and checks item i wherever the mark is "■". For
                        ' example, a channel line "A,B,C," gives Bunkatu 4, so the marks "■,,■"
                        ' check items 0 and 2.
                        If Bunkatu > 2 Then
                            If sLine <> "" Then
                                ssplit = Split(sLine, ",")
                                For i = 0 To Bunkatu - 2

                                    If ssplit(i) = "■" Then
                                        CheckedListBox1.SetItemChecked(i, True)
                                    End If
                                Next
                            End If
                        End If
                    ' Every non-empty comma field becomes a keyword in Word_List.
                    Case "[ワード"
                        sLine = Split(sLine, "]:")(1)
                        ssplit = Split(sLine, ",")
                        Bunkatu = Split(sLine, ",").Length
                        If Bunkatu <> 0 Then
                            For i = 0 To Bunkatu - 1
                                If ssplit(i) <> "" Then
                                    Word_List.Items.Add(ssplit(i))
                                End If
                            Next
                        End If
                    Case "[iPEG操作0"
                        sLine = Split(sLine, "]:")(1)
                        If sLine <> "" Then
                            ssplit = Split(sLine, "　,　")
                            Bunkatu = Split(sLine, "　,　").Length
                            Init_cnt = 0
                            For i = 0 To Bunkatu - 1
                                If ssplit(i) <> "" Then
                                    If Split(ssplit(i), "_")(1) <> "0" Then
                                        iEPG_Mode(0).Rows.Add()
                                        iEPG_Mode(0).Item(0, Init_cnt).Value = Split(ssplit(i), "_")(0)
                                        iEPG_Mode(0).Item(1, Init_cnt).Value = Split(ssplit(i), "_")(1)
                                        Init_cnt = Init_cnt + 1
                                    End If
                                End If
                            Next
                        End If
                    Case "[iPEG操作1"
                        sLine = Split(sLine, "]:")(1)
                        If sLine <> "" Then
                            ssplit = Split(sLine, "　,　")
                            Bunkatu = Split(sLine, "　,　").Length
                            Init_cnt = 0
                            For i = 0 To Bunkatu - 1
                                If ssplit(i) <> "" Then
                                    If Split(ssplit(i), "_")(1) <> "0" Then
                                        iEPG_Mode(1).Rows.Add()
                                        iEPG_Mode(1).Item(0, Init_cnt).Value = Split(ssplit(i), "_")(0)
                                        iEPG_Mode(1).Item(1, Init_cnt).Value = Split(ssplit(i), "_")(1)
                                        Init_cnt = Init_cnt + 1
                                    End If
                                End If
                            Next
                        End If
                    Case "[iPEG操作2"
                        sLine = Split(sLine, "]:")(1)
                        If sLine <> "" Then
                            ssplit = Split(sLine, "　,　")
                            Bunkatu = Split(sLine, "　,　").Length
                            Init_cnt = 0
                            For i = 0 To Bunkatu - 1
                                If ssplit(i) <> "" Then
                                    If Split(ssplit(i), "_")(1) <> "0" Then
                                        iEPG_Mode(2).Rows.Add()
                                        iEPG_Mode(2).Item(0, Init_cnt).Value = Split(ssplit(i), "_")(0)
                                        iEPG_Mode(2).Item(1, Init_cnt).Value = Split(ssplit(i), "_")(1)
                                        Init_cnt = Init_cnt + 1
                                    End If
                                End If
                            Next
                        End If
                    ' Needs at least 24 comma fields, one label per slot in Ch_No order.
                    Case "[バルーン表示局"
                        sLine = Split(sLine, "]:")(1)
                        If sLine.Contains(",") = True Then
                            For Init_cnt = 0 To 23
                                Ch_No(Init_cnt).Text = Split(sLine, ",")(Init_cnt)
                            Next
                        End If
                End Select
            Loop
            sr.Close()

            '旧設定ファイル
        ElseIf File.Exists(SetFile0) = True Then
            Ken_set1.Enabled = False                                        '実況地域
            Ken_set2.Enabled = False                                        '中継地域
            For Init_cnt = 0 To 23
                Ch_Set(Init_cnt).Enabled = False                            'チャンネル設定
            Next
            Dim sr As StreamReader = New StreamReader(SetFile0, System.Text.Encoding.GetEncoding(65001)) 'UTF-8
            Kisyu.Text = sr.ReadLine() '機種1行目
            sLine = sr.ReadLine()           'チャンネル2行目
            ssplit = Split(sLine, ",")
            Bunkatu = Split(sLine, ",").Length
            For i = 0 To Bunkatu - 1
                If ssplit(i) <> "" And ssplit(i) <> "-" Then
                    CheckedListBox1.Items.Add(ssplit(i))
                    For Init_cnt = 0 To 23
                        Ch_Set(Init_cnt).Items.Add(ssplit(i))
                    Next
                End If
            Next
            For Init_cnt = 0 To 23
                ' 24 consecutive lines hold the slot selections, in Ch_Set order.
                Ch_Set(Init_cnt).SelectedItem = sr.ReadLine() 'チャンネル設定3行目
            Next
            sLine = sr.ReadLine() '音
            ' In this format "1" means on and anything else means off.
            If sLine = "1" Then
                Oto.Checked = True
            Else
                Oto.Checked = False
            End If
            GaibuMei.Text = sr.ReadLine() '外部入力名
            sLine = sr.ReadLine() '自動＋も表示チャンネル
            If Bunkatu > 2 Then
                If sLine <> "" Then
                    ssplit = Split(sLine, ",")
                    For i = 0 To Bunkatu - 2

                        If ssplit(i) = "■" Then
                            CheckedListBox1.SetItemChecked(i, True)
                        End If
                    Next
                End If
            End If
            sLine = sr.ReadLine() 'ワード
            ssplit = Split(sLine, ",")
            Bunkatu = Split(sLine, ",").Length
            If Bunkatu <> 0 Then
                For i = 0 To Bunkatu - 1
                    If ssplit(i) <> "" Then
                        Word_List.Items.Add(ssplit(i))
                    End If
                Next
            End If
            sLine = sr.ReadLine() '説明も検索対象
            If sLine = "1" Then
                CheckBox2.Checked = True
            Else
                CheckBox2.Checked = False
            End If
            sLine = sr.ReadLine() 'キー操作？
            If sLine = "1" Then
                iepg_auto.Checked = True
            Else
                iepg_auto.Checked = False
            End If
            sLine = sr.ReadLine() 'キー操作秒1
            If sLine <> "" Then
                NumericUpDown1.Value = sLine
            End If
            sLine = sr.ReadLine() 'キー操作秒2
            If sLine <> "" Then
                NumericUpDown2.Value = sLine
            End If
            sLine = sr.ReadLine() 'キー操作秒3
            If sLine <> "" Then
                NumericUpDown3.Value = sLine
            End If
            ' Three lines hold the scripts for grids 0, 1 and 2, in the same entry format as the
            ' keyed file.
            For Mode_cnt As Integer = 0 To 2
                sLine = sr.ReadLine()
                If sLine <> "" Then
                    ssplit = Split(sLine, "　,　")
                    Bunkatu = Split(sLine, "　,　").Length
                    Init_cnt = 0
                    For i = 0 To Bunkatu - 1
                        If ssplit(i) <> "" Then
                            If Split(ssplit(i), "_")(1) <> "0" Then
                                iEPG_Mode(Mode_cnt).Rows.Add()
                                iEPG_Mode(Mode_cnt).Item(0, Init_cnt).Value = Split(ssplit(i), "_")(0)
                                iEPG_Mode(Mode_cnt).Item(1, Init_cnt).Value = Split(ssplit(i), "_")(1)
                                Init_cnt = Init_cnt + 1
                            End If
                        End If
                    Next
                End If
            Next
            ' This line is read only to keep the position and has no effect.
            sLine = sr.ReadLine()
            If sLine = "1" Then
            End If
            Ken_set1.SelectedItem = sr.ReadLine() '地域1
            Ken_set2.SelectedItem = sr.ReadLine() '地域2
            DL_Time.SelectedItem = sr.ReadLine() 'DL数

            sLine = sr.ReadLine()
            If sLine = "1" Then
                AutoDL.Checked = True
            Else
                AutoDL.Checked = False

            End If

            sLine = sr.ReadLine()
            ' ReadLine returns Nothing at end of file, which this check covers before Contains is
            ' called.
            If sLine IsNot Nothing AndAlso sLine.Contains(",") = True Then
                For Init_cnt = 0 To 23
                    Ch_No(Init_cnt).Text = Split(sLine, ",")(Init_cnt)
                Next
            End If

            sLine = sr.ReadLine()

            '空白なら
            If sLine = "" Then
                TimeUD.Value = 0
            Else
                TimeUD.Value = CDbl(sLine) * 1
            End If

            ' The filter values are applied only after the guide is loaded, further down.
            sHi = sr.ReadLine()
            sJan = sr.ReadLine()

            sLine = sr.ReadLine()
            If sLine <> "" Then NumericUpDown4.Value = sLine '5分は地デジチューナー制御ソフトの5分DIAの間隔とシンクロさせるため。

            sLine = sr.ReadLine()
            If sLine = "1" Then
                CheckBox1.Checked = True          '「USB赤外線リモコン使用する」の設定
            End If
            sLine = sr.ReadLine()
            If sLine = "1" Then
                CheckBox3.Checked = True          'トグル式
            End If
            ' "1" selects index 1 and anything else selects index 0.
            sLine = sr.ReadLine()
            If sLine = "1" Then
                Toguru.SelectedIndex = 1          '偶数
            Else
                Toguru.SelectedIndex = 0          '奇数
            End If
            sLine = sr.ReadLine()
            If sLine <> "" Then
                TextBox3.Text = sLine                   '録画保存フォルダ
            End If
            sLine = sr.ReadLine()
            If sLine = "1" Then
                CheckBox4.Checked = True          'ffmpeg録画
            End If
            sLine = sr.ReadLine()
            If sLine <> "" Then
                TextBox4.Text = sLine                   'ffmpegパス
            End If
            sr.Close()
        Else
            ' First run: Syokika is disabled, Form0 is shown modally, and then tab 4 is opened.
            Syokika.Enabled = False
            Dim f0 As New Form0
            f0.ShowDialog()
            TabControl1.SelectTab(4)
        End If

        '予約情報用
        If File.Exists(Cache2) = True Then
            Cache2_Go()
        End If

        ' "IR_hantei"を判定
        IR_check()
#End Region
        ' The form is shown before the guide is loaded or downloaded, so the window is visible
        ' during DL_GO.
        Show()

        'キャッシュ実行
        If AutoDL.Checked Then
            ' checkの必要あり
            If File.Exists(Cache1) = True Then
                ' 前回の更新タイミングを取得
                Dim dt As Date = FileDateTime(Cache1)

                Dim ElapsedTime As TimeSpan
                ElapsedTime = nowDATE.Subtract(dt)
                ' The cache counts as stale after 20 hours. For example, a file written at 21:00
                ' and opened at 18:00 the next day is 21 h old and is downloaded again; opened at
                ' 16:00 it is 19 h old and only reloaded.
                If ElapsedTime.TotalHours >= 20.0 Then
                    DL_GO()
                Else
                    Cache1_Go()
                End If
                dt = Nothing
                ElapsedTime = Nothing
            Else
                ' With no cache file, DL_GO runs first. After it, v25_Cache.bak is copied over
                ' Cache1 if that backup exists.
                DL_GO()
                If File.Exists(DefDir & "\v25_Cache.bak") = True Then
                    File.Copy(DefDir & "\v25_Cache.bak", Cache1, True)
                End If
            End If
        Else
            If File.Exists(Cache1) = True Then
                Cache1_Go()
            End If
        End If
        ' Any saved day other than "全て" selects index 1, today's day, not the saved day number.
        If sHi <> "" Then
            If sHi = "全て" Then
                Combo_Hi.SelectedItem = "全て"
            Else
                Combo_Hi.SelectedIndex = 1
            End If
        Else
            Combo_Hi.SelectedItem = "全て"
        End If
        If sJan <> "" Then
            Combo_jan.SelectedItem = sJan
        Else
            Combo_jan.SelectedItem = "全て（3行表示）"
        End If
        ' Bangumi_GO chooses genre filtering over keyword search by this label text. It returns
        ' early only on the text "ジヤンル", which differs from this value.
        Label32.Text = "ジャンル"

        '設定されていなければ
        If Ch_set_1.Items.Count = 1 Then
            Me.Text = "地域を設定して、ダウンロードを実行してください"
        Else
            Bangumi_GO()
        End If

        ffmpegFile_Go()
        task_Go()

        ' Timer1 ticks every 10 s.
        Timer1.Interval = 10000
        Timer1.Start()

        ' The warning appears only when IR_hantei is 4 and both the USB remote and toggle options
        ' are on.
        If IR_hantei = 4 Then
            If CheckBox1.Checked = True Then
                If CheckBox3.Checked = True Then
                    Me.Text = "　リモコン設定の 地上／ＢＳ が合ってるかチェックしてください！"
                End If
            End If
        End If


        i = 0 : Init_cnt = 0 : sLine = "" : sHi = "" : sJan = "" : nowDATE = Nothing : Bunkatu = 0
    End Sub

End Class
