'おまかせ：キーワードの追加・修正・削除・移動と自動予約
Public Class KeywordTests
    <Fact>
    Public Sub KeywordsReserveMatchingProgramsOnCheckedStations_AndLogOverlaps()
        Clean()
        Settings("WELLAREL-T100", {"ＮＨＫ総合", "日本テレビ", "テレビ朝日"}, {})
        Cache(ProgramAt(1, "ＮＨＫ総合", Tomorrow(10), 60, "朝のニュース"), ProgramAt(1, "ＮＨＫ総合", Tomorrow(12), 60, "ドラマ", setumei:="ニュースキャスター役"),
              ProgramAt(2, "日本テレビ", Tomorrow(10, 30), 60, "ニュース特集"), ProgramAt(3, "テレビ朝日", Tomorrow(14), 60, "夕方のニュース"))
        Dim f = Start()
        Try
            ' Unchecking the third station, テレビ朝日, keeps its 夕方のニュース out of keyword reservations.
            f.CheckedListBox1.SetItemChecked(2, False)
            f.TabControl1.SelectTab(3)
            f.Word.Text = "ニュース"
            Press(f.Button2)
            ' Only the 10:00 news on channel 1 is reserved, and column 10 keeps the matching
            ' keyword. ニュース特集 overlaps it from 10:30, so it is only logged in TextBox2 and the
            ' reservation tab is marked ！. ドラマ matches only in its description and is skipped.
            Assert.Equal({Row(1, Tomorrow(10), 60, "朝のニュース")}, Rows(f))
            Assert.Equal("ニュース", f.YoyakuList.Items(0).SubItems(10).Text)
            Assert.Equal("！", f.TabControl1.TabPages(2).Text)
            Assert.Contains("ニュース特集", f.TextBox2.Text)
            Assert.Contains("（予約済み）と重なります！", f.TextBox2.Text)

            ' With CheckBox2 checked the description is searched too, so the menu's automatic run
            ' adds ドラマ.
            f.CheckBox2.Checked = True
            f.キーワード自動予約ToolStripMenuItem.PerformClick()
            Assert.Equal(Row(1, Tomorrow(12), 60, "ドラマ"), Rows(f)(1))

            ' Enter adds 夕方 at the end, and Button4 moves the selected second word up. The list
            ' after Button5 and Button7 shows that 夕方 was overwritten by 特集 rather than a word
            ' being added.
            f.Word.Text = "夕方"
            Run(f, "Word_KeyPress", f.Word, New KeyPressEventArgs(ChrW(13)))
            f.Word_List.SelectedIndex = 1
            Press(f.Button4)
            Assert.Equal({"夕方", "ニュース"}, f.Word_List.Items.Cast(Of String))
            Press(f.Button5)
            f.Word.Text = "特集"
            Press(f.Button7)
            Assert.Equal({"ニュース", "特集"}, f.Word_List.Items.Cast(Of String))
            f.Word_List.SelectedIndex = 0
            ' Button3 removes the selected first word.
            Press(f.Button3)
            Assert.Equal({"特集"}, f.Word_List.Items.Cast(Of String))
        Finally
            Finish(f)
        End Try
    End Sub
End Class
