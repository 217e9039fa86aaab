' Parses saved guide pages into program records and tidies them. DataSeikei_GO turns each
' DownLoad_n page into ■-delimited lines through a long series of text replacements, splits
' station lines into ListBox2 and program lines into BanData, joins station names onto programs
' and folds multi-line programs into one record. It writes one DL_n file per page, then merges
' those back into BanData. ChSettei_Go either fills the 24 Ch_Set lists from the station names in
' BanData or locks the chosen slots and lists them in CheckedListBox1. BanJogai_GO removes records
' matching keywords from an exclusion file, decodes entities, strips markers and shortens the
' description field. ListBox2 and BanData serve as scratch queues throughout, so their contents
' between steps depend on this call order.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '===================================================================
    'データの分析
    '===================================================================
    Private Sub DataSeikei_GO()
        ' Reads the pages by index 0 to count-1 of ListBox2; with no URLs there are no files to
        ' read and BanData is left as it was.
        If ListBox2.Items.Count = 0 Then Exit Sub
        Dim strA As String = ""
        Dim strB As String = ""
        Dim c As String = ""
        Dim d As String = ""
        Dim e As Integer
        Dim F As Integer
        Dim G As Integer
        ' H is taken before the loop because ListBox2 is cleared and reused as a working list for
        ' every page, while H must still count the DownLoad_n files.
        Dim H As Integer = ListBox2.Items.Count
        Dim sb As New System.Text.StringBuilder()
        'データ
        For e = 0 To H - 1
            Me.Text = "データを編集中・・ " & e + 1 & " / " & H & "　"
            System.Windows.Forms.Application.DoEvents()
            ' A missing file is passed over; when testo is False each input file is deleted once
            ' it has been read.
            If System.IO.File.Exists(DefDir & "\DownLoad_" & e & ".txt") = True Then
                sb.Length = 0
                Dim objStreamReader As New System.IO.StreamReader(DefDir & "\DownLoad_" & e & ".txt", System.Text.Encoding.GetEncoding(65001))
                '末尾まで繰り返す
                sb.Append(objStreamReader.ReadToEnd)
                objStreamReader.Close()
                If testo = False Then
                    System.IO.File.Delete(DefDir & "\DownLoad_" & e & ".txt")
                End If

                ' Double quotes and any existing ■ are removed first, so the ■ tags added below
                ' are the only field separators and attribute values appear unquoted, as the later
                ' patterns expect.
                sb.Replace(Chr(&H22), "")
                sb.Replace("■", "")

                ' Each HTML marker becomes a ■label■ tag, with a line break where a new station or
                ' program part begins, so that after all replacements each useful piece starts its
                ' own line with ■.
                sb.Replace("cell-station-top-", vbCrLf & "■局コード■")
                sb.Replace("<div title=", "■局名■")
                sb.Replace("<a href=/schedule/", "■局■")
                sb.Replace("<span class=schedule-title>", "■タイトル■")
                sb.Replace("<span class=schedule-summary>", "■説明■")
                sb.Replace("cell-schedule cell-genre-", vbCrLf & "■ジャンル■")
                sb.Replace("cell-genre-", "_")
                sb.Replace("</span>", vbCrLf)
                sb.Replace(".action", vbCrLf)
                sb.Replace(" system-cell-", vbCrLf)
                sb.Replace("<div class=utileListIcon>", "■ここまで■" & vbCrLf)
                ' All half-width spaces are removed from here on, which is why the later patterns
                ' are written without spaces, such as "<SPANclass=schedule-title>", and why
                ' program text loses its spaces.
                sb.Replace(" ", "")
                sb.Replace("class=cell-stationcell-toponmouseover", vbCrLf)
                sb.Replace("><Ahref=", vbCrLf)
                sb.Replace("><Aclass=", vbCrLf)

                '２０１３年７月、関東
                sb.Replace("SimpleChart.shrinkCell('');", vbCrLf)

                '２０１６年６月２２日
                '関東地区のデータに対応
                sb.Replace("schedule-linkhref=/schedule/", vbCrLf & "■局■")
                ' These handle the uppercase tag form of the same page and yield the same ■ tags.
                sb.Replace("<SPANclass=schedule-title>", vbCrLf & "■タイトル■")
                sb.Replace("<SPANclass=schedule-summary>", vbCrLf & "■説明■")
                sb.Replace("<DIVclass=utileListIcon>", vbCrLf & "■ここまで■" & vbCrLf)
                sb.Replace("iEPGhref=/iepg.tvpi?id=", "")
                sb.Replace("<WBR>", "")
                sb.Replace("</SPAN>", "")
                sb.Replace("</A>", "")

                '２０１６年１２月３日
                '統一されている(関西・関東統一データ)
                sb.Replace("cell-station-bottom-", vbCrLf & "■局コード■")
                ' These handle the bottom station cells and the C> forms of the title, summary and
                ' end markers.
                sb.Replace("schedule-titleC>", vbCrLf & "■タイトル■")
                sb.Replace("schedule-summaryC>", vbCrLf & "■説明■")
                sb.Replace("utileListIconicon3>", vbCrLf & "■ここまで■" & vbCrLf)


                'ここまでの置換で局４、局２を取りこぼしている
                sb.Replace("class=", vbCrLf)
                ' Like class= on the line before, style= becomes a line break, so leftover markup
                ' lands on lines that do not start with ■ and is dropped when the text is read
                ' back.
                sb.Replace("style=", vbCrLf)
                '20170805
                '余計なものを除外
                sb.Replace("<wbr>", "")
                sb.Replace("<table>", "")
                sb.Replace("<tbody><tr>", "")
                sb.Replace("scheduleColumn>", "")
                sb.Replace("td-minute>", "")
                sb.Replace("td-schedule>", "")
                sb.Replace("</a>", "")
                sb.Replace("</div>", "")
                sb.Replace("</td>", "")
                sb.Replace("</tr>", "")
                sb.Replace("</tbody></table>", "")
                sb.Replace("</div>", "")


                ' The cleaned text goes through a temporary Down_n file so it can be read back
                ' line by line.
                Dim objStreamWriter As New System.IO.StreamWriter(DefDir & "\Down_" & e & ".txt", False, System.Text.Encoding.GetEncoding(65001))
                objStreamWriter.WriteLine(sb.ToString)
                objStreamWriter.Close()

                ' Only lines starting with ■ are kept: station-code and station-name lines go to
                ' ListBox2, and every other tagged line goes to BanData.
                ListBox2.Items.Clear()
                BanData.Items.Clear()
                Dim objStreamReader1 As New System.IO.StreamReader(DefDir & "\Down_" & e & ".txt", System.Text.Encoding.GetEncoding(65001))
                Do While objStreamReader1.Peek() > -1
                    strA = objStreamReader1.ReadLine
                    If Len(strA) <> 0 Then
                        If strA.Substring(0, 1) = "■" Then
                            If (strA.Contains("■局コード■") Or strA.Contains("■局名■")) Then
                                ListBox2.Items.Add(strA)
                            Else
                                BanData.Items.Add(strA)
                            End If
                        End If
                    End If
                Loop
                objStreamReader1.Close()
                If testo = False Then
                    System.IO.File.Delete(DefDir & "\Down_" & e & ".txt")
                End If
                '===組み合わせ分析=======================
                Me.Text = "データを編集中・・ " & e + 1 & " / " & H & "　* * *"
                System.Windows.Forms.Application.DoEvents()

                ' Duplicate station lines are removed from the end backwards, keeping the first
                ' copy.
                If ListBox2.Items.Count > 1 Then
                    For F = ListBox2.Items.Count - 1 To 1 Step -1
                        strB = ListBox2.Items(F)
                        For G = F - 1 To 0 Step -1
                            c = ListBox2.Items(G)
                            If strB = c Then
                                ListBox2.Items.RemoveAt(F)
                                Exit For
                            End If
                        Next
                    Next
                End If

                '============================================================================
                'データの順番を変える操作
                '============================================================================
                If ListBox2.Items.Count >= 2 Then
                    ' Rotating pass over ListBox2: a station-name line is held in Aa and removed,
                    ' and each following station-code line is re-added at the end with Aa in
                    ' front, so each remaining entry reads ■局名■name■局コード■code.
                    Dim Aa As String = ""
                    For F = 0 To ListBox2.Items.Count - 1
                        If ListBox2.Items(0).ToString.Contains("■局名■") = True Then
                            Aa = ListBox2.Items(0)
                            ListBox2.Items.RemoveAt(0)
                        ElseIf ListBox2.Items(0).ToString.Contains("■局コード■") Then
                            ListBox2.Items.Add(Aa & ListBox2.Items(0))
                            ListBox2.Items.RemoveAt(0)
                        End If
                    Next
                End If

                ' A page without station or program lines is skipped, and no DL_n file is written
                ' for it.
                If (ListBox2.Items.Count = 0) Or (BanData.Items.Count = 0) Then Continue For

                '============================================================================
                'ここまで。局コード名と取得したデータを結合
                '============================================================================
                For F = 0 To ListBox2.Items.Count - 1
                    ' Only combined lines with exactly five ■ fields are used, with field 4 the
                    ' station code and field 2 the station name; every BanData line containing the
                    ' code has "■code" replaced by "■name■", rotating once through the list.
                    If UBound(Split(ListBox2.Items(F), "■")) = 4 Then
                        strB = Split(ListBox2.Items(F).ToString, "■")(4)
                        c = Split(ListBox2.Items(F).ToString, "■")(2)
                        For G = 0 To BanData.Items.Count - 1
                            d = BanData.Items(0)
                            If d.Contains(strB) Then
                                d = d.Replace("■" & strB, "■" & c & "■")
                            End If
                            BanData.Items.Add(d)
                            BanData.Items.RemoveAt(0)
                        Next
                    End If
                Next
                '============================================================================
                'ここまで。局コード名と取得したデータを結合
                '============================================================================
                ListBox2.Items.Clear()
                Me.Text = "データを編集中・・ " & e + 1 & " / " & H & "　* *"
                System.Windows.Forms.Application.DoEvents()

                ' With fewer than three program lines the page is not processed further.
                If BanData.Items.Count < 3 Then Continue For
                ' Lines are folded into records: a ■ジャンル■ line starts a new record in strA, other
                ' lines are appended to it, and a ■ここまで■ line queues the finished record and
                ' clears strA; every source line is removed.
                For F = 0 To BanData.Items.Count - 1
                    If BanData.Items(0).ToString.Contains("■ジャンル■") = True Then
                        strA = BanData.Items.Item(0)
                    ElseIf BanData.Items(0).ToString.Contains("■ここまで■") = True Then
                        BanData.Items.Add(strA)
                        strA = ""
                    Else
                        strA = strA & BanData.Items.Item(0)
                    End If
                    BanData.Items.RemoveAt(0)
                Next

                ' In records with more than eight fields, a 12-character field 5 is split by
                ' inserts at 4, 7, 10 and 13, turning "ABCDEFGHIJKL" into "ABCD/EF/GH■IJ:KL",
                ' which adds one ■ field.
                For F = 0 To BanData.Items.Count - 1
                    strA = BanData.Items.Item(0)
                    If UBound(Split(strA, "■")) > 7 Then
                        strB = Split(strA, "■")(5)
                        If Len(strB) = 12 Then
                            c = strB.Insert(4, "/")
                            c = c.Insert(7, "/")
                            c = c.Insert(10, "■")
                            c = c.Insert(13, ":")
                            strA = strA.Replace(strB, c)
                        End If
                    End If
                    BanData.Items.Add(strA)
                    BanData.Items.RemoveAt(0)

                Next

                '============================================================================
                '余計な行を抜く
                '============================================================================
                Me.Text = "データを編集中・・ " & e + 1 & " / " & H & "　*"
                System.Windows.Forms.Application.DoEvents()
                ' The writer is opened only when at least two records exist, because each record
                ' is compared with the one after it.
                If BanData.Items.Count < 2 Then Continue For
                Dim objStreamWriter1 As New System.IO.StreamWriter(DefDir & "\DL_" & e & ".txt", False, System.Text.Encoding.GetEncoding(65001))

                ' Walks adjacent pairs, with item 0 as the current record and item 1 as its
                ' successor; the current record is written only when both have more than nine
                ' fields and share field 4, with its ■タイトル■ tag replaced by field 6 of the
                ' successor, and it is removed in every case; the loop stops at Count-2, so the
                ' final record stays in BanData unwritten.
                For F = 0 To BanData.Items.Count - 2
                    d = BanData.Items.Item(0)
                    strB = BanData.Items.Item(1)
                    If UBound(Split(d, "■")) > 8 Then

                        If UBound(Split(strB, "■")) > 8 Then
                            If Split(d, "■")(4) = Split(strB, "■")(4) Then
                                c = BanData.Items.Item(0).ToString.Replace("■タイトル■", "■" & Split(strB, "■")(6) & "■")
                                '20170805
                                'ジャンル／局／タイトル／説明の項目削除
                                c = c.Replace("■ジャンル■", "■")
                                ' With the label text gone each tag collapses to a single ■, so
                                ' field positions no longer depend on the labels.
                                c = c.Replace("■局■", "■")
                                c = c.Replace("■説明■", "■")
                                '20170805
                                '文字詰まりしないため消しておこう
                                c = c.Replace("<wbr/>", "")
                                c = c.Replace("<wbr>", "")
                                ' &amp; becomes a full-width ＆ here; BanJogai_GO decodes the other
                                ' entities later.
                                c = c.Replace("&amp;", "＆")

                                objStreamWriter1.WriteLine(c)
                                BanData.Items.RemoveAt(0)
                            Else
                                BanData.Items.RemoveAt(0)
                            End If
                        Else
                            BanData.Items.RemoveAt(0)
                        End If
                    Else
                        BanData.Items.RemoveAt(0)
                    End If
                Next
                'この段階では項目が残る

                'データの保存
                objStreamWriter1.Close()

            End If 'DOWN_
        Next e
        '番組表、全てのデータを編集 

        'ここから全てのデータを保管

        Me.Text = "データを編集中・・ "
        ' The DL_n files are merged in page order into a cleared BanData, keeping only lines that
        ' contain ■, and each is deleted unless testo is set.
        System.Windows.Forms.Application.DoEvents()
        BanData.Items.Clear()
        For e = 0 To H - 1
            If System.IO.File.Exists(DefDir & "\DL_" & e & ".txt") = True Then
                Dim objStreamReader1 As New System.IO.StreamReader(DefDir & "\DL_" & e & ".txt", System.Text.Encoding.GetEncoding(65001))
                Do While objStreamReader1.Peek() > -1
                    strA = objStreamReader1.ReadLine
                    If strA.Contains("■") Then BanData.Items.Add(strA)
                Loop
                objStreamReader1.Close()
                If testo = False Then
                    System.IO.File.Delete(DefDir & "\DL_" & e & ".txt")
                End If
            End If
        Next
        'ここまで全てのデータを保管
        e = 0 : F = 0 : G = 0 : H = 0 : strA = "" : strB = "" : c = "" : d = ""
        sb = Nothing
    End Sub
    '===================================================================
    'チャンネルの設定
    '===================================================================
    Private Sub ChSettei_Go()
        ' When Ch_Set(0) has a single entry it fills the slots from BanData; otherwise it locks
        ' the chosen slots, or calls Hozon_Go when they are already locked.
        Dim strA As String = "", strB As String = ""
        Dim e As Integer, F As Integer
        If Ch_Set(0).Items.Count = 1 Then
            '例外事項
            strA = "-"
            ' Field 2 of each record is the station name; a name is added only when it differs
            ' from the previous record's, which cuts runs of the same station, and the backward
            ' pass below removes the remaining duplicates, keeping the first.
            For e = 0 To BanData.Items.Count - 1
                If strA <> Split(BanData.Items(e).ToString, "■")(2) Then
                    strA = Split(BanData.Items(e).ToString, "■")(2)
                    Ch_Set(0).Items.Add(strA)
                End If
            Next
            If Ch_Set(0).Items.Count > 1 Then
                For e = Ch_Set(0).Items.Count - 1 To 1 Step -1
                    strA = Ch_Set(0).Items(e)
                    For F = e - 1 To 0 Step -1
                        strB = Ch_Set(0).Items(F)
                        If strA = strB Then
                            Ch_Set(0).Items.RemoveAt(e)
                            Exit For
                        End If
                    Next
                Next
            End If
            ' Slots 1 to 23 get a copy of slot 0's list with index 0 selected, so every slot
            ' starts on its first entry.
            For e = 1 To 23
                Ch_Set(e).Items.Clear()
                For F = 0 To Ch_Set(0).Items.Count - 1
                    Ch_Set(e).Items.Add(Ch_Set(0).Items(F))
                Next
                Ch_Set(e).SelectedIndex = 0
            Next
            '例外事項
        Else
            ' When the slots are editable and at least one holds a choice other than "-", all 24
            ' are disabled and each chosen name is added to CheckedListBox1 as checked, in slot
            ' order; with nothing chosen the slots stay editable.
            If Ch_Set(0).Enabled = True Then
                strA = ""
                For e = 0 To 23
                    If Ch_Set(e).SelectedItem <> "-" Then
                        strA = strA & Ch_Set(e).SelectedItem & ","
                    End If
                Next
                If strA <> "" Then
                    For e = 0 To 23
                        Ch_Set(e).Enabled = False
                    Next
                    CheckedListBox1.Items.Clear()
                    For e = 0 To 23
                        If Ch_Set(e).SelectedItem <> "-" Then
                            CheckedListBox1.Items.Add(Ch_Set(e).SelectedItem, True)
                        End If
                    Next
                End If
            Else
                ' Disabled slots mean the selection was already locked by an earlier run.
                Hozon_Go()
            End If
        End If
        e = 0 : F = 0 : strA = "" : strB = ""
    End Sub
    '===================================================================
    '番組データの悪いデータの除外
    '===================================================================
    Private Sub BanJogai_GO()
        Dim strA As String
        Dim strB As String
        Dim d As Integer
        Dim e As Integer = 0

        ' The exclusion file is read as Shift_JIS (code page 932): its first line sets the
        ' description length e, with any unlisted text leaving 0, meaning no cut, and each later
        ' line longer than one character is a keyword.
        If System.IO.File.Exists(DefDir & "\v23_jogai.txt") = True Then
            Dim objStreamWriter2 As New System.IO.StreamWriter(DefDir & "\除外した番組.txt", False, System.Text.Encoding.GetEncoding(932))
            Dim objStreamReader1 As New System.IO.StreamReader(DefDir & "\v23_jogai.txt", System.Text.Encoding.GetEncoding(932))
            strA = objStreamReader1.ReadLine
            Select Case strA
                Case "カットなし"
                    e = 0
                Case "30文字でカット"
                    e = 30
                Case "50文字でカット"
                    e = 50
                Case "70文字でカット"
                    e = 70
                Case "100文字でカット"
                    e = 100
                Case "150文字でカット"
                    e = 150
                Case "200文字でカット"
                    e = 200
            End Select
            Do While objStreamReader1.Peek() > -1
                strA = objStreamReader1.ReadLine
                ' Each keyword removes every record whose field 6 contains it and logs that record
                ' to 除外した番組.txt; walking backwards keeps the indexes valid after RemoveAt.
                If strA.Length > 1 Then
                    If BanData.Items.Count > 0 Then
                        For d = BanData.Items.Count - 1 To 0 Step -1
                            strB = BanData.Items.Item(d).ToString
                            If UBound(Split(strB, "■")) > 5 Then
                                If Split(strB, "■")(6).Contains(strA) = True Then
                                    BanData.Items.RemoveAt(d)
                                    objStreamWriter2.WriteLine(strB)
                                End If
                            End If
                        Next
                    End If
                End If
            Loop
            objStreamReader1.Close()
            objStreamWriter2.Close()
        End If

        'データの記号化
        If BanData.Items.Count <> 0 Then
            ' Entities are decoded with &amp; last, so "&amp;lt;" becomes "&lt;" and not "<".
            Dim sb As System.Text.StringBuilder
            For d = 0 To BanData.Items.Count - 1
                sb = New System.Text.StringBuilder()
                sb.Length = 0
                sb.Append(BanData.Items.Item(d))
                sb.Replace("&quot;", "'")
                sb.Replace("&gt;", ">")
                sb.Replace("&lt;", "<")
                sb.Replace("&amp;", "&")
                sb.Replace("&nbsp;", " ")
                '記号の削除
                sb.Replace("[HV]", "")
                sb.Replace("[手]", "")
                sb.Replace("[字]", "")
                sb.Replace("[双]", "")
                sb.Replace("[デ]", "")
                sb.Replace("[S]", "")
                sb.Replace("[二]", "")
                sb.Replace("[多]", "")
                sb.Replace("[解]", "")
                sb.Replace("[SS]", "")
                '2015.08.15
                'BS11で放送されていた
                sb.Replace("[B]", "")
                sb.Replace("[N]", "")
                sb.Replace("[天]", "")   '天気予報用？
                sb.Replace("[交]", "")   '吹き替え解説放送
                sb.Replace("[料]", "")   '無料放送
                sb.Replace("[生]", "")   '生放送
                sb.Replace("[無]", "")  '音声多重放送

                sb.Replace("デジタルリマスター版", " DR版")

                sb.Replace("【5.1】", "")
                sb.Replace("【無料/5.1】", "")
                sb.Replace("【無料5.1】", "")
                sb.Replace("【5.1/無料】", " ")
                sb.Replace("【演奏曲】", " ")


                sb.Replace("【声の出演】", " ")
                sb.Replace("【ナレーション】", " ")
                sb.Replace("【ナビゲーター】", " ")
                sb.Replace("【解説】", " ")
                sb.Replace("【アナウンサー】", " ")
                sb.Replace("【語り】", " ")
                sb.Replace("【テーマ音楽】", " ")


                sb.Replace("【ゲスト】", " ")
                sb.Replace("【出演】", " ")
                sb.Replace("【リポーター】", " ")
                sb.Replace("【ピアノ】", " ")
                sb.Replace("【司会】", " ")
                sb.Replace("【声】", " ")


                sb.Replace("【講師】", " ")
                sb.Replace("【キャスター】", " ")
                sb.Replace("【サブキャスター】", " ")
                sb.Replace("【気象キャスター】", " ")

                '関西版で放送されていた
                sb.Replace("【日曜邦画劇場】", " ")

                ' The record is written back at the same index, so the list order is unchanged.
                BanData.Items.Item(d) = sb.ToString
                sb.Length = 0
            Next
        End If


        ' Without the exclusion file, or with "カットなし" or an unknown first line, e stays 0 and
        ' descriptions are not shortened.
        If e = 0 Then Exit Sub

        '説明を指定の文字数で区切る
        If BanData.Items.Count <> 0 Then
            For d = 0 To BanData.Items.Count - 1
                strA = BanData.Items.Item(d)
                ' A field 7 longer than e is cut to its first e characters plus ".."; for e = 30,
                ' a 45-character description becomes 30 characters followed by "..", 32 in all.
                If UBound(Split(strA, "■")) > 6 Then
                    If Split(strA, "■")(7).Length() > e Then
                        strB = Split(strA, "■")(7).Substring(0, e) & ".."
                        BanData.Items.Item(d) = BanData.Items.Item(d).ToString.Replace(Split(strA, "■")(7), strB)
                    End If
                End If
            Next
        End If
        d = 0 : e = 0 : strA = "" : strB = ""
    End Sub
End Class
