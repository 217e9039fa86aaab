' Manages the reservation rows of YoyakuList and the clock tick of Form1. Each row holds the start
' in columns 2–4 (year, MM/dd, HH:mm), the end in 5–7, the title in 8 and a digit key in 9. The
' extend and delete paths edit the rows and then call Hozon_Go, Yoyaku_Go and task_Go in that
' order. Timer1_Tick writes the offset clock into Label26 and Label21, which also fires
' Label21_TextChanged. It then refreshes programs, starts downloads, retires ended rows and runs
' the first due SeigyoList entry. Label20 ("ON"/"OFF") and Label32 (genre or search mode) are
' state shared by these handlers.
Imports System.IO
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "予約一覧　延長"
    ''' <summary>
    ''' Adds a 10-minute "[10分延長]" row after checking it against every other row. The new row starts
    ''' where the row at GetNo2 ends (its columns 5–7) and copies that row's columns 0 and 1. Any
    ''' exception, such as unparsable row text, is shown in a message box.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        ListBox2.Items.Clear()
        Try
            Dim SYear As String = YoyakuList.Items.Item(GetNo2).SubItems(0).Text
            Dim ChName As String = YoyakuList.Items.Item(GetNo2).SubItems(1).Text
            Dim StartYear As String = YoyakuList.Items.Item(GetNo2).SubItems(5).Text
            Dim StartHi As String = YoyakuList.Items.Item(GetNo2).SubItems(6).Text
            Dim Start_Ji As String = YoyakuList.Items.Item(GetNo2).SubItems(7).Text
            Dim hiruma As Date = CDate(Start_Ji & ":00")
            Dim Stanby_Year As String = StartYear
            Dim Stanby_Hi As String = StartHi
            Dim Stanby_Jikan As String = hiruma.AddMinutes(10).ToString("HH:mm")
            Dim title As String = "[10分延長]"

            ' Midnight roll-over: an end hour below the start hour puts the end on the next day.
            ' For example, start 23:55 gives 00:05, and 23 > 0, so Stanby_Hi moves one day on.
            If CDbl(Split(Start_Ji, ":")(0)) * 1 > CDbl(Split(Stanby_Jikan, ":")(0)) * 1 Then

                Stanby_Hi = CDate(StartHi).AddDays(1).ToString("MM/dd")
            End If
            ' New Year roll-over: a start month above the end month, e.g. 12 then 01, makes the
            ' end year StartYear + 1.
            If CDbl(Split(StartHi, "/")(0)) * 1 > CDbl(Split(Stanby_Hi, "/")(0)) * 1 Then

                Stanby_Year = CStr(CDbl(StartYear) * 1 + 1)
            End If

            If YoyakuList.Items.Count <> 0 Then
                ' kabuttarn scores one row: a partial overlap adds 1, and containment or an
                ' identical span adds 3. The tests exclude each other, so a row scores 0, 1 or 3;
                ' 1 opens Form3 and 3 opens Form4.
                Dim kabuttarn As Byte = 0
                '既存の予約の開始と終了
                Dim hoso_c_0 As Date
                Dim hoso_c_1 As Date
                '延長する予約の開始と終了
                Dim start_0 As Date
                Dim start_1 As Date

                Dim Kyougou_Check_01 As TimeSpan
                Dim Kyougou_Check_02 As TimeSpan
                Dim Kyougou_Check_03 As TimeSpan
                Dim Kyougou_Check_04 As TimeSpan

                ' The loop ends at the first row that scores anything, so later rows are not
                ' checked once a dialog opens.
                For i As Integer = 0 To YoyakuList.Items.Count - 1
                    '今から予約する番組の放送があることが、すでに予約してありますよ
                    If i <> GetNo2 Then
                        kabuttarn = 0

                        hoso_c_0 = DateTime.Parse(YoyakuList.Items.Item(i).SubItems(2).Text & "/" & YoyakuList.Items.Item(i).SubItems(3).Text & " " & YoyakuList.Items.Item(i).SubItems(4).Text)

                        hoso_c_1 = DateTime.Parse(YoyakuList.Items.Item(i).SubItems(5).Text & "/" & YoyakuList.Items.Item(i).SubItems(6).Text & " " & YoyakuList.Items.Item(i).SubItems(7).Text)

                        start_0 = DateTime.Parse(StartYear & "/" & StartHi & " " & Start_Ji)

                        start_1 = DateTime.Parse(Stanby_Year & "/" & Stanby_Hi & " " & Stanby_Jikan)

                        ' All four are existing minus new, in minutes: 01 start−start, 02 end−end,
                        ' 03 existing end−new start, 04 existing start−new end. Touching spans
                        ' pass: existing 21:35–22:00 against new 21:25–21:35 gives 01 = +10, 02 =
                        ' +25, 04 = 0, so no test matches.
                        Kyougou_Check_01 = hoso_c_0.Subtract(start_0)
                        '開始日時
                        Kyougou_Check_02 = hoso_c_1.Subtract(start_1)
                        '終了日時
                        Kyougou_Check_03 = hoso_c_1.Subtract(start_0)
                        '開始日時より大きい
                        Kyougou_Check_04 = hoso_c_0.Subtract(start_1)
                        '終了日時より小さい

                        If Kyougou_Check_01.TotalMinutes <= 0 And Kyougou_Check_02.TotalMinutes < 0 And Kyougou_Check_03.TotalMinutes > 0 Then
                            ' The new span starts inside the existing one and ends later. For
                            ' example, existing 21:00–21:30 against new 21:25–21:35 gives 01 =
                            ' −25, 02 = −5, 03 = +5.
                            kabuttarn += CByte(1)
                        End If
                        If Kyougou_Check_01.TotalMinutes < 0 And Kyougou_Check_02.TotalMinutes = 0 And Kyougou_Check_03.TotalMinutes > 0 Then
                            kabuttarn += CByte(1)
                        End If
                        If Kyougou_Check_01.TotalMinutes > 0 And Kyougou_Check_02.TotalMinutes >= 0 And Kyougou_Check_04.TotalMinutes < 0 Then
                            kabuttarn += CByte(1)
                        End If
                        If Kyougou_Check_01.TotalMinutes = 0 And Kyougou_Check_02.TotalMinutes > 0 And Kyougou_Check_04.TotalMinutes < 0 Then
                            kabuttarn += CByte(1)
                        End If

                        '完全にかぶっている場合
                        If Kyougou_Check_01.TotalMinutes < 0 And Kyougou_Check_02.TotalMinutes > 0 Then
                            ' The new span lies strictly inside the existing one; the next test
                            ' covers the reverse case.
                            kabuttarn += CByte(3)
                        End If
                        If Kyougou_Check_01.TotalMinutes > 0 And Kyougou_Check_02.TotalMinutes < 0 Then
                            kabuttarn += CByte(3)
                        End If

                        '既存と現在予約と 開始日時・終了日時が同じ場合
                        If Kyougou_Check_01.TotalMinutes = 0 Then
                            ' Identical spans score 3, unless the other row is itself an extension
                            ' row; then the click ends without adding anything.
                            If Kyougou_Check_02.TotalMinutes = 0 Then
                                If YoyakuList.Items.Item(i).SubItems(8).Text <> title Then
                                    kabuttarn += CByte(3)
                                Else
                                    '延長同士はキャンセル
                                    Exit Sub
                                End If
                            End If
                        End If

                        ' A gets the compared row and B the extension, with hours and minutes
                        ' split. This happens for every compared row, so they hold the conflicting
                        ' pair when Form3 or Form4 opens.
                        A(0) = YoyakuList.Items.Item(i).SubItems(0).Text '年
                        A(1) = YoyakuList.Items.Item(i).SubItems(1).Text
                        A(2) = YoyakuList.Items.Item(i).SubItems(8).Text
                        A(3) = YoyakuList.Items.Item(i).SubItems(2).Text
                        A(4) = YoyakuList.Items.Item(i).SubItems(3).Text
                        A(5) = Split(YoyakuList.Items.Item(i).SubItems(4).Text, ":")(0)
                        A(6) = Split(YoyakuList.Items.Item(i).SubItems(4).Text, ":")(1)
                        A(7) = Split(YoyakuList.Items.Item(i).SubItems(7).Text, ":")(0)
                        A(8) = Split(YoyakuList.Items.Item(i).SubItems(7).Text, ":")(1)

                        B(0) = SYear
                        B(1) = ChName
                        B(2) = title
                        B(3) = StartYear
                        B(4) = StartHi
                        B(5) = Split(Start_Ji, ":")(0)
                        B(6) = Split(Start_Ji, ":")(1)
                        B(7) = Split(Stanby_Jikan, ":")(0)
                        B(8) = Split(Stanby_Jikan, ":")(1)


                        ''かぶりの場合
                        If kabuttarn = 1 Then
                            GroupBox1.Enabled = False
                            Dim HUR As New Form3
                            HUR.Show()
                            Exit Sub
                        End If
                        If kabuttarn > 1 Then
                            GroupBox1.Enabled = False
                            Dim Kyougou As New Form4
                            Kyougou.Show()
                            Exit Sub
                        End If
                    End If
                Next
                hoso_c_0 = Nothing
                hoso_c_1 = Nothing
                start_0 = Nothing
                start_1 = Nothing
                Kyougou_Check_01 = Nothing
                Kyougou_Check_02 = Nothing
                Kyougou_Check_03 = Nothing
                Kyougou_Check_04 = Nothing
                kabuttarn = 0
            End If

            ' Column 9 is start year, month, day and HH:mm without separators, e.g. "03/05" at
            ' 21:25 after the year gives …03052125. Column 10 stays empty.
            Dim s() As String = {SYear, ChName, StartYear, StartHi, Start_Ji, Stanby_Year, Stanby_Hi, Stanby_Jikan, title, StartYear & Split(StartHi, "/")(0) & Split(StartHi, "/")(1) & Start_Ji.Replace(":", ""), ""}
            YoyakuList.Items.Add(New ListViewItem(s))

            Me.Text = "10分延長 しました"
            Hozon_Go()
            Yoyaku_Go()
            GroupBox1.Enabled = False
            SYear = ""
            ChName = ""
            StartYear = ""
            StartHi = ""
            Start_Ji = ""
            Stanby_Year = ""
            Stanby_Hi = ""
            Stanby_Jikan = ""
            title = ""
            task_Go()
        Catch ex As Exception
            MessageBox.Show(Me, ex.Message)
        End Try
    End Sub
