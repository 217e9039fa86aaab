'制御リスト（Yoyaku_Go）とタイマー
Public Class ScheduleTests
    ''' <summary>
    ''' Returns the control list for four reservations: 一 10:00–10:30 and 二 10:32–11:00 on channel
    ''' 1, 三 11:02–11:30 on BS 1, and 四 12:00–12:30 on channel 2. So 一, 二 and 三 are two minutes
    ''' apart and 四 follows a 30-minute gap.
    ''' </summary>
    Private Shared Function Lines(kisyu As String, bss As String(), ParamArray extra As String()) As String()
        Clean()
        ' An ir_data.txt with an [ON] entry is written when the IR remote is switched on.
        If extra.Contains("[USB赤外線リモコン使用]:True") Then File.WriteAllText(Path.Combine(DataDir, "ir_data.txt"), "[ON]:A1")
        Settings(kisyu, {"ＮＨＫ総合", "日本テレビ"}, bss, extra)
        Reservations(Reservation("地", 1, Tomorrow(10), 30, "一"), Reservation("地", 1, Tomorrow(10, 32), 28, "二"),
                     Reservation("BS", 1, Tomorrow(11, 2), 28, "三"), Reservation("地", 2, Tomorrow(12), 30, "四"))
        Dim f = Start()
        Try
            ' The lines are read before Finally closes the form.
            Return Items(f.SeigyoList)
        Finally
            Finish(f)
        End Try
    End Function

    <Fact>
    Public Sub ControlList_T100_ThroughLinesAndNoBs()
        ' Each block starts with ■start■title■, and OFF, ON and the channel come 30, 20 and 10
        ' seconds before the start. Because 二 follows 一 after only two minutes, 一's OFF and 二's
        ' power-on are skipped and 二 only switches channel. 三 on BS does not appear at all.
        Dim d = Tomorrow(0).ToString("MM/dd ")
        Assert.Equal({"■10:00■一■", d & "09:59:30 [OFF]", d & "09:59:40 [ON]", d & "09:59:50 [CH_1]", "　[OFF]　スルー",
                      "■10:32■二■", d & "10:31:50 [CH_1]　スルー", d & "11:00:00 [OFF]",
                      "■12:00■四■", d & "11:59:30 [OFF]", d & "11:59:40 [ON]", d & "11:59:50 [CH_2]", d & "12:30:00 [OFF]"}, Lines("WELLAREL-T100", {}))
    End Sub

    <Fact>
    Public Sub ControlList_BT200_WaveSwitchesAndOffThroughMinutes()
        ' ON comes 80 seconds before the start, the wave switch at 20 seconds and the channel at
        ' 10. With [ＯＦＦスルー分]:3 both two-minute gaps skip OFF. 二 needs no wave or channel change,
        ' and 三 switches to ＢＳ without ON, while the 30-minute gap before 四 gives OFF at 11:30 and
        ' ON at 11:58:40.
        Dim d = Tomorrow(0).ToString("MM/dd ")
        Assert.Equal({"■10:00■一■", d & "09:58:40 [ON]", d & "09:59:40 [地上]", d & "09:59:50 [CH_1]", "　[OFF]　スルー",
                      "■10:32■二■", "　[地]　スルー", d & "10:31:50 [CH_1]　スルー", "　[OFF]　スルー",
                      "■11:02■三■", d & "11:01:40 [ＢＳ]", d & "11:01:50 [CH_1]", d & "11:30:00 [OFF]",
                      "■12:00■四■", d & "11:58:40 [ON]", d & "11:59:40 [地上]", d & "11:59:50 [CH_2]", d & "12:30:00 [OFF]"},
                     Lines("WELLAREL-BT200", {"ＢＳ日テレ"}, "[ＯＦＦスルー分]:3"))
    End Sub

    <Fact>
    Public Sub ControlList_IrRemote_OnWaveChannel()
        ' With the IR remote, ON moves to 30 seconds before the start, at 10:00 and also at 12:00
        ' after the 30-minute gap. The 15-minute setting still skips 一's OFF.
        Dim l = Lines("WELLAREL-BT200", {"ＢＳ日テレ"}, "[USB赤外線リモコン使用]:True", "[ＯＦＦスルー分]:15")
        Dim d = Tomorrow(0).ToString("MM/dd ")
        Assert.Equal({"■10:00■一■", d & "09:59:30 [ON]", d & "09:59:40 [地上]", d & "09:59:50 [CH_1]", "　[OFF]　スルー"}, l.Take(5))
        Assert.Equal({"■12:00■四■", d & "11:59:30 [ON]", d & "11:59:40 [地上]", d & "11:59:50 [CH_2]", d & "12:30:00 [OFF]"}, l.Skip(l.Length - 5))
    End Sub

    <Fact>
    Public Sub Timer_EndedReservationLeavesWithItsLog_AndTheClockRunsAhead()
        Clean()
        Settings("WELLAREL-T100", {"ＮＨＫ総合"}, {})
        ' Started 31 minutes ago for 30 minutes, cut to the minute, so it has already ended.
        Dim st = Date.Parse(Now.AddMinutes(-31).ToString("yyyy/MM/dd HH:mm"))
        Reservations(Reservation("地", 1, st, 30, "終わった番組"), Reservation("地", 1, Tomorrow(10), 30, "明日の番組"))
        Dim f = Start()
        Try
            ' One tick at now+15 s shows that time in Label21, removes the ended reservation and
            ' writes 予約終了 with wave_channel, date, time range and title to today's control log.
            Tick(f, Now.AddSeconds(15))
            Assert.Equal(Now.AddSeconds(15).ToString("HH:mm"), f.Label21.Text.Substring(0, 5))
            Assert.Equal({"明日の番組"}, Titles(f.YoyakuList))
            Assert.Contains("予約終了" & vbCrLf & "地_1 " & st.ToString("MM/dd HH:mm") & "～" & st.AddMinutes(30).ToString("HH:mm") & " 「終わった番組」",
                            File.ReadAllText(Path.Combine(DataDir, "制御ログ_" & Now.ToString("ddd") & ".txt"), SJIS))
        Finally
            Finish(f)
        End Try
    End Sub
End Class

''' <summary>
''' Clock adjustment driven by Label21 text, and Timer1_Tick's ten-minute list refresh and automatic
''' download.
''' </summary>
Public Class ClockTests
    <Fact>
    Public Sub ClockCheck_AdjustsOnlyWhenTheFirstReservationIsFarOrPast()
        Clean()
        Settings("WELLAREL-T100", {"ＮＨＫ総合"}, {})
        Reservations(Reservation("地", 1, Tomorrow(10), 30, "番組"))
        Dim f = Start()
        Try
            Dim titles As New List(Of String)
            ' The adjustment shows itself as a form title change, so every title is recorded.
            AddHandler f.TextChanged, Sub() titles.Add(f.Text)
            ' Seconds 13 and 43 must change nothing, while 33 starts the adjustment. The only
            ' reservation is tomorrow, which counts as far.
            f.Label21.Text = "10:00:13"
            f.Label21.Text = "10:00:43"
            Assert.Empty(titles)
            f.Label21.Text = "10:00:33"
            Assert.Equal("時計を調整中・・", titles.First())
        Finally
            Finish(f)
        End Try
    End Sub

    '時計が hh:m?:s? になるまで待つ（m = 分の一の位、s = 秒の十の位）
    Private Shared Function WaitFor(m As Integer, s As Integer) As Date
        ' Polls every half second, so it can wait up to ten minutes. The callers ignore the
        ' returned time.
        Do Until Now.Minute Mod 10 = m AndAlso Now.Second \ 10 = s
            Threading.Thread.Sleep(500)
        Loop
        Return Now
    End Function

    <Fact>
    Public Sub EveryTenMinutesTheListDropsEndedPrograms_AndAutoDownloadRunsAtItsMinutes()
        Clean()
        Settings("WELLAREL-T100", {"ＮＨＫ総合"}, {}, "[自動ＤＬ]:True")
        ' n is the next minute ending in 1 after now; at 10:23:20, (23+9) Mod 10 = 2, so n is
        ' 10:31:20 and refresh is 10:31:00. 終わる番組 then starts at 10:18:20 for 8+5 = 13 minutes and
        ' ends within the 10:31 minute.
        Dim n = Now.AddMinutes(10 - (Now.Minute + 9) Mod 10)
        Dim refresh = New Date(n.Year, n.Month, n.Day, n.Hour, n.Minute, 0)
        Cache(ProgramAt(1, "ＮＨＫ総合", Now.AddMinutes(-5), CInt(Math.Ceiling((refresh - Now).TotalMinutes)) + 5, "終わる番組"), ProgramAt(1, "ＮＨＫ総合", refresh.AddMinutes(60), 30, "後の番組"))
        Dim f = Start()
        Try
            Assert.Equal({"終わる番組", "後の番組"}, Titles(f.BangumiList))
            ' The tick runs at a minute ending in 1 with seconds 10–19, so the ended program is
            ' dropped while 後の番組, an hour later, stays.
            WaitFor(1, 1)
            Run(f, "Timer1_Tick", f, EventArgs.Empty)
            Assert.Equal({"後の番組"}, Titles(f.BangumiList))

            ChartPage("ＮＨＫ総合", "101024", (5, "自動で取った番組", "", "100000"), (35, "最後", "", "100000"))
            ' A tick at a minute ending in 2 runs the automatic download from the new page and
            ' rewrites the cache.
            WaitFor(2, 1)
            Run(f, "Timer1_Tick", f, EventArgs.Empty)
            Assert.Contains("自動で取った番組", File.ReadAllText(Path.Combine(DataDir, "v25_Cache.txt")))
        Finally
            Finish(f)
        End Try
    End Sub
End Class
