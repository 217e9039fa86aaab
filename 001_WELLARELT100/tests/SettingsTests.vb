'設定：v35_Set.txt の保存と読み込み、旧 v25_Set.txt
Public Class SettingsTests
    ''' <summary>
    ''' Every value is turned into a string so that Assert.Equal compares the two snapshots element
    ''' by element. The first grid row is joined as "TAB_2" and the words are joined with commas, so
    ''' a lost cell or word changes exactly one element.
    ''' </summary>
    Private Shared Function Snapshot(f As Form1) As String()
        Return {f.Kisyu.Text, f.GaibuMei.Text, f.Oto.Checked, f.CheckBox2.Checked, f.iepg_auto.Checked, f.NumericUpDown1.Value, f.NumericUpDown2.Value, f.NumericUpDown3.Value,
                f.DGrid_hyo(0, 0).Value & "_" & f.DGrid_hyo(1, 0).Value, f.Ken_set1.Text, f.Ken_set2.Text, f.DL_Time.Text, f.Ch_No_3.Text, f.TimeUD.Value, f.Combo_jan.Text, f.Combo_Hi.Text,
                f.NumericUpDown4.Value, f.CheckBox3.Checked, f.Toguru.SelectedIndex, f.TextBox4.Text, f.TextBox3.Text, f.CheckBox4.Checked, f.Ch_set_2.Text, f.BS_set_1.Text,
                String.Join(",", f.Word_List.Items.Cast(Of String)), f.CheckedListBox1.GetItemChecked(1)}.Select(Function(x) x.ToString()).ToArray()
    End Function

    <Fact>
    Public Sub EverySettingSurvivesASaveAndARestart()
        Clean()
        Settings("WELLAREL-T100", {"ＮＨＫ総合", "日本テレビ"}, {"ＢＳ日テレ"})
        Cache(Program(1, "ＮＨＫ総合", 5, 30, "番組"))
        For Each q In {"XP", "SP", "LP"}
            File.WriteAllText(Path.Combine(DataDir, "ffmpeg_" & q & ".txt"), "-y -f lavfi -i testsrc")
        Next
        Dim f = Start()
        Dim before As String()
        Try
            ' The model is changed away from the "WELLAREL-T100" given to Settings. A match after
            ' the restart therefore proves that the changed value, not the seeded one, was stored.
            f.Kisyu.SelectedItem = "WELLAREL-BT200"
            f.GaibuMei.Text = "外部"
            f.Oto.Checked = True
            f.CheckBox2.Checked = True
            f.iepg_auto.Checked = True
            f.NumericUpDown1.Value = 2.5D : f.NumericUpDown2.Value = 0.4D : f.NumericUpDown3.Value = 0.7D
            f.DGrid_hyo.Rows.Add() : f.DGrid_hyo(0, 0).Value = "TAB" : f.DGrid_hyo(1, 0).Value = "2"
            f.Ken_set1.SelectedItem = "大阪" : f.Ken_set2.SelectedItem = "京都" : f.DL_Time.SelectedItem = "3日分"
            Click(f.Ch_No_3)
            f.TimeUD.Value = 7
            f.Combo_jan.SelectedItem = "映画"
            f.Combo_Hi.SelectedIndex = 1
            f.NumericUpDown4.Value = 10
            f.CheckBox3.Checked = True
            f.Toguru.SelectedIndex = 1
            f.TextBox4.Text = "/usr/bin/ffmpeg" : f.TextBox3.Text = Path.GetTempPath() : f.CheckBox4.Checked = True
            f.Word_List.Items.Add("映画")
            f.CheckedListBox1.SetItemChecked(1, False)
            before = Snapshot(f)
        Finally
            Finish(f)
        End Try
        f = Start()
        Try
            Assert.Equal(before, Snapshot(f))
        Finally
            Finish(f)
        End Try
    End Sub

    <Fact>
    Public Sub TheOldSettingsFileIsRead()
        Clean()
        ' One value per line. Entry 43 is built from 24 items: i=0 gives "1 :", i=1 gives "2 ★"
        ' and i=13 gives "2 :" because (13 Mod 12)+1 = 2. The assertion then expects "2 ★" in
        ' Ch_No_2.
        Dim lines = {"WELLAREL-BT200", "ＮＨＫ総合,ＢＳ日テレ,", "ＮＨＫ総合", "-", "-", "-", "-", "-", "-", "-", "-", "-", "-", "-",
            "ＢＳ日テレ", "-", "-", "-", "-", "-", "-", "-", "-", "-", "-", "-", "1", "外部", "■,□,", "ニュース,", "1", "0", "2", "1", "1", "ENTER_1　,　", "", "", "0",
            "大阪", "-", "2日分", "0", String.Join(",", Enumerable.Range(0, 24).Select(Function(i) If(i = 1, "2 ★", ((i Mod 12) + 1) & " :"))) & ",", "5", "全て", "ドラマ", "8"}
        File.WriteAllLines(Path.Combine(DataDir, "v25_Set.txt"), lines)
        Dim f = Start()
        Try
            Assert.Equal({"WELLAREL-BT200", "ＮＨＫ総合", "ＢＳ日テレ", "True", "外部", "True", "False", "ニュース", "True", "ENTER", "大阪", "2日分", "2 ★", "5", "ドラマ", "8"},
                         {f.Kisyu.Text, f.Ch_set_1.Text, f.BS_set_1.Text, f.Oto.Checked.ToString(), f.GaibuMei.Text, f.CheckedListBox1.GetItemChecked(0).ToString(), f.CheckedListBox1.GetItemChecked(1).ToString(),
                          f.Word_List.Items(0).ToString(), f.CheckBox2.Checked.ToString(), f.DGrid_tei(0, 0).Value.ToString(), f.Ken_set1.Text, f.DL_Time.Text, f.Ch_No_2.Text, f.TimeUD.Value.ToString(), f.Combo_jan.Text, f.NumericUpDown4.Value.ToString()})
        Finally
            Finish(f)
        End Try

        '自動ＤＬの行で終わる古いファイル：その先の予約も読まれる
        Clean()
        ' Take(43) keeps entries 0 to 42. This drops the 24-item list and the four values after
        ' it, so the file stops at the "0" that follows "2日分".
        File.WriteAllLines(Path.Combine(DataDir, "v25_Set.txt"), lines.Take(43))
        Reservations(Reservation("地", 1, Tomorrow(10), 30, "番組"))
        f = Start()
        Try
            Assert.Equal({"WELLAREL-BT200", "大阪", "番組"}, {f.Kisyu.Text, f.Ken_set1.Text, f.YoyakuList.Items(0).SubItems(8).Text})
        Finally
            Finish(f)
        End Try
    End Sub
End Class
