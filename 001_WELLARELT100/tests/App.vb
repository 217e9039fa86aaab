' Writes the data files Form1 reads (settings, program cache, reservations, chart page), starts
' the form's default instance and drives it. Run and Field reach non-public members, Tick and
' Answer steer timers and modal dialogs, and Rows, Titles and Log read results back. A test calls
' Clean, writes its files, calls Start and ends with Finish. Parallel runs are off because all
' tests share one Form1 and one data folder.
Imports System.Reflection
Imports System.Text

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

'テスト用：data フォルダを作り、本体の Form1（既定のインスタンス）を起動して操作する
Public Module App
    Public ReadOnly Dir As String = Application.StartupPath
    Public ReadOnly DataDir As String = Path.Combine(Dir, "data")
    Public ReadOnly SJIS As Encoding = Encoding.GetEncoding(932)

    '前のテストの data と、スタンドインの記録を消す
    Public Sub Clean()
        ' Each test starts with an empty data folder. File.Delete does not throw on a missing
        ' file, so the logs are removed unconditionally.
        If Directory.Exists(DataDir) Then Directory.Delete(DataDir, True)
        Directory.CreateDirectory(DataDir)
        For Each f In {"devices.log", "schtasks.log", "schtasks.xml", "opener.log", "WELLAREL-T100.xml"}
            File.Delete(Path.Combine(Dir, f))
        Next
    End Sub

    'v35_Set.txt（地上 1～、BS 1～ のチャンネル）と追加の行
    Public Sub Settings(kisyu As String, chs As String(), bss As String(), ParamArray extra As String())
        Dim all = chs.Concat(bss).ToArray()
        Dim l As New List(Of String) From {"[機種]:" & kisyu, "[チャンネル]:" & String.Join(",", all) & ","}
        For i = 0 To 23
            ' Slots 0 to 11 are terrestrial and 12 to 23 BS, padded with "-". For example, chs
            ' {"27","26"} and bss {"101"} give slot 0 = 27, slot 1 = 26, slots 2 to 11 "-" and
            ' slot 12 = 101.
            Dim c = If(i < 12, If(i < chs.Length, chs(i), "-"), If(i - 12 < bss.Length, bss(i - 12), "-"))
            l.Add("[チャンネル設定" & i & "]:" & c)
        Next
        ' Writes one "■," per channel, in the same order as the [チャンネル] list, which ends with a
        ' comma.
        l.Add("[自動ワード局]:" & String.Concat(all.Select(Function(x) "■,")))
        l.AddRange(extra)
        File.WriteAllLines(Path.Combine(DataDir, "v35_Set.txt"), l)
    End Sub

    '番組キャッシュの1行：チャンネル番号(1～24)、今から何分後に始まり何分続くか
    Public Function Program(no As Integer, station As String, fromNow As Integer, minutes As Integer, title As String, Optional genre As String = "105000", Optional setumei As String = "説明") As String
        Return ProgramAt(no, station, Now.AddMinutes(fromNow), minutes, title, genre, setumei)
    End Function

    Public Function ProgramAt(no As Integer, station As String, s As Date, minutes As Integer, title As String, Optional genre As String = "105000", Optional setumei As String = "説明") As String
        Dim e = s.AddMinutes(minutes)
        ' Fields joined by ■ match what the tray balloon reads: 0 is the two-digit number, 1 the
        ' date, 3 the start, 4 the end and 6 the title. The end is written as HH:mm only, so a
        ' midnight-crossing program relies on the reader's next-day rule.
        Return no.ToString("00") & "■" & s.ToString("yyyy/MM/dd") & "■" & station & "■" & s.ToString("HH:mm") & "■" & e.ToString("HH:mm") & "■" & genre & "■" & title & "■" & setumei
    End Function

    Public Sub Cache(ParamArray lines As String())
        File.WriteAllLines(Path.Combine(DataDir, "v25_Cache.txt"), lines)
    End Sub

    '予約の1行（v25_Yoyaku.txt）
    Public Function Reservation(tibs As String, ch As Integer, start As Date, minutes As Integer, title As String) As String
        Dim e = start.AddMinutes(minutes)
        ' Start and end get separate year, MM/dd and HH:mm fields, so a reservation crossing New
        ' Year keeps its own end year. The last field repeats the start as yyyyMMddHHmm.
        Return String.Join("　,　", {tibs, ch.ToString(), start.ToString("yyyy"), start.ToString("MM/dd"), start.ToString("HH:mm"), e.ToString("yyyy"), e.ToString("MM/dd"), e.ToString("HH:mm"), title, start.ToString("yyyyMMddHHmm")})
    End Function

    Public Sub Reservations(ParamArray lines As String())
        File.WriteAllLines(Path.Combine(DataDir, "v25_Yoyaku.txt"), lines)
    End Sub

    Public Function Start() As Form1
        ' Tests get the shared default Form1 instance, and DoEvents runs queued messages before
        ' the test acts.
        Dim f = 地デジチューナー_WELLAREL_T100_制御ソフト.My.MyProject.Forms.Form1
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Public Sub Finish(f As Form1)
        f.Close()
        Application.DoEvents()
    End Sub

    '非公開の処理を呼ぶ
    Public Function Run(o As Object, name As String, ParamArray args As Object()) As Object
        ' The method is looked up by name only, so an overloaded name throws. Exceptions raised
        ' inside it arrive wrapped in TargetInvocationException.
        Return o.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(o, args)
    End Function

    Public Function Field(o As Object, name As String) As Object
        Return o.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(o)
    End Function

    'タイマーを、時計が at を過ぎたところで動かす（制御早める秒で合わせる）
    Public Sub Tick(f As Form1, at As Date)
        ' Form1 adds TimeUD seconds to the clock, so setting the gap makes it act as if at had
        ' come. A target 90.2 s away gives 91, and a past target gives 0.
        f.TimeUD.Value = Math.Max(0, Math.Ceiling((at - Now).TotalSeconds))
        Run(f, "Timer1_Tick", f, EventArgs.Empty)
    End Sub

    '次に出るモーダルの画面（メッセージボックスなど）に答える。答えた画面を返す
    Public Function Answer(r As DialogResult) As List(Of Form)
        Dim seen As New List(Of Form)
        ' This Windows Forms timer ticks on the UI thread, which a modal dialog's message loop
        ' keeps pumping, so it fires while ShowDialog blocks. Setting DialogResult closes the
        ' dialog. The returned list fills only after that happens.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each fm As Form In Application.OpenForms
                                   If fm.Modal Then t.Stop() : seen.Add(fm) : fm.DialogResult = r : Exit For
                               Next
                           End Sub
        t.Start()
        Return seen
    End Function

    '次に出るファイル・フォルダの選択画面で path を選ぶ
    Public Sub AnswerFile(path As String)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim fm = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Modal)
                               If fm Is Nothing Then Exit Sub
                               t.Stop()
                               For Each c As Control In fm.Controls
                                   ' A control whose type name is FolderBrowserTreeView gets
                                   ' SelectedPath, and an empty ComboBox gets the typed path. The
                                   ' first OK or Open button is then clicked, and First throws if
                                   ' none exists.
                                   If c.GetType().Name = "FolderBrowserTreeView" Then c.GetType().GetProperty("SelectedPath").SetValue(c, path)
                                   If c.GetType() Is GetType(ComboBox) AndAlso c.Text = "" Then c.Text = path
                               Next
                               fm.Controls.OfType(Of Button).First(Function(b) b.Text = "OK" Or b.Text = "Open").PerformClick()
                           End Sub
        t.Start()
    End Sub

    '秒が 31～38 になるまで待ち、次の分（予約の開始）を返す。そこから T100 の [OFF] [ON] [CH_] に手が届く
    Public Function NextStart() As Date
        ' For example, the loop exits at 10:15:33 and returns 10:16:00, leaving 22 to 29 seconds
        ' before that minute starts.
        Do While Now.Second < 31 Or Now.Second > 38
            Threading.Thread.Sleep(500)
        Loop
        Dim n = Now
        Return New Date(n.Year, n.Month, n.Day, n.Hour, n.Minute, 0).AddMinutes(1)
    End Function

    'コントロールのあるタブを開いて、見えているかを返す
    Public Function Shown(c As Control) As Boolean
        Dim p As Control = c
        ' Visible is true only when every parent is shown, so the enclosing tab is selected first.
        ' A control on no tab is checked as it is.
        Do Until p Is Nothing OrElse TypeOf p Is TabPage
            p = p.Parent
        Loop
        If p IsNot Nothing Then CType(p.Parent, TabControl).SelectedTab = CType(p, TabPage)
        Return c.Visible
    End Function

    'ボタンのあるタブを開いて押す
    Public Sub Press(b As Button)
        Shown(b)
        b.PerformClick()
    End Sub

    '外のプロセス（スタンドイン、ffmpeg）が書き終えるのを待つ
    Public Function Eventually(ok As Func(Of Boolean)) As Boolean
        ' Polls up to 100 times, 100 ms apart, about 10 seconds in all.
        For i = 1 To 100
            If ok() Then Return True
            Threading.Thread.Sleep(100)
        Next
        Return False
    End Function

    '番組表サイトのページ（DL_GO が読む data\DownLoad_0.txt）：局ごとに番組を並べる。局の最後の番組は終わりが分からないので捨てられる
    Public Sub ChartPage(station As String, code As String, ParamArray programs As (fromNow As Integer, title As String, summary As String, genre As String)())
        ' Each call overwrites DownLoad_0.txt, so one page holds one station. Each link carries
        ' the code followed by the program's start as yyyyMMddHHmm.
        Dim sb As New StringBuilder("<div title=""" & station & """ style=""a""></div><div class=""cell-station-bottom-" & code & """ style=""b""></div>" & vbLf)
        For Each p In programs
            sb.Append("<div class=""cell-schedule cell-genre-" & p.genre & """><a class=""schedule-link"" href=""/schedule/" & code & Now.AddMinutes(p.fromNow).ToString("yyyyMMddHHmm") & ".action""><span class=""schedule-title C"">" & p.title & "</span><span class=""schedule-summary C"">" & p.summary & "</span><div class=""utileListIcon icon3""></div></a></div>" & vbLf)
        Next
        File.WriteAllText(Path.Combine(DataDir, "DownLoad_0.txt"), sb.ToString())
    End Sub

    Public Sub Click(c As Control)
        ' Calls the protected OnClick, which also works for controls such as labels that have no
        ' PerformClick.
        Run(c, "OnClick", EventArgs.Empty)
    End Sub

    '一覧の行を選んでクリックする
    Public Sub Pick(f As Form1, l As ListView, i As Integer)
        f.TabControl1.SelectedTab = CType(l.Parent, TabPage)
        Application.DoEvents()
        l.SelectedItems.Clear()
        l.Items(i).Selected = True
        Assert.Equal(1, l.SelectedItems.Count)
        ' Any list other than BangumiList is treated as the reservation list.
        Run(f, If(l Is f.BangumiList, "BangumiList_Click", "YoyakuList_Click"), l, EventArgs.Empty)
    End Sub

    Public Function Log(name As String) As String
        Dim p = Path.Combine(Dir, name)
        Return If(File.Exists(p), File.ReadAllText(p), "")
    End Function

    '明日の hh:mm
    Public Function Tomorrow(hh As Integer, Optional mm As Integer = 0) As Date
        ' Returns midnight tomorrow plus the given time, so Tomorrow(6, 30) is 06:30 tomorrow.
        Return Today.AddDays(1).AddHours(hh).AddMinutes(mm)
    End Function

    '予約一覧を「局_ch 月日 開始-終了 番組名」で
    Public Function Rows(f As Form1) As String()
        ' Sub-items 3 and 4 are the start date and time, 6 and 7 the end, and 8 the title. The
        ' result has the same shape Row builds for comparison.
        Return f.YoyakuList.Items.Cast(Of ListViewItem).Select(Function(x) x.SubItems(0).Text & "_" & x.SubItems(1).Text & " " & x.SubItems(3).Text & " " & x.SubItems(4).Text & "-" & x.SubItems(6).Text & " " & x.SubItems(7).Text & " " & x.SubItems(8).Text).ToArray()
    End Function

    Public Function Row(ch As Integer, s As Date, minutes As Integer, title As String, Optional tibs As String = "地") As String
        Return tibs & "_" & ch & " " & s.ToString("MM/dd HH:mm") & "-" & s.AddMinutes(minutes).ToString("MM/dd HH:mm") & " " & title
    End Function

    Public Function Titles(l As ListView) As String()
        Return l.Items.Cast(Of ListViewItem).Select(Function(x) x.SubItems(8).Text).ToArray()
    End Function

    Public Function OpenForm(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    Public Function Items(l As ListBox) As String()
        Return l.Items.Cast(Of Object).Select(Function(x) x.ToString()).ToArray()
    End Function
End Module
