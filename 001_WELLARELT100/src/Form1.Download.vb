' Downloads several program-guide pages, turns them into one sorted list of program records, saves
' it to the cache file and refreshes the day and program views. DL_GO builds a URL list in
' ListBox2 and fetches each page through WebBrowser1 into DefDir\DownLoad_n.txt. It then relies on
' DataSeikei_GO to parse those files into BanData, and on ChSettei_Go and BanJogai_GO to set
' channels and filter records. BanData, ListBox2 and Ch_Set are form state shared with those
' methods, so the call order matters: ListBox2 must still hold the URL list when DataSeikei_GO
' starts. The UI stays responsive through DoEvents, and any exception restores the controls and
' rolls back to a backup cache if one exists.
Option Explicit On
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole download-and-rebuild cycle on the UI thread; Timer1 is stopped and Syokika
    ''' disabled for its duration, and both are restored on each exit path: the normal end, the
    ''' early exit when no channel is chosen, and the exception handler.
    ''' </summary>
    Private Sub DL_GO()
        Dim I, J, K, L As Integer
        Dim Tuki, Tuki2, Day_Hour As String
        Dim Dt_Now2, Ck_Day As DateTime
        Dim Ck_File1 As IO.FileInfo
        Dim Ck_FileTime As TimeSpan
        Dim File_L As Long
        Dim Dt_Now As DateTime
        Dim DL_Hour As Integer
        Dim DL_TvTitle As String

        Try
            Tuki = ""
            Day_Hour = ""
            Dt_Now = DateTime.Now 'システム日時取得
            ' A cache over 10000 bytes is copied to the same name with .bak in place of .txt and
            ' then removed, so this run writes a fresh file while the old contents stay available
            ' as a backup.
            If System.IO.File.Exists(Cache1) = True Then
                Ck_File1 = New System.IO.FileInfo(Cache1)
                File_L = Ck_File1.Length
                If File_L > 10000 Then       '容量が１万バイト以上の場合
                    System.IO.File.Copy(Cache1, Cache1.Replace(".txt", ".bak"), True)
                    System.IO.File.Delete(Cache1)
                End If
            End If

            Timer1.Stop()
            Me.Cursor = Cursors.WaitCursor
            Ken_set1.Enabled = False
            Ken_set2.Enabled = False
            Syokika.Enabled = False

            TiikiGet_Go() '地域の記録

            ' The selected index of DL_Time is the last value of K, so index n fetches n+1 time
            ' windows for each region.
            DL_Hour = DL_Time.SelectedIndex 'ダウンロード期間

            ' With only one entry in Ch_Set(0) the channel slots have not been filled yet, so a
            ' single window is fetched; otherwise the texts of slots 12 to 23 are joined into
            ' Day_Hour for the BS name checks below.
            If Ch_Set(0).Items.Count = 1 Then ''全てのチャンネル
                DL_Hour = 0
            Else
                For I = 12 To 23
                    Day_Hour = Day_Hour + Ch_Set(I).Text
                Next
            End If

            ''-------------------------------ダウンロード------------------------------------

            ListBox2.Items.Clear()

            For K = 0 To DL_Hour

                ' Each window starts 3 hours before now and moves 22 hours per step, so with
                ' span=24 neighbouring windows overlap by 2 hours: K=0 starts at now-3h, K=1 at
                ' now+19h, K=2 at now+41h; repeats from the overlap are removed after parsing.
                Dt_Now2 = Dt_Now.AddHours(K * 22 - 3)
                Ck_Day = Dt_Now2 '時間帯
                ' Minutes are forced to 00, so the head parameter always falls on an hour
                ' boundary.
                Tuki = Ck_Day.ToString("yyyyMMddHH00")
                ListBox2.Items.Add("https://www.tvkingdom.jp/chart/" + Ken_No1 + ".action?head=" + Tuki +
                                    "&span=24&chartWidth=950&cellHeight=1&sticky=false&descriptive=true&iepgType=1&buttonType=1")
                ' The second region is requested only when one is chosen (index above 0) and it
                ' differs from the first, so the same chart is not fetched twice.
                If Ken_set2.SelectedIndex > 0 Then
                    If Ken_set1.SelectedIndex <> Ken_set2.SelectedIndex Then

                        ListBox2.Items.Add("https://www.tvkingdom.jp/chart/" + Ken_No2 + ".action?head=" + Tuki +
                                          "&span=24&chartWidth=950&cellHeight=1&sticky=false&descriptive=true&iepgType=1&buttonType=1")

                    End If
                End If
                ' For this model BS chart pages are added as well; when Day_Hour holds chosen
                ' names, each of the four pages is added only if one of its listed names appears,
                ' with Exit For keeping it to one URL per page, and with no names all four are
                ' added without the extra query parameters.
                If Kisyu.SelectedItem = "WELLAREL-BT200" Then

                    If Day_Hour <> "" Then
                        Dim x() As String = New String() {"ＮＨＫ ＢＳ", "ＢＳ日テレ", "ＢＳ朝日",
                                                          "ＢＳ-ＴＢＳ", "ＢＳテレ東", "ＢＳフジ"}

                        For I = 0 To x.Length - 1

                            If Day_Hour.Contains(x(I)) Then
                                ListBox2.Items.Add("https://www.tvkingdom.jp/chart/bs1.action?head=" + Tuki +
                                                   "&span=24&chartWidth=950&cellHeight=1&sticky=false&descriptive=true&iepgType=1&buttonType=1")
                                Exit For
                            End If
                        Next

                        Dim x2() As String = New String() {"ＷＯＷＯＷ", "スター・チャンネル",
                                                           "BS11", "BS12", "放送大学"}

                        For I = 0 To x2.Length - 1

                            If Day_Hour.Contains(x2(I)) Then
                                ListBox2.Items.Add("https://www.tvkingdom.jp/chart/bs2.action?head=" + Tuki +
                                                   "&span=24&chartWidth=950&cellHeight=1&sticky=false&descriptive=true&iepgType=1&buttonType=1")
                                Exit For
                            End If
                        Next

                        Dim x3() As String = New String() {"グリーンチャンネル", "BSアニマックス",
                                                           "BSスカパー", "J SPORTS"}

                        For I = 0 To x3.Length - 1

                            If Day_Hour.Contains(x3(I)) Then
                                ListBox2.Items.Add("https://www.tvkingdom.jp/chart/bs3.action?head=" + Tuki +
                                                   "&span=24&chartWidth=950&cellHeight=1&sticky=false&descriptive=true&iepgType=1&buttonType=1")
                                Exit For
                            End If
                        Next

                        Dim x4() As String = New String() {"BS釣りビジョン", "WOWWOWプラス",
                                                           "BS日本映画専門チャンネル", "ディズニー・チャンネル"}

                        For I = 0 To x4.Length - 1

                            If Day_Hour.Contains(x4(I)) Then
                                ListBox2.Items.Add("https://www.tvkingdom.jp/chart/bs4.action?head=" + Tuki +
                                                   "&span=24&chartWidth=950&cellHeight=1&sticky=false&descriptive=true&iepgType=1&buttonType=1")
                                Exit For
                            End If
                        Next

                    Else

                        ListBox2.Items.Add("https://www.tvkingdom.jp/chart/bs1.action?head=" + Tuki)
                        ListBox2.Items.Add("https://www.tvkingdom.jp/chart/bs2.action?head=" + Tuki)
                        ListBox2.Items.Add("https://www.tvkingdom.jp/chart/bs3.action?head=" + Tuki)
                        ListBox2.Items.Add("https://www.tvkingdom.jp/chart/bs4.action?head=" + Tuki)

                    End If
                End If
            Next

            For I = 0 To ListBox2.Items.Count - 1
                Me.Text = "ダウンロード中・・ " + (I + 1).ToString & " / " + ListBox2.Items.Count.ToString
                System.Windows.Forms.Application.DoEvents()

                ' A cached page older than 2 hours is deleted so it is fetched again; a younger
                ' one is reused and no request is made.
                If System.IO.File.Exists(DefDir + "\DownLoad_" + I.ToString + ".txt") = True Then
                    Ck_Day = DateTime.Now
                    Ck_FileTime = Ck_Day - FileDateTime(DefDir + "\DownLoad_" + I.ToString + ".txt")
                    If Ck_FileTime.TotalHours > 2 Then
                        System.IO.File.Delete(DefDir + "\DownLoad_" + I.ToString + ".txt")
                    End If
                    Ck_Day = Nothing
                    Ck_FileTime = Nothing
                End If

                If Not System.IO.File.Exists(DefDir + "\DownLoad_" + I.ToString + ".txt") Then

                    WatasiByte = I
                    myURL = New Uri(ListBox2.Items.Item(WatasiByte))

                    WebBrowser1.ScriptErrorsSuppressed = True
                    WebBrowser1.Navigate(myURL)

                    ' Polls every 100 ms while pumping messages until the page reports Complete
                    ' and is no longer busy, so the body read below holds the finished page.
                    Do
                        System.Threading.Thread.Sleep(100)
                        System.Windows.Forms.Application.DoEvents()
                    Loop Until WebBrowser1.ReadyState = System.Windows.Forms.WebBrowserReadyState.Complete And WebBrowser1.IsBusy = False

                    ' Only the body's outer HTML is saved; DataSeikei_GO later picks it apart with
                    ' plain string replacements.
                    Using writer As New StreamWriter(DefDir + "\DownLoad_" + WatasiByte.ToString + ".txt", False)

                        writer.WriteLine(WebBrowser1.Document.Body.OuterHtml)

                    End Using

                    ' The browser is sent to an empty address and the loop pauses a second before
                    ' the next URL, spacing the requests apart.
                    WebBrowser1.Navigate("")

                    System.Threading.Thread.Sleep(1000)
                    System.Windows.Forms.Application.DoEvents()

                End If

                ' Once channels are set up, the loop ends early if DL_Button's text has been
                ' changed back to its idle label during the DoEvents calls.
                If Ch_Set(0).Items.Count > 1 Then
                    If DL_Button.Text = "番組表 ダウンロード" Then Exit For
                End If
            Next

            ''-------------------------------整理------------------------------------

            BanData.Sorted = False   '並び固定解除

            ' DataSeikei_GO takes ListBox2's count as the number of DownLoad_n files and leaves
            ' the parsed records in BanData.
            DataSeikei_GO() '項目を追加・削除した様式に整理する

            ChSettei_Go() 'チャンネル指定を取得

            ' K is reused here only to record whether any of the 24 slots has a selection above
            ' index 0; Exit For stops at the first one.
            K = 0
            For I = 0 To 23
                If Ch_Set(I).SelectedIndex > 0 Then
                    K = K + 1
                    Exit For
                End If
            Next

            ' With no channel chosen there is nothing to match records against, so the UI is
            ' restored and the method returns without writing the cache.
            If K = 0 Then
                Me.Cursor = Cursors.Default
                Me.Text = "チャンネルを設定して、ダウンロードしてください"
                DL_Button.Text = "番組表 ダウンロード"
                Syokika.Enabled = True
                Timer1.Start()
                Exit Sub
            End If

            ' Works as a rotating queue: the bound is fixed at the starting count, and each pass
            ' reads item 0, may append a rebuilt record at the end, then removes item 0, so every
            ' original record is visited once and the appended ones are not; records whose station
            ' matches no slot, or that have fewer than eight fields, are dropped.
            For I = 0 To BanData.Items.Count - 1

                Me.Text = "データを整理中・・ " + BanData.Items.Count.ToString
                System.Windows.Forms.Application.DoEvents()


                DL_TvTitle = BanData.Items.Item(0)
                If DL_TvTitle <> "" Then
                    For J = 0 To 23
                        If Ch_Set(J).Text <> "-" Then '190727追加
                            If Ch_Set(J).Text = Split(DL_TvTitle, "■")(2) Then

                                If UBound(Split(DL_TvTitle, "■")) > 6 Then

                                    ' The rebuilt record starts with the slot number plus one as
                                    ' two digits, so a program on slot J=4 begins with "05" and
                                    ' sorting groups records by slot; the source fields follow in
                                    ' the order 3, 2, 4, 5, 1, 6, 7.
                                    BanData.Items.Add((J + 1).ToString("00") + "■" + Split(DL_TvTitle, "■")(3) + "■" + Split(DL_TvTitle, "■")(2) + "■" + Split(DL_TvTitle, "■")(4) +
                                                       "■" + Split(DL_TvTitle, "■")(5) + "■" + Split(DL_TvTitle, "■")(1) + "■" + Split(DL_TvTitle, "■")(6) +
                                                       "■" + Split(DL_TvTitle, "■")(7))

                                    ' The first slot whose text matches wins, so a station set in
                                    ' two slots is recorded only once.
                                    Exit For

                                End If
                            End If
                        End If
                    Next
                End If

                BanData.Items.RemoveAt(0)

            Next

            ' Scans from the end and removes an entry when an identical one appears earlier,
            ' keeping the first copy; this clears the repeats produced by the overlapping windows,
            ' at a cost that grows with the square of the count.
            If BanData.Items.Count > 1 Then
                For I = BanData.Items.Count - 1 To 1 Step -1
                    Tuki2 = BanData.Items.Item(I)
                    For J = I - 1 To 0 Step -1
                        Tuki = BanData.Items.Item(J)
                        If Tuki2 = Tuki Then
                            BanData.Items.RemoveAt(I)
                            Exit For
                        End If
                    Next
                Next
            End If

            ' Turning Sorted on sorts the list once by its slot prefix, and turning it off again
            ' stops later changes from reordering it.
            BanData.Sorted = True   '並び固定
            BanData.Sorted = False   '並び固定解除


            BanJogai_GO()

            ''-------------------------------保存------------------------------------
            If BanData.Items.Count <> 0 Then

                ' Code page 65001 is UTF-8; the cache is overwritten, and when the list is empty
                ' nothing is written here.
                Dim oWriter As New System.IO.StreamWriter(Cache1, False, System.Text.Encoding.GetEncoding(65001))
                For I = 0 To BanData.Items.Count - 1
                    oWriter.WriteLine(BanData.Items.Item(I)) 'ファイルに書き込む
                Next
                oWriter.Close() '閉じる

            End If

            Label32.Text = "ジヤンル"
            ' The selected day is remembered so it can be reselected after the list is rebuilt
            ' with "全て" and the two-digit day numbers for today and the next six days; if that day
            ' is no longer listed the selection falls back to "全て".
            Tuki2 = Combo_Hi.SelectedItem 'Day
            Combo_Hi.Items.Clear() ''Day
            Combo_Hi.Items.Add("全て")
            Combo_Hi.Items.Add(Dt_Now.AddDays(0).Day.ToString("00"))
            Combo_Hi.Items.Add(Dt_Now.AddDays(1).Day.ToString("00"))
            Combo_Hi.Items.Add(Dt_Now.AddDays(2).Day.ToString("00"))
            Combo_Hi.Items.Add(Dt_Now.AddDays(3).Day.ToString("00"))
            Combo_Hi.Items.Add(Dt_Now.AddDays(4).Day.ToString("00"))
            Combo_Hi.Items.Add(Dt_Now.AddDays(5).Day.ToString("00"))
            Combo_Hi.Items.Add(Dt_Now.AddDays(6).Day.ToString("00"))

            If Combo_Hi.Items.Contains(Tuki2) Then
                Combo_Hi.SelectedItem = Tuki2
            Else
                Combo_Hi.SelectedItem = "全て"
            End If

            Label32.Text = "ジャンル"

            ' Auto_Yoyaku runs only when Word_List has entries, and always before Bangumi_GO.
            If Word_List.Items.Count = 0 Then
                Bangumi_GO() ''番組データ生成
            Else
                Auto_Yoyaku() '自動予約
                Bangumi_GO() ''番組データ生成
            End If

            ' Each checked channel name is searched for as "■name■" in the saved cache, reopening
            ' the file for every name; a name with no matching line marks the third tab with "！"
            ' and appends a notice to TextBox2.
            If CheckedListBox1.Items.Count <> 0 AndAlso System.IO.File.Exists(Cache1) Then

                For I = 0 To CheckedListBox1.Items.Count - 1

                    J = 0

                    Dim objReader2 As New System.IO.StreamReader(Cache1) '読み込むファイル(上で作成済みを指定)

                    Do While objReader2.Peek() > -1
                        If objReader2.ReadLine.ToString.Contains("■" & CheckedListBox1.Items.Item(I) & "■") = True Then
                            J = J + 1
                            Exit Do
                        End If
                    Loop
                    objReader2.Close() '閉じる

                    If J = 0 Then
                        TabControl1.TabPages.Item(2).Text = "！"
                        TextBox2.Text &= "「" & CheckedListBox1.Items.Item(I) & "」 の番組がありません。" & vbCrLf & vbCrLf

                    End If

                Next
            End If

            ''---------------------------------------------------

            Me.Cursor = Cursors.Default
            Me.Text = Ver
            DL_Button.Text = "番組表 ダウンロード"
            Syokika.Enabled = True

            Timer1.Start()

            I = 0 : J = 0 : K = 0 : L = 0
            Tuki = "" : Tuki2 = "" : Day_Hour = "" : DL_TvTitle = ""
            Dt_Now2 = Nothing : Dt_Now = Nothing

        Catch ex As Exception

            ' The handler restores the controls as the normal end does, then records the error
            ' message in TextBox2 and flags the third tab.
            Timer1.Stop()

            Me.Cursor = Cursors.Default
            Me.Text = Ver
            DL_Button.Text = "番組表 ダウンロード"
            Syokika.Enabled = True
            Timer1.Start()

            TabControl1.TabPages.Item(2).Text = "！"
            TextBox2.Text += vbCrLf & vbCrLf & "ダウンロード エラー！" & vbCrLf & ex.Message & vbCrLf & vbCrLf

            ' If DefDir\v25_Cache.bak exists it is copied over Cache1 with a fresh write time, and
            ' Cache1_Go is called to reload it.
            If System.IO.File.Exists(DefDir + "\v25_Cache.bak") = True Then

                System.IO.File.Copy(DefDir + "\v25_Cache.bak", Cache1, True)
                System.IO.File.SetLastWriteTime(Cache1, DateTime.Now)

                Cache1_Go()
            End If
        End Try

    End Sub

End Class
