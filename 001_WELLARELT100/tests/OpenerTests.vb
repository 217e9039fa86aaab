'サイト、説明書、iEPG はデスクトップの opener（スタンドイン）へ、録画は ffmpeg へ
Public Class OpenerTests
    <Fact>
    Public Sub SiteManualAndIepgReachTheOpener()
        Clean()
        ' 外部入力名 becomes the station line of the iEPG file.
        Settings("WELLAREL-T100", {"ＮＨＫ総合"}, {}, "[外部入力名]:外部入力1")
        Dim st = Now.AddHours(1)
        Cache(Program(1, "ＮＨＫ総合", 60, 30, "朝の番組", setumei:="番組の説明"))
        ' The start is cut to whole minutes so that it matches the HH:mm fields checked in
        ' iepg.tvpi.
        Reservations(Reservation("地", 1, Date.Parse(st.ToString("yyyy/MM/dd HH:mm")), 30, "朝の番組"))
        Dim f = Start()
        Try
            ' Button12 and Button14 open the site and the manual, and their targets are the first
            ' two lines of opener.log.
            Press(f.Button12)
            Press(f.Button14)
            Pick(f, f.YoyakuList, 0)
            Press(f.Button8)
            ' iepg.tvpi is Shift-JIS. After its first two lines come station, year, month, day,
            ' start, end and title, and its last line is the cached description.
            Dim tvpi = File.ReadAllLines(Path.Combine(DataDir, "iepg.tvpi"), SJIS)
            Assert.Equal({"station: 外部入力1", "year: " & st.ToString("yyyy"), "month: " & st.ToString("MM"), "date: " & st.ToString("dd"),
                          "start: " & st.ToString("HH:mm"), "end: " & st.AddMinutes(30).ToString("HH:mm"), "program-title: 朝の番組"}, tvpi.Skip(2).Take(7))
            Assert.Equal("番組の説明", tvpi.Last())
            ' opener.log is polled because it can be written after the press returns.
            Assert.True(Eventually(Function() Log("opener.log").Contains("iepg.tvpi")))
            Dim opened = Log("opener.log").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Assert.StartsWith("https://www.tvkingdom.jp/chart/23.action?head=", opened(0))
            Assert.EndsWith("説明.htm", opened(1).Replace("\", "/"))
        Finally
            Finish(f)
        End Try
        ' Closing the form removes iepg.tvpi.
        Assert.False(File.Exists(Path.Combine(DataDir, "iepg.tvpi")))
    End Sub

    <Fact>
    Public Sub ChannelSwitchWithRecordingStartsFfmpegForTheRestOfTheReservation()
        Clean()
        ' The folder ends in a slash because the file name is appended to it directly.
        Dim folder = Path.Combine(Dir, "rec") & "/"
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Directory.CreateDirectory(folder)
        ' The templates record a generated test source. The XP template ends in a CRLF, and the
        ' log check below shows it is followed directly by -t, so the line break never reaches the
        ' command.
        File.WriteAllText(Path.Combine(DataDir, "ffmpeg_XP.txt"), "-y -f lavfi -i testsrc=size=64x48:rate=5 -pix_fmt yuv420p" & vbCrLf)
        File.WriteAllText(Path.Combine(DataDir, "ffmpeg_SP.txt"), "-y -f lavfi -i testsrc=size=32x24:rate=5")
        File.WriteAllText(Path.Combine(DataDir, "ffmpeg_LP.txt"), "-y -f lavfi -i testsrc=size=16x12:rate=5")
        Settings("WELLAREL-T100", {"ＮＨＫ総合"}, {}, "[ffmpegパス]:/usr/bin/ffmpeg", "[録画保存フォルダ]:" & folder, "[ffmpeg録画]:True")
        Dim st = NextStart()
        ' A one-minute reservation tagged [XP] picks the XP template, and the tag is dropped from
        ' the mp4 name.
        Reservations(Reservation("地", 1, st, 1, "[XP]録画する番組"))
        Dim f = Start()
        Try
            Run(f, "FFMPEG_Go") '始まる予約がまだない：録画しない
            Assert.False(File.Exists(Path.Combine(DataDir, "制御ログ_" & Now.ToString("ddd") & ".txt")))
            Assert.Empty(Process.GetProcessesByName("ffmpeg"))
            ' Ticking to nine seconds before the start starts ffmpeg for the time left in the
            ' reservation. The test waits until ffmpeg has exited and left a non-empty mp4.
            Tick(f, st.AddSeconds(-9))
            Dim mp4 = folder & st.ToString("yy年MM月dd日HH時mm分") & "-録画する番組.mp4"
            Assert.Contains("-y -f lavfi -i testsrc=size=64x48:rate=5 -pix_fmt yuv420p -t ", File.ReadAllText(Path.Combine(DataDir, "制御ログ_" & Now.ToString("ddd") & ".txt"), SJIS))
            Assert.True(Eventually(Function() File.Exists(mp4) AndAlso Process.GetProcessesByName("ffmpeg").Length = 0))
            Assert.True(New FileInfo(mp4).Length > 0)
        Finally
            Finish(f)
        End Try
    End Sub
End Class
