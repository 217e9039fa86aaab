'チューナー制御：タイマーが制御リストを実行し、スタンドインのライブラリに届く
Public Class TunerTests
    <Fact>
    Public Sub T100_TimerRunsOffOnAndChannel_AndLocksTheRemote()
        Clean()
        Settings("WELLAREL-T100", {"ＮＨＫ総合", "日本テレビ", "テレビ朝日"}, {})
        Dim st = NextStart()
        Reservations(Reservation("地", 3, st, 5, "番組"))
        Dim f = Start()
        f.TabControl1.SelectTab(6)
        Try
            ' For a 5-minute reservation at st, the list holds a header line, then [OFF] at st−30
            ' s, [ON] at st−20 s, [CH_3] at st−10 s, and a final [OFF] 5 minutes after st.
            Assert.Equal({"■" & st.ToString("HH:mm") & "■番組■",
                          st.ToString("MM/dd ") & st.AddSeconds(-30).ToString("HH:mm:ss") & " [OFF]",
                          st.ToString("MM/dd ") & st.AddSeconds(-20).ToString("HH:mm:ss") & " [ON]",
                          st.ToString("MM/dd ") & st.AddSeconds(-10).ToString("HH:mm:ss") & " [CH_3]",
                          st.AddMinutes(5).ToString("MM/dd HH:mm") & ":00 [OFF]"}, Items(f.SeigyoList))
            ' Each tick comes one second after an entry's time, so that entry is already due when
            ' the timer runs.
            Tick(f, st.AddSeconds(-29))
            Tick(f, st.AddSeconds(-19))
            Assert.Equal("ON", f.Label20.Text)
            Assert.False(f.Panel1.Enabled)
            Assert.True(f.Label30.Visible)
            Tick(f, st.AddSeconds(-9))
            ' Each of the three ticks adds exactly one library call: power 0, then power 1, then
            ' channel 3.
            Assert.Equal("HVTT100_SetPower 0 0" & vbLf & "HVTT100_SetPower 0 1" & vbLf & "HVTT100_SetChannel 0 3" & vbLf, Log("devices.log"))
            Assert.Contains("[CH_3]", File.ReadAllText(Path.Combine(DataDir, "制御ログ_" & Now.ToString("ddd") & ".txt"), SJIS))
            f.Button10.PerformClick()
            Assert.Equal("OFF", f.Label20.Text)
            Assert.True(f.Panel1.Enabled)
            Assert.False(f.Label30.Visible)
        Finally
            Finish(f)
        End Try
    End Sub

    <Fact>
    Public Sub BT200_TimerSwitchesToBsThenChannel()
        Clean()
        Settings("WELLAREL-BT200", {"ＮＨＫ総合"}, {"ＢＳ日テレ", "ＢＳ朝日"})
        Dim st = NextStart()
        Reservations(Reservation("BS", 2, st, 5, "BS番組"))
        Dim f = Start()
        Try
            ' With a BS reservation on the BT200, the entry at st−20 s is [ＢＳ].
            Assert.Contains(st.ToString("MM/dd ") & st.AddSeconds(-20).ToString("HH:mm:ss") & " [ＢＳ]", Items(f.SeigyoList))
            Tick(f, st.AddSeconds(-19))
            Tick(f, st.AddSeconds(-9))
            Assert.Equal("HVTBT200_SetChannel 0 -3" & vbLf & "HVTBT200_SetChannel 0 2" & vbLf, Log("devices.log"))
        Finally
            Finish(f)
        End Try
    End Sub

    <Fact>
    Public Sub IrRemote_SendsLearnedCodes_AndTogglesTheWaveOnlyWhenNeeded()
        Clean()
        File.WriteAllLines(Path.Combine(DataDir, "ir_data.txt"), {"[ON]:A1", "[OFF]:A2", "[地上]:T0", "[ＢＳ]:T0", "[CH_1]:C1", "[CH_2]:C2"})
        Settings("WELLAREL-BT200", {"ＮＨＫ総合"}, {"ＢＳ日テレ", "ＢＳ朝日"}, "[USB赤外線リモコン使用]:True", "[トグル式]:True", "[USBリモコン.波]:0")
        Dim st = NextStart()
        Reservations(Reservation("BS", 2, st, 5, "BS番組"))
        Dim f = Start()
        Try
            f.TabControl1.SelectTab(6)
            ' With these settings, IR_hantei is expected to be 4.
            Assert.Equal(CByte(4), Field(f, "IR_hantei"))
            Tick(f, st.AddSeconds(-29))
            Tick(f, st.AddSeconds(-19))
            Tick(f, st.AddSeconds(-9))
            Assert.Equal("BS", f.Toguru.Text)
            Run(f, "Bs_On", False)
            f.Button10.PerformClick()
            f.Ti.PerformClick()
            f.Ti.PerformClick()
            ' The three ticks send only A1, T0 and C2. The four later calls (Bs_On, Button10 and
            ' two Ti presses) add just two T0 sends, and Toguru ends on "地上".
            Assert.Equal("USB_IR_Send A1" & vbLf & "USB_IR_Send T0" & vbLf & "USB_IR_Send C2" & vbLf & "USB_IR_Send T0" & vbLf & "USB_IR_Send T0" & vbLf, Log("devices.log"))
            Assert.Equal("地上", f.Toguru.Text)
            Press(f.Button15)
            ' Pressing Button15 launches the remote's helper program. It runs asynchronously, so
            ' the test polls the log until the program name appears.
            Assert.True(Eventually(Function() Log("opener.log").Contains("USB赤外線リモコンアドバンス用.exe")))
        Finally
            Finish(f)
        End Try
    End Sub

    <Fact>
    Public Sub RemoteTab_ButtonsDriveTheTuner()
        Clean()
        Settings("WELLAREL-BT200", {"ＮＨＫ総合"}, {"ＢＳ日テレ"})
        Dim f = Start()
        f.TabControl1.SelectTab(6)
        Try
            f.P_On.PerformClick()
            f.Bs.PerformClick()
            f.Ti.PerformClick()
            f.CH_R_11.PerformClick()
            f.P_Off.PerformClick()
            Assert.Equal("HVTBT200_SetPower 0 1" & vbLf & "HVTBT200_SetChannel 0 -3" & vbLf & "HVTBT200_SetChannel 0 -2" & vbLf &
                         "HVTBT200_SetChannel 0 11" & vbLf & "HVTBT200_SetPower 0 0" & vbLf, Log("devices.log"))
        Finally
            Finish(f)
        End Try
    End Sub
End Class
