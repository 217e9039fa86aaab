'番組表の設定（Form6）：除外ワードと説明の文字数が次のダウンロードから効く
Public Class GuideSettingsTests
    <Fact>
    Public Sub Form6_ExcludedWordsAndCutAreUsedByTheNextDownload()
        Clean()
        Settings("WELLAREL-T100", {"ＮＨＫ総合"}, {})
        Dim f = Start()
        Try
            Press(f.Button13)
            Dim f6 = Application.OpenForms.OfType(Of Form6)().Single()
            Assert.Equal("カットなし", f6.Cut.SelectedItem)
            ' The cut choice and the excluded words are saved together in v23_jogai.txt, with the
            ' cut choice on the first line and one word per line after it.
            f6.Cut.SelectedItem = "30文字でカット"
            f6.Jogai.Text = "通販" & vbCrLf
            f6.Button1.PerformClick()
            Assert.Equal({"30文字でカット", "通販"}, File.ReadAllLines(Path.Combine(DataDir, "v23_jogai.txt"), SJIS))

            ' Two titles contain 通販 and go to 除外した番組.txt instead of the list. As in the other
            ' guide pages, the last entry is not listed. ニュース's 35-character description is cut to
            ' its first 30 characters plus two dots.
            ChartPage("ＮＨＫ総合", "101024", (5, "テレビ通販", "", "115000"), (20, "ニュース", "あいうえおかきくけこさしすせそたちつてとなにぬねのはひふへほまみむめも", "100000"),
                      (35, "通販番組", "買い物", "115000"), (65, "最後", "", "100000"))
            Run(f, "DL_GO")
            Assert.Equal({"ニュース"}, f.BangumiList.Items.Cast(Of ListViewItem).Select(Function(x) x.SubItems(8).Text))
            Assert.Equal("あいうえおかきくけこさしすせそたちつてとなにぬねのはひふへほ..", f.BangumiList.Items(0).SubItems(9).Text)
            Dim log = File.ReadAllText(Path.Combine(DataDir, "除外した番組.txt"), SJIS)
            Assert.Contains("テレビ通販", log)
            Assert.Contains("通販番組", log)
        Finally
            Finish(f)
        End Try
    End Sub
End Class
