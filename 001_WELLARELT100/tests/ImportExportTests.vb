'番組表データと予約のインポート・エクスポート（右クリックのメニュー）
Public Class ImportExportTests
    <Fact>
    Public Sub CacheAndReservationsGoOutAndComeIn()
        Clean()
        Settings("WELLAREL-T100", {"ＮＨＫ総合"}, {})
        Cache(Program(1, "ＮＨＫ総合", 5, 30, "今の番組"))
        Reservations(Reservation("地", 1, Tomorrow(10), 30, "予約した番組"))
        ' Files pass through a desktop folder that is made empty before the run and deleted in
        ' Finally.
        Dim folder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Desktop), "wellarel_test_export")
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Directory.CreateDirectory(folder)
        Dim f = Start()
        Try
            ' Each AnswerFile comes just before the menu click whose dialog it answers. The
            ' imports below show that the ...1 item handles the cache and the other item handles
            ' the reservations.
            AnswerFile(folder)
            f.エクスポートToolStripMenuItem1.PerformClick()
            AnswerFile(folder)
            f.エクスポートToolStripMenuItem.PerformClick()
            Assert.Contains("今の番組", File.ReadAllText(Path.Combine(folder, "v25_Cache.txt")))
            Assert.Contains("予約した番組", File.ReadAllText(Path.Combine(folder, "v25_Yoyaku.txt")))

            ' The exported files are overwritten with one new program and one new reservation, and
            ' importing them must replace what both lists held.
            File.WriteAllLines(Path.Combine(folder, "v25_Cache.txt"), {Program(1, "ＮＨＫ総合", 5, 30, "取り込んだ番組")})
            File.WriteAllLines(Path.Combine(folder, "v25_Yoyaku.txt"), {Reservation("地", 1, Tomorrow(11), 30, "取り込んだ予約")})
            AnswerFile(Path.Combine(folder, "v25_Cache.txt"))
            f.インポートToolStripMenuItem1.PerformClick()
            AnswerFile(Path.Combine(folder, "v25_Yoyaku.txt"))
            f.インポートToolStripMenuItem.PerformClick()
            Assert.Equal({"取り込んだ番組"}, Titles(f.BangumiList))
            Assert.Equal({"取り込んだ予約"}, Titles(f.YoyakuList))
            ' The imported reservation is scheduled as well. The task XML's start boundary is 2
            ' minutes and 20 seconds before its 11:00 start, i.e. 10:57:40 tomorrow.
            Assert.True(Eventually(Function() Log("schtasks.xml").Contains("<StartBoundary>" & Tomorrow(11).AddSeconds(-20).AddMinutes(-2).ToString("yyyy-MM-ddTHH:mm:ss"))))
        Finally
            Finish(f)
            Directory.Delete(folder, True)
        End Try
    End Sub
End Class
