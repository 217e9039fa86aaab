' Sends tuner commands (power, terrestrial or BS network, channel). They go as infrared codes from
' ir_data.txt when IR_hantei is 4, or otherwise through the HVTT100_ or HVTBT200_ routines picked
' by the Kisyu text. The remote-tab buttons call these same routines. A Label20 value of "ON"
' locks the remote panel. task_Go registers a scheduler task that only wakes the PC, and
' re-registers only when the wake time changes.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "チューナー制御"
    Private Sub Pon_Go()
        ' IR mode is checked before the model, and any Kisyu text other than the first model
        ' string falls through to the HVTBT200 routine on tuner 0.
        If IR_hantei = 4 Then
            IR_Go("ON")
        ElseIf Kisyu.Text = "WELLAREL-T100" Then
            HVTT100_SetPower(0, True)
        Else
            HVTBT200_SetPower(0, True)
        End If
    End Sub

    Private Sub Poff_Go()
        If IR_hantei = 4 Then
            IR_Go("OFF")
        ElseIf Kisyu.Text = "WELLAREL-T100" Then
            HVTT100_SetPower(0, False)
        Else
            HVTBT200_SetPower(0, False)
        End If
    End Sub

    '地上波へ切り替え（Shudo = リモコンタブのボタンから）
    Private Sub Ti_On(ByVal Shudo As Boolean)
        ' Only the HVTBT200 branch switches networks, so for any other model outside IR mode this
        ' does nothing.
        If IR_hantei = 4 Then
            'トグル式：今がＢＳの時だけ押す
            If CheckBox3.Checked = True And BS_TI = False And Shudo = False Then Exit Sub
            IR_Go("地上")
            ' Toguru records the toggle state after a press (index 0 terrestrial, 1 BS), and Bs_On
            ' mirrors this.
            If CheckBox3.Checked = True Then Toguru.SelectedIndex = 0
        ElseIf Kisyu.Text = "WELLAREL-BT200" Then
            HVTBT200_SetChannel(0, HVTBT200_NETWORK_DTT)
        End If
    End Sub

    'ＢＳへ切り替え（Shudo = リモコンタブのボタンから）
    Private Sub Bs_On(ByVal Shudo As Boolean)
        If IR_hantei = 4 Then
            'トグル式：今が地上の時だけ押す
            If CheckBox3.Checked = True And BS_TI = True And Shudo = False Then Exit Sub
            IR_Go("ＢＳ")
            If CheckBox3.Checked = True Then Toguru.SelectedIndex = 1
        ElseIf Kisyu.Text = "WELLAREL-BT200" Then
            HVTBT200_SetChannel(0, HVTBT200_NETWORK_BS)
        End If
    End Sub

    Private Sub CH_GO()
        If IR_hantei = 4 Then
            ' ChNo must be set beforehand, e.g. by CH_R_Click; in IR mode channel 7 looks up the
            ' key "CH_7".
            IR_Go("CH_" & ChNo)
        ElseIf Kisyu.Text = "WELLAREL-T100" Then
            HVTT100_SetChannel(0, ChNo)
        Else
            HVTBT200_SetChannel(0, ChNo)
        End If
    End Sub

    'data\ir_data.txt の「[キー]:コード」を赤外線で送る
    Private Sub IR_Go(ByVal Key As String)
        ' The file is read as UTF-8 (code page 65001). Only the first line whose text before "]:"
        ' equals "[" & Key is sent, using the part after that separator; with no match nothing is
        ' sent.
        Dim sr As New StreamReader(DefDir & "\ir_data.txt", System.Text.Encoding.GetEncoding(65001))
        Dim sLine As String
        Do While sr.Peek() > -1
            sLine = sr.ReadLine()
            If Split(sLine, "]:")(0) = "[" & Key Then
                USB_IR_Send(Split(sLine, "]:")(1))
                Exit Do
            End If
        Loop
        sr.Close()
    End Sub
#End Region

