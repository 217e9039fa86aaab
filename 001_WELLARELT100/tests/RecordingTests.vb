'ffmpeg録画：パスと保存フォルダのドラッグ＆ドロップ、パネルの表示、保存フォルダなしの拒否
Public Class RecordingTests
    ''' <summary>
    ''' Calls the named DragDrop handler directly with a FileDrop data object holding one path.
    ''' </summary>
    Private Shared Sub Drop(f As Form1, handler As String, file As String)
        Run(f, handler, f, New DragEventArgs(New DataObject(DataFormats.FileDrop, {file}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
    End Sub

    <Fact>
    Public Sub PanelAppearsOnceTemplatesPathAndFolderAreSet()
        Clean()
        Settings("WELLAREL-T100", {"ＮＨＫ総合"}, {})
        Dim f = Start()
        Try
            ' The ffmpeg panel stays hidden until the templates exist and an ffmpeg path has been
            ' dropped. Panel4 then waits for a save folder.
            Assert.False(Shown(f.GroupBox4))
            For Each q In {"XP", "SP", "LP"}
                File.WriteAllText(Path.Combine(DataDir, "ffmpeg_" & q & ".txt"), "-y -f lavfi -i testsrc")
            Next
            File.WriteAllText(Path.Combine(Dir, "ffmpeg.exe"), "")
            Drop(f, "TextBox4_DragDrop", Path.Combine(Dir, "ffmpeg.exe"))
            Assert.True(Shown(f.GroupBox4))
            Assert.True(Shown(f.Button19))
            Assert.False(Shown(f.Button20))
            Assert.False(Shown(f.Panel4))
            ' Dropping a file sets its folder, and dropping a folder sets the folder itself; each
            ' ends in a slash.
            Drop(f, "TextBox3_DragDrop", Path.Combine(DataDir, "ffmpeg_XP.txt"))
            Assert.Equal(DataDir & "/", f.TextBox3.Text)
            Assert.True(Shown(f.Panel4))
            Drop(f, "TextBox3_DragDrop", "/tmp")
            Assert.Equal("/tmp/", f.TextBox3.Text)

            ' For a folder that does not exist, checking CheckBox4 is refused after an OK-answered
            ' message. The box stays unchecked and TextBox3 goes back to its prompt text.
            f.TextBox3.Text = "/nowhere/"
            Answer(DialogResult.OK)
            Click(f.CheckBox4)
            Assert.False(f.CheckBox4.Checked)
            Assert.Equal("保存フォルダ　（D＆D）", f.TextBox3.Text)
        Finally
            Finish(f)
        End Try
    End Sub
End Class