#End Region

#Region "削除[予約一覧]"
    ''' <summary>
    ''' No is the default button, so Enter alone does not delete. The empty Catch also swallows the
    ''' error YoyakuDell_Go raises when no row is selected.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'ボタンから削除するとき・・ 
        Try
            System.Media.SystemSounds.Beep.Play()
            If MessageBox.Show("選択した予約を削除しますか？", _
            "選択", _
            MessageBoxButtons.YesNo, _
            MessageBoxIcon.Question, _
            MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

                YoyakuDell_Go()
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "DELキーで削除[予約一覧]"
    ''' <summary>
    ''' The Delete key works only while Button1 is enabled, matching the button.
    ''' </summary>
    Private Sub YoyakuList_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles YoyakuList.KeyUp
        Try
            If Button1.Enabled = True Then
                If e.KeyCode = Keys.Delete Then
                    '削除処理
                    YoyakuDell_Go()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Passes the selected row index to Maishu_Go through watasi, then saves and refreshes.
    ''' SelectedItems(0) throws when nothing is selected, and both callers ignore that error.
    ''' </summary>
    Private Sub YoyakuDell_Go()
        Dim YYes As String
        Dim YNo As Integer = YoyakuList.SelectedItems(0).Index
        YYes = YoyakuList.Items.Item(YNo).SubItems(8).Text
        ' Titles over 18 characters show as their first 16 plus "..".
        If Len(YYes) > 18 Then
            YYes = YYes.Substring(0, 16) & ".."
        End If
        Me.Text = YYes & "　を、削除しました"
        watasi = CByte(YNo)
        Maishu_Go()
        Hozon_Go()
        Yoyaku_Go()
        GroupBox1.Enabled = False
        YNo = 0
        YYes = ""
        task_Go()
    End Sub
