' Rebuilds the program guide from BanData, a list of "■"-separated records (0 channel number, 1
' date yyyy/MM/dd, 2 station, 3 start HH:mm, 4 end HH:mm, 5 genre codes, 6 title, optional 7
' description). Bangumi_GO drops programs that have already ended, filters by day and genre or by
' keyword, colours station groups, and can cut each station to three rows. BangumiList_Click
' copies the clicked row into the reservation fields (tosi, Niti, DTP11/DTP12, Pro, setu, TiBs,
' Ch), and the search menu item uses the title stored in Pro. The word-list handlers keep
' Word_List free of duplicate words; adding or replacing a word runs Auto_Yoyaku.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Bangumi_GO()

        If Label32.Text = "ジヤンル" Then Return 'ジャンル情報の場合は抜ける

        ' With no records there is nothing to show, and the existing list is left as it is.
        If BanData.Items.Count = 0 Then Return 'アイテム数がゼロなら抜ける

        Me.Cursor = Cursors.WaitCursor
        Me.Text = "番組表　更新中・・・"
        Application.DoEvents()

        Try
            Dim s As String

            Dim DA As Date
            Dim B As Date
            Dim C As String
            Dim D As String
            Dim K As String
            Dim CH As Byte
            Dim _A As String

            Dim I As Integer

            Dim TS As TimeSpan
            Dim V() As String
            Dim H As Color

            DA = Date.Now

            ' Iterates backwards so RemoveAt does not shift records not yet visited. GoTo 1 jumps
            ' straight to Next.
            For I = BanData.Items.Count - 1 To 0 Step -1

                If BanData.Items(I) = "" Then BanData.Items.RemoveAt(I) : GoTo 1

                ' B is the program's end time, built from the record's date and its end time.
                B = DateTime.Parse(Split(BanData.Items(I), "■")(1) & " " & Split(BanData.Items(I), "■")(4))

                ' Compares the times as HHmm numbers. If the start is not before the end, the
                ' program ends on the next day; for example, 23:30 to 00:30 gives 2330 >= 30, so B
                ' moves forward one day.
                If Split(BanData.Items(I), "■")(3).Replace(":", "") * 1 >= Split(BanData.Items(I), "■")(4).Replace(":", "") * 1 Then
                    B = DateTime.Parse(CDate(Split(BanData.Items(I), "■")(1)).AddDays(1) & " " & Split(BanData.Items(I), "■")(4))
                End If

                TS = B.Subtract(DA)

                ' Only programs whose end is already past are removed, so a program currently on
                ' air stays.
                If TS.TotalMinutes < 0 Then BanData.Items.RemoveAt(I) : GoTo 1

