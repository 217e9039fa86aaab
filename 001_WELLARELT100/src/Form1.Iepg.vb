' Writes a program-info file for the reservation selected in YoyakuList (row GetNo2) and opens it
' with Hiraku_Go. When auto key operation is on, it then replays a key script into whatever has
' focus: the script comes from the grid picked by iEPG_Mode(watasi), with column 0 holding a key
' name and column 1 a repeat count. During the replay Timer1 is stopped, the form is hidden and a
' Form2 is shown, and the shared canceled flag can end the replay early. The remaining handlers
' reset the three script grids and copy the guide cache (Cache1) and the reservation file (Cache2)
' to or from a user-chosen location.
Imports System.IO
Imports System.Text
Imports System.Runtime.InteropServices

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "iEPG"
    ''' <summary>
    ''' Reads the date and title from the selected YoyakuList row but takes the times from
    ''' DTP21/DTP22, so any times the user edited are the ones written. Any exception closes the
    ''' writer and Form2, restores Timer1 and visibility, and shows the message.
    ''' </summary>
    Private Sub iEPG_Go()
        Dim rec_path As String, i As Integer, sw As IO.StreamWriter, n As Integer, iEPGF As Form2, j As Object
        Try
            ' Code page 932 is Shift_JIS, which matches the charset declared in the header line.
            ' The False argument overwrites the previous file.
            sw = New StreamWriter(DefDir & "\iepg.tvpi", False, System.Text.Encoding.GetEncoding(932))
            sw.WriteLine("Content-type: application/x-tv-program-info; charset=Shift_JIS")
            sw.WriteLine("version: 1")
            sw.WriteLine("station: " & GaibuMei.Text)
            sw.WriteLine("year: " & YoyakuList.Items(GetNo2).SubItems(2).Text)
            ' Column 3 holds "MM/dd", so the split at "/" gives the month as element 0 and the day
            ' as element 1.
            sw.WriteLine("month: " & Split(YoyakuList.Items(GetNo2).SubItems(3).Text, "/")(0))
            sw.WriteLine("date: " & Split(YoyakuList.Items(GetNo2).SubItems(3).Text, "/")(1))
            sw.WriteLine("start: " & DTP21.Value.ToString("HH:mm"))
            sw.WriteLine("end: " & DTP22.Value.ToString("HH:mm"))
            ' The weekly and quality tags are removed from the title text. The lookup below still
            ' compares the untagged-stripped original text of column 8.
            rec_path = YoyakuList.Items(GetNo2).SubItems(8).Text.Replace("[毎週]", "")
            rec_path = rec_path.Replace("[XP]", "")
            rec_path = rec_path.Replace("[SP]", "")
            rec_path = rec_path.Replace("[LP]", "")
            sw.WriteLine("program-title: " & rec_path)
            sw.WriteLine("performer:")
            sw.WriteLine("genre:")
            sw.WriteLine("subgenre:")
            sw.WriteLine("")
            ' Finds the guide row with the same start time and the same title text and writes its
            ' description (column 9) as the body after the blank line. Only the first match is
            ' used, and if nothing matches the body stays empty.
            If BangumiList.Items.Count > 0 Then
                For i = 0 To BangumiList.Items.Count - 1
                    If BangumiList.Items(i).SubItems(4).Text = DTP21.Value.ToString("HH:mm") AndAlso _
                        BangumiList.Items(i).SubItems(8).Text = YoyakuList.Items(GetNo2).SubItems(8).Text Then
                        sw.WriteLine(BangumiList.Items.Item(i).SubItems(9).Text)
                        Exit For
                    End If
                Next i
            End If
            ' The writer is closed before the file is opened, so the whole file is on disk when
            ' the other program reads it.
            sw.Close()
            Hiraku_Go(DefDir & "\iepg.tvpi")
            ' Replay runs only when the first script row has a key name.
            If iepg_auto.Checked AndAlso iEPG_Mode(watasi)(0, 0).Value <> "" Then
                Timer1.Stop() : Me.Visible = False : canceled = False
                iEPGF = New Form2 : iEPGF.Show() : Application.DoEvents()
                ' Initial wait, in seconds from NumericUpDown1, before the first key is sent.
                System.Threading.Thread.Sleep(NumericUpDown1.Value * 1000)
                ' The loop stops at Rows.Count - 2, so the grid's last row is never replayed.
                For n = 0 To iEPG_Mode(watasi).Rows.Count - 2
                    If iEPG_Mode(watasi)(0, n).Value <> "" And iEPG_Mode(watasi)(1, n).Value <> "" Then
                        If iEPG_Mode(watasi)(1, n).Value Then
                            ' The count cell is multiplied by 1 to turn it into a number. For
                            ' example, "3" sends the key three times, and each press is preceded
                            ' by a NumericUpDown2 wait and a cancel check.
                            For j = 1 To iEPG_Mode(watasi)(1, n).Value * 1
                                System.Threading.Thread.Sleep(NumericUpDown2.Value * 1000)
                                Application.DoEvents()
                                If canceled Then Exit For
                                Select Case iEPG_Mode(watasi)(0, n).Value
                                    Case "ENTER"
                                        ' ENTER gets an extra NumericUpDown3 wait after it. Key
                                        ' names not listed here send nothing but still cost the
                                        ' wait.
                                        SendKeys.SendWait("{ENTER}")
                                        System.Threading.Thread.Sleep(NumericUpDown3.Value * 1000)
                                    Case "TAB"
                                        SendKeys.SendWait("{TAB}")
                                    Case "UP"
                                        SendKeys.SendWait("{UP}")
                                    Case "DOWN"
                                        SendKeys.SendWait("{DOWN}")
                                    Case "RIGHT"
                                        SendKeys.SendWait("{RIGHT}")
                                    Case "LEFT"
                                        SendKeys.SendWait("{LEFT}")
                                End Select
                            Next j
                        End If
                    End If
                    Application.DoEvents()
                    If canceled Then Exit For
                Next n
                iEPGF.Close() : iEPGF.Dispose()
                ' A short beep tells the user the replay was cancelled.
                If canceled Then Console.Beep(600, 80)
            End If
            ' Reached on both paths, with or without replay, so the timer and the window always
            ' come back.
            Timer1.Start() : Me.Visible = True
        Catch ex As Exception
            If sw IsNot Nothing Then sw.Close()
            If iEPGF IsNot Nothing Then iEPGF.Close() : iEPGF.Dispose()
            Timer1.Start() : Me.Visible = True : MessageBox.Show(Me, ex.Message)
        End Try
    End Sub
#End Region

#Region "ボタン動作"

    ''' <summary>
    ''' Asks before resetting, with No as the default button. On Yes it turns off auto key operation
    ''' and empties all three script grids.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Try
            System.Media.SystemSounds.Beep.Play()
            If MessageBox.Show("設定をリセットしますか？", "選択", _
                               MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                iepg_auto.Checked = False : DGrid_tei.Rows.Clear() : DGrid_hyo.Rows.Clear() : DGrid_kou.Rows.Clear()
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "メニュー"

    ''' <summary>
    ''' The filter only offers files named v25_Cache.txt. The chosen file overwrites Cache1 and is
    ''' then loaded by Cache1_Go.
    ''' </summary>
    Private Sub インポートToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles インポートToolStripMenuItem1.Click
        On Error Resume Next
        Dim OFD As New OpenFileDialog
        With OFD
            .Filter = "番組表データ |v25_Cache.txt"
            .FilterIndex = 1
            .RestoreDirectory = True
        End With
        If OFD.ShowDialog = Windows.Forms.DialogResult.OK Then
            File.Copy(OFD.FileName, Cache1, True)
            ' Under On Error Resume Next the copy does not throw, so this Err check is what stops
            ' Cache1_Go from running after a failed copy.
            If Err.Number <> 0 Then MessageBox.Show(Me, Err.Description) : Exit Sub
            Cache1_Go()
        End If
        OFD = Nothing
    End Sub
    ''' <summary>
    ''' Copies Cache1 into the chosen folder under the fixed name v25_Cache.txt, overwriting any
    ''' file already there.
    ''' </summary>
    Private Sub エクスポートToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles エクスポートToolStripMenuItem1.Click
        On Error Resume Next
        Dim FBD As New FolderBrowserDialog
        With FBD
            .Description = "エクスポートするフォルダを指定してください。"
            .RootFolder = System.Environment.SpecialFolder.Desktop
            If (.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK) Then
                File.Copy(Cache1, .SelectedPath & "\" & "v25_Cache.txt", True)
                If Err.Number <> 0 Then MessageBox.Show(Me, Err.Description)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Same flow as the guide import but for Cache2. After the copy, Cache2_Go reloads the
    ''' reservations and task_Go runs.
    ''' </summary>
    Private Sub インポートToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles インポートToolStripMenuItem.Click
        On Error Resume Next
        Dim OFD As New OpenFileDialog
        With OFD
            .Filter = "予約設定 |v25_Yoyaku.txt"
            .FilterIndex = 1
            .RestoreDirectory = True
        End With
        If OFD.ShowDialog = Windows.Forms.DialogResult.OK Then
            File.Copy(OFD.FileName, Cache2, True)
            If Err.Number <> 0 Then MessageBox.Show(Me, Err.Description) : Exit Sub
            Cache2_Go() : task_Go()
        End If
        OFD = Nothing
    End Sub
    ''' <summary>
    ''' Exports Cache2 under the fixed name v25_Yoyaku.txt.
    ''' </summary>
    Private Sub エクスポートToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles エクスポートToolStripMenuItem.Click
        On Error Resume Next
        Dim FBD As New FolderBrowserDialog
        With FBD
            .Description = "エクスポートするフォルダを指定してください。"
            .RootFolder = System.Environment.SpecialFolder.Desktop
            If (.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK) Then
                File.Copy(Cache2, .SelectedPath & "\" & "v25_Yoyaku.txt", True)
                If Err.Number <> 0 Then MessageBox.Show(Me, Err.Description)
            End If
        End With
    End Sub

#End Region

End Class