#End Region

#Region "Label21.TextChanged"
    ''' <summary>
    ''' Runs on each change of the HH:mm:ss text. Characters 6 and 7 are the seconds digits. It
    ''' continues only for tens 0, 2 or 3 and units 3 or more (seconds 03–09, 23–29 and 33–39), and
    ''' only when row 0 exists.
    ''' </summary>
    Private Sub Label21_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label21.TextChanged
        If YoyakuList.Items.Count = 0 Then Exit Sub
        If Label21.Text.Substring(6, 1) = "1" Or Label21.Text.Substring(6, 1) = "4" Or Label21.Text.Substring(6, 1) = "5" Then
            Exit Sub
        End If
        Dim count20 As Byte = CType(Label21.Text.Substring(7, 1) * 1, Byte)
        If count20 >= 3 Then
            Dim mecha As Date
            mecha = DateTime.Now
            Dim hoso_c As Date
            '先頭の予約の開始

            hoso_c = DateTime.Parse(YoyakuList.Items.Item(0).SubItems(2).Text & "/" & YoyakuList.Items.Item(0).SubItems(3).Text & " " & YoyakuList.Items.Item(0).SubItems(4).Text)

            Dim hoso_c_1 As TimeSpan
            ' Minutes from the real clock to the start of row 0, without the TimeUD offset that
            ' Timer1_Tick uses.
            hoso_c_1 = hoso_c.Subtract(mecha)

            ' The limit is 3 minutes when Kisyu is "WELLAREL-T100" and 5 otherwise. If row 0
            ' starts later than that, or has already started, Timer1 pauses for 500 ms while the
            ' caption shows the adjusting text. DoEvents repaints the caption before Sleep blocks
            ' the UI thread.
            If Kisyu.Text = "WELLAREL-T100" Then
                '３分以上違っているまたわマイナスだったら
                If hoso_c_1.TotalMinutes > 3 Or hoso_c_1.TotalMinutes < 0 Then
                    Timer1.Stop()
                    Me.Text = "時計を調整中・・"
                    Application.DoEvents()
                    System.Threading.Thread.Sleep(500)
                    Me.Text = Ver
                    Timer1.Start()
                End If
            Else
                '５分以上違っているまたわマイナスだったら
                If hoso_c_1.TotalMinutes > 5 Or hoso_c_1.TotalMinutes < 0 Then
                    Timer1.Stop()
                    Me.Text = "時計を調整中・・"
                    Application.DoEvents()
                    System.Threading.Thread.Sleep(500)
                    Me.Text = Ver
                    Timer1.Start()
                End If
            End If
            mecha = Nothing
            hoso_c = Nothing
            hoso_c_1 = Nothing
        End If
        count20 = CByte(0)
    End Sub
#End Region

#Region "タイマー"
    ''' <summary>
    ''' Every time test below uses After, the clock plus TimeUD seconds, not the real clock. Setting
    ''' Label21 raises Label21_TextChanged before the rest of this tick runs.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim i As Short
        Dim hoso_c As Date
        Dim w As TimeSpan
        Dim Now_Ji As Date = Date.Now
        Dim After As Date = Now_Ji.AddSeconds(Convert.ToDouble(TimeUD.Value))
        Label26.Text = After.ToString("MM/dd")
        Label21.Text = After.ToString("HH:mm:ss")


        ''１０分置きに番組表取得
        If Label21.Text.Contains(":01:1") Or Label21.Text.Contains(":11:1") Or Label21.Text.Contains(":21:1") Or Label21.Text.Contains(":31:1") Or Label21.Text.Contains(":41:1") Or Label21.Text.Contains(":51:1") Then

            ' Matches minutes 01, 11, …, 51 during seconds 10–19, e.g. 20:31:15 contains ":31:1".
            ' Every tick in that window calls Bangumi_GO, after leaving search mode.
            If Label32.Text = "検 索" Then
                Junle_mode()
            End If
            Bangumi_GO()
        End If

        '''''自動ダウンロード
        If AutoDL.Checked = True AndAlso Ch_set_1.Enabled = False Then
            ' A download is considered at minutes ending in 2 or 7 (character 4) during seconds
            ' 10–19 (character 6), e.g. 20:32:15.
            Dim HHantei As Byte = 0
            If Label21.Text.Substring(6, 1) = "1" AndAlso (Label21.Text.Substring(4, 1) = "2" Or Label21.Text.Substring(4, 1) = "7") Then
                HHantei = CByte(1)
            End If
            If HHantei = 1 Then
                HHantei = 0
                ' A download is due when Cache1 is missing, is under 10000 bytes, or has a
                ' FileDateTime stamp 23.6 hours (23 h 36 min) or more before After.
                If File.Exists(Cache1) Then
                    Dim fi As New FileInfo(Cache1)
                    Dim FL As Long = fi.Length
                    If FL < 10000 Then
                        HHantei = CByte(1)
                    Else
                        Dim FT As Date = FileDateTime(Cache1)
                        Dim FT_1 As TimeSpan
                        FT_1 = After.Subtract(FT)
                        If FT_1.TotalHours >= 23.6 Then
                            HHantei = CByte(1)
                        End If
                    End If
                Else
                    HHantei = CByte(1)
                End If

                If HHantei = 1 Then
                    ' With reservations present, it downloads only while Label20 is "OFF" and row
                    ' 0 starts at least 5 minutes after After. A start 4 minutes away skips this
                    ' tick.
                    If YoyakuList.Items.Count = 0 Then
                        DL_GO()
                    Else
                        If Label20.Text = "OFF" Then
                            '先頭の予約の開始
                            hoso_c = DateTime.Parse(YoyakuList.Items.Item(0).SubItems(2).Text & "/" & YoyakuList.Items.Item(0).SubItems(3).Text & " " & YoyakuList.Items.Item(0).SubItems(4).Text)

                            w = hoso_c.Subtract(After)
                            If w.TotalMinutes >= 5 Then
                                DL_GO()
                            End If
                        End If
                    End If
                End If
            End If
        End If
        If YoyakuList.Items.Count = 0 Then Exit Sub
        '''予約実行
        Dim z As Byte = 0
        ' Ended rows are retired only while Label20 is "OFF". Going from the last index down keeps
        ' lower indexes valid if Maishu_Go removes row i. Each row ending before After is logged,
        ' then handed over through watasi; Yoyaku_Go and task_Go run once afterwards.
        If Label20.Text = "OFF" Then
            For i = CShort(YoyakuList.Items.Count - 1) To 0 Step -1
                '予約の終了
                hoso_c = DateTime.Parse(YoyakuList.Items.Item(i).SubItems(5).Text & "/" & YoyakuList.Items.Item(i).SubItems(6).Text & " " & YoyakuList.Items.Item(i).SubItems(7).Text)

                w = hoso_c.Subtract(After)
                If w.TotalMinutes < 0 Then
                    Log2_Hozon(CByte(i))
                    z = 1
                    watasi = CByte(i)
                    Maishu_Go()
                End If
            Next
            If z = 1 Then
                Yoyaku_Go()
                task_Go()
            End If
        End If
        If SeigyoList.Items.Count = 0 Then Exit Sub
        ' HantenChName starts as Kisyu.Text and takes field 2 of every entry that splits into
        ' exactly four parts on "■". Entries are read in order, so a firing entry uses the last
        ' such entry above it.
        Dim HantenChName As String = Kisyu.Text
        For i = 0 To CShort(SeigyoList.Items.Count - 1)
            If Split(SeigyoList.Items.Item(i), "■").Length = 4 Then
                HantenChName = Split(SeigyoList.Items.Item(i), "■")(2)
            End If
            ' An entry fires when it contains "0 [" and today's MM/dd from Label26, and the seven
            ' characters after its first space occur in the HH:mm:ss text. The first firing entry
            ' ends the loop even if it has no known tag. [ON] and [OFF] also set Label20, which
            ' gates expiry and download.
            If SeigyoList.Items.Item(i).Contains("0 [") Then
                If SeigyoList.Items.Item(i).Contains(Label26.Text) Then

                    Dim hulu_hi_c As Byte
                    hulu_hi_c = CByte(SeigyoList.Items.Item(i).IndexOf(" "))
                    If Label21.Text.Contains(SeigyoList.Items.Item(i).Substring(hulu_hi_c + 1, 7)) = True Then
                        SeigyoList.SelectedIndex = i
                        If SeigyoList.Items.Item(i).Contains("0 [ON]") Then
                            'ONの場合
                            Label20.Text = "ON"
                            Log_Hozon(CByte(i))
                            Pon_Go()
                            Exit For
                        End If
                        If SeigyoList.Items.Item(i).Contains("0 [地上]") Then
                            '地上の場合
                            Log_Hozon(CByte(i))
                            Ti_On(False)
                            Exit For
                        End If
                        If SeigyoList.Items.Item(i).Contains("0 [ＢＳ]") Then
                            'ＢＳの場合
                            Log_Hozon(CByte(i))
                            Bs_On(False)
                            Exit For
                        End If
                        If SeigyoList.Items.Item(i).Contains("0 [OFF]") Then
                            'OFFの場合
                            Label20.Text = "OFF"
                            Log_Hozon(CByte(i))
                            Poff_Go()
                            NotifyIcon1.Text = Kisyu.Text
                            Exit For
                        End If
                        If SeigyoList.Items.Item(i).Contains("0 [CH_") Then
                            Dim cc As Byte = CByte(SeigyoList.Items.Item(i).IndexOf("_"))
                            Dim cc_2 As Byte = CByte(SeigyoList.Items.Item(i).LastIndexOf("]"))
                            ChNo = CByte(SeigyoList.Items.Item(i).Substring(cc + 1, cc_2 - cc - 1) * 1)
                            If SeigyoList.Items.Item(i).Contains("]　スルー") = False Then
                                Log_Hozon(CByte(i))
                                CH_GO()
                                NotifyIcon1.Text = HantenChName
                                If Oto.Checked = True Then
                                    Console.Beep(600, 80)
                                End If
                            End If
                            task_Go()
                            FFMPEG_Go()
                            cc = CByte(0)
                            cc_2 = CByte(0)
                        End If
                        Exit For
                    End If
                End If
            End If
        Next
        i = 0
        HantenChName = ""
        After = Nothing
        hoso_c = Nothing
        w = Nothing
        z = 0
    End Sub
