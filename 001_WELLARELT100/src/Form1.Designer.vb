Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは、Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button11 = New System.Windows.Forms.Button
        Me.Yoyaku_Button = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button21 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.Syokika = New System.Windows.Forms.Button
        Me.DL_Button = New System.Windows.Forms.Button
        Me.GaibuMei = New System.Windows.Forms.ComboBox
        Me.Button10 = New System.Windows.Forms.Button
        Me.Kisyu = New System.Windows.Forms.ComboBox
        Me.Serch_Box = New System.Windows.Forms.ComboBox
        Me.Serch_Btn = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.Combo_jan = New System.Windows.Forms.ComboBox
        Me.Combo_Hi = New System.Windows.Forms.ComboBox
        Me.Ch = New System.Windows.Forms.TextBox
        Me.Pro = New System.Windows.Forms.TextBox
        Me.Niti = New System.Windows.Forms.TextBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown
        Me.DTP22 = New System.Windows.Forms.DateTimePicker
        Me.DTP21 = New System.Windows.Forms.DateTimePicker
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Button14 = New System.Windows.Forms.Button
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox
        Me.Word = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Word_List = New System.Windows.Forms.ListBox
        Me.DL_Time = New System.Windows.Forms.ComboBox
        Me.AutoDL = New System.Windows.Forms.CheckBox
        Me.Ken_set2 = New System.Windows.Forms.ComboBox
        Me.TimeUD = New System.Windows.Forms.NumericUpDown
        Me.Ken_set1 = New System.Windows.Forms.ComboBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.Oto = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.Button9 = New System.Windows.Forms.Button
        Me.DGrid_kou = New System.Windows.Forms.DataGridView
        Me.DataGridViewComboBoxColumn3 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.DataGridViewComboBoxColumn4 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.DGrid_tei = New System.Windows.Forms.DataGridView
        Me.DataGridViewComboBoxColumn1 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.DataGridViewComboBoxColumn2 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.DGrid_hyo = New System.Windows.Forms.DataGridView
        Me.Column6 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.iepg_auto = New System.Windows.Forms.CheckBox
        Me.Toguru = New System.Windows.Forms.ComboBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.Button15 = New System.Windows.Forms.Button
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.roc = New System.Windows.Forms.CheckBox
        Me.P_Off = New System.Windows.Forms.Button
        Me.P_On = New System.Windows.Forms.Button
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.DTP12 = New System.Windows.Forms.DateTimePicker
        Me.DTP11 = New System.Windows.Forms.DateTimePicker
        Me.BangumiList = New System.Windows.Forms.ListView
        Me.YoyakuList = New System.Windows.Forms.ListView
        Me.SeigyoList = New System.Windows.Forms.ListBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.setu = New System.Windows.Forms.TextBox
        Me.tosi = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.TiBs = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Button18 = New System.Windows.Forms.Button
        Me.Button17 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.Button20 = New System.Windows.Forms.Button
        Me.Button19 = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Label23 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.BanData = New System.Windows.Forms.ListBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ListBox2 = New System.Windows.Forms.ListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.BS_set_12 = New System.Windows.Forms.ComboBox
        Me.BS_set_6 = New System.Windows.Forms.ComboBox
        Me.BS_set_11 = New System.Windows.Forms.ComboBox
        Me.BS_set_5 = New System.Windows.Forms.ComboBox
        Me.BS_set_10 = New System.Windows.Forms.ComboBox
        Me.BS_set_4 = New System.Windows.Forms.ComboBox
        Me.BS_set_9 = New System.Windows.Forms.ComboBox
        Me.BS_set_3 = New System.Windows.Forms.ComboBox
        Me.BS_set_8 = New System.Windows.Forms.ComboBox
        Me.BS_set_2 = New System.Windows.Forms.ComboBox
        Me.BS_set_7 = New System.Windows.Forms.ComboBox
        Me.BS_set_1 = New System.Windows.Forms.ComboBox
        Me.BS_No_12 = New System.Windows.Forms.Label
        Me.BS_No_6 = New System.Windows.Forms.Label
        Me.BS_No_10 = New System.Windows.Forms.Label
        Me.BS_No_4 = New System.Windows.Forms.Label
        Me.BS_No_8 = New System.Windows.Forms.Label
        Me.BS_No_2 = New System.Windows.Forms.Label
        Me.BS_No_11 = New System.Windows.Forms.Label
        Me.BS_No_5 = New System.Windows.Forms.Label
        Me.BS_No_9 = New System.Windows.Forms.Label
        Me.BS_No_3 = New System.Windows.Forms.Label
        Me.BS_No_7 = New System.Windows.Forms.Label
        Me.BS_No_1 = New System.Windows.Forms.Label
        Me.Ch_set_12 = New System.Windows.Forms.ComboBox
        Me.Ch_set_6 = New System.Windows.Forms.ComboBox
        Me.Ch_set_11 = New System.Windows.Forms.ComboBox
        Me.Ch_set_5 = New System.Windows.Forms.ComboBox
        Me.Ch_set_10 = New System.Windows.Forms.ComboBox
        Me.Ch_set_4 = New System.Windows.Forms.ComboBox
        Me.Ch_set_9 = New System.Windows.Forms.ComboBox
        Me.Ch_set_3 = New System.Windows.Forms.ComboBox
        Me.Ch_set_8 = New System.Windows.Forms.ComboBox
        Me.Ch_set_2 = New System.Windows.Forms.ComboBox
        Me.Ch_set_7 = New System.Windows.Forms.ComboBox
        Me.Ch_set_1 = New System.Windows.Forms.ComboBox
        Me.Ch_No_12 = New System.Windows.Forms.Label
        Me.Ch_No_6 = New System.Windows.Forms.Label
        Me.Ch_No_10 = New System.Windows.Forms.Label
        Me.Ch_No_4 = New System.Windows.Forms.Label
        Me.Ch_No_8 = New System.Windows.Forms.Label
        Me.Ch_No_2 = New System.Windows.Forms.Label
        Me.Ch_No_11 = New System.Windows.Forms.Label
        Me.Ch_No_5 = New System.Windows.Forms.Label
        Me.Ch_No_9 = New System.Windows.Forms.Label
        Me.Ch_No_3 = New System.Windows.Forms.Label
        Me.Ch_No_7 = New System.Windows.Forms.Label
        Me.Ch_No_1 = New System.Windows.Forms.Label
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Bs = New System.Windows.Forms.Button
        Me.Ti = New System.Windows.Forms.Button
        Me.CH_R_12 = New System.Windows.Forms.Button
        Me.CH_R_9 = New System.Windows.Forms.Button
        Me.CH_R_1 = New System.Windows.Forms.Button
        Me.CH_R_6 = New System.Windows.Forms.Button
        Me.CH_R_4 = New System.Windows.Forms.Button
        Me.CH_R_3 = New System.Windows.Forms.Button
        Me.CH_R_7 = New System.Windows.Forms.Button
        Me.CH_R_11 = New System.Windows.Forms.Button
        Me.CH_R_10 = New System.Windows.Forms.Button
        Me.CH_R_8 = New System.Windows.Forms.Button
        Me.CH_R_2 = New System.Windows.Forms.Button
        Me.CH_R_5 = New System.Windows.Forms.Button
        Me.低画質モードでiEPG予約する = New System.Windows.Forms.ToolStripMenuItem
        Me.標準画質モードでiEPG予約する = New System.Windows.Forms.ToolStripMenuItem
        Me.高画質モードでiEPG予約する = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Googleで検索するToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.インポートToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.エクスポートToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStrip3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.キーワード自動予約ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.インポートToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.エクスポートToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TimeUD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGrid_kou, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGrid_tei, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGrid_hyo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.ContextMenuStrip3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'Button11
        '
        Me.Button11.Image = CType(resources.GetObject("Button11.Image"), System.Drawing.Image)
        Me.Button11.Location = New System.Drawing.Point(419, 6)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(30, 26)
        Me.Button11.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.Button11, "手動で予約を登録する")
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Yoyaku_Button
        '
        Me.Yoyaku_Button.Image = CType(resources.GetObject("Yoyaku_Button.Image"), System.Drawing.Image)
        Me.Yoyaku_Button.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Yoyaku_Button.Location = New System.Drawing.Point(361, 40)
        Me.Yoyaku_Button.Name = "Yoyaku_Button"
        Me.Yoyaku_Button.Padding = New System.Windows.Forms.Padding(3, 0, 4, 0)
        Me.Yoyaku_Button.Size = New System.Drawing.Size(90, 26)
        Me.Yoyaku_Button.TabIndex = 10
        Me.Yoyaku_Button.Text = "予約追加"
        Me.Yoyaku_Button.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Yoyaku_Button, "番組表から登録")
        Me.Yoyaku_Button.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(15, 107)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(84, 28)
        Me.Button8.TabIndex = 5
        Me.Button8.Text = "iEPG予約"
        Me.ToolTip1.SetToolTip(Me.Button8, "録画ソフトに予約設定を渡す")
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button6.Location = New System.Drawing.Point(120, 107)
        Me.Button6.Name = "Button6"
        Me.Button6.Padding = New System.Windows.Forms.Padding(3, 0, 4, 0)
        Me.Button6.Size = New System.Drawing.Size(70, 28)
        Me.Button6.TabIndex = 6
        Me.Button6.Text = "修 正"
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button6, "予約設定を修正する")
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(120, 145)
        Me.Button1.Name = "Button1"
        Me.Button1.Padding = New System.Windows.Forms.Padding(3, 0, 4, 0)
        Me.Button1.Size = New System.Drawing.Size(70, 28)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "削 除"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button1, "選択した予約を削除する")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(15, 145)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(84, 28)
        Me.Button21.TabIndex = 7
        Me.Button21.Text = "10分 延長"
        Me.ToolTip1.SetToolTip(Me.Button21, "選択した予約の時間を10分延長する")
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Image = CType(resources.GetObject("Button12.Image"), System.Drawing.Image)
        Me.Button12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button12.Location = New System.Drawing.Point(309, 78)
        Me.Button12.Name = "Button12"
        Me.Button12.Padding = New System.Windows.Forms.Padding(4, 0, 6, 0)
        Me.Button12.Size = New System.Drawing.Size(140, 28)
        Me.Button12.TabIndex = 7
        Me.Button12.Text = "番組表サイトを開く"
        Me.Button12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button12, "番組表（サイト）を表示する")
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Syokika
        '
        Me.Syokika.Image = CType(resources.GetObject("Syokika.Image"), System.Drawing.Image)
        Me.Syokika.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Syokika.Location = New System.Drawing.Point(290, 529)
        Me.Syokika.Name = "Syokika"
        Me.Syokika.Padding = New System.Windows.Forms.Padding(3, 0, 4, 0)
        Me.Syokika.Size = New System.Drawing.Size(154, 28)
        Me.Syokika.TabIndex = 60
        Me.Syokika.Text = "チャンネル設定 初期化"
        Me.Syokika.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Syokika, "チャンネル設定を初期化してやり直す" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[ 手順 ]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1、地域を選択する" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2、ダウンロードする" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3、チャンネルを設定する" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4、ダウンロードする" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.Syokika.UseVisualStyleBackColor = True
        '
        'DL_Button
        '
        Me.DL_Button.Image = CType(resources.GetObject("DL_Button.Image"), System.Drawing.Image)
        Me.DL_Button.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DL_Button.Location = New System.Drawing.Point(309, 32)
        Me.DL_Button.Name = "DL_Button"
        Me.DL_Button.Padding = New System.Windows.Forms.Padding(4, 0, 6, 0)
        Me.DL_Button.Size = New System.Drawing.Size(140, 28)
        Me.DL_Button.TabIndex = 6
        Me.DL_Button.Text = "番組表 ダウンロード"
        Me.DL_Button.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.DL_Button, "番組表をダウンロードする")
        Me.DL_Button.UseVisualStyleBackColor = True
        '
        'GaibuMei
        '
        Me.GaibuMei.FormattingEnabled = True
        Me.GaibuMei.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.GaibuMei.Items.AddRange(New Object() {"外部入力", "外部入力1", "外部入力１", "Sビデオ", "S-VIDEO", "Ｓ－ＶＩＤＥＯ", "ビデオ", "VIDEO", "ＶＩＤＥＯ", "外部入力(1：RX2 )"})
        Me.GaibuMei.Location = New System.Drawing.Point(95, 536)
        Me.GaibuMei.MaxDropDownItems = 12
        Me.GaibuMei.Name = "GaibuMei"
        Me.GaibuMei.Size = New System.Drawing.Size(140, 20)
        Me.GaibuMei.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.GaibuMei, "iEPG で録画ソフトに予約を送るときの" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "外部入力用のチャンネル名を選択 or 入力" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "※ 受け付けるかどうかはソフトに依存します" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'Button10
        '
        Me.Button10.Image = CType(resources.GetObject("Button10.Image"), System.Drawing.Image)
        Me.Button10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button10.Location = New System.Drawing.Point(351, 33)
        Me.Button10.Name = "Button10"
        Me.Button10.Padding = New System.Windows.Forms.Padding(3, 0, 5, 0)
        Me.Button10.Size = New System.Drawing.Size(92, 28)
        Me.Button10.TabIndex = 4
        Me.Button10.Text = "強制解除"
        Me.Button10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button10, "予約動作中などでリモコン動作に" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ロックがかかった状態を強制的に解除します")
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Kisyu
        '
        Me.Kisyu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Kisyu.FormattingEnabled = True
        Me.Kisyu.Items.AddRange(New Object() {"WELLAREL-T100", "WELLAREL-BT200"})
        Me.Kisyu.Location = New System.Drawing.Point(59, 19)
        Me.Kisyu.Name = "Kisyu"
        Me.Kisyu.Size = New System.Drawing.Size(100, 20)
        Me.Kisyu.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.Kisyu, "接続しているチューナーを選択（地上波のみはT100、BSありはBT200を）")
        '
        'Serch_Box
        '
        Me.Serch_Box.FormattingEnabled = True
        Me.Serch_Box.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.Serch_Box.Location = New System.Drawing.Point(184, 543)
        Me.Serch_Box.MaxDropDownItems = 30
        Me.Serch_Box.Name = "Serch_Box"
        Me.Serch_Box.Size = New System.Drawing.Size(116, 20)
        Me.Serch_Box.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.Serch_Box, "ジャンルフィルター")
        Me.Serch_Box.Visible = False
        '
        'Serch_Btn
        '
        Me.Serch_Btn.Image = CType(resources.GetObject("Serch_Btn.Image"), System.Drawing.Image)
        Me.Serch_Btn.Location = New System.Drawing.Point(314, 539)
        Me.Serch_Btn.Name = "Serch_Btn"
        Me.Serch_Btn.Size = New System.Drawing.Size(36, 28)
        Me.Serch_Btn.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.Serch_Btn, "検索")
        Me.Serch_Btn.UseVisualStyleBackColor = True
        Me.Serch_Btn.Visible = False
        '
        'Button13
        '
        Me.Button13.Image = CType(resources.GetObject("Button13.Image"), System.Drawing.Image)
        Me.Button13.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button13.Location = New System.Drawing.Point(386, 539)
        Me.Button13.Name = "Button13"
        Me.Button13.Padding = New System.Windows.Forms.Padding(2, 0, 3, 0)
        Me.Button13.Size = New System.Drawing.Size(68, 28)
        Me.Button13.TabIndex = 17
        Me.Button13.Text = "設 定"
        Me.Button13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button13, "設定")
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Combo_jan
        '
        Me.Combo_jan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_jan.FormattingEnabled = True
        Me.Combo_jan.Items.AddRange(New Object() {"全て", "全て（3行表示）", "全て（ニュース除く）", "ドラマ", "映画", "バラエティー", "アニメ/特撮", "音楽", "スポーツ", "情報/ワイドショー", "ニュース/報道", "ドキュメンタリー/教養", "劇場/公演", "趣味/教育", "福祉", "その他", "[新] [初]"})
        Me.Combo_jan.Location = New System.Drawing.Point(184, 543)
        Me.Combo_jan.MaxDropDownItems = 30
        Me.Combo_jan.Name = "Combo_jan"
        Me.Combo_jan.Size = New System.Drawing.Size(150, 20)
        Me.Combo_jan.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.Combo_jan, "検索")
        '
        'Combo_Hi
        '
        Me.Combo_Hi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Hi.FormattingEnabled = True
        Me.Combo_Hi.Location = New System.Drawing.Point(36, 543)
        Me.Combo_Hi.Name = "Combo_Hi"
        Me.Combo_Hi.Size = New System.Drawing.Size(58, 20)
        Me.Combo_Hi.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.Combo_Hi, "日付フィルター")
        '
        'Ch
        '
        Me.Ch.BackColor = System.Drawing.SystemColors.Window
        Me.Ch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Ch.Location = New System.Drawing.Point(46, 12)
        Me.Ch.MaxLength = 2
        Me.Ch.Name = "Ch"
        Me.Ch.ReadOnly = True
        Me.Ch.Size = New System.Drawing.Size(32, 19)
        Me.Ch.TabIndex = 1
        Me.Ch.Text = "-"
        Me.Ch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.Ch, "チャンネル")
        '
        'Pro
        '
        Me.Pro.BackColor = System.Drawing.SystemColors.Window
        Me.Pro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pro.Location = New System.Drawing.Point(134, 12)
        Me.Pro.MaxLength = 40
        Me.Pro.Name = "Pro"
        Me.Pro.Size = New System.Drawing.Size(260, 19)
        Me.Pro.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.Pro, "番組タイトル")
        '
        'Niti
        '
        Me.Niti.BackColor = System.Drawing.SystemColors.Window
        Me.Niti.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Niti.Location = New System.Drawing.Point(52, 45)
        Me.Niti.MaxLength = 5
        Me.Niti.Name = "Niti"
        Me.Niti.ReadOnly = True
        Me.Niti.Size = New System.Drawing.Size(46, 19)
        Me.Niti.TabIndex = 6
        Me.Niti.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.Niti, "日付")
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(7, 7)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(83, 16)
        Me.CheckBox4.TabIndex = 0
        Me.CheckBox4.Text = "ffmpeg録画"
        Me.ToolTip1.SetToolTip(Me.CheckBox4, "ffmpegで録画する")
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.Location = New System.Drawing.Point(282, 542)
        Me.NumericUpDown4.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.NumericUpDown4.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Size = New System.Drawing.Size(42, 19)
        Me.NumericUpDown4.TabIndex = 8
        Me.NumericUpDown4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.NumericUpDown4, "チューナー制御をスルーさせる時間設定")
        Me.NumericUpDown4.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'DTP22
        '
        Me.DTP22.CustomFormat = "HH:mm"
        Me.DTP22.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DTP22.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DTP22.Location = New System.Drawing.Point(113, 71)
        Me.DTP22.MinDate = New Date(2020, 1, 1, 0, 0, 0, 0)
        Me.DTP22.Name = "DTP22"
        Me.DTP22.ShowUpDown = True
        Me.DTP22.Size = New System.Drawing.Size(68, 22)
        Me.DTP22.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.DTP22, "終了時間")
        Me.DTP22.Value = New Date(2020, 1, 1, 0, 0, 0, 0)
        '
        'DTP21
        '
        Me.DTP21.CustomFormat = "HH:mm"
        Me.DTP21.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DTP21.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DTP21.Location = New System.Drawing.Point(18, 71)
        Me.DTP21.MinDate = New Date(2020, 1, 1, 0, 0, 0, 0)
        Me.DTP21.Name = "DTP21"
        Me.DTP21.ShowUpDown = True
        Me.DTP21.Size = New System.Drawing.Size(68, 22)
        Me.DTP21.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.DTP21, "開始時間")
        Me.DTP21.Value = New Date(2020, 1, 1, 0, 0, 0, 0)
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Location = New System.Drawing.Point(8, 23)
        Me.TextBox1.MaxLength = 40
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(186, 19)
        Me.TextBox1.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.TextBox1, "番組タイトルの編集")
        '
        'Button14
        '
        Me.Button14.Image = CType(resources.GetObject("Button14.Image"), System.Drawing.Image)
        Me.Button14.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button14.Location = New System.Drawing.Point(346, 536)
        Me.Button14.Name = "Button14"
        Me.Button14.Padding = New System.Windows.Forms.Padding(3, 0, 4, 0)
        Me.Button14.Size = New System.Drawing.Size(102, 28)
        Me.Button14.TabIndex = 1
        Me.Button14.Text = "説明を見る"
        Me.Button14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button14, "説明書を見る")
        Me.Button14.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(214, 513)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(191, 16)
        Me.CheckBox2.TabIndex = 7
        Me.CheckBox2.Text = "番組の説明もキーワード対象にする"
        Me.ToolTip1.SetToolTip(Me.CheckBox2, "番組の説明も検索されます")
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button7.Location = New System.Drawing.Point(8, 7)
        Me.Button7.Name = "Button7"
        Me.Button7.Padding = New System.Windows.Forms.Padding(3, 0, 4, 0)
        Me.Button7.Size = New System.Drawing.Size(70, 28)
        Me.Button7.TabIndex = 0
        Me.Button7.Text = "修 正"
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button7, "ワードを修正")
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(9, 54)
        Me.Button3.Name = "Button3"
        Me.Button3.Padding = New System.Windows.Forms.Padding(3, 0, 4, 0)
        Me.Button3.Size = New System.Drawing.Size(70, 28)
        Me.Button3.TabIndex = 1
        Me.Button3.Text = "削 除"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button3, "ワードを削除")
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(21, 113)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(40, 30)
        Me.Button4.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.Button4, "上に")
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(21, 158)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(40, 30)
        Me.Button5.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.Button5, "下に")
        Me.Button5.UseVisualStyleBackColor = True
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.CheckOnClick = True
        Me.CheckedListBox1.FormattingEnabled = True
        Me.CheckedListBox1.Location = New System.Drawing.Point(31, 104)
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(150, 382)
        Me.CheckedListBox1.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.CheckedListBox1, "自動予約する局")
        '
        'Word
        '
        Me.Word.ImeMode = System.Windows.Forms.ImeMode.On
        Me.Word.Location = New System.Drawing.Point(208, 68)
        Me.Word.MaxLength = 20
        Me.Word.Name = "Word"
        Me.Word.Size = New System.Drawing.Size(132, 19)
        Me.Word.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.Word, "自動予約するワード")
        '
        'Button2
        '
        Me.Button2.Enabled = False
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(354, 65)
        Me.Button2.Name = "Button2"
        Me.Button2.Padding = New System.Windows.Forms.Padding(3, 0, 4, 0)
        Me.Button2.Size = New System.Drawing.Size(70, 28)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "追 加"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button2, "ワードを追加")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Word_List
        '
        Me.Word_List.FormattingEnabled = True
        Me.Word_List.ItemHeight = 12
        Me.Word_List.Location = New System.Drawing.Point(208, 104)
        Me.Word_List.Name = "Word_List"
        Me.Word_List.Size = New System.Drawing.Size(132, 364)
        Me.Word_List.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.Word_List, "自動予約ワードのリスト（上から優先順）")
        '
        'DL_Time
        '
        Me.DL_Time.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DL_Time.FormattingEnabled = True
        Me.DL_Time.Items.AddRange(New Object() {"1日分", "2日分", "3日分", "4日分", "5日分", "6日分", "7日分"})
        Me.DL_Time.Location = New System.Drawing.Point(187, 40)
        Me.DL_Time.Name = "DL_Time"
        Me.DL_Time.Size = New System.Drawing.Size(90, 20)
        Me.DL_Time.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.DL_Time, "ダウンロードする日数")
        '
        'AutoDL
        '
        Me.AutoDL.AutoSize = True
        Me.AutoDL.Location = New System.Drawing.Point(189, 81)
        Me.AutoDL.Name = "AutoDL"
        Me.AutoDL.Size = New System.Drawing.Size(103, 16)
        Me.AutoDL.TabIndex = 5
        Me.AutoDL.Text = "自動ダウンロード"
        Me.ToolTip1.SetToolTip(Me.AutoDL, "自動ダウンロード")
        Me.AutoDL.UseVisualStyleBackColor = True
        '
        'Ken_set2
        '
        Me.Ken_set2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Ken_set2.FormattingEnabled = True
        Me.Ken_set2.Items.AddRange(New Object() {"-", "北海道（札幌）", "北海道（函館）", "北海道（旭川）", "北海道（帯広）", "北海道（釧路）", "北海道（北見）", "北海道（室蘭）", "青森", "岩手", "宮城", "秋田", "山形", "福島", "茨城", "栃木", "群馬", "埼玉", "千葉", "東京", "神奈川", "新潟", "山梨", "長野", "富山", "石川", "福井", "岐阜", "静岡", "愛知", "三重", "滋賀", "京都", "大阪", "兵庫", "奈良", "和歌山", "鳥取", "島根", "岡山", "広島", "山口", "徳島", "香川", "愛媛", "高知", "福岡", "佐賀", "長崎", "熊本", "大分", "宮崎", "鹿児島", "沖縄"})
        Me.Ken_set2.Location = New System.Drawing.Point(54, 78)
        Me.Ken_set2.MaxDropDownItems = 60
        Me.Ken_set2.Name = "Ken_set2"
        Me.Ken_set2.Size = New System.Drawing.Size(110, 20)
        Me.Ken_set2.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.Ken_set2, "県境とか他の地域の番組表も取得したいときに")
        '
        'TimeUD
        '
        Me.TimeUD.Location = New System.Drawing.Point(323, 410)
        Me.TimeUD.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.TimeUD.Name = "TimeUD"
        Me.TimeUD.Size = New System.Drawing.Size(42, 19)
        Me.TimeUD.TabIndex = 123
        Me.TimeUD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TimeUD, "チューナー制御を早める（ソフトの時計を早める）")
        '
        'Ken_set1
        '
        Me.Ken_set1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Ken_set1.FormattingEnabled = True
        Me.Ken_set1.Items.AddRange(New Object() {"北海道（札幌）", "北海道（函館）", "北海道（旭川）", "北海道（帯広）", "北海道（釧路）", "北海道（北見）", "北海道（室蘭）", "青森", "岩手", "宮城", "秋田", "山形", "福島", "茨城", "栃木", "群馬", "埼玉", "千葉", "東京", "神奈川", "新潟", "山梨", "長野", "富山", "石川", "福井", "岐阜", "静岡", "愛知", "三重", "滋賀", "京都", "大阪", "兵庫", "奈良", "和歌山", "鳥取", "島根", "岡山", "広島", "山口", "徳島", "香川", "愛媛", "高知", "福岡", "佐賀", "長崎", "熊本", "大分", "宮崎", "鹿児島", "沖縄"})
        Me.Ken_set1.Location = New System.Drawing.Point(54, 40)
        Me.Ken_set1.MaxDropDownItems = 60
        Me.Ken_set1.Name = "Ken_set1"
        Me.Ken_set1.Size = New System.Drawing.Size(110, 20)
        Me.Ken_set1.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.Ken_set1, "地域")
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.Color.LavenderBlush
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label57.Location = New System.Drawing.Point(24, 315)
        Me.Label57.Name = "Label57"
        Me.Label57.Padding = New System.Windows.Forms.Padding(154, 0, 150, 0)
        Me.Label57.Size = New System.Drawing.Size(419, 14)
        Me.Label57.TabIndex = 33
        Me.Label57.Text = "チャンネル設定　（ＢＳ）"
        Me.ToolTip1.SetToolTip(Me.Label57, "クリックでロック解除")
        '
        'Oto
        '
        Me.Oto.AutoSize = True
        Me.Oto.Location = New System.Drawing.Point(229, 381)
        Me.Oto.Name = "Oto"
        Me.Oto.Size = New System.Drawing.Size(200, 16)
        Me.Oto.TabIndex = 58
        Me.Oto.Text = "CH切替えのときに音を鳴らす （ ピッ ）"
        Me.ToolTip1.SetToolTip(Me.Oto, "チャンネル切替（開始10秒前）で音を鳴らす")
        Me.Oto.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.LightYellow
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(24, 141)
        Me.Label5.Name = "Label5"
        Me.Label5.Padding = New System.Windows.Forms.Padding(154, 0, 150, 0)
        Me.Label5.Size = New System.Drawing.Size(421, 14)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "チャンネル設定 （地上）"
        Me.ToolTip1.SetToolTip(Me.Label5, "クリックでロック解除")
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumericUpDown3.DecimalPlaces = 1
        Me.NumericUpDown3.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown3.Location = New System.Drawing.Point(297, 38)
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {10, 0, 0, 65536})
        Me.NumericUpDown3.Minimum = New Decimal(New Integer() {3, 0, 0, 65536})
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(46, 19)
        Me.NumericUpDown3.TabIndex = 8
        Me.NumericUpDown3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.NumericUpDown3, "エンターのときにプラスする秒")
        Me.NumericUpDown3.Value = New Decimal(New Integer() {5, 0, 0, 65536})
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumericUpDown2.DecimalPlaces = 1
        Me.NumericUpDown2.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown2.Location = New System.Drawing.Point(175, 38)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {10, 0, 0, 65536})
        Me.NumericUpDown2.Minimum = New Decimal(New Integer() {3, 0, 0, 65536})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(46, 19)
        Me.NumericUpDown2.TabIndex = 4
        Me.NumericUpDown2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.NumericUpDown2, "処理のインターバル")
        Me.NumericUpDown2.Value = New Decimal(New Integer() {5, 0, 0, 65536})
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumericUpDown1.DecimalPlaces = 1
        Me.NumericUpDown1.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.NumericUpDown1.Location = New System.Drawing.Point(59, 38)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {30, 0, 0, 65536})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {10, 0, 0, 65536})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(46, 19)
        Me.NumericUpDown1.TabIndex = 1
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.NumericUpDown1, "開始するタイミング")
        Me.NumericUpDown1.Value = New Decimal(New Integer() {15, 0, 0, 65536})
        '
        'Button9
        '
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
        Me.Button9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button9.Location = New System.Drawing.Point(317, 531)
        Me.Button9.Name = "Button9"
        Me.Button9.Padding = New System.Windows.Forms.Padding(3, 0, 4, 0)
        Me.Button9.Size = New System.Drawing.Size(130, 28)
        Me.Button9.TabIndex = 12
        Me.Button9.Text = "キーマクロをリセット"
        Me.Button9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button9, "リセットする")
        Me.Button9.UseVisualStyleBackColor = True
        '
        'DGrid_kou
        '
        Me.DGrid_kou.AllowUserToResizeColumns = False
        Me.DGrid_kou.AllowUserToResizeRows = False
        Me.DGrid_kou.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DGrid_kou.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.NullValue = Nothing
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGrid_kou.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGrid_kou.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGrid_kou.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewComboBoxColumn3, Me.DataGridViewComboBoxColumn4})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.NullValue = Nothing
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGrid_kou.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGrid_kou.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGrid_kou.Location = New System.Drawing.Point(312, 99)
        Me.DGrid_kou.MultiSelect = False
        Me.DGrid_kou.Name = "DGrid_kou"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGrid_kou.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGrid_kou.RowHeadersVisible = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DGrid_kou.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGrid_kou.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DGrid_kou.RowTemplate.Height = 21
        Me.DGrid_kou.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DGrid_kou.Size = New System.Drawing.Size(140, 280)
        Me.DGrid_kou.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.DGrid_kou, "高画質の設定")
        '
        'DataGridViewComboBoxColumn3
        '
        Me.DataGridViewComboBoxColumn3.FillWeight = 68.0!
        Me.DataGridViewComboBoxColumn3.HeaderText = "キーボード"
        Me.DataGridViewComboBoxColumn3.Items.AddRange(New Object() {"ENTER", "TAB", "UP", "DOWN", "RIGHT", "LEFT"})
        Me.DataGridViewComboBoxColumn3.MaxDropDownItems = 10
        Me.DataGridViewComboBoxColumn3.Name = "DataGridViewComboBoxColumn3"
        Me.DataGridViewComboBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewComboBoxColumn3.Width = 68
        '
        'DataGridViewComboBoxColumn4
        '
        Me.DataGridViewComboBoxColumn4.FillWeight = 44.0!
        Me.DataGridViewComboBoxColumn4.HeaderText = "回数"
        Me.DataGridViewComboBoxColumn4.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.DataGridViewComboBoxColumn4.MaxDropDownItems = 12
        Me.DataGridViewComboBoxColumn4.Name = "DataGridViewComboBoxColumn4"
        Me.DataGridViewComboBoxColumn4.Width = 44
        '
        'DGrid_tei
        '
        Me.DGrid_tei.AllowUserToResizeColumns = False
        Me.DGrid_tei.AllowUserToResizeRows = False
        Me.DGrid_tei.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DGrid_tei.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.NullValue = Nothing
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGrid_tei.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DGrid_tei.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGrid_tei.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewComboBoxColumn1, Me.DataGridViewComboBoxColumn2})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.NullValue = Nothing
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGrid_tei.DefaultCellStyle = DataGridViewCellStyle6
        Me.DGrid_tei.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGrid_tei.Location = New System.Drawing.Point(12, 99)
        Me.DGrid_tei.MultiSelect = False
        Me.DGrid_tei.Name = "DGrid_tei"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGrid_tei.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DGrid_tei.RowHeadersVisible = False
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DGrid_tei.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.DGrid_tei.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DGrid_tei.RowTemplate.Height = 21
        Me.DGrid_tei.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DGrid_tei.Size = New System.Drawing.Size(140, 280)
        Me.DGrid_tei.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.DGrid_tei, "低画質の設定")
        '
        'DataGridViewComboBoxColumn1
        '
        Me.DataGridViewComboBoxColumn1.FillWeight = 68.0!
        Me.DataGridViewComboBoxColumn1.HeaderText = "キーボード"
        Me.DataGridViewComboBoxColumn1.Items.AddRange(New Object() {"ENTER", "TAB", "UP", "DOWN", "RIGHT", "LEFT"})
        Me.DataGridViewComboBoxColumn1.MaxDropDownItems = 10
        Me.DataGridViewComboBoxColumn1.Name = "DataGridViewComboBoxColumn1"
        Me.DataGridViewComboBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewComboBoxColumn1.Width = 68
        '
        'DataGridViewComboBoxColumn2
        '
        Me.DataGridViewComboBoxColumn2.FillWeight = 44.0!
        Me.DataGridViewComboBoxColumn2.HeaderText = "回数"
        Me.DataGridViewComboBoxColumn2.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.DataGridViewComboBoxColumn2.MaxDropDownItems = 12
        Me.DataGridViewComboBoxColumn2.Name = "DataGridViewComboBoxColumn2"
        Me.DataGridViewComboBoxColumn2.Width = 44
        '
        'DGrid_hyo
        '
        Me.DGrid_hyo.AllowUserToResizeColumns = False
        Me.DGrid_hyo.AllowUserToResizeRows = False
        Me.DGrid_hyo.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DGrid_hyo.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.NullValue = Nothing
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGrid_hyo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DGrid_hyo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGrid_hyo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column6, Me.Column7})
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.NullValue = Nothing
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGrid_hyo.DefaultCellStyle = DataGridViewCellStyle10
        Me.DGrid_hyo.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGrid_hyo.Location = New System.Drawing.Point(162, 99)
        Me.DGrid_hyo.MultiSelect = False
        Me.DGrid_hyo.Name = "DGrid_hyo"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGrid_hyo.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.DGrid_hyo.RowHeadersVisible = False
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DGrid_hyo.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.DGrid_hyo.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DGrid_hyo.RowTemplate.Height = 21
        Me.DGrid_hyo.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DGrid_hyo.Size = New System.Drawing.Size(140, 280)
        Me.DGrid_hyo.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.DGrid_hyo, "標準画質の設定")
        '
        'Column6
        '
        Me.Column6.FillWeight = 68.0!
        Me.Column6.HeaderText = "キーボード"
        Me.Column6.Items.AddRange(New Object() {"ENTER", "TAB", "UP", "DOWN", "RIGHT", "LEFT"})
        Me.Column6.MaxDropDownItems = 10
        Me.Column6.Name = "Column6"
        Me.Column6.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column6.Width = 68
        '
        'Column7
        '
        Me.Column7.FillWeight = 44.0!
        Me.Column7.HeaderText = "回数"
        Me.Column7.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.Column7.MaxDropDownItems = 12
        Me.Column7.Name = "Column7"
        Me.Column7.Width = 44
        '
        'iepg_auto
        '
        Me.iepg_auto.AutoSize = True
        Me.iepg_auto.Location = New System.Drawing.Point(345, 26)
        Me.iepg_auto.Name = "iepg_auto"
        Me.iepg_auto.Size = New System.Drawing.Size(91, 16)
        Me.iepg_auto.TabIndex = 1
        Me.iepg_auto.Text = "自動処理する"
        Me.ToolTip1.SetToolTip(Me.iepg_auto, "iEPG予約のときに自動でキーボード操作をする")
        Me.iepg_auto.UseVisualStyleBackColor = True
        '
        'Toguru
        '
        Me.Toguru.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Toguru.FormattingEnabled = True
        Me.Toguru.Items.AddRange(New Object() {"地上", "BS"})
        Me.Toguru.Location = New System.Drawing.Point(264, 51)
        Me.Toguru.Name = "Toguru"
        Me.Toguru.Size = New System.Drawing.Size(59, 20)
        Me.Toguru.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.Toguru, "現在のチャンネルを選択")
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(15, 54)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(141, 16)
        Me.CheckBox3.TabIndex = 8
        Me.CheckBox3.Text = "地上 と BS が同じボタン"
        Me.ToolTip1.SetToolTip(Me.CheckBox3, "地上とBSが同じボタンなら選択する（ボタンを2回押すと切り替わるものも）")
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(352, 23)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(74, 28)
        Me.Button15.TabIndex = 7
        Me.Button15.Text = "ソフト起動"
        Me.ToolTip1.SetToolTip(Me.Button15, "リモコンソフトを起動")
        Me.Button15.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(15, 27)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(133, 16)
        Me.CheckBox1.TabIndex = 6
        Me.CheckBox1.Text = "USBリモコンで制御する"
        Me.ToolTip1.SetToolTip(Me.CheckBox1, "USB赤外線リモコンでチューナーを制御する")
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'roc
        '
        Me.roc.AutoSize = True
        Me.roc.Checked = True
        Me.roc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.roc.Location = New System.Drawing.Point(352, 440)
        Me.roc.Name = "roc"
        Me.roc.Size = New System.Drawing.Size(96, 16)
        Me.roc.TabIndex = 3
        Me.roc.Text = "機種変更ロック"
        Me.ToolTip1.SetToolTip(Me.roc, "機種変更をロック")
        Me.roc.UseVisualStyleBackColor = True
        '
        'P_Off
        '
        Me.P_Off.BackColor = System.Drawing.SystemColors.Control
        Me.P_Off.Location = New System.Drawing.Point(114, 65)
        Me.P_Off.Name = "P_Off"
        Me.P_Off.Size = New System.Drawing.Size(74, 34)
        Me.P_Off.TabIndex = 2
        Me.P_Off.Text = "ＯＦＦ"
        Me.ToolTip1.SetToolTip(Me.P_Off, "電源OFF")
        Me.P_Off.UseVisualStyleBackColor = False
        '
        'P_On
        '
        Me.P_On.BackColor = System.Drawing.SystemColors.Control
        Me.P_On.Location = New System.Drawing.Point(22, 65)
        Me.P_On.Name = "P_On"
        Me.P_On.Size = New System.Drawing.Size(74, 34)
        Me.P_On.TabIndex = 1
        Me.P_On.Text = "ＯＮ"
        Me.ToolTip1.SetToolTip(Me.P_On, "電源ON")
        Me.P_On.UseVisualStyleBackColor = False
        '
        'TextBox3
        '
        Me.TextBox3.AllowDrop = True
        Me.TextBox3.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox3.Location = New System.Drawing.Point(87, 50)
        Me.TextBox3.MaxLength = 200
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(340, 19)
        Me.TextBox3.TabIndex = 2
        Me.TextBox3.Text = "保存フォルダ　（D＆D）"
        Me.ToolTip1.SetToolTip(Me.TextBox3, "録画ファイルの保存フォルダ　D&Dで登録　Wクリックで開きます")
        '
        'DTP12
        '
        Me.DTP12.CustomFormat = "HH:mm"
        Me.DTP12.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DTP12.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DTP12.Location = New System.Drawing.Point(242, 42)
        Me.DTP12.MinDate = New Date(2020, 1, 1, 0, 0, 0, 0)
        Me.DTP12.Name = "DTP12"
        Me.DTP12.ShowUpDown = True
        Me.DTP12.Size = New System.Drawing.Size(68, 22)
        Me.DTP12.TabIndex = 9
        Me.DTP12.Value = New Date(2020, 1, 1, 0, 0, 0, 0)
        '
        'DTP11
        '
        Me.DTP11.CustomFormat = "HH:mm"
        Me.DTP11.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DTP11.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DTP11.Location = New System.Drawing.Point(141, 42)
        Me.DTP11.MinDate = New Date(2020, 1, 1, 0, 0, 0, 0)
        Me.DTP11.Name = "DTP11"
        Me.DTP11.ShowUpDown = True
        Me.DTP11.Size = New System.Drawing.Size(68, 22)
        Me.DTP11.TabIndex = 7
        Me.DTP11.Value = New Date(2020, 1, 1, 0, 0, 0, 0)
        '
        'BangumiList
        '
        Me.BangumiList.FullRowSelect = True
        Me.BangumiList.GridLines = True
        Me.BangumiList.Location = New System.Drawing.Point(9, 104)
        Me.BangumiList.Name = "BangumiList"
        Me.BangumiList.Size = New System.Drawing.Size(444, 426)
        Me.BangumiList.TabIndex = 11
        Me.BangumiList.UseCompatibleStateImageBehavior = False
        '
        'YoyakuList
        '
        Me.YoyakuList.FullRowSelect = True
        Me.YoyakuList.GridLines = True
        Me.YoyakuList.Location = New System.Drawing.Point(9, 41)
        Me.YoyakuList.Name = "YoyakuList"
        Me.YoyakuList.Size = New System.Drawing.Size(444, 292)
        Me.YoyakuList.TabIndex = 1
        Me.YoyakuList.UseCompatibleStateImageBehavior = False
        '
        'SeigyoList
        '
        Me.SeigyoList.FormattingEnabled = True
        Me.SeigyoList.ItemHeight = 12
        Me.SeigyoList.Location = New System.Drawing.Point(9, 365)
        Me.SeigyoList.Name = "SeigyoList"
        Me.SeigyoList.Size = New System.Drawing.Size(226, 196)
        Me.SeigyoList.TabIndex = 5
        '
        'Timer1
        '
        Me.Timer1.Interval = 10000
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipTitle = "現在の番組"
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "WELLAREL-T100"
        Me.NotifyIcon1.Visible = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TabControl1.ItemSize = New System.Drawing.Size(40, 21)
        Me.TabControl1.Location = New System.Drawing.Point(9, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(11, 3)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(472, 604)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.setu)
        Me.TabPage1.Controls.Add(Me.Serch_Box)
        Me.TabPage1.Controls.Add(Me.Serch_Btn)
        Me.TabPage1.Controls.Add(Me.Button13)
        Me.TabPage1.Controls.Add(Me.DTP12)
        Me.TabPage1.Controls.Add(Me.DTP11)
        Me.TabPage1.Controls.Add(Me.tosi)
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.TabPage1.Controls.Add(Me.Combo_jan)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Combo_Hi)
        Me.TabPage1.Controls.Add(Me.Button11)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.TiBs)
        Me.TabPage1.Controls.Add(Me.Ch)
        Me.TabPage1.Controls.Add(Me.Yoyaku_Button)
        Me.TabPage1.Controls.Add(Me.BangumiList)
        Me.TabPage1.Controls.Add(Me.Pro)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Niti)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(464, 575)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "番組表"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'setu
        '
        Me.setu.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.setu.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.setu.Location = New System.Drawing.Point(9, 73)
        Me.setu.MaxLength = 300
        Me.setu.Multiline = True
        Me.setu.Name = "setu"
        Me.setu.ReadOnly = True
        Me.setu.Size = New System.Drawing.Size(445, 28)
        Me.setu.TabIndex = 26
        '
        'tosi
        '
        Me.tosi.AutoSize = True
        Me.tosi.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tosi.Location = New System.Drawing.Point(4, 547)
        Me.tosi.Name = "tosi"
        Me.tosi.Size = New System.Drawing.Size(29, 11)
        Me.tosi.TabIndex = 12
        Me.tosi.Text = "2013"
        Me.tosi.Visible = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(138, 547)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(44, 12)
        Me.Label32.TabIndex = 15
        Me.Label32.Text = "ジヤンル"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(98, 547)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 12)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "日"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(95, 16)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(35, 12)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "番組："
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(13, 49)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(35, 12)
        Me.Label24.TabIndex = 5
        Me.Label24.Text = "日付："
        '
        'TiBs
        '
        Me.TiBs.AutoSize = True
        Me.TiBs.Location = New System.Drawing.Point(15, 16)
        Me.TiBs.Name = "TiBs"
        Me.TiBs.Size = New System.Drawing.Size(17, 12)
        Me.TiBs.TabIndex = 0
        Me.TiBs.Text = "地"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(217, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 12)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "～"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel4)
        Me.TabPage2.Controls.Add(Me.NumericUpDown4)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.Label26)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Controls.Add(Me.YoyakuList)
        Me.TabPage2.Controls.Add(Me.SeigyoList)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(464, 575)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "スケジュール"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Button18)
        Me.Panel4.Controls.Add(Me.Button17)
        Me.Panel4.Controls.Add(Me.CheckBox4)
        Me.Panel4.Controls.Add(Me.Button16)
        Me.Panel4.Location = New System.Drawing.Point(219, 7)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(239, 29)
        Me.Panel4.TabIndex = 10
        Me.Panel4.Visible = False
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(108, 3)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(34, 23)
        Me.Button18.TabIndex = 11
        Me.Button18.Text = "LP"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(152, 3)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(34, 23)
        Me.Button17.TabIndex = 11
        Me.Button17.Text = "SP"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(196, 3)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(34, 23)
        Me.Button16.TabIndex = 11
        Me.Button16.Text = "XP"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(330, 546)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(119, 12)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "分以内ならOFFをスルー"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(250, 546)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(27, 12)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "次が"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DTP22)
        Me.GroupBox1.Controls.Add(Me.DTP21)
        Me.GroupBox1.Controls.Add(Me.Button8)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.Button6)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.Button21)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Location = New System.Drawing.Point(250, 347)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(203, 185)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "編集"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(115, 54)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(29, 12)
        Me.Label29.TabIndex = 3
        Me.Label29.Text = "終了"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(20, 54)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(29, 12)
        Me.Label28.TabIndex = 1
        Me.Label28.Text = "開始"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(11, 348)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(35, 12)
        Me.Label26.TabIndex = 2
        Me.Label26.Text = "00/00"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(114, 348)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(27, 12)
        Me.Label20.TabIndex = 4
        Me.Label20.Text = "OFF"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(10, 21)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(53, 12)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "予約リスト"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(56, 348)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(45, 12)
        Me.Label21.TabIndex = 3
        Me.Label21.Text = "00:00:41"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Button20)
        Me.TabPage7.Controls.Add(Me.Button19)
        Me.TabPage7.Controls.Add(Me.GroupBox4)
        Me.TabPage7.Controls.Add(Me.Button14)
        Me.TabPage7.Controls.Add(Me.TextBox2)
        Me.TabPage7.Controls.Add(Me.Oto)
        Me.TabPage7.Controls.Add(Me.Label6)
        Me.TabPage7.Controls.Add(Me.Label7)
        Me.TabPage7.Controls.Add(Me.TimeUD)
        Me.TabPage7.Location = New System.Drawing.Point(4, 25)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(464, 575)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "！"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.Image = CType(resources.GetObject("Button20.Image"), System.Drawing.Image)
        Me.Button20.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button20.Location = New System.Drawing.Point(174, 536)
        Me.Button20.Name = "Button20"
        Me.Button20.Padding = New System.Windows.Forms.Padding(3, 0, 4, 0)
        Me.Button20.Size = New System.Drawing.Size(133, 28)
        Me.Button20.TabIndex = 128
        Me.Button20.Text = "無劣化編集 起動"
        Me.Button20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Image = CType(resources.GetObject("Button19.Image"), System.Drawing.Image)
        Me.Button19.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button19.Location = New System.Drawing.Point(15, 536)
        Me.Button19.Name = "Button19"
        Me.Button19.Padding = New System.Windows.Forms.Padding(3, 0, 4, 0)
        Me.Button19.Size = New System.Drawing.Size(122, 28)
        Me.Button19.TabIndex = 127
        Me.Button19.Text = "録画テスト 起動"
        Me.Button19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button19.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.TextBox4)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.TextBox3)
        Me.GroupBox4.Location = New System.Drawing.Point(11, 441)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(440, 80)
        Me.GroupBox4.TabIndex = 126
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "ffmpeg録画"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(11, 54)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(64, 12)
        Me.Label12.TabIndex = 13
        Me.Label12.Text = "保存フォルダ"
        '
        'TextBox4
        '
        Me.TextBox4.AllowDrop = True
        Me.TextBox4.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox4.Location = New System.Drawing.Point(87, 24)
        Me.TextBox4.MaxLength = 200
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(340, 19)
        Me.TextBox4.TabIndex = 11
        Me.TextBox4.Text = "ffmpegのパス　（D＆D）"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(11, 28)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(69, 12)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "ffmpegのパス"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(11, 21)
        Me.TextBox2.MaxLength = 1000
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox2.Size = New System.Drawing.Size(440, 340)
        Me.TextBox2.TabIndex = 0
        Me.TextBox2.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ダウンロードしたとき、キーワードを追加・修正したときに" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "自動で予" & _
            "約が追加されますが、そのときに他番組と重なる理由で" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "はじかれた番組があれば、ここにログされます"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(233, 414)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 12)
        Me.Label6.TabIndex = 125
        Me.Label6.Text = "チューナー制御を"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(370, 414)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 12)
        Me.Label7.TabIndex = 124
        Me.Label7.Text = "秒早める"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label23)
        Me.TabPage4.Controls.Add(Me.CheckBox2)
        Me.TabPage4.Controls.Add(Me.Panel2)
        Me.TabPage4.Controls.Add(Me.Label27)
        Me.TabPage4.Controls.Add(Me.CheckedListBox1)
        Me.TabPage4.Controls.Add(Me.Word)
        Me.TabPage4.Controls.Add(Me.Button2)
        Me.TabPage4.Controls.Add(Me.Word_List)
        Me.TabPage4.Controls.Add(Me.Label18)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(464, 575)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "おまかせ"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(217, 476)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(86, 12)
        Me.Label23.TabIndex = 8
        Me.Label23.Text = "※ 優先順に　↑"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Button7)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.Button4)
        Me.Panel2.Controls.Add(Me.Button5)
        Me.Panel2.Enabled = False
        Me.Panel2.Location = New System.Drawing.Point(346, 153)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(86, 200)
        Me.Panel2.TabIndex = 6
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(31, 85)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(108, 12)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "自動予約する放送局"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(207, 49)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(101, 12)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "自動予約キーワード"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.WebBrowser1)
        Me.TabPage3.Controls.Add(Me.DL_Time)
        Me.TabPage3.Controls.Add(Me.BanData)
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Controls.Add(Me.ListBox2)
        Me.TabPage3.Controls.Add(Me.Label2)
        Me.TabPage3.Controls.Add(Me.AutoDL)
        Me.TabPage3.Controls.Add(Me.Ken_set2)
        Me.TabPage3.Controls.Add(Me.Ken_set1)
        Me.TabPage3.Controls.Add(Me.BS_set_12)
        Me.TabPage3.Controls.Add(Me.BS_set_6)
        Me.TabPage3.Controls.Add(Me.BS_set_11)
        Me.TabPage3.Controls.Add(Me.BS_set_5)
        Me.TabPage3.Controls.Add(Me.BS_set_10)
        Me.TabPage3.Controls.Add(Me.BS_set_4)
        Me.TabPage3.Controls.Add(Me.BS_set_9)
        Me.TabPage3.Controls.Add(Me.BS_set_3)
        Me.TabPage3.Controls.Add(Me.BS_set_8)
        Me.TabPage3.Controls.Add(Me.BS_set_2)
        Me.TabPage3.Controls.Add(Me.BS_set_7)
        Me.TabPage3.Controls.Add(Me.BS_set_1)
        Me.TabPage3.Controls.Add(Me.BS_No_12)
        Me.TabPage3.Controls.Add(Me.BS_No_6)
        Me.TabPage3.Controls.Add(Me.BS_No_10)
        Me.TabPage3.Controls.Add(Me.BS_No_4)
        Me.TabPage3.Controls.Add(Me.BS_No_8)
        Me.TabPage3.Controls.Add(Me.BS_No_2)
        Me.TabPage3.Controls.Add(Me.BS_No_11)
        Me.TabPage3.Controls.Add(Me.BS_No_5)
        Me.TabPage3.Controls.Add(Me.BS_No_9)
        Me.TabPage3.Controls.Add(Me.BS_No_3)
        Me.TabPage3.Controls.Add(Me.BS_No_7)
        Me.TabPage3.Controls.Add(Me.BS_No_1)
        Me.TabPage3.Controls.Add(Me.Label57)
        Me.TabPage3.Controls.Add(Me.Button12)
        Me.TabPage3.Controls.Add(Me.Syokika)
        Me.TabPage3.Controls.Add(Me.DL_Button)
        Me.TabPage3.Controls.Add(Me.Ch_set_12)
        Me.TabPage3.Controls.Add(Me.Ch_set_6)
        Me.TabPage3.Controls.Add(Me.Ch_set_11)
        Me.TabPage3.Controls.Add(Me.Ch_set_5)
        Me.TabPage3.Controls.Add(Me.Ch_set_10)
        Me.TabPage3.Controls.Add(Me.Ch_set_4)
        Me.TabPage3.Controls.Add(Me.Ch_set_9)
        Me.TabPage3.Controls.Add(Me.Ch_set_3)
        Me.TabPage3.Controls.Add(Me.Ch_set_8)
        Me.TabPage3.Controls.Add(Me.Ch_set_2)
        Me.TabPage3.Controls.Add(Me.Ch_set_7)
        Me.TabPage3.Controls.Add(Me.Ch_set_1)
        Me.TabPage3.Controls.Add(Me.Ch_No_12)
        Me.TabPage3.Controls.Add(Me.Ch_No_6)
        Me.TabPage3.Controls.Add(Me.Ch_No_10)
        Me.TabPage3.Controls.Add(Me.Ch_No_4)
        Me.TabPage3.Controls.Add(Me.Ch_No_8)
        Me.TabPage3.Controls.Add(Me.Ch_No_2)
        Me.TabPage3.Controls.Add(Me.Ch_No_11)
        Me.TabPage3.Controls.Add(Me.Ch_No_5)
        Me.TabPage3.Controls.Add(Me.Ch_No_9)
        Me.TabPage3.Controls.Add(Me.Ch_No_3)
        Me.TabPage3.Controls.Add(Me.Ch_No_7)
        Me.TabPage3.Controls.Add(Me.Ch_No_1)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(464, 575)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "ＣＨ・設定"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(24, 537)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScriptErrorsSuppressed = True
        Me.WebBrowser1.Size = New System.Drawing.Size(38, 20)
        Me.WebBrowser1.TabIndex = 61
        Me.WebBrowser1.Visible = False
        '
        'BanData
        '
        Me.BanData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BanData.FormattingEnabled = True
        Me.BanData.ItemHeight = 12
        Me.BanData.Location = New System.Drawing.Point(116, 536)
        Me.BanData.Name = "BanData"
        Me.BanData.Size = New System.Drawing.Size(35, 14)
        Me.BanData.TabIndex = 1
        Me.BanData.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 82)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 12)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "地域2"
        '
        'ListBox2
        '
        Me.ListBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.ItemHeight = 12
        Me.ListBox2.Location = New System.Drawing.Point(167, 535)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(31, 14)
        Me.ListBox2.TabIndex = 2
        Me.ListBox2.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 12)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "地域1"
        '
        'BS_set_12
        '
        Me.BS_set_12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BS_set_12.FormattingEnabled = True
        Me.BS_set_12.ItemHeight = 12
        Me.BS_set_12.Items.AddRange(New Object() {"-"})
        Me.BS_set_12.Location = New System.Drawing.Point(339, 441)
        Me.BS_set_12.Margin = New System.Windows.Forms.Padding(3, 5, 20, 5)
        Me.BS_set_12.MaxDropDownItems = 40
        Me.BS_set_12.Name = "BS_set_12"
        Me.BS_set_12.Size = New System.Drawing.Size(116, 20)
        Me.BS_set_12.TabIndex = 57
        '
        'BS_set_6
        '
        Me.BS_set_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BS_set_6.FormattingEnabled = True
        Me.BS_set_6.ItemHeight = 12
        Me.BS_set_6.Items.AddRange(New Object() {"-"})
        Me.BS_set_6.Location = New System.Drawing.Point(339, 377)
        Me.BS_set_6.Margin = New System.Windows.Forms.Padding(3, 5, 20, 5)
        Me.BS_set_6.MaxDropDownItems = 40
        Me.BS_set_6.Name = "BS_set_6"
        Me.BS_set_6.Size = New System.Drawing.Size(116, 20)
        Me.BS_set_6.TabIndex = 45
        '
        'BS_set_11
        '
        Me.BS_set_11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BS_set_11.FormattingEnabled = True
        Me.BS_set_11.ItemHeight = 12
        Me.BS_set_11.Items.AddRange(New Object() {"-"})
        Me.BS_set_11.Location = New System.Drawing.Point(187, 441)
        Me.BS_set_11.Margin = New System.Windows.Forms.Padding(3, 5, 20, 5)
        Me.BS_set_11.MaxDropDownItems = 40
        Me.BS_set_11.Name = "BS_set_11"
        Me.BS_set_11.Size = New System.Drawing.Size(116, 20)
        Me.BS_set_11.TabIndex = 55
        '
        'BS_set_5
        '
        Me.BS_set_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BS_set_5.FormattingEnabled = True
        Me.BS_set_5.ItemHeight = 12
        Me.BS_set_5.Items.AddRange(New Object() {"-"})
        Me.BS_set_5.Location = New System.Drawing.Point(187, 377)
        Me.BS_set_5.Margin = New System.Windows.Forms.Padding(3, 5, 20, 5)
        Me.BS_set_5.MaxDropDownItems = 40
        Me.BS_set_5.Name = "BS_set_5"
        Me.BS_set_5.Size = New System.Drawing.Size(116, 20)
        Me.BS_set_5.TabIndex = 43
        '
        'BS_set_10
        '
        Me.BS_set_10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BS_set_10.FormattingEnabled = True
        Me.BS_set_10.ItemHeight = 12
        Me.BS_set_10.Items.AddRange(New Object() {"-"})
        Me.BS_set_10.Location = New System.Drawing.Point(35, 441)
        Me.BS_set_10.Margin = New System.Windows.Forms.Padding(3, 5, 20, 5)
        Me.BS_set_10.MaxDropDownItems = 40
        Me.BS_set_10.Name = "BS_set_10"
        Me.BS_set_10.Size = New System.Drawing.Size(116, 20)
        Me.BS_set_10.TabIndex = 53
        '
        'BS_set_4
        '
        Me.BS_set_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BS_set_4.FormattingEnabled = True
        Me.BS_set_4.ItemHeight = 12
        Me.BS_set_4.Items.AddRange(New Object() {"-"})
        Me.BS_set_4.Location = New System.Drawing.Point(35, 377)
        Me.BS_set_4.Margin = New System.Windows.Forms.Padding(3, 5, 20, 5)
        Me.BS_set_4.MaxDropDownItems = 40
        Me.BS_set_4.Name = "BS_set_4"
        Me.BS_set_4.Size = New System.Drawing.Size(116, 20)
        Me.BS_set_4.TabIndex = 41
        '
        'BS_set_9
        '
        Me.BS_set_9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BS_set_9.FormattingEnabled = True
        Me.BS_set_9.ItemHeight = 12
        Me.BS_set_9.Items.AddRange(New Object() {"-"})
        Me.BS_set_9.Location = New System.Drawing.Point(339, 409)
        Me.BS_set_9.Margin = New System.Windows.Forms.Padding(3, 5, 20, 5)
        Me.BS_set_9.MaxDropDownItems = 40
        Me.BS_set_9.Name = "BS_set_9"
        Me.BS_set_9.Size = New System.Drawing.Size(116, 20)
        Me.BS_set_9.TabIndex = 51
        '
        'BS_set_3
        '
        Me.BS_set_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BS_set_3.FormattingEnabled = True
        Me.BS_set_3.ItemHeight = 12
        Me.BS_set_3.Items.AddRange(New Object() {"-"})
        Me.BS_set_3.Location = New System.Drawing.Point(339, 345)
        Me.BS_set_3.Margin = New System.Windows.Forms.Padding(3, 5, 20, 5)
        Me.BS_set_3.MaxDropDownItems = 40
        Me.BS_set_3.Name = "BS_set_3"
        Me.BS_set_3.Size = New System.Drawing.Size(116, 20)
        Me.BS_set_3.TabIndex = 39
        '
        'BS_set_8
        '
        Me.BS_set_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BS_set_8.FormattingEnabled = True
        Me.BS_set_8.ItemHeight = 12
        Me.BS_set_8.Items.AddRange(New Object() {"-"})
        Me.BS_set_8.Location = New System.Drawing.Point(187, 409)
        Me.BS_set_8.Margin = New System.Windows.Forms.Padding(3, 5, 20, 5)
        Me.BS_set_8.MaxDropDownItems = 40
        Me.BS_set_8.Name = "BS_set_8"
        Me.BS_set_8.Size = New System.Drawing.Size(116, 20)
        Me.BS_set_8.TabIndex = 49
        '
        'BS_set_2
        '
        Me.BS_set_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BS_set_2.FormattingEnabled = True
        Me.BS_set_2.ItemHeight = 12
        Me.BS_set_2.Items.AddRange(New Object() {"-"})
        Me.BS_set_2.Location = New System.Drawing.Point(187, 345)
        Me.BS_set_2.Margin = New System.Windows.Forms.Padding(3, 5, 20, 5)
        Me.BS_set_2.MaxDropDownItems = 40
        Me.BS_set_2.Name = "BS_set_2"
        Me.BS_set_2.Size = New System.Drawing.Size(116, 20)
        Me.BS_set_2.TabIndex = 37
        '
        'BS_set_7
        '
        Me.BS_set_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BS_set_7.FormattingEnabled = True
        Me.BS_set_7.ItemHeight = 12
        Me.BS_set_7.Items.AddRange(New Object() {"-"})
        Me.BS_set_7.Location = New System.Drawing.Point(35, 409)
        Me.BS_set_7.Margin = New System.Windows.Forms.Padding(3, 5, 20, 5)
        Me.BS_set_7.MaxDropDownItems = 40
        Me.BS_set_7.Name = "BS_set_7"
        Me.BS_set_7.Size = New System.Drawing.Size(116, 20)
        Me.BS_set_7.TabIndex = 47
        '
        'BS_set_1
        '
        Me.BS_set_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BS_set_1.FormattingEnabled = True
        Me.BS_set_1.ItemHeight = 12
        Me.BS_set_1.Items.AddRange(New Object() {"-"})
        Me.BS_set_1.Location = New System.Drawing.Point(35, 345)
        Me.BS_set_1.Margin = New System.Windows.Forms.Padding(3, 5, 20, 5)
        Me.BS_set_1.MaxDropDownItems = 40
        Me.BS_set_1.Name = "BS_set_1"
        Me.BS_set_1.Size = New System.Drawing.Size(116, 20)
        Me.BS_set_1.TabIndex = 35
        '
        'BS_No_12
        '
        Me.BS_No_12.AutoSize = True
        Me.BS_No_12.Location = New System.Drawing.Point(312, 445)
        Me.BS_No_12.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.BS_No_12.Name = "BS_No_12"
        Me.BS_No_12.Size = New System.Drawing.Size(23, 12)
        Me.BS_No_12.TabIndex = 56
        Me.BS_No_12.Text = "12 :"
        '
        'BS_No_6
        '
        Me.BS_No_6.AutoSize = True
        Me.BS_No_6.Location = New System.Drawing.Point(317, 381)
        Me.BS_No_6.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.BS_No_6.Name = "BS_No_6"
        Me.BS_No_6.Size = New System.Drawing.Size(17, 12)
        Me.BS_No_6.TabIndex = 44
        Me.BS_No_6.Text = "6 :"
        '
        'BS_No_10
        '
        Me.BS_No_10.AutoSize = True
        Me.BS_No_10.Location = New System.Drawing.Point(8, 445)
        Me.BS_No_10.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.BS_No_10.Name = "BS_No_10"
        Me.BS_No_10.Size = New System.Drawing.Size(23, 12)
        Me.BS_No_10.TabIndex = 52
        Me.BS_No_10.Text = "10 :"
        '
        'BS_No_4
        '
        Me.BS_No_4.AutoSize = True
        Me.BS_No_4.Location = New System.Drawing.Point(13, 381)
        Me.BS_No_4.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.BS_No_4.Name = "BS_No_4"
        Me.BS_No_4.Size = New System.Drawing.Size(17, 12)
        Me.BS_No_4.TabIndex = 40
        Me.BS_No_4.Text = "4 :"
        '
        'BS_No_8
        '
        Me.BS_No_8.AutoSize = True
        Me.BS_No_8.Location = New System.Drawing.Point(165, 413)
        Me.BS_No_8.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.BS_No_8.Name = "BS_No_8"
        Me.BS_No_8.Size = New System.Drawing.Size(17, 12)
        Me.BS_No_8.TabIndex = 48
        Me.BS_No_8.Text = "8 :"
        '
        'BS_No_2
        '
        Me.BS_No_2.AutoSize = True
        Me.BS_No_2.Location = New System.Drawing.Point(165, 349)
        Me.BS_No_2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.BS_No_2.Name = "BS_No_2"
        Me.BS_No_2.Size = New System.Drawing.Size(17, 12)
        Me.BS_No_2.TabIndex = 36
        Me.BS_No_2.Text = "2 :"
        '
        'BS_No_11
        '
        Me.BS_No_11.AutoSize = True
        Me.BS_No_11.Location = New System.Drawing.Point(160, 445)
        Me.BS_No_11.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.BS_No_11.Name = "BS_No_11"
        Me.BS_No_11.Size = New System.Drawing.Size(23, 12)
        Me.BS_No_11.TabIndex = 54
        Me.BS_No_11.Text = "11 :"
        '
        'BS_No_5
        '
        Me.BS_No_5.AutoSize = True
        Me.BS_No_5.Location = New System.Drawing.Point(165, 381)
        Me.BS_No_5.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.BS_No_5.Name = "BS_No_5"
        Me.BS_No_5.Size = New System.Drawing.Size(17, 12)
        Me.BS_No_5.TabIndex = 42
        Me.BS_No_5.Text = "5 :"
        '
        'BS_No_9
        '
        Me.BS_No_9.AutoSize = True
        Me.BS_No_9.Location = New System.Drawing.Point(317, 413)
        Me.BS_No_9.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.BS_No_9.Name = "BS_No_9"
        Me.BS_No_9.Size = New System.Drawing.Size(17, 12)
        Me.BS_No_9.TabIndex = 50
        Me.BS_No_9.Text = "9 :"
        '
        'BS_No_3
        '
        Me.BS_No_3.AutoSize = True
        Me.BS_No_3.Location = New System.Drawing.Point(317, 349)
        Me.BS_No_3.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.BS_No_3.Name = "BS_No_3"
        Me.BS_No_3.Size = New System.Drawing.Size(17, 12)
        Me.BS_No_3.TabIndex = 38
        Me.BS_No_3.Text = "3 :"
        '
        'BS_No_7
        '
        Me.BS_No_7.AutoSize = True
        Me.BS_No_7.Location = New System.Drawing.Point(13, 413)
        Me.BS_No_7.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.BS_No_7.Name = "BS_No_7"
        Me.BS_No_7.Size = New System.Drawing.Size(17, 12)
        Me.BS_No_7.TabIndex = 46
        Me.BS_No_7.Text = "7 :"
        '
        'BS_No_1
        '
        Me.BS_No_1.AutoSize = True
        Me.BS_No_1.Location = New System.Drawing.Point(13, 349)
        Me.BS_No_1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.BS_No_1.Name = "BS_No_1"
        Me.BS_No_1.Size = New System.Drawing.Size(17, 12)
        Me.BS_No_1.TabIndex = 34
        Me.BS_No_1.Text = "1 :"
        '
        'Ch_set_12
        '
        Me.Ch_set_12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Ch_set_12.FormattingEnabled = True
        Me.Ch_set_12.ItemHeight = 12
        Me.Ch_set_12.Items.AddRange(New Object() {"-"})
        Me.Ch_set_12.Location = New System.Drawing.Point(339, 269)
        Me.Ch_set_12.Margin = New System.Windows.Forms.Padding(3, 5, 20, 5)
        Me.Ch_set_12.MaxDropDownItems = 40
        Me.Ch_set_12.Name = "Ch_set_12"
        Me.Ch_set_12.Size = New System.Drawing.Size(116, 20)
        Me.Ch_set_12.TabIndex = 32
        '
        'Ch_set_6
        '
        Me.Ch_set_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Ch_set_6.FormattingEnabled = True
        Me.Ch_set_6.ItemHeight = 12
        Me.Ch_set_6.Items.AddRange(New Object() {"-"})
        Me.Ch_set_6.Location = New System.Drawing.Point(339, 205)
        Me.Ch_set_6.Margin = New System.Windows.Forms.Padding(3, 5, 20, 5)
        Me.Ch_set_6.MaxDropDownItems = 40
        Me.Ch_set_6.Name = "Ch_set_6"
        Me.Ch_set_6.Size = New System.Drawing.Size(116, 20)
        Me.Ch_set_6.TabIndex = 20
        '
        'Ch_set_11
        '
        Me.Ch_set_11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Ch_set_11.FormattingEnabled = True
        Me.Ch_set_11.ItemHeight = 12
        Me.Ch_set_11.Items.AddRange(New Object() {"-"})
        Me.Ch_set_11.Location = New System.Drawing.Point(187, 269)
        Me.Ch_set_11.Margin = New System.Windows.Forms.Padding(3, 5, 20, 5)
        Me.Ch_set_11.MaxDropDownItems = 40
        Me.Ch_set_11.Name = "Ch_set_11"
        Me.Ch_set_11.Size = New System.Drawing.Size(116, 20)
        Me.Ch_set_11.TabIndex = 30
        '
        'Ch_set_5
        '
        Me.Ch_set_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Ch_set_5.FormattingEnabled = True
        Me.Ch_set_5.ItemHeight = 12
        Me.Ch_set_5.Items.AddRange(New Object() {"-"})
        Me.Ch_set_5.Location = New System.Drawing.Point(187, 205)
        Me.Ch_set_5.Margin = New System.Windows.Forms.Padding(3, 5, 20, 5)
        Me.Ch_set_5.MaxDropDownItems = 40
        Me.Ch_set_5.Name = "Ch_set_5"
        Me.Ch_set_5.Size = New System.Drawing.Size(116, 20)
        Me.Ch_set_5.TabIndex = 18
        '
        'Ch_set_10
        '
        Me.Ch_set_10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Ch_set_10.FormattingEnabled = True
        Me.Ch_set_10.ItemHeight = 12
        Me.Ch_set_10.Items.AddRange(New Object() {"-"})
        Me.Ch_set_10.Location = New System.Drawing.Point(35, 269)
        Me.Ch_set_10.Margin = New System.Windows.Forms.Padding(3, 5, 20, 5)
        Me.Ch_set_10.MaxDropDownItems = 40
        Me.Ch_set_10.Name = "Ch_set_10"
        Me.Ch_set_10.Size = New System.Drawing.Size(116, 20)
        Me.Ch_set_10.TabIndex = 28
        '
        'Ch_set_4
        '
        Me.Ch_set_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Ch_set_4.FormattingEnabled = True
        Me.Ch_set_4.ItemHeight = 12
        Me.Ch_set_4.Items.AddRange(New Object() {"-"})
        Me.Ch_set_4.Location = New System.Drawing.Point(35, 205)
        Me.Ch_set_4.Margin = New System.Windows.Forms.Padding(3, 5, 20, 5)
        Me.Ch_set_4.MaxDropDownItems = 40
        Me.Ch_set_4.Name = "Ch_set_4"
        Me.Ch_set_4.Size = New System.Drawing.Size(116, 20)
        Me.Ch_set_4.TabIndex = 16
        '
        'Ch_set_9
        '
        Me.Ch_set_9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Ch_set_9.FormattingEnabled = True
        Me.Ch_set_9.ItemHeight = 12
        Me.Ch_set_9.Items.AddRange(New Object() {"-"})
        Me.Ch_set_9.Location = New System.Drawing.Point(339, 237)
        Me.Ch_set_9.Margin = New System.Windows.Forms.Padding(3, 5, 20, 5)
        Me.Ch_set_9.MaxDropDownItems = 40
        Me.Ch_set_9.Name = "Ch_set_9"
        Me.Ch_set_9.Size = New System.Drawing.Size(116, 20)
        Me.Ch_set_9.TabIndex = 26
        '
        'Ch_set_3
        '
        Me.Ch_set_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Ch_set_3.FormattingEnabled = True
        Me.Ch_set_3.ItemHeight = 12
        Me.Ch_set_3.Items.AddRange(New Object() {"-"})
        Me.Ch_set_3.Location = New System.Drawing.Point(339, 173)
        Me.Ch_set_3.Margin = New System.Windows.Forms.Padding(3, 5, 20, 5)
        Me.Ch_set_3.MaxDropDownItems = 40
        Me.Ch_set_3.Name = "Ch_set_3"
        Me.Ch_set_3.Size = New System.Drawing.Size(116, 20)
        Me.Ch_set_3.TabIndex = 14
        '
        'Ch_set_8
        '
        Me.Ch_set_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Ch_set_8.FormattingEnabled = True
        Me.Ch_set_8.ItemHeight = 12
        Me.Ch_set_8.Items.AddRange(New Object() {"-"})
        Me.Ch_set_8.Location = New System.Drawing.Point(187, 237)
        Me.Ch_set_8.Margin = New System.Windows.Forms.Padding(3, 5, 20, 5)
        Me.Ch_set_8.MaxDropDownItems = 40
        Me.Ch_set_8.Name = "Ch_set_8"
        Me.Ch_set_8.Size = New System.Drawing.Size(116, 20)
        Me.Ch_set_8.TabIndex = 24
        '
        'Ch_set_2
        '
        Me.Ch_set_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Ch_set_2.FormattingEnabled = True
        Me.Ch_set_2.ItemHeight = 12
        Me.Ch_set_2.Items.AddRange(New Object() {"-"})
        Me.Ch_set_2.Location = New System.Drawing.Point(187, 173)
        Me.Ch_set_2.Margin = New System.Windows.Forms.Padding(3, 5, 20, 5)
        Me.Ch_set_2.MaxDropDownItems = 40
        Me.Ch_set_2.Name = "Ch_set_2"
        Me.Ch_set_2.Size = New System.Drawing.Size(116, 20)
        Me.Ch_set_2.TabIndex = 12
        '
        'Ch_set_7
        '
        Me.Ch_set_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Ch_set_7.FormattingEnabled = True
        Me.Ch_set_7.ItemHeight = 12
        Me.Ch_set_7.Items.AddRange(New Object() {"-"})
        Me.Ch_set_7.Location = New System.Drawing.Point(35, 237)
        Me.Ch_set_7.Margin = New System.Windows.Forms.Padding(3, 5, 20, 5)
        Me.Ch_set_7.MaxDropDownItems = 40
        Me.Ch_set_7.Name = "Ch_set_7"
        Me.Ch_set_7.Size = New System.Drawing.Size(116, 20)
        Me.Ch_set_7.TabIndex = 22
        '
        'Ch_set_1
        '
        Me.Ch_set_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Ch_set_1.FormattingEnabled = True
        Me.Ch_set_1.ItemHeight = 12
        Me.Ch_set_1.Items.AddRange(New Object() {"-"})
        Me.Ch_set_1.Location = New System.Drawing.Point(35, 173)
        Me.Ch_set_1.Margin = New System.Windows.Forms.Padding(3, 5, 20, 5)
        Me.Ch_set_1.MaxDropDownItems = 40
        Me.Ch_set_1.Name = "Ch_set_1"
        Me.Ch_set_1.Size = New System.Drawing.Size(116, 20)
        Me.Ch_set_1.TabIndex = 10
        '
        'Ch_No_12
        '
        Me.Ch_No_12.AutoSize = True
        Me.Ch_No_12.Location = New System.Drawing.Point(311, 273)
        Me.Ch_No_12.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Ch_No_12.Name = "Ch_No_12"
        Me.Ch_No_12.Size = New System.Drawing.Size(23, 12)
        Me.Ch_No_12.TabIndex = 31
        Me.Ch_No_12.Text = "12 :"
        '
        'Ch_No_6
        '
        Me.Ch_No_6.AutoSize = True
        Me.Ch_No_6.Location = New System.Drawing.Point(317, 209)
        Me.Ch_No_6.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Ch_No_6.Name = "Ch_No_6"
        Me.Ch_No_6.Size = New System.Drawing.Size(17, 12)
        Me.Ch_No_6.TabIndex = 19
        Me.Ch_No_6.Text = "6 :"
        '
        'Ch_No_10
        '
        Me.Ch_No_10.AutoSize = True
        Me.Ch_No_10.Location = New System.Drawing.Point(7, 273)
        Me.Ch_No_10.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Ch_No_10.Name = "Ch_No_10"
        Me.Ch_No_10.Size = New System.Drawing.Size(23, 12)
        Me.Ch_No_10.TabIndex = 27
        Me.Ch_No_10.Text = "10 :"
        '
        'Ch_No_4
        '
        Me.Ch_No_4.AutoSize = True
        Me.Ch_No_4.Location = New System.Drawing.Point(13, 209)
        Me.Ch_No_4.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Ch_No_4.Name = "Ch_No_4"
        Me.Ch_No_4.Size = New System.Drawing.Size(17, 12)
        Me.Ch_No_4.TabIndex = 15
        Me.Ch_No_4.Text = "4 :"
        '
        'Ch_No_8
        '
        Me.Ch_No_8.AutoSize = True
        Me.Ch_No_8.Location = New System.Drawing.Point(165, 241)
        Me.Ch_No_8.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Ch_No_8.Name = "Ch_No_8"
        Me.Ch_No_8.Size = New System.Drawing.Size(17, 12)
        Me.Ch_No_8.TabIndex = 23
        Me.Ch_No_8.Text = "8 :"
        '
        'Ch_No_2
        '
        Me.Ch_No_2.AutoSize = True
        Me.Ch_No_2.Location = New System.Drawing.Point(165, 177)
        Me.Ch_No_2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Ch_No_2.Name = "Ch_No_2"
        Me.Ch_No_2.Size = New System.Drawing.Size(17, 12)
        Me.Ch_No_2.TabIndex = 11
        Me.Ch_No_2.Text = "2 :"
        '
        'Ch_No_11
        '
        Me.Ch_No_11.AutoSize = True
        Me.Ch_No_11.Location = New System.Drawing.Point(159, 273)
        Me.Ch_No_11.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Ch_No_11.Name = "Ch_No_11"
        Me.Ch_No_11.Size = New System.Drawing.Size(23, 12)
        Me.Ch_No_11.TabIndex = 29
        Me.Ch_No_11.Text = "11 :"
        '
        'Ch_No_5
        '
        Me.Ch_No_5.AutoSize = True
        Me.Ch_No_5.Location = New System.Drawing.Point(165, 209)
        Me.Ch_No_5.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Ch_No_5.Name = "Ch_No_5"
        Me.Ch_No_5.Size = New System.Drawing.Size(17, 12)
        Me.Ch_No_5.TabIndex = 17
        Me.Ch_No_5.Text = "5 :"
        '
        'Ch_No_9
        '
        Me.Ch_No_9.AutoSize = True
        Me.Ch_No_9.Location = New System.Drawing.Point(317, 241)
        Me.Ch_No_9.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Ch_No_9.Name = "Ch_No_9"
        Me.Ch_No_9.Size = New System.Drawing.Size(17, 12)
        Me.Ch_No_9.TabIndex = 25
        Me.Ch_No_9.Text = "9 :"
        '
        'Ch_No_3
        '
        Me.Ch_No_3.AutoSize = True
        Me.Ch_No_3.Location = New System.Drawing.Point(317, 177)
        Me.Ch_No_3.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Ch_No_3.Name = "Ch_No_3"
        Me.Ch_No_3.Size = New System.Drawing.Size(17, 12)
        Me.Ch_No_3.TabIndex = 13
        Me.Ch_No_3.Text = "3 :"
        '
        'Ch_No_7
        '
        Me.Ch_No_7.AutoSize = True
        Me.Ch_No_7.Location = New System.Drawing.Point(13, 241)
        Me.Ch_No_7.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Ch_No_7.Name = "Ch_No_7"
        Me.Ch_No_7.Size = New System.Drawing.Size(17, 12)
        Me.Ch_No_7.TabIndex = 21
        Me.Ch_No_7.Text = "7 :"
        '
        'Ch_No_1
        '
        Me.Ch_No_1.AutoSize = True
        Me.Ch_No_1.Location = New System.Drawing.Point(13, 177)
        Me.Ch_No_1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Ch_No_1.Name = "Ch_No_1"
        Me.Ch_No_1.Size = New System.Drawing.Size(17, 12)
        Me.Ch_No_1.TabIndex = 9
        Me.Ch_No_1.Text = "1 :"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Label42)
        Me.TabPage6.Controls.Add(Me.Label43)
        Me.TabPage6.Controls.Add(Me.Label41)
        Me.TabPage6.Controls.Add(Me.Label40)
        Me.TabPage6.Controls.Add(Me.GaibuMei)
        Me.TabPage6.Controls.Add(Me.GroupBox2)
        Me.TabPage6.Controls.Add(Me.Button9)
        Me.TabPage6.Controls.Add(Me.DGrid_kou)
        Me.TabPage6.Controls.Add(Me.DGrid_tei)
        Me.TabPage6.Controls.Add(Me.DGrid_hyo)
        Me.TabPage6.Controls.Add(Me.iepg_auto)
        Me.TabPage6.Controls.Add(Me.Label19)
        Me.TabPage6.Location = New System.Drawing.Point(4, 25)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(464, 575)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "iEPG補助"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(17, 79)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(103, 12)
        Me.Label42.TabIndex = 2
        Me.Label42.Text = "右クリック → 低画質"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(331, 79)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(103, 12)
        Me.Label43.TabIndex = 6
        Me.Label43.Text = "右クリック → 高画質"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(158, 68)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(145, 24)
        Me.Label41.TabIndex = 4
        Me.Label41.Text = "[ iEPG予約 ] 押 ＆ Wクリック" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "右クリック → 標準画質"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(27, 540)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(63, 12)
        Me.Label40.TabIndex = 10
        Me.Label40.Text = "チャンネル名"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label39)
        Me.GroupBox2.Controls.Add(Me.Label44)
        Me.GroupBox2.Controls.Add(Me.Label38)
        Me.GroupBox2.Controls.Add(Me.Label36)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.Label37)
        Me.GroupBox2.Controls.Add(Me.Label35)
        Me.GroupBox2.Controls.Add(Me.Label33)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown3)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown2)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox2.Location = New System.Drawing.Point(34, 413)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(390, 96)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "微調整"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(12, 71)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(333, 12)
        Me.Label39.TabIndex = 10
        Me.Label39.Text = "（　デフォルト値　　　　1.5 秒後　　　　　　0.5 秒　　　　 　　+ 0.5 秒　）"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(281, 42)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(11, 12)
        Me.Label44.TabIndex = 7
        Me.Label44.Text = "+"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(291, 20)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(54, 12)
        Me.Label38.TabIndex = 6
        Me.Label38.Text = "ENTER後"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(170, 20)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(63, 12)
        Me.Label36.TabIndex = 3
        Me.Label36.Text = "処理の間隔"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(58, 20)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(40, 12)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "スタート"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(349, 42)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(17, 12)
        Me.Label37.TabIndex = 9
        Me.Label37.Text = "秒"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(227, 42)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(17, 12)
        Me.Label35.TabIndex = 5
        Me.Label35.Text = "秒"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(111, 42)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(29, 12)
        Me.Label33.TabIndex = 2
        Me.Label33.Text = "秒後"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(10, 28)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(287, 12)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "[ iEPG予約 ] の後にキーボード操作で自動処理させる設定"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBox3)
        Me.TabPage5.Controls.Add(Me.Label30)
        Me.TabPage5.Controls.Add(Me.roc)
        Me.TabPage5.Controls.Add(Me.Button10)
        Me.TabPage5.Controls.Add(Me.Panel1)
        Me.TabPage5.Location = New System.Drawing.Point(4, 25)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(464, 575)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "リモコン"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Toguru)
        Me.GroupBox3.Controls.Add(Me.CheckBox3)
        Me.GroupBox3.Controls.Add(Me.Button15)
        Me.GroupBox3.Controls.Add(Me.CheckBox1)
        Me.GroupBox3.Location = New System.Drawing.Point(13, 482)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(440, 84)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "USB赤外線リモコン アドバンス"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(174, 55)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(85, 12)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "現在のチャンネル"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(103, 36)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(219, 12)
        Me.Label30.TabIndex = 5
        Me.Label30.Text = "視聴予約の動作中なので操作できません・・・"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Kisyu)
        Me.Panel1.Controls.Add(Me.Bs)
        Me.Panel1.Controls.Add(Me.P_Off)
        Me.Panel1.Controls.Add(Me.Ti)
        Me.Panel1.Controls.Add(Me.CH_R_12)
        Me.Panel1.Controls.Add(Me.P_On)
        Me.Panel1.Controls.Add(Me.CH_R_9)
        Me.Panel1.Controls.Add(Me.CH_R_1)
        Me.Panel1.Controls.Add(Me.CH_R_6)
        Me.Panel1.Controls.Add(Me.CH_R_4)
        Me.Panel1.Controls.Add(Me.CH_R_3)
        Me.Panel1.Controls.Add(Me.CH_R_7)
        Me.Panel1.Controls.Add(Me.CH_R_11)
        Me.Panel1.Controls.Add(Me.CH_R_10)
        Me.Panel1.Controls.Add(Me.CH_R_8)
        Me.Panel1.Controls.Add(Me.CH_R_2)
        Me.Panel1.Controls.Add(Me.CH_R_5)
        Me.Panel1.Location = New System.Drawing.Point(105, 74)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(210, 380)
        Me.Panel1.TabIndex = 0
        '
        'Bs
        '
        Me.Bs.BackColor = System.Drawing.SystemColors.Control
        Me.Bs.Location = New System.Drawing.Point(114, 117)
        Me.Bs.Name = "Bs"
        Me.Bs.Size = New System.Drawing.Size(74, 34)
        Me.Bs.TabIndex = 4
        Me.Bs.Text = "Ｂ Ｓ"
        Me.Bs.UseVisualStyleBackColor = False
        '
        'Ti
        '
        Me.Ti.BackColor = System.Drawing.SystemColors.Control
        Me.Ti.Location = New System.Drawing.Point(22, 117)
        Me.Ti.Name = "Ti"
        Me.Ti.Size = New System.Drawing.Size(74, 34)
        Me.Ti.TabIndex = 3
        Me.Ti.Text = "地 上"
        Me.Ti.UseVisualStyleBackColor = False
        '
        'CH_R_12
        '
        Me.CH_R_12.BackColor = System.Drawing.SystemColors.Control
        Me.CH_R_12.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CH_R_12.Location = New System.Drawing.Point(141, 319)
        Me.CH_R_12.Margin = New System.Windows.Forms.Padding(5)
        Me.CH_R_12.Name = "CH_R_12"
        Me.CH_R_12.Size = New System.Drawing.Size(46, 34)
        Me.CH_R_12.TabIndex = 16
        Me.CH_R_12.Text = "12"
        Me.CH_R_12.UseVisualStyleBackColor = False
        '
        'CH_R_9
        '
        Me.CH_R_9.BackColor = System.Drawing.SystemColors.Control
        Me.CH_R_9.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CH_R_9.Location = New System.Drawing.Point(141, 273)
        Me.CH_R_9.Margin = New System.Windows.Forms.Padding(5)
        Me.CH_R_9.Name = "CH_R_9"
        Me.CH_R_9.Size = New System.Drawing.Size(46, 34)
        Me.CH_R_9.TabIndex = 13
        Me.CH_R_9.Text = "9"
        Me.CH_R_9.UseVisualStyleBackColor = False
        '
        'CH_R_1
        '
        Me.CH_R_1.BackColor = System.Drawing.SystemColors.Control
        Me.CH_R_1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CH_R_1.Location = New System.Drawing.Point(21, 181)
        Me.CH_R_1.Margin = New System.Windows.Forms.Padding(5)
        Me.CH_R_1.Name = "CH_R_1"
        Me.CH_R_1.Size = New System.Drawing.Size(46, 34)
        Me.CH_R_1.TabIndex = 5
        Me.CH_R_1.Text = "1"
        Me.CH_R_1.UseVisualStyleBackColor = False
        '
        'CH_R_6
        '
        Me.CH_R_6.BackColor = System.Drawing.SystemColors.Control
        Me.CH_R_6.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CH_R_6.Location = New System.Drawing.Point(141, 227)
        Me.CH_R_6.Margin = New System.Windows.Forms.Padding(5)
        Me.CH_R_6.Name = "CH_R_6"
        Me.CH_R_6.Size = New System.Drawing.Size(46, 34)
        Me.CH_R_6.TabIndex = 10
        Me.CH_R_6.Text = "6"
        Me.CH_R_6.UseVisualStyleBackColor = False
        '
        'CH_R_4
        '
        Me.CH_R_4.BackColor = System.Drawing.SystemColors.Control
        Me.CH_R_4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CH_R_4.Location = New System.Drawing.Point(21, 227)
        Me.CH_R_4.Margin = New System.Windows.Forms.Padding(5)
        Me.CH_R_4.Name = "CH_R_4"
        Me.CH_R_4.Size = New System.Drawing.Size(46, 34)
        Me.CH_R_4.TabIndex = 8
        Me.CH_R_4.Text = "4"
        Me.CH_R_4.UseVisualStyleBackColor = False
        '
        'CH_R_3
        '
        Me.CH_R_3.BackColor = System.Drawing.SystemColors.Control
        Me.CH_R_3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CH_R_3.Location = New System.Drawing.Point(141, 181)
        Me.CH_R_3.Margin = New System.Windows.Forms.Padding(5)
        Me.CH_R_3.Name = "CH_R_3"
        Me.CH_R_3.Size = New System.Drawing.Size(46, 34)
        Me.CH_R_3.TabIndex = 7
        Me.CH_R_3.Text = "3"
        Me.CH_R_3.UseVisualStyleBackColor = False
        '
        'CH_R_7
        '
        Me.CH_R_7.BackColor = System.Drawing.SystemColors.Control
        Me.CH_R_7.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CH_R_7.Location = New System.Drawing.Point(21, 273)
        Me.CH_R_7.Margin = New System.Windows.Forms.Padding(5)
        Me.CH_R_7.Name = "CH_R_7"
        Me.CH_R_7.Size = New System.Drawing.Size(46, 34)
        Me.CH_R_7.TabIndex = 11
        Me.CH_R_7.Text = "7"
        Me.CH_R_7.UseVisualStyleBackColor = False
        '
        'CH_R_11
        '
        Me.CH_R_11.BackColor = System.Drawing.SystemColors.Control
        Me.CH_R_11.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CH_R_11.Location = New System.Drawing.Point(81, 319)
        Me.CH_R_11.Margin = New System.Windows.Forms.Padding(5)
        Me.CH_R_11.Name = "CH_R_11"
        Me.CH_R_11.Size = New System.Drawing.Size(46, 34)
        Me.CH_R_11.TabIndex = 15
        Me.CH_R_11.Text = "11"
        Me.CH_R_11.UseVisualStyleBackColor = False
        '
        'CH_R_10
        '
        Me.CH_R_10.BackColor = System.Drawing.SystemColors.Control
        Me.CH_R_10.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CH_R_10.Location = New System.Drawing.Point(21, 319)
        Me.CH_R_10.Margin = New System.Windows.Forms.Padding(5)
        Me.CH_R_10.Name = "CH_R_10"
        Me.CH_R_10.Size = New System.Drawing.Size(46, 34)
        Me.CH_R_10.TabIndex = 14
        Me.CH_R_10.Text = "10"
        Me.CH_R_10.UseVisualStyleBackColor = False
        '
        'CH_R_8
        '
        Me.CH_R_8.BackColor = System.Drawing.SystemColors.Control
        Me.CH_R_8.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CH_R_8.Location = New System.Drawing.Point(81, 273)
        Me.CH_R_8.Margin = New System.Windows.Forms.Padding(5)
        Me.CH_R_8.Name = "CH_R_8"
        Me.CH_R_8.Size = New System.Drawing.Size(46, 34)
        Me.CH_R_8.TabIndex = 12
        Me.CH_R_8.Text = "8"
        Me.CH_R_8.UseVisualStyleBackColor = False
        '
        'CH_R_2
        '
        Me.CH_R_2.BackColor = System.Drawing.SystemColors.Control
        Me.CH_R_2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CH_R_2.Location = New System.Drawing.Point(81, 181)
        Me.CH_R_2.Margin = New System.Windows.Forms.Padding(5)
        Me.CH_R_2.Name = "CH_R_2"
        Me.CH_R_2.Size = New System.Drawing.Size(46, 34)
        Me.CH_R_2.TabIndex = 6
        Me.CH_R_2.Text = "2"
        Me.CH_R_2.UseVisualStyleBackColor = False
        '
        'CH_R_5
        '
        Me.CH_R_5.BackColor = System.Drawing.SystemColors.Control
        Me.CH_R_5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CH_R_5.Location = New System.Drawing.Point(81, 227)
        Me.CH_R_5.Margin = New System.Windows.Forms.Padding(5)
        Me.CH_R_5.Name = "CH_R_5"
        Me.CH_R_5.Size = New System.Drawing.Size(46, 34)
        Me.CH_R_5.TabIndex = 9
        Me.CH_R_5.Text = "5"
        Me.CH_R_5.UseVisualStyleBackColor = False
        '
        '低画質モードでiEPG予約する
        '
        Me.低画質モードでiEPG予約する.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.低画質モードでiEPG予約する.Name = "低画質モードでiEPG予約する"
        Me.低画質モードでiEPG予約する.Size = New System.Drawing.Size(202, 22)
        Me.低画質モードでiEPG予約する.Text = "iEPG予約する （低画質）"
        '
        '標準画質モードでiEPG予約する
        '
        Me.標準画質モードでiEPG予約する.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.標準画質モードでiEPG予約する.Name = "標準画質モードでiEPG予約する"
        Me.標準画質モードでiEPG予約する.Size = New System.Drawing.Size(202, 22)
        Me.標準画質モードでiEPG予約する.Text = "iEPG予約する （標準画質）"
        '
        '高画質モードでiEPG予約する
        '
        Me.高画質モードでiEPG予約する.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.高画質モードでiEPG予約する.Name = "高画質モードでiEPG予約する"
        Me.高画質モードでiEPG予約する.Size = New System.Drawing.Size(202, 22)
        Me.高画質モードでiEPG予約する.Text = "iEPG予約する （高画質）"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.低画質モードでiEPG予約する, Me.標準画質モードでiEPG予約する, Me.高画質モードでiEPG予約する})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(203, 70)
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Googleで検索するToolStripMenuItem, Me.ToolStripMenuItem2, Me.インポートToolStripMenuItem1, Me.エクスポートToolStripMenuItem1})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(162, 76)
        '
        'Googleで検索するToolStripMenuItem
        '
        Me.Googleで検索するToolStripMenuItem.Name = "Googleで検索するToolStripMenuItem"
        Me.Googleで検索するToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.Googleで検索するToolStripMenuItem.Text = "Yahoo! で検索する"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(158, 6)
        '
        'インポートToolStripMenuItem1
        '
        Me.インポートToolStripMenuItem1.Name = "インポートToolStripMenuItem1"
        Me.インポートToolStripMenuItem1.Size = New System.Drawing.Size(161, 22)
        Me.インポートToolStripMenuItem1.Text = "インポート"
        '
        'エクスポートToolStripMenuItem1
        '
        Me.エクスポートToolStripMenuItem1.Name = "エクスポートToolStripMenuItem1"
        Me.エクスポートToolStripMenuItem1.Size = New System.Drawing.Size(161, 22)
        Me.エクスポートToolStripMenuItem1.Text = "エクスポート"
        '
        'ContextMenuStrip3
        '
        Me.ContextMenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.キーワード自動予約ToolStripMenuItem, Me.ToolStripMenuItem1, Me.インポートToolStripMenuItem, Me.エクスポートToolStripMenuItem})
        Me.ContextMenuStrip3.Name = "ContextMenuStrip3"
        Me.ContextMenuStrip3.Size = New System.Drawing.Size(167, 76)
        '
        'キーワード自動予約ToolStripMenuItem
        '
        Me.キーワード自動予約ToolStripMenuItem.Name = "キーワード自動予約ToolStripMenuItem"
        Me.キーワード自動予約ToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.キーワード自動予約ToolStripMenuItem.Text = "キーワード自動予約"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(163, 6)
        '
        'インポートToolStripMenuItem
        '
        Me.インポートToolStripMenuItem.Name = "インポートToolStripMenuItem"
        Me.インポートToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.インポートToolStripMenuItem.Text = "インポート"
        '
        'エクスポートToolStripMenuItem
        '
        Me.エクスポートToolStripMenuItem.Name = "エクスポートToolStripMenuItem"
        Me.エクスポートToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.エクスポートToolStripMenuItem.Text = "エクスポート"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(492, 623)
        Me.Controls.Add(Me.TabControl1)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(500, 650)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(500, 650)
        Me.Name = "Form1"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "地デジチューナー WELLAREL-T100 制御ソフト　ver 3.9"
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimeUD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGrid_kou, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGrid_tei, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGrid_hyo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ContextMenuStrip3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
