'ＣＨ・設定タブ：ロック、初期化、機種
Public Class ChannelSettingsTests
    <Fact>
    Public Sub ChannelLocks_Reset_AndModelChange()
        Clean()
        Settings("WELLAREL-BT200", {"ＮＨＫ総合"}, {"ＢＳ日テレ"})
        Cache(Program(1, "ＮＨＫ総合", 5, 30, "番組"))
        Reservations(Reservation("BS", 1, Tomorrow(10), 30, "ＢＳの番組"))
        Dim f = Start()
        Try
            ' Yes is queued as the dialog answer before Label5 is clicked. The click unlocks the
            ' terrestrial channel boxes while the BS boxes stay locked, and a second click locks
            ' them again.
            Answer(DialogResult.Yes)
            Click(f.Label5)
            Assert.True(f.Ch_set_12.Enabled)
            Assert.False(f.BS_set_1.Enabled)
            Click(f.Label5)
            Assert.False(f.Ch_set_12.Enabled)
            ' With No as the answer, clicking Label57 leaves the BS boxes locked.
            Answer(DialogResult.No)
            Click(f.Label57)
            Assert.False(f.BS_set_12.Enabled)

            ' While roc is checked the model box cannot be changed.
            f.roc.Checked = True
            Assert.False(f.Kisyu.Enabled)
            f.roc.Checked = False
            ' Switching to WELLAREL-T100 disables Ti and Bs and empties the reservation list,
            ' while the old reservations are kept in v25_Yoyaku.bak.
            f.Kisyu.SelectedItem = "WELLAREL-T100"
            Assert.False(f.Ti.Enabled)
            Assert.False(f.Bs.Enabled)
            Assert.Equal(0, f.YoyakuList.Items.Count)
            Assert.Contains("ＢＳの番組", File.ReadAllText(Path.Combine(DataDir, "v25_Yoyaku.bak")))

            ' A one-line model file is written before the reset. After Syokika the channel boxes
            ' hold only "-" and are editable again, the checked station list and the cache are
            ' gone, and a schtasks delete of the WELLAREL-BT200 task is logged.
            File.WriteAllText(Path.Combine(Dir, "WELLAREL-T100.xml"), "    <Date>x</Date>" & vbCrLf, Text.Encoding.Unicode)
            Answer(DialogResult.Yes)
            Press(f.Syokika)
            Assert.Equal({"-"}, f.Ch_set_1.Items.Cast(Of String))
            Assert.True(f.Ch_set_1.Enabled)
            Assert.Equal(0, f.CheckedListBox1.Items.Count)
            Assert.False(File.Exists(Path.Combine(DataDir, "v25_Cache.txt")))
            Assert.True(Eventually(Function() Log("schtasks.log").Contains("/delete /f /tn WELLAREL-BT200")))
        Finally
            Finish(f)
        End Try
    End Sub
End Class