#End Region

#Region "ジャンル変更 Combo_Hi.SelectedIndexChanged serch Combo_jan.SelectedIndexChanged serch"
    Private Sub Combo_Hi_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo_jan.SelectedIndexChanged, Combo_Hi.SelectedIndexChanged, Serch_Btn.Click
        BangumiSerchHantei_Go()
    End Sub

#Region "エンター"
    ''' <summary>
    ''' Enter runs the same check; setting Handled keeps the key from reaching the box.
    ''' </summary>
    Private Sub Serch_Box_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Serch_Box.KeyPress
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            BangumiSerchHantei_Go()
        End If
    End Sub

    ''' <summary>
    ''' Label32 "ジヤンル", spelled with ヤ, differs from "ジャンル". Auto_Yoyaku sets it while changing the
    ''' combo boxes, so their events do nothing then. Otherwise Bangumi_GO needs a day, plus a genre
    ''' in genre mode or search text in search mode.
    ''' </summary>
    Private Sub BangumiSerchHantei_Go()
        If Label32.Text = "ジヤンル" Then Exit Sub
        If Combo_Hi.SelectedItem <> "" Then
            If Label32.Text = "ジャンル" Then
                If Combo_jan.SelectedItem <> "" Then
                    Bangumi_GO()
                End If
            Else
                '検索
                If Serch_Box.Text <> "" Then
                    Bangumi_GO()
                End If
            End If
        End If
    End Sub
