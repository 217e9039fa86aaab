using System.Diagnostics;
using System.Drawing;
using System.Windows.Forms;
namespace 録画テスト
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class Form1 : Form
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

        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            Label1 = new Label();
            TextBox1 = new TextBox();
            Label2 = new Label();
            TextBox2 = new TextBox();
            Label3 = new Label();
            NumericUpDown13 = new NumericUpDown();
            Label4 = new Label();
            NumericUpDown11 = new NumericUpDown();
            Label5 = new Label();
            NumericUpDown12 = new NumericUpDown();
            Label6 = new Label();
            NumericUpDown10 = new NumericUpDown();
            Button1 = new Button();
            SuspendLayout();
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Location = new Point(12, 15);
            Label1.Name = "Label1";
            Label1.Text = "ffmpeg";
            // 
            // TextBox1
            // 
            TextBox1.AllowDrop = true;
            TextBox1.Location = new Point(72, 12);
            TextBox1.Name = "TextBox1";
            TextBox1.Size = new Size(240, 19);
            // 
            // Label2
            // 
            Label2.AutoSize = true;
            Label2.Location = new Point(12, 43);
            Label2.Name = "Label2";
            Label2.Text = "保存フォルダ";
            // 
            // TextBox2
            // 
            TextBox2.AllowDrop = true;
            TextBox2.Location = new Point(72, 40);
            TextBox2.Name = "TextBox2";
            TextBox2.Size = new Size(240, 19);
            // 
            // Label3
            // 
            Label3.AutoSize = true;
            Label3.Location = new Point(12, 73);
            Label3.Name = "Label3";
            Label3.Text = "輝度";
            // 
            // NumericUpDown13
            // 
            NumericUpDown13.DecimalPlaces = 2;
            NumericUpDown13.Increment = new decimal(new int[] { 1, 0, 0, 131072 });
            NumericUpDown13.Location = new Point(72, 70);
            NumericUpDown13.Maximum = new decimal(new int[] { 3, 0, 0, 65536 });
            NumericUpDown13.Minimum = new decimal(new int[] { 3, 0, 0, -2147418112 });
            NumericUpDown13.Name = "NumericUpDown13";
            NumericUpDown13.Size = new Size(50, 19);
            NumericUpDown13.TextAlign = HorizontalAlignment.Center;
            // 
            // Label4
            // 
            Label4.AutoSize = true;
            Label4.Location = new Point(162, 73);
            Label4.Name = "Label4";
            Label4.Text = "彩度";
            // 
            // NumericUpDown11
            // 
            NumericUpDown11.DecimalPlaces = 2;
            NumericUpDown11.Increment = new decimal(new int[] { 1, 0, 0, 131072 });
            NumericUpDown11.Location = new Point(222, 70);
            NumericUpDown11.Maximum = new decimal(new int[] { 13, 0, 0, 65536 });
            NumericUpDown11.Minimum = new decimal(new int[] { 7, 0, 0, 65536 });
            NumericUpDown11.Value = new decimal(new int[] { 1, 0, 0, 0 });
            NumericUpDown11.Name = "NumericUpDown11";
            NumericUpDown11.Size = new Size(50, 19);
            NumericUpDown11.TextAlign = HorizontalAlignment.Center;
            // 
            // Label5
            // 
            Label5.AutoSize = true;
            Label5.Location = new Point(12, 101);
            Label5.Name = "Label5";
            Label5.Text = "ｺﾝﾄﾗｽﾄ";
            // 
            // NumericUpDown12
            // 
            NumericUpDown12.DecimalPlaces = 2;
            NumericUpDown12.Increment = new decimal(new int[] { 1, 0, 0, 131072 });
            NumericUpDown12.Location = new Point(72, 98);
            NumericUpDown12.Maximum = new decimal(new int[] { 13, 0, 0, 65536 });
            NumericUpDown12.Minimum = new decimal(new int[] { 7, 0, 0, 65536 });
            NumericUpDown12.Value = new decimal(new int[] { 1, 0, 0, 0 });
            NumericUpDown12.Name = "NumericUpDown12";
            NumericUpDown12.Size = new Size(50, 19);
            NumericUpDown12.TextAlign = HorizontalAlignment.Center;
            // 
            // Label6
            // 
            Label6.AutoSize = true;
            Label6.Location = new Point(162, 101);
            Label6.Name = "Label6";
            Label6.Text = "ガンマ";
            // 
            // NumericUpDown10
            // 
            NumericUpDown10.DecimalPlaces = 2;
            NumericUpDown10.Increment = new decimal(new int[] { 1, 0, 0, 131072 });
            NumericUpDown10.Location = new Point(222, 98);
            NumericUpDown10.Maximum = new decimal(new int[] { 13, 0, 0, 65536 });
            NumericUpDown10.Minimum = new decimal(new int[] { 7, 0, 0, 65536 });
            NumericUpDown10.Value = new decimal(new int[] { 1, 0, 0, 0 });
            NumericUpDown10.Name = "NumericUpDown10";
            NumericUpDown10.Size = new Size(50, 19);
            NumericUpDown10.TextAlign = HorizontalAlignment.Center;
            // 
            // Button1
            // 
            Button1.Location = new Point(112, 134);
            Button1.Name = "Button1";
            Button1.Size = new Size(100, 28);
            Button1.Text = "色調整";
            Button1.UseVisualStyleBackColor = true;
            // 
            // Form1
            // 
            AutoScaleDimensions = new SizeF(6.0f, 12.0f);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new Size(324, 174);
            Controls.Add(Label1);
            Controls.Add(TextBox1);
            Controls.Add(Label2);
            Controls.Add(TextBox2);
            Controls.Add(Label3);
            Controls.Add(NumericUpDown13);
            Controls.Add(Label4);
            Controls.Add(NumericUpDown11);
            Controls.Add(Label5);
            Controls.Add(NumericUpDown12);
            Controls.Add(Label6);
            Controls.Add(NumericUpDown10);
            Controls.Add(Button1);
            FormBorderStyle = FormBorderStyle.FixedSingle;
            MaximizeBox = false;
            Name = "Form1";
            Text = "録画テスト";
            ResumeLayout(false);
            PerformLayout();
        }

        internal Label Label1;
        internal TextBox TextBox1;
        internal Label Label2;
        internal TextBox TextBox2;
        internal Label Label3;
        internal NumericUpDown NumericUpDown13;
        internal Label Label4;
        internal NumericUpDown NumericUpDown11;
        internal Label Label5;
        internal NumericUpDown NumericUpDown12;
        internal Label Label6;
        internal NumericUpDown NumericUpDown10;
        internal Button Button1;
    }
}
