<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form3))
        Me.tosi2 = New System.Windows.Forms.Label
        Me.tosi1 = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.P_a = New System.Windows.Forms.PictureBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.NUD8 = New System.Windows.Forms.TextBox
        Me.NUD10 = New System.Windows.Forms.TextBox
        Me.NUD4 = New System.Windows.Forms.TextBox
        Me.NUD7 = New System.Windows.Forms.TextBox
        Me.NUD9 = New System.Windows.Forms.TextBox
        Me.NUD3 = New System.Windows.Forms.TextBox
        Me.NUD6 = New System.Windows.Forms.TextBox
        Me.NUD2 = New System.Windows.Forms.TextBox
        Me.NUD5 = New System.Windows.Forms.TextBox
        Me.NUD1 = New System.Windows.Forms.TextBox
        Me.TiBs2 = New System.Windows.Forms.Label
        Me.TiBs1 = New System.Windows.Forms.Label
        Me.Pro2 = New System.Windows.Forms.TextBox
        Me.Pro1 = New System.Windows.Forms.TextBox
        Me.Ch2 = New System.Windows.Forms.TextBox
        Me.Ch1 = New System.Windows.Forms.TextBox
        Me.Niti2 = New System.Windows.Forms.TextBox
        Me.Niti1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar
        Me.Button2 = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        CType(Me.P_a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tosi2
        '
        Me.tosi2.AutoSize = True
        Me.tosi2.Location = New System.Drawing.Point(241, 406)
        Me.tosi2.Name = "tosi2"
        Me.tosi2.Size = New System.Drawing.Size(29, 12)
        Me.tosi2.TabIndex = 94
        Me.tosi2.Text = "2011"
        Me.tosi2.Visible = False
        '
        'tosi1
        '
        Me.tosi1.AutoSize = True
        Me.tosi1.Location = New System.Drawing.Point(198, 406)
        Me.tosi1.Name = "tosi1"
        Me.tosi1.Size = New System.Drawing.Size(29, 12)
        Me.tosi1.TabIndex = 95
        Me.tosi1.Text = "2011"
        Me.tosi1.Visible = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(90, 398)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(90, 28)
        Me.Button3.TabIndex = 93
        Me.Button3.Text = "キャンセル"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'P_a
        '
        Me.P_a.BackgroundImage = CType(resources.GetObject("P_a.BackgroundImage"), System.Drawing.Image)
        Me.P_a.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.P_a.Location = New System.Drawing.Point(11, 336)
        Me.P_a.Name = "P_a"
        Me.P_a.Size = New System.Drawing.Size(88, 29)
        Me.P_a.TabIndex = 92
        Me.P_a.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(18, 308)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(240, 12)
        Me.Label11.TabIndex = 90
        Me.Label11.Text = "【　上の番組 を削除して 下の番組 を登録する　】"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(179, 338)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 28)
        Me.Button1.TabIndex = 91
        Me.Button1.Text = "削除＆登録"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'NUD8
        '
        Me.NUD8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NUD8.Location = New System.Drawing.Point(255, 93)
        Me.NUD8.MaxLength = 2
        Me.NUD8.Name = "NUD8"
        Me.NUD8.ReadOnly = True
        Me.NUD8.Size = New System.Drawing.Size(18, 12)
        Me.NUD8.TabIndex = 84
        Me.NUD8.Text = "00"
        '
        'NUD10
        '
        Me.NUD10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NUD10.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NUD10.Location = New System.Drawing.Point(150, 248)
        Me.NUD10.MaxLength = 2
        Me.NUD10.Name = "NUD10"
        Me.NUD10.ReadOnly = True
        Me.NUD10.Size = New System.Drawing.Size(20, 15)
        Me.NUD10.TabIndex = 89
        Me.NUD10.Text = "00"
        '
        'NUD4
        '
        Me.NUD4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NUD4.Location = New System.Drawing.Point(255, 38)
        Me.NUD4.MaxLength = 2
        Me.NUD4.Name = "NUD4"
        Me.NUD4.ReadOnly = True
        Me.NUD4.Size = New System.Drawing.Size(18, 12)
        Me.NUD4.TabIndex = 72
        Me.NUD4.Text = "00"
        '
        'NUD7
        '
        Me.NUD7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NUD7.Location = New System.Drawing.Point(216, 93)
        Me.NUD7.MaxLength = 2
        Me.NUD7.Name = "NUD7"
        Me.NUD7.ReadOnly = True
        Me.NUD7.Size = New System.Drawing.Size(18, 12)
        Me.NUD7.TabIndex = 81
        Me.NUD7.Text = "3"
        Me.NUD7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NUD9
        '
        Me.NUD9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NUD9.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NUD9.Location = New System.Drawing.Point(109, 248)
        Me.NUD9.MaxLength = 2
        Me.NUD9.Name = "NUD9"
        Me.NUD9.ReadOnly = True
        Me.NUD9.Size = New System.Drawing.Size(20, 15)
        Me.NUD9.TabIndex = 87
        Me.NUD9.Text = "04"
        Me.NUD9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NUD3
        '
        Me.NUD3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NUD3.Location = New System.Drawing.Point(216, 38)
        Me.NUD3.MaxLength = 2
        Me.NUD3.Name = "NUD3"
        Me.NUD3.ReadOnly = True
        Me.NUD3.Size = New System.Drawing.Size(18, 12)
        Me.NUD3.TabIndex = 70
        Me.NUD3.Text = "4"
        Me.NUD3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NUD6
        '
        Me.NUD6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NUD6.Location = New System.Drawing.Point(173, 93)
        Me.NUD6.MaxLength = 2
        Me.NUD6.Name = "NUD6"
        Me.NUD6.ReadOnly = True
        Me.NUD6.Size = New System.Drawing.Size(18, 12)
        Me.NUD6.TabIndex = 79
        Me.NUD6.Text = "30"
        '
        'NUD2
        '
        Me.NUD2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NUD2.Location = New System.Drawing.Point(173, 38)
        Me.NUD2.MaxLength = 2
        Me.NUD2.Name = "NUD2"
        Me.NUD2.ReadOnly = True
        Me.NUD2.Size = New System.Drawing.Size(18, 12)
        Me.NUD2.TabIndex = 68
        Me.NUD2.Text = "00"
        '
        'NUD5
        '
        Me.NUD5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NUD5.Location = New System.Drawing.Point(134, 93)
        Me.NUD5.MaxLength = 2
        Me.NUD5.Name = "NUD5"
        Me.NUD5.ReadOnly = True
        Me.NUD5.Size = New System.Drawing.Size(18, 12)
        Me.NUD5.TabIndex = 77
        Me.NUD5.Text = "22"
        Me.NUD5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NUD1
        '
        Me.NUD1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NUD1.Location = New System.Drawing.Point(134, 38)
        Me.NUD1.MaxLength = 2
        Me.NUD1.Name = "NUD1"
        Me.NUD1.ReadOnly = True
        Me.NUD1.Size = New System.Drawing.Size(18, 12)
        Me.NUD1.TabIndex = 66
        Me.NUD1.Text = "23"
        Me.NUD1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TiBs2
        '
        Me.TiBs2.AutoSize = True
        Me.TiBs2.Location = New System.Drawing.Point(11, 93)
        Me.TiBs2.Name = "TiBs2"
        Me.TiBs2.Size = New System.Drawing.Size(27, 12)
        Me.TiBs2.TabIndex = 74
        Me.TiBs2.Text = "CH："
        '
        'TiBs1
        '
        Me.TiBs1.AutoSize = True
        Me.TiBs1.Location = New System.Drawing.Point(11, 38)
        Me.TiBs1.Name = "TiBs1"
        Me.TiBs1.Size = New System.Drawing.Size(27, 12)
        Me.TiBs1.TabIndex = 63
        Me.TiBs1.Text = "CH："
        '
        'Pro2
        '
        Me.Pro2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Pro2.Location = New System.Drawing.Point(11, 71)
        Me.Pro2.MaxLength = 200
        Me.Pro2.Name = "Pro2"
        Me.Pro2.ReadOnly = True
        Me.Pro2.Size = New System.Drawing.Size(258, 12)
        Me.Pro2.TabIndex = 73
        Me.Pro2.Text = "番組名2"
        '
        'Pro1
        '
        Me.Pro1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Pro1.Location = New System.Drawing.Point(11, 16)
        Me.Pro1.MaxLength = 200
        Me.Pro1.Name = "Pro1"
        Me.Pro1.ReadOnly = True
        Me.Pro1.Size = New System.Drawing.Size(258, 12)
        Me.Pro1.TabIndex = 62
        Me.Pro1.Text = "番組名1"
        '
        'Ch2
        '
        Me.Ch2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ch2.Location = New System.Drawing.Point(48, 93)
        Me.Ch2.MaxLength = 2
        Me.Ch2.Name = "Ch2"
        Me.Ch2.ReadOnly = True
        Me.Ch2.Size = New System.Drawing.Size(20, 12)
        Me.Ch2.TabIndex = 75
        Me.Ch2.Text = "1"
        '
        'Ch1
        '
        Me.Ch1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ch1.Location = New System.Drawing.Point(48, 38)
        Me.Ch1.MaxLength = 2
        Me.Ch1.Name = "Ch1"
        Me.Ch1.ReadOnly = True
        Me.Ch1.Size = New System.Drawing.Size(20, 12)
        Me.Ch1.TabIndex = 64
        Me.Ch1.Text = "12"
        '
        'Niti2
        '
        Me.Niti2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Niti2.Location = New System.Drawing.Point(74, 93)
        Me.Niti2.MaxLength = 5
        Me.Niti2.Name = "Niti2"
        Me.Niti2.ReadOnly = True
        Me.Niti2.Size = New System.Drawing.Size(40, 12)
        Me.Niti2.TabIndex = 76
        Me.Niti2.Text = "10/04"
        Me.Niti2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Niti1
        '
        Me.Niti1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Niti1.Location = New System.Drawing.Point(74, 38)
        Me.Niti1.MaxLength = 5
        Me.Niti1.Name = "Niti1"
        Me.Niti1.ReadOnly = True
        Me.Niti1.Size = New System.Drawing.Size(40, 12)
        Me.Niti1.TabIndex = 65
        Me.Niti1.Text = "10/04"
        Me.Niti1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(23, 216)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(223, 12)
        Me.Label2.TabIndex = 85
        Me.Label2.Text = "【　終了時間 と 開始時間 の境を調整する　】"
        '
        'HScrollBar1
        '
        Me.HScrollBar1.LargeChange = 1
        Me.HScrollBar1.Location = New System.Drawing.Point(10, 248)
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Size = New System.Drawing.Size(90, 16)
        Me.HScrollBar1.TabIndex = 86
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(179, 242)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(90, 28)
        Me.Button2.TabIndex = 61
        Me.Button2.Text = "修正＆追加"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.Window
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(9, 123)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(260, 60)
        Me.PictureBox1.TabIndex = 83
        Me.PictureBox1.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(239, 92)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(11, 12)
        Me.Label10.TabIndex = 82
        Me.Label10.Text = "："
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(134, 250)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(11, 12)
        Me.Label6.TabIndex = 88
        Me.Label6.Text = "："
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(157, 92)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(11, 12)
        Me.Label9.TabIndex = 78
        Me.Label9.Text = "："
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(239, 37)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(11, 12)
        Me.Label8.TabIndex = 71
        Me.Label8.Text = "："
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(157, 37)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(11, 12)
        Me.Label7.TabIndex = 67
        Me.Label7.Text = "："
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(195, 92)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 12)
        Me.Label4.TabIndex = 80
        Me.Label4.Text = "～"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(195, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 12)
        Me.Label1.TabIndex = 69
        Me.Label1.Text = "～"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label5.Location = New System.Drawing.Point(20, 446)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(228, 11)
        Me.Label5.TabIndex = 96
        Me.Label5.Text = "※ このフォームが表示中は予約動作は行われません"
        '
        'Form3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(282, 473)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tosi2)
        Me.Controls.Add(Me.tosi1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.P_a)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.NUD8)
        Me.Controls.Add(Me.NUD10)
        Me.Controls.Add(Me.NUD4)
        Me.Controls.Add(Me.NUD7)
        Me.Controls.Add(Me.NUD9)
        Me.Controls.Add(Me.NUD3)
        Me.Controls.Add(Me.NUD6)
        Me.Controls.Add(Me.NUD2)
        Me.Controls.Add(Me.NUD5)
        Me.Controls.Add(Me.NUD1)
        Me.Controls.Add(Me.TiBs2)
        Me.Controls.Add(Me.TiBs1)
        Me.Controls.Add(Me.Pro2)
        Me.Controls.Add(Me.Pro1)
        Me.Controls.Add(Me.Ch2)
        Me.Controls.Add(Me.Ch1)
        Me.Controls.Add(Me.Niti2)
        Me.Controls.Add(Me.Niti1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.HScrollBar1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(290, 500)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(290, 500)
        Me.Name = "Form3"
        Me.ShowIcon = False
        Me.Text = "番組が重なります！"
        CType(Me.P_a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tosi2 As System.Windows.Forms.Label
    Friend WithEvents tosi1 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents P_a As System.Windows.Forms.PictureBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents NUD8 As System.Windows.Forms.TextBox
    Friend WithEvents NUD10 As System.Windows.Forms.TextBox
    Friend WithEvents NUD4 As System.Windows.Forms.TextBox
    Friend WithEvents NUD7 As System.Windows.Forms.TextBox
    Friend WithEvents NUD9 As System.Windows.Forms.TextBox
    Friend WithEvents NUD3 As System.Windows.Forms.TextBox
    Friend WithEvents NUD6 As System.Windows.Forms.TextBox
    Friend WithEvents NUD2 As System.Windows.Forms.TextBox
    Friend WithEvents NUD5 As System.Windows.Forms.TextBox
    Friend WithEvents NUD1 As System.Windows.Forms.TextBox
    Friend WithEvents TiBs2 As System.Windows.Forms.Label
    Friend WithEvents TiBs1 As System.Windows.Forms.Label
    Friend WithEvents Pro2 As System.Windows.Forms.TextBox
    Friend WithEvents Pro1 As System.Windows.Forms.TextBox
    Friend WithEvents Ch2 As System.Windows.Forms.TextBox
    Friend WithEvents Ch1 As System.Windows.Forms.TextBox
    Friend WithEvents Niti2 As System.Windows.Forms.TextBox
    Friend WithEvents Niti1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
