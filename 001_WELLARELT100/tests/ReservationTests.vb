'予約：番組表から追加、重なり（Form3 / Form4）、手動予約（Form5）、予約一覧の操作
Public Class ReservationTests
    ''' <summary>
    ''' Reservation Ａ goes on channel 1 and a single guide program Ｂ on channel 2, with Ｂ already
    ''' selected, so Yoyaku_Button tries to add Ｂ against Ａ. The caller must call Finish.
    ''' </summary>
    Private Function WithA(aStart As Date, aMinutes As Integer, bStart As Date, bMinutes As Integer) As Form1
        Clean()
        Settings("WELLAREL-T100", {"ＮＨＫ総合", "日本テレビ"}, {})
        Reservations(Reservation("地", 1, aStart, aMinutes, "Ａ"))
        Cache(ProgramAt(2, "日本テレビ", bStart, bMinutes, "Ｂ"))
        Dim f = Start()
        Pick(f, f.BangumiList, 0)
        Return f
    End Function

    <Fact>
    Public Sub SelectingAProgramFillsTheFields_AndDoubleClickAddsIt_AcrossTheYearTurn()
        Clean()
        Settings("WELLAREL-T100", {"ＮＨＫ総合", "日本テレビ"}, {})
        ' A 23:30–00:30 program on 31 December checks the year turn: the end columns must read the
        ' next year and 01/01.
        Dim st = New Date(Today.Year, 12, 31, 23, 30, 0)
        Cache(ProgramAt(2, "日本テレビ", st, 60, "年越し"))
        Dim f = Start()
        Try
            Pick(f, f.BangumiList, 0)
            ' Selecting the program fills wave, channel, date, start, end and title, and the end
            ' shows 00:30 with no date.
            Assert.Equal({"地", "2", "12/31", "23:30", "00:30", "年越し"}, {f.TiBs.Text, f.Ch.Text, f.Niti.Text, f.DTP11.Value.ToString("HH:mm"), f.DTP12.Value.ToString("HH:mm"), f.Pro.Text})
            ' The add handler is called with the guide list as sender.
            Run(f, "Yoyaku_Button_Click", f.BangumiList, EventArgs.Empty)
            Dim r = f.YoyakuList.Items(0)
            Assert.Equal({Today.Year & "", "12/31", "23:30", Today.Year + 1 & "", "01/01", "00:30"}, {r.SubItems(2).Text, r.SubItems(3).Text, r.SubItems(4).Text, r.SubItems(5).Text, r.SubItems(6).Text, r.SubItems(7).Text})
            ' The header totals the reserved time, one hour here.
            Assert.Equal("予約リスト　（ トータル 1時間0分 ）", f.Label22.Text)
            Assert.Contains("年越し", File.ReadAllText(Path.Combine(DataDir, "v25_Yoyaku.txt")))
        Finally
            Finish(f)
        End Try
    End Sub

    <Fact>
    Public Sub PartialOverlap_Form3_DeleteAndAdd_OrTrimAndAdd()
        ' Ａ 10:00–11:00 and Ｂ 10:30–11:30 overlap in part, so Form3 opens showing both titles. Its
        ' Button1 deletes Ａ and adds Ｂ.
        Dim f = WithA(Tomorrow(10), 60, Tomorrow(10, 30), 60)
        Try
            Press(f.Yoyaku_Button)
            Dim f3 = OpenForm(Of Form3)()
            Assert.Equal({"Ａ", "Ｂ"}, {f3.Pro1.Text, f3.Pro2.Text})
            f3.Button1.PerformClick()
            Assert.Equal({Row(2, Tomorrow(10, 30), 60, "Ｂ")}, Rows(f))
        Finally
            Finish(f)
        End Try

        ' Button2 keeps Ａ whole and trims Ｂ to start at Ａ's end, giving 11:00–11:30.
        f = WithA(Tomorrow(10), 60, Tomorrow(10, 30), 60)
        Try
            Press(f.Yoyaku_Button)
            OpenForm(Of Form3)().Button2.PerformClick()
            Assert.Equal({Row(1, Tomorrow(10), 60, "Ａ"), Row(2, Tomorrow(11), 30, "Ｂ")}, Rows(f))
        Finally
            Finish(f)
        End Try
    End Sub

    'ＡをＢに重ねて Form4 の「長い番組を分割する」を押した後の予約一覧
    Private Function AfterSplit(aStart As Date, aMinutes As Integer, bStart As Date, bMinutes As Integer) As String()
        ' The rows reach the caller although Finally closes the form, because the Return value is
        ' evaluated before Finally runs.
        Dim f = WithA(aStart, aMinutes, bStart, bMinutes)
        Try
            Press(f.Yoyaku_Button)
            OpenForm(Of Form4)().Button3.PerformClick()
            Return Rows(f)
        Finally
            Finish(f)
        End Try
    End Function

    <Fact>
    Public Sub ContainingOverlap_Form4_ReplaceOrSplit()
        ' Ａ 10:00–12:00 contains Ｂ 10:30–11:00, so Form4 opens. Its Button2 replaces Ａ with Ｂ.
        Dim f = WithA(Tomorrow(10), 120, Tomorrow(10, 30), 30)
        Try
            Press(f.Yoyaku_Button)
            OpenForm(Of Form4)().Button2.PerformClick()
            Assert.Equal({Row(2, Tomorrow(10, 30), 30, "Ｂ")}, Rows(f))
        Finally
            Finish(f)
        End Try

        ' Splitting cuts Ａ around Ｂ: 10:00–10:30, then Ｂ, then the rest of Ａ from 11:00 to 12:00,
        ' 60 minutes.
        Assert.Equal({Row(1, Tomorrow(10), 30, "Ａ"), Row(2, Tomorrow(10, 30), 30, "Ｂ"), Row(1, Tomorrow(11), 60, "Ａ")}, AfterSplit(Tomorrow(10), 120, Tomorrow(10, 30), 30))
        '日をまたぐＡ（22:00-02:00）の分割：Ｂが 23:00 の日、Ｂが 0:30 の日
        Assert.Equal({Row(1, Tomorrow(22), 60, "Ａ"), Row(2, Tomorrow(23), 30, "Ｂ"), Row(1, Tomorrow(23, 30), 150, "Ａ")}, AfterSplit(Tomorrow(22), 240, Tomorrow(23), 30))
        ' With Ｂ at 23:00 the second part of Ａ is 23:30–02:00, 150 minutes. Tomorrow(24, 30) is
        ' 00:30 the day after, so Ａ becomes 22:00–00:30 and 01:00–02:00.
        Assert.Equal({Row(1, Tomorrow(22), 150, "Ａ"), Row(2, Tomorrow(24, 30), 30, "Ｂ"), Row(1, Tomorrow(25), 60, "Ａ")}, AfterSplit(Tomorrow(22), 240, Tomorrow(24, 30), 30))
    End Sub

    '予約Ａ（明日 10:00-11:00）の時間を修正してＢ（12:00-13:00）に重ねる。番組表は 10 番組
    Private Function EditOntoB(startAt As Date, stopAt As Date) As Form1
        ' Ａ is on channel 1 and Ｂ on channel 2. The ten guide programs follow each other at
        ' half-hour steps, so a count of ten shows the guide was not rebuilt.
        Clean()
        Settings("WELLAREL-T100", {"ＮＨＫ総合", "日本テレビ"}, {})
        Reservations(Reservation("地", 1, Tomorrow(10), 60, "Ａ"), Reservation("地", 2, Tomorrow(12), 60, "Ｂ"))
        Cache(Enumerable.Range(0, 10).Select(Function(i) Program(2, "日本テレビ", 30 + 30 * i, 30, "番組" & i)).ToArray())
        Dim f = Start()
        Pick(f, f.YoyakuList, 0)
        ' The ReservationList test shows that only the time of the pickers is used, so the edited
        ' Ａ stays on tomorrow's date.
        f.DTP21.Value = startAt
        f.DTP22.Value = stopAt
        Press(f.Button6)
        Return f
    End Function

    'キャンセルの後：予約は元のまま（保存も）、番組表もそのまま
    Private Sub AssertUnchanged(f As Form1)
        ' The list and guide are read before Finish closes the form. The saved file is checked
        ' afterwards and sorted so that line order does not matter.
        Try
            Assert.Equal({Row(1, Tomorrow(10), 60, "Ａ"), Row(2, Tomorrow(12), 60, "Ｂ")}, Rows(f))
            Assert.Equal(10, f.BanData.Items.Count)
        Finally
            Finish(f)
        End Try
        Assert.Equal({Reservation("地", 1, Tomorrow(10), 60, "Ａ"), Reservation("地", 2, Tomorrow(12), 60, "Ｂ")}, File.ReadAllLines(Path.Combine(DataDir, "v25_Yoyaku.txt")).OrderBy(Function(x) x))
    End Sub

    <Fact>
    Public Sub EditOverlapping_CancelInForm3_KeepsTheReservationAndTheGuide()
        ' Ａ moved to 10:00–12:30 overlaps Ｂ 12:00–13:00 in part, so Form3 opens, and its Button3
        ' cancels.
        Dim f = EditOntoB(Tomorrow(10), Tomorrow(12, 30))
        OpenForm(Of Form3)().Button3.PerformClick()
        AssertUnchanged(f)
    End Sub

    <Fact>
    Public Sub EditContaining_CancelInForm4_KeepsTheReservationAndTheGuide()
        ' Ａ moved to 11:30–13:30 contains Ｂ, so Form4 opens, and its Button1 cancels.
        Dim f = EditOntoB(Tomorrow(11, 30), Tomorrow(13, 30))
        OpenForm(Of Form4)().Button1.PerformClick()
        AssertUnchanged(f)
    End Sub

    <Fact>
    Public Sub ManualReservation_Form5_KeepsItsHistory()
        Clean()
        Settings("WELLAREL-T100", {"ＮＨＫ総合", "日本テレビ"}, {})
        Dim f = Start()
        Try
            ' With an empty guide, Yoyaku_Button opens Form5 for a manual entry.
            Press(f.Yoyaku_Button)
            Dim f5 = OpenForm(Of Form5)()
            f5.Ch.SelectedItem = "2"
            ' Niti index 1 gives tomorrow, and only the picker times reach the row, so the 2020
            ' date is ignored.
            f5.Niti.SelectedIndex = 1
            f5.Pro.Text = "手動の番組"
            f5.DTP11.Value = #1/1/2020 10:00:00 AM#
            f5.DTP12.Value = #1/1/2020 11:00:00 AM#
            f5.Button1.PerformClick()
            Assert.Equal({Row(2, Tomorrow(10), 60, "手動の番組")}, Rows(f))
            ' The entry is also saved to v11_Manual.txt as wave, channel, start, end and title
            ' joined by <>. Button11 reopens Form5, where picking the title from that history
            ' fills the channel and times back in.
            Assert.Equal({"地 <> 2 <> 10:00 <> 11:00 <> 手動の番組"}, File.ReadAllLines(Path.Combine(DataDir, "v11_Manual.txt")))

            Press(f.Button11)
            f5 = OpenForm(Of Form5)()
            f5.Pro.SelectedItem = "手動の番組"
            Assert.Equal({"2", "10:00", "11:00"}, {f5.Ch.Text, f5.DTP11.Value.ToString("HH:mm"), f5.DTP12.Value.ToString("HH:mm")})
            f5.Close()
        Finally
            Finish(f)
        End Try
    End Sub

    <Fact>
    Public Sub ReservationList_EditExtendQualityDeleteAndWeekly()
        Clean()
        Settings("WELLAREL-T100", {"ＮＨＫ総合", "日本テレビ"}, {})
        ' Templates, an ffmpeg path and a folder are set up before the quality buttons are used.
        For Each q In {"XP", "SP", "LP"}
            File.WriteAllText(Path.Combine(DataDir, "ffmpeg_" & q & ".txt"), "-y -f lavfi -i testsrc")
        Next
        Reservations(Reservation("地", 1, Tomorrow(10), 60, "Ａ"), Reservation("地", 2, Tomorrow(20), 30, "[毎週]Ｂ"))
        Dim f = Start()
        Try
            f.TextBox4.Text = "/usr/bin/ffmpeg"
            f.TextBox3.Text = Path.GetTempPath()
            Run(f, "ffmpegFile_Go")
            Pick(f, f.YoyakuList, 0)
            f.TextBox1.Text = "Ａ改"
            ' Moving the start to 9:30 keeps the end at 11:00, so Ａ改 grows to 90 minutes and the
            ' total becomes 1:30 plus 0:30, which is 2 hours.
            f.DTP21.Value = #1/1/2020 9:30:00 AM#
            Press(f.Button6)
            Assert.Equal({Row(1, Tomorrow(9, 30), 90, "Ａ改"), Row(2, Tomorrow(20), 30, "[毎週]Ｂ")}, Rows(f))
            Assert.Equal("予約リスト　（ トータル 2時間0分 ）", f.Label22.Text)

            Pick(f, f.YoyakuList, 0)
            ' Button21 adds a separate 10-minute [10分延長] reservation on the same channel starting
            ' when the selected one ends.
            Press(f.Button21)
            Assert.Equal(Row(1, Tomorrow(11), 10, "[10分延長]"), Rows(f)(1))

            Pick(f, f.YoyakuList, 0)
            ' After Button16 and Button18 the title carries the [LP] prefix.
            Press(f.Button16)
            Press(f.Button18)
            Assert.Equal("[LP]Ａ改", f.YoyakuList.Items(0).SubItems(8).Text)

            ' Deleting the [毎週] reservation with the Delete key adds it again seven days later, at
            ' the end of the list.
            Pick(f, f.YoyakuList, 2)
            Run(f, "YoyakuList_KeyUp", f.YoyakuList, New KeyEventArgs(Keys.Delete))
            Assert.Equal(Row(2, Tomorrow(20).AddDays(7), 30, "[毎週]Ｂ"), Rows(f).Last())

            ' Button1 with Yes deletes the selected first row, leaving two.
            Pick(f, f.YoyakuList, 0)
            Answer(DialogResult.Yes)
            Press(f.Button1)
            Assert.Equal(2, f.YoyakuList.Items.Count)
        Finally
            Finish(f)
        End Try
    End Sub
End Class
