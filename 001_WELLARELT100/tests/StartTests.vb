''' <summary>
''' Checks what Form1 shows after starting and what it leaves behind after closing. The start test
''' seeds settings, cached programs and a reservation, then reads them back from the channel, word,
''' reservation, genre and program lists. The first-run test starts with no seeded settings, expects
''' exactly one Form0 dialog and then the channel tab. That run must leave v35_Set.txt behind after
''' Finish. The tray test toggles visibility with two double-clicks, then closes the form and checks
''' that the setting is saved, iepg.tvpi is removed and a past-dated task is registered.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub Start_ShowsSettingsReservationsAndCachedPrograms()
        Clean()
        Settings("WELLAREL-T100", {"ＮＨＫ総合", "日本テレビ"}, {}, "[ワード]:ニュース,", "[フィルター.ジャンル]:バラエティー")
        ' With a start offset of -60 and a length of 30, the first program has already ended,
        ' while the one at -10 is still on air. Only "放送中" is expected in BangumiList, so both the
        ' ended program and the later channel-2 program are left out.
        Cache(Program(1, "ＮＨＫ総合", -60, 30, "終わった番組"), Program(1, "ＮＨＫ総合", -10, 30, "放送中"), Program(2, "日本テレビ", 30, 30, "ドラマ", "103000"))
        Reservations(Reservation("地", 2, Now.AddHours(2), 30, "予約した番組"))
        Dim f = Start()
        Try
            Assert.Equal("ＮＨＫ総合", f.Ch_set_1.SelectedItem)
            Assert.Equal("ニュース", f.Word_List.Items(0))
            Assert.Equal("予約した番組", f.YoyakuList.Items(0).SubItems(8).Text)
            Assert.Equal("バラエティー", f.Combo_jan.SelectedItem)
            Assert.Equal({"放送中"}, f.BangumiList.Items.Cast(Of ListViewItem).Select(Function(x) x.SubItems(8).Text))
        Finally
            Finish(f)
        End Try
    End Sub
End Class

Public Class FirstRunTests
    <Fact>
    Public Sub FirstRun_ShowsForm0ThenTheChannelTab()
        Clean()
        ' The value returned by Answer collects the dialogs that are answered. Single() makes the
        ' test fail if zero or more than one dialog appeared.
        Dim seen = Answer(DialogResult.OK)
        Dim f = Start()
        Try
            Assert.IsType(Of Form0)(seen.Single())
            Assert.Equal("ＣＨ・設定", f.TabControl1.SelectedTab.Text)
            Assert.False(f.Syokika.Enabled)
        Finally
            Finish(f)
        End Try
        Assert.True(File.Exists(Path.Combine(DataDir, "v35_Set.txt")))
    End Sub
End Class

Public Class TrayAndCloseTests
    <Fact>
    Public Sub DoubleClickHidesAndShows_ClosingSavesAndCleansUp()
        Clean()
        Settings("WELLAREL-T100", {"ＮＨＫ総合"}, {})
        Dim f = Start()
        Dim e As New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)
        Run(f, "NotifyIcon1_MouseDoubleClick", f.NotifyIcon1, e)
        Assert.False(f.Visible)
        Run(f, "NotifyIcon1_MouseDoubleClick", f.NotifyIcon1, e)
        Assert.True(f.Visible)
        f.GaibuMei.Text = "閉じる前"
        File.WriteAllText(Path.Combine(DataDir, "iepg.tvpi"), "")
        File.WriteAllText(Path.Combine(Dir, "WELLAREL-T100.xml"), "    <Date>x</Date>" & vbCrLf, Text.Encoding.Unicode)
        Finish(f)
        Assert.False(f.NotifyIcon1.Visible)
        Assert.Contains("[外部入力名]:閉じる前", File.ReadAllText(Path.Combine(DataDir, "v35_Set.txt")))
        Assert.False(File.Exists(Path.Combine(DataDir, "iepg.tvpi")))
        Assert.True(Eventually(Function() Log("schtasks.xml").Contains("<Date>" & Now.AddDays(-2).ToString("yyyy-MM-dd"))))
    End Sub
End Class
