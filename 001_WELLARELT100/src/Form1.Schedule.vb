' Turns the reservations in YoyakuList into a timed command list in SeigyoList and handles editing
' a reservation. YoyakuList rows hold, by column: 0 a type compared with "BS", 1 channel, 2 start
' year, 3 start MM/dd, 4 start HH:mm, 5 stop year, 6 stop MM/dd, 7 stop HH:mm, 8 title, 9 a
' year+MMdd+HHmm string. Yoyaku_Go prunes rows and then writes power, type and channel commands a
' few seconds before each start. It marks steps as through (スルー) when the gap to the neighbouring
' reservation is within NumericUpDown4 minutes, then calls Yoyaku_time to total the durations.
' Clicking a row stores its index in GetNo2 and copies its title and times into TextBox1, DTP21
' and DTP22; Button6 rebuilds the row from them, checks it for overlap, saves with Hozon_Go and
' calls Yoyaku_Go again. Maishu_Go removes the row at watasi and re-adds weekly rows one week
' later.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ' 修正する予約番号を格納

    ' 検索用
    ' 予約の項目を格納
    ' スルー判定用

    Private Sub Yoyaku_Go()

        ' The plain caption is set first; Yoyaku_time replaces it with the total only when rows
        ' remain.
        Label22.Text = "予約リスト"

        ' 全ての内容をクリアします
        SeigyoList.Items.Clear()

        Dim yyyy As String
        Dim DTM1 As DateTime
        Dim DTM3 As DateTime
        Dim timespan As TimeSpan
        Dim Action_x As Byte

        ' 機種がT100で、予約が存在するときは
        ' 予約にBSがあればBSを消してから始める
        If YoyakuList.Items.Count <> 0 AndAlso Kisyu.Text = "WELLAREL-T100" Then

            ' Walking backwards means RemoveAt only shifts rows that have already been visited.
            For insertx2 As Integer = YoyakuList.Items.Count - 1 To 0 Step -1

                ' On T100 every BS row is dropped from YoyakuList itself, not just from the
                ' output, so the next Hozon_Go no longer writes it.
                If YoyakuList.Items(insertx2).SubItems(0).Text = "BS" Then
                    YoyakuList.Items.RemoveAt(insertx2)
                End If

            Next
        End If

        ' 予約が存在するときは、先に重複・無効な予約は削除する
        If YoyakuList.Items.Count <> 0 Then

            ' A row whose start MM/dd+HH:mm string equals its stop MM/dd+HH:mm string has zero
            ' length and is removed; for example "01/05"&"21:00" on both sides. The years are not
            ' compared.
            For insertx3 As Integer = YoyakuList.Items.Count - 1 To 0 Step -1

                ' 重複、無効な予約は削除
                If YoyakuList.Items(insertx3).SubItems(3).Text & YoyakuList.Items(insertx3).SubItems(4).Text = YoyakuList.Items(insertx3).SubItems(6).Text & YoyakuList.Items(insertx3).SubItems(7).Text Then
                    YoyakuList.Items.RemoveAt(insertx3)

                End If

            Next

            ' 更に予約が存在してれば、引き続き
            If YoyakuList.Items.Count <> 0 Then

                ' Each row is compared only with the rows directly before and after it in list
                ' order, so the through decisions depend on how YoyakuList is ordered.
                For x As Integer = 0 To YoyakuList.Items.Count - 1

                    ''--↓スルー判定する為

                    ' 「[毎週]」等の表記を取り除く
                    yyyy = YoyakuList.Items(x).SubItems(8).Text.Replace("[毎週]", "")
                    yyyy = yyyy.Replace("[XP]", "")
                    yyyy = yyyy.Replace("[SP]", "")
                    yyyy = yyyy.Replace("[LP]", "")

                    ' Header line for the reservation, in the form ■start time■title■, with the
                    ' [毎週]/[XP]/[SP]/[LP] tags stripped.
                    SeigyoList.Items.Add("■" & YoyakuList.Items(x).SubItems(4).Text & "■" & yyyy & "■")
                    ' 1 selects the full power/type/channel sequence and 0 the through path. The
                    ' first row always gets 1, so x-1 is only read when x>0.
                    Action_x = 1
                    ' 0じゃなければ一つ前の予約
                    If x <> 0 Then
                        ' ひとつ前の予約の終了時間と、この予約の開始時間を比較する事により、スルーを判定する
                        DTM1 = DateTime.Parse(YoyakuList.Items(x - 1).SubItems(5).Text & "/" & YoyakuList.Items(x - 1).SubItems(6).Text & " " & YoyakuList.Items(x - 1).SubItems(7).Text)
                        ' The gap is this start minus the previous stop. If the previous stop is
                        ' 21:00 and this start is 21:03 with NumericUpDown4 set to 5, then 3<=5
                        ' and the row goes through. Overlaps give negative gaps, so they go
                        ' through as well.
                        DTM3 = DateTime.Parse(YoyakuList.Items(x).SubItems(2).Text & "/" & YoyakuList.Items(x).SubItems(3).Text & " " & YoyakuList.Items(x).SubItems(4).Text)

                        ' 経過時間
                        timespan = DTM3.Subtract(DTM1)

                        ' 設定値以上離れれば、スルーしない
                        If timespan.TotalMinutes <= Convert.ToDouble(NumericUpDown4.Value) Then
                            Action_x = 0
                        End If

                    End If

                    Dim DTM4 As DateTime


                    ' Only the time of day matters here; the fixed Jan 1 date just makes the
                    ' string parseable. Subtracting seconds from 00:00 lands on the previous day,
                    ' which is why the branches below move the date back.
                    DTM1 = CDate(tosi.Text & " 01/01 " & YoyakuList.Items(x).SubItems(4).Text & ":00")
                    yyyy = YoyakuList.Items(x).SubItems(3).Text
                    ' The MM/dd string alone is parsed, so the year is taken from the current
                    ' year. It is used only to step back one day.
                    DTM4 = CDate(yyyy)

                    ' スルーしない場合
                    If Action_x = 1 Then

                        ' IR_hantei reaches 4 only when IR_check finds all three helper files and
                        ' CheckBox1 is checked. This branch wins over the model, sending ON at -30
                        ' s, the type at -20 s and the channel at -10 s.
                        If IR_hantei = 4 Then

                            ' 00:00の場合は前日にする
                            If YoyakuList.Items(x).SubItems(4).Text = "00:00" Then
                                ' A start of 01/05 00:00 produces commands at 23:59:30, 23:59:40
                                ' and 23:59:50 dated 01/04.
                                yyyy = DTM4.AddDays(-1).ToString("MM/dd")
                            End If

                            SeigyoList.Items.Add(yyyy & " " & DTM1.AddSeconds(-30).ToString("HH:mm:ss") & " [ON]")
                            If YoyakuList.Items(x).SubItems(0).Text = "BS" Then
                                SeigyoList.Items.Add(yyyy & " " & DTM1.AddSeconds(-20).ToString("HH:mm:ss") & " [ＢＳ]")
                            Else
                                SeigyoList.Items.Add(yyyy & " " & DTM1.AddSeconds(-20).ToString("HH:mm:ss") & " [地上]")
                            End If
                            SeigyoList.Items.Add(yyyy & " " & DTM1.AddSeconds(-10).ToString("HH:mm:ss") & " [CH_" & YoyakuList.Items(x).SubItems(1).Text & "]")

                            ' T100の場合
                        ElseIf Kisyu.Text = "WELLAREL-T100" Then
                            ' 00:00の場合は前日にする
                            If YoyakuList.Items(x).SubItems(4).Text = "00:00" Then
                                yyyy = DTM4.AddDays(-1).ToString("MM/dd")
                            End If
                            ' T100 sends OFF at -30 s and then ON at -20 s before the channel. It
                            ' sends no type command, because BS rows were already removed above.
                            SeigyoList.Items.Add(yyyy & " " & DTM1.AddSeconds(-30).ToString("HH:mm:ss") & " [OFF]")
                            SeigyoList.Items.Add(yyyy & " " & DTM1.AddSeconds(-20).ToString("HH:mm:ss") & " [ON]")
                            SeigyoList.Items.Add(yyyy & " " & DTM1.AddSeconds(-10).ToString("HH:mm:ss") & " [CH_" & YoyakuList.Items(x).SubItems(1).Text & "]")
                            ' BT200の場合
                        ElseIf Kisyu.Text = "WELLAREL-BT200" Then
                            ' 00:00、00:01の場合は前日にする（-80秒するため）
                            If YoyakuList.Items(x).SubItems(4).Text = "00:00" Or YoyakuList.Items(x).SubItems(4).Text = "00:01" Then
                                ' BT200 powers on 80 seconds early, so both 00:00 and 00:01 push
                                ' the ON line to the previous day. For example, 00:01 minus 80 s
                                ' is 23:59:40.
                                SeigyoList.Items.Add(DTM4.AddDays(-1).ToString("MM/dd") & " " & DTM1.AddSeconds(-80).ToString("HH:mm:ss") & " [ON]")
                            Else
                                SeigyoList.Items.Add(yyyy & " " & DTM1.AddSeconds(-80).ToString("HH:mm:ss") & " [ON]")
                            End If
                            ' 00:00の場合は前日にする
                            If YoyakuList.Items(x).SubItems(4).Text = "00:00" Then
                                ' Only 00:00 moves the date for the type and channel lines,
                                ' because 00:01 minus 20 s is still 00:00:40 on the same day.
                                yyyy = DTM4.AddDays(-1).ToString("MM/dd")
                            End If

                            If YoyakuList.Items(x).SubItems(0).Text = "BS" Then
                                SeigyoList.Items.Add(yyyy & " " & DTM1.AddSeconds(-20).ToString("HH:mm:ss") & " [ＢＳ]")
                            Else
                                SeigyoList.Items.Add(yyyy & " " & DTM1.AddSeconds(-20).ToString("HH:mm:ss") & " [地上]")
                            End If
                            SeigyoList.Items.Add(yyyy & " " & DTM1.AddSeconds(-10).ToString("HH:mm:ss") & " [CH_" & YoyakuList.Items(x).SubItems(1).Text & "]")

                        End If

                        ' スルーする場合
                    Else
                        ' Through path for BT200 or IR control. When the type matches the previous
                        ' row, ON and the type command are replaced by a through marker. The
                        ' channel line is still written, tagged スルー when the channel is also
                        ' unchanged.
                        If Kisyu.Text = "WELLAREL-BT200" Or IR_hantei = 4 Then
                            ' スルーするところ
                            ' 一つ前と同じ局の場合
                            If YoyakuList.Items(x - 1).SubItems(0).Text = YoyakuList.Items(x).SubItems(0).Text Then
                                SeigyoList.Items.Add("　[" & YoyakuList.Items(x).SubItems(0).Text & "]　スルー")

                                If YoyakuList.Items(x - 1).SubItems(1).Text = YoyakuList.Items(x).SubItems(1).Text Then
                                    SeigyoList.Items.Add(yyyy & " " & DTM1.AddSeconds(-10).ToString("HH:mm:ss") & " [CH_" & YoyakuList.Items(x).SubItems(1).Text & "]　スルー")
                                Else
                                    SeigyoList.Items.Add(yyyy & " " & DTM1.AddSeconds(-10).ToString("HH:mm:ss") & " [CH_" & YoyakuList.Items(x).SubItems(1).Text & "]")
                                End If

                            Else

                                If YoyakuList.Items(x).SubItems(0).Text = "BS" Then
                                    SeigyoList.Items.Add(yyyy & " " & DTM1.AddSeconds(-20).ToString("HH:mm:ss") & " [ＢＳ]")
                                Else
                                    SeigyoList.Items.Add(yyyy & " " & DTM1.AddSeconds(-20).ToString("HH:mm:ss") & " [地上]")
                                End If

                                SeigyoList.Items.Add(yyyy & " " & DTM1.AddSeconds(-10).ToString("HH:mm:ss") & " [CH_" & YoyakuList.Items(x).SubItems(1).Text & "]")

                            End If

                        ElseIf Kisyu.Text = "WELLAREL-T100" Then
                            ' スルーするところ
                            ' 一つ前と同じチャンネルの場合
                            If YoyakuList.Items(x - 1).SubItems(1).Text = YoyakuList.Items(x).SubItems(1).Text Then
                                SeigyoList.Items.Add(yyyy & " " & DTM1.AddSeconds(-10).ToString("HH:mm:ss") & " [CH_" & YoyakuList.Items(x).SubItems(1).Text & "]　スルー")
                            Else
                                SeigyoList.Items.Add(yyyy & " " & DTM1.AddSeconds(-10).ToString("HH:mm:ss") & " [CH_" & YoyakuList.Items(x).SubItems(1).Text & "]")
                            End If

                        End If

                    End If

                    ' The same threshold is applied looking ahead, so whenever the next row will
                    ' go through, this row's OFF is suppressed; the pair of decisions always
                    ' agree.
                    Action_x = 1
                    ' 予約されている項目よりは小さいなら、次の予約と比較する
                    If x < YoyakuList.Items.Count - 1 Then
                        DTM1 = DateTime.Parse(YoyakuList.Items(x).SubItems(5).Text & "/" & YoyakuList.Items(x).SubItems(6).Text & " " & YoyakuList.Items(x).SubItems(7).Text)
                        DTM3 = DateTime.Parse(YoyakuList.Items(x + 1).SubItems(2).Text & "/" & YoyakuList.Items(x + 1).SubItems(3).Text & " " & YoyakuList.Items(x + 1).SubItems(4).Text)

                        ' 経過時間
                        timespan = DTM3.Subtract(DTM1)

                        ' 設定値以上離れれば、スルーしない
                        If timespan.TotalMinutes <= Convert.ToDouble(NumericUpDown4.Value) Then
                            Action_x = 0
                        End If

                    End If

                    ' 次の予約まで離れていれば、OFFする
                    If Action_x = 1 Then
                        ' OFF is placed exactly at the stop MM/dd HH:mm:00, with no offset.
                        SeigyoList.Items.Add(YoyakuList.Items(x).SubItems(6).Text & " " & YoyakuList.Items(x).SubItems(7).Text & ":00 [OFF]")
                    Else
                        SeigyoList.Items.Add("　[OFF]　スルー")
                    End If
                Next
            End If
        End If

        ' Runs even when every row was pruned; Yoyaku_time then exits and leaves the plain
        ' caption.
        Yoyaku_time()

        DTM1 = Nothing
        DTM3 = Nothing
        timespan = Nothing
        Action_x = 0
    End Sub


    ''' <summary>
    ''' Sums stop minus start over all rows. For example, 21:00–22:30 plus 23:00 to 00:15 the next
    ''' day gives 90+75=165 minutes, shown as 2時間45分.
    ''' </summary>
    Private Sub Yoyaku_time()

        Label22.Text = "予約リスト"

        ' データが無かった場合
        If (YoyakuList.Items.Count = 0) Then
            Exit Sub
        End If

        Dim DT1 As DateTime
        Dim DT2 As DateTime
        Dim x As Integer
        Dim DTS As TimeSpan

        ' 合計時間（分）
        Dim total_minutes As Integer = 0
        ' 各予約の開始時間と終了時間の差を合計する
        For x = 0 To YoyakuList.Items.Count - 1

            DT1 = DateTime.Parse(YoyakuList.Items(x).SubItems(2).Text & "/" & YoyakuList.Items(x).SubItems(3).Text & " " & YoyakuList.Items(x).SubItems(4).Text)
            DT2 = DateTime.Parse(YoyakuList.Items(x).SubItems(5).Text & "/" & YoyakuList.Items(x).SubItems(6).Text & " " & YoyakuList.Items(x).SubItems(7).Text)

            '経過時間
            DTS = DT2.Subtract(DT1)

            ' 合計に加える
            total_minutes = total_minutes + DTS.TotalMinutes

        Next

        DTS = TimeSpan.FromMinutes(total_minutes)
        ' Fix truncates the hours, and Minutes is the remainder after whole hours, so 165 minutes
        ' becomes 2 and 45.
        Label22.Text = "予約リスト　（ トータル " & Fix(DTS.TotalHours) & "時間" & DTS.Minutes & "分 ）"

        x = 0
        DT1 = Nothing
        DT2 = Nothing
        DTS = Nothing
        total_minutes = 0

    End Sub

    ' 毎週の場合、コピー
    Private Sub Maishu_Go()

        ' 毎週の場合は
        If YoyakuList.Items(watasi).SubItems(8).Text.Contains("[毎週]") Then

            ' Columns 0–8 of the row at watasi are copied into A before that row is removed.
            A(0) = YoyakuList.Items(watasi).SubItems(0).Text
            A(1) = YoyakuList.Items(watasi).SubItems(1).Text
            A(2) = YoyakuList.Items(watasi).SubItems(2).Text
            A(3) = YoyakuList.Items(watasi).SubItems(3).Text
            A(4) = YoyakuList.Items(watasi).SubItems(4).Text
            A(5) = YoyakuList.Items(watasi).SubItems(5).Text
            A(6) = YoyakuList.Items(watasi).SubItems(6).Text
            A(7) = YoyakuList.Items(watasi).SubItems(7).Text
            A(8) = YoyakuList.Items(watasi).SubItems(8).Text

            ' 開始年月日、終了年月日を翌週分にしとく
            Dim DTS3 As DateTime
            ' Adding 7 days and then reading Year again rolls the year column forward when the
            ' shifted week crosses the year end.
            DTS3 = CDate(A(2) & "/" & A(3) & " 00:00")
            A(2) = DTS3.AddDays(7).Year
            A(3) = DTS3.AddDays(7).ToString("MM/dd")

            DTS3 = CDate(A(5) & "/" & A(6) & " 00:00")
            A(5) = DTS3.AddDays(7).Year
            A(6) = DTS3.AddDays(7).ToString("MM/dd")

            ' 予約リストから消し
            YoyakuList.Items.RemoveAt(watasi)

            ' Column 9 is recomputed as year & MM & dd & start time without the colon, and column
            ' 10 is empty. The new row is appended at the end of the list rather than at the old
            ' position.
            Dim lvi() As String = {A(0), A(1), A(2), A(3), A(4), A(5), A(6), A(7), A(8), A(2) & (Split(A(3), "/"))(0) & (Split(A(3), "/"))(1) & (A(4).Replace(":", "")), ""}

            ' 予約に追加
            YoyakuList.Items.Add(New ListViewItem(lvi))

            ' 「毎週」ではない場合
        Else
            ' Rows that are not weekly are simply removed.
            YoyakuList.Items.RemoveAt(watasi)
        End If

    End Sub

    ' 修正項目をクリックする事により、項目をコピー
    Private Sub YoyakuList_Click(sender As System.Object, e As System.EventArgs) Handles YoyakuList.Click

        ' Clears any earlier status text left in the title bar.
        Me.Text = Ver

        If YoyakuList.SelectedItems.Count = 0 Then Exit Sub

        ' Any exception here is swallowed, so a row with an unparseable time leaves the edit
        ' fields partly filled.
        Try
            ' 修正する予約番号を格納
            GetNo2 = YoyakuList.SelectedItems(0).Index

            ' コピーする
            TextBox1.Text = YoyakuList.Items(GetNo2).SubItems(8).Text

            ' 値を入れ込む際、年を入れる必要がある為
            DTP21.Value = CDate(tosi.Text & "/01/01 " & YoyakuList.Items(GetNo2).SubItems(4).Text & ":00")
            ' The pickers need a full date, so the year comes from tosi and the date is fixed at
            ' Jan 1; Button6 reads back only HH:mm.
            DTP22.Value = CDate(tosi.Text & "/01/01 " & YoyakuList.Items(GetNo2).SubItems(7).Text & ":00")

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' The edit group is usable only while a row is selected.
    ''' </summary>
    Private Sub YoyakuList_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles YoyakuList.SelectedIndexChanged

        If YoyakuList.SelectedItems.Count = 0 Then
            GroupBox1.Enabled = False
        Else
            GroupBox1.Enabled = True
        End If

    End Sub

    ' 修正 OK
    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click

        ' コピー内容を消しとく
        ListBox2.Items.Clear()

        ' 修正予約確定
        Dim Code_T100 As String
        Dim tousai As String
        Dim Year As String
        Dim StartDate As String
        Dim StopYear As String
        Dim StopDate As String
        Dim StartJihuku As String
        Dim StopJihuku As String
        Dim resetsu As String
        Dim tsutu As String

        Try
            ' 違っていた為修正 V1.07
            Code_T100 = YoyakuList.Items(GetNo2).SubItems(0).Text
            ' The type, channel, year and start date are kept from the row; the edit changes only
            ' the times and the title.
            tousai = YoyakuList.Items(GetNo2).SubItems(1).Text

            Year = YoyakuList.Items(GetNo2).SubItems(2).Text

            StartDate = YoyakuList.Items(GetNo2).SubItems(3).Text
            StartJihuku = DTP21.Value.ToString("HH:mm")

            ' The stop date starts equal to the start date; the row's original stop date is
            ' discarded.
            StopYear = Year
            StopDate = StartDate
            StopJihuku = DTP22.Value.ToString("HH:mm")
            resetsu = YoyakuList.Items(GetNo2).SubItems(8).Text
            tsutu = TextBox1.Text
            ' An empty TextBox1 keeps the old title.
            If Len(tsutu) = 0 Then
                tsutu = resetsu
            End If

            ' 時間が逆転していた場合
            If StartJihuku.Replace(":", "") * 1 > StopJihuku.Replace(":", "") * 1 Then
                Dim x As DateTime
                x = CDate(StopDate)
                StopDate = x.AddDays(1).ToString("MM/dd")
                x = Nothing
            End If

            ' 日付が逆転していた場合
            If Split(StartDate, "/")(0) * 1 > Split(StopDate, "/")(0) * 1 Then
                StopYear = Year * 1 + 1
            End If

            ' The ten original columns are backed up in ListBox2 so the Catch block can put the
            ' row back if a later step throws.
            For x As Integer = 0 To 9
                ' コピーする
                ListBox2.Items.Add(YoyakuList.Items(GetNo2).SubItems(x).Text)
            Next

            ' 古いのを削除
            YoyakuList.Items.RemoveAt(GetNo2)

            Dim lvi() As String

            If YoyakuList.Items.Count <> 0 Then
                Dim Action_x As Byte
                Action_x = 0

                Dim DTM1 As DateTime
                Dim DTM2 As DateTime
                Dim DTM3 As DateTime
                Dim DTM4 As DateTime
                Dim timespan1 As TimeSpan
                Dim timespan2 As TimeSpan
                Dim timespan3 As TimeSpan
                Dim timespan4 As TimeSpan

                ' 一旦比較する為の時間を「代入」
                ' もし一つ上の日付と被ったら（以下が大きかったら)
                ' 一つ下の日付と被ったら（以上が小さかったら)
                ' もしくは、前後を時間を上回っているまたはかぶるならば、または一緒だったらば
                For x As Integer = 0 To YoyakuList.Items.Count - 1
                    Action_x = 0

                    ' DTM3/DTM4 are the edited start and stop. The four spans are: existing start
                    ' minus new start, existing stop minus new stop, existing stop minus new
                    ' start, and existing start minus new stop.
                    DTM1 = DateTime.Parse(YoyakuList.Items(x).SubItems(2).Text & "/" & YoyakuList.Items(x).SubItems(3).Text & " " & YoyakuList.Items(x).SubItems(4).Text)
                    DTM2 = DateTime.Parse(YoyakuList.Items(x).SubItems(5).Text & "/" & YoyakuList.Items(x).SubItems(6).Text & " " & YoyakuList.Items(x).SubItems(7).Text)
                    DTM3 = DateTime.Parse(Year & "/" & StartDate & " " & StartJihuku)
                    DTM4 = DateTime.Parse(StopYear & "/" & StopDate & " " & StopJihuku)

                    ' Partial overlaps add 1 and containment or an identical span adds 3; a total
                    ' of 1 opens Form3 and more than 1 opens Form4. Existing 21:00–22:00 against
                    ' new 21:30–22:30 gives -30, -30, 30, which scores 1. Existing 21:00–23:00
                    ' against the same edit gives -30 and 30, which scores 3. Back-to-back spans
                    ' such as 20:00–21:00 and 21:00–22:00 score 0.
                    timespan1 = DTM1.Subtract(DTM3)
                    timespan2 = DTM2.Subtract(DTM4)
                    timespan3 = DTM2.Subtract(DTM3)
                    timespan4 = DTM1.Subtract(DTM4)

                    ' 被っていたら
                    If timespan1.TotalMinutes <= 0 And timespan2.TotalMinutes < 0 And timespan3.TotalMinutes > 0 Then
                        Action_x = Action_x + 1
                    End If
                    If timespan1.TotalMinutes < 0 And timespan2.TotalMinutes = 0 And timespan3.TotalMinutes > 0 Then
                        Action_x = Action_x + 1
                    End If
                    ' 前と被ったら
                    If timespan1.TotalMinutes > 0 And timespan2.TotalMinutes >= 0 And timespan4.TotalMinutes < 0 Then
                        Action_x = Action_x + 1
                    End If
                    If timespan1.TotalMinutes = 0 And timespan2.TotalMinutes > 0 And timespan4.TotalMinutes < 0 Then
                        Action_x = Action_x + 1
                    End If

                    ' 包含していたら
                    If timespan1.TotalMinutes < 0 And timespan2.TotalMinutes > 0 Then
                        Action_x = Action_x + 3
                    End If

                    If timespan1.TotalMinutes > 0 And timespan2.TotalMinutes < 0 Then
                        Action_x = Action_x + 3
                    End If
                    '対象が一緒だった場合
                    If timespan1.TotalMinutes = 0 And timespan2.TotalMinutes = 0 Then
                        Action_x = Action_x + 3
                    End If

                    ' A and B are filled on every pass, so when a conflict exits the loop they
                    ' hold the clashing row and the edited values.
                    A(0) = YoyakuList.Items(x).SubItems(0).Text
                    A(1) = YoyakuList.Items(x).SubItems(1).Text
                    A(2) = YoyakuList.Items(x).SubItems(8).Text
                    A(3) = YoyakuList.Items(x).SubItems(2).Text
                    A(4) = YoyakuList.Items(x).SubItems(3).Text
                    A(5) = Split(YoyakuList.Items(x).SubItems(4).Text, ":")(0)
                    A(6) = Split(YoyakuList.Items(x).SubItems(4).Text, ":")(1)
                    A(7) = Split(YoyakuList.Items(x).SubItems(7).Text, ":")(0)
                    A(8) = Split(YoyakuList.Items(x).SubItems(7).Text, ":")(1)

                    B(0) = Code_T100
                    B(1) = tousai
                    B(2) = tsutu
                    B(3) = Year
                    B(4) = StartDate
                    B(5) = Split(StartJihuku, ":")(0)
                    B(6) = Split(StartJihuku, ":")(1)
                    B(7) = Split(StopJihuku, ":")(0)
                    B(8) = Split(StopJihuku, ":")(1)

                    ' ある場合はある旨を表示
                    If Action_x = 1 Then
                        ' On a conflict the method returns before re-adding the edited row, and
                        ' its original columns are still in ListBox2.
                        GroupBox1.Enabled = False
                        Dim frm3 As New Form3()
                        frm3.Show()
                        Exit Sub

                    ElseIf Action_x > 1 Then
                        GroupBox1.Enabled = False
                        Dim frm4 As New Form4()
                        frm4.Show()
                        Exit Sub
                    End If

                Next

                DTM1 = Nothing
                DTM2 = Nothing
                DTM3 = Nothing
                DTM4 = Nothing

                timespan1 = Nothing
                timespan2 = Nothing
                timespan3 = Nothing
                timespan4 = Nothing
                Action_x = 0
            End If

            ' The edited row is appended with column 9 rebuilt from the year, start date and start
            ' time.
            lvi = {Code_T100, tousai, Year, StartDate, StartJihuku, StopYear, StopDate, StopJihuku, tsutu, Year & (Split(StartDate, "/"))(0) & (Split(StartDate, "/"))(1) & (StartJihuku.Replace(":", "")), ""}

            ' 予約に追加
            YoyakuList.Items.Add(New ListViewItem(lvi))
            ListBox2.Items.Clear()

            ' Titles longer than 18 characters are cut to 16 plus "..".
            If Len(resetsu) > 18 Then resetsu = resetsu.Substring(0, 16) & ".."

            ' 何か動作したならばタイトルバーの文字を変更してあげる
            Me.Text = resetsu & "　を、修正しました"

            ' Hozon_Go writes Cache2 from YoyakuList before Yoyaku_Go prunes BS or zero-length
            ' rows, so the saved file can still contain them.
            Hozon_Go()
            ' 設定通りになっているかリストボックスに追加
            Yoyaku_Go()

            GroupBox1.Enabled = False

            Code_T100 = ""
            tousai = ""
            Year = ""
            StartDate = ""
            StartJihuku = ""
            StopYear = ""
            StopDate = ""
            StopJihuku = ""
            resetsu = ""
            tsutu = ""

            task_Go()

        Catch ex As Exception
            ' The row is restored only when all ten backed-up columns are present. It is appended
            ' at the end with ten subitems.
            If ListBox2.Items.Count = 10 Then YoyakuList.Items.Add(New ListViewItem(ListBox2.Items.Cast(Of String).ToArray())) : ListBox2.Items.Clear()
            MessageBox.Show(Me, ex.Message)
        End Try
    End Sub

End Class
