<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form6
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Cut = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Jogai = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "説明の文字数"
        '
        'Cut
        '
        Me.Cut.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cut.FormattingEnabled = True
        Me.Cut.Items.AddRange(New Object() {"カットなし", "30文字でカット", "50文字でカット", "70文字でカット", "100文字でカット", "150文字でカット", "200文字でカット"})
        Me.Cut.Location = New System.Drawing.Point(100, 12)
        Me.Cut.Name = "Cut"
        Me.Cut.Size = New System.Drawing.Size(138, 20)
        Me.Cut.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "除外するワード（1行に1つ）"
        '
        'Jogai
        '
        Me.Jogai.Location = New System.Drawing.Point(14, 62)
        Me.Jogai.Multiline = True
        Me.Jogai.Name = "Jogai"
        Me.Jogai.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Jogai.Size = New System.Drawing.Size(224, 200)
        Me.Jogai.TabIndex = 3
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(67, 274)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(110, 28)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "保 存"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Form6
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(252, 314)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Cut)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Jogai)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form6"
        Me.ShowIcon = False
        Me.Text = "番組表の設定"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Cut As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Jogai As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
