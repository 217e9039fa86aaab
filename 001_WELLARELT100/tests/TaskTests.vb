'タスクスケジューラ：予約を変えるたびに、次の [ON] の２分前に起こすタスクを登録する
Public Class TaskTests
    <Fact>
    Public Sub AddingAReservationRegistersTheWakeUp_DeletingTheLastTurnsItOff()
        Clean()
        Settings("WELLAREL-T100", {"ＮＨＫ総合"}, {})
        Cache(Program(1, "ＮＨＫ総合", 30, 30, "朝の番組"))
        Dim f = Start()
        Try
            Pick(f, f.BangumiList, 0)
            Press(f.Yoyaku_Button)
            ' The start time is rebuilt from the date column and the time column.
            Dim st = Date.Parse(f.YoyakuList.Items(0).SubItems(2).Text & "/" & f.YoyakuList.Items(0).SubItems(3).Text & " " & f.YoyakuList.Items(0).SubItems(4).Text)
            ' The expected boundary is start − 20 s − 2 min. For example, a 10:30:00 start gives
            ' 10:27:40.
            Assert.True(Eventually(Function() Log("schtasks.xml").Contains("<StartBoundary>" & st.AddSeconds(-20).AddMinutes(-2).ToString("yyyy-MM-ddTHH:mm:ss") & "</StartBoundary>")))
            Assert.Contains("/create /f /tn WELLAREL-T100 /xml", Log("schtasks.log"))
            Assert.Contains("<WakeToRun>true</WakeToRun>", Log("schtasks.xml"))

            Pick(f, f.YoyakuList, 0)
            Answer(DialogResult.Yes)
            Press(f.Button1)
            Assert.Equal(0, f.YoyakuList.Items.Count)
            ' After the only reservation is deleted, the task boundary moves to yesterday's date.
            Assert.True(Eventually(Function() Log("schtasks.xml").Contains("<StartBoundary>" & Now.AddDays(-1).ToString("yyyy-MM-dd"))))
        Finally
            Finish(f)
        End Try
    End Sub
End Class
