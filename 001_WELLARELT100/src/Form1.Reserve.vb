' Adds reservations to YoyakuList, either one at a time from the entry fields or in bulk by
' matching keywords against BangumiList. Both paths build the same 11-column row: two channel
' columns, start year, MM/dd and HH:mm, end year, MM/dd and HH:mm, title, digit key and keyword.
' Both roll the end over midnight and New Year the same way, and both test the new span against
' every existing row with the same seven overlap tests. The single path stops at the first
' conflict and opens Form3 or Form4, while the keyword path skips conflicting programs and notes
' them in TextBox2. Both finish with Hozon_Go, Yoyaku_Go and task_Go.
Imports System.IO.Ports
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reserves the entry fields (TiBs, Ch, tosi, Niti, the DTP11/DTP12 times and Pro) as one row;
    ''' also runs on a double-click in BangumiList. Without a channel in Ch it opens Form5 and adds
    ''' nothing.
    ''' </summary>
    Private Sub Yoyaku_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Yoyaku_Button.Click, BangumiList.DoubleClick

        ListBox2.Items.Clear()

        Dim Yoyaku_Ch As String
        Dim Yoyaku_Pro As String
        Dim Yoyaku_DATE_Y As String '日付 年
        Dim Yoyaku_DATE_M As String  '日付　月　曜日 では無い
        Dim ON_Time As String ' 開始時間
        Dim End_DATE_Y As String '終了日付 年
        Dim End_DATE_M As String '終了日付 月
        Dim End_Time As String '終了時間

        If Ch.Text = "-" Or Ch.Text = "" Then 'チャンネルを、指定していない時
            Dim YoyakuEr_Form As New Form5 ' チャンネルを指定してね フォーム を作る
            YoyakuEr_Form.Show()
            Exit Sub
        End If

        Yoyaku_Ch = TiBs.Text '予約チャンネル
        Yoyaku_Pro = Ch.Text  '予約プロトコル
        Yoyaku_DATE_Y = tosi.Text '日付　年
        Yoyaku_DATE_M = Niti.Text '予約日付 月 曜日 では無い
        ON_Time = DTP11.Value.ToString("HH:mm") '開始時間
        End_DATE_Y = Yoyaku_DATE_Y
        End_DATE_M = Yoyaku_DATE_M
        End_Time = DTP12.Value.ToString("HH:mm") '終了時間
        Dim P_Name As String = Pro.Text 'プログラム名

        ' A start hour later than the end hour means the program ends the next day, e.g.
        ' 23:30–00:30 moves End_DATE_M one day ahead. Equal hours such as 23:10–23:05 are not
        ' rolled.
        If (Split(ON_Time, ":")(0) * 1) > (Split(End_Time, ":")(0) * 1) Then
            Dim AM As Date = End_DATE_M
            End_DATE_M = AM.AddDays(1).ToString("MM/dd")
            AM = Nothing
        End If


        ' A start month above the end month, e.g. 12 then 01, means New Year was crossed, so the
        ' end year is the start year + 1.
        If (Split(Yoyaku_DATE_M, "/")(0) * 1) > (Split(End_DATE_M, "/")(0) * 1) Then
            End_DATE_Y = (Yoyaku_DATE_Y * 1) + 1
        End If

        '-------------
        If YoyakuList.Items.Count <> 0 Then
            Dim i As Byte = 0
            Dim Cloum As Integer

            ' Each existing row is compared with the new span through four existing-minus-new
            ' differences: time1 start−start, time2 end−end, time3 existing end−new start, time4
            ' existing start−new end. A matching test on a row titled like P_Name ends the click
            ' without adding, so a program overlapping a same-titled row is never entered twice.
            ' Otherwise the tests exclude each other and score 1 for a partial overlap, or 3 for
            ' containment or identical spans.
            For Cloum = 0 To YoyakuList.Items.Count - 1
                i = 0
                Dim RecdT_Now As Date = DateTime.Parse(YoyakuList.Items.Item(Cloum).SubItems(2).Text & "/" & YoyakuList.Items.Item(Cloum).SubItems(3).Text & " " & YoyakuList.Items.Item(Cloum).SubItems(4).Text)
                Dim RecdT_End As Date = DateTime.Parse(YoyakuList.Items.Item(Cloum).SubItems(5).Text & "/" & YoyakuList.Items.Item(Cloum).SubItems(6).Text & " " & YoyakuList.Items.Item(Cloum).SubItems(7).Text)
                Dim RESET_ON As Date = DateTime.Parse(Yoyaku_DATE_Y & "/" & Yoyaku_DATE_M & " " & ON_Time)
                Dim RESET_END As Date = DateTime.Parse(End_DATE_Y & "/" & End_DATE_M & " " & End_Time)

                Dim time1 As TimeSpan = RecdT_Now.Subtract(RESET_ON)
                Dim time2 As TimeSpan = RecdT_End.Subtract(RESET_END)

                Dim time3 As TimeSpan = RecdT_End.Subtract(RESET_ON)
                Dim time4 As TimeSpan = RecdT_Now.Subtract(RESET_END)

                ' Example: existing 20:00–21:00 against new 20:30–21:30 gives time1 = −30, time2 =
                ' −30, time3 = +30, which scores 1 and opens Form3.
                If time1.TotalMinutes <= 0 And time2.TotalMinutes < 0 And time3.TotalMinutes > 0 Then
                    If YoyakuList.Items.Item(Cloum).SubItems(8).Text = P_Name Then
                        Exit Sub
                    Else
                        i = i + 1
                    End If
                End If

                If time1.TotalMinutes < 0 And time2.TotalMinutes = 0 And time3.TotalMinutes > 0 Then
                    If YoyakuList.Items.Item(Cloum).SubItems(8).Text = P_Name Then
                        Exit Sub
                    Else
                        i = i + 1
                    End If
                End If

                If time1.TotalMinutes > 0 And time2.TotalMinutes >= 0 And time4.TotalMinutes < 0 Then
                    If YoyakuList.Items.Item(Cloum).SubItems(8).Text = P_Name Then
                        Exit Sub
                    Else
                        i = i + 1
                    End If
                End If

                If time1.TotalMinutes = 0 And time2.TotalMinutes > 0 And time4.TotalMinutes < 0 Then
                    If YoyakuList.Items.Item(Cloum).SubItems(8).Text = P_Name Then
                        Exit Sub
                    Else
                        i = i + 1
                    End If
                End If

                ' The new span lies strictly inside the existing one.
                If time1.TotalMinutes < 0 And time2.TotalMinutes > 0 Then
                    If YoyakuList.Items.Item(Cloum).SubItems(8).Text = P_Name Then
                        Exit Sub
                    Else
                        i = i + 3
                    End If
                End If

                ' The existing row lies strictly inside the new span. For example, new 19:00–22:00
                ' around existing 20:00–21:00 gives time1 = +60 and time2 = −60, which scores 3
                ' and opens Form4.
                If time1.TotalMinutes > 0 And time2.TotalMinutes < 0 Then
                    If YoyakuList.Items.Item(Cloum).SubItems(8).Text = P_Name Then
                        Exit Sub
                    Else
                        i = i + 3
                    End If
                End If

                If time1.TotalMinutes = 0 And time2.TotalMinutes = 0 Then
                    If YoyakuList.Items.Item(Cloum).SubItems(8).Text = P_Name Then
                        Exit Sub
                    Else
                        i = i + 3
                    End If
                End If

                ' A and B are filled for every compared row, with hours and minutes split, so they
                ' hold the conflicting pair when Form3 or Form4 opens.
                A(0) = YoyakuList.Items.Item(Cloum).SubItems(0).Text
                A(1) = YoyakuList.Items.Item(Cloum).SubItems(1).Text
                A(2) = YoyakuList.Items.Item(Cloum).SubItems(8).Text
                A(3) = YoyakuList.Items.Item(Cloum).SubItems(2).Text
                A(4) = YoyakuList.Items.Item(Cloum).SubItems(3).Text
                A(5) = Split(YoyakuList.Items.Item(Cloum).SubItems(4).Text, ":")(0)
                A(6) = Split(YoyakuList.Items.Item(Cloum).SubItems(4).Text, ":")(1)
                A(7) = Split(YoyakuList.Items.Item(Cloum).SubItems(7).Text, ":")(0)
                A(8) = Split(YoyakuList.Items.Item(Cloum).SubItems(7).Text, ":")(1)

                B(0) = Yoyaku_Ch
                B(1) = Yoyaku_Pro
                B(2) = P_Name
                B(3) = Yoyaku_DATE_Y
                B(4) = Yoyaku_DATE_M
                B(5) = Split(ON_Time, ":")(0)
                B(6) = Split(ON_Time, ":")(1)
                B(7) = Split(End_Time, ":")(0)
                B(8) = Split(End_Time, ":")(1)

                ' i is reset for each row, so the first scoring row decides which dialog opens.
                If i = 1 Then
                    Dim YoyakuChan As New Form3
                    YoyakuChan.Show()
                    Exit Sub
                ElseIf i > 1 Then
                    Dim YoyakuChan As New Form4
                    YoyakuChan.Show()
                    Exit Sub
                End If

                RecdT_Now = Nothing
                RecdT_End = Nothing
                RESET_ON = Nothing
                RESET_END = Nothing
                time1 = Nothing
                time2 = Nothing
                time3 = Nothing
                time4 = Nothing
                i = 0

            Next
        End If
        '-------------
        Dim Yoyaku_A(10) As String

        Yoyaku_A(0) = Yoyaku_Ch
        Yoyaku_A(1) = Yoyaku_Pro
        Yoyaku_A(2) = Yoyaku_DATE_Y
        Yoyaku_A(3) = Yoyaku_DATE_M
        Yoyaku_A(4) = ON_Time
        Yoyaku_A(5) = End_DATE_Y
        Yoyaku_A(6) = End_DATE_M
        Yoyaku_A(7) = End_Time
        Yoyaku_A(8) = P_Name
        ' Column 9 joins start year, month, day and HH:mm without separators. Column 10 stays
        ' empty here, while keyword reservations store their keyword there.
        Yoyaku_A(9) = Yoyaku_DATE_Y & Split(Yoyaku_DATE_M, "/")(0) & Split(Yoyaku_DATE_M, "/")(1) & ON_Time.Replace(":", "")
        Yoyaku_A(10) = ""
        Dim Yoyaku_List = New ListViewItem(Yoyaku_A)

        YoyakuList.Items.Add(Yoyaku_List)

        ' The placeholder and the 16-plus-".." cut for titles over 18 characters change only the
        ' caption; the row already holds P_Name as entered.
        If Len(Pro.Text) = 0 Then
            Pro.Text = "タイトル未定"
        End If
        If Len(Pro.Text) > 18 Then
            Pro.Text = Pro.Text.Substring(0, 16) & ".."
        End If
        Me.Text = Pro.Text & "　を、予約に追加しました"

        ' Resetting Ch to "-" restores the no-channel state tested at the start, so the next click
        ' needs a new channel.
        Ch.Text = "-"
        Niti.Text = ""
        Pro.Text = ""
        Hozon_Go()
        Yoyaku_Go()
        Yoyaku_Ch = ""
        Yoyaku_Pro = ""
        Yoyaku_DATE_Y = ""
        Yoyaku_DATE_M = ""
        ON_Time = ""
        End_DATE_Y = ""
        End_DATE_M = ""
        End_Time = ""
        P_Name = ""
        task_Go()
    End Sub

#Region "キーワード自動予約"

    ''' <summary>
    ''' Runs the keyword pass, then reloads the program list with the restored day and genre.
    ''' </summary>
    Private Sub キーワード自動予約ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles キーワード自動予約ToolStripMenuItem.Click
        Auto_Yoyaku()
        Bangumi_GO()
    End Sub


    ''' <summary>
    ''' For each keyword, reserves every program in BangumiList that meets three conditions. Its
    ''' title (plus column 9 when CheckBox2 is checked) must contain the keyword, it must be on a
    ''' channel checked in CheckedListBox1, and its span must not overlap any row in YoyakuList.
    ''' Conflicts are written to TextBox2, and the third tab is titled "！". When Word is disabled,
    ''' Word.Text is the only keyword and the outer loop runs once.
    ''' </summary>
    Private Sub Auto_Yoyaku()

#Region "事前操作と宣言エリア"

        If Label32.Text = "検 索" Then
            Junle_mode()

        End If

        Dim Humei As String
        Dim A_Humei As String

        ' These locals shadow the form's B and hold dates here. A is still the form-level array,
        ' reused as scratch for the current program.
        Dim B As Date
        Dim C As Date
        Dim D As Date
        Dim E As Date

        Dim F As Byte
        Dim G As Byte
        Dim J As Integer
        Dim K As Byte
        Dim H As Byte
        Dim L As TimeSpan
        Dim M As TimeSpan
        Dim N As TimeSpan
        Dim O As TimeSpan
        Dim Word_P As String

        Dim ReServe_Name_N As String
        Dim ReServe_Name_Z As String

        Dim Mi As String

        Dim J_Hi As String

        ' While the combo boxes are set to "全て", Label32 holds "ジヤンル", so BangumiSerchHantei_Go
        ' ignores their events. The previous choices are kept in J_Hi and Mi, and Bangumi_GO then
        ' loads every day and genre.
        Label32.Text = "ジヤンル"

        J_Hi = Combo_Hi.SelectedItem
        Mi = Combo_jan.SelectedItem

        Combo_Hi.SelectedItem = "全て"
        Combo_jan.SelectedItem = "全て"
        Label32.Text = "ジャンル"

        Bangumi_GO()

        TextBox2.Text = vbCrLf
        TabControl1.TabPages.Item(2).Text = ""

        ' These early returns skip the restore at the end, leaving both combo boxes on "全て".
        If BangumiList.Items.Count = 0 Then
            Exit Sub
        End If


        If Word_List.Items.Count = 0 Then
            Exit Sub
        End If

        If CheckedListBox1.CheckedItems.Count = 0 Then
            Exit Sub
        End If


#End Region
        '---------------------
        For F = 0 To (Word_List.Items.Count - 1) ' キーワードの数だけ抜き出す
            ' Reserving or reporting a program exits only the channel loop, so the next program is
            ' still tried.
            For J = 0 To (BangumiList.Items.Count - 1) '番組を選んで
                A(0) = BangumiList.Items.Item(J).SubItems(8).Text
                If CheckBox2.Checked Then
                    A(0) = A(0) & "□" & BangumiList.Items.Item(J).SubItems(9).Text
                End If
                Word_P = Word_List.Items.Item(F) '「必ず含まれるキーワード」に合致する番組を、一旦全部巻き取り
                If Word.Enabled = 0 Then
                    Word_P = Word.Text
                End If
                If A(0).Contains(Word_P) = True Then
                    A(1) = BangumiList.Items.Item(J).SubItems(0).Text
                    A(2) = BangumiList.Items.Item(J).SubItems(1).Text

                    '    '---------------------
                    '一旦チャンネル名を「リスト」で抽出(A(2))しフォームで表示している「チャンネルリスト」のどの場所にあるかを探し出し、放送局と整合性を取る
                    '---------------------
                    For K = 0 To (CheckedListBox1.Items.Count - 1)
                        ' A(2) first holds the channel name from column 1. A match in Ch_Set
                        ' replaces it with a number: indexes 0–11 give 1–12, and 12–23 give 1–12
                        ' again, e.g. H = 14 gives 3. Without a match the name stays.
                        If CheckedListBox1.Items.Item(K) = A(2) Then
                            If CheckedListBox1.GetItemChecked(K) = True Then

                                For H = 0 To 23
                                    If Ch_Set(H).SelectedItem = A(2) Then
                                        If H > 11 Then
                                            A(2) = H - 11
                                        Else
                                            A(2) = H + 1
                                        End If
                                        Exit For
                                    End If
                                Next


                                A(3) = BangumiList.Items.Item(J).SubItems(2).Text
                                A(4) = BangumiList.Items.Item(J).SubItems(3).Text
                                A(5) = BangumiList.Items.Item(J).SubItems(4).Text
                                A(6) = A(3)
                                A(7) = A(4)
                                A(8) = BangumiList.Items.Item(J).SubItems(7).Text


                                ' Same midnight and New Year roll-over as the manual path:
                                ' 23:45–00:15 moves A(7) one day on, and month 12 to 01 adds one
                                ' to A(6).
                                If (Split(A(5), ":")(0) * 1) > (Split(A(8), ":")(0) * 1) Then
                                    B = A(7)
                                    A(7) = B.AddDays(1).ToString("MM/dd")
                                End If

                                If (Split(A(4), "/")(0) * 1) > (Split(A(7), "/")(0) * 1) Then
                                    A(6) = (A(3) * 1) + 1
                                End If

                                ' G stays 1 only if no existing row passes any overlap test. On
                                ' the first hit the loop exits with H at the conflicting row,
                                ' which the report below reads.
                                G = 1

                                If YoyakuList.Items.Count = 0 Then
                                Else


                                    For H = 0 To (YoyakuList.Items.Count - 1)

                                        B = DateTime.Parse(YoyakuList.Items.Item(H).SubItems(2).Text & "/" & YoyakuList.Items.Item(H).SubItems(3).Text & " " & YoyakuList.Items.Item(H).SubItems(4).Text)
                                        C = DateTime.Parse(YoyakuList.Items.Item(H).SubItems(5).Text & "/" & YoyakuList.Items.Item(H).SubItems(6).Text & " " & YoyakuList.Items.Item(H).SubItems(7).Text)
                                        D = DateTime.Parse(A(3) & "/" & A(4) & " " & A(5))
                                        E = DateTime.Parse(A(6) & "/" & A(7) & " " & A(8))

                                        ' L, M, N and O are the same differences as time1–time4 in
                                        ' Yoyaku_Button_Click. Unlike that path, every overlap
                                        ' rejects the program here, whatever the titles are.
                                        L = B.Subtract(D)
                                        M = C.Subtract(E)

                                        N = C.Subtract(D)
                                        O = B.Subtract(E)

                                        If G = 1 Then
                                            If L.TotalMinutes <= 0 And M.TotalMinutes < 0 And N.TotalMinutes > 0 Then
                                                G = 0
                                                Exit For
                                            End If
                                        End If

                                        If G = 1 Then
                                            If L.TotalMinutes < 0 And M.TotalMinutes = 0 And N.TotalMinutes > 0 Then
                                                G = 0
                                                Exit For
                                            End If
                                        End If

                                        If G = 1 Then
                                            If L.TotalMinutes > 0 And M.TotalMinutes >= 0 And O.TotalMinutes < 0 Then
                                                G = 0
                                                Exit For
                                            End If
                                        End If

                                        If G = 1 Then
                                            If L.TotalMinutes = 0 And M.TotalMinutes > 0 And O.TotalMinutes < 0 Then
                                                G = 0
                                                Exit For
                                            End If
                                        End If

                                        If G = 1 Then
                                            If L.TotalMinutes < 0 And M.TotalMinutes > 0 Then
                                                G = 0
                                                Exit For
                                            End If
                                        End If

                                        If G = 1 Then
                                            If L.TotalMinutes > 0 And M.TotalMinutes < 0 Then
                                                G = 0
                                                Exit For
                                            End If
                                        End If

                                        If G = 1 Then
                                            If L.TotalMinutes = 0 And M.TotalMinutes = 0 Then
                                                G = 0
                                                Exit For
                                            End If
                                        End If

                                    Next

                                End If


                                '-------ここまでは大丈夫だと思うんだけどなぁ
                                If G = 1 Then
                                    ' The new row copies the program's fields, with column 1
                                    ' possibly the mapped number, and stores the matched keyword
                                    ' in column 10.
                                    Dim Yoyaku_A(10) As String

                                    Yoyaku_A(0) = A(1)
                                    Yoyaku_A(1) = A(2)
                                    Yoyaku_A(2) = A(3)
                                    Yoyaku_A(3) = A(4)
                                    Yoyaku_A(4) = A(5)
                                    Yoyaku_A(5) = A(6)
                                    Yoyaku_A(6) = A(7)
                                    Yoyaku_A(7) = A(8)
                                    Yoyaku_A(8) = BangumiList.Items.Item(J).SubItems(8).Text
                                    Yoyaku_A(9) = A(3) & Split(A(4), "/")(0) & Split(A(4), "/")(1) & A(5).Replace(":", "")
                                    Yoyaku_A(10) = Word_P
                                    Dim Yoyaku_List = New ListViewItem(Yoyaku_A)

                                    YoyakuList.Items.Add(Yoyaku_List)
                                    Exit For

                                Else

                                    ' No note is written when the conflicting row has the same
                                    ' title, or when all eight leading columns match. Only a clash
                                    ' with a different title and span is reported.
                                    Humei = BangumiList.Items.Item(J).SubItems(8).Text
                                    A_Humei = YoyakuList.Items.Item(H).SubItems(8).Text
                                    If Humei = A_Humei Then

                                    Else

                                        ' For the note, titles over 18 characters are cut to 18
                                        ' plus "..".
                                        If Humei.Length > 18 Then
                                            Humei = Humei.Substring(0, 18) & ".."
                                        End If

                                        If A_Humei.Length > 18 Then
                                            A_Humei = A_Humei.Substring(0, 18) & ".."
                                        End If

                                        ReServe_Name_N = YoyakuList.Items.Item(H).SubItems(0).Text & YoyakuList.Items.Item(H).SubItems(1).Text _
                                        & YoyakuList.Items.Item(H).SubItems(2).Text & YoyakuList.Items.Item(H).SubItems(3).Text _
                                        & YoyakuList.Items.Item(H).SubItems(4).Text & YoyakuList.Items.Item(H).SubItems(5).Text _
                                        & YoyakuList.Items.Item(H).SubItems(6).Text & YoyakuList.Items.Item(H).SubItems(7).Text

                                        ReServe_Name_Z = A(1) & A(2) & A(3) & A(4) & A(5) & A(6) & A(7) & A(8)

                                        If ReServe_Name_N = ReServe_Name_Z Then
                                            Exit For
                                        End If

                                        '---------備考欄に該当NOと日付チャンネルタイトル
                                        TabControl1.TabPages.Item(2).Text = "！"
                                        ' Appends the skipped program (date, times, column 0 and
                                        ' channel), then the reserved row it clashes with,
                                        ' followed by a blank line.
                                        TextBox2.Text &= A(4) & "　" & A(5) & " ～ " & A(8) & "　" & A(1) & "_" & A(2) & "　「 " & Humei & " 」　が" & vbCrLf
                                        TextBox2.Text &= YoyakuList.Items.Item(H).SubItems(3).Text & "　" & YoyakuList.Items.Item(H).SubItems(4).Text & " ～ " & YoyakuList.Items.Item(H).SubItems(7).Text _
                                            & "　" & YoyakuList.Items.Item(H).SubItems(0).Text & "_" & YoyakuList.Items.Item(H).SubItems(1).Text _
                                            & "　「 " & A_Humei & " 」（予約済み）と重なります！" & vbCrLf & vbCrLf

                                        Exit For


                                    End If

                                End If

                            End If


                        End If

                        '    '---------------------
                        '     ここまで
                        '    '---------------------
                    Next


                End If

            Next
            ' With Word disabled, the single Word.Text pass ends here.
            If Word.Enabled = 0 Then
                Exit For
            End If
        Next

        Hozon_Go()
        Yoyaku_Go()

        ' The sentinel again keeps these assignments from running a search. The saved day is
        ' restored only if the reloaded Combo_Hi still offers it, otherwise "全て" is chosen; the
        ' genre is restored as saved.
        Label32.Text = "ジヤンル"
        If Combo_Hi.Items.Contains(J_Hi) = True Then
            Combo_Hi.SelectedItem = J_Hi
        Else
            Combo_Hi.SelectedItem = "全て"
        End If
        Combo_jan.SelectedItem = Mi

        Label32.Text = "ジャンル"

        '-------------
        Humei = YoyakuList.Items.Count

        If YoyakuList.Items.Count <> 0 Then

            For F = 0 To (YoyakuList.Items.Count - 1)

                Humei = Humei & YoyakuList.Items.Item(F).SubItems(3).Text & YoyakuList.Items.Item(F).SubItems(4).Text

            Next

        End If

        task_Go()
        H = 0
        J = 0
        F = 0

        Humei = ""
        A_Humei = ""
        J_Hi = ""
        Mi = ""
        B = Nothing
        C = Nothing
        D = Nothing
        E = Nothing
        L = Nothing
        M = Nothing
        N = Nothing
        O = Nothing
        G = 0

    End Sub
#End Region


End Class
