<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form4
    Inherits System.Windows.Forms.Form

    'フォームがデスポーズをオーバーライドして、コンポーネントの一覧をクリーンアップします。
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form4))
        Me.tosi2 = New System.Windows.Forms.Label
        Me.tosi1 = New System.Windows.Forms.Label
        Me.P_b = New System.Windows.Forms.PictureBox
        Me.P_a = New System.Windows.Forms.PictureBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.NUD8 = New System.Windows.Forms.TextBox
        Me.NUD4 = New System.Windows.Forms.TextBox
        Me.NUD7 = New System.Windows.Forms.TextBox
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
        Me.Button2 = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.P_c = New System.Windows.Forms.PictureBox
        Me.Label5 = New System.Windows.Forms.Label
        CType(Me.P_b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P_a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P_c, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tosi2
        '
        Me.tosi2.AutoSize = True
        Me.tosi2.Location = New System.Drawing.Point(233, 403)
        Me.tosi2.Name = "tosi2"
        Me.tosi2.Size = New System.Drawing.Size(29, 12)
        Me.tosi2.TabIndex = 95
        Me.tosi2.Text = "2011"
        Me.tosi2.Visible = False
        '
        'tosi1
        '
        Me.tosi1.AutoSize = True
        Me.tosi1.Location = New System.Drawing.Point(198, 403)
        Me.tosi1.Name = "tosi1"
        Me.tosi1.Size = New System.Drawing.Size(29, 12)
        Me.tosi1.TabIndex = 94
        Me.tosi1.Text = "2011"
        Me.tosi1.Visible = False
        '
        'P_b
        '
        Me.P_b.BackgroundImage = CType(resources.GetObject("P_b.BackgroundImage"), System.Drawing.Image)
        Me.P_b.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.P_b.Location = New System.Drawing.Point(13, 336)
        Me.P_b.Name = "P_b"
        Me.P_b.Size = New System.Drawing.Size(88, 29)
        Me.P_b.TabIndex = 91
        Me.P_b.TabStop = False
        '
        'P_a
        '
        Me.P_a.BackgroundImage = CType(resources.GetObject("P_a.BackgroundImage"), System.Drawing.Image)
        Me.P_a.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.P_a.Location = New System.Drawing.Point(13, 247)
        Me.P_a.Name = "P_a"
        Me.P_a.Size = New System.Drawing.Size(88, 29)
        Me.P_a.TabIndex = 92
        Me.P_a.TabStop = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(141, 336)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(130, 28)
        Me.Button3.TabIndex = 89
        Me.Button3.Text = "長い番組を分割する"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(52, 309)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(153, 12)
        Me.Label6.TabIndex = 88
        Me.Label6.Text = "【　長い番組の方を分割する　】"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(90, 402)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 28)
        Me.Button1.TabIndex = 63
        Me.Button1.Text = "キャンセル"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'NUD8
        '
        Me.NUD8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NUD8.Location = New System.Drawing.Point(253, 99)
        Me.NUD8.MaxLength = 2
        Me.NUD8.Name = "NUD8"
        Me.NUD8.ReadOnly = True
        Me.NUD8.Size = New System.Drawing.Size(18, 12)
        Me.NUD8.TabIndex = 85
        Me.NUD8.Text = "00"
        '
        'NUD4
        '
        Me.NUD4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NUD4.Location = New System.Drawing.Point(253, 42)
        Me.NUD4.MaxLength = 2
        Me.NUD4.Name = "NUD4"
        Me.NUD4.ReadOnly = True
        Me.NUD4.Size = New System.Drawing.Size(18, 12)
        Me.NUD4.TabIndex = 74
        Me.NUD4.Text = "00"
        '
        'NUD7
        '
        Me.NUD7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NUD7.Location = New System.Drawing.Point(214, 99)
        Me.NUD7.MaxLength = 2
        Me.NUD7.Name = "NUD7"
        Me.NUD7.ReadOnly = True
        Me.NUD7.Size = New System.Drawing.Size(18, 12)
        Me.NUD7.TabIndex = 83
        Me.NUD7.Text = "3"
        Me.NUD7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NUD3
        '
        Me.NUD3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NUD3.Location = New System.Drawing.Point(214, 42)
        Me.NUD3.MaxLength = 2
        Me.NUD3.Name = "NUD3"
        Me.NUD3.ReadOnly = True
        Me.NUD3.Size = New System.Drawing.Size(18, 12)
        Me.NUD3.TabIndex = 72
        Me.NUD3.Text = "4"
        Me.NUD3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NUD6
        '
        Me.NUD6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NUD6.Location = New System.Drawing.Point(171, 99)
        Me.NUD6.MaxLength = 2
        Me.NUD6.Name = "NUD6"
        Me.NUD6.ReadOnly = True
        Me.NUD6.Size = New System.Drawing.Size(18, 12)
        Me.NUD6.TabIndex = 81
        Me.NUD6.Text = "30"
        '
        'NUD2
        '
        Me.NUD2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NUD2.Location = New System.Drawing.Point(171, 42)
        Me.NUD2.MaxLength = 2
        Me.NUD2.Name = "NUD2"
        Me.NUD2.ReadOnly = True
        Me.NUD2.Size = New System.Drawing.Size(18, 12)
        Me.NUD2.TabIndex = 70
        Me.NUD2.Text = "00"
        '
        'NUD5
        '
        Me.NUD5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NUD5.Location = New System.Drawing.Point(132, 99)
        Me.NUD5.MaxLength = 2
        Me.NUD5.Name = "NUD5"
        Me.NUD5.ReadOnly = True
        Me.NUD5.Size = New System.Drawing.Size(18, 12)
        Me.NUD5.TabIndex = 79
        Me.NUD5.Text = "22"
        Me.NUD5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NUD1
        '
        Me.NUD1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NUD1.Location = New System.Drawing.Point(132, 42)
        Me.NUD1.MaxLength = 2
        Me.NUD1.Name = "NUD1"
        Me.NUD1.ReadOnly = True
        Me.NUD1.Size = New System.Drawing.Size(18, 12)
        Me.NUD1.TabIndex = 68
        Me.NUD1.Text = "23"
        Me.NUD1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TiBs2
        '
        Me.TiBs2.AutoSize = True
        Me.TiBs2.Location = New System.Drawing.Point(13, 99)
        Me.TiBs2.Name = "TiBs2"
        Me.TiBs2.Size = New System.Drawing.Size(27, 12)
        Me.TiBs2.TabIndex = 76
        Me.TiBs2.Text = "CH："
        '
        'TiBs1
        '
        Me.TiBs1.AutoSize = True
        Me.TiBs1.Location = New System.Drawing.Point(13, 42)
        Me.TiBs1.Name = "TiBs1"
        Me.TiBs1.Size = New System.Drawing.Size(27, 12)
        Me.TiBs1.TabIndex = 65
        Me.TiBs1.Text = "CH："
        '
        'Pro2
        '
        Me.Pro2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Pro2.Location = New System.Drawing.Point(13, 77)
        Me.Pro2.MaxLength = 200
        Me.Pro2.Name = "Pro2"
        Me.Pro2.ReadOnly = True
        Me.Pro2.Size = New System.Drawing.Size(258, 12)
        Me.Pro2.TabIndex = 75
        Me.Pro2.Text = "番組名2"
        '
        'Pro1
        '
        Me.Pro1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Pro1.Location = New System.Drawing.Point(13, 20)
        Me.Pro1.MaxLength = 200
        Me.Pro1.Name = "Pro1"
        Me.Pro1.ReadOnly = True
        Me.Pro1.Size = New System.Drawing.Size(258, 12)
        Me.Pro1.TabIndex = 64
        Me.Pro1.Text = "番組名1"
        '
        'Ch2
        '
        Me.Ch2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ch2.Location = New System.Drawing.Point(48, 99)
        Me.Ch2.MaxLength = 2
        Me.Ch2.Name = "Ch2"
        Me.Ch2.ReadOnly = True
        Me.Ch2.Size = New System.Drawing.Size(20, 12)
        Me.Ch2.TabIndex = 77
        Me.Ch2.Text = "1"
        '
        'Ch1
        '
        Me.Ch1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ch1.Location = New System.Drawing.Point(48, 42)
        Me.Ch1.MaxLength = 2
        Me.Ch1.Name = "Ch1"
        Me.Ch1.ReadOnly = True
        Me.Ch1.Size = New System.Drawing.Size(20, 12)
        Me.Ch1.TabIndex = 66
        Me.Ch1.Text = "12"
        '
        'Niti2
        '
        Me.Niti2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Niti2.Location = New System.Drawing.Point(74, 99)
        Me.Niti2.MaxLength = 5
        Me.Niti2.Name = "Niti2"
        Me.Niti2.ReadOnly = True
        Me.Niti2.Size = New System.Drawing.Size(40, 12)
        Me.Niti2.TabIndex = 78
        Me.Niti2.Text = "10/04"
        Me.Niti2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Niti1
        '
        Me.Niti1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Niti1.Location = New System.Drawing.Point(74, 42)
        Me.Niti1.MaxLength = 5
        Me.Niti1.Name = "Niti1"
        Me.Niti1.ReadOnly = True
        Me.Niti1.Size = New System.Drawing.Size(40, 12)
        Me.Niti1.TabIndex = 67
        Me.Niti1.Text = "10/04"
        Me.Niti1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(19, 221)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(240, 12)
        Me.Label2.TabIndex = 86
        Me.Label2.Text = "【　上の番組 を削除して 下の番組 を登録する　】"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(141, 247)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(130, 28)
        Me.Button2.TabIndex = 87
        Me.Button2.Text = "削除＆登録"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.Window
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(11, 132)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(260, 60)
        Me.PictureBox1.TabIndex = 90
        Me.PictureBox1.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(237, 98)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(11, 12)
        Me.Label10.TabIndex = 84
        Me.Label10.Text = "："
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(155, 98)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(11, 12)
        Me.Label9.TabIndex = 80
        Me.Label9.Text = "："
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(237, 41)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(11, 12)
        Me.Label8.TabIndex = 73
        Me.Label8.Text = "："
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(155, 41)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(11, 12)
        Me.Label7.TabIndex = 69
        Me.Label7.Text = "："
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(193, 98)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 12)
        Me.Label4.TabIndex = 82
        Me.Label4.Text = "～"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(193, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 12)
        Me.Label1.TabIndex = 71
        Me.Label1.Text = "～"
        '
        'P_c
        '
        Me.P_c.BackgroundImage = CType(resources.GetObject("P_c.BackgroundImage"), System.Drawing.Image)
        Me.P_c.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.P_c.Location = New System.Drawing.Point(13, 336)
        Me.P_c.Name = "P_c"
        Me.P_c.Size = New System.Drawing.Size(88, 29)
        Me.P_c.TabIndex = 93
        Me.P_c.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label5.Location = New System.Drawing.Point(23, 450)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(228, 11)
        Me.Label5.TabIndex = 96
        Me.Label5.Text = "※ このフォームが表示中は予約動作は行われません"
        '
        'Form4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(282, 473)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tosi2)
        Me.Controls.Add(Me.tosi1)
        Me.Controls.Add(Me.P_b)
        Me.Controls.Add(Me.P_a)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.NUD8)
        Me.Controls.Add(Me.NUD4)
        Me.Controls.Add(Me.NUD7)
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
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.P_c)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(290, 500)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(290, 500)
        Me.Name = "Form4"
        Me.ShowIcon = False
        Me.Text = "番組が重なります！"
        CType(Me.P_b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P_a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P_c, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tosi2 As System.Windows.Forms.Label
    Friend WithEvents tosi1 As System.Windows.Forms.Label
    Friend WithEvents P_b As System.Windows.Forms.PictureBox
    Friend WithEvents P_a As System.Windows.Forms.PictureBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents NUD8 As System.Windows.Forms.TextBox
    Friend WithEvents NUD4 As System.Windows.Forms.TextBox
    Friend WithEvents NUD7 As System.Windows.Forms.TextBox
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
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents P_c As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
