' Shows a dialog for two reservations whose times collide, an upper one read from Form1.A and a
' lower one from Form1.B, and lets the user resolve the clash in Form1.YoyakuList. On load it
' turns both time ranges into minute counts on one shared scale and decides which reservation
' starts first. It then sets HScrollBar1 to span the overlap and draws both bars with Gazou_Go.
' Moving the scroll bar picks a split minute (Naka, shown in NUD9/NUD10). Button2 cuts the
' reservations at that split, Button1 drops the upper one, and closing without either may re-add a
' pending ListBox2 row.
Imports System.Drawing.Text.TextRenderingHint

Public Class Form3

    ''' <summary>
    ''' Stays True until Button1 or Button2 commits a change, so FormClosed only restores the
    ''' ListBox2 row after a cancel or a plain close.
    ''' </summary>
    Dim CanFlg As Boolean = True

    ''' <summary>
    ''' Start (Mae) and end (Ato) of each reservation as minutes past midnight, hours * 60 +
    ''' minutes. Load and later steps may add 1440 so that times after midnight sort after those
    ''' before it.
    ''' </summary>
    Dim Pro1_Mae As Integer = 0
    Dim Pro1_Ato As Integer = 0

    Dim Pro2_Mae As Integer = 0
    Dim Pro2_Ato As Integer = 0

    ''' <summary>
    ''' Split point in the same minute scale as the Pro fields, also 1440 higher when it falls after
    ''' midnight.
    ''' </summary>
    Dim Naka As Integer = 0

    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '警告音
        System.Media.SystemSounds.Beep.Play()

        'タイマー停止
        Form1.Timer1.Stop()

        '画面位置
        Me.SetDesktopLocation(Screen.GetWorkingArea(Me).Width - 290 - 500, Screen.GetWorkingArea(Me).Height - 600)

        'PictureBox_初期
        PictureBox1.Image = New Bitmap(PictureBox1.Width, PictureBox1.Height)

        '上
        TiBs1.Text = Form1.A(0)
        Ch1.Text = Form1.A(1)
        Pro1.Text = Form1.A(2)
        tosi1.Text = Form1.A(3)
        Niti1.Text = Form1.A(4)
        NUD1.Text = Form1.A(5)
        NUD2.Text = Form1.A(6)
        NUD3.Text = Form1.A(7)
        NUD4.Text = Form1.A(8)

        '下
        TiBs2.Text = Form1.B(0)
        Ch2.Text = Form1.B(1)
        Pro2.Text = Form1.B(2)
        tosi2.Text = Form1.B(3)
        Niti2.Text = Form1.B(4)
        NUD5.Text = Form1.B(5)
        NUD6.Text = Form1.B(6)
        NUD7.Text = Form1.B(7)
        NUD8.Text = Form1.B(8)

        '年月日（上）
        Dim Nyuryoku_tosi1 As String
        Dim Nyuryoku_Niti1 As String

        Dim Now_Time As Date = Date.Now

        'NUD_(上の)000000
        Pro1_Mae = NUD1.Text * 60D + NUD2.Text * 1D
        Pro1_Ato = NUD3.Text * 60D + NUD4.Text * 1D

        '日付
        Nyuryoku_tosi1 = tosi1.Text
        Nyuryoku_Niti1 = Niti1.Text
        '午前0時_対応
        Dim Nyuryoku_Jikan1 As String = NUD1.Text & ":" & NUD2.Text
        ' A month earlier than the current one is taken to mean next year, e.g. month 1 while the
        ' clock says month 12. The new year comes from the clock plus one, not from tosi1.
        If Split(Nyuryoku_Niti1, "/", -1)(0) * 1D < Now_Time.Month * 1 Then
            '年を+1する
            Dim NenData As Date = Now_Time.AddYears(1)
            Nyuryoku_tosi1 = NenData.ToString("yyyy")
        End If
        Dim Nyuryoku_tosi3 As String = Nyuryoku_tosi1
        Dim Nyuryoku_Niti3 As String = Nyuryoku_Niti1
        '午前0時_対応
        Dim Nyuryoku_Jikan3 As String = NUD3.Text & ":" & NUD4.Text
        ' Only the hour fields are compared, so a range like 23:00 to 01:00 moves its end date one
        ' day forward. A range like 10:40 to 10:20 in the same hour does not.
        If NUD1.Text * 1D > NUD3.Text * 1D Then
            '日付を+1する
            Dim niti_data As Date = Nyuryoku_Niti3
            Dim myNiti As Date = niti_data.AddDays(1)
            Nyuryoku_Niti3 = myNiti.ToString("MM/dd")
        End If
        '月対応
        If Split(Nyuryoku_Niti3, "/", -1)(0) * 1D < Now_Time.Month * 1 Then
            '年を+1する
            Dim NenData As Date = Now_Time.AddYears(1)
            Nyuryoku_tosi3 = NenData.ToString("yyyy")
        End If

        '年月日（下）
        Dim Nyuryoku_tosi2 As String
        Dim Nyuryoku_Niti2 As String

        'NUD_(上の)000000
        Pro2_Mae = NUD5.Text * 60D + NUD6.Text * 1D
        Pro2_Ato = NUD7.Text * 60D + NUD8.Text * 1D

        '日付
        Nyuryoku_tosi2 = tosi2.Text
        Nyuryoku_Niti2 = Niti2.Text
        '午前0時_対応
        Dim Nyuryoku_Jikan2 As String = NUD5.Text & ":" & NUD6.Text
        If Split(Nyuryoku_Niti2, "/", -1)(0) * 1D < Now_Time.Month * 1 Then
            '年を+1する
            Dim NenData As Date = Now_Time.AddYears(1)
            Nyuryoku_tosi2 = NenData.ToString("yyyy")
        End If
        Dim Nyuryoku_tosi4 As String = Nyuryoku_tosi2
        Dim Nyuryoku_Niti4 As String = Nyuryoku_Niti2
        '午前0時_対応
        Dim Nyuryoku_Jikan4 As String = NUD7.Text & ":" & NUD8.Text
        If NUD5.Text * 1D > NUD7.Text * 1D Then
            '日付を+1する
            Dim niti_data As Date = Nyuryoku_Niti4
            Dim myNiti As Date = niti_data.AddDays(1)
            Nyuryoku_Niti4 = myNiti.ToString("MM/dd")
        End If
        '月対応
        If Split(Nyuryoku_Niti4, "/", -1)(0) * 1D < Now_Time.Month * 1 Then
            '年を+1する
            Dim NenData As Date = Now_Time.AddYears(1)
            Nyuryoku_tosi4 = NenData.ToString("yyyy")
        End If



        'DateTimePicker形成
        Dim m_starttime As DateTime = DateTime.Parse(Nyuryoku_tosi1 & "/" & Nyuryoku_Niti1 & " " & Nyuryoku_Jikan1)
        Dim m_starttime2 As DateTime = DateTime.Parse(Nyuryoku_tosi2 & "/" & Nyuryoku_Niti2 & " " & Nyuryoku_Jikan2)
        ' Negative when the upper reservation starts before the lower one. m_yoyaku2 compares the
        ' two end times the same way.
        Dim m_yoyaku1 As TimeSpan = m_starttime.Subtract(m_starttime2)

        Dim m_endtime As DateTime = DateTime.Parse(Nyuryoku_tosi3 & "/" & Nyuryoku_Niti3 & " " & Nyuryoku_Jikan3)
        Dim m_endtime2 As DateTime = DateTime.Parse(Nyuryoku_tosi4 & "/" & Nyuryoku_Niti4 & " " & Nyuryoku_Jikan4)
        Dim m_yoyaku2 As TimeSpan = m_endtime.Subtract(m_endtime2)

        '間
        Dim Hantei As Byte = 1

        '■重なっている時
        If m_yoyaku1.TotalMinutes < 0 Or m_yoyaku2.TotalMinutes < 0 Then
            Hantei = 1
            If m_yoyaku1.TotalMinutes > 0 Then
                Hantei = 2
            End If
        Else
            '■（上が前）と（下が後ろ）のとき
            Hantei = 2
        End If
        '■間エリア計算

        If Hantei = 1 Then
            ' Each later time gets 1440 added when it reads earlier than the leading start, which
            ' makes the scale rise through midnight. For example, a start of 1380 (23:00) and an
            ' end of 60 (01:00) become 1380 and 1500.
            If Pro1_Mae > Pro1_Ato Then
                Pro1_Ato = Pro1_Ato + 1440
            End If
            ' Compares against the leading start Pro1_Mae, not the lower start itself, so a lower
            ' start that is smaller is read as next day.
            If Pro1_Mae > Pro2_Mae Then
                Pro2_Mae = Pro2_Mae + 1440
            End If
            If Pro1_Mae > Pro2_Ato Then
                Pro2_Ato = Pro2_Ato + 1440
            End If
            '追加フォーム表示
            '前時間（上の）になる時　取得
            NUD9.Text = NUD3.Text
            NUD10.Text = NUD4.Text
            '計算後　この幅で表示
            Naka = Pro1_Ato

            ' The scroll bar spans the overlap, from the later start to the leading reservation's
            ' end. It starts at that end, which is also where NUD9/NUD10 and Naka begin.
            HScrollBar1.Minimum = Pro2_Mae
            HScrollBar1.Maximum = Pro1_Ato
            HScrollBar1.Value = Pro1_Ato

        Else
            ' Mirror of the Hantei 1 branch with the lower reservation as the leading one.
            If Pro2_Mae > Pro2_Ato Then
                Pro2_Ato = Pro2_Ato + 1440
            End If
            If Pro2_Mae > Pro1_Mae Then
                Pro1_Mae = Pro1_Mae + 1440
            End If
            If Pro2_Mae > Pro1_Ato Then
                Pro1_Ato = Pro1_Ato + 1440
            End If
            '追加フォーム表示
            '前時間（上の）になる時　取得
            NUD9.Text = NUD7.Text
            NUD10.Text = NUD8.Text
            '計算後　この幅で表示
            Naka = Pro2_Ato

            HScrollBar1.Minimum = Pro1_Mae
            HScrollBar1.Maximum = Pro2_Ato
            HScrollBar1.Value = Pro2_Ato
        End If

        ' First drawing, with the split still at the leading reservation's end.
        Call Gazou_Go()

    End Sub

    ''' <summary>
    ''' Converts the scroll position back to a clock time for NUD9/NUD10. Button2 stays disabled
    ''' unless the new split passes the range check below.
    ''' </summary>
    Private Sub HScrollBar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HScrollBar1.ValueChanged
        Button2.Enabled = False
        Try
            ' Values of 1440 or more are after midnight. For example, 1500 gives 60 \ 60 = 1 and
            ' 60 Mod 60 = 0, shown as "01":"00", and Naka is rebuilt as 60 + 0 + 1440 = 1500.
            If HScrollBar1.Value >= 1440 Then
                '前時間（上の）になる時　取得
                NUD9.Text = (HScrollBar1.Value - 1440) \ 60
                NUD10.Text = (HScrollBar1.Value - 1440) Mod 60
                '計算後　この幅で表示
                Naka = (NUD9.Text * 60D) + (NUD10.Text * 1D) + (1440D)
            Else
                '前時間（上の）になる時　取得
                NUD9.Text = (HScrollBar1.Value) \ 60
                NUD10.Text = (HScrollBar1.Value) Mod 60
                '計算後　この幅で表示
                Naka = (NUD9.Text * 60D) + (NUD10.Text * 1D)
            End If

            ' Zero-pads to two digits so the text matches the "HH:mm" strings stored in YoyakuList
            ' and parsed by CDate later.
            If NUD9.Text.Length = 1 Then
                NUD9.Text = "0" & NUD9.Text
            End If
            If NUD10.Text.Length = 1 Then
                NUD10.Text = "0" & NUD10.Text
            End If

            ' Redrawing and Button2 are allowed only when Naka lies between Pro2_Mae and Pro1_Ato
            ' inclusive. Any exception above is swallowed and leaves Button2 disabled.
            If Naka <= Pro1_Ato And Naka >= Pro2_Mae Then
                Call Gazou_Go()
                Button2.Enabled = True
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Redraws the bitmap set up in Load: two pink bars with their start and end labels, plus a
    ''' blue line labelled with the split time. All positions use the same minute scale as the
    ''' scroll bar.
    ''' </summary>
    Private Sub Gazou_Go()

        'エリアを作成する Graphics --------------------------------------------------------------------
        Dim Gc1 As Graphics = Graphics.FromImage(PictureBox1.Image)

        '画面を白色でクリアする
        '(透明 にする と α値以外の値は無視されます)
        Gc1.Clear(Color.White)

        '一番最初
        Dim IDATA As Integer = Pro1_Mae
        ' IDATA is the earliest start and SDATA the latest end. Together they fix the left and
        ' right edges of the timeline.
        If Pro1_Mae > Pro2_Mae Then
            IDATA = Pro2_Mae
        End If

        '一番最後
        Dim SDATA As Integer = Pro2_Ato
        ' The width minus 80 leaves a 40-pixel margin on each side for labels. For example, width
        ' 400, IDATA 1320 and SDATA 1560 give 320 / 240 ≈ 1.33 pixels per minute.
        If Pro1_Ato > Pro2_Ato Then
            SDATA = Pro1_Ato
        End If

        '60*24=1440
        Dim AiJikan As Single = (PictureBox1.Width - 80) / ((SDATA) - IDATA)

        'Pen-----------------------
        Dim Myペン As Pen
        Myペン = New Drawing.Pen(Color.Red, 0.1)

        'Brush----------------------
        Dim Gc1_Pink As SolidBrush  'ピンクのブラシ作成
        Gc1_Pink = New SolidBrush(Color.LavenderBlush)

        Dim Gc1_Blue As SolidBrush  'ブルーのブラシ作成
        Gc1_Blue = New SolidBrush(Color.Blue)

        Dim Gc1_Black As SolidBrush  'ブラックのブラシ作成
        Gc1_Black = New SolidBrush(Color.Black)

        'フォント　文字色
        Dim mojiSize As Single, mojiName As String, font1 As Font
        mojiSize = 8
        mojiName = "MS UI Gothic" '使用するフォントを選択
        font1 = New Font(mojiName, mojiSize, FontStyle.Regular)

        '上---------------------------------------------------------
        Dim Start As Integer = (((Pro1_Mae - IDATA) * AiJikan) + 40)
        ' Bar width is the reservation length in minutes times the pixel scale. Start is offset
        ' from the earliest start plus the 40-pixel margin.
        Dim Konnyaku As Integer = ((Pro1_Ato - Pro1_Mae) * AiJikan)
        Debug.Print("Pro1_Mae：" & Pro1_Mae)
        Debug.Print("Start：" & Start)
        ' The upper bar occupies y 3 to 21 and the lower bar y 21 to 39. The split line spans y 0
        ' to 42, with its label underneath.
        Gc1.FillRectangle(Gc1_Pink, Start, 3, (Konnyaku), 18)
        Gc1.DrawRectangle(Myペン, Start, 3, (Konnyaku), 18)

        Gc1.DrawString(NUD1.Text & ":" & NUD2.Text, font1, Gc1_Black, Start - 35, 7)
        Gc1.DrawString(NUD3.Text & ":" & NUD4.Text, font1, Gc1_Black, Start + Konnyaku + 7, 7)

        '下---------------------------------------------------------
        Dim Start2 As Integer = (((Pro2_Mae - IDATA) * AiJikan) + 40)
        Dim Konnyaku2 As Integer = ((Pro2_Ato - Pro2_Mae) * AiJikan)
        Gc1.FillRectangle(Gc1_Pink, Start2, 21, (Konnyaku2), 18)
        Gc1.DrawRectangle(Myペン, Start2, 21, (Konnyaku2), 18)
        Gc1.DrawString(NUD5.Text & ":" & NUD6.Text, font1, Gc1_Black, Start2 - 35, 27)
        Gc1.DrawString(NUD7.Text & ":" & NUD8.Text, font1, Gc1_Black, Start2 + Konnyaku2 + 7, 27)

        '間---------------------------------------------------------
        Dim N1 As Integer = (((Naka - IDATA) * AiJikan) + 40)
        '            下の　終わり始まり　上の　始まり終わり
        Gc1.DrawLine(Pens.Blue, N1, 0, N1, 42)
        Gc1.DrawString(NUD9.Text & ":" & NUD10.Text, font1, Gc1_Blue, N1 - 13, 45)

        'メモリ開放
        font1.Dispose()
        Gc1_Pink.Dispose()
        Gc1_Blue.Dispose()
        Gc1_Black.Dispose()
        Myペン.Dispose()
        Gc1.Dispose()

        Gc1.Dispose()
        ' Drawing into PictureBox1.Image does not repaint the control by itself, so Invalidate is
        ' needed to show the new bitmap.
        PictureBox1.Invalidate()

    End Sub

    ''' <summary>
    ''' Splits the two reservations at NUD9:NUD10. The stored row of the upper reservation is edited
    ''' in YoyakuList, then the other reservation is put into Form1's entry fields and booked
    ''' through Yoyaku_Button.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        CanFlg = False

        ' True when the upper reservation starts or ends first. Its stored end is then moved to
        ' the split, and the lower reservation is re-entered starting at the split.
        If Pro1_Mae < Pro2_Mae Or Pro1_Ato < Pro2_Ato Then

            ''日付を+1を格納する
            Dim Now_Time As Date = Date.Now
            'DataBaseで使用可能になるように
            Dim Sn5 As String = tosi1.Text
            Dim Sn4 As String = Niti1.Text
            Dim Sn3 As String = NUD1.Text & ":" & NUD2.Text

            '下
            '*************************************************************************
            '下----------------------------------------------------------
            Dim Sn2 As String = NUD9.Text & ":" & NUD10.Text
            ' If the upper start hour is greater than the split hour, the split lies on the next
            ' day, so the stored end date moves forward a day, with the same year rule as Load.
            If NUD1.Text * 1D > NUD9.Text * 1D Then
                '日付を+1する
                Dim niti_data As Date = Sn4
                Dim myNiti As Date = niti_data.AddDays(1)
                Sn4 = myNiti.ToString("MM/dd")
            End If
            '月対応
            If Split(Sn4, "/", -1)(0) * 1D < Now_Time.Month * 1 Then
                '年を+1する
                Dim NenData As Date = Now_Time.AddYears(1)
                Sn5 = NenData.ToString("yyyy")
            End If

            '************************************************************************
            '下降順検索　マッチした場所をリムーブする
            Dim Jx As Integer
            ' A row is matched on subitems 0, 1, 3 and 4 against the upper reservation's TiBs, Ch,
            ' date and start time. Only the first matching row is changed.
            For Jx = 0 To Form1.YoyakuList.Items.Count - 1
                If Form1.YoyakuList.Items(Jx).SubItems(0).Text = TiBs1.Text Then
                    If Form1.YoyakuList.Items(Jx).SubItems(1).Text = Ch1.Text Then
                        If Form1.YoyakuList.Items(Jx).SubItems(3).Text = Niti1.Text Then
                            If Form1.YoyakuList.Items(Jx).SubItems(4).Text = Sn3 Then
                                '年月日（上）
                                Form1.YoyakuList.Items(Jx).SubItems(5).Text = Sn5
                                Form1.YoyakuList.Items(Jx).SubItems(6).Text = Sn4
                                ' Subitems 5, 6 and 7 hold the end year, end date and end time.
                                Form1.YoyakuList.Items(Jx).SubItems(7).Text = Sn2
                                Exit For
                            End If
                        End If
                    End If
                End If
            Next

            '一行　表示位置
            Form1.TiBs.Text = TiBs2.Text
            Form1.Ch.Text = Ch2.Text
            Form1.Pro.Text = Pro2.Text
            Form1.tosi.Text = Sn5
            Form1.Niti.Text = Sn4
            ' The DateTimePickers take only the time of day from these values; the fixed date part
            ' carries no meaning. The lower reservation is re-entered from the split to its own
            ' end.
            Form1.DTP11.Value = CDate("2020/01/01" & " " & NUD9.Text & ":" & NUD10.Text & ":00")
            Form1.DTP12.Value = CDate("2020/01/01" & " " & NUD7.Text & ":" & NUD8.Text & ":00")


        Else

            '■流れ
            '終わり始まり　上の　始まり終わり　（NUD9）　
            '始まり終わり　下の　終わり始まり　（NUD2）
            '■欲しいのは下の　終わり始まり　（NUD2）　

            Dim Tnow_Time As Date = Date.Now
            'DataBaseで使用可能になるように
            Dim tSn5 As String = tosi2.Text
            Dim tSn4 As String = Niti2.Text
            Dim tSn3 As String = NUD9.Text & ":" & NUD10.Text

            '下
            '*************************************************************************
            '上----------------------------------------------------------
            Dim tSn2 As String = NUD3.Text & ":" & NUD4.Text
            ' Here the lower reservation leads, and the split is stored as the new start of the
            ' matched row. The date moves forward a day when the lower start hour exceeds the
            ' split hour.
            If NUD5.Text * 1D > NUD9.Text * 1D Then
                '日付を+1する
                Dim niti_data As Date = tSn4
                Dim myNiti As Date = niti_data.AddDays(1)
                tSn4 = myNiti.ToString("MM/dd")
            End If
            '月対応
            If Split(tSn4, "/", -1)(0) * 1D < Tnow_Time.Month * 1 Then
                '年を+1する
                Dim NenData As Date = Tnow_Time.AddYears(1)
                tSn5 = NenData.ToString("yyyy")
            End If

            '************************************************************************
            '下降順検索　マッチした場所をリムーブする
            Dim Tx As Integer
            For Tx = 0 To Form1.YoyakuList.Items.Count - 1
                If Form1.YoyakuList.Items(Tx).SubItems(0).Text = TiBs1.Text Then
                    If Form1.YoyakuList.Items(Tx).SubItems(1).Text = Ch1.Text Then
                        If Form1.YoyakuList.Items(Tx).SubItems(3).Text = Niti1.Text Then
                            If Form1.YoyakuList.Items(Tx).SubItems(4).Text = NUD1.Text & ":" & NUD2.Text Then
                                '年月日（上）
                                Form1.YoyakuList.Items(Tx).SubItems(2).Text = tSn5
                                Form1.YoyakuList.Items(Tx).SubItems(3).Text = tSn4
                                ' Subitems 2, 3 and 4 hold the start year, date and time. Subitem
                                ' 9 is rebuilt as year, month and day digits, then the time
                                ' without its colon, e.g. "05:30" becomes "0530".
                                Form1.YoyakuList.Items(Tx).SubItems(4).Text = tSn3
                                '年月日時刻合成（上）
                                Form1.YoyakuList.Items(Tx).SubItems(9).Text = tSn5 & Split(tSn4, "/", -1)(0) & Split(tSn4, "/", -1)(1) & tSn3.Replace(":", "")
                                Exit For
                            End If
                        End If
                    End If
                End If
            Next

            '一行　下の情報　表示位置
            Form1.TiBs.Text = TiBs2.Text
            Form1.Ch.Text = Ch2.Text
            Form1.Pro.Text = Pro2.Text
            Form1.tosi.Text = tosi2.Text
            Form1.Niti.Text = Niti2.Text
            Form1.DTP11.Value = CDate("2020/01/01" & " " & NUD5.Text & ":" & NUD6.Text & ":00")
            ' The lower reservation is re-entered from its own start up to the split.
            Form1.DTP12.Value = CDate("2020/01/01" & " " & NUD9.Text & ":" & NUD10.Text & ":00")
        End If

        'タブを変える
        Form1.TabControl1.SelectTab(0)

        '予約ボタン
        Form1.Yoyaku_Button.PerformClick()

        ' Tab 0 must be selected while Yoyaku_Button runs, then tab 1 is shown again before this
        ' dialog closes.
        Form1.TabControl1.SelectTab(1)
        'このフォーム非表示
        Me.Close()

    End Sub

    ''' <summary>
    ''' Keeps only the lower reservation: it deletes the first YoyakuList row matching the upper
    ''' one, then books the lower one unchanged through Form1's entry fields.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        '削除＆登録前提

        CanFlg = False

        '上　削除
        '上---------------------------------------------------------

        Dim Jx As Integer
        For Jx = 0 To Form1.YoyakuList.Items.Count - 1
            If Form1.YoyakuList.Items(Jx).SubItems(0).Text = TiBs1.Text Then
                If Form1.YoyakuList.Items(Jx).SubItems(1).Text = Ch1.Text Then
                    If Form1.YoyakuList.Items(Jx).SubItems(3).Text = Niti1.Text Then
                        If Form1.YoyakuList.Items(Jx).SubItems(4).Text = NUD1.Text & ":" & NUD2.Text Then
                            ' Exit For right after RemoveAt is required: the loop bound was fixed
                            ' at the start, so continuing would read past the shortened list.
                            Form1.YoyakuList.Items.RemoveAt(Jx)
                            Exit For
                        End If
                    End If
                End If
            End If
        Next

        '一行　下の追加
        '下---------------------------------------------------------
        '一行　表示位置
        Form1.TiBs.Text = TiBs2.Text
        Form1.Ch.Text = Ch2.Text
        Form1.Pro.Text = Pro2.Text
        Form1.tosi.Text = tosi2.Text
        Form1.Niti.Text = Niti2.Text
        Form1.DTP11.Value = CDate("2020/01/01" & " " & NUD5.Text & ":" & NUD6.Text & ":00")
        Form1.DTP12.Value = CDate("2020/01/01" & " " & NUD7.Text & ":" & NUD8.Text & ":00")

        'タブを変える
        Form1.TabControl1.SelectTab(0)

        '予約ボタン
        Form1.Yoyaku_Button.PerformClick()

        Form1.TabControl1.SelectTab(1)
        'このフォーム非表示
        Me.Close()

    End Sub

    ''' <summary>
    ''' Leaves CanFlg True, so FormClosed may restore the pending row.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        'キャンセル
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every close, whether from Button1, Button2, Button3 or the window's close box.
    ''' </summary>
    Private Sub Form3_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        If CanFlg Then
            ' A full set of exactly 10 items in ListBox2 is copied, in order, into a new
            ' YoyakuList row as its subitems, then ListBox2 is emptied. Any other count leaves
            ' both lists untouched.
            If Form1.ListBox2.Items.Count = 10 Then
                'バックアップ
                Dim sEinzige(9) As String
                sEinzige(0) = Form1.ListBox2.Items.Item(0)
                sEinzige(1) = Form1.ListBox2.Items.Item(1)
                sEinzige(2) = Form1.ListBox2.Items.Item(2)
                sEinzige(3) = Form1.ListBox2.Items.Item(3)
                sEinzige(4) = Form1.ListBox2.Items.Item(4)
                sEinzige(5) = Form1.ListBox2.Items.Item(5)
                sEinzige(6) = Form1.ListBox2.Items.Item(6)
                sEinzige(7) = Form1.ListBox2.Items.Item(7)
                sEinzige(8) = Form1.ListBox2.Items.Item(8)
                sEinzige(9) = Form1.ListBox2.Items.Item(9)
                Form1.YoyakuList.Items.Add(New ListViewItem(sEinzige))
                Form1.ListBox2.Items.Clear()
            End If
        End If
        'タイマー起動
        Form1.Timer1.Stop()
        ' Restarts Form1.Timer1, which Load stopped. Calling Stop first makes the interval count
        ' from now even if the timer was already running.
        Form1.Timer1.Start()
    End Sub

End Class
