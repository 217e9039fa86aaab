<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form5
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
        Me.DTP12 = New System.Windows.Forms.DateTimePicker()
        Me.DTP11 = New System.Windows.Forms.DateTimePicker()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Pro = New System.Windows.Forms.ComboBox()
        Me.TiBs = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Niti = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Ch = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'DTP12
        '
        Me.DTP12.CustomFormat = "HH:mm"
        Me.DTP12.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DTP12.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP12.Location = New System.Drawing.Point(143, 163)
        Me.DTP12.MinDate = New Date(2020, 1, 1, 0, 0, 0, 0)
        Me.DTP12.Name = "DTP12"
        Me.DTP12.ShowUpDown = True
        Me.DTP12.Size = New System.Drawing.Size(68, 22)
        Me.DTP12.TabIndex = 82
        Me.DTP12.Value = New Date(2020, 1, 1, 0, 0, 0, 0)
        '
        'DTP11
        '
        Me.DTP11.CustomFormat = "HH:mm"
        Me.DTP11.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DTP11.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP11.Location = New System.Drawing.Point(40, 163)
        Me.DTP11.MinDate = New Date(2020, 1, 1, 0, 0, 0, 0)
        Me.DTP11.Name = "DTP11"
        Me.DTP11.ShowUpDown = True
        Me.DTP11.Size = New System.Drawing.Size(68, 22)
        Me.DTP11.TabIndex = 81
        Me.DTP11.Value = New Date(2020, 1, 1, 0, 0, 0, 0)
        '
        'ListBox1
        '
        Me.ListBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 12
        Me.ListBox1.Location = New System.Drawing.Point(217, 83)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(21, 14)
        Me.ListBox1.TabIndex = 80
        Me.ListBox1.Visible = False
        '
        'Pro
        '
        Me.Pro.FormattingEnabled = True
        Me.Pro.Location = New System.Drawing.Point(14, 42)
        Me.Pro.MaxDropDownItems = 12
        Me.Pro.Name = "Pro"
        Me.Pro.Size = New System.Drawing.Size(224, 20)
        Me.Pro.TabIndex = 79
        '
        'TiBs
        '
        Me.TiBs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TiBs.FormattingEnabled = True
        Me.TiBs.Items.AddRange(New Object() {"地", "BS"})
        Me.TiBs.Location = New System.Drawing.Point(74, 122)
        Me.TiBs.Name = "TiBs"
        Me.TiBs.Size = New System.Drawing.Size(46, 20)
        Me.TiBs.TabIndex = 78
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(67, 211)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(110, 28)
        Me.Button1.TabIndex = 77
        Me.Button1.Text = "予約に追加"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Niti
        '
        Me.Niti.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Niti.FormattingEnabled = True
        Me.Niti.ItemHeight = 12
        Me.Niti.Location = New System.Drawing.Point(74, 83)
        Me.Niti.MaxDropDownItems = 20
        Me.Niti.Name = "Niti"
        Me.Niti.Size = New System.Drawing.Size(104, 20)
        Me.Niti.TabIndex = 76
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(118, 168)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 12)
        Me.Label1.TabIndex = 73
        Me.Label1.Text = "～"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(35, 87)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 12)
        Me.Label3.TabIndex = 75
        Me.Label3.Text = "日付："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 12)
        Me.Label2.TabIndex = 74
        Me.Label2.Text = "番組名："
        '
        'Ch
        '
        Me.Ch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Ch.FormattingEnabled = True
        Me.Ch.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.Ch.Location = New System.Drawing.Point(132, 122)
        Me.Ch.MaxDropDownItems = 16
        Me.Ch.Name = "Ch"
        Me.Ch.Size = New System.Drawing.Size(46, 20)
        Me.Ch.TabIndex = 72
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label4.Location = New System.Drawing.Point(21, 254)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(209, 12)
        Me.Label4.TabIndex = 83
        Me.Label4.Text = "フォームを残したいときは、右クリック＆クリック"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label5.Location = New System.Drawing.Point(12, 296)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(228, 11)
        Me.Label5.TabIndex = 84
        Me.Label5.Text = "※ このフォームが表示中は予約動作は行われません"
        '
        'Form5
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(252, 323)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.DTP12)
        Me.Controls.Add(Me.DTP11)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Pro)
        Me.Controls.Add(Me.TiBs)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Niti)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Ch)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(260, 350)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(260, 350)
        Me.Name = "Form5"
        Me.ShowIcon = False
        Me.Text = "予約の追加"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DTP12 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTP11 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Pro As System.Windows.Forms.ComboBox
    Friend WithEvents TiBs As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Niti As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Ch As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
