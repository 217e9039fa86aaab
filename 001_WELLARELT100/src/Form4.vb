''' <summary>
''' Dialog that compares two reservations copied from Form1.A (the earlier one) and Form1.B (the
''' later one), each as nine values: TiBs, Ch, Pro, year, month/day, then start and end hour and
''' minute. Loading pauses Form1.Timer1 and works out which program starts first. It then maps both
''' programs to minutes on a shared axis, draws them as two bars, and shows the split controls only
''' when both starts and both ends differ. Button2 drops the first reservation from Form1.YoyakuList
''' and registers the second through Form1's input fields and Yoyaku_Button, while Button3 cuts the
''' overlap into separate rows before registering. Closing restores the row parked in Form1.ListBox2
''' unless one of those buttons ran, then restarts the timer.
''' </summary>
Public Class Form4

    ''' <summary>
    ''' Set to False once Button2 or Button3 has handled the overlap, so Form4_FormClosed does not
    ''' add the ListBox2 row back.
    ''' </summary>
    Private CanFlg As Boolean = True
    ''' <summary>
    ''' Pro1_Mae/Pro1_Ato and Pro2_Mae/Pro2_Ato hold each program's start and end as minutes since
    ''' midnight; Form4_Load later shifts some by 1440 so all four share one axis, which Gazou_Go
    ''' and Button3_Click rely on.
    ''' </summary>
    Dim Pro1_Mae As Integer = 0
    Dim Pro1_Ato As Integer = 0
    Dim Pro2_Mae As Integer = 0
    Dim Pro2_Ato As Integer = 0

    Private Sub Form4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '【主な動き】
        'コントロールの初期化
        'ビープ音
        System.Media.SystemSounds.Beep.Play()

        'いったんタイマーを停止
        Form1.Timer1.Stop()

        'フォームを右下へ移動
        Me.SetDesktopLocation(System.Windows.Forms.Screen.GetWorkingArea(Me).Width - 290 - 500, System.Windows.Forms.Screen.GetWorkingArea(Me).Height - 600)

        ' Gazou_Go paints into this bitmap through Graphics.FromImage, so it must exist before
        ' Gazou_Go runs at the end of this handler.
        PictureBox1.Image = New System.Drawing.Bitmap(PictureBox1.Width, PictureBox1.Height)

        '前の番組
        TiBs1.Text = Form1.A(0)
        ' Positions in Form1.A: 0–2 text labels, 3 year, 4 month/day as MM/dd, 5–8 start hour,
        ' start minute, end hour, end minute.
        Ch1.Text = Form1.A(1)
        Pro1.Text = Form1.A(2)
        tosi1.Text = Form1.A(3)
        Niti1.Text = Form1.A(4)
        NUD1.Text = Form1.A(5)
        NUD2.Text = Form1.A(6)
        NUD3.Text = Form1.A(7)
        NUD4.Text = Form1.A(8)
        '後の番組
        TiBs2.Text = Form1.B(0)
        Ch2.Text = Form1.B(1)
        Pro2.Text = Form1.B(2)
        tosi2.Text = Form1.B(3)
        Niti2.Text = Form1.B(4)
        NUD5.Text = Form1.B(5)
        NUD6.Text = Form1.B(6)
        NUD7.Text = Form1.B(7)
        NUD8.Text = Form1.B(8)

        '番組がかぶっているかをチェック（年月 に日が 現在より前の場合は翌年を使用するよう調整）
        Dim Shime1 As DateTime = DateTime.Now

        '調整前の時間
        Pro1_Mae = CInt(CDbl(NUD1.Text) * 60 + CDbl(NUD2.Text) * 1) '列換算分前
        ' Minutes since midnight, e.g. 23:30 gives 23*60+30 = 1410.
        Pro1_Ato = CInt(CDbl(NUD3.Text) * 60 + CDbl(NUD4.Text) * 1) '列換算分後

        Dim DTP11t As String = tosi1.Text '年
        Dim DTP12t As String = Niti1.Text '月日
        Dim DTP14 As String = NUD1.Text + ":" + NUD2.Text

        '年取得（年月日（月日の月が現在より前なら翌年）
        If (CDbl(Split(DTP12t, "/")(0)) * 1) < Shime1.Month * 1 Then
            ' A month/day earlier than the current month is taken to be next year, e.g. month 1
            ' viewed in month 12 gets the following year.
            Dim Dtp1 As DateTime = Shime1.AddYears(1)
            '1年足して１年加算
            DTP11t = Dtp1.ToString("yyyy")
        End If

        Dim DTP21t As String = DTP11t
        Dim DTP22t As String = DTP12t
        Dim DTP24 As String = NUD3.Text + ":" + NUD4.Text
        '後の日時を改めて取得

        '列が前日で日にちかわる場合、日を加算（次の日になる)
        If (CDbl(NUD1.Text) * 1) > CDbl(NUD3.Text) * 1 Then
            ' Only the hours are compared: a start hour above the end hour means the program
            ' crosses midnight, so its end month/day moves one day ahead, e.g. 23:00–01:00 ends
            ' the next day.
            Dim DTP22v As DateTime = CDate(DTP22t)
            Dim DTP22n As DateTime = DTP22v.AddDays(1) '1日足して１日加算
            DTP22t = DTP22n.ToString("MM/dd")
        End If
        '年取得（年月日（月日の月が現在より前なら翌年）
        If (CDbl(Split(DTP22t, "/")(0)) * 1) < Shime1.Month * 1 Then
            Dim Dtp1 As DateTime = Shime1.AddYears(1)
            '1年足して１年加算
            DTP21t = Dtp1.ToString("yyyy")
        End If

        '調整後の時間(極端に気にするのは時間なので月日年などは気にせずに時間のみを比較)
        Pro2_Mae = CInt(CDbl(NUD5.Text) * 60 + CDbl(NUD6.Text) * 1) '列換算分前
        ' Same derivation for the second program.
        Pro2_Ato = CInt(CDbl(NUD7.Text) * 60 + CDbl(NUD8.Text) * 1) '列換算分後

        Dim DTP11u As String = tosi2.Text '年
        Dim DTP12u As String = Niti2.Text '月日
        Dim DTP14u As String = NUD5.Text + ":" + NUD6.Text
        '年取得（年月日（月日の月が現在より前なら翌年）
        If (CDbl(Split(DTP12u, "/")(0)) * 1) < Shime1.Month * 1 Then
            Dim Dtp1 As DateTime = Shime1.AddYears(1)
            '1年足して１年加算
            DTP11u = Dtp1.ToString("yyyy")
        End If

        Dim DTP21u As String = DTP11u
        Dim DTP22u As String = DTP12u
        Dim DTP24u As String = NUD7.Text + ":" + NUD8.Text
        '後の日時を改めて取得

        '列が前日で日にちかわる場合、日を加算（次の日になる)
        If (CDbl(NUD5.Text) * 1) > CDbl(NUD7.Text) * 1 Then
            Dim DTP22v As DateTime = CDate(DTP22u)
            Dim DTP22n As DateTime = DTP22v.AddDays(1) '1日足して１日加算
            DTP22u = DTP22n.ToString("MM/dd")
        End If
        '年取得（年月日（月日の月が現在より前なら翌年）
        If (CDbl(Split(DTP22u, "/")(0)) * 1) < Shime1.Month * 1 Then
            Dim Dtp1 As DateTime = Shime1.AddYears(1)
            '1年足して１年加算
            DTP21u = Dtp1.ToString("yyyy")
        End If


        ' Full start moments of both programs; ts1 is first start minus second start, and ts2 is
        ' first end minus second end.
        Dim dt1 As DateTime = DateTime.Parse(DTP11t + "/" + DTP12t + " " + DTP14)
        Dim dt2 As DateTime = DateTime.Parse(DTP11u + "/" + DTP12u + " " + DTP14u)

        Dim ts1 As TimeSpan = dt1.Subtract(dt2)
        Dim dt3 As DateTime = DateTime.Parse(DTP21t + "/" + DTP22t + " " + DTP24)
        Dim dt4 As DateTime = DateTime.Parse(DTP21u + "/" + DTP22u + " " + DTP24u)
        Dim ts2 As TimeSpan = dt3.Subtract(dt4)

        '重なっているかの条件

        Dim dt5 As Byte = 1
        ' dt5 becomes 1 when ts1 is not positive and either ts1 or ts2 is negative, meaning the
        ' first program starts earlier (or at the same moment and ends earlier); every other case,
        ' identical times included, gives 2.
        If ts1.TotalMinutes < 0 Or ts2.TotalMinutes < 0 Then
            dt5 = 1
            If ts1.TotalMinutes > 0 Then
                dt5 = 2
            End If
        Else
            dt5 = 2
        End If

        If dt5 = 1 Then
            ' The earlier-starting program's start is the anchor, and any minute value below it is
            ' pushed past midnight by 1440. Example: 23:00–01:00 against 00:30–02:00 becomes
            ' 1380–1500 and 1470–1560.
            If Pro1_Mae > Pro1_Ato Then
                Pro1_Ato = Pro1_Ato + 24 * 60
            End If
            If Pro1_Mae > Pro2_Mae Then
                Pro2_Mae = Pro2_Mae + 24 * 60
            End If
            If Pro1_Mae > Pro2_Ato Then
                Pro2_Ato = Pro2_Ato + 24 * 60
            End If
        Else
            If Pro2_Mae > Pro2_Ato Then
                Pro2_Ato = Pro2_Ato + 24 * 60
            End If
            If Pro2_Mae > Pro1_Mae Then
                Pro1_Mae = Pro1_Mae + 24 * 60
            End If
            If Pro2_Mae > Pro1_Ato Then
                Pro1_Ato = Pro1_Ato + 24 * 60
            End If
        End If


        ' Splitting is offered only when both starts and both ends differ; P_b shows when the
        ' first program starts later on the adjusted axis, P_c otherwise.
        If Pro1_Mae <> Pro2_Mae And Pro1_Ato <> Pro2_Ato Then
            '分割ボタン可能化
            Label6.Visible = True
            Button3.Visible = True
            If Pro1_Mae > Pro2_Mae Then
                P_b.Visible = True
                P_c.Visible = False
            Else
                P_b.Visible = False
                P_c.Visible = True
            End If
        Else
            '分割ボタン不能化
            Label6.Visible = False
            Button3.Visible = False
            P_b.Visible = False
            P_c.Visible = False
        End If
        '絵を描く
        Call Gazou_Go()
    End Sub
    ''' <summary>
    ''' Redraws both programs as horizontal bars scaled to the span from the earliest start (Lim1)
    ''' to the latest end (mod1), using the adjusted minute fields.
    ''' </summary>
    Private Sub Gazou_Go()
        Dim G As Graphics = Graphics.FromImage(PictureBox1.Image)
        'Graphicsオブジェクトの背景を白で塗りつぶす
        G.Clear(Color.White)

        Dim Lim1 As Integer = 0
        Dim mod1 As Integer = 0
        If Pro1_Mae < Pro2_Mae Then
            Lim1 = Pro1_Mae
        Else
            Lim1 = Pro2_Mae
        End If
        If Pro1_Ato < Pro2_Ato Then
            mod1 = Pro2_Ato
        Else
            mod1 = Pro1_Ato
        End If
        '全体の時間の、どれだけ（倍率）
        Dim Bairitu1 As Single = (PictureBox1.Width - 80) / (mod1 - Lim1)

        'ペン、色
        Dim myPen As New Pen(Color.Red, 0.1)
        Dim myBrush As New SolidBrush(Color.LavenderBlush)
        Dim myBrush2 As New SolidBrush(Color.Black)
        Dim Size1 As System.Single = 8
        Dim Name1 As String = "MS UI Gothic"
        Dim Font1 As New Font(Name1, Size1, FontStyle.Regular)

        ' Bairitu1 is pixels per minute with a 40 px margin on each side: a 480 px box and a
        ' 180-minute span give 400/180 ≈ 2.22, so a bar starting 60 minutes after Lim1 begins at x
        ' ≈ 173.
        Dim DTP11t_Mae As Integer = CInt((Pro1_Mae - Lim1) * Bairitu1 + 40)
        Dim DTP11t_Go As Integer = CInt((Pro1_Ato - Pro1_Mae) * Bairitu1)
        G.FillRectangle(myBrush, CInt(DTP11t_Mae), 3, CInt(DTP11t_Go), 18)
        G.DrawRectangle(myPen, DTP11t_Mae, 3, DTP11t_Go, 18)

        ' The start time is written 35 px left of the bar and the end time 7 px past its right
        ' edge.
        G.DrawString(NUD1.Text + ":" + NUD2.Text, Font1, myBrush2, DTP11t_Mae - 35, 7)
        G.DrawString(NUD3.Text + ":" + NUD4.Text, Font1, myBrush2, DTP11t_Mae + DTP11t_Go + 7, 7)

        ' The second bar sits directly under the first, at y 21 instead of 3, on the same scale.
        Dim DTP21t_Mae As Integer = CInt((Pro2_Mae - Lim1) * Bairitu1 + 40)
        Dim DTP21t_Go As Integer = CInt((Pro2_Ato - Pro2_Mae) * Bairitu1)
        G.FillRectangle(myBrush, CInt(DTP21t_Mae), 21, CInt(DTP21t_Go), 18)
        G.DrawRectangle(myPen, DTP21t_Mae, 21, DTP21t_Go, 18)

        G.DrawString(NUD5.Text + ":" + NUD6.Text, Font1, myBrush2, DTP21t_Mae - 35, 27)
        G.DrawString(NUD7.Text + ":" + NUD8.Text, Font1, myBrush2, DTP21t_Mae + DTP21t_Go + 7, 27)

        '後処理
        Font1.Dispose()
        myBrush.Dispose()
        myBrush2.Dispose()
        myPen.Dispose()

        ' Drawing went into the bitmap rather than the screen, so the box is invalidated below to
        ' repaint it.
        G.Dispose()

        G.Dispose()
        'PictureBoxに表示する
        PictureBox1.Invalidate()
    End Sub

    ''' <summary>
    ''' Replaces the first reservation with the second: it removes the first from Form1.YoyakuList,
    ''' then registers the second through Form1's own input fields and button.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'CH1を削除して、CH2を設定して登録する
        CanFlg = False 'Form4_FormClosedで再登録させない

        '前の番組[CH1]を予約から削除する
        For i As Integer = 0 To Form1.YoyakuList.Items.Count - 1 '内部データを修正
            ' Rows match on columns 0, 1, 3 (start month/day) and 4 (start time as H:M text). Exit
            ' For stops after the first match, which also keeps the loop from indexing past the
            ' shortened list.
            If Form1.YoyakuList.Items(i).SubItems(0).Text = TiBs1.Text Then
                If Form1.YoyakuList.Items(i).SubItems(1).Text = Ch1.Text Then
                    If Form1.YoyakuList.Items(i).SubItems(3).Text = Niti1.Text Then
                        If Form1.YoyakuList.Items(i).SubItems(4).Text = NUD1.Text + ":" + NUD2.Text Then
                            Form1.YoyakuList.Items.RemoveAt(i)
                            Exit For
                        End If
                    End If
                End If
            End If
        Next

        'データをForm１に設定
        Form1.TiBs.Text = TiBs2.Text
        Form1.Ch.Text = Ch2.Text
        Form1.Pro.Text = Pro2.Text
        Form1.tosi.Text = tosi2.Text
        Form1.Niti.Text = Niti2.Text
        ' Only the time of day matters here; the date part of the pickers is a fixed constant.
        Form1.DTP11.Value = CDate("2020/01/01 " + NUD5.Text + ":" + NUD6.Text + ":00")
        Form1.DTP12.Value = CDate("2020/01/01 " + NUD7.Text + ":" + NUD8.Text + ":00")

        ' Tab 0 is selected first because PerformClick raises Click only when the button can be
        ' selected, which needs its tab page shown; tab 1 is shown again afterwards.
        Form1.TabControl1.SelectTab(0)
        Form1.Yoyaku_Button.PerformClick() '登録ボタンを実行
        Form1.TabControl1.SelectTab(1)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Splits around the overlap. When the first program starts later on the adjusted axis, the
    ''' second program becomes a head row (its start up to the first's start) plus a tail registered
    ''' through Form1 (the first's end to the second's end). Otherwise the first program becomes a
    ''' head ending at the second's start and a tail from the second's end, and the second is
    ''' registered whole.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        CanFlg = False 'Form4_FormClosedで再登録させない
        If Pro1_Mae > Pro2_Mae Then '長い方は前で重なっている時（CH2の前を分割）
            '新しい方のProを作る
            Dim Dori As DateTime = DateTime.Now '現在
            Dim YoyakuWrite1 As String = TiBs2.Text
            Dim YoyakuWrite2 As String = Ch2.Text
            Dim YoyakuWrite3 As String = tosi2.Text
            Dim YoyakuWrite4 As String = Niti2.Text
            Dim YoyakuWrite5 As String = NUD5.Text + ":" + NUD6.Text
            Dim YoyakuMinute6 As String = tosi2.Text
            Dim YoyakuWrite8 As String = Niti1.Text
            Dim YoyakuWrite9 As String = NUD1.Text + ":" + NUD2.Text
            Dim YoyakuWrite10 As String = Pro2.Text
            ' Row columns: 0–1 labels, 2–4 start year, month/day and time, 5–7 end year, month/day
            ' and time, 8 Pro, 9 a key of year, MM, dd and start time digits, e.g. a 21:00 start
            ' appends 2100.
            Dim YoyakuWrite11 As String = tosi2.Text + Split(Niti2.Text, "/")(0) + Split(Niti2.Text, "/")(1) + YoyakuWrite5.Replace(":", "")
            '年またぎ対策
            If (CDbl(Split(YoyakuWrite8, "/")(0)) * 1) < Dori.Month * 1 Then
                ' The end year follows the end month/day Niti1 rather than the start date.
                Dim Dtp1 As DateTime = Dori.AddYears(1)
                YoyakuMinute6 = Dtp1.ToString("yyyy") '1年足して１年加算
            End If
            'ListViewに新しいデータを追加する
            Dim Hikidasi As String() = {YoyakuWrite1, YoyakuWrite2, YoyakuWrite3, YoyakuWrite4, YoyakuWrite5, YoyakuMinute6, YoyakuWrite8, YoyakuWrite9, YoyakuWrite10, YoyakuWrite11}
            Form1.YoyakuList.Items.Add(New ListViewItem(Hikidasi))

            '修正
            YoyakuWrite4 = Niti1.Text '開始／終了月日
            ' The tail starts at the first program's end, so its start date is the first program's
            ' month/day, one day later when that program crosses midnight.
            If (CDbl(NUD1.Text) * 1) > CDbl(NUD3.Text) * 1 Then '列-後が、前日にまたがる場合に開始／終了月日を１日加算
                Dim DTP22v As DateTime = CDate(YoyakuWrite4)
                Dim DTP22n As DateTime = DTP22v.AddDays(1) '1日足して１日加算
                YoyakuWrite4 = DTP22n.ToString("MM/dd")
            End If

            Form1.TiBs.Text = TiBs2.Text
            Form1.Ch.Text = Ch2.Text
            Form1.Pro.Text = Pro2.Text
            Form1.tosi.Text = tosi2.Text
            Form1.Niti.Text = YoyakuWrite4
            Form1.DTP11.Value = CDate("2020/01/01 " + NUD3.Text + ":" + NUD4.Text + ":00")
            Form1.DTP12.Value = CDate("2020/01/01 " + NUD7.Text + ":" + NUD8.Text + ":00")
        Else
            'CH1を修正
            Dim Dori As DateTime = DateTime.Now '現在
            ' In this branch the first program starts first, or at the same moment.
            Dim YoyakuWrite1 As String = TiBs1.Text
            Dim YoyakuWrite2 As String = Ch1.Text
            Dim YoyakuWrite3 As String = tosi1.Text '年
            Dim YoyakuWrite4 As String = Niti1.Text
            Dim YoyakuWrite5 As String = NUD1.Text + ":" + NUD2.Text
            Dim YoyakuWrite6 As String = tosi1.Text
            Dim YoyakuWrite7 As String = Niti2.Text
            Dim YoyakuWrite8 As String = NUD5.Text + ":" + NUD6.Text
            Dim YoyakuWrite9 As String = Pro1.Text
            Dim YoyakuWrite10 As String = ""
            YoyakuWrite10 = Split(Niti1.Text, "/")(0) + Split(Niti1.Text, "/")(1) + YoyakuWrite5.Replace(":", "")

            If (CDbl(Split(YoyakuWrite7, "/")(0)) * 1) < Dori.Month * 1 Then '1年足して１年加算
                Dim Dtp1 As DateTime = Dori.AddYears(1)
                YoyakuWrite6 = Dtp1.ToString("yyyy")
            End If

            ' Every matching row of the first program is trimmed to end where the second starts;
            ' there is no Exit For because nothing is removed.
            For i As Integer = 0 To Form1.YoyakuList.Items.Count - 1 '内部データを修正
                If Form1.YoyakuList.Items(i).SubItems(0).Text = TiBs1.Text Then
                    If Form1.YoyakuList.Items(i).SubItems(1).Text = Ch1.Text Then
                        If Form1.YoyakuList.Items(i).SubItems(3).Text = Niti1.Text Then
                            If Form1.YoyakuList.Items(i).SubItems(4).Text = YoyakuWrite5 Then
                                Form1.YoyakuList.Items(i).SubItems(5).Text = YoyakuWrite6
                                Form1.YoyakuList.Items(i).SubItems(6).Text = YoyakuWrite7
                                Form1.YoyakuList.Items(i).SubItems(7).Text = YoyakuWrite8
                            End If
                        End If
                    End If
                End If
            Next

            '新しい方のProを作る
            YoyakuWrite4 = Niti2.Text '月日
            ' The new tail row starts at the second program's end and carries the first program's
            ' Pro text.
            YoyakuWrite5 = NUD7.Text + ":" + NUD8.Text '時刻
            If (CDbl(NUD5.Text) * 1) > CDbl(NUD7.Text) * 1 Then '列-後が、前日にまたがる場合に月日を１日加算
                Dim DTP22v As DateTime = CDate(YoyakuWrite4)
                Dim DTP22n As DateTime = DTP22v.AddDays(1) '1日足して１日加算
                YoyakuWrite4 = DTP22n.ToString("MM/dd")
            End If
            If (CDbl(Split(YoyakuWrite4, "/")(0)) * 1) < Dori.Month * 1 Then '1年足して１年加算
                Dim Dtp1 As DateTime = Dori.AddYears(1)
                YoyakuWrite3 = Dtp1.ToString("yyyy")
            End If

            YoyakuWrite6 = YoyakuWrite3 '年
            YoyakuWrite7 = YoyakuWrite4

            YoyakuWrite8 = NUD3.Text + ":" + NUD4.Text '時刻
            YoyakuWrite9 = Pro1.Text

            ' The column 9 key is rebuilt from the tail's own start year, date and time.
            YoyakuWrite10 = YoyakuWrite3 + Split(YoyakuWrite4, "/")(0) + Split(YoyakuWrite4, "/")(1) + YoyakuWrite5.Replace(":", "")
            '後
            If (CDbl(NUD7.Text) * 1) > CDbl(NUD3.Text) * 1 Then '列-後が、前日にまたがる場合に月日を１日加算
                ' The tail's end date shifts a day when its start hour (the second program's end)
                ' is above its end hour (the first program's end).
                Dim DTP22v As DateTime = CDate(YoyakuWrite7)
                Dim DTP22n As DateTime = DTP22v.AddDays(1) '1日足して１日加算
                YoyakuWrite7 = DTP22n.ToString("MM/dd")
            End If
            If (CDbl(Split(YoyakuWrite7, "/")(0)) * 1) < Dori.Month * 1 Then '1年足して１年加算
                Dim Dtp1 As DateTime = Dori.AddYears(1)
                YoyakuWrite6 = Dtp1.ToString("yyyy")
            End If

            'ListViewに新しいデータを追加する
            Dim Hikidasi As String() = {YoyakuWrite1, YoyakuWrite2, YoyakuWrite3, YoyakuWrite4, YoyakuWrite5, YoyakuWrite6, YoyakuWrite7, YoyakuWrite8, YoyakuWrite9, YoyakuWrite10}
            Form1.YoyakuList.Items.Add(New ListViewItem(Hikidasi))

            ' The second program is then registered unchanged through Form1's fields.
            Form1.TiBs.Text = TiBs2.Text
            Form1.Ch.Text = Ch2.Text
            Form1.Pro.Text = Pro2.Text
            Form1.tosi.Text = tosi2.Text
            Form1.Niti.Text = Niti2.Text
            Form1.DTP11.Value = CDate("2020/01/01 " + NUD5.Text + ":" + NUD6.Text + ":00")
            Form1.DTP12.Value = CDate("2020/01/01 " + NUD7.Text + ":" + NUD8.Text + ":00")
        End If
        ' Same tab switching around PerformClick as in Button2_Click.
        Form1.TabControl1.SelectTab(0)
        Form1.Yoyaku_Button.PerformClick() '登録ボタンを実行
        Form1.TabControl1.SelectTab(1)

        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every close, including after Button2 and Button3. When CanFlg is still True and
    ''' Form1.ListBox2 holds exactly ten strings, they become one YoyakuList row and ListBox2 is
    ''' emptied; any other count is left as it is.
    ''' </summary>
    Private Sub Form4_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If CanFlg = True Then
            If Form1.ListBox2.Items.Count = 10 Then
                Dim YoyakuWrite1 As String = Form1.ListBox2.Items(0)
                Dim YoyakuWrite2 As String = Form1.ListBox2.Items(1)
                Dim YoyakuWrite3 As String = Form1.ListBox2.Items(2)
                Dim YoyakuWrite4 As String = Form1.ListBox2.Items(3)
                Dim YoyakuWrite5 As String = Form1.ListBox2.Items(4)
                Dim YoyakuWrite6 As String = Form1.ListBox2.Items(5)
                Dim YoyakuWrite7 As String = Form1.ListBox2.Items(6)
                Dim YoyakuWrite8 As String = Form1.ListBox2.Items(7)
                Dim YoyakuWrite9 As String = Form1.ListBox2.Items(8)
                Dim YoyakuWrite10 As String = Form1.ListBox2.Items(9)
                Dim Hikidasi As String() = {YoyakuWrite1, YoyakuWrite2, YoyakuWrite3, YoyakuWrite4, YoyakuWrite5, YoyakuWrite6, YoyakuWrite7, YoyakuWrite8, YoyakuWrite9, YoyakuWrite10}
                Form1.YoyakuList.Items.Add(New ListViewItem(Hikidasi))
                Form1.ListBox2.Items.Clear()
            End If
        End If
        ' Stop then Start restarts the timer paused in Form4_Load with a fresh interval.
        Form1.Timer1.Stop()
        Form1.Timer1.Start()
    End Sub

End Class
