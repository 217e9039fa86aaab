Imports System.Net.Sockets
Imports System.Text
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.IO
Imports System.IO.Ports

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rewrites the scheduled-task XML beside the executable so its dates lie in the past,
    ''' registers it with schtasks, then removes a second task by name. Each schtasks call is
    ''' followed by a short wait so the next step does not overlap it.
    ''' </summary>
    Private Sub Task_del()
        Dim tmpfile As String = Application.StartupPath & "\WELLAREL-T100.xml"

        If System.IO.File.Exists(tmpfile) = False Then Exit Sub

        Dim kkk As DateTime = DateTime.Now
        Dim read As String
        Dim ccc As Byte
        ' Code page 1200 is UTF-16 little-endian. The file is read and written back with the same
        ' encoding, so the XML's declared encoding still matches the bytes.
        Dim sss As New StreamReader(tmpfile, System.Text.Encoding.GetEncoding(1200))
        Dim strdata As String = ""
        ' The file is rebuilt line by line in memory, and only the three date lines are replaced.
        ' Every other line is copied unchanged, with CRLF line ends.
        Do While sss.Peek() > -1
            read = sss.ReadLine()
            If read.Contains("<Date>") Then
                ' The registration date is set to two days before now, with seconds forced to
                ' zero. For example, a run at 10:15:42 writes 10:15:00 two days earlier.
                read = "    <Date>" & _
                kkk.AddDays(-2).ToString("yyyy-MM-dd") & "T" & kkk.AddDays(-2).ToString("HH:mm:00") + "</Date>"
            ElseIf read.Contains("<StartBoundary>") Then
                ' Start and end boundaries are both set to exactly one day before now, in the same
                ' ISO-style format the task XML uses.
                read = "      <StartBoundary>" & _
                kkk.AddDays(-1).ToString("yyyy-MM-ddTHH:mm:ss") + "</StartBoundary>"
            ElseIf read.Contains("<EndBoundary>") Then
                read = "      <EndBoundary>" & _
                kkk.AddDays(-1).ToString("yyyy-MM-ddTHH:mm:ss") + "</EndBoundary>"
            End If
            strdata = strdata & read & vbCrLf
            read = ""
        Loop
        sss.Close()
        ' The second argument False overwrites the file instead of appending. The rewritten XML
        ' replaces the old one before schtasks reads it.
        Dim sw As New System.IO.StreamWriter(tmpfile, False, System.Text.Encoding.GetEncoding(1200))
        sw.WriteLine(strdata)
        sw.Close()
        strdata = ""

        Dim myProcess As New System.Diagnostics.Process()
        With myProcess.StartInfo
            .FileName = "C:\Windows\system32\schtasks.exe"
            ' /f replaces any existing task with the same name, so repeated runs do not fail on a
            ' duplicate.
            .Arguments = "/create /f /tn WELLAREL-T100 /xml """ & Application.StartupPath & "\WELLAREL-T100.xml"""
            .WindowStyle = ProcessWindowStyle.Minimized
            .CreateNoWindow = True
            .UseShellExecute = False
        End With
        myProcess.Start()
        myProcess.Dispose()

        ' Waits up to 5 × 600 ms. It stops early once no process named schtasks is running at all,
        ' which includes instances not started here.
        For ccc = 1 To 5 '3秒待つ
            Thread.Sleep(600)
            Application.DoEvents()
            If Process.GetProcessesByName("schtasks").Length = 0 Then Exit For
        Next

        Dim myProcess2 As New System.Diagnostics.Process()
        With myProcess2.StartInfo
            .FileName = "C:\Windows\system32\schtasks.exe"
            ' Deletes a differently named task. /f suppresses the confirmation prompt, which could
            ' not be answered because no window is shown.
            .Arguments = "/delete /f /tn WELLAREL-BT200"
            .WindowStyle = ProcessWindowStyle.Minimized
            .CreateNoWindow = True
            .UseShellExecute = False
        End With
        myProcess2.Start()
        myProcess2.Dispose()

        For ccc = 1 To 5 '3秒待つ
            Thread.Sleep(600)
            Application.DoEvents()
            If Process.GetProcessesByName("schtasks").Length = 0 Then Exit For
        Next

    End Sub

    ''' <summary>
    ''' Scores the recording setup in ffmpeg_hantei and shows or hides the controls that depend on
    ''' it. FFMPEG_Go records only when the score reaches 6.
    ''' </summary>
    Private Sub ffmpegFile_Go()
        ' Each check below adds at most 1, so a total of 5 means all five checks passed. Adding 1
        ' for CheckBox4 then gives 6.
        ffmpeg_hantei = 0
        If System.IO.File.Exists(Application.StartupPath & "\data\ffmpeg_XP.txt") = True Then
            ffmpeg_hantei += CByte(1)
        End If
        If System.IO.File.Exists(Application.StartupPath & "\data\ffmpeg_SP.txt") = True Then
            ffmpeg_hantei += CByte(1)
        End If
        If System.IO.File.Exists(Application.StartupPath & "\data\ffmpeg_LP.txt") = True Then
            ffmpeg_hantei += CByte(1)
        End If
        ' The quality buttons and test/edit tools appear only when all three preset files (XP, SP,
        ' LP) exist.
        If ffmpeg_hantei = 3 Then
            GroupBox4.Visible = True
            If System.IO.File.Exists(Application.StartupPath & "\録画テスト.exe") = True Then
                Button19.Visible = True
            Else
                Button19.Visible = False
            End If
            If System.IO.File.Exists(Application.StartupPath & "\無劣化編集.exe") = True Then
                Button20.Visible = True
            Else
                Button20.Visible = False
            End If
        Else
            GroupBox4.Visible = False
            Button19.Visible = False
        End If
        ' If the ffmpeg path in the box is not an existing file, it is looked up in TEST1.txt. If
        ' it still fails, the box is reset to its drag-and-drop hint.
        If System.IO.File.Exists(TextBox4.Text) = True Then
            ffmpeg_hantei += CByte(1)
        Else
            If File.Exists(Application.StartupPath & "\data\TEST1.txt") = True Then
                Dim AllLine As String
                Dim Line As String
                Dim sr As New StreamReader(Application.StartupPath & "\data\TEST1.txt")
                Do While sr.Peek() > -1
                    AllLine = sr.ReadLine()
                    ' Settings lines have the form key::value. When a key appears more than once,
                    ' the last matching line wins.
                    Line = Split(AllLine, "::")(0)
                    Select Case Line
                        Case "ffmpegパス"
                            TextBox4.Text = Split(AllLine, "::")(1)
                    End Select
                Loop
                sr.Close()
            End If
            If System.IO.File.Exists(TextBox4.Text) = True Then
                ffmpeg_hantei += CByte(1)
            Else
                TextBox4.Text = "ffmpegのパス　（D＆D）"
            End If
        End If
        ' The save folder follows the same pattern: box first, then TEST1.txt, then the hint text.
        If System.IO.Directory.Exists(TextBox3.Text) = True Then
            ffmpeg_hantei += CByte(1)
        Else
            If File.Exists(Application.StartupPath & "\data\TEST1.txt") = True Then
                Dim AllLine As String
                Dim Line As String
                Dim sr As New StreamReader(Application.StartupPath & "\data\TEST1.txt")
                Do While sr.Peek() > -1
                    AllLine = sr.ReadLine()
                    Line = Split(AllLine, "::")(0)
                    Select Case Line
                        Case "保存フォルダ"
                            TextBox3.Text = Split(AllLine, "::")(1)
                    End Select
                Loop
                sr.Close()
            End If
            If System.IO.Directory.Exists(TextBox3.Text) = True Then
                ffmpeg_hantei += CByte(1)
            Else
                TextBox3.Text = "保存フォルダ　（D＆D）"
            End If
        End If
        ' Without a full setup, the recording panel is hidden and automatic recording is
        ' unchecked. That keeps the score from ever reaching 6.
        If ffmpeg_hantei = 5 Then
            Panel4.Visible = True
        Else
            Panel4.Visible = False
            CheckBox4.Checked = False
        End If
        If CheckBox4.Checked = True Then
            ffmpeg_hantei += CByte(1)
        End If
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        If YoyakuList.SelectedItems.Count = 0 Then Exit Sub
        Dim YNo As Integer = YoyakuList.SelectedItems(0).Index
        ' Removes any existing quality tag from the title column before adding the new one. For
        ' example, "[SP]News" becomes "[LP]News", so a title never carries two tags.
        YoyakuList.Items(YNo).SubItems(8).Text = YoyakuList.Items(YNo).SubItems(8).Text.Replace("[XP]", "")
        YoyakuList.Items(YNo).SubItems(8).Text = YoyakuList.Items(YNo).SubItems(8).Text.Replace("[SP]", "")
        YoyakuList.Items(YNo).SubItems(8).Text = YoyakuList.Items(YNo).SubItems(8).Text.Replace("[LP]", "")
        YoyakuList.Items(YNo).SubItems(8).Text = "[LP]" & YoyakuList.Items(YNo).SubItems(8).Text
        Hozon_Go()
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        If YoyakuList.SelectedItems.Count = 0 Then Exit Sub
        Dim YNo As Integer = YoyakuList.SelectedItems(0).Index
        YoyakuList.Items(YNo).SubItems(8).Text = YoyakuList.Items(YNo).SubItems(8).Text.Replace("[XP]", "")
        YoyakuList.Items(YNo).SubItems(8).Text = YoyakuList.Items(YNo).SubItems(8).Text.Replace("[SP]", "")
        YoyakuList.Items(YNo).SubItems(8).Text = YoyakuList.Items(YNo).SubItems(8).Text.Replace("[LP]", "")
        YoyakuList.Items(YNo).SubItems(8).Text = "[SP]" & YoyakuList.Items(YNo).SubItems(8).Text
        Hozon_Go()
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        If YoyakuList.SelectedItems.Count = 0 Then Exit Sub
        Dim YNo As Integer = YoyakuList.SelectedItems(0).Index
        YoyakuList.Items(YNo).SubItems(8).Text = YoyakuList.Items(YNo).SubItems(8).Text.Replace("[XP]", "")
        YoyakuList.Items(YNo).SubItems(8).Text = YoyakuList.Items(YNo).SubItems(8).Text.Replace("[SP]", "")
        YoyakuList.Items(YNo).SubItems(8).Text = YoyakuList.Items(YNo).SubItems(8).Text.Replace("[LP]", "")
        YoyakuList.Items(YNo).SubItems(8).Text = "[XP]" & YoyakuList.Items(YNo).SubItems(8).Text
        Hozon_Go()
    End Sub

    Private Sub FFMPEG_Go()
        ' On Error Resume Next makes a failing line fall through to the next one. The Err checks
        ' below are the only points where a failure actually stops the recording.
        On Error Resume Next
        ffmpegFile_Go()
        ' Returns unless presets, ffmpeg, save folder and the auto-record checkbox are all in
        ' place.
        If ffmpeg_hantei <> 6 Then Exit Sub

        Dim tmp As String
        Dim q As Integer
        Dim wStr As String

        '■■■時間の引き算
        Dim kkk As DateTime = DateTime.Now

        Dim bbb As DateTime
        Dim ccc As DateTime
        Dim hFD1 As ProcessStartInfo
        Dim q1m As Short
        Dim Pro As Process()
        Dim sr As StreamReader
        Dim str As String
        Dim SpanT As TimeSpan
        Dim i As Byte
        Dim Pro2 As Process()
        If YoyakuList.Items.Count <> 0 Then
            ' Finds the first reservation whose start is no more than 10 + TimeUD seconds away (a
            ' start already past counts) and whose end is at least that far away. With TimeUD = 5,
            ' a show starting in 12 s and ending in 1800 s is picked.
            For q1m = 0 To YoyakuList.Items.Count - 1
                ' The date columns are joined as "a/b c". With no year given, DateTime.Parse
                ' assumes the current year.
                bbb = DateTime.Parse(YoyakuList.Items(q1m).SubItems(2).Text & "/" & YoyakuList.Items(q1m).SubItems(3).Text & " " & YoyakuList.Items(q1m).SubItems(4).Text)

                SpanT = bbb.Subtract(kkk)
                If SpanT.TotalSeconds <= 10 + TimeUD.Value Then
                    ccc = DateTime.Parse(YoyakuList.Items(q1m).SubItems(5).Text & "/" & YoyakuList.Items(q1m).SubItems(6).Text & " " & YoyakuList.Items(q1m).SubItems(7).Text)
                    SpanT = ccc.Subtract(kkk)
                    If SpanT.TotalSeconds >= 10 + TimeUD.Value Then
                        Exit For
                    End If
                End If
            Next
        End If
        ' When the loop runs to completion without Exit For, q1m equals Count, meaning nothing is
        ' due.
        If q1m = YoyakuList.Items.Count Then Exit Sub '始まる予約がない
        Err.Clear() 'ほかの予約の読めない日時は、この録画に関わらない
        ' SpanT still holds end minus now from the matching row, so q is the recording length in
        ' seconds. For example, 1800.4 becomes 1800.
        q = CInt(SpanT.TotalSeconds)

        tmp = YoyakuList.Items(q1m).SubItems(8).Text
        ' Characters that Windows forbids in file names are swapped for full-width lookalikes, so
        ' the title can be used as part of the output path.
        tmp = tmp.Replace("\", "￥")
        tmp = tmp.Replace("<", "＜")
        tmp = tmp.Replace(">", "＞")
        tmp = tmp.Replace("/", "／")
        tmp = tmp.Replace(":", "：")
        tmp = tmp.Replace("*", "＊")
        tmp = tmp.Replace("?", "？")
        tmp = tmp.Replace("|", "｜")
        tmp = tmp.Replace("""", "’")

        Dim pass As String = ""
        ' The quality tag chooses the preset argument file. An untagged title uses the SP preset.
        If tmp.Contains("[XP]") = True Then
            pass = System.Windows.Forms.Application.StartupPath & "\data\ffmpeg_XP.txt"
        ElseIf tmp.Contains("[LP]") = True Then
            pass = System.Windows.Forms.Application.StartupPath & "\data\ffmpeg_LP.txt"
        Else
            pass = System.Windows.Forms.Application.StartupPath & "\data\ffmpeg_SP.txt"
        End If

        tmp = tmp.Replace("[毎週]", "")
        tmp = tmp.Replace("[XP]", "")
        tmp = tmp.Replace("[SP]", "")
        tmp = tmp.Replace("[LP]", "")

        ' After the tags and the weekly marker are stripped, the title is cut to 17 characters.
        If Len(tmp) > 17 Then tmp = tmp.Substring(0, 17)

        ' The file name starts with the reservation start time, so recordings sort
        ' chronologically. This is followed by "-" and the short title.
        wStr = bbb.ToString("yy年MM月dd日HH時mm分") & "-" & tmp

        sr = New StreamReader(pass)
        str = sr.ReadToEnd()
        sr.Close()

        ' Removing CRLFs turns a multi-line preset into one argument string, to which " -t" and
        ' the output path are appended.
        str = str.Replace(vbCrLf, "")
        If Err.Number <> 0 Then Exit Sub '予約か設定ファイルを読めなかった

        ' The exact command line is logged to a file named after the abbreviated weekday, so there
        ' are at most seven logs. Code page 932 is Shift-JIS.
        System.IO.File.AppendAllText(DefDir & "\制御ログ_" & kkk.ToString("ddd") & ".txt", vbCrLf & str & " -t " & q & " """ & TextBox3.Text & wStr & ".mp4""" & vbCrLf & vbCrLf, System.Text.Encoding.GetEncoding(932))

        Pro = Process.GetProcessesByName("ffmpeg")
        ' If ffmpeg is already recording, its console window is found by the title matching the
        ' ffmpeg path and sent "q", which makes ffmpeg finish its file and exit. If activation
        ' fails, no key is sent, but the wait still runs.
        If Pro.Length <> 0 Then

            AppActivate(TextBox4.Text)
            If Err.Number = 0 Then SendKeys.SendWait("{q}")
            ' Waits up to 241 × 0.5 s for every ffmpeg process to end. q is recomputed from the
            ' reservation end on each pass, so the new recording still stops on time after the
            ' delay.
            For i = 0 To 240
                Thread.Sleep(500)
                Application.DoEvents()
                q = CInt(ccc.Subtract(DateTime.Now).TotalSeconds)
                Pro2 = Process.GetProcessesByName("ffmpeg")
                If Pro2.Length = 0 Then Exit For
            Next
        End If

        hFD1 = New ProcessStartInfo
        hFD1.FileName = TextBox4.Text
        ' TextBox3 already ends with a path separator (see TextBox3_DragDrop), so the file name is
        ' appended directly.
        hFD1.Arguments = str & " -t " & q & " """ & TextBox3.Text & wStr & ".mp4"""
        hFD1.CreateNoWindow = True
        hFD1.WindowStyle = System.Diagnostics.ProcessWindowStyle.Minimized
        System.Diagnostics.Process.Start(hFD1)
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        If System.IO.File.Exists(Application.StartupPath & "\録画テスト.exe") = True Then
            Dim myProcess As Process = System.Diagnostics.Process.Start(Application.StartupPath & "\録画テスト.exe")
        End If
    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        If System.IO.File.Exists(Application.StartupPath & "\無劣化編集.exe") = True Then
            Dim myProcess As Process = System.Diagnostics.Process.Start(Application.StartupPath & "\無劣化編集.exe")
        End If
    End Sub

    Private Sub CheckBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.Click
        ' Automatic recording cannot be switched on without an existing save folder. The box is
        ' reset to its hint and the user is told why.
        If CheckBox4.Checked = True Then
            If System.IO.Directory.Exists(TextBox3.Text) = False Then
                TextBox3.Text = "保存フォルダ　（D＆D）"
                CheckBox4.Checked = False
                MessageBox.Show(Me, "録画ファイルの保存フォルダを指定してください！")
            End If
        End If
    End Sub

    Private Sub TextBox4_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TextBox4.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub TextBox4_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TextBox4.DragDrop
        Dim files() As String = CType(e.Data.GetData(DataFormats.FileDrop, False), String())
        ' Only a dropped path containing "ffmpeg.exe" replaces the text. Any other drop still
        ' triggers a re-check of the setup.
        If files(0).Contains("ffmpeg.exe") = True Then
            TextBox4.Text = files(0)
        End If

        ' Re-scoring immediately updates panel visibility, and it resets the box to the hint if
        ' the path is not an existing file.
        ffmpegFile_Go()

    End Sub

    Private Sub TextBox4_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.DoubleClick
        On Error Resume Next
        ' Opens the folder holding ffmpeg through the shell's protocol handler. Errors are
        ' ignored, so an invalid path such as the hint text does nothing.
        Dim dirPath As String = System.IO.Path.GetDirectoryName(TextBox4.Text)
        Shell("rundll32.exe url.dll,FileProtocolHandler " & dirPath, AppWinStyle.NormalFocus)
    End Sub

    Private Sub TextBox3_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TextBox3.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub TextBox3_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TextBox3.DragDrop
        Dim T() As String = CType(e.Data.GetData(DataFormats.FileDrop, False), String())
        ' Treats the drop as a folder when its last five characters contain no dot, and adds a
        ' trailing separator. Otherwise it keeps the parent directory with its separator, so
        ' "C:\Rec\a.mp4" becomes "C:\Rec\".
        Dim fd As String = Strings.Right(T(0), 5)
        If fd.Contains(".") = False Then
            TextBox3.Text = T(0) & Path.DirectorySeparatorChar
        Else
            Dim ss As Byte = CByte(T(0).LastIndexOf(Path.DirectorySeparatorChar))
            TextBox3.Text = T(0).Substring(0, ss + 1)
        End If

        ffmpegFile_Go()
    End Sub

    Private Sub TextBox3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.DoubleClick
        On Error Resume Next
        Shell("rundll32.exe url.dll,FileProtocolHandler " & TextBox3.Text, AppWinStyle.NormalFocus)
    End Sub

    Private Sub SeigyoList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The box is cleared first, so it stays empty when no later ON entry exists.
        TextBox1.Text = ""
        If SeigyoList.Items.Count = 0 Then Exit Sub

        Dim selectDateTime As DateTime = Date.Now
        Dim kuri As Byte
        Dim Kakikomi As DateTime
        ' The selected moment is built from the current year plus the date and time labels.
        selectDateTime = CDate(selectDateTime.Year & "/" & Label26.Text & " " & Label21.Text)
        For kuri = 0 To SeigyoList.Items.Count - 1
            ' Each matching entry's first two space-separated fields are read as date and time,
            ' using the current year.
            If SeigyoList.Items(kuri).Contains("0 [ON]") = True Then
                Kakikomi = Date.Now
                Kakikomi = CDate(Kakikomi.Year & "/" & Split(SeigyoList.Items(kuri), " ")(0) & " " & Split(SeigyoList.Items(kuri), " ")(1))
                Dim aa1 As TimeSpan = Kakikomi.Subtract(selectDateTime)
                ' Takes the first ON entry more than two minutes after the selected time and
                ' writes its time minus two minutes. An entry at 10:05 after a 10:00 selection
                ' gives 10:03:00, while an entry exactly two minutes later is skipped.
                If aa1.TotalMinutes > 2 Then
                    Kakikomi = CDate(Kakikomi.Year & "/" & Split(SeigyoList.Items(kuri), " ")(0) & " " & Split(SeigyoList.Items(kuri), " ")(1))
                    TextBox1.Text = Kakikomi.AddMinutes(-2).ToString("yyyy-MM-ddTHH:mm:ss")
                    Exit For
                End If
            End If
        Next

    End Sub
End Class
