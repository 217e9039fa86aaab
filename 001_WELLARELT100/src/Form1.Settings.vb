Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Double-clicking the tray icon toggles the window and always saves the settings.
    ''' </summary>
    Private Sub NotifyIcon1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        If Me.Visible = True Then
            Me.Visible = False
        Else
            Me.Visible = True
            Me.Activate()
        End If
        Hozon_Go()
    End Sub


    Private Sub DL_Button_Click(sender As Object, e As EventArgs) Handles DL_Button.Click
        ' The same button acts as cancel: a second click restores the caption and navigates
        ' WebBrowser1 to an empty address.
        If DL_Button.Text = "ダウンロード 中止" Then
            DL_Button.Text = "番組表 ダウンロード"
            WebBrowser1.Navigate("")
            Exit Sub
        End If
        ' The caption only switches to cancel when Ch_Set(0) holds more than its "-" entry.
        If Ch_Set(0).Items.Count > 1 Then DL_Button.Text = "ダウンロード 中止"
        Dim t1 As Long
        ' A download is forced when the right button is held, when Cache1 is missing or under
        ' 10000 bytes, or when its last write was 12 or more hours ago. For example, a 50 KB cache
        ' written 3 hours earlier is skipped.
        If MouseButtons = Windows.Forms.MouseButtons.Right Then GoTo DL_go_ch
        If Not File.Exists(Cache1) Then GoTo DL_go_ch
        Dim qq1 As New IO.FileInfo(Cache1)
        t1 = qq1.Length
        If t1 < 10000 Then GoTo DL_go_ch
        Dim tt1 As Date = DateTime.Now
        Dim tt2 As Date = FileDateTime(Cache1)
        Dim tt3 As TimeSpan = tt1.Subtract(tt2)
        If tt3.TotalHours >= 12 Then GoTo DL_go_ch
        MessageBox.Show(Me, "12時間以内なのでスキップしました！" & vbCrLf & vbCrLf & "（右クリック＆クリックで強制ダウンロード可能）")
        DL_Button.Text = "番組表 ダウンロード"
        Exit Sub
DL_go_ch:
        DL_GO()
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        TiikiGet_Go()
        Dim qq1 As String
        Dim ken1 As DateTime = DateTime.Now
        ' The chart address is built from Ken_No1 and the current hour; the "00" after HH zeroes
        ' the minutes.
        qq1 = ("https://www.tvkingdom.jp/chart/") + Ken_No1 + ".action?head=" + ken1.ToString("yyyyMMddHH00") + "&span=24&chartWidth=950&cellHeight=1&sticky=false&descriptive=true&iepgType=1&buttonType=1"
        Hiraku_Go(qq1)
        qq1 = ""
        ken1 = Nothing
    End Sub

    Private Sub Syokika_Click(sender As Object, e As EventArgs) Handles Syokika.Click
        Media.SystemSounds.Beep.Play()
        ' The default button is No, so pressing Enter does not reset.
        If MessageBox.Show("チャンネル設定を初期化しますか？", "選択", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> System.Windows.Forms.DialogResult.Yes Then Exit Sub
        Ken_set1.Enabled = True
        Ken_set2.Enabled = True
        ' Channels 0–11 go back to a single "-" and are unlocked. Channels 12–23 are unlocked only
        ' for BT200.
        For i = 0 To 11
            Ch_Set(i).Items.Clear()
            Ch_Set(i).Items.Add("-")
            Ch_Set(i).SelectedIndex = 0
            Ch_Set(i).Enabled = True
        Next
        For i = 12 To 23
            Ch_Set(i).Items.Clear()
            Ch_Set(i).Items.Add("-")
            Ch_Set(i).SelectedIndex = 0
            If Kisyu.Text = "WELLAREL-BT200" Then Ch_Set(i).Enabled = True
        Next
        CheckedListBox1.Items.Clear()
        ' Both caches and all reservations are cleared. Hozon_Go later deletes Cache2 again
        ' instead of writing an empty file.
        File.Delete(Cache1)
        File.Delete(Cache2)
        Syokika.Enabled = False
        YoyakuList.Items.Clear()
        Dim qq1 As Byte
        qq1 = Nothing
        Task_del()
    End Sub

    Private Sub Kisyu_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Kisyu.SelectedIndexChanged
        Dim qq1 As Short
        If YoyakuList.Items.Count <> 0 Then
            For i = 0 To YoyakuList.Items.Count - 1
                ' If any BS reservation exists, Cache2 is copied to .bak before Yoyaku_Go below,
                ' which on T100 removes BS rows. File.Copy does not overwrite, hence the delete
                ' first.
                If YoyakuList.Items(i).SubItems(0).Text = "BS" Then
                    If Not IO.File.Exists(Cache2) Then Exit For
                    File.Delete(Cache2.Replace(".txt", ".bak"))
                    File.Copy(Cache2, Cache2.Replace(".txt", ".bak"))
                    Exit For
                End If
            Next
        End If
        ' T100 locks channels 12–23. Other models unlock them only when channels 0–11 are
        ' unlocked.
        If Kisyu.Text = "WELLAREL-T100" Then
            Ti.Enabled() = False
            Bs.Enabled() = False
            For i = 12 To 23
                Ch_Set(i).Enabled() = False
            Next
        Else
            Ti.Enabled() = True
            Bs.Enabled() = True
            If Ch_Set(0).Enabled() = True Then
                For i = 12 To 23
                    Ch_Set(i).Enabled() = True
                Next
            End If
        End If
        NotifyIcon1.Text() = Kisyu.Text()
        ' Without program data nothing is rebuilt, so Yoyaku_Go does not run on this path.
        If BanData.Items.Count = 0 Then Exit Sub
        If Label32.Text = "検 索" Then Junle_mode()
        Bangumi_GO()
        Yoyaku_Go()
        qq1 = Nothing
        task_Go()
    End Sub

    Private Sub roc_CheckedChanged(sender As Object, e As EventArgs) Handles roc.CheckedChanged
        If roc.Checked = True Then
            Kisyu.Enabled = False
        Else
            Kisyu.Enabled = True
        End If
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Dim qq1 As Form6
        qq1 = New Form6()
        qq1.Show()
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        If Not IO.File.Exists(Application.StartupPath + "\説明.htm") Then Exit Sub
        Hiraku_Go(Application.StartupPath + "\説明.htm")
    End Sub

    Private Sub Oto_Click(sender As Object, e As EventArgs) Handles Oto.Click
        If Oto.Checked = True Then Console.Beep(600, 80)
    End Sub

    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.Click
        Dim qq1 As Byte
        ' Unlocking 0–11 needs a Yes in the dialog; locking happens at once with no prompt.
        If Ch_Set(0).Enabled = False Then
            Media.SystemSounds.Beep.Play()
            If MessageBox.Show("チャンネル設定のロックを解除します" + vbCrLf +
                                "設定が終わればロック状態に戻してしてください" + vbCrLf +
                                 "（ロックしておかないと初期設定モードになるので）" + vbCrLf + vbCrLf +
                                 "設定を変更したら、ソフトを再起動して" + vbCrLf +
                                  "「おまかせ」の「自動予約する放送局」も設定してください", "注意", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Yes Then
                For qq1 = 0 To 11
                    Ch_Set(qq1).Enabled() = True
                Next
            End If
        Else
            For qq1 = 0 To 11
                Ch_Set(qq1).Enabled() = False
            Next
        End If
        qq1 = Nothing
    End Sub

    Private Sub Label57_Click(sender As Object, e As EventArgs) Handles Label57.Click
        Dim qq1 As Byte
        ' Same lock toggle as Label5, for channels 12–23.
        If Ch_Set(12).Enabled = False Then
            Media.SystemSounds.Beep.Play()
            If MessageBox.Show("チャンネル設定のロックを解除します" + vbCrLf +
                               "設定が終わればロック状態に戻してしてください" + vbCrLf +
                                 "（ロックしておかないと初期設定モードになるので）" + vbCrLf + vbCrLf +
                                 "設定を変更したら、ソフトを再起動して" + vbCrLf +
                                  "「おまかせ」の「自動予約する放送局」も設定してください", "注意", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Yes Then
                For qq1 = 12 To 23
                    Ch_Set(qq1).Enabled() = True
                Next
            End If
        Else
            For qq1 = 12 To 23
                Ch_Set(qq1).Enabled() = False
            Next
        End If
        qq1 = Nothing
    End Sub

    ''' <summary>
    ''' Changing the through threshold rebuilds the command list immediately.
    ''' </summary>
    Private Sub NumericUpDown4_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown4.ValueChanged
        Yoyaku_Go()
    End Sub

    Private Sub Pro_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Pro.KeyPress
        ' Blocks . \ < > | : * ? / at the keyboard only; pasted text is not filtered.
        If e.KeyChar = "." Or e.KeyChar = "\" Or e.KeyChar = "<" Or e.KeyChar = ">" Or e.KeyChar = "|" Or e.KeyChar = ":" Or e.KeyChar = "*" Or e.KeyChar = "?" Or e.KeyChar = "/" Then e.Handled = True
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = "." Or e.KeyChar = "\" Or e.KeyChar = "<" Or e.KeyChar = ">" Or e.KeyChar = "|" Or e.KeyChar = ":" Or e.KeyChar = "*" Or e.KeyChar = "?" Or e.KeyChar = "/" Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Adds one point for each of the three helper files found next to the executable. With all
    ''' three the IR group is shown and a checked CheckBox1 adds the fourth point; otherwise the
    ''' group is hidden and the box unchecked.
    ''' </summary>
    Private Sub IR_check()
        IR_hantei = Nothing
        If File.Exists(Application.StartupPath + "\USB赤外線リモコンアドバンス用.exe") = True Then IR_hantei += 1
        If File.Exists(Application.StartupPath + "\USB_IR_Library.dll") = True Then IR_hantei += 1
        If File.Exists(Application.StartupPath + "\data\ir_data.txt") = True Then IR_hantei += 1
        If IR_hantei = 3 Then
            GroupBox3.Visible = True
        Else
            GroupBox3.Visible = False
            CheckBox1.Checked = False
        End If
        If CheckBox1.Checked = True Then IR_hantei += 1
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        ' Recomputes IR_hantei first, so Yoyaku_Go sees the new value.
        IR_check()
        Yoyaku_Go()
    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        Dim p As New Process
        With p.StartInfo
            .FileName = "USB赤外線リモコンアドバンス用.exe"
            ' The executable name is relative and the working directory is set to the startup
            ' folder.
            .WorkingDirectory = Application.StartupPath
        End With
        p.Start()
    End Sub

    Private Sub Toguru_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Toguru.SelectedIndexChanged
        If Toguru.SelectedIndex = 1 Then
            BS_TI = True
        Else
            BS_TI = False
        End If
        ' Saves only when CheckBox3 is checked; On Error Resume Next ignores any failure while
        ' saving.
        If CheckBox3.Checked = True Then
            On Error Resume Next
            Hozon_Go()
        End If
    End Sub

    Private Sub Cache1_Go()
        BanData.Items.Clear()
        ' Each line of Cache1 becomes one BanData item before Bangumi_GO runs.
        Dim tPutStream As New StreamReader(Cache1)
        While tPutStream.Peek() > -1
            BanData.Items.Add(tPutStream.ReadLine)
        End While
        tPutStream.Close()
        Bangumi_GO()
    End Sub

    Private Sub Cache2_Go()
        Dim strLine As String
        Dim qq1() As String
        YoyakuList.Items.Clear()
        YoyakuList.BeginUpdate()
        Dim tPutStream1 As New StreamReader(Cache2)
        While tPutStream1.Peek() > -1
            strLine = tPutStream1.ReadLine
            If strLine = "" Then
            Else
                ReDim qq1(10)
                qq1(0) = Split(strLine, "　,　")(0)
                qq1(1) = Split(strLine, "　,　")(1)
                qq1(2) = Split(strLine, "　,　")(2)
                qq1(3) = Split(strLine, "　,　")(3)
                qq1(4) = Split(strLine, "　,　")(4)
                qq1(5) = Split(strLine, "　,　")(5)
                qq1(6) = Split(strLine, "　,　")(6)
                qq1(7) = Split(strLine, "　,　")(7)
                qq1(8) = Split(strLine, "　,　")(8)
                qq1(9) = Split(strLine, "　,　")(9)
                qq1(10) = ""
                YoyakuList.Items.Add(New ListViewItem(qq1))
            End If
        End While
        tPutStream1.Close()
        ' BeginUpdate/EndUpdate bracket the bulk add so the list redraws once.
        YoyakuList.EndUpdate()
        Yoyaku_Go()
        strLine = ""
    End Sub

    Private Sub Form1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Settings are saved before the tray icon is hidden and the temporary file is removed.
        Hozon_Go()
        NotifyIcon1.Visible = False
        File.Delete(DefDir + "\iepg.tvpi")
        Task_del()
    End Sub

    Private Sub Hozon_Go()
        Dim strLine As String
        Dim no, no2 As Integer
        strLine = ""
        ' Code page 65001 is UTF-8; False overwrites SetFile1 on every save.
        Dim writer As New StreamWriter(SetFile1, False, System.Text.Encoding.GetEncoding(65001))
        writer.WriteLine("[機種]:" + Kisyu.Text)
        For no = 0 To 23
            ' Only channels other than "-" are listed, each followed by a comma.
            If Ch_Set(no).SelectedItem <> "-" Then strLine = strLine & Ch_Set(no).SelectedItem & ","
        Next
        writer.WriteLine("[チャンネル]:" + strLine)
        For no = 0 To 23
            writer.WriteLine("[チャンネル設定" & no & "]:" & Ch_Set(no).SelectedItem())
        Next
        writer.WriteLine("[音]:" & Oto.Checked)
        writer.WriteLine("[外部入力名]:" + GaibuMei.Text)
        strLine = ""
        If CheckedListBox1.Items.Count <> 0 Then
            For no = 0 To CheckedListBox1.Items.Count - 1
                If CheckedListBox1.GetItemChecked(no) = True Then
                    ' One ■ or □ per CheckedListBox1 item, in item order.
                    strLine = strLine + "■" + ","
                Else
                    strLine = strLine + "□" + ","
                End If

            Next
        End If
        writer.WriteLine("[自動ワード局]:" + strLine)
        strLine = ""
        If Word_List.Items.Count <> 0 Then
            For no = 0 To Word_List.Items.Count - 1
                strLine = strLine & Word_List.Items(no) & ","
            Next
        End If
        writer.WriteLine("[ワード]:" + strLine)
        writer.WriteLine("[説明も対象]:" & CheckBox2.Checked)
        writer.WriteLine("[キー操作]:" & iepg_auto.Checked)
        writer.WriteLine("[キー操作秒1]:" & NumericUpDown1.Value)
        writer.WriteLine("[キー操作秒2]:" & NumericUpDown2.Value)
        writer.WriteLine("[キー操作秒3]:" & NumericUpDown3.Value)

        For no = 0 To 2
            strLine = ""
            For no2 = 0 To iEPG_Mode(no).Rows.Count - 1
                If iEPG_Mode(no)(0, no2).Value <> "" And iEPG_Mode(no)(1, no2).Value <> "" Then strLine = strLine & (iEPG_Mode(no)(0, no2).Value & "_" & iEPG_Mode(no)(1, no2).Value & "　," & "　")
            Next
            writer.WriteLine("[iPEG操作" & no & "]:" & strLine)
        Next

        writer.WriteLine("[地域1]:" & Ken_set1.SelectedItem)
        writer.WriteLine("[地域2]:" & Ken_set2.SelectedItem)
        writer.WriteLine("[ＤＬ日数]:" & DL_Time.SelectedItem)
        writer.WriteLine("[自動ＤＬ]:" & AutoDL.Checked)
        strLine = ""
        For no = 0 To 23
            strLine = strLine + Ch_No(no).Text + ","
        Next
        writer.WriteLine("[バルーン表示局]:" + strLine)
        writer.WriteLine("[制御早める秒]:" & TimeUD.Value)
        writer.WriteLine("[フィルター.日]:" + Combo_Hi.Text)
        writer.WriteLine("[フィルター.ジャンル]:" + Combo_jan.Text)
        writer.WriteLine("[ＯＦＦスルー分]:" & NumericUpDown4.Value)
        writer.WriteLine("[USB赤外線リモコン使用]:" & CheckBox1.Checked)
        writer.WriteLine("[トグル式]:" & CheckBox3.Checked)
        writer.WriteLine("[USBリモコン.波]:" & Toguru.SelectedIndex)
        writer.WriteLine("[ffmpegパス]:" + TextBox4.Text)
        writer.WriteLine("[録画保存フォルダ]:" + TextBox3.Text)
        writer.WriteLine("[ffmpeg録画]:" & CheckBox4.Checked)
        writer.Close()
        ' An empty reservation list deletes Cache2 rather than writing an empty file.
        If YoyakuList.Items.Count <> 0 Then
            Dim writer2 As New StreamWriter(Cache2, False, System.Text.Encoding.GetEncoding(65001))
            For no = 0 To YoyakuList.Items.Count - 1
                writer2.WriteLine(YoyakuList.Items(no).SubItems(0).Text + "　,　" + YoyakuList.Items(no).SubItems(1).Text + "　,　" + YoyakuList.Items(no).SubItems(2).Text + "　,　" + YoyakuList.Items(no).SubItems(3).Text + "　,　" + YoyakuList.Items(no).SubItems(4).Text + "　,　" + YoyakuList.Items(no).SubItems(5).Text + "　,　" + YoyakuList.Items(no).SubItems(6).Text + "　,　" + YoyakuList.Items(no).SubItems(7).Text + "　,　" + YoyakuList.Items(no).SubItems(8).Text + "　,　" + YoyakuList.Items(no).SubItems(9).Text)
            Next
            writer2.Close()
        Else
            File.Delete(Cache2)
        End If
        no = Nothing
        no2 = Nothing
        strLine = ""
    End Sub

    Private Sub Log_Hozon(non As Byte)
        Dim tt1 As Date = DateTime.Now
        ' "ddd" gives a culture-dependent weekday abbreviation, so each weekday has its own file.
        ' Deleting it when it is more than 24 hours old keeps last week's entries from
        ' accumulating.
        If File.Exists(DefDir + "\制御ログ_" + tt1.ToString("ddd") + ".txt") Then
            Dim tt2 As Date = FileDateTime(DefDir + "\制御ログ_" + tt1.ToString("ddd") + ".txt")
            Dim tt3 As TimeSpan = tt1.Subtract(tt2)
            If tt3.TotalHours > 24 Then File.Delete(DefDir + "\制御ログ_" + tt1.ToString("ddd") + ".txt")
            tt2 = Nothing
            tt3 = Nothing
        End If
        ' OFF lines get an extra blank line, which separates one reservation's commands from the
        ' next. Code page 932 is Shift_JIS.
        If SeigyoList.Items(non).ToString.Contains(" [OFF]") = True Then
            File.AppendAllText(DefDir + "\制御ログ_" + tt1.ToString("ddd") + ".txt", SeigyoList.Items(non) & vbCrLf & vbCrLf, System.Text.Encoding.GetEncoding(932))
        Else
            File.AppendAllText(DefDir + "\制御ログ_" + tt1.ToString("ddd") + ".txt", SeigyoList.Items(non) & vbCrLf, System.Text.Encoding.GetEncoding(932))
        End If
        tt1 = Nothing
    End Sub

    Private Sub Log2_Hozon(non As Byte)
        Dim strLine As String
        Dim tt1 As Date = DateTime.Now
        If File.Exists(DefDir + "\制御ログ_" + tt1.ToString("ddd") + ".txt") Then
            Dim tt2 As Date = FileDateTime(DefDir + "\制御ログ_" + tt1.ToString("ddd") + ".txt")
            Dim tt3 As TimeSpan = tt1.Subtract(tt2)
            If tt3.TotalHours > 24 Then File.Delete(DefDir + "\制御ログ_" + tt1.ToString("ddd") + ".txt")
            tt2 = Nothing
            tt3 = Nothing
        End If
        ' Writes a 予約終了 block: type_channel, start date, start～stop and the title in 「」.
        strLine = "予約終了" + vbCrLf + YoyakuList.Items(non).SubItems(0).Text + "_" + YoyakuList.Items(non).SubItems(1).Text + " " + YoyakuList.Items(non).SubItems(3).Text + " " + YoyakuList.Items(non).SubItems(4).Text + "～" + YoyakuList.Items(non).SubItems(7).Text + " 「" + YoyakuList.Items(non).SubItems(8).Text + "」"
        File.AppendAllText(DefDir + "\制御ログ_" + tt1.ToString("ddd") + ".txt", strLine + vbCrLf + vbCrLf, System.Text.Encoding.GetEncoding(932))
        strLine = ""
        tt1 = Nothing
    End Sub

End Class