#Region "リモコン"
    Private Sub P_On_Click(sender As Object, e As EventArgs) Handles P_On.Click
        Pon_Go()
    End Sub

    Private Sub P_Off_Click(sender As Object, e As EventArgs) Handles P_Off.Click
        Poff_Go()
    End Sub

    Private Sub Ti_Click(sender As Object, e As EventArgs) Handles Ti.Click
        Ti_On(True)
    End Sub

    Private Sub Bs_Click(sender As Object, e As EventArgs) Handles Bs.Click
        Bs_On(True)
    End Sub

    Private Sub CH_R_Click(sender As Object, e As EventArgs) Handles CH_R_1.Click, CH_R_2.Click, CH_R_3.Click, CH_R_4.Click, CH_R_5.Click, CH_R_6.Click, CH_R_7.Click, CH_R_8.Click, CH_R_9.Click, CH_R_10.Click, CH_R_11.Click, CH_R_12.Click
        ' The number comes from the button's name, so CH_R_7 gives ChNo 7 and the twelve buttons
        ' map to channels 1 to 12.
        ChNo = CByte(CType(sender, Button).Name.Replace("CH_R_", ""))
        CH_GO()
    End Sub

    '視聴予約の動作中はリモコンをロック
    Private Sub Label20_TextChanged(sender As Object, e As EventArgs) Handles Label20.TextChanged
        ' Any text other than exactly "ON" unlocks, which is how Button10 frees the panel through
        ' this handler.
        If Label20.Text = "ON" Then
            Panel1.Enabled = False
            Label30.Visible = True
        Else
            Panel1.Enabled = True
            Label30.Visible = False
        End If
    End Sub

    '強制解除
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Label20.Text = "OFF"
    End Sub
#End Region