#End Region

#Region "検索モードに変更"
    ''' <summary>
    ''' From genre mode a click only switches to search mode; from search mode it switches back and
    ''' reloads.
    ''' </summary>
    Private Sub Label32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label32.Click
        If Label32.Text = "ジャンル" Then
            Serch_Mode()
            Exit Sub
        End If
        Junle_mode()
        Bangumi_GO()
    End Sub

    ''' <summary>
    ''' The search box choices are rebuilt from Word_List each time search mode is entered.
    ''' </summary>
    Private Sub Serch_Mode()
        Label32.Text = "検 索"
        Serch_Box.Items.Clear()
        If Word_List.Items.Count <> 0 Then
            Dim i As Byte
            For i = 0 To CByte(Word_List.Items.Count - 1)
                Serch_Box.Items.Add(Word_List.Items.Item(CInt(i)))
            Next
            i = CByte(0)
        End If
        Combo_jan.Visible = False
        Serch_Box.Visible = True
        Serch_Btn.Visible = True
    End Sub

    Private Sub Junle_mode()
        Label32.Text = "ジャンル"
        Combo_jan.Visible = True
        Serch_Box.Visible = False
        Serch_Btn.Visible = False
    End Sub
#End Region
#End Region

#Region "YoyakuList_MouseDown"
    ''' <summary>
    ''' A right-click without a selection shows ContextMenuStrip3, with import enabled only for an
    ''' empty list and export only otherwise. With a selection, ContextMenuStrip1 is shown.
    ''' MouseButtons is the form's current button state, not e.Button.
    ''' </summary>
    Private Sub YoyakuList_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles YoyakuList.MouseDown
        If MouseButtons = MouseButtons.Right Then
            If YoyakuList.SelectedItems.Count = 0 Then
                ContextMenuStrip3.Show(Cursor.Position.X, Cursor.Position.Y)
                '右クリックされたら、コンテキストメニューを表示する
                If YoyakuList.Items.Count = 0 Then
                    インポートToolStripMenuItem.Enabled = True
                    エクスポートToolStripMenuItem.Enabled = False
                ElseIf YoyakuList.Items.Count <> 0 Then
                    インポートToolStripMenuItem.Enabled = False
                    エクスポートToolStripMenuItem.Enabled = True
                End If
            Else
                ContextMenuStrip1.Show(Cursor.Position.X, Cursor.Position.Y)
            End If
        End If
    End Sub
#End Region

#Region "iEPG"
    ''' <summary>
    ''' The three iEPG handlers differ only in the value of watasi before iEPG_Go: 0, 1 or 2. The
    ''' value 1 is also used by Button8 and by a double-click on a row.
    ''' </summary>
    Private Sub 低画質モードでiEPG予約する_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 低画質モードでiEPG予約する.Click
        If YoyakuList.SelectedItems.Count = 0 Then Exit Sub
        watasi = 0
        iEPG_Go()
    End Sub

    Private Sub 標準画質モードでiEPG予約する_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click, YoyakuList.DoubleClick, 標準画質モードでiEPG予約する.Click
        If YoyakuList.SelectedItems.Count = 0 Then Exit Sub
        watasi = 1
        iEPG_Go()
    End Sub

    Private Sub 高画質モードでiEPG予約する_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 高画質モードでiEPG予約する.Click
        If YoyakuList.SelectedItems.Count = 0 Then Exit Sub
        watasi = 2
        iEPG_Go()
    End Sub
#End Region

End Class
