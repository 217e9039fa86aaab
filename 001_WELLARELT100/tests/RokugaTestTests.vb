'録画テスト と本体は data\TEST1.txt で ffmpeg のパスと保存フォルダを共有する
Public Class RokugaTestTests
    <Fact>
    Public Sub PathsSetIn録画テストArePickedUpByTheMainProgram()
        Clean()
        Dim folder = Path.GetTempPath()
        ' The default form instance is closed and fetched again, so the second Show reads the two
        ' values back from data\TEST1.txt rather than from the same controls.
        Dim t = 録画テスト.My.MyProject.Forms.Form1
        t.Show()
        t.TextBox1.Text = "/usr/bin/ffmpeg"
        t.TextBox2.Text = folder
        t.Close()
        t = 録画テスト.My.MyProject.Forms.Form1
        t.Show()
        Assert.Equal({"/usr/bin/ffmpeg", folder}, {t.TextBox1.Text, t.TextBox2.Text})
        t.Close()

        Settings("WELLAREL-T100", {"ＮＨＫ総合"}, {})
        For Each q In {"XP", "SP", "LP"}
            File.WriteAllText(Path.Combine(DataDir, "ffmpeg_" & q & ".txt"), "-y -f lavfi -i testsrc")
        Next
        Dim f = Start()
        Try
            ' The main program reads the same two values into TextBox4 and TextBox3. With
            ' templates, path and folder all present, ffmpeg_hantei must be 5.
            Assert.Equal({"/usr/bin/ffmpeg", folder}, {f.TextBox4.Text, f.TextBox3.Text})
            Assert.Equal(CByte(5), Field(f, "ffmpeg_hantei"))
        Finally
            Finish(f)
        End Try
    End Sub
End Class
