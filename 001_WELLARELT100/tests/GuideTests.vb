'番組表：ダウンロード、絞り込み、検索
Public Class GuideTests
    <Fact>
    Public Sub Download_FirstFillsTheChannelLists_ThenWritesTheCache()
        Clean()
        ' With no stations set, the first download only fills the channel boxes from the page and
        ' asks for setup in the title. OK is queued for the message it shows, and no cache is
        ' written yet.
        Answer(DialogResult.OK)
        Dim f = Start()
        Try
            ChartPage("ＮＨＫ総合", "101024", (5, "ニュース", "今日の", "100000"), (35, "ドラマ", "第1話", "103000"), (65, "最後", "", "100000"))
            Press(f.DL_Button)
            Assert.Equal({"-", "ＮＨＫ総合"}, f.Ch_set_1.Items.Cast(Of String))
            Assert.Equal("チャンネルを設定して、ダウンロードしてください", f.Text)
            Assert.False(File.Exists(Path.Combine(DataDir, "v25_Cache.txt")))

            ' Placing the station in Ch_set_2 is what makes its cache lines start with channel
            ' number 02.
            f.Ch_set_2.SelectedItem = "ＮＨＫ総合"
            f.DL_Time.SelectedItem = "2日分" '1ページ目は番組なし、2ページ目はリンクのない放送休止から
            ChartPage("ＮＨＫ総合", "101024", (5, "ニュース", "今日の", "100000"), (35, "ドラマ", "第1話", "103000"), (65, "最後", "", "100000"))
            ' A 放送休止 cell without a link goes in front of page 2, and page 1 becomes a page with
            ' no schedule. The download must pass over both, so the cache holds exactly the two
            ' programs.
            File.WriteAllText(Path.Combine(DataDir, "DownLoad_1.txt"), "<div class=""cell-schedule cell-genre-100000""><span class=""schedule-title C"">放送休止</span><div class=""utileListIcon icon3""></div></div>" & vbLf & File.ReadAllText(Path.Combine(DataDir, "DownLoad_0.txt")))
            File.WriteAllText(Path.Combine(DataDir, "DownLoad_0.txt"), "<html><body>メンテナンス中</body></html>")
            Press(f.DL_Button)
            ' After a download that finds programs, the channel boxes lock and the station joins
            ' the checked list.
            Assert.False(f.Ch_set_1.Enabled)
            Assert.Equal({"ＮＨＫ総合"}, f.CheckedListBox1.Items.Cast(Of String))
            Dim cache = File.ReadAllLines(Path.Combine(DataDir, "v25_Cache.txt"))
            Assert.Equal(2, cache.Length)
            ' Each cache line is ■-separated: channel number, date, station, start, end and genre
            ' code. Here that is the program from now+5 to now+35 minutes.
            Assert.StartsWith("02■" & Now.AddMinutes(5).ToString("yyyy/MM/dd") & "■ＮＨＫ総合■" & Now.AddMinutes(5).ToString("HH:mm") & "■" & Now.AddMinutes(35).ToString("HH:mm") & "■100000", cache(0))
            Assert.Equal({"ニュース", "ドラマ"}, Titles(f.BangumiList))
        Finally
            Finish(f)
        End Try
    End Sub

    <Fact>
    Public Sub ProgramList_DayGenreThreeLinesAndSearchFilters()
        Clean()
        Settings("WELLAREL-T100", {"ＮＨＫ総合", "日本テレビ"}, {})
        ' Channel 1 gets five one-hour programs tomorrow from 10:00, with Ｎ0 in genre 100000 and
        ' the rest in 103000. Channel 2 gets a program today and a movie tomorrow.
        Dim l As New List(Of String)
        For i = 0 To 4
            l.Add(ProgramAt(1, "ＮＨＫ総合", Tomorrow(10 + i), 60, "Ｎ" & i, If(i = 0, "100000", "103000")))
        Next
        l.Add(Program(2, "日本テレビ", 5, 30, "今日の番組", "105000"))
        l.Add(ProgramAt(2, "日本テレビ", Tomorrow(10), 60, "映画の時間", "106000", "名作"))
        Cache(l.ToArray())
        Dim f = Start()
        Try
            ' The three-line view keeps at most the first three programs of each station, so Ｎ3
            ' and Ｎ4 drop out.
            f.Combo_jan.SelectedItem = "全て（3行表示）"
            Assert.Equal({"Ｎ0", "Ｎ1", "Ｎ2", "今日の番組", "映画の時間"}, Titles(f.BangumiList))
            f.Combo_jan.SelectedItem = "ドラマ"
            Assert.Equal({"Ｎ1", "Ｎ2", "Ｎ3", "Ｎ4"}, Titles(f.BangumiList))
            f.Combo_jan.SelectedItem = "全て（ニュース除く）"
            ' Index 1 of the day box gives today, where only 今日の番組 airs; Ｎ0 is the only program in
            ' the excluded genre.
            f.Combo_Hi.SelectedIndex = 1
            Assert.Equal({"今日の番組"}, Titles(f.BangumiList))
            f.Combo_Hi.SelectedItem = "全て"

            ' Clicking Label32 swaps the genre box for a search box. Enter and Serch_Btn both
            ' search, and 名作 is found although it is no title, because it was given only as the
            ' movie's last argument.
            Click(f.Label32)
            Assert.Equal("検 索", f.Label32.Text)
            f.Serch_Box.Text = "名作"
            Run(f, "Serch_Box_KeyPress", f.Serch_Box, New KeyPressEventArgs(ChrW(13)))
            Assert.Equal({"映画の時間"}, Titles(f.BangumiList))
            f.Serch_Box.Text = "Ｎ3"
            Press(f.Serch_Btn)
            Assert.Equal({"Ｎ3"}, Titles(f.BangumiList))
            ' Switching back brings the genre filter back. 全て（ニュース除く） is still chosen, so six of
            ' the seven programs show, all but Ｎ0.
            Click(f.Label32)
            Assert.Equal("ジャンル", f.Label32.Text)
            Assert.Equal(6, f.BangumiList.Items.Count)
        Finally
            Finish(f)
        End Try

        '欠けた行はエラーとして出し、一覧はそのまま描かれる
        Cache(ProgramAt(1, "ＮＨＫ総合", Tomorrow(10), 60, "Ｎ0"), "01■" & Tomorrow(11).ToString("yyyy/MM/dd") & "■ＮＨＫ総合■11:00■12:00■103000")
        ' The hand-written second line stops after the genre code and has no title.
        f = Start()
        Try
            Assert.Contains("番組表 エラー！", f.TextBox2.Text)
            ' DoEvents lets the list paint, so a row height above zero shows that the rows were
            ' laid out despite the bad line.
            Application.DoEvents()
            Assert.True(f.BangumiList.Items(0).Bounds.Height > 0)
        Finally
            Finish(f)
        End Try
    End Sub
End Class