1:          Next I


            BangumiList.BeginUpdate()
            BangumiList.Items.Clear()

            _A = ""
            s = ""
            C = ""
            D = ""
            K = ""

            For I = 0 To BanData.Items.Count - 1

                If BanData.Items(I) <> "" Then

                    ' Compares the two characters at offset 11 of the raw record with the selected
                    ' day.
                    If Combo_Hi.SelectedItem = "全て" Or BanData.Items(I).Substring(11, 2) = Combo_Hi.SelectedItem Then

                        A(1) = Split(BanData.Items(I), "■")(2)
                        A(0) = Split(BanData.Items(I), "■")(1)
                        A(2) = Split(A(0), "/")(0)
                        A(3) = Split(A(0), "/")(1)
                        A(4) = Split(A(0), "/")(2)
                        A(5) = Split(BanData.Items(I), "■")(3)
                        A(6) = Split(BanData.Items(I), "■")(4)
                        A(7) = Split(BanData.Items(I), "■")(6)
                        A(8) = ""

                        If UBound(Split(BanData.Items(I), "■")) > 6 Then A(8) = Split(BanData.Items(I), "■")(7)
                        A(9) = Split(BanData.Items(I), "■")(5)

                        C = A(3) & "/" & A(4)
                        D = C

                        ' When the start hour is greater than the end hour, the end date D moves
                        ' to the next day. CDate("MM/dd") takes the current year.
                        If Split(A(5), ":")(0) * 1 > Split(A(6), ":")(0) * 1 Then
                            DA = CDate(D)
                            D = DA.AddDays(1).ToString("MM/dd")
                        End If

                        K = A(2)

                        ' When the end month is lower than the start month (12 then 01), the year
                        ' column K moves forward one year.
                        If Split(C, "/")(0) * 1 > Split(D, "/")(0) * 1 Then '１２月から１月へと年末年始をまたぐ場合
                            B = CDate(A(0))
                            K = B.AddYears(1).ToString("yyyy")
                        End If

                        s = "地"
                        ' Channel numbers above 12 are labelled BS, and the rest 地.
                        CH = Split(BanData.Items(I), "■")(0) * 1
                        If CH > 12 Then s = "BS"

                        ' V follows the BangumiList column map: end year K goes in column 5 and
                        ' end date D in column 6.
                        V = {s, A(1), A(2), C, A(5), K, D, A(6), A(7), A(8)}

                        ' Search mode matches the keyword against the title and the description
                        ' joined together.
                        If Label32.Text = "検 索" Then

                            _A = A(7) & A(8)
                            If _A.Contains(Serch_Box.Text) Then 'キーワード
                                BangumiList.Items.Add(New ListViewItem(V))
                            End If

                        Else

                            ' Each genre is matched as a substring of the record's genre-code
                            ' field. The "ニュース除く" choice is the only one that excludes a code.
                            Select Case Combo_jan.SelectedItem
                                Case "全て"
                                    BangumiList.Items.Add(New ListViewItem(V))

                                Case "全て（3行表示）"
                                    BangumiList.Items.Add(New ListViewItem(V))

                                Case "全て（ニュース除く）"
                                    If Not A(9).Contains("100000") Then BangumiList.Items.Add(New ListViewItem(V))

                                Case "[新] [初]"
                                    If A(7).Contains("[新]") Or A(7).Contains("[初]") Then BangumiList.Items.Add(New ListViewItem(V))

                                Case "映画"
                                    If A(9).Contains("106000") Then BangumiList.Items.Add(New ListViewItem(V))
                                Case "ドラマ"
                                    If A(9).Contains("103000") Then BangumiList.Items.Add(New ListViewItem(V))
                                Case "バラエティー"
                                    If A(9).Contains("105000") Then BangumiList.Items.Add(New ListViewItem(V))
                                Case "アニメ/特撮"
                                    If A(9).Contains("107000") Then BangumiList.Items.Add(New ListViewItem(V))
                                Case "音楽"
                                    If A(9).Contains("104000") Then BangumiList.Items.Add(New ListViewItem(V))
                                Case "スポーツ"
                                    If A(9).Contains("101000") Then BangumiList.Items.Add(New ListViewItem(V))
                                Case "情報/ワイドショー"
                                    If A(9).Contains("102000") Then BangumiList.Items.Add(New ListViewItem(V))
                                Case "ニュース/報道"
                                    If A(9).Contains("100000") Then BangumiList.Items.Add(New ListViewItem(V))
                                Case "ドキュメンタリー/教養"
                                    If A(9).Contains("108000") Then BangumiList.Items.Add(New ListViewItem(V))
                                Case "劇場/公演"
                                    If A(9).Contains("109000") Then BangumiList.Items.Add(New ListViewItem(V))
                                Case "趣味/教育"
                                    If A(9).Contains("110000") Then BangumiList.Items.Add(New ListViewItem(V))
                                Case "福祉"
                                    If A(9).Contains("111000") Then BangumiList.Items.Add(New ListViewItem(V))
                                Case "その他"
                                    If A(9).Contains("115000") Then BangumiList.Items.Add(New ListViewItem(V))
                            End Select

                        End If

                    End If

                End If

            Next I

            ' Row 0 keeps the default colour. From row 1 on, the colour steps through a fixed
            ' cycle of six colours each time the station differs from the row above, so each
            ' station block is marked off from the next.
            If BangumiList.Items.Count > 1 Then
                H = Color.White
                BangumiList.Items(1).UseItemStyleForSubItems = True
                BangumiList.Items(1).BackColor = H
                For I = 1 To BangumiList.Items.Count - 1
                    If BangumiList.Items(I - 1).SubItems(1).Text <> BangumiList.Items(I).SubItems(1).Text Then
                        Select Case H
                            Case Color.White
                                H = Color.FromArgb(255, 225, 190)
                            Case Color.FromArgb(255, 225, 190)
                                H = Color.FromArgb(230, 255, 255)
                            Case Color.FromArgb(230, 255, 255)
                                H = Color.FromArgb(255, 230, 255)
                            Case Color.FromArgb(255, 230, 255)
                                H = Color.FromArgb(220, 255, 220)
                            Case Color.FromArgb(220, 255, 220)
                                H = Color.FromArgb(255, 255, 190)
                            Case Color.FromArgb(255, 255, 190)
                                H = Color.White
                        End Select
                    End If
                    BangumiList.Items(I).UseItemStyleForSubItems = True
                    BangumiList.Items(I).BackColor = H
                Next I
            End If

            ' In three-row mode, every row after the third in a run of the same station is marked
            ' black. For example, five rows of one station give CH 2, 3, 4, 4 for rows 1–4, so
            ' rows 3 and 4 are marked.
            If Label32.Text = "ジャンル" Then
                If Combo_jan.SelectedItem = "全て（3行表示）" Then
                    If BangumiList.Items.Count > 1 Then
                        CH = 1
                        For I = 1 To BangumiList.Items.Count - 1
                            If BangumiList.Items(I - 1).SubItems(1).Text = BangumiList.Items(I).SubItems(1).Text Then
                                CH += 1
                                If CH > 3 Then
                                    CH -= 1
                                    BangumiList.Items(I).UseItemStyleForSubItems = True
                                    BangumiList.Items(I).BackColor = Color.Black
                                End If
                            Else
                                CH = 1
                            End If
                        Next I

                        ' Deletes the marked rows from the end so the indexes stay valid. Row 0 is
                        ' never marked.
                        For I = BangumiList.Items.Count - 1 To 1 Step -1
                            If BangumiList.Items(I).BackColor = Color.Black Then BangumiList.Items.RemoveAt(I)
                        Next I
                    End If
                End If
            End If

            BangumiList.EndUpdate()
            Me.Cursor = Cursors.Default
            Me.Text = Ver

            I = 0 : CH = 0 : _A = "" : s = "" : C = "" : D = "" : K = ""
            DA = Nothing : B = Nothing : TS = Nothing

        Catch ex As Exception
            ' On error, EndUpdate is still called. Tab 2's title becomes "！" and the message is
            ' appended to the TextBox2 log.
            BangumiList.EndUpdate()
            TabControl1.TabPages(2).Text = "！"
            TextBox2.Text &= vbNewLine & vbNewLine & "番組表 エラー！" & vbNewLine & ex.Message & vbNewLine & vbNewLine
            Me.Cursor = Cursors.Default
            Me.Text = Ver
        End Try

    End Sub

    ''' <summary>
    ''' Fills the reservation fields from the selected row. Any exception is swallowed, leaving the
    ''' fields partly filled.
    ''' </summary>
    Private Sub BangumiList_Click(sender As Object, e As EventArgs) Handles BangumiList.Click

        Me.Text = Ver

        If BangumiList.SelectedItems.Count = 0 Then Exit Sub

        Try
            Dim X As Integer = BangumiList.SelectedItems(0).Index

            Dim A As Date
            Dim B As Date
            Dim C As TimeSpan
            Dim I As Integer

            A = DateTime.Now

            ' B is the program's start, built from the year, date and start columns.
            B = DateTime.Parse(BangumiList.Items(X).SubItems(2).Text & "/" & BangumiList.Items(X).SubItems(3).Text & " " & BangumiList.Items(X).SubItems(4).Text & ":00")

            C = B.Subtract(A)

            ' If the start is closer than 60 s for WELLAREL-T100, or 110 s for other models, the
            ' start is set to now plus 1.5 or 2.5 minutes. Otherwise only the row's time of day is
            ' used, on January 1 of tosi's year.
            If Kisyu.Text = "WELLAREL-T100" Then
                If C.TotalSeconds < 60 Then
                    DTP11.Value = A.AddMinutes(1.5)
                Else
                    DTP11.Value = CDate(tosi.Text & "/01/01 " & BangumiList.Items(X).SubItems(4).Text & ":00")
                End If
            Else
                If C.TotalSeconds < 110 Then
                    DTP11.Value = A.AddMinutes(2.5)
                Else
                    DTP11.Value = CDate(tosi.Text & "/01/01 " & BangumiList.Items(X).SubItems(4).Text & ":00")
                End If
            End If

            A = DateTime.Parse(BangumiList.Items(X).SubItems(2).Text & "/" & BangumiList.Items(X).SubItems(3).Text & " " & BangumiList.Items(X).SubItems(4).Text)
            B = DateTime.Parse(BangumiList.Items(X).SubItems(2).Text & "/" & BangumiList.Items(X).SubItems(3).Text & " " & DTP11.Value.ToString("HH:mm"))

            C = B.Subtract(A)

            ' Catches a pushed start time that has wrapped past midnight. For example, a start of
            ' 23:59 clicked at 23:59:10 gives DTP11 00:01; compared on the same date that is about
            ' -23 h 58 m, so Niti becomes the next day.
            If C.Hours <= -12 Then

                Niti.Text = A.AddDays(1).ToString("MM/dd")

            Else

                Niti.Text = BangumiList.Items(X).SubItems(3).Text

            End If

            tosi.Text = BangumiList.Items(X).SubItems(2).Text
            Pro.Text = BangumiList.Items(X).SubItems(8).Text
            setu.Text = BangumiList.Items(X).SubItems(9).Text
            DTP12.Value = CDate(tosi.Text & "/01/01 " & BangumiList.Items(X).SubItems(7).Text & ":00")
            Ch.Text = "-"


            ' Looks up the station among the 24 slot selections. Slots 0–11 give 地 channel I+1,
            ' and 12–23 give BS channel I-11, so slot 13 is BS 2. With no match, Ch stays "-".
            For I = 0 To 23
                If Ch_Set(I).SelectedItem = BangumiList.Items(X).SubItems(1).Text Then
                    If I > 11 Then
                        TiBs.Text = "BS"
                        Ch.Text = I - 11
                    Else
                        TiBs.Text = "地"
                        Ch.Text = I + 1
                    End If
                    Exit For
                End If
            Next

            A = Nothing : B = Nothing : C = Nothing : X = 0

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The search item needs a selected row, and the export item needs a non-empty list.
    ''' </summary>
    Private Sub BangumiList_MouseDown(sender As Object, e As MouseEventArgs) Handles BangumiList.MouseDown
        If Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip2.Show(Cursor.Position.X, Cursor.Position.Y)
            If BangumiList.SelectedItems.Count <> 0 Then
                Googleで検索するToolStripMenuItem.Enabled = True
            Else
                Googleで検索するToolStripMenuItem.Enabled = False
            End If
            If BangumiList.Items.Count = 0 Then
                エクスポートToolStripMenuItem1.Enabled = False
            Else
                エクスポートToolStripMenuItem1.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Cleans the title before searching: the 「」 brackets and "[吹]" are removed, and "[映]" becomes
    ''' "映画 ". The query is then escaped into a web search URL and opened with Hiraku_Go.
    ''' </summary>
    Private Sub Googleで検索するToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Googleで検索するToolStripMenuItem.Click

        If BangumiList.SelectedItems.Count = 0 Then Exit Sub 'アイテムが選択されていないとき
        If Pro.Text = "" Then Exit Sub
        Try
            Dim s As String
            s = Pro.Text
            s = s.Replace("「", "")
            s = s.Replace("」", "")
            s = s.Replace("[吹]", "")
            s = s.Replace("[映]", "映画 ")
            Hiraku_Go("https://search.yahoo.co.jp/search?ei=UTF-8&fr=crmas&p=" & Uri.EscapeDataString(s))
            s = ""
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Word_TextChanged(sender As Object, e As EventArgs) Handles Word.TextChanged
        If Word.Text <> "" Then
            Button2.Enabled = True
        Else
            Button2.Enabled = False
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        WordTuika_Go()
    End Sub

    ''' <summary>
    ''' Enter adds the word and is suppressed so it is not typed into the box.
    ''' </summary>
    Private Sub Word_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Word.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True '入力を無効にする
            WordTuika_Go()
        End If
    End Sub


    ''' <summary>
    ''' A word already in the list causes a silent exit. Word is disabled while Auto_Yoyaku runs and
    ''' cleared afterwards.
    ''' </summary>
    Private Sub WordTuika_Go()
        If Word.Text <> "" Then
            If Word_List.Items.Count <> 0 Then
                Dim I As Short
                For I = 0 To Word_List.Items.Count - 1
                    If Word_List.Items(I) = Word.Text Then Exit Sub
                Next
                I = Nothing
            End If
            Word_List.Items.Add(Word.Text)
            Word.Enabled = False
            Auto_Yoyaku()
            Word.Enabled = True
            Word.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Selecting a word copies it into Word for editing. Up is disabled on the first item and down
    ''' on the last.
    ''' </summary>
    Private Sub Word_List_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Word_List.SelectedIndexChanged
        If Word_List.SelectedItems.Count = 0 Then
            Panel2.Enabled = False
        Else
            Word.Text = Word_List.SelectedItem
            Panel2.Enabled = True
            If Word_List.Items.Count = 1 Then
                Button4.Enabled = False
                Button5.Enabled = False
            Else
                If Word_List.SelectedIndex = 0 Then
                    Button4.Enabled = False
                Else
                    Button4.Enabled = True
                End If
                If Word_List.SelectedIndex = Word_List.Items.Count - 1 Then
                    Button5.Enabled = False
                Else
                    Button5.Enabled = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Replaces the selected word with Word's text, unless that text is already in the list. The
    ''' new text is inserted at the selected index, which pushes the old word to X+1 where it is
    ''' removed. Auto_Yoyaku then runs.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        If Word.Text <> "" Then
            If Word_List.Items.Count <> 0 Then
                Dim I As Integer
                For I = 0 To Word_List.Items.Count - 1
                    If Word_List.Items(I) = Word.Text Then Exit Sub
                Next
            End If
            Dim X As Byte = Word_List.SelectedIndex
            Word_List.Items.Insert(X, Word.Text)
            Word_List.Items.RemoveAt(X + 1)
            X = 0
            Word.Enabled = False
            Auto_Yoyaku()
            Word.Enabled = True
            Word.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected word up one place and keeps it selected. Button4 is disabled on the first
    ''' item by the selection handler.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim Y As String = Word_List.SelectedItem
        Dim X As Byte = Word_List.SelectedIndex
        Word_List.Items.RemoveAt(X)
        Word_List.Items.Insert(X - 1, Y)
        Word_List.SelectedIndex = X - 1
        Y = ""
        X = 0
    End Sub

    ''' <summary>
    ''' Moves the selected word down one place. Button5 is disabled on the last item.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim Y As String = Word_List.SelectedItem
        Dim X As Byte = Word_List.SelectedIndex
        Word_List.Items.RemoveAt(X)
        Word_List.Items.Insert(X + 1, Y)
        Word_List.SelectedIndex = X + 1
        Y = ""
        X = 0
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Word_List.Items.Remove(Word_List.SelectedItem)
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Dim F5 As New Form5
        F5.Show()
    End Sub

End Class