#Region "タスクスケジューラ"
    '次の[ON]の２分前にＰＣを起こすタスクを登録する
    Private Sub task_Go()
        ' The wake time is worked out from the clock shifted forward by TimeUD seconds.
        Dim After As Date = Date.Now.AddSeconds(Convert.ToDouble(TimeUD.Value))
        Dim Shusei As String = TextBox1.Text
        Label26.Text = After.ToString("MM/dd")
        Label21.Text = After.ToString("HH:mm:ss")
        ' The selection handler is run for what it writes into TextBox1. The user's text is saved
        ' first and restored afterwards, so only Okiru keeps the handler's result.
        SeigyoList_SelectedIndexChanged(SeigyoList, EventArgs.Empty)
        Dim Okiru As String = TextBox1.Text
        TextBox1.Text = Shusei

        ' task_hantei holds the last value acted on, so an unchanged wake time skips both the file
        ' and schtasks. An empty value deletes the task instead.
        If Okiru = task_hantei Then Exit Sub
        task_hantei = Okiru
        If Okiru = "" Then
            Task_del()
            Exit Sub
        End If

        Dim tmpfile As String = Application.StartupPath & "\WELLAREL-T100.xml"
        ' Code page 1200 is UTF-16, matching the XML declaration that schtasks reads.
        Dim sw As New StreamWriter(tmpfile, False, System.Text.Encoding.GetEncoding(1200))
        sw.WriteLine("<?xml version=""1.0"" encoding=""UTF-16""?>")
        sw.WriteLine("<Task version=""1.2"" xmlns=""http://schemas.microsoft.com/windows/2004/02/mit/task"">")
        sw.WriteLine("  <RegistrationInfo>")
        sw.WriteLine("    <Date>" & Date.Now.ToString("yyyy-MM-ddTHH:mm:00") & "</Date>")
        sw.WriteLine("    <Description>" & Ver & "</Description>")
        sw.WriteLine("  </RegistrationInfo>")
        sw.WriteLine("  <Triggers>")
        sw.WriteLine("    <TimeTrigger>")
        sw.WriteLine("      <StartBoundary>" & Okiru & "</StartBoundary>")
        ' Okiru must parse with CDate and serve as StartBoundary. The trigger stays open ten
        ' minutes, so a start of 06:58:00 gives an end of 07:08:00.
        sw.WriteLine("      <EndBoundary>" & CDate(Okiru).AddMinutes(10).ToString("yyyy-MM-ddTHH:mm:ss") & "</EndBoundary>")
        sw.WriteLine("      <Enabled>true</Enabled>")
        sw.WriteLine("    </TimeTrigger>")
        sw.WriteLine("  </Triggers>")
        sw.WriteLine("  <Settings>")
        sw.WriteLine("    <DisallowStartIfOnBatteries>false</DisallowStartIfOnBatteries>")
        sw.WriteLine("    <StopIfGoingOnBatteries>false</StopIfGoingOnBatteries>")
        ' PT0S lets the scheduler delete the task once it expires, and WakeToRun wakes the PC. The
        ' action cmd /c exit does nothing, so the task exists only to wake the machine.
        sw.WriteLine("    <DeleteExpiredTaskAfter>PT0S</DeleteExpiredTaskAfter>")
        sw.WriteLine("    <WakeToRun>true</WakeToRun>")
        sw.WriteLine("  </Settings>")
        sw.WriteLine("  <Actions Context=""Author"">")
        sw.WriteLine("    <Exec>")
        sw.WriteLine("      <Command>cmd.exe</Command>")
        sw.WriteLine("      <Arguments>/c exit</Arguments>")
        sw.WriteLine("    </Exec>")
        sw.WriteLine("  </Actions>")
        sw.WriteLine("</Task>")
        sw.Close()

        Dim myProcess As New System.Diagnostics.Process()
        With myProcess.StartInfo
            .FileName = "C:\Windows\system32\schtasks.exe"
            ' /f replaces any task with the same name. The process is not waited on, and Dispose
            ' only releases its handle.
            .Arguments = "/create /f /tn WELLAREL-T100 /xml """ & tmpfile & """"
            .WindowStyle = ProcessWindowStyle.Minimized
            .CreateNoWindow = True
            .UseShellExecute = False
        End With
        myProcess.Start()
        myProcess.Dispose()
    End Sub
#End Region

#Region "開く"
    'URL やファイルを既定のソフトで開く（Mono の Process.Start は渡さないので xdg-open へ）
    Private Sub Hiraku_Go(ByVal s As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            ' Quoting keeps a path with spaces as one argument.
            Process.Start("xdg-open", """" & s.Replace("\", "/") & """")
        Else
            Process.Start(s)
        End If
    End Sub
#End Region

#Region "バルーン"
    'バルーン表示局の指定・解除
    Private Sub Ch_No_Click(sender As Object, e As EventArgs) Handles Ch_No_1.Click, Ch_No_2.Click, Ch_No_3.Click, Ch_No_4.Click, Ch_No_5.Click, Ch_No_6.Click, Ch_No_7.Click, Ch_No_8.Click, Ch_No_9.Click, Ch_No_10.Click, Ch_No_11.Click, Ch_No_12.Click,
            BS_No_1.Click, BS_No_2.Click, BS_No_3.Click, BS_No_4.Click, BS_No_5.Click, BS_No_6.Click, BS_No_7.Click, BS_No_8.Click, BS_No_9.Click, BS_No_10.Click, BS_No_11.Click, BS_No_12.Click
        Dim L As Label = CType(sender, Label)
        ' Each click flips the station's marker between ★ and ':' and then calls Hozon_Go. The
        ' star is what the tray balloon checks.
        If L.Text.Contains("★") Then
            L.Text = L.Text.Replace("★", ":")
        Else
            L.Text = L.Text.Replace(":", "★")
        End If
        Hozon_Go()
    End Sub

    '現在の番組をバルーンで表示
    Private Sub NotifyIcon1_MouseDown(sender As Object, e As MouseEventArgs) Handles NotifyIcon1.MouseDown
        If e.Button <> MouseButtons.Left Then Exit Sub
        Dim Ima As Date = Date.Now
        Dim Hajime, Owari As Date
        Dim V() As String
        Dim s As String = ""
        Dim I As Integer
        For Each Ban As String In BanData.Items
            V = Split(Ban, "■")
            ' Lines with fewer than eight ■ fields are skipped. The fields used are 0 (channel
            ' number, 1-based), 1 (date), 3 (start), 4 (end) and 6 (title).
            If UBound(V) > 6 Then
                I = V(0) * 1 - 1
                If I >= 0 And I <= 23 AndAlso Ch_No(I).Text.Contains("★") Then
                    Hajime = DateTime.Parse(V(1) & " " & V(3))
                    Owari = DateTime.Parse(V(1) & " " & V(4))
                    ' End times carry no date, so an end at or before the start rolls to the next
                    ' day: 23:30 to 00:30 becomes one hour. The start is inclusive and the end
                    ' exclusive.
                    If Owari <= Hajime Then Owari = Owari.AddDays(1)
                    If Hajime <= Ima And Ima < Owari Then
                        s = s & Ch_Set(I).Text & "　" & V(3) & "～" & V(4) & "　" & V(6) & vbCrLf
                    End If
                End If
            End If
        Next
        If s = "" Then Exit Sub
        ' No balloon appears when no starred station is airing; otherwise it is asked to show for
        ' 10 seconds.
        NotifyIcon1.BalloonTipText = s
        NotifyIcon1.ShowBalloonTip(10000)
    End Sub
#End Region

End Class
