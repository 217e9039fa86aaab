' Lets the user pick a saved program preset, a channel, a day and a time range, then copies them
' into Form1 and clicks its reservation button. Presets are kept in a UTF-8 text file, one per
' line, with fields joined by " <> " in this order: TiBs text, channel, start HH:mm, end HH:mm and
' program name. Loading fills the lists from that file, and choosing a name restores the other
' fields. The button saves the newest entries with the chosen one on top. Form1's Timer1 is
' stopped while this form is open and restarted when it closes.
Imports System.IO

Public Class Form5
    Dim SetFile As String = Application.StartupPath & "\data\v11_Manual.txt"
    Private Sub Form5_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        System.Media.SystemSounds.Beep.Play()

        Form1.Timer1.Stop()

        Me.SetDesktopLocation(Screen.GetWorkingArea(Me).Width - 260 - 500, Screen.GetWorkingArea(Me).Height - 580)
        TiBs.Text = "地"
        ' The TiBs choice is locked when Form1's Kisyu shows this model.
        If Form1.Kisyu.Text = "WELLAREL-T100" Then TiBs.Enabled = False
        If File.Exists(SetFile) = True Then
            Dim sr1 As StreamReader = New StreamReader(SetFile, System.Text.Encoding.GetEncoding(65001))
            Dim buff As String = ""
            Do While sr1.Peek() > -1
                buff = sr1.ReadLine()
                ' Blank lines are skipped, and every other line needs at least five fields for
                ' index 4.
                If buff = "" Then : Else
                    Me.ListBox1.Items.Add(buff)
                    Pro.Items.Add(Split(buff, " <> ")(4))
                End If
            Loop
            sr1.Close()
        End If

        ' "-" in Form1 means no channel is set, so the first item is used.
        If Form1.Ch.Text <> "-" Then : Ch.SelectedItem = Form1.Ch.Text : Else : Ch.SelectedIndex = 0
        End If
        Dim now As DateTime = DateTime.Now
        Dim i As Byte
        Niti.Items.Clear()
        ' Today's entry is built to the same "MM/dd (ddd)" shape as the next 14 days, so Button1
        ' can take the month from characters 0–1 and the date from 0–4.
        Niti.Items.Add(now.Month.ToString("00") & "/" & now.Day.ToString("00") & now.ToString(" (ddd)"))
        For i = 1 To 14
            Niti.Items.Add(now.AddDays(i).ToString("MM/dd (ddd)"))
        Next
        Niti.SelectedIndex = 0
        If Form1.Pro.Text <> "" Then : Pro.Text = Form1.Pro.Text : Else : Pro.Text = "番組名"
        End If
        DTP11.Value = Form1.DTP11.Value
        DTP12.Value = Form1.DTP12.Value
    End Sub

    Private Sub Pro_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pro.SelectedIndexChanged
        If ListBox1.Items.Count = 0 Then Exit Sub
        Dim j As Byte
        ' The first preset whose name matches wins.
        For j = 0 To ListBox1.Items.Count - 1
            Dim buff As String = Split(ListBox1.Items(j), " <> ")(4)
            If buff = Pro.Text Then
                TiBs.Text = Split(ListBox1.Items(j), " <> ")(0)
                Ch.Text = Split(ListBox1.Items(j), " <> ")(1)
                ' The 2020/01/01 date only carries the time, so "21:00" becomes 21:00:00.
                DTP11.Value = CDate("2020/01/01 " & Split(ListBox1.Items(j), " <> ")(2) & ":00")
                DTP12.Value = CDate("2020/01/01 " & Split(ListBox1.Items(j), " <> ")(3) & ":00")
                Pro.Text = Split(ListBox1.Items(j), " <> ")(4)
                Exit Sub
            End If
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim now As DateTime = Date.Now
        ' This handles the year rollover: in December, choosing "01/03" gives 12 > 1, so
        ' Form1.tosi gets next year.
        If now.Month > Niti.Text.Substring(0, 2) Then Form1.tosi.Text = now.AddYears(1).ToString("yyyy")
        Dim i As Byte
        Form1.TiBs.Text = TiBs.Text
        Form1.Ch.Text = Ch.Text
        Form1.Pro.Text = Pro.Text
        Form1.Niti.Text = Niti.Text.Substring(0, 5)
        Form1.DTP11.Value = DTP11.Value
        Form1.DTP12.Value = DTP12.Value
        ' Form1's fields are filled before the click, with tab 0 shown during it and tab 1
        ' afterwards.
        Form1.TabControl1.SelectTab(0)
        Form1.Yoyaku_Button.PerformClick()
        Form1.TabControl1.SelectTab(1)
        ' tosi goes back to the current year once the reservation has used it.
        Form1.tosi.Text = now.Year
        Dim buff As String = TiBs.Text & " <> " & Ch.Text & " <> " & DTP11.Value.ToString("HH:mm") & " <> " & DTP12.Value.ToString("HH:mm") & " <> " & Pro.Text
        ' A preset goes on top only if no identical line exists, and an existing copy keeps its
        ' place.
        If ListBox1.Items.Count = 0 Then
            ListBox1.Items.Add(buff)
        ElseIf ListBox1.Items.Count = 1 Then
            If ListBox1.Items(0) <> buff Then
                ListBox1.Items.Insert(0, buff)
            End If
        Else
            For i = 0 To ListBox1.Items.Count - 1
                Dim buff2 As String = ListBox1.Items(i)
                If buff2 = buff Then : Exit For : End If
            Next
            ' The loop ends with i equal to Count only when nothing matched.
            If i = ListBox1.Items.Count Then ListBox1.Items.Insert(0, buff)
        End If

        Dim sw = New StreamWriter(SetFile, False, System.Text.Encoding.GetEncoding(65001))
        For i = 0 To ListBox1.Items.Count - 1
            sw.WriteLine(ListBox1.Items(i))
            ' Only the first ten entries, indexes 0–9, are written.
            If i = 9 Then Exit For
        Next
        sw.Close()
        ' Holding the right mouse button keeps the form open for another reservation.
        If MouseButtons <> Windows.Forms.MouseButtons.Right Then Me.Close()
    End Sub

    Private Sub Form5_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Form1.Timer1.Stop()
        ' Stopping and then starting restarts Timer1 from its full interval.
        Form1.Timer1.Start()
    End Sub

    Private Sub Pro_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Pro.KeyPress
        ' This blocks < and >, so a name cannot form a " <> " separator. The other blocked keys
        ' are characters Windows forbids in file names.
        If e.KeyChar = "." Or e.KeyChar = "\" Or e.KeyChar = "<" Or e.KeyChar = ">" Or e.KeyChar = "|" Or e.KeyChar = ":" Or e.KeyChar = "*" Or e.KeyChar = "?" Or e.KeyChar = "/" Then e.Handled = True
    End Sub
End Class
