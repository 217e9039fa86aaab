using Microsoft.VisualBasic;
using System;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace 録画テスト
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class Form2 : Form
    {
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components is object)
                {
                    components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }
        private System.ComponentModel.IContainer components;

        // メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です
        // 変更するには、Windows フォーム デザイナーを使用して行ってください。  
        // コードエディターで変更しないでください。
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            Button2 = new Button();
            ProgressBar1 = new ProgressBar();
            TextBox10 = new TextBox();
            TrackBar1 = new TrackBar();
            Button1 = new Button();
            PictureBox2 = new PictureBox();
            RadioButton4 = new RadioButton();
            RadioButton3 = new RadioButton();
            RadioButton2 = new RadioButton();
            RadioButton1 = new RadioButton();
            NumericUpDown12 = new NumericUpDown();
            NumericUpDown13 = new NumericUpDown();
            NumericUpDown11 = new NumericUpDown();
            NumericUpDown10 = new NumericUpDown();
            PictureBox1 = new PictureBox();
            ((System.ComponentModel.ISupportInitialize)TrackBar1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)PictureBox2).BeginInit();
            ((System.ComponentModel.ISupportInitialize)NumericUpDown12).BeginInit();
            ((System.ComponentModel.ISupportInitialize)NumericUpDown13).BeginInit();
            ((System.ComponentModel.ISupportInitialize)NumericUpDown11).BeginInit();
            ((System.ComponentModel.ISupportInitialize)NumericUpDown10).BeginInit();
            ((System.ComponentModel.ISupportInitialize)PictureBox1).BeginInit();
            SuspendLayout();
            // 
            // Button2
            // 
            Button2.Location = new Point(538, 9);
            Button2.Name = "Button2";
            Button2.Size = new Size(76, 25);
            Button2.TabIndex = 1;
            Button2.Text = "設定反映";
            Button2.UseVisualStyleBackColor = true;
            // 
            // ProgressBar1
            // 
            ProgressBar1.BackColor = Color.SeaShell;
            ProgressBar1.ForeColor = Color.LawnGreen;
            ProgressBar1.Location = new Point(318, 351);
            ProgressBar1.Maximum = 40;
            ProgressBar1.Name = "ProgressBar1";
            ProgressBar1.Size = new Size(106, 12);
            ProgressBar1.Step = 1;
            ProgressBar1.TabIndex = 11;
            ProgressBar1.Visible = false;
            // 
            // TextBox10
            // 
            TextBox10.BackColor = SystemColors.Control;
            TextBox10.BorderStyle = BorderStyle.None;
            TextBox10.Location = new Point(8, 18);
            TextBox10.MaxLength = 200;
            TextBox10.Name = "TextBox10";
            TextBox10.ReadOnly = true;
            TextBox10.Size = new Size(500, 12);
            TextBox10.TabIndex = 0;
            TextBox10.Text = "　↓ 動画の一部分をスクショしてＤ＆Ｄ";
            // 
            // TrackBar1
            // 
            TrackBar1.LargeChange = 1;
            TrackBar1.Location = new Point(455, 362);
            TrackBar1.Maximum = 60;
            TrackBar1.Name = "TrackBar1";
            TrackBar1.Size = new Size(159, 42);
            TrackBar1.TabIndex = 10;
            TrackBar1.TickStyle = TickStyle.Both;
            TrackBar1.Value = 5;
            // 
            // Button1
            // 
            Button1.Enabled = false;
            Button1.Location = new Point(315, 370);
            Button1.Name = "Button1";
            Button1.Size = new Size(109, 38);
            Button1.TabIndex = 12;
            Button1.Text = "比較画像 作成";
            Button1.UseVisualStyleBackColor = true;
            // 
            // PictureBox2
            // 
            PictureBox2.BackColor = SystemColors.Window;
            PictureBox2.BackgroundImageLayout = ImageLayout.Zoom;
            PictureBox2.BorderStyle = BorderStyle.FixedSingle;
            PictureBox2.Location = new Point(315, 42);
            PictureBox2.Name = "PictureBox2";
            PictureBox2.Size = new Size(300, 300);
            PictureBox2.TabIndex = 75;
            PictureBox2.TabStop = false;
            // 
            // RadioButton4
            // 
            RadioButton4.AutoSize = true;
            RadioButton4.Location = new Point(168, 390);
            RadioButton4.Name = "RadioButton4";
            RadioButton4.Size = new Size(51, 16);
            RadioButton4.TabIndex = 8;
            RadioButton4.Text = "ガンマ";
            RadioButton4.UseVisualStyleBackColor = true;
            // 
            // RadioButton3
            // 
            RadioButton3.AutoSize = true;
            RadioButton3.Location = new Point(22, 390);
            RadioButton3.Name = "RadioButton3";
            RadioButton3.Size = new Size(63, 16);
            RadioButton3.TabIndex = 6;
            RadioButton3.Text = "ｺﾝﾄﾗｽﾄ";
            RadioButton3.UseVisualStyleBackColor = true;
            // 
            // RadioButton2
            // 
            RadioButton2.AutoSize = true;
            RadioButton2.Location = new Point(168, 362);
            RadioButton2.Name = "RadioButton2";
            RadioButton2.Size = new Size(47, 16);
            RadioButton2.TabIndex = 4;
            RadioButton2.Text = "彩度";
            RadioButton2.UseVisualStyleBackColor = true;
            // 
            // RadioButton1
            // 
            RadioButton1.AutoSize = true;
            RadioButton1.Checked = true;
            RadioButton1.Location = new Point(22, 362);
            RadioButton1.Name = "RadioButton1";
            RadioButton1.Size = new Size(47, 16);
            RadioButton1.TabIndex = 2;
            RadioButton1.TabStop = true;
            RadioButton1.Text = "輝度";
            RadioButton1.UseVisualStyleBackColor = true;
            // 
            // NumericUpDown12
            // 
            NumericUpDown12.DecimalPlaces = 2;
            NumericUpDown12.Enabled = false;
            NumericUpDown12.Increment = new decimal(new int[] { 1, 0, 0, 131072 });
            NumericUpDown12.Location = new Point(89, 388);
            NumericUpDown12.Maximum = new decimal(new int[] { 13, 0, 0, 65536 });
            NumericUpDown12.Minimum = new decimal(new int[] { 7, 0, 0, 65536 });
            NumericUpDown12.Name = "NumericUpDown12";
            NumericUpDown12.Size = new Size(50, 19);
            NumericUpDown12.TabIndex = 7;
            NumericUpDown12.TextAlign = HorizontalAlignment.Center;
            NumericUpDown12.Value = new decimal(new int[] { 1, 0, 0, 0 });
            // 
            // NumericUpDown13
            // 
            NumericUpDown13.DecimalPlaces = 2;
            NumericUpDown13.Increment = new decimal(new int[] { 1, 0, 0, 131072 });
            NumericUpDown13.Location = new Point(89, 360);
            NumericUpDown13.Maximum = new decimal(new int[] { 3, 0, 0, 65536 });
            NumericUpDown13.Minimum = new decimal(new int[] { 3, 0, 0, -2147418112 });
            NumericUpDown13.Name = "NumericUpDown13";
            NumericUpDown13.Size = new Size(50, 19);
            NumericUpDown13.TabIndex = 3;
            NumericUpDown13.TextAlign = HorizontalAlignment.Center;
            // 
            // NumericUpDown11
            // 
            NumericUpDown11.DecimalPlaces = 2;
            NumericUpDown11.Enabled = false;
            NumericUpDown11.Increment = new decimal(new int[] { 1, 0, 0, 131072 });
            NumericUpDown11.Location = new Point(228, 360);
            NumericUpDown11.Maximum = new decimal(new int[] { 13, 0, 0, 65536 });
            NumericUpDown11.Minimum = new decimal(new int[] { 7, 0, 0, 65536 });
            NumericUpDown11.Name = "NumericUpDown11";
            NumericUpDown11.Size = new Size(50, 19);
            NumericUpDown11.TabIndex = 5;
            NumericUpDown11.TextAlign = HorizontalAlignment.Center;
            NumericUpDown11.Value = new decimal(new int[] { 1, 0, 0, 0 });
            // 
            // NumericUpDown10
            // 
            NumericUpDown10.DecimalPlaces = 2;
            NumericUpDown10.Enabled = false;
            NumericUpDown10.Increment = new decimal(new int[] { 1, 0, 0, 131072 });
            NumericUpDown10.Location = new Point(228, 388);
            NumericUpDown10.Maximum = new decimal(new int[] { 13, 0, 0, 65536 });
            NumericUpDown10.Minimum = new decimal(new int[] { 7, 0, 0, 65536 });
            NumericUpDown10.Name = "NumericUpDown10";
            NumericUpDown10.Size = new Size(50, 19);
            NumericUpDown10.TabIndex = 9;
            NumericUpDown10.TextAlign = HorizontalAlignment.Center;
            NumericUpDown10.Value = new decimal(new int[] { 1, 0, 0, 0 });
            // 
            // PictureBox1
            // 
            PictureBox1.BackColor = SystemColors.Window;
            PictureBox1.BackgroundImageLayout = ImageLayout.Zoom;
            PictureBox1.BorderStyle = BorderStyle.FixedSingle;
            PictureBox1.Location = new Point(6, 42);
            PictureBox1.Name = "PictureBox1";
            PictureBox1.Size = new Size(300, 300);
            PictureBox1.TabIndex = 65;
            PictureBox1.TabStop = false;
            // 
            // Form2
            // 
            AllowDrop = true;
            AutoScaleDimensions = new SizeF(6.0f, 12.0f);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new Size(622, 423);
            Controls.Add(Button2);
            Controls.Add(ProgressBar1);
            Controls.Add(TextBox10);
            Controls.Add(TrackBar1);
            Controls.Add(Button1);
            Controls.Add(PictureBox2);
            Controls.Add(RadioButton4);
            Controls.Add(RadioButton3);
            Controls.Add(RadioButton2);
            Controls.Add(RadioButton1);
            Controls.Add(NumericUpDown12);
            Controls.Add(NumericUpDown13);
            Controls.Add(NumericUpDown11);
            Controls.Add(NumericUpDown10);
            Controls.Add(PictureBox1);
            MaximizeBox = false;
            MaximumSize = new Size(630, 450);
            MinimizeBox = false;
            MinimumSize = new Size(620, 450);
            Name = "Form2";
            ShowIcon = false;
            Text = "色調整";
            ((System.ComponentModel.ISupportInitialize)TrackBar1).EndInit();
            ((System.ComponentModel.ISupportInitialize)PictureBox2).EndInit();
            ((System.ComponentModel.ISupportInitialize)NumericUpDown12).EndInit();
            ((System.ComponentModel.ISupportInitialize)NumericUpDown13).EndInit();
            ((System.ComponentModel.ISupportInitialize)NumericUpDown11).EndInit();
            ((System.ComponentModel.ISupportInitialize)NumericUpDown10).EndInit();
            ((System.ComponentModel.ISupportInitialize)PictureBox1).EndInit();
            ResumeLayout(false);
            PerformLayout();
        }

        internal virtual Button Button2 { [DebuggerNonUserCode()] get { return _Button2; } [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode()] set { EventHandler value_EventHandler = new EventHandler(Button2_Click); if (_Button2 != null) { _Button2.Click -= value_EventHandler; } _Button2 = value; if (_Button2 != null) { _Button2.Click += value_EventHandler; } } }

        internal virtual ProgressBar ProgressBar1 { [DebuggerNonUserCode()] get { return _ProgressBar1; } [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode()] set { _ProgressBar1 = value; } }

        internal virtual TextBox TextBox10 { [DebuggerNonUserCode()] get { return _TextBox10; } [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode()] set { _TextBox10 = value; } }

        internal virtual TrackBar TrackBar1 { [DebuggerNonUserCode()] get { return _TrackBar1; } [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode()] set { EventHandler value_EventHandler = new EventHandler(TrackBar1_Scroll); if (_TrackBar1 != null) { _TrackBar1.ValueChanged -= value_EventHandler; } _TrackBar1 = value; if (_TrackBar1 != null) { _TrackBar1.ValueChanged += value_EventHandler; } } }

        internal virtual Button Button1 { [DebuggerNonUserCode()] get { return _Button1; } [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode()] set { EventHandler value_EventHandler = new EventHandler(Button1_Click); if (_Button1 != null) { _Button1.Click -= value_EventHandler; } _Button1 = value; if (_Button1 != null) { _Button1.Click += value_EventHandler; } } }

        internal virtual PictureBox PictureBox2 { [DebuggerNonUserCode()] get { return _PictureBox2; } [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode()] set { _PictureBox2 = value; } }

        internal virtual RadioButton RadioButton4 { [DebuggerNonUserCode()] get { return _RadioButton4; } [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode()] set { EventHandler value_EventHandler = new EventHandler(RadioButton1_CheckedChanged); if (_RadioButton4 != null) { _RadioButton4.Click -= value_EventHandler; } _RadioButton4 = value; if (_RadioButton4 != null) { _RadioButton4.Click += value_EventHandler; } } }

        internal virtual RadioButton RadioButton3 { [DebuggerNonUserCode()] get { return _RadioButton3; } [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode()] set { EventHandler value_EventHandler = new EventHandler(RadioButton1_CheckedChanged); if (_RadioButton3 != null) { _RadioButton3.Click -= value_EventHandler; } _RadioButton3 = value; if (_RadioButton3 != null) { _RadioButton3.Click += value_EventHandler; } } }

        internal virtual RadioButton RadioButton2 { [DebuggerNonUserCode()] get { return _RadioButton2; } [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode()] set { EventHandler value_EventHandler = new EventHandler(RadioButton1_CheckedChanged); if (_RadioButton2 != null) { _RadioButton2.Click -= value_EventHandler; } _RadioButton2 = value; if (_RadioButton2 != null) { _RadioButton2.Click += value_EventHandler; } } }

        internal virtual RadioButton RadioButton1 { [DebuggerNonUserCode()] get { return _RadioButton1; } [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode()] set { EventHandler value_EventHandler = new EventHandler(RadioButton1_CheckedChanged); if (_RadioButton1 != null) { _RadioButton1.Click -= value_EventHandler; } _RadioButton1 = value; if (_RadioButton1 != null) { _RadioButton1.Click += value_EventHandler; } } }

        internal virtual NumericUpDown NumericUpDown12 { [DebuggerNonUserCode()] get { return _NumericUpDown12; } [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode()] set { EventHandler value_EventHandler = new EventHandler(NumericUpDown12_ValueChanged); if (_NumericUpDown12 != null) { _NumericUpDown12.ValueChanged -= value_EventHandler; } _NumericUpDown12 = value; if (_NumericUpDown12 != null) { _NumericUpDown12.ValueChanged += value_EventHandler; } } }

        internal virtual NumericUpDown NumericUpDown13 { [DebuggerNonUserCode()] get { return _NumericUpDown13; } [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode()] set { EventHandler value_EventHandler = new EventHandler(NumericUpDown13_ValueChanged); if (_NumericUpDown13 != null) { _NumericUpDown13.ValueChanged -= value_EventHandler; } _NumericUpDown13 = value; if (_NumericUpDown13 != null) { _NumericUpDown13.ValueChanged += value_EventHandler; } } }

        internal virtual NumericUpDown NumericUpDown11 { [DebuggerNonUserCode()] get { return _NumericUpDown11; } [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode()] set { EventHandler value_EventHandler = new EventHandler(NumericUpDown11_ValueChanged); if (_NumericUpDown11 != null) { _NumericUpDown11.ValueChanged -= value_EventHandler; } _NumericUpDown11 = value; if (_NumericUpDown11 != null) { _NumericUpDown11.ValueChanged += value_EventHandler; } } }

        internal virtual NumericUpDown NumericUpDown10 { [DebuggerNonUserCode()] get { return _NumericUpDown10; } [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode()] set { EventHandler value_EventHandler = new EventHandler(NumericUpDown10_ValueChanged); if (_NumericUpDown10 != null) { _NumericUpDown10.ValueChanged -= value_EventHandler; } _NumericUpDown10 = value; if (_NumericUpDown10 != null) { _NumericUpDown10.ValueChanged += value_EventHandler; } } }

        internal virtual PictureBox PictureBox1 { [DebuggerNonUserCode()] get { return _PictureBox1; } [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode()] set { _PictureBox1 = value; } }

        [AccessedThroughProperty("Button2")]
        private Button _Button2;

        [AccessedThroughProperty("ProgressBar1")]
        private ProgressBar _ProgressBar1;

        [AccessedThroughProperty("TextBox10")]
        private TextBox _TextBox10;

        [AccessedThroughProperty("TrackBar1")]
        private TrackBar _TrackBar1;

        [AccessedThroughProperty("Button1")]
        private Button _Button1;

        [AccessedThroughProperty("PictureBox2")]
        private PictureBox _PictureBox2;

        [AccessedThroughProperty("RadioButton4")]
        private RadioButton _RadioButton4;

        [AccessedThroughProperty("RadioButton3")]
        private RadioButton _RadioButton3;

        [AccessedThroughProperty("RadioButton2")]
        private RadioButton _RadioButton2;

        [AccessedThroughProperty("RadioButton1")]
        private RadioButton _RadioButton1;

        [AccessedThroughProperty("NumericUpDown12")]
        private NumericUpDown _NumericUpDown12;

        [AccessedThroughProperty("NumericUpDown13")]
        private NumericUpDown _NumericUpDown13;

        [AccessedThroughProperty("NumericUpDown11")]
        private NumericUpDown _NumericUpDown11;

        [AccessedThroughProperty("NumericUpDown10")]
        private NumericUpDown _NumericUpDown10;

        [AccessedThroughProperty("PictureBox1")]
        private PictureBox _PictureBox1;
    }
}
