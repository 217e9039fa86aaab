'バルーン表示局：チャンネル番号のクリックで指定し、トレイアイコンで現在の番組を出す
Public Class BalloonTests
    <Fact>
    Public Sub MarkedStationsSurviveARestart_AndTheBalloonListsTheirProgramsOnAir()
        Clean()
        Settings("WELLAREL-BT200", {"ＮＨＫ総合", "日本テレビ"}, {"ＢＳ日テレ"})
        Cache(Program(1, "ＮＨＫ総合", -10, 30, "ＮＨＫの番組"), Program(2, "日本テレビ", -10, 30, "日テレの番組"),
              Program(13, "ＢＳ日テレ", -10, 30, "ＢＳの番組"), Program(13, "ＢＳ日テレ", 20, 30, "ＢＳの次の番組"))
        Dim f = Start()
        ' Clicking a channel number marks its station. Ch_No_2 is clicked twice, which marks and
        ' then unmarks 日本テレビ, so only channel 1 and BS 1 carry the star after the restart.
        Click(f.Ch_No_1)
        Click(f.BS_No_1)
        Click(f.Ch_No_2)
        Click(f.Ch_No_2)
        Finish(f)
        f = Start()
        Try
            Assert.Equal({"1 ★", "2 :", "1 ★"}, {f.Ch_No_1.Text, f.Ch_No_2.Text, f.BS_No_1.Text})
            ' A left click on the tray icon builds the balloon from the marked stations only.
            Run(f, "NotifyIcon1_MouseDown", f.NotifyIcon1, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
            Assert.Equal("現在の番組", f.NotifyIcon1.BalloonTipTitle)
            Dim s = f.NotifyIcon1.BalloonTipText
            Assert.Contains("ＮＨＫ総合", s)
            Assert.Contains("ＮＨＫの番組", s)
            Assert.Contains("ＢＳの番組", s)
            ' 日本テレビ is no longer marked, and the second BS program starts twenty minutes from now,
            ' so neither title may appear; only programs on air now are listed.
            Assert.DoesNotContain("日テレの番組", s)
            Assert.DoesNotContain("ＢＳの次の番組", s)
        Finally
            Finish(f)
        End Try
    End Sub
End Class
